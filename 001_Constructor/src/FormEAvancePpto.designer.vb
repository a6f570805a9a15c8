Partial Class FormEAvancePpto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEAvancePpto))
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.Label36 = New System.Windows.Forms.Label
        Me.DTPFDesde = New System.Windows.Forms.DateTimePicker
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.DTPFActualiza = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker
        Me.ComboTipoAct = New System.Windows.Forms.ComboBox
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.TxtNroAvance = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdAvance = New System.Windows.Forms.TextBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonInformes = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.DGVRecursos = New System.Windows.Forms.DataGridView
        Me.IdAvanceDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdAvance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SelecManual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AvanceManual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnidadArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDetO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombrePartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComentarioPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnidadPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdAnalisisO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComentarioRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnidadRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantAreaO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantPartidaO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantRecO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecAreaO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecPartidaO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecRecO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTAreaO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTPartidaO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTRecO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PorcValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PorcValorO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotRecO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantEjecArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantEjecPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantGasto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValGasto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantDif = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValDif = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantPorGastar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUnitPorGastar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalPorGastar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostoEsperado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Diferencia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantTotPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecTotPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValTotPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonActualizar = New System.Windows.Forms.Button
        Me.ButtonAvanceArea = New System.Windows.Forms.Button
        Me.ButtonAvancePartida = New System.Windows.Forms.Button
        Me.ButtonSalBodega = New System.Windows.Forms.Button
        Me.ButtonKardex = New System.Windows.Forms.Button
        Me.TxtSumaPptoO = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtSumaPptoW = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtSumaPptoE = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtSumaGastoE = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtSumaDifE = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboOrden = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtCantParW = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtCantParO = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtCantRecW = New System.Windows.Forms.TextBox
        Me.TxtCantRecO = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtCantAreaW = New System.Windows.Forms.TextBox
        Me.TxtCantAreaO = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtValorAreaW = New System.Windows.Forms.TextBox
        Me.TxtValorAreaO = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtPrecioRecW = New System.Windows.Forms.TextBox
        Me.TxtPrecioRecO = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtArea = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtRecurso = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.ListBArea = New System.Windows.Forms.ListBox
        Me.ListBPartida = New System.Windows.Forms.ListBox
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.CheckMaterial = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.CheckMaquinaria = New System.Windows.Forms.CheckBox
        Me.CheckManoObra = New System.Windows.Forms.CheckBox
        Me.CheckSubcontrato = New System.Windows.Forms.CheckBox
        Me.CheckHerramienta = New System.Windows.Forms.CheckBox
        Me.CheckConsumoMas = New System.Windows.Forms.CheckBox
        Me.CheckConsumoMenos = New System.Windows.Forms.CheckBox
        Me.ButtonDocGasto = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TxtBIdRec = New System.Windows.Forms.TextBox
        Me.TxtBNombreRec = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button
        Me.ComboInformes = New System.Windows.Forms.ComboBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonStockRecursos = New System.Windows.Forms.Button
        Me.TxtBPartida = New System.Windows.Forms.TextBox
        Me.ButtonBuscarPartida = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonAvanceBorrar = New System.Windows.Forms.Button
        Me.TxtCantObraW = New System.Windows.Forms.TextBox
        Me.TxtCantObraO = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtTotalObraW = New System.Windows.Forms.TextBox
        Me.TxtTotalObraO = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.ButtonAvancePartidaA = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.ButtonPptoWConsumo = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.ButtonUtil = New System.Windows.Forms.Button
        Me.ButtonVerPptoW = New System.Windows.Forms.Button
        Me.ButtonVerPptoO = New System.Windows.Forms.Button
        Me.ButtonCargarAvance = New System.Windows.Forms.Button
        Me.ButtonDuplicar = New System.Windows.Forms.Button
        Me.CheckGastoGen = New System.Windows.Forms.CheckBox
        Me.btnExportarExcel = New System.Windows.Forms.Button
        Me.Grilla = New Grilla
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.Label36)
        Me.PanelCabeza.Controls.Add(Me.DTPFDesde)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.DTPFActualiza)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.DTPFecha)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoAct)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtNroAvance)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdAvance)
        Me.PanelCabeza.Location = New System.Drawing.Point(10, 80)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1227, 43)
        Me.PanelCabeza.TabIndex = 95
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(552, 12)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 13)
        Me.Label36.TabIndex = 42
        Me.Label36.Text = "F.Hasta"
        '
        'DTPFDesde
        '
        Me.DTPFDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde.Location = New System.Drawing.Point(449, 9)
        Me.DTPFDesde.Name = "DTPFDesde"
        Me.DTPFDesde.Size = New System.Drawing.Size(93, 20)
        Me.DTPFDesde.TabIndex = 41
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(166, 9)
        Me.TxtObra.MaxLength = 50
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(78, 20)
        Me.TxtObra.TabIndex = 38
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(101, 13)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 39
        Me.LabelObra.Text = "Obra"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(400, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "F.Desde"
        '
        'DTPFActualiza
        '
        Me.DTPFActualiza.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFActualiza.Location = New System.Drawing.Point(603, 9)
        Me.DTPFActualiza.Name = "DTPFActualiza"
        Me.DTPFActualiza.Size = New System.Drawing.Size(93, 20)
        Me.DTPFActualiza.TabIndex = 35
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(247, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Fecha"
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(289, 9)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(98, 20)
        Me.DTPFecha.TabIndex = 33
        '
        'ComboTipoAct
        '
        Me.ComboTipoAct.FormattingEnabled = True
        Me.ComboTipoAct.Location = New System.Drawing.Point(1173, 10)
        Me.ComboTipoAct.Name = "ComboTipoAct"
        Me.ComboTipoAct.Size = New System.Drawing.Size(50, 21)
        Me.ComboTipoAct.TabIndex = 40
        Me.ComboTipoAct.Visible = False
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(765, 9)
        Me.TxtDescripcion.MaxLength = 50
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(447, 20)
        Me.TxtDescripcion.TabIndex = 1
        '
        'TxtNroAvance
        '
        Me.TxtNroAvance.Location = New System.Drawing.Point(49, 9)
        Me.TxtNroAvance.Name = "TxtNroAvance"
        Me.TxtNroAvance.ReadOnly = True
        Me.TxtNroAvance.Size = New System.Drawing.Size(40, 20)
        Me.TxtNroAvance.TabIndex = 0
        Me.TxtNroAvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(702, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Descripción"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero"
        '
        'TxtIdAvance
        '
        Me.TxtIdAvance.Location = New System.Drawing.Point(53, 16)
        Me.TxtIdAvance.Name = "TxtIdAvance"
        Me.TxtIdAvance.ReadOnly = True
        Me.TxtIdAvance.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdAvance.TabIndex = 37
        Me.TxtIdAvance.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(23, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 94
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(990, 49)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 88
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonInformes
        '
        Me.ButtonInformes.Location = New System.Drawing.Point(7, 49)
        Me.ButtonInformes.Name = "ButtonInformes"
        Me.ButtonInformes.Size = New System.Drawing.Size(64, 20)
        Me.ButtonInformes.TabIndex = 89
        Me.ButtonInformes.Text = "Informes"
        Me.ButtonInformes.UseVisualStyleBackColor = True
        Me.ButtonInformes.Visible = False
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(920, 49)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 86
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(1060, 49)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 87
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(748, 110)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 93
        Me.Label13.Text = "Areas"
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAvanceDet, Me.IdAvance, Me.SelecManual, Me.AvanceManual, Me.CodigoArea, Me.NombreArea, Me.UnidadArea, Me.Partida, Me.IdDet, Me.IdDetO, Me.NombrePartida, Me.ComentarioPartida, Me.UnidadPartida, Me.TipoCosto, Me.IdRec, Me.IdAnalisis, Me.IdAnalisisO, Me.NombreRec, Me.ComentarioRec, Me.UnidadRec, Me.CantArea, Me.CantAreaO, Me.CantPartida, Me.CantPartidaO, Me.CantRec, Me.CantRecO, Me.PrecArea, Me.PrecAreaO, Me.PrecPartida, Me.PrecPartidaO, Me.PrecRec, Me.PrecRecO, Me.SubTArea, Me.SubTAreaO, Me.SubTPartida, Me.SubTPartidaO, Me.SubTRec, Me.SubTRecO, Me.PorcValor, Me.PorcValorO, Me.TotRec, Me.TotRecO, Me.CantEjecArea, Me.CantEjecPartida, Me.CantPpto, Me.ValPpto, Me.CantGasto, Me.ValGasto, Me.CantDif, Me.ValDif, Me.CantPorGastar, Me.PUnitPorGastar, Me.TotalPorGastar, Me.CostoEsperado, Me.Diferencia, Me.CantTotPpto, Me.PrecTotPpto, Me.ValTotPpto})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVRecursos.Location = New System.Drawing.Point(10, 316)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVRecursos.RowHeadersWidth = 21
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGVRecursos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVRecursos.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.Size = New System.Drawing.Size(1024, 261)
        Me.DGVRecursos.TabIndex = 85
        '
        'IdAvanceDet
        '
        Me.IdAvanceDet.DataPropertyName = "IdAvanceDet"
        Me.IdAvanceDet.HeaderText = "IdAvanceDet"
        Me.IdAvanceDet.Name = "IdAvanceDet"
        Me.IdAvanceDet.ReadOnly = True
        Me.IdAvanceDet.Visible = False
        '
        'IdAvance
        '
        Me.IdAvance.DataPropertyName = "IdAvance"
        Me.IdAvance.HeaderText = "IdAvance"
        Me.IdAvance.Name = "IdAvance"
        Me.IdAvance.ReadOnly = True
        Me.IdAvance.Visible = False
        '
        'SelecManual
        '
        Me.SelecManual.DataPropertyName = "SelecManual"
        Me.SelecManual.HeaderText = "S"
        Me.SelecManual.Name = "SelecManual"
        Me.SelecManual.ReadOnly = True
        Me.SelecManual.Visible = False
        Me.SelecManual.Width = 20
        '
        'AvanceManual
        '
        Me.AvanceManual.DataPropertyName = "AvanceManual"
        Me.AvanceManual.HeaderText = "A"
        Me.AvanceManual.Name = "AvanceManual"
        Me.AvanceManual.ReadOnly = True
        Me.AvanceManual.Width = 20
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "Area"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        Me.CodigoArea.Width = 60
        '
        'NombreArea
        '
        Me.NombreArea.DataPropertyName = "NombreArea"
        Me.NombreArea.HeaderText = "NombreArea"
        Me.NombreArea.Name = "NombreArea"
        Me.NombreArea.ReadOnly = True
        Me.NombreArea.Visible = False
        '
        'UnidadArea
        '
        Me.UnidadArea.DataPropertyName = "UnidadArea"
        Me.UnidadArea.HeaderText = "UnidadArea"
        Me.UnidadArea.Name = "UnidadArea"
        Me.UnidadArea.ReadOnly = True
        Me.UnidadArea.Visible = False
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Visible = False
        '
        'IdDet
        '
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.ReadOnly = True
        Me.IdDet.Visible = False
        '
        'IdDetO
        '
        Me.IdDetO.DataPropertyName = "IdDetO"
        Me.IdDetO.HeaderText = "IdDetO"
        Me.IdDetO.Name = "IdDetO"
        Me.IdDetO.ReadOnly = True
        Me.IdDetO.Visible = False
        '
        'NombrePartida
        '
        Me.NombrePartida.DataPropertyName = "NombrePartida"
        Me.NombrePartida.HeaderText = "Partida"
        Me.NombrePartida.Name = "NombrePartida"
        Me.NombrePartida.ReadOnly = True
        Me.NombrePartida.Width = 140
        '
        'ComentarioPartida
        '
        Me.ComentarioPartida.DataPropertyName = "ComentarioPartida"
        Me.ComentarioPartida.HeaderText = "ComentarioPartida"
        Me.ComentarioPartida.Name = "ComentarioPartida"
        Me.ComentarioPartida.ReadOnly = True
        Me.ComentarioPartida.Visible = False
        '
        'UnidadPartida
        '
        Me.UnidadPartida.DataPropertyName = "UnidadPartida"
        Me.UnidadPartida.HeaderText = "UnidadPartida"
        Me.UnidadPartida.Name = "UnidadPartida"
        Me.UnidadPartida.ReadOnly = True
        Me.UnidadPartida.Visible = False
        '
        'TipoCosto
        '
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "TipoCosto"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        Me.TipoCosto.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "IdRec"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Visible = False
        '
        'IdAnalisis
        '
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.ReadOnly = True
        Me.IdAnalisis.Visible = False
        '
        'IdAnalisisO
        '
        Me.IdAnalisisO.DataPropertyName = "IdAnalisisO"
        Me.IdAnalisisO.HeaderText = "IdAnalisis O"
        Me.IdAnalisisO.Name = "IdAnalisisO"
        Me.IdAnalisisO.ReadOnly = True
        Me.IdAnalisisO.Visible = False
        '
        'NombreRec
        '
        Me.NombreRec.DataPropertyName = "NombreRec"
        Me.NombreRec.HeaderText = "Recurso"
        Me.NombreRec.Name = "NombreRec"
        Me.NombreRec.ReadOnly = True
        Me.NombreRec.Width = 170
        '
        'ComentarioRec
        '
        Me.ComentarioRec.DataPropertyName = "ComentarioRec"
        Me.ComentarioRec.HeaderText = "ComentarioRec"
        Me.ComentarioRec.Name = "ComentarioRec"
        Me.ComentarioRec.ReadOnly = True
        Me.ComentarioRec.Visible = False
        '
        'UnidadRec
        '
        Me.UnidadRec.DataPropertyName = "UnidadRec"
        Me.UnidadRec.HeaderText = "Unid."
        Me.UnidadRec.Name = "UnidadRec"
        Me.UnidadRec.ReadOnly = True
        Me.UnidadRec.Width = 50
        '
        'CantArea
        '
        Me.CantArea.DataPropertyName = "CantArea"
        Me.CantArea.HeaderText = "CantArea"
        Me.CantArea.Name = "CantArea"
        Me.CantArea.ReadOnly = True
        Me.CantArea.Visible = False
        '
        'CantAreaO
        '
        Me.CantAreaO.DataPropertyName = "CantAreaO"
        Me.CantAreaO.HeaderText = "CantAreaO"
        Me.CantAreaO.Name = "CantAreaO"
        Me.CantAreaO.ReadOnly = True
        Me.CantAreaO.Visible = False
        '
        'CantPartida
        '
        Me.CantPartida.DataPropertyName = "CantPartida"
        Me.CantPartida.HeaderText = "CantPartida"
        Me.CantPartida.Name = "CantPartida"
        Me.CantPartida.ReadOnly = True
        Me.CantPartida.Visible = False
        '
        'CantPartidaO
        '
        Me.CantPartidaO.DataPropertyName = "CantPartidaO"
        Me.CantPartidaO.HeaderText = "CantPartidaO"
        Me.CantPartidaO.Name = "CantPartidaO"
        Me.CantPartidaO.ReadOnly = True
        Me.CantPartidaO.Visible = False
        '
        'CantRec
        '
        Me.CantRec.DataPropertyName = "CantRec"
        Me.CantRec.HeaderText = "CantRec"
        Me.CantRec.Name = "CantRec"
        Me.CantRec.ReadOnly = True
        Me.CantRec.Visible = False
        '
        'CantRecO
        '
        Me.CantRecO.DataPropertyName = "CantRecO"
        Me.CantRecO.HeaderText = "CantRecO"
        Me.CantRecO.Name = "CantRecO"
        Me.CantRecO.ReadOnly = True
        Me.CantRecO.Visible = False
        '
        'PrecArea
        '
        Me.PrecArea.DataPropertyName = "PrecArea"
        Me.PrecArea.HeaderText = "PrecArea"
        Me.PrecArea.Name = "PrecArea"
        Me.PrecArea.ReadOnly = True
        Me.PrecArea.Visible = False
        '
        'PrecAreaO
        '
        Me.PrecAreaO.DataPropertyName = "PrecAreaO"
        Me.PrecAreaO.HeaderText = "PrecAreaO"
        Me.PrecAreaO.Name = "PrecAreaO"
        Me.PrecAreaO.ReadOnly = True
        Me.PrecAreaO.Visible = False
        '
        'PrecPartida
        '
        Me.PrecPartida.DataPropertyName = "PrecPartida"
        Me.PrecPartida.HeaderText = "PrecPartida"
        Me.PrecPartida.Name = "PrecPartida"
        Me.PrecPartida.ReadOnly = True
        Me.PrecPartida.Visible = False
        '
        'PrecPartidaO
        '
        Me.PrecPartidaO.DataPropertyName = "PrecPartidaO"
        Me.PrecPartidaO.HeaderText = "PrecPartidaO"
        Me.PrecPartidaO.Name = "PrecPartidaO"
        Me.PrecPartidaO.ReadOnly = True
        Me.PrecPartidaO.Visible = False
        '
        'PrecRec
        '
        Me.PrecRec.DataPropertyName = "PrecRec"
        Me.PrecRec.HeaderText = "PrecRec"
        Me.PrecRec.Name = "PrecRec"
        Me.PrecRec.ReadOnly = True
        Me.PrecRec.Visible = False
        '
        'PrecRecO
        '
        Me.PrecRecO.DataPropertyName = "PrecRecO"
        Me.PrecRecO.HeaderText = "PrecRecO"
        Me.PrecRecO.Name = "PrecRecO"
        Me.PrecRecO.ReadOnly = True
        Me.PrecRecO.Visible = False
        '
        'SubTArea
        '
        Me.SubTArea.DataPropertyName = "SubTArea"
        Me.SubTArea.HeaderText = "SubTArea"
        Me.SubTArea.Name = "SubTArea"
        Me.SubTArea.ReadOnly = True
        Me.SubTArea.Visible = False
        '
        'SubTAreaO
        '
        Me.SubTAreaO.DataPropertyName = "SubTAreaO"
        Me.SubTAreaO.HeaderText = "SubTAreaO"
        Me.SubTAreaO.Name = "SubTAreaO"
        Me.SubTAreaO.ReadOnly = True
        Me.SubTAreaO.Visible = False
        '
        'SubTPartida
        '
        Me.SubTPartida.DataPropertyName = "SubTPartida"
        Me.SubTPartida.HeaderText = "SubTPartida"
        Me.SubTPartida.Name = "SubTPartida"
        Me.SubTPartida.ReadOnly = True
        Me.SubTPartida.Visible = False
        '
        'SubTPartidaO
        '
        Me.SubTPartidaO.DataPropertyName = "SubTPartidaO"
        Me.SubTPartidaO.HeaderText = "SubTPartidaO"
        Me.SubTPartidaO.Name = "SubTPartidaO"
        Me.SubTPartidaO.ReadOnly = True
        Me.SubTPartidaO.Visible = False
        '
        'SubTRec
        '
        Me.SubTRec.DataPropertyName = "SubTRec"
        Me.SubTRec.HeaderText = "SubTRec"
        Me.SubTRec.Name = "SubTRec"
        Me.SubTRec.ReadOnly = True
        Me.SubTRec.Visible = False
        '
        'SubTRecO
        '
        Me.SubTRecO.DataPropertyName = "SubTRecO"
        Me.SubTRecO.HeaderText = "SubTRecO"
        Me.SubTRecO.Name = "SubTRecO"
        Me.SubTRecO.ReadOnly = True
        Me.SubTRecO.Visible = False
        '
        'PorcValor
        '
        Me.PorcValor.DataPropertyName = "PorcValor"
        Me.PorcValor.HeaderText = "PorcValor"
        Me.PorcValor.Name = "PorcValor"
        Me.PorcValor.ReadOnly = True
        Me.PorcValor.Visible = False
        '
        'PorcValorO
        '
        Me.PorcValorO.DataPropertyName = "PorcValorO"
        Me.PorcValorO.HeaderText = "PorcValorO"
        Me.PorcValorO.Name = "PorcValorO"
        Me.PorcValorO.ReadOnly = True
        Me.PorcValorO.Visible = False
        '
        'TotRec
        '
        Me.TotRec.DataPropertyName = "TotRec"
        Me.TotRec.HeaderText = "TotRec"
        Me.TotRec.Name = "TotRec"
        Me.TotRec.ReadOnly = True
        Me.TotRec.Visible = False
        '
        'TotRecO
        '
        Me.TotRecO.DataPropertyName = "TotRecO"
        Me.TotRecO.HeaderText = "TotRecO"
        Me.TotRecO.Name = "TotRecO"
        Me.TotRecO.ReadOnly = True
        Me.TotRecO.Visible = False
        '
        'CantEjecArea
        '
        Me.CantEjecArea.DataPropertyName = "CantEjecArea"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.CantEjecArea.DefaultCellStyle = DataGridViewCellStyle5
        Me.CantEjecArea.HeaderText = "Ejec.Area"
        Me.CantEjecArea.Name = "CantEjecArea"
        Me.CantEjecArea.ReadOnly = True
        Me.CantEjecArea.Width = 70
        '
        'CantEjecPartida
        '
        Me.CantEjecPartida.DataPropertyName = "CantEjecPartida"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.CantEjecPartida.DefaultCellStyle = DataGridViewCellStyle6
        Me.CantEjecPartida.HeaderText = "Ejec.Partida"
        Me.CantEjecPartida.Name = "CantEjecPartida"
        Me.CantEjecPartida.ReadOnly = True
        Me.CantEjecPartida.Width = 70
        '
        'CantPpto
        '
        Me.CantPpto.DataPropertyName = "CantPpto"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.CantPpto.DefaultCellStyle = DataGridViewCellStyle7
        Me.CantPpto.HeaderText = "Cant.Ppto"
        Me.CantPpto.Name = "CantPpto"
        Me.CantPpto.ReadOnly = True
        Me.CantPpto.Width = 60
        '
        'ValPpto
        '
        Me.ValPpto.DataPropertyName = "ValPpto"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.ValPpto.DefaultCellStyle = DataGridViewCellStyle8
        Me.ValPpto.HeaderText = "Val.Ppto"
        Me.ValPpto.Name = "ValPpto"
        Me.ValPpto.ReadOnly = True
        Me.ValPpto.Width = 70
        '
        'CantGasto
        '
        Me.CantGasto.DataPropertyName = "CantGasto"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.CantGasto.DefaultCellStyle = DataGridViewCellStyle9
        Me.CantGasto.HeaderText = "Cant.Gasto"
        Me.CantGasto.Name = "CantGasto"
        Me.CantGasto.ReadOnly = True
        Me.CantGasto.Width = 60
        '
        'ValGasto
        '
        Me.ValGasto.DataPropertyName = "ValGasto"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        Me.ValGasto.DefaultCellStyle = DataGridViewCellStyle10
        Me.ValGasto.HeaderText = "Val.Gasto"
        Me.ValGasto.Name = "ValGasto"
        Me.ValGasto.ReadOnly = True
        Me.ValGasto.Width = 70
        '
        'CantDif
        '
        Me.CantDif.DataPropertyName = "CantDif"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        Me.CantDif.DefaultCellStyle = DataGridViewCellStyle11
        Me.CantDif.HeaderText = "Cant.Dif."
        Me.CantDif.Name = "CantDif"
        Me.CantDif.ReadOnly = True
        Me.CantDif.Width = 60
        '
        'ValDif
        '
        Me.ValDif.DataPropertyName = "ValDif"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        Me.ValDif.DefaultCellStyle = DataGridViewCellStyle12
        Me.ValDif.HeaderText = "Val.Dif."
        Me.ValDif.Name = "ValDif"
        Me.ValDif.ReadOnly = True
        Me.ValDif.Width = 70
        '
        'CantPorGastar
        '
        Me.CantPorGastar.DataPropertyName = "CantPorGastar"
        Me.CantPorGastar.HeaderText = "CantPorGastar"
        Me.CantPorGastar.Name = "CantPorGastar"
        Me.CantPorGastar.ReadOnly = True
        Me.CantPorGastar.Visible = False
        '
        'PUnitPorGastar
        '
        Me.PUnitPorGastar.DataPropertyName = "PUnitPorGastar"
        Me.PUnitPorGastar.HeaderText = "PUnitPorGastar"
        Me.PUnitPorGastar.Name = "PUnitPorGastar"
        Me.PUnitPorGastar.ReadOnly = True
        Me.PUnitPorGastar.Visible = False
        '
        'TotalPorGastar
        '
        Me.TotalPorGastar.DataPropertyName = "TotalPorGastar"
        Me.TotalPorGastar.HeaderText = "TotalPorGastar"
        Me.TotalPorGastar.Name = "TotalPorGastar"
        Me.TotalPorGastar.ReadOnly = True
        Me.TotalPorGastar.Visible = False
        '
        'CostoEsperado
        '
        Me.CostoEsperado.DataPropertyName = "CostoEsperado"
        Me.CostoEsperado.HeaderText = "CostoEsperado"
        Me.CostoEsperado.Name = "CostoEsperado"
        Me.CostoEsperado.ReadOnly = True
        Me.CostoEsperado.Visible = False
        '
        'Diferencia
        '
        Me.Diferencia.DataPropertyName = "Diferencia"
        Me.Diferencia.HeaderText = "Diferencia"
        Me.Diferencia.Name = "Diferencia"
        Me.Diferencia.ReadOnly = True
        Me.Diferencia.Visible = False
        '
        'CantTotPpto
        '
        Me.CantTotPpto.DataPropertyName = "CantTotPpto"
        Me.CantTotPpto.HeaderText = "CantTotPpto"
        Me.CantTotPpto.Name = "CantTotPpto"
        Me.CantTotPpto.ReadOnly = True
        Me.CantTotPpto.Visible = False
        '
        'PrecTotPpto
        '
        Me.PrecTotPpto.DataPropertyName = "PrecTotPpto"
        Me.PrecTotPpto.HeaderText = "PrecTotPpto"
        Me.PrecTotPpto.Name = "PrecTotPpto"
        Me.PrecTotPpto.ReadOnly = True
        Me.PrecTotPpto.Visible = False
        '
        'ValTotPpto
        '
        Me.ValTotPpto.DataPropertyName = "ValTotPpto"
        Me.ValTotPpto.HeaderText = "ValTotPpto"
        Me.ValTotPpto.Name = "ValTotPpto"
        Me.ValTotPpto.ReadOnly = True
        Me.ValTotPpto.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(926, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 23)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Avance de Obra Edicion"
        '
        'ButtonActualizar
        '
        Me.ButtonActualizar.Location = New System.Drawing.Point(72, 49)
        Me.ButtonActualizar.Name = "ButtonActualizar"
        Me.ButtonActualizar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonActualizar.TabIndex = 98
        Me.ButtonActualizar.Text = "Actualizar"
        Me.ButtonActualizar.UseVisualStyleBackColor = True
        '
        'ButtonAvanceArea
        '
        Me.ButtonAvanceArea.Location = New System.Drawing.Point(135, 295)
        Me.ButtonAvanceArea.Name = "ButtonAvanceArea"
        Me.ButtonAvanceArea.Size = New System.Drawing.Size(91, 20)
        Me.ButtonAvanceArea.TabIndex = 99
        Me.ButtonAvanceArea.Text = "Por Area"
        Me.ButtonAvanceArea.UseVisualStyleBackColor = True
        '
        'ButtonAvancePartida
        '
        Me.ButtonAvancePartida.Location = New System.Drawing.Point(563, 295)
        Me.ButtonAvancePartida.Name = "ButtonAvancePartida"
        Me.ButtonAvancePartida.Size = New System.Drawing.Size(91, 20)
        Me.ButtonAvancePartida.TabIndex = 100
        Me.ButtonAvancePartida.Text = "Por Partida"
        Me.ButtonAvancePartida.UseVisualStyleBackColor = True
        '
        'ButtonSalBodega
        '
        Me.ButtonSalBodega.Location = New System.Drawing.Point(394, 49)
        Me.ButtonSalBodega.Name = "ButtonSalBodega"
        Me.ButtonSalBodega.Size = New System.Drawing.Size(127, 20)
        Me.ButtonSalBodega.TabIndex = 102
        Me.ButtonSalBodega.Text = "Nueva S.Bodega"
        Me.ButtonSalBodega.UseVisualStyleBackColor = True
        '
        'ButtonKardex
        '
        Me.ButtonKardex.Location = New System.Drawing.Point(527, 49)
        Me.ButtonKardex.Name = "ButtonKardex"
        Me.ButtonKardex.Size = New System.Drawing.Size(97, 20)
        Me.ButtonKardex.TabIndex = 103
        Me.ButtonKardex.Text = "Kardex Producto"
        Me.ButtonKardex.UseVisualStyleBackColor = True
        '
        'TxtSumaPptoO
        '
        Me.TxtSumaPptoO.Location = New System.Drawing.Point(87, 596)
        Me.TxtSumaPptoO.Name = "TxtSumaPptoO"
        Me.TxtSumaPptoO.ReadOnly = True
        Me.TxtSumaPptoO.Size = New System.Drawing.Size(115, 20)
        Me.TxtSumaPptoO.TabIndex = 104
        Me.TxtSumaPptoO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 599)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "Presupuesto"
        '
        'TxtSumaPptoW
        '
        Me.TxtSumaPptoW.Location = New System.Drawing.Point(205, 596)
        Me.TxtSumaPptoW.Name = "TxtSumaPptoW"
        Me.TxtSumaPptoW.ReadOnly = True
        Me.TxtSumaPptoW.Size = New System.Drawing.Size(115, 20)
        Me.TxtSumaPptoW.TabIndex = 106
        Me.TxtSumaPptoW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(88, 580)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "Original"
        '
        'TxtSumaPptoE
        '
        Me.TxtSumaPptoE.Location = New System.Drawing.Point(671, 596)
        Me.TxtSumaPptoE.Name = "TxtSumaPptoE"
        Me.TxtSumaPptoE.ReadOnly = True
        Me.TxtSumaPptoE.Size = New System.Drawing.Size(101, 20)
        Me.TxtSumaPptoE.TabIndex = 108
        Me.TxtSumaPptoE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(560, 599)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 13)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "Suma de Ejecutados"
        '
        'TxtSumaGastoE
        '
        Me.TxtSumaGastoE.Location = New System.Drawing.Point(777, 596)
        Me.TxtSumaGastoE.Name = "TxtSumaGastoE"
        Me.TxtSumaGastoE.ReadOnly = True
        Me.TxtSumaGastoE.Size = New System.Drawing.Size(101, 20)
        Me.TxtSumaGastoE.TabIndex = 110
        Me.TxtSumaGastoE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(668, 580)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 111
        Me.Label9.Text = "Presupuesto"
        '
        'TxtSumaDifE
        '
        Me.TxtSumaDifE.Location = New System.Drawing.Point(882, 596)
        Me.TxtSumaDifE.Name = "TxtSumaDifE"
        Me.TxtSumaDifE.ReadOnly = True
        Me.TxtSumaDifE.Size = New System.Drawing.Size(101, 20)
        Me.TxtSumaDifE.TabIndex = 112
        Me.TxtSumaDifE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(774, 580)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 113
        Me.Label10.Text = "Gasto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(202, 580)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 114
        Me.Label11.Text = "Trabajo"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(879, 580)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 115
        Me.Label12.Text = "Diferencia"
        '
        'ComboOrden
        '
        Me.ComboOrden.FormattingEnabled = True
        Me.ComboOrden.Location = New System.Drawing.Point(915, 207)
        Me.ComboOrden.Name = "ComboOrden"
        Me.ComboOrden.Size = New System.Drawing.Size(221, 21)
        Me.ComboOrden.TabIndex = 116
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(912, 191)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 117
        Me.Label4.Text = "Orden"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1165, 325)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 13)
        Me.Label16.TabIndex = 122
        Me.Label16.Text = "Pto Trabajo"
        '
        'TxtCantParW
        '
        Me.TxtCantParW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantParW.Location = New System.Drawing.Point(1168, 362)
        Me.TxtCantParW.Name = "TxtCantParW"
        Me.TxtCantParW.ReadOnly = True
        Me.TxtCantParW.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantParW.TabIndex = 120
        Me.TxtCantParW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(1099, 325)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 121
        Me.Label17.Text = "Pto Original"
        '
        'TxtCantParO
        '
        Me.TxtCantParO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantParO.Location = New System.Drawing.Point(1104, 362)
        Me.TxtCantParO.Name = "TxtCantParO"
        Me.TxtCantParO.ReadOnly = True
        Me.TxtCantParO.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantParO.TabIndex = 118
        Me.TxtCantParO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(1043, 362)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 13)
        Me.Label18.TabIndex = 119
        Me.Label18.Text = "Cant. Part"
        '
        'TxtCantRecW
        '
        Me.TxtCantRecW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantRecW.Location = New System.Drawing.Point(1168, 382)
        Me.TxtCantRecW.Name = "TxtCantRecW"
        Me.TxtCantRecW.ReadOnly = True
        Me.TxtCantRecW.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantRecW.TabIndex = 125
        Me.TxtCantRecW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantRecO
        '
        Me.TxtCantRecO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantRecO.Location = New System.Drawing.Point(1104, 382)
        Me.TxtCantRecO.Name = "TxtCantRecO"
        Me.TxtCantRecO.ReadOnly = True
        Me.TxtCantRecO.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantRecO.TabIndex = 123
        Me.TxtCantRecO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(1043, 382)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 124
        Me.Label19.Text = "Cant. Recu"
        '
        'TxtCantAreaW
        '
        Me.TxtCantAreaW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantAreaW.Location = New System.Drawing.Point(1168, 342)
        Me.TxtCantAreaW.Name = "TxtCantAreaW"
        Me.TxtCantAreaW.ReadOnly = True
        Me.TxtCantAreaW.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantAreaW.TabIndex = 128
        Me.TxtCantAreaW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantAreaO
        '
        Me.TxtCantAreaO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantAreaO.Location = New System.Drawing.Point(1104, 342)
        Me.TxtCantAreaO.Name = "TxtCantAreaO"
        Me.TxtCantAreaO.ReadOnly = True
        Me.TxtCantAreaO.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantAreaO.TabIndex = 126
        Me.TxtCantAreaO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(1043, 342)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 13)
        Me.Label20.TabIndex = 127
        Me.Label20.Text = "Cant. Area"
        '
        'TxtValorAreaW
        '
        Me.TxtValorAreaW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtValorAreaW.Location = New System.Drawing.Point(1168, 424)
        Me.TxtValorAreaW.Name = "TxtValorAreaW"
        Me.TxtValorAreaW.ReadOnly = True
        Me.TxtValorAreaW.Size = New System.Drawing.Size(58, 18)
        Me.TxtValorAreaW.TabIndex = 134
        Me.TxtValorAreaW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValorAreaO
        '
        Me.TxtValorAreaO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtValorAreaO.Location = New System.Drawing.Point(1104, 423)
        Me.TxtValorAreaO.Name = "TxtValorAreaO"
        Me.TxtValorAreaO.ReadOnly = True
        Me.TxtValorAreaO.Size = New System.Drawing.Size(58, 18)
        Me.TxtValorAreaO.TabIndex = 132
        Me.TxtValorAreaO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(1043, 423)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 13)
        Me.Label21.TabIndex = 133
        Me.Label21.Text = "Valor Area"
        '
        'TxtPrecioRecW
        '
        Me.TxtPrecioRecW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrecioRecW.Location = New System.Drawing.Point(1168, 404)
        Me.TxtPrecioRecW.Name = "TxtPrecioRecW"
        Me.TxtPrecioRecW.ReadOnly = True
        Me.TxtPrecioRecW.Size = New System.Drawing.Size(58, 18)
        Me.TxtPrecioRecW.TabIndex = 131
        Me.TxtPrecioRecW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecioRecO
        '
        Me.TxtPrecioRecO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrecioRecO.Location = New System.Drawing.Point(1104, 404)
        Me.TxtPrecioRecO.Name = "TxtPrecioRecO"
        Me.TxtPrecioRecO.ReadOnly = True
        Me.TxtPrecioRecO.Size = New System.Drawing.Size(58, 18)
        Me.TxtPrecioRecO.TabIndex = 129
        Me.TxtPrecioRecO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(1043, 404)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 13)
        Me.Label22.TabIndex = 130
        Me.Label22.Text = "Precio"
        '
        'TxtArea
        '
        Me.TxtArea.Location = New System.Drawing.Point(50, 268)
        Me.TxtArea.MaxLength = 50
        Me.TxtArea.Name = "TxtArea"
        Me.TxtArea.ReadOnly = True
        Me.TxtArea.Size = New System.Drawing.Size(283, 20)
        Me.TxtArea.TabIndex = 135
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 271)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 13)
        Me.Label23.TabIndex = 136
        Me.Label23.Text = "Area"
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(385, 268)
        Me.TxtPartida.MaxLength = 50
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(367, 20)
        Me.TxtPartida.TabIndex = 137
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(339, 271)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 13)
        Me.Label24.TabIndex = 138
        Me.Label24.Text = "Partida"
        '
        'TxtRecurso
        '
        Me.TxtRecurso.Location = New System.Drawing.Point(811, 268)
        Me.TxtRecurso.MaxLength = 50
        Me.TxtRecurso.Name = "TxtRecurso"
        Me.TxtRecurso.ReadOnly = True
        Me.TxtRecurso.Size = New System.Drawing.Size(370, 20)
        Me.TxtRecurso.TabIndex = 139
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(758, 271)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 13)
        Me.Label25.TabIndex = 140
        Me.Label25.Text = "Recurso"
        '
        'ListBArea
        '
        Me.ListBArea.FormattingEnabled = True
        Me.ListBArea.Location = New System.Drawing.Point(16, 153)
        Me.ListBArea.Name = "ListBArea"
        Me.ListBArea.Size = New System.Drawing.Size(117, 82)
        Me.ListBArea.TabIndex = 141
        '
        'ListBPartida
        '
        Me.ListBPartida.FormattingEnabled = True
        Me.ListBPartida.Location = New System.Drawing.Point(139, 153)
        Me.ListBPartida.Name = "ListBPartida"
        Me.ListBPartida.Size = New System.Drawing.Size(352, 82)
        Me.ListBPartida.TabIndex = 142
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(547, 202)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(107, 33)
        Me.ButtonBuscar.TabIndex = 145
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'CheckMaterial
        '
        Me.CheckMaterial.AutoSize = True
        Me.CheckMaterial.Location = New System.Drawing.Point(818, 153)
        Me.CheckMaterial.Name = "CheckMaterial"
        Me.CheckMaterial.Size = New System.Drawing.Size(63, 17)
        Me.CheckMaterial.TabIndex = 146
        Me.CheckMaterial.Text = "Material"
        Me.CheckMaterial.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(138, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 147
        Me.Label5.Text = "Partidas"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(815, 136)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 13)
        Me.Label26.TabIndex = 148
        Me.Label26.Text = "Otros Filtros"
        '
        'CheckMaquinaria
        '
        Me.CheckMaquinaria.AutoSize = True
        Me.CheckMaquinaria.Location = New System.Drawing.Point(818, 168)
        Me.CheckMaquinaria.Name = "CheckMaquinaria"
        Me.CheckMaquinaria.Size = New System.Drawing.Size(78, 17)
        Me.CheckMaquinaria.TabIndex = 149
        Me.CheckMaquinaria.Text = "Maquinaria"
        Me.CheckMaquinaria.UseVisualStyleBackColor = True
        '
        'CheckManoObra
        '
        Me.CheckManoObra.AutoSize = True
        Me.CheckManoObra.Location = New System.Drawing.Point(818, 183)
        Me.CheckManoObra.Name = "CheckManoObra"
        Me.CheckManoObra.Size = New System.Drawing.Size(94, 17)
        Me.CheckManoObra.TabIndex = 150
        Me.CheckManoObra.Text = "Mano de Obra"
        Me.CheckManoObra.UseVisualStyleBackColor = True
        '
        'CheckSubcontrato
        '
        Me.CheckSubcontrato.AutoSize = True
        Me.CheckSubcontrato.Location = New System.Drawing.Point(818, 198)
        Me.CheckSubcontrato.Name = "CheckSubcontrato"
        Me.CheckSubcontrato.Size = New System.Drawing.Size(84, 17)
        Me.CheckSubcontrato.TabIndex = 151
        Me.CheckSubcontrato.Text = "Subcontrato"
        Me.CheckSubcontrato.UseVisualStyleBackColor = True
        '
        'CheckHerramienta
        '
        Me.CheckHerramienta.AutoSize = True
        Me.CheckHerramienta.Location = New System.Drawing.Point(818, 214)
        Me.CheckHerramienta.Name = "CheckHerramienta"
        Me.CheckHerramienta.Size = New System.Drawing.Size(83, 17)
        Me.CheckHerramienta.TabIndex = 152
        Me.CheckHerramienta.Text = "Herramienta"
        Me.CheckHerramienta.UseVisualStyleBackColor = True
        '
        'CheckConsumoMas
        '
        Me.CheckConsumoMas.AutoSize = True
        Me.CheckConsumoMas.Location = New System.Drawing.Point(914, 152)
        Me.CheckConsumoMas.Name = "CheckConsumoMas"
        Me.CheckConsumoMas.Size = New System.Drawing.Size(88, 17)
        Me.CheckConsumoMas.TabIndex = 153
        Me.CheckConsumoMas.Text = "Consumo > 0"
        Me.CheckConsumoMas.UseVisualStyleBackColor = True
        '
        'CheckConsumoMenos
        '
        Me.CheckConsumoMenos.AutoSize = True
        Me.CheckConsumoMenos.Location = New System.Drawing.Point(914, 169)
        Me.CheckConsumoMenos.Name = "CheckConsumoMenos"
        Me.CheckConsumoMenos.Size = New System.Drawing.Size(88, 17)
        Me.CheckConsumoMenos.TabIndex = 154
        Me.CheckConsumoMenos.Text = "Consumo < 0"
        Me.CheckConsumoMenos.UseVisualStyleBackColor = True
        '
        'ButtonDocGasto
        '
        Me.ButtonDocGasto.Location = New System.Drawing.Point(733, 49)
        Me.ButtonDocGasto.Name = "ButtonDocGasto"
        Me.ButtonDocGasto.Size = New System.Drawing.Size(97, 20)
        Me.ButtonDocGasto.TabIndex = 155
        Me.ButtonDocGasto.Text = "Docto. de Gasto"
        Me.ButtonDocGasto.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 137)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 13)
        Me.Label29.TabIndex = 156
        Me.Label29.Text = "Areas"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(496, 137)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 13)
        Me.Label30.TabIndex = 159
        Me.Label30.Text = "Recurso"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(497, 154)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 13)
        Me.Label31.TabIndex = 163
        Me.Label31.Text = "Codigo"
        '
        'TxtBIdRec
        '
        Me.TxtBIdRec.Location = New System.Drawing.Point(549, 149)
        Me.TxtBIdRec.MaxLength = 50
        Me.TxtBIdRec.Name = "TxtBIdRec"
        Me.TxtBIdRec.Size = New System.Drawing.Size(93, 20)
        Me.TxtBIdRec.TabIndex = 164
        '
        'TxtBNombreRec
        '
        Me.TxtBNombreRec.Location = New System.Drawing.Point(547, 173)
        Me.TxtBNombreRec.MaxLength = 50
        Me.TxtBNombreRec.Name = "TxtBNombreRec"
        Me.TxtBNombreRec.Size = New System.Drawing.Size(262, 20)
        Me.TxtBNombreRec.TabIndex = 167
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(497, 175)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 13)
        Me.Label33.TabIndex = 166
        Me.Label33.Text = "Nombre"
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(648, 149)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso.TabIndex = 168
        Me.ButtonAyudaRecurso.Text = "? "
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        '
        'ComboInformes
        '
        Me.ComboInformes.FormattingEnabled = True
        Me.ComboInformes.Location = New System.Drawing.Point(1046, 536)
        Me.ComboInformes.Name = "ComboInformes"
        Me.ComboInformes.Size = New System.Drawing.Size(176, 21)
        Me.ComboInformes.TabIndex = 40
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(1085, 563)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(107, 25)
        Me.ButtonImprimir.TabIndex = 145
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonStockRecursos
        '
        Me.ButtonStockRecursos.Location = New System.Drawing.Point(630, 49)
        Me.ButtonStockRecursos.Name = "ButtonStockRecursos"
        Me.ButtonStockRecursos.Size = New System.Drawing.Size(97, 20)
        Me.ButtonStockRecursos.TabIndex = 170
        Me.ButtonStockRecursos.Text = "Stock Productos"
        Me.ButtonStockRecursos.UseVisualStyleBackColor = True
        '
        'TxtBPartida
        '
        Me.TxtBPartida.Location = New System.Drawing.Point(229, 133)
        Me.TxtBPartida.MaxLength = 20
        Me.TxtBPartida.Name = "TxtBPartida"
        Me.TxtBPartida.Size = New System.Drawing.Size(202, 20)
        Me.TxtBPartida.TabIndex = 171
        '
        'ButtonBuscarPartida
        '
        Me.ButtonBuscarPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBuscarPartida.Location = New System.Drawing.Point(429, 134)
        Me.ButtonBuscarPartida.Name = "ButtonBuscarPartida"
        Me.ButtonBuscarPartida.Size = New System.Drawing.Size(62, 19)
        Me.ButtonBuscarPartida.TabIndex = 172
        Me.ButtonBuscarPartida.Text = "Buscar"
        Me.ButtonBuscarPartida.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1172, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 403
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonAvanceBorrar
        '
        Me.ButtonAvanceBorrar.Location = New System.Drawing.Point(227, 49)
        Me.ButtonAvanceBorrar.Name = "ButtonAvanceBorrar"
        Me.ButtonAvanceBorrar.Size = New System.Drawing.Size(91, 20)
        Me.ButtonAvanceBorrar.TabIndex = 404
        Me.ButtonAvanceBorrar.Text = "Borrar Avance"
        Me.ButtonAvanceBorrar.UseVisualStyleBackColor = True
        '
        'TxtCantObraW
        '
        Me.TxtCantObraW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantObraW.Location = New System.Drawing.Point(1168, 443)
        Me.TxtCantObraW.Name = "TxtCantObraW"
        Me.TxtCantObraW.ReadOnly = True
        Me.TxtCantObraW.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantObraW.TabIndex = 407
        Me.TxtCantObraW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantObraO
        '
        Me.TxtCantObraO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantObraO.Location = New System.Drawing.Point(1104, 443)
        Me.TxtCantObraO.Name = "TxtCantObraO"
        Me.TxtCantObraO.ReadOnly = True
        Me.TxtCantObraO.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantObraO.TabIndex = 405
        Me.TxtCantObraO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(1043, 443)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 13)
        Me.Label28.TabIndex = 406
        Me.Label28.Text = "Cant. Obra"
        '
        'TxtTotalObraW
        '
        Me.TxtTotalObraW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalObraW.Location = New System.Drawing.Point(1168, 466)
        Me.TxtTotalObraW.Name = "TxtTotalObraW"
        Me.TxtTotalObraW.ReadOnly = True
        Me.TxtTotalObraW.Size = New System.Drawing.Size(58, 18)
        Me.TxtTotalObraW.TabIndex = 410
        Me.TxtTotalObraW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalObraO
        '
        Me.TxtTotalObraO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalObraO.Location = New System.Drawing.Point(1104, 466)
        Me.TxtTotalObraO.Name = "TxtTotalObraO"
        Me.TxtTotalObraO.ReadOnly = True
        Me.TxtTotalObraO.Size = New System.Drawing.Size(58, 18)
        Me.TxtTotalObraO.TabIndex = 408
        Me.TxtTotalObraO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(1043, 466)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 13)
        Me.Label32.TabIndex = 409
        Me.Label32.Text = "Total Obra"
        '
        'ButtonAvancePartidaA
        '
        Me.ButtonAvancePartidaA.Location = New System.Drawing.Point(472, 295)
        Me.ButtonAvancePartidaA.Name = "ButtonAvancePartidaA"
        Me.ButtonAvancePartidaA.Size = New System.Drawing.Size(91, 20)
        Me.ButtonAvancePartidaA.TabIndex = 411
        Me.ButtonAvancePartidaA.Text = "Por Area"
        Me.ButtonAvancePartidaA.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(378, 298)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(94, 13)
        Me.Label34.TabIndex = 412
        Me.Label34.Text = "Avance Partida"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(36, 299)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 13)
        Me.Label35.TabIndex = 413
        Me.Label35.Text = "Avance Area"
        '
        'ButtonPptoWConsumo
        '
        Me.ButtonPptoWConsumo.Location = New System.Drawing.Point(1085, 594)
        Me.ButtonPptoWConsumo.Name = "ButtonPptoWConsumo"
        Me.ButtonPptoWConsumo.Size = New System.Drawing.Size(107, 22)
        Me.ButtonPptoWConsumo.TabIndex = 414
        Me.ButtonPptoWConsumo.Text = "Ppto.vs Consumo"
        Me.ButtonPptoWConsumo.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 622)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1254, 33)
        Me.PictureBox4.TabIndex = 97
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(1130, 46)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(92, 27)
        Me.ButtonGrabar.TabIndex = 84
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1254, 29)
        Me.PictureBox3.TabIndex = 92
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1254, 76)
        Me.PictureBox2.TabIndex = 91
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(10, 128)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1227, 121)
        Me.PictureBox1.TabIndex = 160
        Me.PictureBox1.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox5.Location = New System.Drawing.Point(10, 255)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(1227, 40)
        Me.PictureBox5.TabIndex = 161
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox6.Location = New System.Drawing.Point(1038, 316)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(199, 207)
        Me.PictureBox6.TabIndex = 162
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox7.Location = New System.Drawing.Point(1036, 529)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(199, 64)
        Me.PictureBox7.TabIndex = 169
        Me.PictureBox7.TabStop = False
        '
        'ButtonUtil
        '
        Me.ButtonUtil.Location = New System.Drawing.Point(321, 49)
        Me.ButtonUtil.Name = "ButtonUtil"
        Me.ButtonUtil.Size = New System.Drawing.Size(64, 20)
        Me.ButtonUtil.TabIndex = 518
        Me.ButtonUtil.Text = "Utilidades"
        Me.ButtonUtil.UseVisualStyleBackColor = True
        '
        'ButtonVerPptoW
        '
        Me.ButtonVerPptoW.Location = New System.Drawing.Point(1168, 490)
        Me.ButtonVerPptoW.Name = "ButtonVerPptoW"
        Me.ButtonVerPptoW.Size = New System.Drawing.Size(58, 20)
        Me.ButtonVerPptoW.TabIndex = 648
        Me.ButtonVerPptoW.Text = "Ver Trab"
        Me.ButtonVerPptoW.UseVisualStyleBackColor = True
        '
        'ButtonVerPptoO
        '
        Me.ButtonVerPptoO.Location = New System.Drawing.Point(1105, 490)
        Me.ButtonVerPptoO.Name = "ButtonVerPptoO"
        Me.ButtonVerPptoO.Size = New System.Drawing.Size(58, 20)
        Me.ButtonVerPptoO.TabIndex = 647
        Me.ButtonVerPptoO.Text = "Ver Orig."
        Me.ButtonVerPptoO.UseVisualStyleBackColor = True
        '
        'ButtonCargarAvance
        '
        Me.ButtonCargarAvance.Location = New System.Drawing.Point(137, 49)
        Me.ButtonCargarAvance.Name = "ButtonCargarAvance"
        Me.ButtonCargarAvance.Size = New System.Drawing.Size(89, 20)
        Me.ButtonCargarAvance.TabIndex = 649
        Me.ButtonCargarAvance.Text = "Cargar Avance"
        Me.ButtonCargarAvance.UseVisualStyleBackColor = True
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(850, 49)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 654
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'CheckGastoGen
        '
        Me.CheckGastoGen.AutoSize = True
        Me.CheckGastoGen.Location = New System.Drawing.Point(818, 230)
        Me.CheckGastoGen.Name = "CheckGastoGen"
        Me.CheckGastoGen.Size = New System.Drawing.Size(51, 17)
        Me.CheckGastoGen.TabIndex = 660
        Me.CheckGastoGen.Text = "Otros"
        Me.CheckGastoGen.UseVisualStyleBackColor = True
        '
        'btnExportarExcel
        '
        Me.btnExportarExcel.Enabled = False
        Me.btnExportarExcel.Location = New System.Drawing.Point(676, 197)
        Me.btnExportarExcel.Name = "btnExportarExcel"
        Me.btnExportarExcel.Size = New System.Drawing.Size(76, 43)
        Me.btnExportarExcel.TabIndex = 662
        Me.btnExportarExcel.Text = "Exportar Excel"
        Me.btnExportarExcel.UseVisualStyleBackColor = True
        '
        'Grilla
        '
        Me.Grilla.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla.DisplayLayout.Appearance = Appearance14
        Me.Grilla.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance11
        Appearance5.BackColor = System.Drawing.SystemColors.Highlight
        Appearance5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance5
        Me.Grilla.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.Grilla.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance10
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Appearance12.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance12
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Appearance6.BackColor = System.Drawing.SystemColors.Control
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance6
        Appearance13.TextHAlignAsString = "Left"
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance13
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance9
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance1
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla.Location = New System.Drawing.Point(24, 404)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(639, 154)
        Me.Grilla.TabIndex = 663
        Me.Grilla.Text = "Grilla1"
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'FormEAvancePpto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1243, 653)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.Grilla)
        Me.Controls.Add(Me.btnExportarExcel)
        Me.Controls.Add(Me.CheckGastoGen)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.ButtonCargarAvance)
        Me.Controls.Add(Me.ButtonVerPptoW)
        Me.Controls.Add(Me.ButtonVerPptoO)
        Me.Controls.Add(Me.ButtonUtil)
        Me.Controls.Add(Me.ButtonPptoWConsumo)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.ButtonAvancePartidaA)
        Me.Controls.Add(Me.TxtTotalObraW)
        Me.Controls.Add(Me.TxtTotalObraO)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.TxtCantObraW)
        Me.Controls.Add(Me.TxtCantObraO)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.ButtonAvanceBorrar)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonBuscarPartida)
        Me.Controls.Add(Me.TxtBPartida)
        Me.Controls.Add(Me.ButtonStockRecursos)
        Me.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Controls.Add(Me.TxtBNombreRec)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.TxtBIdRec)
        Me.Controls.Add(Me.ComboInformes)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.ButtonDocGasto)
        Me.Controls.Add(Me.CheckConsumoMenos)
        Me.Controls.Add(Me.CheckConsumoMas)
        Me.Controls.Add(Me.CheckHerramienta)
        Me.Controls.Add(Me.CheckSubcontrato)
        Me.Controls.Add(Me.CheckManoObra)
        Me.Controls.Add(Me.CheckMaquinaria)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CheckMaterial)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ListBPartida)
        Me.Controls.Add(Me.ListBArea)
        Me.Controls.Add(Me.TxtRecurso)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TxtArea)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TxtValorAreaW)
        Me.Controls.Add(Me.TxtValorAreaO)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TxtPrecioRecW)
        Me.Controls.Add(Me.TxtPrecioRecO)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TxtCantAreaW)
        Me.Controls.Add(Me.TxtCantAreaO)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TxtCantRecW)
        Me.Controls.Add(Me.TxtCantRecO)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxtCantParW)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TxtCantParO)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.ComboOrden)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtSumaDifE)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtSumaGastoE)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtSumaPptoE)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtSumaPptoW)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtSumaPptoO)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonKardex)
        Me.Controls.Add(Me.ButtonSalBodega)
        Me.Controls.Add(Me.ButtonAvancePartida)
        Me.Controls.Add(Me.ButtonAvanceArea)
        Me.Controls.Add(Me.ButtonActualizar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonInformes)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox7)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEAvancePpto"
        Me.Text = "Avance de Obra"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
