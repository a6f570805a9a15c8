Partial Class FormEAvancePptoA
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEAvancePptoA))
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ButtonPptoWConsumo = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.ButtonAvancePartidaA = New System.Windows.Forms.Button
        Me.TxtTotalObraW = New System.Windows.Forms.TextBox
        Me.TxtTotalObraO = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TxtCantObraW = New System.Windows.Forms.TextBox
        Me.TxtCantObraO = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.ButtonAvanceBorrar = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonBuscarPartida = New System.Windows.Forms.Button
        Me.TxtBPartida = New System.Windows.Forms.TextBox
        Me.ButtonStockRecursos = New System.Windows.Forms.Button
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button
        Me.TxtBNombreRec = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtBIdRec = New System.Windows.Forms.TextBox
        Me.ComboInformes = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.ButtonDocGasto = New System.Windows.Forms.Button
        Me.CheckConsumoMenos = New System.Windows.Forms.CheckBox
        Me.CheckConsumoMas = New System.Windows.Forms.CheckBox
        Me.CheckHerramienta = New System.Windows.Forms.CheckBox
        Me.CheckSubcontrato = New System.Windows.Forms.CheckBox
        Me.CheckManoObra = New System.Windows.Forms.CheckBox
        Me.CheckMaquinaria = New System.Windows.Forms.CheckBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.CheckMaterial = New System.Windows.Forms.CheckBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ListBPartida = New System.Windows.Forms.ListBox
        Me.ListBArea = New System.Windows.Forms.ListBox
        Me.TxtRecurso = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtArea = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtValorAreaW = New System.Windows.Forms.TextBox
        Me.TxtValorAreaO = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtPrecioRecW = New System.Windows.Forms.TextBox
        Me.TxtPrecioRecO = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtCantAreaW = New System.Windows.Forms.TextBox
        Me.TxtCantAreaO = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtCantRecW = New System.Windows.Forms.TextBox
        Me.TxtCantRecO = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtCantParW = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtCantParO = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboOrden = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonKardex = New System.Windows.Forms.Button
        Me.ButtonSalBodega = New System.Windows.Forms.Button
        Me.ButtonAvancePartida = New System.Windows.Forms.Button
        Me.ButtonAvanceArea = New System.Windows.Forms.Button
        Me.ButtonActualizar = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.DTPFDesde = New System.Windows.Forms.DateTimePicker
        Me.Label38 = New System.Windows.Forms.Label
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
        Me.CantTotPptoO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecTotPptoO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValTotPptoO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantTotPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecTotPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValTotPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantEjecArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantEjecPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantGasto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValGasto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantPorGastar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PunitPorGastar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalPorGastar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostoEsperado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Diferencia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantDif = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValDif = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonUtil = New System.Windows.Forms.Button
        Me.ButtonProyBorrar = New System.Windows.Forms.Button
        Me.TxtTitulo1 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.ButtonActualizaRec = New System.Windows.Forms.Button
        Me.ButtonVerPptoO = New System.Windows.Forms.Button
        Me.ButtonVerPptoW = New System.Windows.Forms.Button
        Me.ButtonCargarAvance = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtSumaDiferenciaEx = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtSumaCostoEsperadoE = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TxtSumaTotPorGastarE = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtSumaDifE = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtSumaGastoE = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtSumaPptoE = New System.Windows.Forms.TextBox
        Me.TxtSumaPptoW = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtSumaPptoO = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ButtonDuplicar = New System.Windows.Forms.Button
        Me.TxtCantAArea = New System.Windows.Forms.TextBox
        Me.TxtCantAPartida = New System.Windows.Forms.TextBox
        Me.TxtCantAAreaToda = New System.Windows.Forms.TextBox
        Me.CheckGastoGen = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnExportarExcel = New System.Windows.Forms.Button
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.Grilla = New Constructor.Grilla
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonPptoWConsumo
        '
        Me.ButtonPptoWConsumo.Location = New System.Drawing.Point(885, 208)
        Me.ButtonPptoWConsumo.Name = "ButtonPptoWConsumo"
        Me.ButtonPptoWConsumo.Size = New System.Drawing.Size(104, 22)
        Me.ButtonPptoWConsumo.TabIndex = 509
        Me.ButtonPptoWConsumo.Text = "Ppto.vs Consumo"
        Me.ButtonPptoWConsumo.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(37, 300)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 13)
        Me.Label35.TabIndex = 508
        Me.Label35.Text = "Avance Area"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(273, 302)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(94, 13)
        Me.Label34.TabIndex = 507
        Me.Label34.Text = "Avance Partida"
        '
        'ButtonAvancePartidaA
        '
        Me.ButtonAvancePartidaA.Location = New System.Drawing.Point(373, 298)
        Me.ButtonAvancePartidaA.Name = "ButtonAvancePartidaA"
        Me.ButtonAvancePartidaA.Size = New System.Drawing.Size(91, 20)
        Me.ButtonAvancePartidaA.TabIndex = 506
        Me.ButtonAvancePartidaA.Text = "Por Area"
        Me.ButtonAvancePartidaA.UseVisualStyleBackColor = True
        '
        'TxtTotalObraW
        '
        Me.TxtTotalObraW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalObraW.Location = New System.Drawing.Point(1170, 274)
        Me.TxtTotalObraW.Name = "TxtTotalObraW"
        Me.TxtTotalObraW.ReadOnly = True
        Me.TxtTotalObraW.Size = New System.Drawing.Size(58, 18)
        Me.TxtTotalObraW.TabIndex = 505
        Me.TxtTotalObraW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalObraO
        '
        Me.TxtTotalObraO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalObraO.Location = New System.Drawing.Point(1106, 274)
        Me.TxtTotalObraO.Name = "TxtTotalObraO"
        Me.TxtTotalObraO.ReadOnly = True
        Me.TxtTotalObraO.Size = New System.Drawing.Size(58, 18)
        Me.TxtTotalObraO.TabIndex = 503
        Me.TxtTotalObraO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(1045, 274)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 13)
        Me.Label32.TabIndex = 504
        Me.Label32.Text = "Total Obra"
        '
        'TxtCantObraW
        '
        Me.TxtCantObraW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantObraW.Location = New System.Drawing.Point(1170, 251)
        Me.TxtCantObraW.Name = "TxtCantObraW"
        Me.TxtCantObraW.ReadOnly = True
        Me.TxtCantObraW.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantObraW.TabIndex = 502
        Me.TxtCantObraW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantObraO
        '
        Me.TxtCantObraO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantObraO.Location = New System.Drawing.Point(1106, 251)
        Me.TxtCantObraO.Name = "TxtCantObraO"
        Me.TxtCantObraO.ReadOnly = True
        Me.TxtCantObraO.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantObraO.TabIndex = 500
        Me.TxtCantObraO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(1045, 251)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 13)
        Me.Label28.TabIndex = 501
        Me.Label28.Text = "Cant. Obra"
        '
        'ButtonAvanceBorrar
        '
        Me.ButtonAvanceBorrar.Location = New System.Drawing.Point(325, 50)
        Me.ButtonAvanceBorrar.Name = "ButtonAvanceBorrar"
        Me.ButtonAvanceBorrar.Size = New System.Drawing.Size(86, 20)
        Me.ButtonAvanceBorrar.TabIndex = 499
        Me.ButtonAvanceBorrar.Text = "Borrar Avance"
        Me.ButtonAvanceBorrar.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1173, 10)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 498
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonBuscarPartida
        '
        Me.ButtonBuscarPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBuscarPartida.Location = New System.Drawing.Point(361, 133)
        Me.ButtonBuscarPartida.Name = "ButtonBuscarPartida"
        Me.ButtonBuscarPartida.Size = New System.Drawing.Size(62, 19)
        Me.ButtonBuscarPartida.TabIndex = 497
        Me.ButtonBuscarPartida.Text = "Buscar"
        Me.ButtonBuscarPartida.UseVisualStyleBackColor = True
        '
        'TxtBPartida
        '
        Me.TxtBPartida.Location = New System.Drawing.Point(190, 134)
        Me.TxtBPartida.MaxLength = 20
        Me.TxtBPartida.Name = "TxtBPartida"
        Me.TxtBPartida.Size = New System.Drawing.Size(165, 20)
        Me.TxtBPartida.TabIndex = 496
        '
        'ButtonStockRecursos
        '
        Me.ButtonStockRecursos.Location = New System.Drawing.Point(552, 8)
        Me.ButtonStockRecursos.Name = "ButtonStockRecursos"
        Me.ButtonStockRecursos.Size = New System.Drawing.Size(97, 20)
        Me.ButtonStockRecursos.TabIndex = 495
        Me.ButtonStockRecursos.Text = "Stock Productos"
        Me.ButtonStockRecursos.UseVisualStyleBackColor = True
        Me.ButtonStockRecursos.Visible = False
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(590, 149)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso.TabIndex = 493
        Me.ButtonAyudaRecurso.Text = "? "
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        '
        'TxtBNombreRec
        '
        Me.TxtBNombreRec.Location = New System.Drawing.Point(489, 173)
        Me.TxtBNombreRec.MaxLength = 50
        Me.TxtBNombreRec.Name = "TxtBNombreRec"
        Me.TxtBNombreRec.Size = New System.Drawing.Size(119, 20)
        Me.TxtBNombreRec.TabIndex = 492
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(439, 175)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 13)
        Me.Label33.TabIndex = 491
        Me.Label33.Text = "Nombre"
        '
        'TxtBIdRec
        '
        Me.TxtBIdRec.Location = New System.Drawing.Point(491, 149)
        Me.TxtBIdRec.MaxLength = 50
        Me.TxtBIdRec.Name = "TxtBIdRec"
        Me.TxtBIdRec.Size = New System.Drawing.Size(93, 20)
        Me.TxtBIdRec.TabIndex = 490
        '
        'ComboInformes
        '
        Me.ComboInformes.FormattingEnabled = True
        Me.ComboInformes.Location = New System.Drawing.Point(876, 135)
        Me.ComboInformes.Name = "ComboInformes"
        Me.ComboInformes.Size = New System.Drawing.Size(143, 21)
        Me.ComboInformes.TabIndex = 415
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(439, 154)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 13)
        Me.Label31.TabIndex = 489
        Me.Label31.Text = "Codigo"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(438, 137)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 13)
        Me.Label30.TabIndex = 485
        Me.Label30.Text = "Recurso"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(14, 138)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 13)
        Me.Label29.TabIndex = 484
        Me.Label29.Text = "Areas"
        '
        'ButtonDocGasto
        '
        Me.ButtonDocGasto.Location = New System.Drawing.Point(771, 50)
        Me.ButtonDocGasto.Name = "ButtonDocGasto"
        Me.ButtonDocGasto.Size = New System.Drawing.Size(116, 20)
        Me.ButtonDocGasto.TabIndex = 483
        Me.ButtonDocGasto.Text = "Ver Docto. de Gasto"
        Me.ButtonDocGasto.UseVisualStyleBackColor = True
        '
        'CheckConsumoMenos
        '
        Me.CheckConsumoMenos.AutoSize = True
        Me.CheckConsumoMenos.Location = New System.Drawing.Point(724, 165)
        Me.CheckConsumoMenos.Name = "CheckConsumoMenos"
        Me.CheckConsumoMenos.Size = New System.Drawing.Size(88, 17)
        Me.CheckConsumoMenos.TabIndex = 482
        Me.CheckConsumoMenos.Text = "Consumo < 0"
        Me.CheckConsumoMenos.UseVisualStyleBackColor = True
        '
        'CheckConsumoMas
        '
        Me.CheckConsumoMas.AutoSize = True
        Me.CheckConsumoMas.Location = New System.Drawing.Point(724, 148)
        Me.CheckConsumoMas.Name = "CheckConsumoMas"
        Me.CheckConsumoMas.Size = New System.Drawing.Size(88, 17)
        Me.CheckConsumoMas.TabIndex = 481
        Me.CheckConsumoMas.Text = "Consumo > 0"
        Me.CheckConsumoMas.UseVisualStyleBackColor = True
        '
        'CheckHerramienta
        '
        Me.CheckHerramienta.AutoSize = True
        Me.CheckHerramienta.Location = New System.Drawing.Point(628, 210)
        Me.CheckHerramienta.Name = "CheckHerramienta"
        Me.CheckHerramienta.Size = New System.Drawing.Size(83, 17)
        Me.CheckHerramienta.TabIndex = 480
        Me.CheckHerramienta.Text = "Herramienta"
        Me.CheckHerramienta.UseVisualStyleBackColor = True
        '
        'CheckSubcontrato
        '
        Me.CheckSubcontrato.AutoSize = True
        Me.CheckSubcontrato.Location = New System.Drawing.Point(628, 194)
        Me.CheckSubcontrato.Name = "CheckSubcontrato"
        Me.CheckSubcontrato.Size = New System.Drawing.Size(84, 17)
        Me.CheckSubcontrato.TabIndex = 479
        Me.CheckSubcontrato.Text = "Subcontrato"
        Me.CheckSubcontrato.UseVisualStyleBackColor = True
        '
        'CheckManoObra
        '
        Me.CheckManoObra.AutoSize = True
        Me.CheckManoObra.Location = New System.Drawing.Point(628, 179)
        Me.CheckManoObra.Name = "CheckManoObra"
        Me.CheckManoObra.Size = New System.Drawing.Size(94, 17)
        Me.CheckManoObra.TabIndex = 478
        Me.CheckManoObra.Text = "Mano de Obra"
        Me.CheckManoObra.UseVisualStyleBackColor = True
        '
        'CheckMaquinaria
        '
        Me.CheckMaquinaria.AutoSize = True
        Me.CheckMaquinaria.Location = New System.Drawing.Point(628, 165)
        Me.CheckMaquinaria.Name = "CheckMaquinaria"
        Me.CheckMaquinaria.Size = New System.Drawing.Size(78, 17)
        Me.CheckMaquinaria.TabIndex = 477
        Me.CheckMaquinaria.Text = "Maquinaria"
        Me.CheckMaquinaria.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(625, 132)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 13)
        Me.Label26.TabIndex = 476
        Me.Label26.Text = "Otros Filtros"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(139, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 475
        Me.Label5.Text = "Partidas"
        '
        'CheckMaterial
        '
        Me.CheckMaterial.AutoSize = True
        Me.CheckMaterial.Location = New System.Drawing.Point(628, 149)
        Me.CheckMaterial.Name = "CheckMaterial"
        Me.CheckMaterial.Size = New System.Drawing.Size(63, 17)
        Me.CheckMaterial.TabIndex = 474
        Me.CheckMaterial.Text = "Material"
        Me.CheckMaterial.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(885, 162)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(104, 33)
        Me.ButtonImprimir.TabIndex = 472
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(438, 203)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(76, 33)
        Me.ButtonBuscar.TabIndex = 473
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ListBPartida
        '
        Me.ListBPartida.FormattingEnabled = True
        Me.ListBPartida.Location = New System.Drawing.Point(140, 154)
        Me.ListBPartida.Name = "ListBPartida"
        Me.ListBPartida.Size = New System.Drawing.Size(292, 82)
        Me.ListBPartida.TabIndex = 471
        '
        'ListBArea
        '
        Me.ListBArea.FormattingEnabled = True
        Me.ListBArea.Location = New System.Drawing.Point(17, 154)
        Me.ListBArea.Name = "ListBArea"
        Me.ListBArea.Size = New System.Drawing.Size(117, 82)
        Me.ListBArea.TabIndex = 470
        '
        'TxtRecurso
        '
        Me.TxtRecurso.Location = New System.Drawing.Point(683, 269)
        Me.TxtRecurso.MaxLength = 50
        Me.TxtRecurso.Name = "TxtRecurso"
        Me.TxtRecurso.ReadOnly = True
        Me.TxtRecurso.Size = New System.Drawing.Size(336, 20)
        Me.TxtRecurso.TabIndex = 468
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(630, 272)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 13)
        Me.Label25.TabIndex = 469
        Me.Label25.Text = "Recurso"
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(345, 269)
        Me.TxtPartida.MaxLength = 50
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(279, 20)
        Me.TxtPartida.TabIndex = 466
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(299, 272)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 13)
        Me.Label24.TabIndex = 467
        Me.Label24.Text = "Partida"
        '
        'TxtArea
        '
        Me.TxtArea.Location = New System.Drawing.Point(51, 269)
        Me.TxtArea.MaxLength = 50
        Me.TxtArea.Name = "TxtArea"
        Me.TxtArea.ReadOnly = True
        Me.TxtArea.Size = New System.Drawing.Size(234, 20)
        Me.TxtArea.TabIndex = 464
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(16, 272)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 13)
        Me.Label23.TabIndex = 465
        Me.Label23.Text = "Area"
        '
        'TxtValorAreaW
        '
        Me.TxtValorAreaW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtValorAreaW.Location = New System.Drawing.Point(1170, 232)
        Me.TxtValorAreaW.Name = "TxtValorAreaW"
        Me.TxtValorAreaW.ReadOnly = True
        Me.TxtValorAreaW.Size = New System.Drawing.Size(58, 18)
        Me.TxtValorAreaW.TabIndex = 463
        Me.TxtValorAreaW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValorAreaO
        '
        Me.TxtValorAreaO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtValorAreaO.Location = New System.Drawing.Point(1106, 231)
        Me.TxtValorAreaO.Name = "TxtValorAreaO"
        Me.TxtValorAreaO.ReadOnly = True
        Me.TxtValorAreaO.Size = New System.Drawing.Size(58, 18)
        Me.TxtValorAreaO.TabIndex = 461
        Me.TxtValorAreaO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(1045, 231)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 13)
        Me.Label21.TabIndex = 462
        Me.Label21.Text = "Valor Area"
        '
        'TxtPrecioRecW
        '
        Me.TxtPrecioRecW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrecioRecW.Location = New System.Drawing.Point(1170, 212)
        Me.TxtPrecioRecW.Name = "TxtPrecioRecW"
        Me.TxtPrecioRecW.ReadOnly = True
        Me.TxtPrecioRecW.Size = New System.Drawing.Size(58, 18)
        Me.TxtPrecioRecW.TabIndex = 460
        Me.TxtPrecioRecW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecioRecO
        '
        Me.TxtPrecioRecO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrecioRecO.Location = New System.Drawing.Point(1106, 212)
        Me.TxtPrecioRecO.Name = "TxtPrecioRecO"
        Me.TxtPrecioRecO.ReadOnly = True
        Me.TxtPrecioRecO.Size = New System.Drawing.Size(58, 18)
        Me.TxtPrecioRecO.TabIndex = 458
        Me.TxtPrecioRecO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(1045, 212)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 13)
        Me.Label22.TabIndex = 459
        Me.Label22.Text = "Precio"
        '
        'TxtCantAreaW
        '
        Me.TxtCantAreaW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantAreaW.Location = New System.Drawing.Point(1170, 150)
        Me.TxtCantAreaW.Name = "TxtCantAreaW"
        Me.TxtCantAreaW.ReadOnly = True
        Me.TxtCantAreaW.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantAreaW.TabIndex = 457
        Me.TxtCantAreaW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantAreaO
        '
        Me.TxtCantAreaO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantAreaO.Location = New System.Drawing.Point(1106, 150)
        Me.TxtCantAreaO.Name = "TxtCantAreaO"
        Me.TxtCantAreaO.ReadOnly = True
        Me.TxtCantAreaO.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantAreaO.TabIndex = 455
        Me.TxtCantAreaO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(1045, 150)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 13)
        Me.Label20.TabIndex = 456
        Me.Label20.Text = "Cant. Area"
        '
        'TxtCantRecW
        '
        Me.TxtCantRecW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantRecW.Location = New System.Drawing.Point(1170, 190)
        Me.TxtCantRecW.Name = "TxtCantRecW"
        Me.TxtCantRecW.ReadOnly = True
        Me.TxtCantRecW.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantRecW.TabIndex = 454
        Me.TxtCantRecW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantRecO
        '
        Me.TxtCantRecO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantRecO.Location = New System.Drawing.Point(1106, 190)
        Me.TxtCantRecO.Name = "TxtCantRecO"
        Me.TxtCantRecO.ReadOnly = True
        Me.TxtCantRecO.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantRecO.TabIndex = 452
        Me.TxtCantRecO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(1045, 190)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 453
        Me.Label19.Text = "Cant. Recu"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1167, 133)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 13)
        Me.Label16.TabIndex = 451
        Me.Label16.Text = "Pto Trabajo"
        '
        'TxtCantParW
        '
        Me.TxtCantParW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantParW.Location = New System.Drawing.Point(1170, 170)
        Me.TxtCantParW.Name = "TxtCantParW"
        Me.TxtCantParW.ReadOnly = True
        Me.TxtCantParW.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantParW.TabIndex = 449
        Me.TxtCantParW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(1101, 133)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 450
        Me.Label17.Text = "Pto Original"
        '
        'TxtCantParO
        '
        Me.TxtCantParO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantParO.Location = New System.Drawing.Point(1106, 170)
        Me.TxtCantParO.Name = "TxtCantParO"
        Me.TxtCantParO.ReadOnly = True
        Me.TxtCantParO.Size = New System.Drawing.Size(58, 18)
        Me.TxtCantParO.TabIndex = 447
        Me.TxtCantParO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(1045, 170)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 13)
        Me.Label18.TabIndex = 448
        Me.Label18.Text = "Cant. Part"
        '
        'ComboOrden
        '
        Me.ComboOrden.FormattingEnabled = True
        Me.ComboOrden.Location = New System.Drawing.Point(725, 203)
        Me.ComboOrden.Name = "ComboOrden"
        Me.ComboOrden.Size = New System.Drawing.Size(107, 21)
        Me.ComboOrden.TabIndex = 445
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(722, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 446
        Me.Label4.Text = "Orden"
        '
        'ButtonKardex
        '
        Me.ButtonKardex.Location = New System.Drawing.Point(449, 8)
        Me.ButtonKardex.Name = "ButtonKardex"
        Me.ButtonKardex.Size = New System.Drawing.Size(97, 20)
        Me.ButtonKardex.TabIndex = 432
        Me.ButtonKardex.Text = "Kardex Producto"
        Me.ButtonKardex.UseVisualStyleBackColor = True
        Me.ButtonKardex.Visible = False
        '
        'ButtonSalBodega
        '
        Me.ButtonSalBodega.Location = New System.Drawing.Point(313, 8)
        Me.ButtonSalBodega.Name = "ButtonSalBodega"
        Me.ButtonSalBodega.Size = New System.Drawing.Size(129, 20)
        Me.ButtonSalBodega.TabIndex = 431
        Me.ButtonSalBodega.Text = "Nueva S.Bodega"
        Me.ButtonSalBodega.UseVisualStyleBackColor = True
        Me.ButtonSalBodega.Visible = False
        '
        'ButtonAvancePartida
        '
        Me.ButtonAvancePartida.Location = New System.Drawing.Point(552, 297)
        Me.ButtonAvancePartida.Name = "ButtonAvancePartida"
        Me.ButtonAvancePartida.Size = New System.Drawing.Size(91, 20)
        Me.ButtonAvancePartida.TabIndex = 430
        Me.ButtonAvancePartida.Text = "Por Partida"
        Me.ButtonAvancePartida.UseVisualStyleBackColor = True
        '
        'ButtonAvanceArea
        '
        Me.ButtonAvanceArea.Location = New System.Drawing.Point(117, 296)
        Me.ButtonAvanceArea.Name = "ButtonAvanceArea"
        Me.ButtonAvanceArea.Size = New System.Drawing.Size(91, 20)
        Me.ButtonAvanceArea.TabIndex = 429
        Me.ButtonAvanceArea.Text = "Por Area"
        Me.ButtonAvanceArea.UseVisualStyleBackColor = True
        '
        'ButtonActualizar
        '
        Me.ButtonActualizar.Location = New System.Drawing.Point(72, 50)
        Me.ButtonActualizar.Name = "ButtonActualizar"
        Me.ButtonActualizar.Size = New System.Drawing.Size(76, 20)
        Me.ButtonActualizar.TabIndex = 428
        Me.ButtonActualizar.Text = "Actualizar"
        Me.ButtonActualizar.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.DTPFDesde)
        Me.PanelCabeza.Controls.Add(Me.Label38)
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
        Me.PanelCabeza.Location = New System.Drawing.Point(11, 81)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1227, 43)
        Me.PanelCabeza.TabIndex = 427
        '
        'DTPFDesde
        '
        Me.DTPFDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde.Location = New System.Drawing.Point(447, 10)
        Me.DTPFDesde.Name = "DTPFDesde"
        Me.DTPFDesde.Size = New System.Drawing.Size(93, 20)
        Me.DTPFDesde.TabIndex = 43
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(398, 13)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(47, 13)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "F.Desde"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(165, 9)
        Me.TxtObra.MaxLength = 50
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(78, 20)
        Me.TxtObra.TabIndex = 38
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(100, 13)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 39
        Me.LabelObra.Text = "Obra"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(543, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "F.Actualizacion"
        '
        'DTPFActualiza
        '
        Me.DTPFActualiza.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFActualiza.Location = New System.Drawing.Point(624, 9)
        Me.DTPFActualiza.Name = "DTPFActualiza"
        Me.DTPFActualiza.Size = New System.Drawing.Size(98, 20)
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
        Me.TxtDescripcion.Location = New System.Drawing.Point(797, 9)
        Me.TxtDescripcion.MaxLength = 50
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(370, 20)
        Me.TxtDescripcion.TabIndex = 1
        '
        'TxtNroAvance
        '
        Me.TxtNroAvance.Location = New System.Drawing.Point(52, 9)
        Me.TxtNroAvance.Name = "TxtNroAvance"
        Me.TxtNroAvance.ReadOnly = True
        Me.TxtNroAvance.Size = New System.Drawing.Size(40, 20)
        Me.TxtNroAvance.TabIndex = 0
        Me.TxtNroAvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(728, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Descripción"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero"
        '
        'TxtIdAvance
        '
        Me.TxtIdAvance.Location = New System.Drawing.Point(66, 9)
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
        Me.LblAccion.Location = New System.Drawing.Point(24, 10)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 426
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(1023, 50)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 420
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonInformes
        '
        Me.ButtonInformes.Location = New System.Drawing.Point(5, 50)
        Me.ButtonInformes.Name = "ButtonInformes"
        Me.ButtonInformes.Size = New System.Drawing.Size(64, 20)
        Me.ButtonInformes.TabIndex = 421
        Me.ButtonInformes.Text = "Informes"
        Me.ButtonInformes.UseVisualStyleBackColor = True
        Me.ButtonInformes.Visible = False
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(959, 50)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 418
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(1089, 50)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 419
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(749, 111)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 425
        Me.Label13.Text = "Areas"
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.AllowUserToDeleteRows = False
        Me.DGVRecursos.AllowUserToOrderColumns = True
        Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVRecursos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAvanceDet, Me.IdAvance, Me.SelecManual, Me.AvanceManual, Me.CodigoArea, Me.NombreArea, Me.UnidadArea, Me.Partida, Me.IdDet, Me.IdDetO, Me.NombrePartida, Me.ComentarioPartida, Me.UnidadPartida, Me.TipoCosto, Me.IdRec, Me.IdAnalisis, Me.IdAnalisisO, Me.NombreRec, Me.ComentarioRec, Me.UnidadRec, Me.CantArea, Me.CantAreaO, Me.CantPartida, Me.CantPartidaO, Me.CantRec, Me.CantRecO, Me.PrecArea, Me.PrecAreaO, Me.PrecPartida, Me.PrecPartidaO, Me.PrecRecO, Me.SubTArea, Me.SubTAreaO, Me.SubTPartida, Me.SubTPartidaO, Me.SubTRec, Me.SubTRecO, Me.PorcValor, Me.PorcValorO, Me.TotRec, Me.TotRecO, Me.CantTotPptoO, Me.PrecTotPptoO, Me.ValTotPptoO, Me.CantTotPpto, Me.PrecRec, Me.PrecTotPpto, Me.ValTotPpto, Me.CantEjecArea, Me.CantEjecPartida, Me.CantPpto, Me.ValPpto, Me.CantGasto, Me.ValGasto, Me.CantPorGastar, Me.PunitPorGastar, Me.TotalPorGastar, Me.CostoEsperado, Me.Diferencia, Me.CantDif, Me.ValDif})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVRecursos.Location = New System.Drawing.Point(11, 342)
        Me.DGVRecursos.Name = "DGVRecursos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVRecursos.RowHeadersWidth = 10
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGVRecursos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVRecursos.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.Size = New System.Drawing.Size(1225, 222)
        Me.DGVRecursos.TabIndex = 417
        '
        'IdAvanceDet
        '
        Me.IdAvanceDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdAvanceDet.DataPropertyName = "IdAvanceDet"
        Me.IdAvanceDet.HeaderText = "IdAvanceDet"
        Me.IdAvanceDet.Name = "IdAvanceDet"
        Me.IdAvanceDet.ReadOnly = True
        Me.IdAvanceDet.Visible = False
        '
        'IdAvance
        '
        Me.IdAvance.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdAvance.DataPropertyName = "IdAvance"
        Me.IdAvance.HeaderText = "IdAvance"
        Me.IdAvance.Name = "IdAvance"
        Me.IdAvance.ReadOnly = True
        Me.IdAvance.Visible = False
        '
        'SelecManual
        '
        Me.SelecManual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SelecManual.DataPropertyName = "SelecManual"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SelecManual.DefaultCellStyle = DataGridViewCellStyle5
        Me.SelecManual.HeaderText = "P"
        Me.SelecManual.Name = "SelecManual"
        Me.SelecManual.ReadOnly = True
        Me.SelecManual.Width = 20
        '
        'AvanceManual
        '
        Me.AvanceManual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AvanceManual.DataPropertyName = "AvanceManual"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.AvanceManual.DefaultCellStyle = DataGridViewCellStyle6
        Me.AvanceManual.HeaderText = "A"
        Me.AvanceManual.Name = "AvanceManual"
        Me.AvanceManual.ReadOnly = True
        Me.AvanceManual.Width = 20
        '
        'CodigoArea
        '
        Me.CodigoArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "Area"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        Me.CodigoArea.Visible = False
        Me.CodigoArea.Width = 38
        '
        'NombreArea
        '
        Me.NombreArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreArea.DataPropertyName = "NombreArea"
        Me.NombreArea.HeaderText = "NombreArea"
        Me.NombreArea.Name = "NombreArea"
        Me.NombreArea.ReadOnly = True
        Me.NombreArea.Visible = False
        '
        'UnidadArea
        '
        Me.UnidadArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UnidadArea.DataPropertyName = "UnidadArea"
        Me.UnidadArea.HeaderText = "UnidadArea"
        Me.UnidadArea.Name = "UnidadArea"
        Me.UnidadArea.ReadOnly = True
        Me.UnidadArea.Visible = False
        '
        'Partida
        '
        Me.Partida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Visible = False
        Me.Partida.Width = 80
        '
        'IdDet
        '
        Me.IdDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.ReadOnly = True
        Me.IdDet.Visible = False
        '
        'IdDetO
        '
        Me.IdDetO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdDetO.DataPropertyName = "IdDetO"
        Me.IdDetO.HeaderText = "IdDetO"
        Me.IdDetO.Name = "IdDetO"
        Me.IdDetO.ReadOnly = True
        Me.IdDetO.Visible = False
        '
        'NombrePartida
        '
        Me.NombrePartida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombrePartida.DataPropertyName = "NombrePartida"
        Me.NombrePartida.HeaderText = "Partida"
        Me.NombrePartida.Name = "NombrePartida"
        Me.NombrePartida.ReadOnly = True
        Me.NombrePartida.Visible = False
        Me.NombrePartida.Width = 150
        '
        'ComentarioPartida
        '
        Me.ComentarioPartida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ComentarioPartida.DataPropertyName = "ComentarioPartida"
        Me.ComentarioPartida.HeaderText = "ComentarioPartida"
        Me.ComentarioPartida.Name = "ComentarioPartida"
        Me.ComentarioPartida.ReadOnly = True
        Me.ComentarioPartida.Visible = False
        '
        'UnidadPartida
        '
        Me.UnidadPartida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UnidadPartida.DataPropertyName = "UnidadPartida"
        Me.UnidadPartida.HeaderText = "UnidadPartida"
        Me.UnidadPartida.Name = "UnidadPartida"
        Me.UnidadPartida.ReadOnly = True
        Me.UnidadPartida.Visible = False
        '
        'TipoCosto
        '
        Me.TipoCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "TipoCosto"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        Me.TipoCosto.Visible = False
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "IdRec"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Visible = False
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
        'IdAnalisisO
        '
        Me.IdAnalisisO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdAnalisisO.DataPropertyName = "IdAnalisisO"
        Me.IdAnalisisO.HeaderText = "IdAnalisis O"
        Me.IdAnalisisO.Name = "IdAnalisisO"
        Me.IdAnalisisO.ReadOnly = True
        Me.IdAnalisisO.Visible = False
        '
        'NombreRec
        '
        Me.NombreRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreRec.DataPropertyName = "NombreRec"
        Me.NombreRec.HeaderText = "Recurso"
        Me.NombreRec.Name = "NombreRec"
        Me.NombreRec.ReadOnly = True
        '
        'ComentarioRec
        '
        Me.ComentarioRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ComentarioRec.DataPropertyName = "ComentarioRec"
        Me.ComentarioRec.HeaderText = "ComentarioRec"
        Me.ComentarioRec.Name = "ComentarioRec"
        Me.ComentarioRec.ReadOnly = True
        Me.ComentarioRec.Visible = False
        '
        'UnidadRec
        '
        Me.UnidadRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UnidadRec.DataPropertyName = "UnidadRec"
        Me.UnidadRec.HeaderText = "Unid."
        Me.UnidadRec.Name = "UnidadRec"
        Me.UnidadRec.ReadOnly = True
        Me.UnidadRec.Width = 57
        '
        'CantArea
        '
        Me.CantArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantArea.DataPropertyName = "CantArea"
        Me.CantArea.HeaderText = "CantArea"
        Me.CantArea.Name = "CantArea"
        Me.CantArea.ReadOnly = True
        Me.CantArea.Visible = False
        '
        'CantAreaO
        '
        Me.CantAreaO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantAreaO.DataPropertyName = "CantAreaO"
        Me.CantAreaO.HeaderText = "CantAreaO"
        Me.CantAreaO.Name = "CantAreaO"
        Me.CantAreaO.ReadOnly = True
        Me.CantAreaO.Visible = False
        '
        'CantPartida
        '
        Me.CantPartida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantPartida.DataPropertyName = "CantPartida"
        Me.CantPartida.HeaderText = "CantPartida"
        Me.CantPartida.Name = "CantPartida"
        Me.CantPartida.ReadOnly = True
        Me.CantPartida.Visible = False
        '
        'CantPartidaO
        '
        Me.CantPartidaO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantPartidaO.DataPropertyName = "CantPartidaO"
        Me.CantPartidaO.HeaderText = "CantPartidaO"
        Me.CantPartidaO.Name = "CantPartidaO"
        Me.CantPartidaO.ReadOnly = True
        Me.CantPartidaO.Visible = False
        '
        'CantRec
        '
        Me.CantRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantRec.DataPropertyName = "CantRec"
        Me.CantRec.HeaderText = "CantRec"
        Me.CantRec.Name = "CantRec"
        Me.CantRec.ReadOnly = True
        Me.CantRec.Visible = False
        '
        'CantRecO
        '
        Me.CantRecO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantRecO.DataPropertyName = "CantRecO"
        Me.CantRecO.HeaderText = "CantRecO"
        Me.CantRecO.Name = "CantRecO"
        Me.CantRecO.ReadOnly = True
        Me.CantRecO.Visible = False
        '
        'PrecArea
        '
        Me.PrecArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecArea.DataPropertyName = "PrecArea"
        Me.PrecArea.HeaderText = "PrecArea"
        Me.PrecArea.Name = "PrecArea"
        Me.PrecArea.ReadOnly = True
        Me.PrecArea.Visible = False
        '
        'PrecAreaO
        '
        Me.PrecAreaO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecAreaO.DataPropertyName = "PrecAreaO"
        Me.PrecAreaO.HeaderText = "PrecAreaO"
        Me.PrecAreaO.Name = "PrecAreaO"
        Me.PrecAreaO.ReadOnly = True
        Me.PrecAreaO.Visible = False
        '
        'PrecPartida
        '
        Me.PrecPartida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecPartida.DataPropertyName = "PrecPartida"
        Me.PrecPartida.HeaderText = "PrecPartida"
        Me.PrecPartida.Name = "PrecPartida"
        Me.PrecPartida.ReadOnly = True
        Me.PrecPartida.Visible = False
        '
        'PrecPartidaO
        '
        Me.PrecPartidaO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecPartidaO.DataPropertyName = "PrecPartidaO"
        Me.PrecPartidaO.HeaderText = "PrecPartidaO"
        Me.PrecPartidaO.Name = "PrecPartidaO"
        Me.PrecPartidaO.ReadOnly = True
        Me.PrecPartidaO.Visible = False
        '
        'PrecRecO
        '
        Me.PrecRecO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecRecO.DataPropertyName = "PrecRecO"
        Me.PrecRecO.HeaderText = "PrecRecO"
        Me.PrecRecO.Name = "PrecRecO"
        Me.PrecRecO.ReadOnly = True
        Me.PrecRecO.Visible = False
        '
        'SubTArea
        '
        Me.SubTArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTArea.DataPropertyName = "SubTArea"
        Me.SubTArea.HeaderText = "SubTArea"
        Me.SubTArea.Name = "SubTArea"
        Me.SubTArea.ReadOnly = True
        Me.SubTArea.Visible = False
        '
        'SubTAreaO
        '
        Me.SubTAreaO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTAreaO.DataPropertyName = "SubTAreaO"
        Me.SubTAreaO.HeaderText = "SubTAreaO"
        Me.SubTAreaO.Name = "SubTAreaO"
        Me.SubTAreaO.ReadOnly = True
        Me.SubTAreaO.Visible = False
        '
        'SubTPartida
        '
        Me.SubTPartida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTPartida.DataPropertyName = "SubTPartida"
        Me.SubTPartida.HeaderText = "SubTPartida"
        Me.SubTPartida.Name = "SubTPartida"
        Me.SubTPartida.ReadOnly = True
        Me.SubTPartida.Visible = False
        '
        'SubTPartidaO
        '
        Me.SubTPartidaO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTPartidaO.DataPropertyName = "SubTPartidaO"
        Me.SubTPartidaO.HeaderText = "SubTPartidaO"
        Me.SubTPartidaO.Name = "SubTPartidaO"
        Me.SubTPartidaO.ReadOnly = True
        Me.SubTPartidaO.Visible = False
        '
        'SubTRec
        '
        Me.SubTRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTRec.DataPropertyName = "SubTRec"
        Me.SubTRec.HeaderText = "SubTRec"
        Me.SubTRec.Name = "SubTRec"
        Me.SubTRec.ReadOnly = True
        Me.SubTRec.Visible = False
        '
        'SubTRecO
        '
        Me.SubTRecO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTRecO.DataPropertyName = "SubTRecO"
        Me.SubTRecO.HeaderText = "SubTRecO"
        Me.SubTRecO.Name = "SubTRecO"
        Me.SubTRecO.ReadOnly = True
        Me.SubTRecO.Visible = False
        '
        'PorcValor
        '
        Me.PorcValor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PorcValor.DataPropertyName = "PorcValor"
        Me.PorcValor.HeaderText = "PorcValor"
        Me.PorcValor.Name = "PorcValor"
        Me.PorcValor.ReadOnly = True
        Me.PorcValor.Visible = False
        '
        'PorcValorO
        '
        Me.PorcValorO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PorcValorO.DataPropertyName = "PorcValorO"
        Me.PorcValorO.HeaderText = "PorcValorO"
        Me.PorcValorO.Name = "PorcValorO"
        Me.PorcValorO.ReadOnly = True
        Me.PorcValorO.Visible = False
        '
        'TotRec
        '
        Me.TotRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotRec.DataPropertyName = "TotRec"
        Me.TotRec.HeaderText = "TotRec"
        Me.TotRec.Name = "TotRec"
        Me.TotRec.ReadOnly = True
        Me.TotRec.Visible = False
        '
        'TotRecO
        '
        Me.TotRecO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotRecO.DataPropertyName = "TotRecO"
        Me.TotRecO.HeaderText = "TotRecO"
        Me.TotRecO.Name = "TotRecO"
        Me.TotRecO.ReadOnly = True
        Me.TotRecO.Visible = False
        '
        'CantTotPptoO
        '
        Me.CantTotPptoO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantTotPptoO.DataPropertyName = "CantTotPptoO"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.CantTotPptoO.DefaultCellStyle = DataGridViewCellStyle7
        Me.CantTotPptoO.HeaderText = "Ppto Cant"
        Me.CantTotPptoO.Name = "CantTotPptoO"
        Me.CantTotPptoO.Width = 58
        '
        'PrecTotPptoO
        '
        Me.PrecTotPptoO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecTotPptoO.DataPropertyName = "PrecTotPptoO"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        Me.PrecTotPptoO.DefaultCellStyle = DataGridViewCellStyle8
        Me.PrecTotPptoO.HeaderText = "Ppto PU"
        Me.PrecTotPptoO.Name = "PrecTotPptoO"
        Me.PrecTotPptoO.Width = 57
        '
        'ValTotPptoO
        '
        Me.ValTotPptoO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValTotPptoO.DataPropertyName = "ValTotPptoO"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N0"
        Me.ValTotPptoO.DefaultCellStyle = DataGridViewCellStyle9
        Me.ValTotPptoO.HeaderText = "Ppto Total"
        Me.ValTotPptoO.Name = "ValTotPptoO"
        Me.ValTotPptoO.Width = 58
        '
        'CantTotPpto
        '
        Me.CantTotPpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantTotPpto.DataPropertyName = "CantTotPpto"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.PaleTurquoise
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.Format = "N2"
        Me.CantTotPpto.DefaultCellStyle = DataGridViewCellStyle10
        Me.CantTotPpto.HeaderText = "Ppto Cant"
        Me.CantTotPpto.Name = "CantTotPpto"
        Me.CantTotPpto.ReadOnly = True
        Me.CantTotPpto.Width = 57
        '
        'PrecRec
        '
        Me.PrecRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecRec.DataPropertyName = "PrecRec"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.PaleTurquoise
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.Format = "N0"
        Me.PrecRec.DefaultCellStyle = DataGridViewCellStyle11
        Me.PrecRec.HeaderText = "Ppto PU"
        Me.PrecRec.Name = "PrecRec"
        Me.PrecRec.ReadOnly = True
        Me.PrecRec.Visible = False
        Me.PrecRec.Width = 60
        '
        'PrecTotPpto
        '
        Me.PrecTotPpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecTotPpto.DataPropertyName = "PrecTotPpto"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.PaleTurquoise
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.Format = "N0"
        Me.PrecTotPpto.DefaultCellStyle = DataGridViewCellStyle12
        Me.PrecTotPpto.HeaderText = "Ppto PU"
        Me.PrecTotPpto.Name = "PrecTotPpto"
        Me.PrecTotPpto.ReadOnly = True
        Me.PrecTotPpto.Width = 58
        '
        'ValTotPpto
        '
        Me.ValTotPpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValTotPpto.DataPropertyName = "ValTotPpto"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.PaleTurquoise
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.Format = "N0"
        Me.ValTotPpto.DefaultCellStyle = DataGridViewCellStyle13
        Me.ValTotPpto.HeaderText = "Ppto Total"
        Me.ValTotPpto.Name = "ValTotPpto"
        Me.ValTotPpto.ReadOnly = True
        Me.ValTotPpto.Width = 57
        '
        'CantEjecArea
        '
        Me.CantEjecArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantEjecArea.DataPropertyName = "CantEjecArea"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.AntiqueWhite
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle14.Format = "N2"
        Me.CantEjecArea.DefaultCellStyle = DataGridViewCellStyle14
        Me.CantEjecArea.HeaderText = "Ejec. Area"
        Me.CantEjecArea.Name = "CantEjecArea"
        Me.CantEjecArea.Width = 58
        '
        'CantEjecPartida
        '
        Me.CantEjecPartida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantEjecPartida.DataPropertyName = "CantEjecPartida"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.AntiqueWhite
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle15.Format = "N2"
        Me.CantEjecPartida.DefaultCellStyle = DataGridViewCellStyle15
        Me.CantEjecPartida.HeaderText = "Ejec. Partida"
        Me.CantEjecPartida.Name = "CantEjecPartida"
        Me.CantEjecPartida.Width = 57
        '
        'CantPpto
        '
        Me.CantPpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantPpto.DataPropertyName = "CantPpto"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.AntiqueWhite
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.Format = "N2"
        Me.CantPpto.DefaultCellStyle = DataGridViewCellStyle16
        Me.CantPpto.HeaderText = "Ejec. Recurso"
        Me.CantPpto.Name = "CantPpto"
        Me.CantPpto.ReadOnly = True
        Me.CantPpto.Width = 58
        '
        'ValPpto
        '
        Me.ValPpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValPpto.DataPropertyName = "ValPpto"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.AntiqueWhite
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.Format = "N0"
        Me.ValPpto.DefaultCellStyle = DataGridViewCellStyle17
        Me.ValPpto.HeaderText = "Ejec. Valor"
        Me.ValPpto.Name = "ValPpto"
        Me.ValPpto.ReadOnly = True
        Me.ValPpto.Width = 57
        '
        'CantGasto
        '
        Me.CantGasto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantGasto.DataPropertyName = "CantGasto"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.Format = "N2"
        Me.CantGasto.DefaultCellStyle = DataGridViewCellStyle18
        Me.CantGasto.HeaderText = "Gasto Cant"
        Me.CantGasto.Name = "CantGasto"
        Me.CantGasto.ReadOnly = True
        Me.CantGasto.Width = 57
        '
        'ValGasto
        '
        Me.ValGasto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValGasto.DataPropertyName = "ValGasto"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.Format = "N0"
        Me.ValGasto.DefaultCellStyle = DataGridViewCellStyle19
        Me.ValGasto.HeaderText = "Gasto Total"
        Me.ValGasto.Name = "ValGasto"
        Me.ValGasto.ReadOnly = True
        Me.ValGasto.Width = 58
        '
        'CantPorGastar
        '
        Me.CantPorGastar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantPorGastar.DataPropertyName = "CantPorGastar"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Thistle
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle20.Format = "N2"
        Me.CantPorGastar.DefaultCellStyle = DataGridViewCellStyle20
        Me.CantPorGastar.HeaderText = "xGastar Cant"
        Me.CantPorGastar.Name = "CantPorGastar"
        Me.CantPorGastar.Width = 57
        '
        'PunitPorGastar
        '
        Me.PunitPorGastar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PunitPorGastar.DataPropertyName = "PunitPorGastar"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Thistle
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle21.Format = "N0"
        Me.PunitPorGastar.DefaultCellStyle = DataGridViewCellStyle21
        Me.PunitPorGastar.HeaderText = "xGastar PU"
        Me.PunitPorGastar.Name = "PunitPorGastar"
        Me.PunitPorGastar.Width = 58
        '
        'TotalPorGastar
        '
        Me.TotalPorGastar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalPorGastar.DataPropertyName = "TotalPorGastar"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.Thistle
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.Format = "N0"
        Me.TotalPorGastar.DefaultCellStyle = DataGridViewCellStyle22
        Me.TotalPorGastar.HeaderText = "xGastar Total"
        Me.TotalPorGastar.Name = "TotalPorGastar"
        Me.TotalPorGastar.ReadOnly = True
        Me.TotalPorGastar.Width = 58
        '
        'CostoEsperado
        '
        Me.CostoEsperado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CostoEsperado.DataPropertyName = "CostoEsperado"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.Format = "N0"
        Me.CostoEsperado.DefaultCellStyle = DataGridViewCellStyle23
        Me.CostoEsperado.HeaderText = "Costo Esperado"
        Me.CostoEsperado.Name = "CostoEsperado"
        Me.CostoEsperado.ReadOnly = True
        Me.CostoEsperado.Width = 57
        '
        'Diferencia
        '
        Me.Diferencia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Diferencia.DataPropertyName = "Diferencia"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.Format = "N0"
        Me.Diferencia.DefaultCellStyle = DataGridViewCellStyle24
        Me.Diferencia.HeaderText = "Diferencia"
        Me.Diferencia.Name = "Diferencia"
        Me.Diferencia.ReadOnly = True
        Me.Diferencia.Width = 58
        '
        'CantDif
        '
        Me.CantDif.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantDif.DataPropertyName = "CantDif"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N2"
        Me.CantDif.DefaultCellStyle = DataGridViewCellStyle25
        Me.CantDif.HeaderText = "Cant.Dif."
        Me.CantDif.Name = "CantDif"
        Me.CantDif.ReadOnly = True
        Me.CantDif.Visible = False
        Me.CantDif.Width = 50
        '
        'ValDif
        '
        Me.ValDif.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValDif.DataPropertyName = "ValDif"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N0"
        Me.ValDif.DefaultCellStyle = DataGridViewCellStyle26
        Me.ValDif.HeaderText = "Val.Dif."
        Me.ValDif.Name = "ValDif"
        Me.ValDif.ReadOnly = True
        Me.ValDif.Visible = False
        Me.ValDif.Width = 60
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(927, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 23)
        Me.Label1.TabIndex = 422
        Me.Label1.Text = "Avance de Obra Edicion"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(1155, 47)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(92, 27)
        Me.ButtonGrabar.TabIndex = 416
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1253, 29)
        Me.PictureBox3.TabIndex = 424
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1253, 45)
        Me.PictureBox2.TabIndex = 423
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(-48, 128)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(908, 121)
        Me.PictureBox1.TabIndex = 486
        Me.PictureBox1.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox5.Location = New System.Drawing.Point(11, 256)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(1020, 40)
        Me.PictureBox5.TabIndex = 487
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox6.Location = New System.Drawing.Point(1037, 128)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(199, 188)
        Me.PictureBox6.TabIndex = 488
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox7.Location = New System.Drawing.Point(866, 128)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(166, 108)
        Me.PictureBox7.TabIndex = 494
        Me.PictureBox7.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 626)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1253, 22)
        Me.PictureBox4.TabIndex = 510
        Me.PictureBox4.TabStop = False
        '
        'ButtonUtil
        '
        Me.ButtonUtil.Location = New System.Drawing.Point(217, 8)
        Me.ButtonUtil.Name = "ButtonUtil"
        Me.ButtonUtil.Size = New System.Drawing.Size(90, 20)
        Me.ButtonUtil.TabIndex = 517
        Me.ButtonUtil.Text = "Utilidades"
        Me.ButtonUtil.UseVisualStyleBackColor = True
        Me.ButtonUtil.Visible = False
        '
        'ButtonProyBorrar
        '
        Me.ButtonProyBorrar.Location = New System.Drawing.Point(411, 50)
        Me.ButtonProyBorrar.Name = "ButtonProyBorrar"
        Me.ButtonProyBorrar.Size = New System.Drawing.Size(86, 20)
        Me.ButtonProyBorrar.TabIndex = 518
        Me.ButtonProyBorrar.Text = "Borrar Proy."
        Me.ButtonProyBorrar.UseVisualStyleBackColor = True
        '
        'TxtTitulo1
        '
        Me.TxtTitulo1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTitulo1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TxtTitulo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTitulo1.Location = New System.Drawing.Point(247, 320)
        Me.TxtTitulo1.MaxLength = 50
        Me.TxtTitulo1.Name = "TxtTitulo1"
        Me.TxtTitulo1.ReadOnly = True
        Me.TxtTitulo1.Size = New System.Drawing.Size(176, 20)
        Me.TxtTitulo1.TabIndex = 635
        Me.TxtTitulo1.Text = "Original"
        Me.TxtTitulo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(429, 320)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(176, 20)
        Me.TextBox1.TabIndex = 636
        Me.TextBox1.Text = "Trabajo"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(607, 320)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(219, 20)
        Me.TextBox2.TabIndex = 637
        Me.TextBox2.Text = "Avance"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(830, 320)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(114, 20)
        Me.TextBox3.TabIndex = 638
        Me.TextBox3.Text = "Gastado"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(950, 320)
        Me.TextBox4.MaxLength = 50
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(164, 20)
        Me.TextBox4.TabIndex = 639
        Me.TextBox4.Text = "Por Gastar"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(1120, 320)
        Me.TextBox5.MaxLength = 50
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(116, 20)
        Me.TextBox5.TabIndex = 640
        Me.TextBox5.Text = "Proyección"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(628, 51)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(137, 20)
        Me.Button2.TabIndex = 642
        Me.Button2.Text = "Corrige PU S.Bodega"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(499, 50)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(125, 22)
        Me.Button3.TabIndex = 643
        Me.Button3.Text = "Repara Factor U.Emb"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ButtonActualizaRec
        '
        Me.ButtonActualizaRec.Location = New System.Drawing.Point(149, 50)
        Me.ButtonActualizaRec.Name = "ButtonActualizaRec"
        Me.ButtonActualizaRec.Size = New System.Drawing.Size(86, 22)
        Me.ButtonActualizaRec.TabIndex = 644
        Me.ButtonActualizaRec.Text = "Actualiza Rec"
        Me.ButtonActualizaRec.UseVisualStyleBackColor = True
        '
        'ButtonVerPptoO
        '
        Me.ButtonVerPptoO.Location = New System.Drawing.Point(1106, 293)
        Me.ButtonVerPptoO.Name = "ButtonVerPptoO"
        Me.ButtonVerPptoO.Size = New System.Drawing.Size(58, 20)
        Me.ButtonVerPptoO.TabIndex = 645
        Me.ButtonVerPptoO.Text = "Ver Orig."
        Me.ButtonVerPptoO.UseVisualStyleBackColor = True
        '
        'ButtonVerPptoW
        '
        Me.ButtonVerPptoW.Location = New System.Drawing.Point(1169, 293)
        Me.ButtonVerPptoW.Name = "ButtonVerPptoW"
        Me.ButtonVerPptoW.Size = New System.Drawing.Size(58, 20)
        Me.ButtonVerPptoW.TabIndex = 646
        Me.ButtonVerPptoW.Text = "Ver Trab"
        Me.ButtonVerPptoW.UseVisualStyleBackColor = True
        '
        'ButtonCargarAvance
        '
        Me.ButtonCargarAvance.Location = New System.Drawing.Point(236, 50)
        Me.ButtonCargarAvance.Name = "ButtonCargarAvance"
        Me.ButtonCargarAvance.Size = New System.Drawing.Size(89, 20)
        Me.ButtonCargarAvance.TabIndex = 650
        Me.ButtonCargarAvance.Text = "Cargar Avance"
        Me.ButtonCargarAvance.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TxtSumaDiferenciaEx)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.TxtSumaCostoEsperadoE)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.TxtSumaTotPorGastarE)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.TxtSumaDifE)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TxtSumaGastoE)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TxtSumaPptoE)
        Me.Panel1.Controls.Add(Me.TxtSumaPptoW)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtSumaPptoO)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(9, 569)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1211, 51)
        Me.Panel1.TabIndex = 651
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1089, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 533
        Me.Label8.Text = "Diferencia"
        '
        'TxtSumaDiferenciaEx
        '
        Me.TxtSumaDiferenciaEx.Location = New System.Drawing.Point(1092, 21)
        Me.TxtSumaDiferenciaEx.Name = "TxtSumaDiferenciaEx"
        Me.TxtSumaDiferenciaEx.ReadOnly = True
        Me.TxtSumaDiferenciaEx.Size = New System.Drawing.Size(101, 20)
        Me.TxtSumaDiferenciaEx.TabIndex = 531
        Me.TxtSumaDiferenciaEx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(984, 6)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(82, 13)
        Me.Label36.TabIndex = 532
        Me.Label36.Text = "Costo Esperado"
        '
        'TxtSumaCostoEsperadoE
        '
        Me.TxtSumaCostoEsperadoE.Location = New System.Drawing.Point(987, 21)
        Me.TxtSumaCostoEsperadoE.Name = "TxtSumaCostoEsperadoE"
        Me.TxtSumaCostoEsperadoE.ReadOnly = True
        Me.TxtSumaCostoEsperadoE.Size = New System.Drawing.Size(101, 20)
        Me.TxtSumaCostoEsperadoE.TabIndex = 529
        Me.TxtSumaCostoEsperadoE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(887, 6)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(57, 13)
        Me.Label37.TabIndex = 530
        Me.Label37.Text = "Por Gastar"
        '
        'TxtSumaTotPorGastarE
        '
        Me.TxtSumaTotPorGastarE.Location = New System.Drawing.Point(884, 21)
        Me.TxtSumaTotPorGastarE.Name = "TxtSumaTotPorGastarE"
        Me.TxtSumaTotPorGastarE.ReadOnly = True
        Me.TxtSumaTotPorGastarE.Size = New System.Drawing.Size(101, 20)
        Me.TxtSumaTotPorGastarE.TabIndex = 528
        Me.TxtSumaTotPorGastarE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(489, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 527
        Me.Label12.Text = "Diferencia"
        Me.Label12.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(205, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 526
        Me.Label11.Text = "Trabajo"
        '
        'TxtSumaDifE
        '
        Me.TxtSumaDifE.Location = New System.Drawing.Point(487, 21)
        Me.TxtSumaDifE.Name = "TxtSumaDifE"
        Me.TxtSumaDifE.ReadOnly = True
        Me.TxtSumaDifE.Size = New System.Drawing.Size(101, 20)
        Me.TxtSumaDifE.TabIndex = 524
        Me.TxtSumaDifE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSumaDifE.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(780, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 525
        Me.Label10.Text = "Gasto"
        '
        'TxtSumaGastoE
        '
        Me.TxtSumaGastoE.Location = New System.Drawing.Point(777, 21)
        Me.TxtSumaGastoE.Name = "TxtSumaGastoE"
        Me.TxtSumaGastoE.ReadOnly = True
        Me.TxtSumaGastoE.Size = New System.Drawing.Size(101, 20)
        Me.TxtSumaGastoE.TabIndex = 522
        Me.TxtSumaGastoE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(673, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 523
        Me.Label9.Text = "Ejecutado"
        '
        'TxtSumaPptoE
        '
        Me.TxtSumaPptoE.Location = New System.Drawing.Point(670, 21)
        Me.TxtSumaPptoE.Name = "TxtSumaPptoE"
        Me.TxtSumaPptoE.ReadOnly = True
        Me.TxtSumaPptoE.Size = New System.Drawing.Size(101, 20)
        Me.TxtSumaPptoE.TabIndex = 521
        Me.TxtSumaPptoE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSumaPptoW
        '
        Me.TxtSumaPptoW.Location = New System.Drawing.Point(202, 21)
        Me.TxtSumaPptoW.Name = "TxtSumaPptoW"
        Me.TxtSumaPptoW.ReadOnly = True
        Me.TxtSumaPptoW.Size = New System.Drawing.Size(115, 20)
        Me.TxtSumaPptoW.TabIndex = 519
        Me.TxtSumaPptoW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(87, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 520
        Me.Label7.Text = "Original"
        '
        'TxtSumaPptoO
        '
        Me.TxtSumaPptoO.Location = New System.Drawing.Point(84, 21)
        Me.TxtSumaPptoO.Name = "TxtSumaPptoO"
        Me.TxtSumaPptoO.ReadOnly = True
        Me.TxtSumaPptoO.Size = New System.Drawing.Size(115, 20)
        Me.TxtSumaPptoO.TabIndex = 517
        Me.TxtSumaPptoO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 518
        Me.Label6.Text = "Presupuesto"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Location = New System.Drawing.Point(12, 320)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(234, 21)
        Me.Panel3.TabIndex = 652
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(889, 50)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 653
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'TxtCantAArea
        '
        Me.TxtCantAArea.Location = New System.Drawing.Point(470, 297)
        Me.TxtCantAArea.MaxLength = 50
        Me.TxtCantAArea.Name = "TxtCantAArea"
        Me.TxtCantAArea.Size = New System.Drawing.Size(40, 20)
        Me.TxtCantAArea.TabIndex = 655
        '
        'TxtCantAPartida
        '
        Me.TxtCantAPartida.Location = New System.Drawing.Point(647, 297)
        Me.TxtCantAPartida.MaxLength = 50
        Me.TxtCantAPartida.Name = "TxtCantAPartida"
        Me.TxtCantAPartida.Size = New System.Drawing.Size(40, 20)
        Me.TxtCantAPartida.TabIndex = 656
        '
        'TxtCantAAreaToda
        '
        Me.TxtCantAAreaToda.Location = New System.Drawing.Point(214, 295)
        Me.TxtCantAAreaToda.MaxLength = 50
        Me.TxtCantAAreaToda.Name = "TxtCantAAreaToda"
        Me.TxtCantAAreaToda.Size = New System.Drawing.Size(40, 20)
        Me.TxtCantAAreaToda.TabIndex = 657
        '
        'CheckGastoGen
        '
        Me.CheckGastoGen.AutoSize = True
        Me.CheckGastoGen.Location = New System.Drawing.Point(628, 225)
        Me.CheckGastoGen.Name = "CheckGastoGen"
        Me.CheckGastoGen.Size = New System.Drawing.Size(51, 17)
        Me.CheckGastoGen.TabIndex = 659
        Me.CheckGastoGen.Text = "Otros"
        Me.CheckGastoGen.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1044, 293)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(58, 20)
        Me.Button1.TabIndex = 660
        Me.Button1.Text = "Ver Inic."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnExportarExcel
        '
        Me.btnExportarExcel.Location = New System.Drawing.Point(520, 203)
        Me.btnExportarExcel.Name = "btnExportarExcel"
        Me.btnExportarExcel.Size = New System.Drawing.Size(88, 33)
        Me.btnExportarExcel.TabIndex = 663
        Me.btnExportarExcel.Text = "Exportar Excel"
        Me.btnExportarExcel.UseVisualStyleBackColor = True
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'Grilla
        '
        Me.Grilla.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Appearance18.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla.DisplayLayout.Appearance = Appearance18
        Me.Grilla.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance20.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance20.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance20
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance19
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance21.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance21.BackColor2 = System.Drawing.SystemColors.Control
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance21.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance21
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Appearance23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance23
        Appearance22.BackColor = System.Drawing.SystemColors.Highlight
        Appearance22.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance22
        Me.Grilla.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.Grilla.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance24.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance24
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Appearance25.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance25
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance26
        Appearance28.TextHAlignAsString = "Left"
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance28
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance27
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance29
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla.Location = New System.Drawing.Point(30, 388)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(639, 154)
        Me.Grilla.TabIndex = 664
        Me.Grilla.Text = "Grilla1"
        '
        'FormEAvancePptoA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1253, 648)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.Grilla)
        Me.Controls.Add(Me.btnExportarExcel)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckGastoGen)
        Me.Controls.Add(Me.TxtCantAAreaToda)
        Me.Controls.Add(Me.TxtCantAPartida)
        Me.Controls.Add(Me.TxtCantAArea)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonCargarAvance)
        Me.Controls.Add(Me.ButtonVerPptoW)
        Me.Controls.Add(Me.ButtonVerPptoO)
        Me.Controls.Add(Me.ButtonActualizaRec)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TxtTitulo1)
        Me.Controls.Add(Me.ButtonProyBorrar)
        Me.Controls.Add(Me.ButtonUtil)
        Me.Controls.Add(Me.PictureBox4)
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
        Me.Controls.Add(Me.ButtonKardex)
        Me.Controls.Add(Me.ButtonSalBodega)
        Me.Controls.Add(Me.ButtonAvancePartida)
        Me.Controls.Add(Me.ButtonAvanceArea)
        Me.Controls.Add(Me.ButtonActualizar)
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
        Me.Name = "FormEAvancePptoA"
        Me.Text = "Avance"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
