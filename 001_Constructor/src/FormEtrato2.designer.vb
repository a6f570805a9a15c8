Partial Class FormEtrato2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label23 = New System.Windows.Forms.Label
        Me.ButtonImpInforme = New System.Windows.Forms.Button
        Me.TxtTotalPer = New System.Windows.Forms.TextBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TxtTotalLlss = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtTotalUbic = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.ButtonInicPartida = New System.Windows.Forms.Button
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonDistribuirCantPer = New System.Windows.Forms.Button
        Me.LblAvisoSaldo = New System.Windows.Forms.Label
        Me.TxtSumaCantDet = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtSumaCantDetPer = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtSaldoCant = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.PanelTrateros = New System.Windows.Forms.Panel
        Me.ButtonTrSelecMultiple = New System.Windows.Forms.Button
        Me.ButtonTrBorrar = New System.Windows.Forms.Button
        Me.ButtonTrEditar = New System.Windows.Forms.Button
        Me.ButtonTrNueva = New System.Windows.Forms.Button
        Me.DGVTrateros = New System.Windows.Forms.DataGridView
        Me.IdTDetallePer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroFichaObra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.PanelUbicac = New System.Windows.Forms.Panel
        Me.ButtonSelecMultiple = New System.Windows.Forms.Button
        Me.ButtonUbicBorrar = New System.Windows.Forms.Button
        Me.ButtonUbicEditar = New System.Windows.Forms.Button
        Me.ButtonUbicNueva = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button
        Me.TxtCambioAMonedaEmp = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtCambio = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtMoneda = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.LblTipoTrato = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.ComboTipoUnidad = New System.Windows.Forms.ComboBox
        Me.LblAvisoRec = New System.Windows.Forms.Label
        Me.TxtCantArea = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtUniArea = New System.Windows.Forms.TextBox
        Me.TxtCantRecurso = New System.Windows.Forms.TextBox
        Me.TxtUniRecurso = New System.Windows.Forms.TextBox
        Me.TxtCantPartida = New System.Windows.Forms.TextBox
        Me.TxtUniPartida = New System.Windows.Forms.TextBox
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtFactor = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtNombreUnidad = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtNotasRec = New System.Windows.Forms.TextBox
        Me.TxtPrecioPpto = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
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
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.TxtIdAnalisis = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LblAccion = New System.Windows.Forms.Label
        Me.TxtIdRecibe = New System.Windows.Forms.TextBox
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.TxtDigita = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TxtIdRTratos = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.DGVUbicac = New System.Windows.Forms.DataGridView
        Me.IdTDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantEntregado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Factor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelObra = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TxtNroTratoObra = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TxtIdTCabeza = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PanelCuadrilla = New System.Windows.Forms.Panel
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtFolio = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ComboBoxCuadrilla = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.PanelParidadDoc = New System.Windows.Forms.Panel
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtParidad = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.BotonAceptarParidadDoc = New System.Windows.Forms.Button
        Me.PanelTrateros.SuspendLayout()
        CType(Me.DGVTrateros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelUbicac.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVUbicac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCuadrilla.SuspendLayout()
        Me.PanelParidadDoc.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(822, 624)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 461
        Me.Label23.Text = "Valor"
        '
        'ButtonImpInforme
        '
        Me.ButtonImpInforme.Location = New System.Drawing.Point(252, 57)
        Me.ButtonImpInforme.Name = "ButtonImpInforme"
        Me.ButtonImpInforme.Size = New System.Drawing.Size(122, 20)
        Me.ButtonImpInforme.TabIndex = 460
        Me.ButtonImpInforme.Text = "Consumos x Ubic."
        Me.ButtonImpInforme.UseVisualStyleBackColor = True
        '
        'TxtTotalPer
        '
        Me.TxtTotalPer.Location = New System.Drawing.Point(859, 621)
        Me.TxtTotalPer.MaxLength = 10
        Me.TxtTotalPer.Name = "TxtTotalPer"
        Me.TxtTotalPer.ReadOnly = True
        Me.TxtTotalPer.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalPer.TabIndex = 459
        Me.TxtTotalPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1024, 14)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 458
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtTotalLlss
        '
        Me.TxtTotalLlss.Location = New System.Drawing.Point(585, 620)
        Me.TxtTotalLlss.MaxLength = 10
        Me.TxtTotalLlss.Name = "TxtTotalLlss"
        Me.TxtTotalLlss.ReadOnly = True
        Me.TxtTotalLlss.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalLlss.TabIndex = 457
        Me.TxtTotalLlss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalLlss.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(504, 624)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 13)
        Me.Label30.TabIndex = 456
        Me.Label30.Text = "Total c/Llss"
        Me.Label30.Visible = False
        '
        'TxtTotalUbic
        '
        Me.TxtTotalUbic.Location = New System.Drawing.Point(859, 500)
        Me.TxtTotalUbic.MaxLength = 10
        Me.TxtTotalUbic.Name = "TxtTotalUbic"
        Me.TxtTotalUbic.ReadOnly = True
        Me.TxtTotalUbic.Size = New System.Drawing.Size(96, 20)
        Me.TxtTotalUbic.TabIndex = 455
        Me.TxtTotalUbic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(795, 503)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(31, 13)
        Me.Label29.TabIndex = 454
        Me.Label29.Text = "Valor"
        '
        'ButtonInicPartida
        '
        Me.ButtonInicPartida.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonInicPartida.Location = New System.Drawing.Point(621, 57)
        Me.ButtonInicPartida.Name = "ButtonInicPartida"
        Me.ButtonInicPartida.Size = New System.Drawing.Size(88, 20)
        Me.ButtonInicPartida.TabIndex = 453
        Me.ButtonInicPartida.Text = "Inicio Partida"
        Me.ButtonInicPartida.UseVisualStyleBackColor = True
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(1055, 103)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 445
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(1055, 125)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 446
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(897, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 449
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(965, 124)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 450
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(965, 102)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstado.TabIndex = 448
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(897, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 447
        Me.Label4.Text = "Estado"
        '
        'ButtonDistribuirCantPer
        '
        Me.ButtonDistribuirCantPer.Location = New System.Drawing.Point(958, 595)
        Me.ButtonDistribuirCantPer.Name = "ButtonDistribuirCantPer"
        Me.ButtonDistribuirCantPer.Size = New System.Drawing.Size(109, 20)
        Me.ButtonDistribuirCantPer.TabIndex = 444
        Me.ButtonDistribuirCantPer.Text = "Distribuir Diferancia"
        Me.ButtonDistribuirCantPer.UseVisualStyleBackColor = True
        Me.ButtonDistribuirCantPer.Visible = False
        '
        'LblAvisoSaldo
        '
        Me.LblAvisoSaldo.AutoSize = True
        Me.LblAvisoSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoSaldo.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoSaldo.Location = New System.Drawing.Point(12, 620)
        Me.LblAvisoSaldo.Name = "LblAvisoSaldo"
        Me.LblAvisoSaldo.Size = New System.Drawing.Size(0, 13)
        Me.LblAvisoSaldo.TabIndex = 443
        '
        'TxtSumaCantDet
        '
        Me.TxtSumaCantDet.Location = New System.Drawing.Point(645, 500)
        Me.TxtSumaCantDet.MaxLength = 10
        Me.TxtSumaCantDet.Name = "TxtSumaCantDet"
        Me.TxtSumaCantDet.ReadOnly = True
        Me.TxtSumaCantDet.Size = New System.Drawing.Size(96, 20)
        Me.TxtSumaCantDet.TabIndex = 442
        Me.TxtSumaCantDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(590, 503)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 13)
        Me.Label18.TabIndex = 441
        Me.Label18.Text = "Cantidad"
        '
        'TxtSumaCantDetPer
        '
        Me.TxtSumaCantDetPer.Location = New System.Drawing.Point(731, 621)
        Me.TxtSumaCantDetPer.MaxLength = 10
        Me.TxtSumaCantDetPer.Name = "TxtSumaCantDetPer"
        Me.TxtSumaCantDetPer.ReadOnly = True
        Me.TxtSumaCantDetPer.Size = New System.Drawing.Size(85, 20)
        Me.TxtSumaCantDetPer.TabIndex = 440
        Me.TxtSumaCantDetPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(676, 624)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 439
        Me.Label17.Text = "Cantidad"
        '
        'TxtSaldoCant
        '
        Me.TxtSaldoCant.Location = New System.Drawing.Point(993, 599)
        Me.TxtSaldoCant.MaxLength = 10
        Me.TxtSaldoCant.Name = "TxtSaldoCant"
        Me.TxtSaldoCant.ReadOnly = True
        Me.TxtSaldoCant.Size = New System.Drawing.Size(85, 20)
        Me.TxtSaldoCant.TabIndex = 438
        Me.TxtSaldoCant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSaldoCant.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(969, 598)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 437
        Me.Label13.Text = "Diferencia"
        Me.Label13.Visible = False
        '
        'PanelTrateros
        '
        Me.PanelTrateros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTrateros.Controls.Add(Me.ButtonTrSelecMultiple)
        Me.PanelTrateros.Controls.Add(Me.ButtonTrBorrar)
        Me.PanelTrateros.Controls.Add(Me.ButtonTrEditar)
        Me.PanelTrateros.Controls.Add(Me.ButtonTrNueva)
        Me.PanelTrateros.Location = New System.Drawing.Point(985, 454)
        Me.PanelTrateros.Name = "PanelTrateros"
        Me.PanelTrateros.Size = New System.Drawing.Size(82, 136)
        Me.PanelTrateros.TabIndex = 435
        Me.PanelTrateros.Visible = False
        '
        'ButtonTrSelecMultiple
        '
        Me.ButtonTrSelecMultiple.Location = New System.Drawing.Point(6, 79)
        Me.ButtonTrSelecMultiple.Name = "ButtonTrSelecMultiple"
        Me.ButtonTrSelecMultiple.Size = New System.Drawing.Size(64, 39)
        Me.ButtonTrSelecMultiple.TabIndex = 22
        Me.ButtonTrSelecMultiple.Text = "Selec. Multiple"
        Me.ButtonTrSelecMultiple.UseVisualStyleBackColor = True
        Me.ButtonTrSelecMultiple.Visible = False
        '
        'ButtonTrBorrar
        '
        Me.ButtonTrBorrar.Location = New System.Drawing.Point(6, 55)
        Me.ButtonTrBorrar.Name = "ButtonTrBorrar"
        Me.ButtonTrBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonTrBorrar.TabIndex = 19
        Me.ButtonTrBorrar.Text = "Eliminar"
        Me.ButtonTrBorrar.UseVisualStyleBackColor = True
        Me.ButtonTrBorrar.Visible = False
        '
        'ButtonTrEditar
        '
        Me.ButtonTrEditar.Location = New System.Drawing.Point(6, 29)
        Me.ButtonTrEditar.Name = "ButtonTrEditar"
        Me.ButtonTrEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonTrEditar.TabIndex = 18
        Me.ButtonTrEditar.Text = "Editar"
        Me.ButtonTrEditar.UseVisualStyleBackColor = True
        Me.ButtonTrEditar.Visible = False
        '
        'ButtonTrNueva
        '
        Me.ButtonTrNueva.Location = New System.Drawing.Point(6, 3)
        Me.ButtonTrNueva.Name = "ButtonTrNueva"
        Me.ButtonTrNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonTrNueva.TabIndex = 17
        Me.ButtonTrNueva.Text = "Nuevo"
        Me.ButtonTrNueva.UseVisualStyleBackColor = True
        Me.ButtonTrNueva.Visible = False
        '
        'DGVTrateros
        '
        Me.DGVTrateros.AllowUserToAddRows = False
        Me.DGVTrateros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVTrateros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTrateros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdTDetallePer, Me.IdPer, Me.NroFichaObra, Me.Rut, Me.Nombre, Me.Cantidad1, Me.Precio1, Me.Total1, Me.DataGridViewTextBoxColumn1})
        Me.DGVTrateros.Location = New System.Drawing.Point(4, 523)
        Me.DGVTrateros.Name = "DGVTrateros"
        Me.DGVTrateros.ReadOnly = True
        Me.DGVTrateros.Size = New System.Drawing.Size(962, 89)
        Me.DGVTrateros.TabIndex = 434
        '
        'IdTDetallePer
        '
        Me.IdTDetallePer.DataPropertyName = "IdTDetallePer"
        Me.IdTDetallePer.HeaderText = "IdTDetallePer"
        Me.IdTDetallePer.Name = "IdTDetallePer"
        Me.IdTDetallePer.ReadOnly = True
        Me.IdTDetallePer.Visible = False
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'NroFichaObra
        '
        Me.NroFichaObra.DataPropertyName = "NroFichaObra"
        Me.NroFichaObra.HeaderText = "NºFicha"
        Me.NroFichaObra.Name = "NroFichaObra"
        Me.NroFichaObra.ReadOnly = True
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Tratero"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 400
        '
        'Cantidad1
        '
        Me.Cantidad1.DataPropertyName = "Cantidad"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N4"
        Me.Cantidad1.DefaultCellStyle = DataGridViewCellStyle16
        Me.Cantidad1.HeaderText = "Cantidad"
        Me.Cantidad1.Name = "Cantidad1"
        Me.Cantidad1.ReadOnly = True
        '
        'Precio1
        '
        Me.Precio1.DataPropertyName = "Precio"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        Me.Precio1.DefaultCellStyle = DataGridViewCellStyle17
        Me.Precio1.HeaderText = "Precio"
        Me.Precio1.Name = "Precio1"
        Me.Precio1.ReadOnly = True
        '
        'Total1
        '
        Me.Total1.DataPropertyName = "Total"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        Me.Total1.DefaultCellStyle = DataGridViewCellStyle18
        Me.Total1.HeaderText = "Total"
        Me.Total1.Name = "Total1"
        Me.Total1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Factor"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 355)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 433
        Me.Label6.Text = "Edición Ubicac."
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(902, 57)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 415
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(507, 57)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 414
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(433, 57)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 413
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelUbicac
        '
        Me.PanelUbicac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelUbicac.Controls.Add(Me.ButtonSelecMultiple)
        Me.PanelUbicac.Controls.Add(Me.ButtonUbicBorrar)
        Me.PanelUbicac.Controls.Add(Me.ButtonUbicEditar)
        Me.PanelUbicac.Controls.Add(Me.ButtonUbicNueva)
        Me.PanelUbicac.Location = New System.Drawing.Point(972, 357)
        Me.PanelUbicac.Name = "PanelUbicac"
        Me.PanelUbicac.Size = New System.Drawing.Size(105, 145)
        Me.PanelUbicac.TabIndex = 432
        '
        'ButtonSelecMultiple
        '
        Me.ButtonSelecMultiple.Location = New System.Drawing.Point(6, 81)
        Me.ButtonSelecMultiple.Name = "ButtonSelecMultiple"
        Me.ButtonSelecMultiple.Size = New System.Drawing.Size(64, 39)
        Me.ButtonSelecMultiple.TabIndex = 20
        Me.ButtonSelecMultiple.Text = "Selec. Multiple"
        Me.ButtonSelecMultiple.UseVisualStyleBackColor = True
        '
        'ButtonUbicBorrar
        '
        Me.ButtonUbicBorrar.Location = New System.Drawing.Point(6, 55)
        Me.ButtonUbicBorrar.Name = "ButtonUbicBorrar"
        Me.ButtonUbicBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonUbicBorrar.TabIndex = 16
        Me.ButtonUbicBorrar.Text = "Eliminar"
        Me.ButtonUbicBorrar.UseVisualStyleBackColor = True
        '
        'ButtonUbicEditar
        '
        Me.ButtonUbicEditar.Location = New System.Drawing.Point(6, 29)
        Me.ButtonUbicEditar.Name = "ButtonUbicEditar"
        Me.ButtonUbicEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonUbicEditar.TabIndex = 15
        Me.ButtonUbicEditar.Text = "Editar"
        Me.ButtonUbicEditar.UseVisualStyleBackColor = True
        '
        'ButtonUbicNueva
        '
        Me.ButtonUbicNueva.Enabled = False
        Me.ButtonUbicNueva.Location = New System.Drawing.Point(6, 3)
        Me.ButtonUbicNueva.Name = "ButtonUbicNueva"
        Me.ButtonUbicNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonUbicNueva.TabIndex = 8
        Me.ButtonUbicNueva.Text = "Nuevo"
        Me.ButtonUbicNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMoneda)
        Me.PanelCabeza.Controls.Add(Me.TxtCambioAMonedaEmp)
        Me.PanelCabeza.Controls.Add(Me.Label33)
        Me.PanelCabeza.Controls.Add(Me.TxtCambio)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label34)
        Me.PanelCabeza.Controls.Add(Me.LblTipoTrato)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.Label28)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoUnidad)
        Me.PanelCabeza.Controls.Add(Me.LblAvisoRec)
        Me.PanelCabeza.Controls.Add(Me.TxtCantArea)
        Me.PanelCabeza.Controls.Add(Me.Label26)
        Me.PanelCabeza.Controls.Add(Me.TxtUniArea)
        Me.PanelCabeza.Controls.Add(Me.TxtCantRecurso)
        Me.PanelCabeza.Controls.Add(Me.TxtUniRecurso)
        Me.PanelCabeza.Controls.Add(Me.TxtCantPartida)
        Me.PanelCabeza.Controls.Add(Me.TxtUniPartida)
        Me.PanelCabeza.Controls.Add(Me.TxtPrecio)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.TxtFactor)
        Me.PanelCabeza.Controls.Add(Me.Label20)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreUnidad)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TxtNotasRec)
        Me.PanelCabeza.Controls.Add(Me.TxtPrecioPpto)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.TxtIdRec)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaRecurso)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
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
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.TxtNotas)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.TxtIdDet)
        Me.PanelCabeza.Controls.Add(Me.TxtIdAnalisis)
        Me.PanelCabeza.Controls.Add(Me.Panel1)
        Me.PanelCabeza.Location = New System.Drawing.Point(4, 83)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(882, 199)
        Me.PanelCabeza.TabIndex = 431
        '
        'ButtonAyudaMoneda
        '
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(592, 5)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMoneda.TabIndex = 635
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        '
        'TxtCambioAMonedaEmp
        '
        Me.TxtCambioAMonedaEmp.Location = New System.Drawing.Point(586, 29)
        Me.TxtCambioAMonedaEmp.MaxLength = 15
        Me.TxtCambioAMonedaEmp.Name = "TxtCambioAMonedaEmp"
        Me.TxtCambioAMonedaEmp.Size = New System.Drawing.Size(85, 20)
        Me.TxtCambioAMonedaEmp.TabIndex = 633
        Me.TxtCambioAMonedaEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCambioAMonedaEmp.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(558, 33)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(63, 13)
        Me.Label33.TabIndex = 634
        Me.Label33.Text = "CambioEmp"
        Me.Label33.Visible = False
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(467, 29)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(85, 20)
        Me.TxtCambio.TabIndex = 631
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(415, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 13)
        Me.Label14.TabIndex = 632
        Me.Label14.Text = "Cambio"
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(467, 5)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(121, 20)
        Me.TxtMoneda.TabIndex = 630
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(415, 7)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(46, 13)
        Me.Label34.TabIndex = 629
        Me.Label34.Text = "Moneda"
        '
        'LblTipoTrato
        '
        Me.LblTipoTrato.AutoSize = True
        Me.LblTipoTrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoTrato.Location = New System.Drawing.Point(347, 12)
        Me.LblTipoTrato.Name = "LblTipoTrato"
        Me.LblTipoTrato.Size = New System.Drawing.Size(37, 13)
        Me.LblTipoTrato.TabIndex = 301
        Me.LblTipoTrato.Text = "Trato"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(2, 158)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 299
        Me.Label22.Text = "Notas"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(696, 67)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 13)
        Me.Label28.TabIndex = 297
        Me.Label28.Text = "Tipo Unidad"
        '
        'ComboTipoUnidad
        '
        Me.ComboTipoUnidad.FormattingEnabled = True
        Me.ComboTipoUnidad.Location = New System.Drawing.Point(767, 64)
        Me.ComboTipoUnidad.Name = "ComboTipoUnidad"
        Me.ComboTipoUnidad.Size = New System.Drawing.Size(92, 21)
        Me.ComboTipoUnidad.TabIndex = 14
        '
        'LblAvisoRec
        '
        Me.LblAvisoRec.AutoSize = True
        Me.LblAvisoRec.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoRec.Location = New System.Drawing.Point(75, 176)
        Me.LblAvisoRec.Name = "LblAvisoRec"
        Me.LblAvisoRec.Size = New System.Drawing.Size(0, 13)
        Me.LblAvisoRec.TabIndex = 295
        '
        'TxtCantArea
        '
        Me.TxtCantArea.Location = New System.Drawing.Point(493, 76)
        Me.TxtCantArea.MaxLength = 10
        Me.TxtCantArea.Name = "TxtCantArea"
        Me.TxtCantArea.ReadOnly = True
        Me.TxtCantArea.Size = New System.Drawing.Size(84, 20)
        Me.TxtCantArea.TabIndex = 294
        Me.TxtCantArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(497, 62)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 13)
        Me.Label26.TabIndex = 293
        Me.Label26.Text = "Cantidad Pto"
        '
        'TxtUniArea
        '
        Me.TxtUniArea.Location = New System.Drawing.Point(419, 77)
        Me.TxtUniArea.MaxLength = 10
        Me.TxtUniArea.Name = "TxtUniArea"
        Me.TxtUniArea.ReadOnly = True
        Me.TxtUniArea.Size = New System.Drawing.Size(68, 20)
        Me.TxtUniArea.TabIndex = 292
        '
        'TxtCantRecurso
        '
        Me.TxtCantRecurso.Location = New System.Drawing.Point(493, 125)
        Me.TxtCantRecurso.MaxLength = 10
        Me.TxtCantRecurso.Name = "TxtCantRecurso"
        Me.TxtCantRecurso.ReadOnly = True
        Me.TxtCantRecurso.Size = New System.Drawing.Size(84, 20)
        Me.TxtCantRecurso.TabIndex = 290
        Me.TxtCantRecurso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtUniRecurso
        '
        Me.TxtUniRecurso.Location = New System.Drawing.Point(419, 125)
        Me.TxtUniRecurso.MaxLength = 10
        Me.TxtUniRecurso.Name = "TxtUniRecurso"
        Me.TxtUniRecurso.ReadOnly = True
        Me.TxtUniRecurso.Size = New System.Drawing.Size(68, 20)
        Me.TxtUniRecurso.TabIndex = 288
        '
        'TxtCantPartida
        '
        Me.TxtCantPartida.Location = New System.Drawing.Point(493, 101)
        Me.TxtCantPartida.MaxLength = 10
        Me.TxtCantPartida.Name = "TxtCantPartida"
        Me.TxtCantPartida.ReadOnly = True
        Me.TxtCantPartida.Size = New System.Drawing.Size(84, 20)
        Me.TxtCantPartida.TabIndex = 286
        Me.TxtCantPartida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtUniPartida
        '
        Me.TxtUniPartida.Location = New System.Drawing.Point(419, 100)
        Me.TxtUniPartida.MaxLength = 10
        Me.TxtUniPartida.Name = "TxtUniPartida"
        Me.TxtUniPartida.ReadOnly = True
        Me.TxtUniPartida.Size = New System.Drawing.Size(68, 20)
        Me.TxtUniPartida.TabIndex = 284
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(767, 116)
        Me.TxtPrecio.MaxLength = 10
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.ReadOnly = True
        Me.TxtPrecio.Size = New System.Drawing.Size(92, 20)
        Me.TxtPrecio.TabIndex = 282
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(696, 119)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 281
        Me.Label21.Text = "Precio Trato"
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(767, 40)
        Me.TxtFactor.MaxLength = 10
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.ReadOnly = True
        Me.TxtFactor.Size = New System.Drawing.Size(92, 20)
        Me.TxtFactor.TabIndex = 280
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(698, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 13)
        Me.Label20.TabIndex = 279
        Me.Label20.Text = "Factor"
        '
        'TxtNombreUnidad
        '
        Me.TxtNombreUnidad.Location = New System.Drawing.Point(767, 92)
        Me.TxtNombreUnidad.MaxLength = 10
        Me.TxtNombreUnidad.Name = "TxtNombreUnidad"
        Me.TxtNombreUnidad.Size = New System.Drawing.Size(92, 20)
        Me.TxtNombreUnidad.TabIndex = 16
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(696, 95)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(69, 13)
        Me.Label19.TabIndex = 277
        Me.Label19.Text = "Unidad Trato"
        '
        'TxtNotasRec
        '
        Me.TxtNotasRec.Location = New System.Drawing.Point(69, 149)
        Me.TxtNotasRec.MaxLength = 20
        Me.TxtNotasRec.Name = "TxtNotasRec"
        Me.TxtNotasRec.Size = New System.Drawing.Size(508, 20)
        Me.TxtNotasRec.TabIndex = 12
        '
        'TxtPrecioPpto
        '
        Me.TxtPrecioPpto.Location = New System.Drawing.Point(583, 126)
        Me.TxtPrecioPpto.MaxLength = 10
        Me.TxtPrecioPpto.Name = "TxtPrecioPpto"
        Me.TxtPrecioPpto.ReadOnly = True
        Me.TxtPrecioPpto.Size = New System.Drawing.Size(97, 20)
        Me.TxtPrecioPpto.TabIndex = 272
        Me.TxtPrecioPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(580, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 271
        Me.Label11.Text = "Precio Unit."
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(69, 126)
        Me.TxtIdRec.MaxLength = 10
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(81, 20)
        Me.TxtIdRec.TabIndex = 270
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(156, 126)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecurso.TabIndex = 10
        Me.ButtonAyudaRecurso.Text = "?"
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(2, 133)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 268
        Me.Label9.Text = "Recurso"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(182, 125)
        Me.TxtNombre.MaxLength = 10
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(231, 20)
        Me.TxtNombre.TabIndex = 267
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(2, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 266
        Me.Label8.Text = "Partida"
        '
        'TxtNombrePartida
        '
        Me.TxtNombrePartida.Location = New System.Drawing.Point(182, 101)
        Me.TxtNombrePartida.MaxLength = 10
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.ReadOnly = True
        Me.TxtNombrePartida.Size = New System.Drawing.Size(231, 20)
        Me.TxtNombrePartida.TabIndex = 265
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(69, 101)
        Me.TxtPartida.MaxLength = 10
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(81, 20)
        Me.TxtPartida.TabIndex = 264
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(182, 78)
        Me.TxtNombreArea.MaxLength = 10
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(231, 20)
        Me.TxtNombreArea.TabIndex = 263
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 262
        Me.Label3.Text = "Area"
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(69, 78)
        Me.TxtCodigoArea.MaxLength = 10
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(81, 20)
        Me.TxtCodigoArea.TabIndex = 261
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(156, 78)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 8
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(1, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 132
        Me.Label7.Text = "Solicita"
        '
        'TxtRecibe
        '
        Me.TxtRecibe.Location = New System.Drawing.Point(69, 30)
        Me.TxtRecibe.Name = "TxtRecibe"
        Me.TxtRecibe.ReadOnly = True
        Me.TxtRecibe.Size = New System.Drawing.Size(240, 20)
        Me.TxtRecibe.TabIndex = 131
        '
        'ButtonAyudaRecibe
        '
        Me.ButtonAyudaRecibe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecibe.Location = New System.Drawing.Point(315, 29)
        Me.ButtonAyudaRecibe.Name = "ButtonAyudaRecibe"
        Me.ButtonAyudaRecibe.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecibe.TabIndex = 4
        Me.ButtonAyudaRecibe.Text = "?"
        Me.ButtonAyudaRecibe.UseVisualStyleBackColor = True
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(69, 6)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(91, 20)
        Me.DTPFEmision.TabIndex = 2
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(69, 54)
        Me.TxtNotas.MaxLength = 100
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(344, 20)
        Me.TxtNotas.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(2, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Notas"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(2, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "F.Emision"
        '
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(69, 97)
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.ReadOnly = True
        Me.TxtIdDet.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdDet.TabIndex = 273
        Me.TxtIdDet.Visible = False
        '
        'TxtIdAnalisis
        '
        Me.TxtIdAnalisis.Location = New System.Drawing.Point(69, 123)
        Me.TxtIdAnalisis.Name = "TxtIdAnalisis"
        Me.TxtIdAnalisis.ReadOnly = True
        Me.TxtIdAnalisis.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAnalisis.TabIndex = 274
        Me.TxtIdAnalisis.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(684, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(188, 139)
        Me.Panel1.TabIndex = 300
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 14)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 430
        Me.LblAccion.Text = "Accion"
        '
        'TxtIdRecibe
        '
        Me.TxtIdRecibe.Location = New System.Drawing.Point(965, 206)
        Me.TxtIdRecibe.Name = "TxtIdRecibe"
        Me.TxtIdRecibe.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdRecibe.TabIndex = 424
        Me.TxtIdRecibe.Visible = False
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(101, 57)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 411
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(171, 57)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 412
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(26, 57)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 410
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'TxtDigita
        '
        Me.TxtDigita.Location = New System.Drawing.Point(965, 206)
        Me.TxtDigita.Name = "TxtDigita"
        Me.TxtDigita.ReadOnly = True
        Me.TxtDigita.Size = New System.Drawing.Size(108, 20)
        Me.TxtDigita.TabIndex = 418
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(897, 210)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 419
        Me.Label12.Text = "Digita"
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(773, 57)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 409
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-3, 644)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1080, 23)
        Me.PictureBox4.TabIndex = 429
        Me.PictureBox4.TabStop = False
        '
        'TxtIdRTratos
        '
        Me.TxtIdRTratos.Location = New System.Drawing.Point(589, 25)
        Me.TxtIdRTratos.Name = "TxtIdRTratos"
        Me.TxtIdRTratos.ReadOnly = True
        Me.TxtIdRTratos.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdRTratos.TabIndex = 451
        Me.TxtIdRTratos.Visible = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(980, 57)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 416
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(965, 179)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(108, 20)
        Me.TxtObra.TabIndex = 422
        '
        'DGVUbicac
        '
        Me.DGVUbicac.AllowUserToAddRows = False
        Me.DGVUbicac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVUbicac.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVUbicac.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdTDetalle, Me.GrupoUbic, Me.Ubicacion, Me.CantPpto, Me.CantEntregado, Me.CantSaldo, Me.Cantidad, Me.Precio, Me.Total, Me.Factor})
        Me.DGVUbicac.Location = New System.Drawing.Point(4, 370)
        Me.DGVUbicac.Name = "DGVUbicac"
        Me.DGVUbicac.ReadOnly = True
        Me.DGVUbicac.Size = New System.Drawing.Size(962, 122)
        Me.DGVUbicac.TabIndex = 425
        '
        'IdTDetalle
        '
        Me.IdTDetalle.DataPropertyName = "IdTDetalle"
        Me.IdTDetalle.HeaderText = "IdTDetalle"
        Me.IdTDetalle.Name = "IdTDetalle"
        Me.IdTDetalle.ReadOnly = True
        Me.IdTDetalle.Visible = False
        '
        'GrupoUbic
        '
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "Grupo Ubic."
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.GrupoUbic.ReadOnly = True
        '
        'Ubicacion
        '
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.ReadOnly = True
        Me.Ubicacion.Width = 130
        '
        'CantPpto
        '
        Me.CantPpto.DataPropertyName = "CantPpto"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N4"
        Me.CantPpto.DefaultCellStyle = DataGridViewCellStyle19
        Me.CantPpto.HeaderText = "Presupuestado"
        Me.CantPpto.Name = "CantPpto"
        Me.CantPpto.ReadOnly = True
        Me.CantPpto.Width = 120
        '
        'CantEntregado
        '
        Me.CantEntregado.DataPropertyName = "CantEntregado"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N4"
        Me.CantEntregado.DefaultCellStyle = DataGridViewCellStyle20
        Me.CantEntregado.HeaderText = "Entregado"
        Me.CantEntregado.Name = "CantEntregado"
        Me.CantEntregado.ReadOnly = True
        Me.CantEntregado.Width = 120
        '
        'CantSaldo
        '
        Me.CantSaldo.DataPropertyName = "CantSaldo"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N4"
        Me.CantSaldo.DefaultCellStyle = DataGridViewCellStyle21
        Me.CantSaldo.HeaderText = "Saldo"
        Me.CantSaldo.Name = "CantSaldo"
        Me.CantSaldo.ReadOnly = True
        Me.CantSaldo.Width = 120
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N4"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle22
        Me.Cantidad.HeaderText = "A Entregar"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 120
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle23
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Total
        '
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        Me.Total.DefaultCellStyle = DataGridViewCellStyle24
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        '
        'Factor
        '
        Me.Factor.DataPropertyName = "Factor"
        Me.Factor.HeaderText = "Factor"
        Me.Factor.Name = "Factor"
        Me.Factor.ReadOnly = True
        Me.Factor.Visible = False
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(897, 183)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 420
        Me.LabelObra.Text = "Obra"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(889, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 23)
        Me.Label1.TabIndex = 426
        Me.Label1.Text = "Trato Edicion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-3, 51)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1081, 29)
        Me.PictureBox3.TabIndex = 428
        Me.PictureBox3.TabStop = False
        '
        'TxtNroTratoObra
        '
        Me.TxtNroTratoObra.Location = New System.Drawing.Point(965, 152)
        Me.TxtNroTratoObra.MaxLength = 15
        Me.TxtNroTratoObra.Name = "TxtNroTratoObra"
        Me.TxtNroTratoObra.ReadOnly = True
        Me.TxtNroTratoObra.Size = New System.Drawing.Size(108, 20)
        Me.TxtNroTratoObra.TabIndex = 421
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-3, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1081, 76)
        Me.PictureBox2.TabIndex = 427
        Me.PictureBox2.TabStop = False
        '
        'TxtIdTCabeza
        '
        Me.TxtIdTCabeza.Location = New System.Drawing.Point(1001, 154)
        Me.TxtIdTCabeza.Name = "TxtIdTCabeza"
        Me.TxtIdTCabeza.ReadOnly = True
        Me.TxtIdTCabeza.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdTCabeza.TabIndex = 423
        Me.TxtIdTCabeza.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(897, 156)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 417
        Me.Label2.Text = "Numero"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(892, 85)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(185, 197)
        Me.Panel2.TabIndex = 452
        '
        'PanelCuadrilla
        '
        Me.PanelCuadrilla.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCuadrilla.Controls.Add(Me.Label24)
        Me.PanelCuadrilla.Controls.Add(Me.txtFolio)
        Me.PanelCuadrilla.Controls.Add(Me.Label10)
        Me.PanelCuadrilla.Controls.Add(Me.ComboBoxCuadrilla)
        Me.PanelCuadrilla.Location = New System.Drawing.Point(7, 300)
        Me.PanelCuadrilla.Name = "PanelCuadrilla"
        Me.PanelCuadrilla.Size = New System.Drawing.Size(879, 51)
        Me.PanelCuadrilla.TabIndex = 463
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(196, 17)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 13)
        Me.Label24.TabIndex = 303
        Me.Label24.Text = "N° de Folio"
        '
        'txtFolio
        '
        Me.txtFolio.Location = New System.Drawing.Point(269, 14)
        Me.txtFolio.MaxLength = 100
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(93, 20)
        Me.txtFolio.TabIndex = 302
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(25, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 299
        Me.Label10.Text = "Cuadrilla"
        '
        'ComboBoxCuadrilla
        '
        Me.ComboBoxCuadrilla.FormattingEnabled = True
        Me.ComboBoxCuadrilla.Location = New System.Drawing.Point(89, 14)
        Me.ComboBoxCuadrilla.Name = "ComboBoxCuadrilla"
        Me.ComboBoxCuadrilla.Size = New System.Drawing.Size(92, 21)
        Me.ComboBoxCuadrilla.TabIndex = 298
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 285)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(111, 13)
        Me.Label25.TabIndex = 464
        Me.Label25.Text = "Cuadrilla del Trato"
        '
        'PanelParidadDoc
        '
        Me.PanelParidadDoc.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelParidadDoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelParidadDoc.Controls.Add(Me.PictureBox9)
        Me.PanelParidadDoc.Controls.Add(Me.Label32)
        Me.PanelParidadDoc.Controls.Add(Me.Label27)
        Me.PanelParidadDoc.Controls.Add(Me.TxtParidad)
        Me.PanelParidadDoc.Controls.Add(Me.Label31)
        Me.PanelParidadDoc.Controls.Add(Me.PictureBox10)
        Me.PanelParidadDoc.Controls.Add(Me.BotonAceptarParidadDoc)
        Me.PanelParidadDoc.Location = New System.Drawing.Point(385, 230)
        Me.PanelParidadDoc.Name = "PanelParidadDoc"
        Me.PanelParidadDoc.Size = New System.Drawing.Size(316, 182)
        Me.PanelParidadDoc.TabIndex = 465
        Me.PanelParidadDoc.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox9.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox9.TabIndex = 181
        Me.PictureBox9.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(19, 65)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(166, 13)
        Me.Label32.TabIndex = 186
        Me.Label32.Text = "a la fecha de la Orden de Compra"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(39, 107)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(68, 13)
        Me.Label27.TabIndex = 185
        Me.Label27.Text = "Ingrese valor"
        '
        'TxtParidad
        '
        Me.TxtParidad.Location = New System.Drawing.Point(112, 106)
        Me.TxtParidad.MaxLength = 15
        Me.TxtParidad.Name = "TxtParidad"
        Me.TxtParidad.Size = New System.Drawing.Size(93, 20)
        Me.TxtParidad.TabIndex = 183
        Me.TxtParidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(18, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(263, 13)
        Me.Label31.TabIndex = 184
        Me.Label31.Text = "Indique Tasas de Cambio de la Moneda Seleccionada"
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Location = New System.Drawing.Point(-2, 151)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox10.TabIndex = 182
        Me.PictureBox10.TabStop = False
        '
        'BotonAceptarParidadDoc
        '
        Me.BotonAceptarParidadDoc.Location = New System.Drawing.Point(234, 127)
        Me.BotonAceptarParidadDoc.Name = "BotonAceptarParidadDoc"
        Me.BotonAceptarParidadDoc.Size = New System.Drawing.Size(64, 20)
        Me.BotonAceptarParidadDoc.TabIndex = 179
        Me.BotonAceptarParidadDoc.Text = "Aceptar"
        Me.BotonAceptarParidadDoc.UseVisualStyleBackColor = True
        '
        'FormEtrato2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1086, 643)
        Me.Controls.Add(Me.PanelParidadDoc)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.PanelCuadrilla)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.ButtonImpInforme)
        Me.Controls.Add(Me.TxtTotalPer)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonDistribuirCantPer)
        Me.Controls.Add(Me.TxtTotalLlss)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.TxtTotalUbic)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.ButtonInicPartida)
        Me.Controls.Add(Me.ButtonEstado)
        Me.Controls.Add(Me.ButtonAprobado)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtEstadoAprobado)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblAvisoSaldo)
        Me.Controls.Add(Me.TxtSumaCantDet)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TxtSumaCantDetPer)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TxtSaldoCant)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PanelTrateros)
        Me.Controls.Add(Me.DGVTrateros)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelUbicac)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.TxtIdRecibe)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.TxtDigita)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.TxtIdRTratos)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.DGVUbicac)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtNroTratoObra)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TxtIdTCabeza)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "FormEtrato2"
        Me.Text = "Tratos Por Cuadrilla"
        Me.PanelTrateros.ResumeLayout(False)
        CType(Me.DGVTrateros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelUbicac.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVUbicac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCuadrilla.ResumeLayout(False)
        Me.PanelCuadrilla.PerformLayout()
        Me.PanelParidadDoc.ResumeLayout(False)
        Me.PanelParidadDoc.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
