Partial Class FormEBodSalidaPComp
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.PanelRecursos = New System.Windows.Forms.Panel
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonRecEditar = New System.Windows.Forms.Button
        Me.ButtonRecNueva = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ButtonAyudaBodega = New System.Windows.Forms.Button
        Me.TxtBodega = New System.Windows.Forms.TextBox
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtGrupoUbic = New System.Windows.Forms.TextBox
        Me.ButtonAyudaUbicacion = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtUbicacion = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtRecibe = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecibe = New System.Windows.Forms.Button
        Me.LblTipoBod = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.TxtDigita = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.TxtNroBodObra = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdBCabeza = New System.Windows.Forms.TextBox
        Me.rbTipoPartida = New System.Windows.Forms.RadioButton
        Me.TxtIdRecibe = New System.Windows.Forms.TextBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.DGVRecursos = New System.Windows.Forms.DataGridView
        Me.IdBDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantEntregado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bodega = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comentario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TxtValorTotal = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ButtonDuplicar = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtSalidaTipoNombre = New System.Windows.Forms.TextBox
        Me.TxtSalidaTipoDesc = New System.Windows.Forms.TextBox
        Me.btnGrabarSalidaTipo = New System.Windows.Forms.Button
        Me.ComboTipoSalida = New System.Windows.Forms.ComboBox
        Me.BtnTiposalidaSelecc = New System.Windows.Forms.Button
        Me.ComboTipoSalidaDesc = New System.Windows.Forms.ComboBox
        Me.ComboTipoSalidaId = New System.Windows.Forms.ComboBox
        Me.txtExisteSalidaTipo = New System.Windows.Forms.TextBox
        Me.txtIdTrabajo = New System.Windows.Forms.TextBox
        Me.TxtllenaCampos = New System.Windows.Forms.Button
        Me.txtLimpiarCampos = New System.Windows.Forms.Button
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(974, 235)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 13)
        Me.Label6.TabIndex = 140
        Me.Label6.Text = "Edición de Líneas"
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(904, 56)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 13
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(364, 57)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 11
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(290, 57)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 10
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelRecursos
        '
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(974, 258)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(82, 129)
        Me.PanelRecursos.TabIndex = 136
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(6, 79)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 16
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(6, 53)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 15
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Enabled = False
        Me.ButtonRecNueva.Location = New System.Drawing.Point(6, 27)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 14
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaBodega)
        Me.PanelCabeza.Controls.Add(Me.TxtBodega)
        Me.PanelCabeza.Controls.Add(Me.TxtIdDet)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.TxtGrupoUbic)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaUbicacion)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.TxtUbicacion)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.TxtNombrePartida)
        Me.PanelCabeza.Controls.Add(Me.TxtPartida)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreArea)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.TxtCodigoArea)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtRecibe)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaRecibe)
        Me.PanelCabeza.Controls.Add(Me.LblTipoBod)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.TxtDigita)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.TxtNotas)
        Me.PanelCabeza.Controls.Add(Me.TxtNroBodObra)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdBCabeza)
        Me.PanelCabeza.Location = New System.Drawing.Point(6, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(878, 147)
        Me.PanelCabeza.TabIndex = 135
        '
        'ButtonAyudaBodega
        '
        Me.ButtonAyudaBodega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBodega.Location = New System.Drawing.Point(803, 123)
        Me.ButtonAyudaBodega.Name = "ButtonAyudaBodega"
        Me.ButtonAyudaBodega.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaBodega.TabIndex = 5
        Me.ButtonAyudaBodega.Text = "?"
        Me.ButtonAyudaBodega.UseVisualStyleBackColor = True
        '
        'TxtBodega
        '
        Me.TxtBodega.Location = New System.Drawing.Point(691, 122)
        Me.TxtBodega.MaxLength = 100
        Me.TxtBodega.Name = "TxtBodega"
        Me.TxtBodega.ReadOnly = True
        Me.TxtBodega.Size = New System.Drawing.Size(106, 20)
        Me.TxtBodega.TabIndex = 326
        '
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(428, 118)
        Me.TxtIdDet.MaxLength = 10
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.ReadOnly = True
        Me.TxtIdDet.Size = New System.Drawing.Size(28, 20)
        Me.TxtIdDet.TabIndex = 324
        Me.TxtIdDet.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(641, 125)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 322
        Me.Label11.Text = "Bodega"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(462, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 271
        Me.Label10.Text = "Grupo Ubic."
        '
        'TxtGrupoUbic
        '
        Me.TxtGrupoUbic.Location = New System.Drawing.Point(527, 92)
        Me.TxtGrupoUbic.MaxLength = 10
        Me.TxtGrupoUbic.Name = "TxtGrupoUbic"
        Me.TxtGrupoUbic.ReadOnly = True
        Me.TxtGrupoUbic.Size = New System.Drawing.Size(107, 20)
        Me.TxtGrupoUbic.TabIndex = 270
        '
        'ButtonAyudaUbicacion
        '
        Me.ButtonAyudaUbicacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUbicacion.Location = New System.Drawing.Point(617, 121)
        Me.ButtonAyudaUbicacion.Name = "ButtonAyudaUbicacion"
        Me.ButtonAyudaUbicacion.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUbicacion.TabIndex = 4
        Me.ButtonAyudaUbicacion.Text = "?"
        Me.ButtonAyudaUbicacion.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(462, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 268
        Me.Label9.Text = "Ubicacion"
        '
        'TxtUbicacion
        '
        Me.TxtUbicacion.Location = New System.Drawing.Point(527, 121)
        Me.TxtUbicacion.MaxLength = 10
        Me.TxtUbicacion.Name = "TxtUbicacion"
        Me.TxtUbicacion.ReadOnly = True
        Me.TxtUbicacion.Size = New System.Drawing.Size(84, 20)
        Me.TxtUbicacion.TabIndex = 267
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 266
        Me.Label8.Text = "Partida"
        '
        'TxtNombrePartida
        '
        Me.TxtNombrePartida.Location = New System.Drawing.Point(165, 118)
        Me.TxtNombrePartida.MaxLength = 10
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.ReadOnly = True
        Me.TxtNombrePartida.Size = New System.Drawing.Size(257, 20)
        Me.TxtNombrePartida.TabIndex = 265
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(88, 118)
        Me.TxtPartida.MaxLength = 10
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(68, 20)
        Me.TxtPartida.TabIndex = 264
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(184, 92)
        Me.TxtNombreArea.MaxLength = 10
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(272, 20)
        Me.TxtNombreArea.TabIndex = 263
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 262
        Me.Label3.Text = "Area"
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(88, 92)
        Me.TxtCodigoArea.MaxLength = 10
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(71, 20)
        Me.TxtCodigoArea.TabIndex = 261
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(163, 92)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 3
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 132
        Me.Label7.Text = "Recibe"
        '
        'TxtRecibe
        '
        Me.TxtRecibe.Location = New System.Drawing.Point(89, 40)
        Me.TxtRecibe.Name = "TxtRecibe"
        Me.TxtRecibe.ReadOnly = True
        Me.TxtRecibe.Size = New System.Drawing.Size(343, 20)
        Me.TxtRecibe.TabIndex = 131
        '
        'ButtonAyudaRecibe
        '
        Me.ButtonAyudaRecibe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecibe.Location = New System.Drawing.Point(438, 41)
        Me.ButtonAyudaRecibe.Name = "ButtonAyudaRecibe"
        Me.ButtonAyudaRecibe.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecibe.TabIndex = 1
        Me.ButtonAyudaRecibe.Text = "?"
        Me.ButtonAyudaRecibe.UseVisualStyleBackColor = True
        '
        'LblTipoBod
        '
        Me.LblTipoBod.AutoSize = True
        Me.LblTipoBod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoBod.Location = New System.Drawing.Point(205, 16)
        Me.LblTipoBod.Name = "LblTipoBod"
        Me.LblTipoBod.Size = New System.Drawing.Size(71, 13)
        Me.LblTipoBod.TabIndex = 129
        Me.LblTipoBod.Text = "LblTipoBod"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(602, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Digita"
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(89, 12)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(91, 20)
        Me.DTPFEmision.TabIndex = 0
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(774, 11)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(90, 20)
        Me.TxtObra.TabIndex = 50
        '
        'TxtDigita
        '
        Me.TxtDigita.Location = New System.Drawing.Point(644, 35)
        Me.TxtDigita.Name = "TxtDigita"
        Me.TxtDigita.ReadOnly = True
        Me.TxtDigita.Size = New System.Drawing.Size(220, 20)
        Me.TxtDigita.TabIndex = 45
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(707, 14)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 49
        Me.LabelObra.Text = "Obra"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(89, 66)
        Me.TxtNotas.MaxLength = 100
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(367, 20)
        Me.TxtNotas.TabIndex = 2
        '
        'TxtNroBodObra
        '
        Me.TxtNroBodObra.Location = New System.Drawing.Point(422, 13)
        Me.TxtNroBodObra.MaxLength = 15
        Me.TxtNroBodObra.Name = "TxtNroBodObra"
        Me.TxtNroBodObra.ReadOnly = True
        Me.TxtNroBodObra.Size = New System.Drawing.Size(90, 20)
        Me.TxtNroBodObra.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Notas"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "F.Emision"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(372, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero"
        '
        'TxtIdBCabeza
        '
        Me.TxtIdBCabeza.Location = New System.Drawing.Point(417, 13)
        Me.TxtIdBCabeza.Name = "TxtIdBCabeza"
        Me.TxtIdBCabeza.ReadOnly = True
        Me.TxtIdBCabeza.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdBCabeza.TabIndex = 125
        Me.TxtIdBCabeza.Visible = False
        '
        'rbTipoPartida
        '
        Me.rbTipoPartida.AutoSize = True
        Me.rbTipoPartida.Location = New System.Drawing.Point(575, 27)
        Me.rbTipoPartida.Name = "rbTipoPartida"
        Me.rbTipoPartida.Size = New System.Drawing.Size(82, 17)
        Me.rbTipoPartida.TabIndex = 327
        Me.rbTipoPartida.TabStop = True
        Me.rbTipoPartida.Text = "Tipo Partida"
        Me.rbTipoPartida.UseVisualStyleBackColor = True
        Me.rbTipoPartida.Visible = False
        '
        'TxtIdRecibe
        '
        Me.TxtIdRecibe.Location = New System.Drawing.Point(535, 24)
        Me.TxtIdRecibe.Name = "TxtIdRecibe"
        Me.TxtIdRecibe.Size = New System.Drawing.Size(25, 20)
        Me.TxtIdRecibe.TabIndex = 133
        Me.TxtIdRecibe.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(24, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 134
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(103, 56)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 8
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(173, 56)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 9
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(28, 56)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 7
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(782, 56)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 12
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 564)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1080, 23)
        Me.PictureBox4.TabIndex = 133
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(982, 56)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 6
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdBDetalle, Me.IdAnalisis, Me.IdRec, Me.Nombre, Me.Unidad, Me.CantPpto, Me.CantEntregado, Me.CantSaldo, Me.Cantidad, Me.Bodega, Me.Comentario, Me.Precio, Me.Total})
        Me.DGVRecursos.Location = New System.Drawing.Point(3, 235)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.Size = New System.Drawing.Size(965, 274)
        Me.DGVRecursos.TabIndex = 126
        '
        'IdBDetalle
        '
        Me.IdBDetalle.DataPropertyName = "IdBDetalle"
        Me.IdBDetalle.HeaderText = "IdBDetalle"
        Me.IdBDetalle.Name = "IdBDetalle"
        Me.IdBDetalle.ReadOnly = True
        Me.IdBDetalle.Visible = False
        '
        'IdAnalisis
        '
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.ReadOnly = True
        Me.IdAnalisis.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 80
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 300
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        '
        'CantPpto
        '
        Me.CantPpto.DataPropertyName = "CantPpto"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N4"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.CantPpto.DefaultCellStyle = DataGridViewCellStyle1
        Me.CantPpto.HeaderText = "Presup"
        Me.CantPpto.Name = "CantPpto"
        Me.CantPpto.ReadOnly = True
        Me.CantPpto.Width = 70
        '
        'CantEntregado
        '
        Me.CantEntregado.DataPropertyName = "CantEntregado"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N4"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.CantEntregado.DefaultCellStyle = DataGridViewCellStyle2
        Me.CantEntregado.HeaderText = "Entregado"
        Me.CantEntregado.Name = "CantEntregado"
        Me.CantEntregado.ReadOnly = True
        Me.CantEntregado.Width = 70
        '
        'CantSaldo
        '
        Me.CantSaldo.DataPropertyName = "CantSaldo"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N4"
        Me.CantSaldo.DefaultCellStyle = DataGridViewCellStyle3
        Me.CantSaldo.HeaderText = "Saldo"
        Me.CantSaldo.Name = "CantSaldo"
        Me.CantSaldo.ReadOnly = True
        Me.CantSaldo.Width = 70
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N4"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 70
        '
        'Bodega
        '
        Me.Bodega.DataPropertyName = "Bodega"
        Me.Bodega.HeaderText = "Bodega"
        Me.Bodega.Name = "Bodega"
        Me.Bodega.ReadOnly = True
        '
        'Comentario
        '
        Me.Comentario.DataPropertyName = "Comentario"
        Me.Comentario.HeaderText = "Comentario"
        Me.Comentario.Name = "Comentario"
        Me.Comentario.ReadOnly = True
        Me.Comentario.Width = 150
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle5
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Total
        '
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        Me.Total.DefaultCellStyle = DataGridViewCellStyle6
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(719, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 23)
        Me.Label1.TabIndex = 130
        Me.Label1.Text = "Movimiento de Bodega Edicion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1081, 29)
        Me.PictureBox3.TabIndex = 132
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1081, 76)
        Me.PictureBox2.TabIndex = 131
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.TxtEstado)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(890, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(176, 146)
        Me.Panel1.TabIndex = 141
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(129, 35)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 134
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(129, 84)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 133
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(35, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(38, 85)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 132
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(38, 35)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstado.TabIndex = 130
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(35, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1026, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 403
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtValorTotal
        '
        Me.TxtValorTotal.Location = New System.Drawing.Point(974, 489)
        Me.TxtValorTotal.MaxLength = 15
        Me.TxtValorTotal.Name = "TxtValorTotal"
        Me.TxtValorTotal.ReadOnly = True
        Me.TxtValorTotal.Size = New System.Drawing.Size(90, 20)
        Me.TxtValorTotal.TabIndex = 404
        Me.TxtValorTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(988, 473)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 13)
        Me.Label13.TabIndex = 405
        Me.Label13.Text = "Valor Total"
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(675, 56)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 406
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 521)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 13)
        Me.Label17.TabIndex = 327
        Me.Label17.Text = "Salida Tipo"
        Me.Label17.Visible = False
        '
        'txtSalidaTipoNombre
        '
        Me.txtSalidaTipoNombre.Enabled = False
        Me.txtSalidaTipoNombre.Location = New System.Drawing.Point(69, 517)
        Me.txtSalidaTipoNombre.MaxLength = 99
        Me.txtSalidaTipoNombre.Name = "txtSalidaTipoNombre"
        Me.txtSalidaTipoNombre.Size = New System.Drawing.Size(183, 20)
        Me.txtSalidaTipoNombre.TabIndex = 327
        Me.txtSalidaTipoNombre.Visible = False
        '
        'TxtSalidaTipoDesc
        '
        Me.TxtSalidaTipoDesc.Enabled = False
        Me.TxtSalidaTipoDesc.Location = New System.Drawing.Point(258, 516)
        Me.TxtSalidaTipoDesc.MaxLength = 230
        Me.TxtSalidaTipoDesc.Name = "TxtSalidaTipoDesc"
        Me.TxtSalidaTipoDesc.Size = New System.Drawing.Size(349, 20)
        Me.TxtSalidaTipoDesc.TabIndex = 407
        Me.TxtSalidaTipoDesc.Visible = False
        '
        'btnGrabarSalidaTipo
        '
        Me.btnGrabarSalidaTipo.Location = New System.Drawing.Point(613, 516)
        Me.btnGrabarSalidaTipo.Name = "btnGrabarSalidaTipo"
        Me.btnGrabarSalidaTipo.Size = New System.Drawing.Size(64, 20)
        Me.btnGrabarSalidaTipo.TabIndex = 408
        Me.btnGrabarSalidaTipo.Text = "Grabar"
        Me.btnGrabarSalidaTipo.UseVisualStyleBackColor = True
        Me.btnGrabarSalidaTipo.Visible = False
        '
        'ComboTipoSalida
        '
        Me.ComboTipoSalida.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoSalida.FormattingEnabled = True
        Me.ComboTipoSalida.Location = New System.Drawing.Point(698, 515)
        Me.ComboTipoSalida.Name = "ComboTipoSalida"
        Me.ComboTipoSalida.Size = New System.Drawing.Size(270, 20)
        Me.ComboTipoSalida.TabIndex = 409
        Me.ComboTipoSalida.Visible = False
        '
        'BtnTiposalidaSelecc
        '
        Me.BtnTiposalidaSelecc.Location = New System.Drawing.Point(974, 515)
        Me.BtnTiposalidaSelecc.Name = "BtnTiposalidaSelecc"
        Me.BtnTiposalidaSelecc.Size = New System.Drawing.Size(90, 20)
        Me.BtnTiposalidaSelecc.TabIndex = 410
        Me.BtnTiposalidaSelecc.Text = "Seleccionar"
        Me.BtnTiposalidaSelecc.UseVisualStyleBackColor = True
        Me.BtnTiposalidaSelecc.Visible = False
        '
        'ComboTipoSalidaDesc
        '
        Me.ComboTipoSalidaDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoSalidaDesc.FormattingEnabled = True
        Me.ComboTipoSalidaDesc.Location = New System.Drawing.Point(698, 537)
        Me.ComboTipoSalidaDesc.Name = "ComboTipoSalidaDesc"
        Me.ComboTipoSalidaDesc.Size = New System.Drawing.Size(66, 21)
        Me.ComboTipoSalidaDesc.TabIndex = 411
        Me.ComboTipoSalidaDesc.Visible = False
        '
        'ComboTipoSalidaId
        '
        Me.ComboTipoSalidaId.FormattingEnabled = True
        Me.ComboTipoSalidaId.Location = New System.Drawing.Point(770, 537)
        Me.ComboTipoSalidaId.Name = "ComboTipoSalidaId"
        Me.ComboTipoSalidaId.Size = New System.Drawing.Size(66, 21)
        Me.ComboTipoSalidaId.TabIndex = 412
        Me.ComboTipoSalidaId.Visible = False
        '
        'txtExisteSalidaTipo
        '
        Me.txtExisteSalidaTipo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtExisteSalidaTipo.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExisteSalidaTipo.ForeColor = System.Drawing.Color.Red
        Me.txtExisteSalidaTipo.Location = New System.Drawing.Point(69, 541)
        Me.txtExisteSalidaTipo.MaxLength = 10
        Me.txtExisteSalidaTipo.Name = "txtExisteSalidaTipo"
        Me.txtExisteSalidaTipo.ReadOnly = True
        Me.txtExisteSalidaTipo.Size = New System.Drawing.Size(306, 15)
        Me.txtExisteSalidaTipo.TabIndex = 327
        Me.txtExisteSalidaTipo.Text = "El Tipo de Salida existe previamente en la base de datos"
        Me.txtExisteSalidaTipo.Visible = False
        '
        'txtIdTrabajo
        '
        Me.txtIdTrabajo.Location = New System.Drawing.Point(842, 537)
        Me.txtIdTrabajo.MaxLength = 10
        Me.txtIdTrabajo.Name = "txtIdTrabajo"
        Me.txtIdTrabajo.ReadOnly = True
        Me.txtIdTrabajo.Size = New System.Drawing.Size(84, 20)
        Me.txtIdTrabajo.TabIndex = 327
        Me.txtIdTrabajo.Visible = False
        '
        'TxtllenaCampos
        '
        Me.TxtllenaCampos.Location = New System.Drawing.Point(383, 541)
        Me.TxtllenaCampos.Name = "TxtllenaCampos"
        Me.TxtllenaCampos.Size = New System.Drawing.Size(64, 20)
        Me.TxtllenaCampos.TabIndex = 413
        Me.TxtllenaCampos.Text = "Campos"
        Me.TxtllenaCampos.UseVisualStyleBackColor = True
        Me.TxtllenaCampos.Visible = False
        '
        'txtLimpiarCampos
        '
        Me.txtLimpiarCampos.Location = New System.Drawing.Point(453, 541)
        Me.txtLimpiarCampos.Name = "txtLimpiarCampos"
        Me.txtLimpiarCampos.Size = New System.Drawing.Size(64, 20)
        Me.txtLimpiarCampos.TabIndex = 414
        Me.txtLimpiarCampos.Text = "Limpiar"
        Me.txtLimpiarCampos.UseVisualStyleBackColor = True
        Me.txtLimpiarCampos.Visible = False
        '
        'FormEBodSalidaPComp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1072, 583)
        Me.Controls.Add(Me.rbTipoPartida)
        Me.Controls.Add(Me.txtLimpiarCampos)
        Me.Controls.Add(Me.TxtllenaCampos)
        Me.Controls.Add(Me.txtIdTrabajo)
        Me.Controls.Add(Me.txtExisteSalidaTipo)
        Me.Controls.Add(Me.ComboTipoSalidaId)
        Me.Controls.Add(Me.ComboTipoSalidaDesc)
        Me.Controls.Add(Me.BtnTiposalidaSelecc)
        Me.Controls.Add(Me.ComboTipoSalida)
        Me.Controls.Add(Me.btnGrabarSalidaTipo)
        Me.Controls.Add(Me.TxtSalidaTipoDesc)
        Me.Controls.Add(Me.txtSalidaTipoNombre)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.TxtValorTotal)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TxtIdRecibe)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEBodSalidaPComp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Salidas de Bodega en Partida Completa"
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
