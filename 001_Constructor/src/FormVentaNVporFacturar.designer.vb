Partial Class FormVentaNVporFacturar
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sel")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Emp")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RazonSocial")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TipoDTE")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tipo")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nro")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FchEmis", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vcto")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DiasAtraso")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Monto")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pagado")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Saldo")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("C1")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("C2")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("C3")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Contacto")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("correocontacto")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdOcabeza")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TxtNroOCObraB = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.TxtIdRecB = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNombreB = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtRazonSocial = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComboObra = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonPrefacturar = New System.Windows.Forms.Button
        Me.ButtonEditarNV = New System.Windows.Forms.Button
        Me.ButtonEditarLineaNv = New System.Windows.Forms.Button
        Me.ButtonFacturar = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.ButtonExportar = New System.Windows.Forms.Button
        Me.BtnCartaIndv = New System.Windows.Forms.Button
        Me.TxtIdOdetalle2 = New System.Windows.Forms.TextBox
        Me.TxtNumCarta = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.DTPFechaDoc = New System.Windows.Forms.DateTimePicker
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Combotipo = New System.Windows.Forms.ComboBox
        Me.ButtonBuscarC = New System.Windows.Forms.Button
        Me.Grilla2 = New Constructor.Grilla
        Me.txtparidad = New System.Windows.Forms.TextBox
        Me.cboMoneda = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.labelObra = New System.Windows.Forms.Label
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtNroOCObraB
        '
        Me.TxtNroOCObraB.Location = New System.Drawing.Point(857, 76)
        Me.TxtNroOCObraB.Name = "TxtNroOCObraB"
        Me.TxtNroOCObraB.Size = New System.Drawing.Size(93, 20)
        Me.TxtNroOCObraB.TabIndex = 367
        Me.TxtNroOCObraB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(817, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 384
        Me.Label6.Text = "NºNV"
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 289)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1308, 31)
        Me.PictureBox4.TabIndex = 381
        Me.PictureBox4.TabStop = False
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(1155, 74)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 368
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtIdRecB
        '
        Me.TxtIdRecB.Location = New System.Drawing.Point(710, 76)
        Me.TxtIdRecB.Name = "TxtIdRecB"
        Me.TxtIdRecB.Size = New System.Drawing.Size(93, 20)
        Me.TxtIdRecB.TabIndex = 363
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(652, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 376
        Me.Label3.Text = "Cod.Prod"
        '
        'TxtNombreB
        '
        Me.TxtNombreB.Location = New System.Drawing.Point(554, 76)
        Me.TxtNombreB.MaxLength = 100
        Me.TxtNombreB.Name = "TxtNombreB"
        Me.TxtNombreB.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreB.TabIndex = 362
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(496, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 375
        Me.Label2.Text = "Producto"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(0, 67)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1335, 56)
        Me.PictureBox1.TabIndex = 374
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1308, 47)
        Me.PictureBox3.TabIndex = 380
        Me.PictureBox3.TabStop = False
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(228, 76)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(95, 20)
        Me.DTPHasta.TabIndex = 388
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(70, 76)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(95, 20)
        Me.DTPDesde.TabIndex = 387
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(14, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 13)
        Me.Label23.TabIndex = 391
        Me.Label23.Text = "Desde"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(172, 80)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 392
        Me.Label24.Text = "Hasta"
        '
        'TxtRazonSocial
        '
        Me.TxtRazonSocial.Location = New System.Drawing.Point(392, 76)
        Me.TxtRazonSocial.MaxLength = 100
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Size = New System.Drawing.Size(95, 20)
        Me.TxtRazonSocial.TabIndex = 389
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(336, 80)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(39, 13)
        Me.Label26.TabIndex = 390
        Me.Label26.Text = "Cliente"
        '
        'ComboObra
        '
        Me.ComboObra.FormattingEnabled = True
        Me.ComboObra.Location = New System.Drawing.Point(1018, 77)
        Me.ComboObra.Name = "ComboObra"
        Me.ComboObra.Size = New System.Drawing.Size(93, 21)
        Me.ComboObra.TabIndex = 393
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 395
        Me.Label4.Text = "Fecha Facturación"
        Me.Label4.Visible = False
        '
        'ButtonPrefacturar
        '
        Me.ButtonPrefacturar.Location = New System.Drawing.Point(20, 9)
        Me.ButtonPrefacturar.Name = "ButtonPrefacturar"
        Me.ButtonPrefacturar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonPrefacturar.TabIndex = 396
        Me.ButtonPrefacturar.Text = "PreFacturar"
        Me.ButtonPrefacturar.UseVisualStyleBackColor = True
        Me.ButtonPrefacturar.Visible = False
        '
        'ButtonEditarNV
        '
        Me.ButtonEditarNV.Location = New System.Drawing.Point(759, 8)
        Me.ButtonEditarNV.Name = "ButtonEditarNV"
        Me.ButtonEditarNV.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditarNV.TabIndex = 397
        Me.ButtonEditarNV.Text = "Editar NV"
        Me.ButtonEditarNV.UseVisualStyleBackColor = True
        '
        'ButtonEditarLineaNv
        '
        Me.ButtonEditarLineaNv.Location = New System.Drawing.Point(848, 9)
        Me.ButtonEditarLineaNv.Name = "ButtonEditarLineaNv"
        Me.ButtonEditarLineaNv.Size = New System.Drawing.Size(109, 23)
        Me.ButtonEditarLineaNv.TabIndex = 398
        Me.ButtonEditarLineaNv.Text = "Editar Linea NV"
        Me.ButtonEditarLineaNv.UseVisualStyleBackColor = True
        '
        'ButtonFacturar
        '
        Me.ButtonFacturar.Location = New System.Drawing.Point(20, 10)
        Me.ButtonFacturar.Name = "ButtonFacturar"
        Me.ButtonFacturar.Size = New System.Drawing.Size(88, 23)
        Me.ButtonFacturar.TabIndex = 399
        Me.ButtonFacturar.Text = "Facturar"
        Me.ButtonFacturar.UseVisualStyleBackColor = True
        Me.ButtonFacturar.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(22, 9)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 400
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Location = New System.Drawing.Point(963, 8)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonExportar.TabIndex = 611
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'BtnCartaIndv
        '
        Me.BtnCartaIndv.Location = New System.Drawing.Point(141, 9)
        Me.BtnCartaIndv.Name = "BtnCartaIndv"
        Me.BtnCartaIndv.Size = New System.Drawing.Size(88, 23)
        Me.BtnCartaIndv.TabIndex = 612
        Me.BtnCartaIndv.Text = "Carta Indiv."
        Me.BtnCartaIndv.UseVisualStyleBackColor = True
        '
        'TxtIdOdetalle2
        '
        Me.TxtIdOdetalle2.Location = New System.Drawing.Point(235, 10)
        Me.TxtIdOdetalle2.MaxLength = 500
        Me.TxtIdOdetalle2.Name = "TxtIdOdetalle2"
        Me.TxtIdOdetalle2.Size = New System.Drawing.Size(162, 20)
        Me.TxtIdOdetalle2.TabIndex = 613
        '
        'TxtNumCarta
        '
        Me.TxtNumCarta.Location = New System.Drawing.Point(453, 10)
        Me.TxtNumCarta.MaxLength = 500
        Me.TxtNumCarta.Name = "TxtNumCarta"
        Me.TxtNumCarta.Size = New System.Drawing.Size(46, 20)
        Me.TxtNumCarta.TabIndex = 614
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(403, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 615
        Me.Label5.Text = "N°Carta"
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(505, 9)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(162, 21)
        Me.ComboTipoDoc.TabIndex = 616
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 13)
        Me.Label8.TabIndex = 4007
        Me.Label8.Text = "Fecha Facturacion"
        '
        'DTPFechaDoc
        '
        Me.DTPFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDoc.Location = New System.Drawing.Point(112, 99)
        Me.DTPFechaDoc.Name = "DTPFechaDoc"
        Me.DTPFechaDoc.Size = New System.Drawing.Size(103, 20)
        Me.DTPFechaDoc.TabIndex = 4006
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(233, 97)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 4008
        Me.ButtonSeleccionar.Text = "Facturar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(621, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 4010
        Me.Label7.Text = "Desde"
        Me.Label7.Visible = False
        '
        'Combotipo
        '
        Me.Combotipo.FormattingEnabled = True
        Me.Combotipo.Location = New System.Drawing.Point(670, 24)
        Me.Combotipo.Name = "Combotipo"
        Me.Combotipo.Size = New System.Drawing.Size(95, 21)
        Me.Combotipo.TabIndex = 4009
        Me.Combotipo.Visible = False
        '
        'ButtonBuscarC
        '
        Me.ButtonBuscarC.Location = New System.Drawing.Point(1155, 74)
        Me.ButtonBuscarC.Name = "ButtonBuscarC"
        Me.ButtonBuscarC.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscarC.TabIndex = 4012
        Me.ButtonBuscarC.Text = "Buscar"
        Me.ButtonBuscarC.UseVisualStyleBackColor = True
        '
        'Grilla2
        '
        Me.Grilla2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla2.DisplayLayout.Appearance = Appearance1
        UltraGridColumn1.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn6.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn7.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn8.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn9.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn10.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn11.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn12.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridColumn13.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn13.Header.VisiblePosition = 12
        UltraGridColumn14.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn14.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn14.Header.VisiblePosition = 13
        UltraGridColumn15.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn15.Header.VisiblePosition = 14
        UltraGridColumn16.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn16.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn16.Header.VisiblePosition = 15
        UltraGridColumn17.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn17.Header.VisiblePosition = 16
        UltraGridColumn18.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        UltraGridColumn18.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn18.Header.VisiblePosition = 17
        UltraGridColumn18.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18})
        Me.Grilla2.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grilla2.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla2.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla2.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla2.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.Grilla2.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla2.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla2.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.Grilla2.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla2.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla2.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla2.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.Grilla2.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla2.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla2.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla2.DisplayLayout.Override.CellAppearance = Appearance8
        Me.Grilla2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla2.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla2.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.Grilla2.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.Grilla2.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla2.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.Grilla2.DisplayLayout.Override.RowAppearance = Appearance11
        Me.Grilla2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla2.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.Grilla2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grilla2.Location = New System.Drawing.Point(4, 128)
        Me.Grilla2.Name = "Grilla2"
        Me.Grilla2.Size = New System.Drawing.Size(1296, 155)
        Me.Grilla2.TabIndex = 0
        Me.Grilla2.Text = "Grilla2"
        '
        'txtparidad
        '
        Me.txtparidad.Enabled = False
        Me.txtparidad.Location = New System.Drawing.Point(469, 98)
        Me.txtparidad.Name = "txtparidad"
        Me.txtparidad.Size = New System.Drawing.Size(77, 20)
        Me.txtparidad.TabIndex = 4020
        Me.txtparidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboMoneda
        '
        Me.cboMoneda.FormattingEnabled = True
        Me.cboMoneda.Location = New System.Drawing.Point(392, 98)
        Me.cboMoneda.Name = "cboMoneda"
        Me.cboMoneda.Size = New System.Drawing.Size(71, 21)
        Me.cboMoneda.TabIndex = 4019
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(336, 104)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 13)
        Me.Label22.TabIndex = 4018
        Me.Label22.Text = "Paridad"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(1052, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 22)
        Me.Label1.TabIndex = 4017
        Me.Label1.Text = "Por Facturar"
        '
        'labelObra
        '
        Me.labelObra.AutoSize = True
        Me.labelObra.Location = New System.Drawing.Point(969, 79)
        Me.labelObra.Name = "labelObra"
        Me.labelObra.Size = New System.Drawing.Size(30, 13)
        Me.labelObra.TabIndex = 4021
        Me.labelObra.Text = "Obra"
        '
        'FormVentaNVporFacturar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1308, 320)
        Me.Controls.Add(Me.labelObra)
        Me.Controls.Add(Me.txtparidad)
        Me.Controls.Add(Me.cboMoneda)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonBuscarC)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Combotipo)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.DTPFechaDoc)
        Me.Controls.Add(Me.Grilla2)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtNumCarta)
        Me.Controls.Add(Me.TxtIdOdetalle2)
        Me.Controls.Add(Me.BtnCartaIndv)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ButtonFacturar)
        Me.Controls.Add(Me.ButtonEditarLineaNv)
        Me.Controls.Add(Me.ButtonEditarNV)
        Me.Controls.Add(Me.ButtonPrefacturar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboObra)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TxtRazonSocial)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TxtNroOCObraB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.TxtIdRecB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombreB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox4)
        Me.Name = "FormVentaNVporFacturar"
        Me.Text = "Notas de Venta por Factura"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
