Partial Class FormEInicioPartida
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TxtPUnitario = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtUtilidad = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtGastosGenerales = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtImprevistos = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtSumaPorc = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtSumaVU = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelRecursos = New System.Windows.Forms.Panel
        Me.ButtonNuevoMult = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboAprobar = New System.Windows.Forms.ComboBox
        Me.ButtonAprobarTodo = New System.Windows.Forms.Button
        Me.ButtonAprobar = New System.Windows.Forms.Button
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonRecEditar = New System.Windows.Forms.Button
        Me.ButtonRecNueva = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtDifObra = New System.Windows.Forms.TextBox
        Me.TxtTotalTrab = New System.Windows.Forms.TextBox
        Me.TxtTotalOrig = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtPrecioTrab = New System.Windows.Forms.TextBox
        Me.TxtCantidadTrab = New System.Windows.Forms.TextBox
        Me.TxtPrecioOrig = New System.Windows.Forms.TextBox
        Me.TxtCantidadOrig = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblPrecio = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtDifArea = New System.Windows.Forms.TextBox
        Me.TxtNroPpto = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdPpto = New System.Windows.Forms.TextBox
        Me.TxtIdPptoO = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtFechaActualizacion = New System.Windows.Forms.TextBox
        Me.TxtNombreGrupo = New System.Windows.Forms.TextBox
        Me.TxtGrupo = New System.Windows.Forms.TextBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.DGVRecursos = New System.Windows.Forms.DataGridView
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PorcTipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Porcent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PorcValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comentario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PanelPptos = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.DGVAreas = New System.Windows.Forms.DataGridView
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombrePartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantidadPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComentarioPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoLinea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoPU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClaveIdDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPresup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonImprimir_SV = New System.Windows.Forms.Button
        Me.ButtonImprimirFORM = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.ComboAsignaCosto = New System.Windows.Forms.ComboBox
        Me.TxtIdPar = New System.Windows.Forms.TextBox
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonVerPUO = New System.Windows.Forms.Button
        Me.ButtonVerPptoW = New System.Windows.Forms.Button
        Me.ButtonVerPptoO = New System.Windows.Forms.Button
        Me.PanelPuO = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonSalirNro = New System.Windows.Forms.Button
        Me.DGVrecursos2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btncalc = New System.Windows.Forms.Button
        Me.ButtonActualizarPpto = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPptos.SuspendLayout()
        CType(Me.DGVAreas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelPuO.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVrecursos2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtPUnitario
        '
        Me.TxtPUnitario.Location = New System.Drawing.Point(856, 18)
        Me.TxtPUnitario.Name = "TxtPUnitario"
        Me.TxtPUnitario.ReadOnly = True
        Me.TxtPUnitario.Size = New System.Drawing.Size(81, 20)
        Me.TxtPUnitario.TabIndex = 56
        Me.TxtPUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(853, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Precio Unitario"
        '
        'TxtUtilidad
        '
        Me.TxtUtilidad.Location = New System.Drawing.Point(763, 18)
        Me.TxtUtilidad.Name = "TxtUtilidad"
        Me.TxtUtilidad.ReadOnly = True
        Me.TxtUtilidad.Size = New System.Drawing.Size(81, 20)
        Me.TxtUtilidad.TabIndex = 56
        Me.TxtUtilidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(760, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Utilidad"
        '
        'TxtGastosGenerales
        '
        Me.TxtGastosGenerales.Location = New System.Drawing.Point(665, 18)
        Me.TxtGastosGenerales.Name = "TxtGastosGenerales"
        Me.TxtGastosGenerales.ReadOnly = True
        Me.TxtGastosGenerales.Size = New System.Drawing.Size(81, 20)
        Me.TxtGastosGenerales.TabIndex = 56
        Me.TxtGastosGenerales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(662, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 13)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Gastos Generales"
        '
        'TxtImprevistos
        '
        Me.TxtImprevistos.Location = New System.Drawing.Point(567, 18)
        Me.TxtImprevistos.Name = "TxtImprevistos"
        Me.TxtImprevistos.ReadOnly = True
        Me.TxtImprevistos.Size = New System.Drawing.Size(81, 20)
        Me.TxtImprevistos.TabIndex = 56
        Me.TxtImprevistos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(564, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Imprevistos"
        '
        'TxtSumaPorc
        '
        Me.TxtSumaPorc.Location = New System.Drawing.Point(469, 18)
        Me.TxtSumaPorc.Name = "TxtSumaPorc"
        Me.TxtSumaPorc.ReadOnly = True
        Me.TxtSumaPorc.Size = New System.Drawing.Size(81, 20)
        Me.TxtSumaPorc.TabIndex = 56
        Me.TxtSumaPorc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(466, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "Suma %"
        '
        'TxtSumaVU
        '
        Me.TxtSumaVU.Location = New System.Drawing.Point(367, 18)
        Me.TxtSumaVU.Name = "TxtSumaVU"
        Me.TxtSumaVU.ReadOnly = True
        Me.TxtSumaVU.Size = New System.Drawing.Size(81, 20)
        Me.TxtSumaVU.TabIndex = 54
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(364, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Suma V.Unitario"
        '
        'PanelRecursos
        '
        Me.PanelRecursos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonNuevoMult)
        Me.PanelRecursos.Controls.Add(Me.Label25)
        Me.PanelRecursos.Controls.Add(Me.Label18)
        Me.PanelRecursos.Controls.Add(Me.ComboAprobar)
        Me.PanelRecursos.Controls.Add(Me.ButtonAprobarTodo)
        Me.PanelRecursos.Controls.Add(Me.ButtonAprobar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1053, 383)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(86, 231)
        Me.PanelRecursos.TabIndex = 102
        '
        'ButtonNuevoMult
        '
        Me.ButtonNuevoMult.Location = New System.Drawing.Point(4, 30)
        Me.ButtonNuevoMult.Name = "ButtonNuevoMult"
        Me.ButtonNuevoMult.Size = New System.Drawing.Size(73, 39)
        Me.ButtonNuevoMult.TabIndex = 101
        Me.ButtonNuevoMult.Text = "Nuevo Multiple"
        Me.ButtonNuevoMult.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 141)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(66, 13)
        Me.Label25.TabIndex = 100
        Me.Label25.Text = "Cambia de"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(3, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "Estado"
        '
        'ComboAprobar
        '
        Me.ComboAprobar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboAprobar.FormattingEnabled = True
        Me.ComboAprobar.Location = New System.Drawing.Point(4, 157)
        Me.ComboAprobar.Name = "ComboAprobar"
        Me.ComboAprobar.Size = New System.Drawing.Size(76, 17)
        Me.ComboAprobar.TabIndex = 11
        '
        'ButtonAprobarTodo
        '
        Me.ButtonAprobarTodo.Location = New System.Drawing.Point(4, 204)
        Me.ButtonAprobarTodo.Name = "ButtonAprobarTodo"
        Me.ButtonAprobarTodo.Size = New System.Drawing.Size(73, 21)
        Me.ButtonAprobarTodo.TabIndex = 10
        Me.ButtonAprobarTodo.Text = "Todo"
        Me.ButtonAprobarTodo.UseVisualStyleBackColor = True
        '
        'ButtonAprobar
        '
        Me.ButtonAprobar.Location = New System.Drawing.Point(4, 180)
        Me.ButtonAprobar.Name = "ButtonAprobar"
        Me.ButtonAprobar.Size = New System.Drawing.Size(73, 20)
        Me.ButtonAprobar.TabIndex = 9
        Me.ButtonAprobar.Text = "Registro"
        Me.ButtonAprobar.UseVisualStyleBackColor = True
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(3, 101)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(73, 20)
        Me.ButtonRecBorrar.TabIndex = 8
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(3, 75)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(73, 20)
        Me.ButtonRecEditar.TabIndex = 7
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(4, 4)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(73, 20)
        Me.ButtonRecNueva.TabIndex = 6
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.Panel3)
        Me.PanelCabeza.Controls.Add(Me.TxtNroPpto)
        Me.PanelCabeza.Controls.Add(Me.Label24)
        Me.PanelCabeza.Controls.Add(Me.TxtCodigoArea)
        Me.PanelCabeza.Controls.Add(Me.TxtUnidad)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtPartida)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPpto)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPptoO)
        Me.PanelCabeza.Location = New System.Drawing.Point(3, 78)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(850, 116)
        Me.PanelCabeza.TabIndex = 101
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.TxtDifObra)
        Me.Panel3.Controls.Add(Me.TxtTotalTrab)
        Me.Panel3.Controls.Add(Me.TxtTotalOrig)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.TxtPrecioTrab)
        Me.Panel3.Controls.Add(Me.TxtCantidadTrab)
        Me.Panel3.Controls.Add(Me.TxtPrecioOrig)
        Me.Panel3.Controls.Add(Me.TxtCantidadOrig)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.lblPrecio)
        Me.Panel3.Controls.Add(Me.lblTotal)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.TxtDifArea)
        Me.Panel3.Location = New System.Drawing.Point(7, 29)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(717, 78)
        Me.Panel3.TabIndex = 143
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(501, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 13)
        Me.Label16.TabIndex = 153
        Me.Label16.Text = "Diferencia Obra"
        '
        'TxtDifObra
        '
        Me.TxtDifObra.Location = New System.Drawing.Point(503, 21)
        Me.TxtDifObra.Name = "TxtDifObra"
        Me.TxtDifObra.ReadOnly = True
        Me.TxtDifObra.Size = New System.Drawing.Size(84, 20)
        Me.TxtDifObra.TabIndex = 154
        Me.TxtDifObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalTrab
        '
        Me.TxtTotalTrab.Location = New System.Drawing.Point(309, 50)
        Me.TxtTotalTrab.Name = "TxtTotalTrab"
        Me.TxtTotalTrab.ReadOnly = True
        Me.TxtTotalTrab.Size = New System.Drawing.Size(88, 20)
        Me.TxtTotalTrab.TabIndex = 155
        Me.TxtTotalTrab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalOrig
        '
        Me.TxtTotalOrig.Location = New System.Drawing.Point(309, 21)
        Me.TxtTotalOrig.Name = "TxtTotalOrig"
        Me.TxtTotalOrig.ReadOnly = True
        Me.TxtTotalOrig.Size = New System.Drawing.Size(88, 20)
        Me.TxtTotalOrig.TabIndex = 156
        Me.TxtTotalOrig.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(401, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 13)
        Me.Label17.TabIndex = 152
        Me.Label17.Text = "Diferencia Area"
        '
        'TxtPrecioTrab
        '
        Me.TxtPrecioTrab.Location = New System.Drawing.Point(200, 50)
        Me.TxtPrecioTrab.Name = "TxtPrecioTrab"
        Me.TxtPrecioTrab.ReadOnly = True
        Me.TxtPrecioTrab.Size = New System.Drawing.Size(91, 20)
        Me.TxtPrecioTrab.TabIndex = 151
        Me.TxtPrecioTrab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidadTrab
        '
        Me.TxtCantidadTrab.Location = New System.Drawing.Point(117, 50)
        Me.TxtCantidadTrab.Name = "TxtCantidadTrab"
        Me.TxtCantidadTrab.Size = New System.Drawing.Size(68, 20)
        Me.TxtCantidadTrab.TabIndex = 150
        Me.TxtCantidadTrab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecioOrig
        '
        Me.TxtPrecioOrig.Location = New System.Drawing.Point(200, 21)
        Me.TxtPrecioOrig.MaxLength = 50
        Me.TxtPrecioOrig.Name = "TxtPrecioOrig"
        Me.TxtPrecioOrig.ReadOnly = True
        Me.TxtPrecioOrig.Size = New System.Drawing.Size(91, 20)
        Me.TxtPrecioOrig.TabIndex = 144
        Me.TxtPrecioOrig.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidadOrig
        '
        Me.TxtCantidadOrig.Location = New System.Drawing.Point(117, 21)
        Me.TxtCantidadOrig.MaxLength = 15
        Me.TxtCantidadOrig.Name = "TxtCantidadOrig"
        Me.TxtCantidadOrig.ReadOnly = True
        Me.TxtCantidadOrig.Size = New System.Drawing.Size(68, 20)
        Me.TxtCantidadOrig.TabIndex = 143
        Me.TxtCantidadOrig.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(31, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(68, 13)
        Me.Label19.TabIndex = 149
        Me.Label19.Text = "Ppto.Trabajo"
        '
        'lblPrecio
        '
        Me.lblPrecio.AutoSize = True
        Me.lblPrecio.Location = New System.Drawing.Point(199, 6)
        Me.lblPrecio.Name = "lblPrecio"
        Me.lblPrecio.Size = New System.Drawing.Size(47, 13)
        Me.lblPrecio.TabIndex = 147
        Me.lblPrecio.Text = "lblPrecio"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(307, 6)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(41, 13)
        Me.lblTotal.TabIndex = 148
        Me.lblTotal.Text = "lblTotal"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(116, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 13)
        Me.Label23.TabIndex = 146
        Me.Label23.Text = "Cantidad"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(31, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 13)
        Me.Label22.TabIndex = 145
        Me.Label22.Text = "Ppto.Original"
        '
        'TxtDifArea
        '
        Me.TxtDifArea.Location = New System.Drawing.Point(402, 21)
        Me.TxtDifArea.Name = "TxtDifArea"
        Me.TxtDifArea.ReadOnly = True
        Me.TxtDifArea.Size = New System.Drawing.Size(91, 20)
        Me.TxtDifArea.TabIndex = 157
        Me.TxtDifArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNroPpto
        '
        Me.TxtNroPpto.Location = New System.Drawing.Point(65, 4)
        Me.TxtNroPpto.Name = "TxtNroPpto"
        Me.TxtNroPpto.ReadOnly = True
        Me.TxtNroPpto.Size = New System.Drawing.Size(57, 20)
        Me.TxtNroPpto.TabIndex = 126
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(123, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 13)
        Me.Label24.TabIndex = 49
        Me.Label24.Text = "Codigo Area"
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(194, 4)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(75, 20)
        Me.TxtCodigoArea.TabIndex = 50
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(778, 3)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(56, 20)
        Me.TxtUnidad.TabIndex = 50
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Presupuesto"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(731, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Unidad"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(441, 5)
        Me.TxtNombre.MaxLength = 50
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(284, 20)
        Me.TxtNombre.TabIndex = 1
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(333, 3)
        Me.TxtPartida.MaxLength = 15
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(56, 20)
        Me.TxtPartida.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(391, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Nombre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(271, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Cod.Partida"
        '
        'TxtIdPpto
        '
        Me.TxtIdPpto.Location = New System.Drawing.Point(89, 4)
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.ReadOnly = True
        Me.TxtIdPpto.Size = New System.Drawing.Size(33, 20)
        Me.TxtIdPpto.TabIndex = 125
        Me.TxtIdPpto.Visible = False
        '
        'TxtIdPptoO
        '
        Me.TxtIdPptoO.Location = New System.Drawing.Point(89, 4)
        Me.TxtIdPptoO.Name = "TxtIdPptoO"
        Me.TxtIdPptoO.ReadOnly = True
        Me.TxtIdPptoO.Size = New System.Drawing.Size(33, 20)
        Me.TxtIdPptoO.TabIndex = 127
        Me.TxtIdPptoO.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Actualizacion"
        '
        'TxtFechaActualizacion
        '
        Me.TxtFechaActualizacion.Location = New System.Drawing.Point(114, 36)
        Me.TxtFechaActualizacion.Name = "TxtFechaActualizacion"
        Me.TxtFechaActualizacion.ReadOnly = True
        Me.TxtFechaActualizacion.Size = New System.Drawing.Size(84, 20)
        Me.TxtFechaActualizacion.TabIndex = 50
        '
        'TxtNombreGrupo
        '
        Me.TxtNombreGrupo.Location = New System.Drawing.Point(656, 12)
        Me.TxtNombreGrupo.Name = "TxtNombreGrupo"
        Me.TxtNombreGrupo.ReadOnly = True
        Me.TxtNombreGrupo.Size = New System.Drawing.Size(58, 20)
        Me.TxtNombreGrupo.TabIndex = 45
        Me.TxtNombreGrupo.Visible = False
        '
        'TxtGrupo
        '
        Me.TxtGrupo.Location = New System.Drawing.Point(674, 13)
        Me.TxtGrupo.Name = "TxtGrupo"
        Me.TxtGrupo.ReadOnly = True
        Me.TxtGrupo.Size = New System.Drawing.Size(56, 20)
        Me.TxtGrupo.TabIndex = 43
        Me.TxtGrupo.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(25, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 100
        Me.LblAccion.Text = "Accion"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(5, 52)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(105, 20)
        Me.ButtonImprimir.TabIndex = 94
        Me.ButtonImprimir.Text = "Imprimir c/Valores"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(918, 52)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 92
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 622)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1144, 22)
        Me.PictureBox4.TabIndex = 98
        Me.PictureBox4.TabStop = False
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAnalisis, Me.IdPpto, Me.Partida, Me.TipoCosto, Me.IdRec, Me.Nombre, Me.Unidad, Me.Cantidad, Me.PUnitario, Me.VUnitario, Me.PorcTipo, Me.Porcent, Me.PorcValor, Me.ValorTotal, Me.EstadoAprobado, Me.Comentario})
        Me.DGVRecursos.Location = New System.Drawing.Point(7, 383)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.RowHeadersWidth = 5
        Me.DGVRecursos.Size = New System.Drawing.Size(1032, 192)
        Me.DGVRecursos.TabIndex = 90
        '
        'IdAnalisis
        '
        Me.IdAnalisis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.ReadOnly = True
        Me.IdAnalisis.Visible = False
        '
        'IdPpto
        '
        Me.IdPpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.ReadOnly = True
        Me.IdPpto.Visible = False
        '
        'Partida
        '
        Me.Partida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Visible = False
        '
        'TipoCosto
        '
        Me.TipoCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        Me.TipoCosto.Width = 65
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 65
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 45
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N4"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 70
        '
        'PUnitario
        '
        Me.PUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PUnitario.DataPropertyName = "PUnitario"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle2
        Me.PUnitario.HeaderText = "P.Unitario"
        Me.PUnitario.Name = "PUnitario"
        Me.PUnitario.ReadOnly = True
        Me.PUnitario.Width = 75
        '
        'VUnitario
        '
        Me.VUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VUnitario.DataPropertyName = "VUnitario"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.VUnitario.DefaultCellStyle = DataGridViewCellStyle3
        Me.VUnitario.HeaderText = "V.Unitario"
        Me.VUnitario.Name = "VUnitario"
        Me.VUnitario.ReadOnly = True
        Me.VUnitario.Width = 85
        '
        'PorcTipo
        '
        Me.PorcTipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PorcTipo.DataPropertyName = "PorcTipo"
        Me.PorcTipo.HeaderText = "Tipo %"
        Me.PorcTipo.Name = "PorcTipo"
        Me.PorcTipo.ReadOnly = True
        Me.PorcTipo.Width = 80
        '
        'Porcent
        '
        Me.Porcent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Porcent.DataPropertyName = "Porcent"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.Porcent.DefaultCellStyle = DataGridViewCellStyle4
        Me.Porcent.HeaderText = "%"
        Me.Porcent.Name = "Porcent"
        Me.Porcent.ReadOnly = True
        Me.Porcent.Width = 50
        '
        'PorcValor
        '
        Me.PorcValor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PorcValor.DataPropertyName = "PorcValor"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.PorcValor.DefaultCellStyle = DataGridViewCellStyle5
        Me.PorcValor.HeaderText = "Valor %"
        Me.PorcValor.Name = "PorcValor"
        Me.PorcValor.ReadOnly = True
        Me.PorcValor.Width = 75
        '
        'ValorTotal
        '
        Me.ValorTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValorTotal.DataPropertyName = "ValorTotal"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        Me.ValorTotal.DefaultCellStyle = DataGridViewCellStyle6
        Me.ValorTotal.HeaderText = "Valor Total"
        Me.ValorTotal.Name = "ValorTotal"
        Me.ValorTotal.ReadOnly = True
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "EstadoAprob."
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Width = 80
        '
        'Comentario
        '
        Me.Comentario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Comentario.DataPropertyName = "Comentario"
        Me.Comentario.HeaderText = "Comentario"
        Me.Comentario.Name = "Comentario"
        Me.Comentario.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(798, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 23)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Inicio de Partida"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1144, 31)
        Me.PictureBox3.TabIndex = 97
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1144, 46)
        Me.PictureBox2.TabIndex = 96
        Me.PictureBox2.TabStop = False
        '
        'PanelPptos
        '
        Me.PanelPptos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPptos.Controls.Add(Me.Label28)
        Me.PanelPptos.Controls.Add(Me.DGVAreas)
        Me.PanelPptos.Location = New System.Drawing.Point(3, 196)
        Me.PanelPptos.Name = "PanelPptos"
        Me.PanelPptos.Size = New System.Drawing.Size(892, 171)
        Me.PanelPptos.TabIndex = 127
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 1)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(168, 13)
        Me.Label28.TabIndex = 408
        Me.Label28.Text = "Cantidad de Partida de Cada Area"
        '
        'DGVAreas
        '
        Me.DGVAreas.AllowUserToAddRows = False
        Me.DGVAreas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVAreas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAreas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoArea, Me.CodPartida, Me.NombrePartida, Me.CantidadPartida, Me.ComentarioPartida, Me.Orden, Me.TipoLinea, Me.GrupoUbic, Me.CodigoPU, Me.ClaveIdDet, Me.SubTotal, Me.IdDet, Me.IdPresup})
        Me.DGVAreas.Location = New System.Drawing.Point(6, 17)
        Me.DGVAreas.Name = "DGVAreas"
        Me.DGVAreas.RowHeadersWidth = 5
        Me.DGVAreas.Size = New System.Drawing.Size(865, 147)
        Me.DGVAreas.TabIndex = 407
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "Area"
        Me.CodigoArea.Name = "CodigoArea"
        '
        'CodPartida
        '
        Me.CodPartida.DataPropertyName = "CodPartida"
        Me.CodPartida.HeaderText = "CodPartida"
        Me.CodPartida.Name = "CodPartida"
        Me.CodPartida.Width = 70
        '
        'NombrePartida
        '
        Me.NombrePartida.DataPropertyName = "NombrePartida"
        Me.NombrePartida.HeaderText = "Nombre"
        Me.NombrePartida.Name = "NombrePartida"
        Me.NombrePartida.Width = 250
        '
        'CantidadPartida
        '
        Me.CantidadPartida.DataPropertyName = "CantidadPartida"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.CantidadPartida.DefaultCellStyle = DataGridViewCellStyle13
        Me.CantidadPartida.HeaderText = "Cantidad"
        Me.CantidadPartida.Name = "CantidadPartida"
        Me.CantidadPartida.Width = 70
        '
        'ComentarioPartida
        '
        Me.ComentarioPartida.DataPropertyName = "ComentarioPartida"
        Me.ComentarioPartida.HeaderText = "ComentarioP"
        Me.ComentarioPartida.Name = "ComentarioPartida"
        Me.ComentarioPartida.Width = 300
        '
        'Orden
        '
        Me.Orden.DataPropertyName = "Orden"
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.Visible = False
        '
        'TipoLinea
        '
        Me.TipoLinea.DataPropertyName = "TipoLinea"
        Me.TipoLinea.HeaderText = "TipoLinea"
        Me.TipoLinea.Name = "TipoLinea"
        Me.TipoLinea.Visible = False
        '
        'GrupoUbic
        '
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "GrupoUbic"
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.GrupoUbic.Visible = False
        '
        'CodigoPU
        '
        Me.CodigoPU.DataPropertyName = "CodigoPU"
        Me.CodigoPU.HeaderText = "CodigoPU"
        Me.CodigoPU.Name = "CodigoPU"
        Me.CodigoPU.Visible = False
        '
        'ClaveIdDet
        '
        Me.ClaveIdDet.DataPropertyName = "ClaveIdDet"
        Me.ClaveIdDet.HeaderText = "ClaveIdDet"
        Me.ClaveIdDet.Name = "ClaveIdDet"
        Me.ClaveIdDet.Visible = False
        '
        'SubTotal
        '
        Me.SubTotal.DataPropertyName = "SubTotal"
        Me.SubTotal.HeaderText = "Subtotal"
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.Visible = False
        '
        'IdDet
        '
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.Visible = False
        '
        'IdPresup
        '
        Me.IdPresup.DataPropertyName = "IdPresup"
        Me.IdPresup.HeaderText = "IdPresup"
        Me.IdPresup.Name = "IdPresup"
        Me.IdPresup.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.TxtSumaPorc)
        Me.Panel2.Controls.Add(Me.TxtPUnitario)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.TxtImprevistos)
        Me.Panel2.Controls.Add(Me.TxtUtilidad)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.TxtGastosGenerales)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.TxtSumaVU)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Location = New System.Drawing.Point(3, 576)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1030, 44)
        Me.Panel2.TabIndex = 128
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1065, 52)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 129
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir_SV
        '
        Me.ButtonImprimir_SV.Location = New System.Drawing.Point(115, 52)
        Me.ButtonImprimir_SV.Name = "ButtonImprimir_SV"
        Me.ButtonImprimir_SV.Size = New System.Drawing.Size(105, 20)
        Me.ButtonImprimir_SV.TabIndex = 132
        Me.ButtonImprimir_SV.Text = "Imprimir s/Valores"
        Me.ButtonImprimir_SV.UseVisualStyleBackColor = True
        '
        'ButtonImprimirFORM
        '
        Me.ButtonImprimirFORM.Location = New System.Drawing.Point(228, 52)
        Me.ButtonImprimirFORM.Name = "ButtonImprimirFORM"
        Me.ButtonImprimirFORM.Size = New System.Drawing.Size(105, 20)
        Me.ButtonImprimirFORM.TabIndex = 132
        Me.ButtonImprimirFORM.Text = "Imprimir Formulario"
        Me.ButtonImprimirFORM.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(970, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.ComboAsignaCosto)
        Me.Panel1.Controls.Add(Me.TxtIdPar)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.TxtFechaActualizacion)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Location = New System.Drawing.Point(859, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(265, 116)
        Me.Panel1.TabIndex = 405
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(12, 64)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 13)
        Me.Label29.TabIndex = 141
        Me.Label29.Text = "Control Asignación"
        '
        'ComboAsignaCosto
        '
        Me.ComboAsignaCosto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAsignaCosto.Enabled = False
        Me.ComboAsignaCosto.FormattingEnabled = True
        Me.ComboAsignaCosto.Location = New System.Drawing.Point(114, 61)
        Me.ComboAsignaCosto.Name = "ComboAsignaCosto"
        Me.ComboAsignaCosto.Size = New System.Drawing.Size(121, 21)
        Me.ComboAsignaCosto.TabIndex = 140
        '
        'TxtIdPar
        '
        Me.TxtIdPar.Location = New System.Drawing.Point(92, 9)
        Me.TxtIdPar.Name = "TxtIdPar"
        Me.TxtIdPar.ReadOnly = True
        Me.TxtIdPar.Size = New System.Drawing.Size(33, 20)
        Me.TxtIdPar.TabIndex = 137
        Me.TxtIdPar.Visible = False
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(204, 10)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 136
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(12, 14)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(53, 13)
        Me.Label26.TabIndex = 134
        Me.Label26.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(114, 10)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 135
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(992, 52)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 406
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 368)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 13)
        Me.Label3.TabIndex = 412
        Me.Label3.Text = "Análisis de Precio Unitarios"
        '
        'ButtonVerPUO
        '
        Me.ButtonVerPUO.Location = New System.Drawing.Point(913, 215)
        Me.ButtonVerPUO.Name = "ButtonVerPUO"
        Me.ButtonVerPUO.Size = New System.Drawing.Size(105, 20)
        Me.ButtonVerPUO.TabIndex = 415
        Me.ButtonVerPUO.Text = "Ver P.Unit.Original"
        Me.ButtonVerPUO.UseVisualStyleBackColor = True
        '
        'ButtonVerPptoW
        '
        Me.ButtonVerPptoW.Location = New System.Drawing.Point(913, 267)
        Me.ButtonVerPptoW.Name = "ButtonVerPptoW"
        Me.ButtonVerPptoW.Size = New System.Drawing.Size(105, 20)
        Me.ButtonVerPptoW.TabIndex = 414
        Me.ButtonVerPptoW.Text = "Ver Ppto.Trabajo"
        Me.ButtonVerPptoW.UseVisualStyleBackColor = True
        '
        'ButtonVerPptoO
        '
        Me.ButtonVerPptoO.Location = New System.Drawing.Point(913, 241)
        Me.ButtonVerPptoO.Name = "ButtonVerPptoO"
        Me.ButtonVerPptoO.Size = New System.Drawing.Size(105, 20)
        Me.ButtonVerPptoO.TabIndex = 413
        Me.ButtonVerPptoO.Text = "Ver Ppto.Original"
        Me.ButtonVerPptoO.UseVisualStyleBackColor = True
        '
        'PanelPuO
        '
        Me.PanelPuO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPuO.Controls.Add(Me.Label13)
        Me.PanelPuO.Controls.Add(Me.Button1)
        Me.PanelPuO.Controls.Add(Me.PictureBox1)
        Me.PanelPuO.Controls.Add(Me.Label4)
        Me.PanelPuO.Controls.Add(Me.ButtonSalirNro)
        Me.PanelPuO.Controls.Add(Me.DGVrecursos2)
        Me.PanelPuO.Location = New System.Drawing.Point(6, 196)
        Me.PanelPuO.Name = "PanelPuO"
        Me.PanelPuO.Size = New System.Drawing.Size(1126, 171)
        Me.PanelPuO.TabIndex = 409
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label13.Location = New System.Drawing.Point(22, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 13)
        Me.Label13.TabIndex = 415
        Me.Label13.Text = "Presupuesto Original"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(1065, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(31, 20)
        Me.Button1.TabIndex = 414
        Me.Button1.Text = "X"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1205, 20)
        Me.PictureBox1.TabIndex = 184
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label4.Location = New System.Drawing.Point(17, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 413
        Me.Label4.Text = "Pto Original"
        '
        'ButtonSalirNro
        '
        Me.ButtonSalirNro.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirNro.Location = New System.Drawing.Point(1100, 2)
        Me.ButtonSalirNro.Name = "ButtonSalirNro"
        Me.ButtonSalirNro.Size = New System.Drawing.Size(31, 20)
        Me.ButtonSalirNro.TabIndex = 183
        Me.ButtonSalirNro.Text = "X"
        Me.ButtonSalirNro.UseVisualStyleBackColor = False
        '
        'DGVrecursos2
        '
        Me.DGVrecursos2.AllowUserToAddRows = False
        Me.DGVrecursos2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVrecursos2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVrecursos2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVrecursos2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVrecursos2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn16})
        Me.DGVrecursos2.Location = New System.Drawing.Point(5, 26)
        Me.DGVrecursos2.Name = "DGVrecursos2"
        Me.DGVrecursos2.ReadOnly = True
        Me.DGVrecursos2.RowHeadersWidth = 5
        Me.DGVrecursos2.Size = New System.Drawing.Size(1111, 138)
        Me.DGVrecursos2.TabIndex = 91
        Me.DGVrecursos2.VirtualMode = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "IdAnalisis"
        Me.DataGridViewTextBoxColumn1.HeaderText = "IdAnalisis"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "IdPpto"
        Me.DataGridViewTextBoxColumn2.HeaderText = "IdPpto"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Partida"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Partida"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "TipoCosto"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 65
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "IdRec"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 65
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Nombre"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Unidad"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Cantidad"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N4"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn8.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 70
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "PUnitario"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn9.HeaderText = "P.Unitario"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 90
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "VUnitario"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn10.HeaderText = "V.Unit."
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 85
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "PorcTipo"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Tipo%"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 80
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Porcent"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn13.HeaderText = "%"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 50
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "PorcValor"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn14.HeaderText = "Valor %"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 65
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "ValorTotal"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn15.HeaderText = "Valor Total"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 120
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "EstadoAprobado"
        Me.DataGridViewTextBoxColumn11.HeaderText = "EstadoAprob."
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Comentario"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Comentario"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'btncalc
        '
        Me.btncalc.Location = New System.Drawing.Point(518, 52)
        Me.btncalc.Name = "btncalc"
        Me.btncalc.Size = New System.Drawing.Size(104, 20)
        Me.btncalc.TabIndex = 431
        Me.btncalc.Text = "Calculadora"
        Me.btncalc.UseVisualStyleBackColor = True
        '
        'ButtonActualizarPpto
        '
        Me.ButtonActualizarPpto.ForeColor = System.Drawing.Color.Red
        Me.ButtonActualizarPpto.Location = New System.Drawing.Point(773, 51)
        Me.ButtonActualizarPpto.Name = "ButtonActualizarPpto"
        Me.ButtonActualizarPpto.Size = New System.Drawing.Size(133, 22)
        Me.ButtonActualizarPpto.TabIndex = 432
        Me.ButtonActualizarPpto.Text = "Actualizar Presupuesto"
        Me.ButtonActualizarPpto.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(628, 52)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNotas.TabIndex = 433
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(698, 52)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 434
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(349, 52)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(164, 20)
        Me.Button2.TabIndex = 435
        Me.Button2.Text = "Imprimir Formulario ( Formato 2 )"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FormEInicioPartida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 644)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.ButtonActualizarPpto)
        Me.Controls.Add(Me.btncalc)
        Me.Controls.Add(Me.PanelPuO)
        Me.Controls.Add(Me.ButtonVerPUO)
        Me.Controls.Add(Me.ButtonVerPptoW)
        Me.Controls.Add(Me.ButtonVerPptoO)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtNombreGrupo)
        Me.Controls.Add(Me.TxtGrupo)
        Me.Controls.Add(Me.ButtonImprimirFORM)
        Me.Controls.Add(Me.ButtonImprimir_SV)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanelPptos)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormEInicioPartida"
        Me.Text = "Inicio de Partida"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelRecursos.PerformLayout()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPptos.ResumeLayout(False)
        Me.PanelPptos.PerformLayout()
        CType(Me.DGVAreas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelPuO.ResumeLayout(False)
        Me.PanelPuO.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVrecursos2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
