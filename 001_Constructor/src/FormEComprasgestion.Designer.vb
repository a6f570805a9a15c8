Partial Class FormEComprasgestion
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEComprasgestion))
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonStockRecursos = New System.Windows.Forms.Button()
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button()
        Me.TxtBNombreRec = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtBIdRec = New System.Windows.Forms.TextBox()
        Me.ComboInformes = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ButtonDocGasto = New System.Windows.Forms.Button()
        Me.CheckConsumoMenos = New System.Windows.Forms.CheckBox()
        Me.CheckConsumoMas = New System.Windows.Forms.CheckBox()
        Me.CheckHerramienta = New System.Windows.Forms.CheckBox()
        Me.CheckSubcontrato = New System.Windows.Forms.CheckBox()
        Me.CheckManoObra = New System.Windows.Forms.CheckBox()
        Me.CheckMaquinaria = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CheckMaterial = New System.Windows.Forms.CheckBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.ListBClaseN2 = New System.Windows.Forms.ListBox()
        Me.ListBClaseN1 = New System.Windows.Forms.ListBox()
        Me.ButtonKardex = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DTPFActualiza = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.ComboTipoAct = New System.Windows.Forms.ComboBox()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.TxtNroAvance = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdAvance = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.EditClase = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAvance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAvanceDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PptoCant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PptoPrecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PptoValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompradoCant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompradoPrecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompradoValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorComprarCant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorComprarPrecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorComprarValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Proyectado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Diferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtClaseN2 = New System.Windows.Forms.TextBox()
        Me.TxtClaseN1 = New System.Windows.Forms.TextBox()
        Me.TxtClaseN3 = New System.Windows.Forms.TextBox()
        Me.ListBClaseN3 = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboTipoPto = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButtonActulizar = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtTitulo1 = New System.Windows.Forms.TextBox()
        Me.TxtTitulo2 = New System.Windows.Forms.TextBox()
        Me.TxtTitulo3 = New System.Windows.Forms.TextBox()
        Me.TxtTitulo4 = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.ButtonPorGastar = New System.Windows.Forms.Button()
        Me.ButtonActualizaRec = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ButtonInfRecxActiv = New System.Windows.Forms.Button()
        Me.ButtonVerPptoO = New System.Windows.Forms.Button()
        Me.ButtonVerPptoW = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtSumaPpto = New System.Windows.Forms.TextBox()
        Me.TxtSumaComprado = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtSumaTotPorComprar = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtSumaCostoEsperadoE = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtSumaDiferenciaEx = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckOtros = New System.Windows.Forms.CheckBox()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1163, 18)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 600
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonStockRecursos
        '
        Me.ButtonStockRecursos.Location = New System.Drawing.Point(216, 16)
        Me.ButtonStockRecursos.Name = "ButtonStockRecursos"
        Me.ButtonStockRecursos.Size = New System.Drawing.Size(97, 20)
        Me.ButtonStockRecursos.TabIndex = 597
        Me.ButtonStockRecursos.Text = "Stock Productos"
        Me.ButtonStockRecursos.UseVisualStyleBackColor = True
        Me.ButtonStockRecursos.Visible = False
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(923, 158)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso.TabIndex = 595
        Me.ButtonAyudaRecurso.Text = "? "
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        '
        'TxtBNombreRec
        '
        Me.TxtBNombreRec.Location = New System.Drawing.Point(779, 198)
        Me.TxtBNombreRec.MaxLength = 50
        Me.TxtBNombreRec.Name = "TxtBNombreRec"
        Me.TxtBNombreRec.Size = New System.Drawing.Size(164, 20)
        Me.TxtBNombreRec.TabIndex = 594
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(783, 182)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 13)
        Me.Label33.TabIndex = 593
        Me.Label33.Text = "Nombre"
        '
        'TxtBIdRec
        '
        Me.TxtBIdRec.Location = New System.Drawing.Point(779, 159)
        Me.TxtBIdRec.MaxLength = 50
        Me.TxtBIdRec.Name = "TxtBIdRec"
        Me.TxtBIdRec.Size = New System.Drawing.Size(138, 20)
        Me.TxtBIdRec.TabIndex = 592
        '
        'ComboInformes
        '
        Me.ComboInformes.FormattingEnabled = True
        Me.ComboInformes.Location = New System.Drawing.Point(1077, 145)
        Me.ComboInformes.Name = "ComboInformes"
        Me.ComboInformes.Size = New System.Drawing.Size(143, 21)
        Me.ComboInformes.TabIndex = 519
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(783, 142)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(83, 13)
        Me.Label30.TabIndex = 587
        Me.Label30.Text = "Código Recurso"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(12, 146)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(74, 13)
        Me.Label29.TabIndex = 586
        Me.Label29.Text = "Clases Nivel 1"
        '
        'ButtonDocGasto
        '
        Me.ButtonDocGasto.Location = New System.Drawing.Point(442, 58)
        Me.ButtonDocGasto.Name = "ButtonDocGasto"
        Me.ButtonDocGasto.Size = New System.Drawing.Size(137, 22)
        Me.ButtonDocGasto.TabIndex = 585
        Me.ButtonDocGasto.Text = "Ver Docto. de Gasto"
        Me.ButtonDocGasto.UseVisualStyleBackColor = True
        '
        'CheckConsumoMenos
        '
        Me.CheckConsumoMenos.AutoSize = True
        Me.CheckConsumoMenos.Location = New System.Drawing.Point(951, 247)
        Me.CheckConsumoMenos.Name = "CheckConsumoMenos"
        Me.CheckConsumoMenos.Size = New System.Drawing.Size(88, 17)
        Me.CheckConsumoMenos.TabIndex = 584
        Me.CheckConsumoMenos.Text = "Consumo < 0"
        Me.CheckConsumoMenos.UseVisualStyleBackColor = True
        '
        'CheckConsumoMas
        '
        Me.CheckConsumoMas.AutoSize = True
        Me.CheckConsumoMas.Location = New System.Drawing.Point(951, 232)
        Me.CheckConsumoMas.Name = "CheckConsumoMas"
        Me.CheckConsumoMas.Size = New System.Drawing.Size(88, 17)
        Me.CheckConsumoMas.TabIndex = 583
        Me.CheckConsumoMas.Text = "Consumo > 0"
        Me.CheckConsumoMas.UseVisualStyleBackColor = True
        '
        'CheckHerramienta
        '
        Me.CheckHerramienta.AutoSize = True
        Me.CheckHerramienta.Location = New System.Drawing.Point(951, 217)
        Me.CheckHerramienta.Name = "CheckHerramienta"
        Me.CheckHerramienta.Size = New System.Drawing.Size(83, 17)
        Me.CheckHerramienta.TabIndex = 582
        Me.CheckHerramienta.Text = "Herramienta"
        Me.CheckHerramienta.UseVisualStyleBackColor = True
        '
        'CheckSubcontrato
        '
        Me.CheckSubcontrato.AutoSize = True
        Me.CheckSubcontrato.Location = New System.Drawing.Point(951, 202)
        Me.CheckSubcontrato.Name = "CheckSubcontrato"
        Me.CheckSubcontrato.Size = New System.Drawing.Size(84, 17)
        Me.CheckSubcontrato.TabIndex = 581
        Me.CheckSubcontrato.Text = "Subcontrato"
        Me.CheckSubcontrato.UseVisualStyleBackColor = True
        '
        'CheckManoObra
        '
        Me.CheckManoObra.AutoSize = True
        Me.CheckManoObra.Location = New System.Drawing.Point(951, 188)
        Me.CheckManoObra.Name = "CheckManoObra"
        Me.CheckManoObra.Size = New System.Drawing.Size(94, 17)
        Me.CheckManoObra.TabIndex = 580
        Me.CheckManoObra.Text = "Mano de Obra"
        Me.CheckManoObra.UseVisualStyleBackColor = True
        '
        'CheckMaquinaria
        '
        Me.CheckMaquinaria.AutoSize = True
        Me.CheckMaquinaria.Location = New System.Drawing.Point(951, 174)
        Me.CheckMaquinaria.Name = "CheckMaquinaria"
        Me.CheckMaquinaria.Size = New System.Drawing.Size(78, 17)
        Me.CheckMaquinaria.TabIndex = 579
        Me.CheckMaquinaria.Text = "Maquinaria"
        Me.CheckMaquinaria.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(948, 142)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 13)
        Me.Label26.TabIndex = 578
        Me.Label26.Text = "Otros Filtros"
        '
        'CheckMaterial
        '
        Me.CheckMaterial.AutoSize = True
        Me.CheckMaterial.Location = New System.Drawing.Point(951, 158)
        Me.CheckMaterial.Name = "CheckMaterial"
        Me.CheckMaterial.Size = New System.Drawing.Size(63, 17)
        Me.CheckMaterial.TabIndex = 576
        Me.CheckMaterial.Text = "Material"
        Me.CheckMaterial.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(1086, 172)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(104, 33)
        Me.ButtonImprimir.TabIndex = 574
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(797, 231)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(107, 33)
        Me.ButtonBuscar.TabIndex = 575
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ListBClaseN2
        '
        Me.ListBClaseN2.FormattingEnabled = True
        Me.ListBClaseN2.Location = New System.Drawing.Point(253, 162)
        Me.ListBClaseN2.Name = "ListBClaseN2"
        Me.ListBClaseN2.Size = New System.Drawing.Size(258, 82)
        Me.ListBClaseN2.TabIndex = 573
        '
        'ListBClaseN1
        '
        Me.ListBClaseN1.FormattingEnabled = True
        Me.ListBClaseN1.Location = New System.Drawing.Point(7, 162)
        Me.ListBClaseN1.Name = "ListBClaseN1"
        Me.ListBClaseN1.Size = New System.Drawing.Size(228, 82)
        Me.ListBClaseN1.TabIndex = 572
        '
        'ButtonKardex
        '
        Me.ButtonKardex.Location = New System.Drawing.Point(113, 19)
        Me.ButtonKardex.Name = "ButtonKardex"
        Me.ButtonKardex.Size = New System.Drawing.Size(97, 20)
        Me.ButtonKardex.TabIndex = 535
        Me.ButtonKardex.Text = "Kardex Producto"
        Me.ButtonKardex.UseVisualStyleBackColor = True
        Me.ButtonKardex.Visible = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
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
        Me.PanelCabeza.Location = New System.Drawing.Point(1, 89)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1227, 43)
        Me.PanelCabeza.TabIndex = 530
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
        Me.LabelObra.Location = New System.Drawing.Point(102, 13)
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
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "F.Actualizacion"
        '
        'DTPFActualiza
        '
        Me.DTPFActualiza.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFActualiza.Location = New System.Drawing.Point(481, 9)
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
        Me.DTPFecha.Enabled = False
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
        Me.TxtDescripcion.Location = New System.Drawing.Point(660, 9)
        Me.TxtDescripcion.MaxLength = 50
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(507, 20)
        Me.TxtDescripcion.TabIndex = 1
        '
        'TxtNroAvance
        '
        Me.TxtNroAvance.Location = New System.Drawing.Point(51, 9)
        Me.TxtNroAvance.Name = "TxtNroAvance"
        Me.TxtNroAvance.ReadOnly = True
        Me.TxtNroAvance.Size = New System.Drawing.Size(40, 20)
        Me.TxtNroAvance.TabIndex = 0
        Me.TxtNroAvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(591, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Descripción"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero"
        '
        'TxtIdAvance
        '
        Me.TxtIdAvance.Location = New System.Drawing.Point(74, 11)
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
        Me.LblAccion.Location = New System.Drawing.Point(14, 18)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 529
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(981, 58)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 524
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(911, 58)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 522
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(1051, 58)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 523
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(739, 119)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 528
        Me.Label13.Text = "Areas"
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EditClase, Me.TipoCosto, Me.IdAvance, Me.IdAvanceDet, Me.IdRec, Me.Nombre, Me.Unidad, Me.PptoCant, Me.PptoPrecio, Me.PptoValor, Me.CompradoCant, Me.CompradoPrecio, Me.CompradoValor, Me.PorComprarCant, Me.PorComprarPrecio, Me.PorComprarValor, Me.Proyectado, Me.Diferencia, Me.ConStock, Me.Clase1, Me.Clase2, Me.Clase3, Me.NombreClase})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVRecursos.Location = New System.Drawing.Point(1, 320)
        Me.DGVRecursos.Name = "DGVRecursos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVRecursos.RowHeadersWidth = 15
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGVRecursos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVRecursos.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.Size = New System.Drawing.Size(1271, 269)
        Me.DGVRecursos.TabIndex = 521
        '
        'EditClase
        '
        Me.EditClase.HeaderText = "Editar Clase"
        Me.EditClase.Name = "EditClase"
        Me.EditClase.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EditClase.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.EditClase.Width = 45
        '
        'TipoCosto
        '
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "TipoCosto"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.Visible = False
        Me.TipoCosto.Width = 70
        '
        'IdAvance
        '
        Me.IdAvance.DataPropertyName = "IdAvance"
        Me.IdAvance.HeaderText = "IdAvance"
        Me.IdAvance.Name = "IdAvance"
        Me.IdAvance.Visible = False
        '
        'IdAvanceDet
        '
        Me.IdAvanceDet.DataPropertyName = "IdAvanceDet"
        Me.IdAvanceDet.HeaderText = "IdAvanceDet"
        Me.IdAvanceDet.Name = "IdAvanceDet"
        Me.IdAvanceDet.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "IdRec"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.Width = 40
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.Width = 250
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.Width = 50
        '
        'PptoCant
        '
        Me.PptoCant.DataPropertyName = "PptoCant"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.PptoCant.DefaultCellStyle = DataGridViewCellStyle5
        Me.PptoCant.HeaderText = "Cantidad"
        Me.PptoCant.Name = "PptoCant"
        Me.PptoCant.Width = 60
        '
        'PptoPrecio
        '
        Me.PptoPrecio.DataPropertyName = "PptoPrecio"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.PptoPrecio.DefaultCellStyle = DataGridViewCellStyle6
        Me.PptoPrecio.HeaderText = "P.Unitario"
        Me.PptoPrecio.Name = "PptoPrecio"
        Me.PptoPrecio.Width = 75
        '
        'PptoValor
        '
        Me.PptoValor.DataPropertyName = "PptoValor"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.PptoValor.DefaultCellStyle = DataGridViewCellStyle7
        Me.PptoValor.HeaderText = "Total"
        Me.PptoValor.Name = "PptoValor"
        Me.PptoValor.Width = 75
        '
        'CompradoCant
        '
        Me.CompradoCant.DataPropertyName = "CompradoCant"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.CompradoCant.DefaultCellStyle = DataGridViewCellStyle8
        Me.CompradoCant.HeaderText = "Cantidad"
        Me.CompradoCant.Name = "CompradoCant"
        Me.CompradoCant.Width = 60
        '
        'CompradoPrecio
        '
        Me.CompradoPrecio.DataPropertyName = "CompradoPrecio"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.CompradoPrecio.DefaultCellStyle = DataGridViewCellStyle9
        Me.CompradoPrecio.HeaderText = "P.Unitario"
        Me.CompradoPrecio.Name = "CompradoPrecio"
        Me.CompradoPrecio.Width = 75
        '
        'CompradoValor
        '
        Me.CompradoValor.DataPropertyName = "CompradoValor"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Format = "N2"
        Me.CompradoValor.DefaultCellStyle = DataGridViewCellStyle10
        Me.CompradoValor.HeaderText = "Total"
        Me.CompradoValor.Name = "CompradoValor"
        Me.CompradoValor.Width = 75
        '
        'PorComprarCant
        '
        Me.PorComprarCant.DataPropertyName = "PorComprarCant"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle11.Format = "N2"
        Me.PorComprarCant.DefaultCellStyle = DataGridViewCellStyle11
        Me.PorComprarCant.HeaderText = "Cantidad"
        Me.PorComprarCant.Name = "PorComprarCant"
        Me.PorComprarCant.Width = 60
        '
        'PorComprarPrecio
        '
        Me.PorComprarPrecio.DataPropertyName = "PorComprarPrecio"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle12.Format = "N2"
        Me.PorComprarPrecio.DefaultCellStyle = DataGridViewCellStyle12
        Me.PorComprarPrecio.HeaderText = "P.Unitario"
        Me.PorComprarPrecio.Name = "PorComprarPrecio"
        Me.PorComprarPrecio.Width = 75
        '
        'PorComprarValor
        '
        Me.PorComprarValor.DataPropertyName = "PorComprarValor"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle13.Format = "N2"
        Me.PorComprarValor.DefaultCellStyle = DataGridViewCellStyle13
        Me.PorComprarValor.HeaderText = "Total"
        Me.PorComprarValor.Name = "PorComprarValor"
        Me.PorComprarValor.Width = 75
        '
        'Proyectado
        '
        Me.Proyectado.DataPropertyName = "Proyectado"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.Proyectado.DefaultCellStyle = DataGridViewCellStyle14
        Me.Proyectado.HeaderText = "Proyectado"
        Me.Proyectado.Name = "Proyectado"
        Me.Proyectado.Width = 75
        '
        'Diferencia
        '
        Me.Diferencia.DataPropertyName = "Diferencia"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        Me.Diferencia.DefaultCellStyle = DataGridViewCellStyle15
        Me.Diferencia.HeaderText = "Diferencia"
        Me.Diferencia.Name = "Diferencia"
        Me.Diferencia.Width = 75
        '
        'ConStock
        '
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.HeaderText = "ConStock"
        Me.ConStock.Name = "ConStock"
        Me.ConStock.Visible = False
        '
        'Clase1
        '
        Me.Clase1.DataPropertyName = "Clase1"
        Me.Clase1.HeaderText = "Clase1"
        Me.Clase1.Name = "Clase1"
        Me.Clase1.Visible = False
        '
        'Clase2
        '
        Me.Clase2.DataPropertyName = "Clase2"
        Me.Clase2.HeaderText = "Clase2"
        Me.Clase2.Name = "Clase2"
        Me.Clase2.Visible = False
        '
        'Clase3
        '
        Me.Clase3.DataPropertyName = "Clase3"
        Me.Clase3.HeaderText = "Clase3"
        Me.Clase3.Name = "Clase3"
        Me.Clase3.Visible = False
        '
        'NombreClase
        '
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.HeaderText = "Clase"
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.Width = 300
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(874, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(261, 23)
        Me.Label1.TabIndex = 526
        Me.Label1.Text = "Gestión de Compras Edición"
        '
        'TxtClaseN2
        '
        Me.TxtClaseN2.Location = New System.Drawing.Point(1087, 252)
        Me.TxtClaseN2.Name = "TxtClaseN2"
        Me.TxtClaseN2.Size = New System.Drawing.Size(100, 20)
        Me.TxtClaseN2.TabIndex = 623
        Me.TxtClaseN2.Visible = False
        '
        'TxtClaseN1
        '
        Me.TxtClaseN1.Location = New System.Drawing.Point(1062, 252)
        Me.TxtClaseN1.Name = "TxtClaseN1"
        Me.TxtClaseN1.Size = New System.Drawing.Size(100, 20)
        Me.TxtClaseN1.TabIndex = 624
        Me.TxtClaseN1.Visible = False
        '
        'TxtClaseN3
        '
        Me.TxtClaseN3.Location = New System.Drawing.Point(1100, 252)
        Me.TxtClaseN3.Name = "TxtClaseN3"
        Me.TxtClaseN3.Size = New System.Drawing.Size(100, 20)
        Me.TxtClaseN3.TabIndex = 625
        Me.TxtClaseN3.Visible = False
        '
        'ListBClaseN3
        '
        Me.ListBClaseN3.FormattingEnabled = True
        Me.ListBClaseN3.Location = New System.Drawing.Point(533, 162)
        Me.ListBClaseN3.Name = "ListBClaseN3"
        Me.ListBClaseN3.Size = New System.Drawing.Size(240, 82)
        Me.ListBClaseN3.TabIndex = 626
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(259, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 627
        Me.Label4.Text = "Clases Nivel 2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(543, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 628
        Me.Label5.Text = "Clases Nivel 3"
        '
        'ComboTipoPto
        '
        Me.ComboTipoPto.FormattingEnabled = True
        Me.ComboTipoPto.Location = New System.Drawing.Point(154, 250)
        Me.ComboTipoPto.Name = "ComboTipoPto"
        Me.ComboTipoPto.Size = New System.Drawing.Size(179, 21)
        Me.ComboTipoPto.TabIndex = 629
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 251)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 15)
        Me.Label7.TabIndex = 630
        Me.Label7.Text = "TipoPresupuesto"
        '
        'ButtonActulizar
        '
        Me.ButtonActulizar.Location = New System.Drawing.Point(9, 58)
        Me.ButtonActulizar.Name = "ButtonActulizar"
        Me.ButtonActulizar.Size = New System.Drawing.Size(137, 22)
        Me.ButtonActulizar.TabIndex = 632
        Me.ButtonActulizar.Text = "Actualizar"
        Me.ButtonActulizar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonActulizar.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label9.Location = New System.Drawing.Point(339, 255)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(149, 12)
        Me.Label9.TabIndex = 633
        Me.Label9.Text = "(Compra con Pto Original o Trabajo)"
        '
        'TxtTitulo1
        '
        Me.TxtTitulo1.BackColor = System.Drawing.SystemColors.MenuBar
        Me.TxtTitulo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTitulo1.Location = New System.Drawing.Point(17, 296)
        Me.TxtTitulo1.MaxLength = 50
        Me.TxtTitulo1.Name = "TxtTitulo1"
        Me.TxtTitulo1.ReadOnly = True
        Me.TxtTitulo1.Size = New System.Drawing.Size(410, 20)
        Me.TxtTitulo1.TabIndex = 634
        Me.TxtTitulo1.Text = "Recursos"
        Me.TxtTitulo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTitulo2
        '
        Me.TxtTitulo2.BackColor = System.Drawing.SystemColors.MenuBar
        Me.TxtTitulo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTitulo2.Location = New System.Drawing.Point(431, 296)
        Me.TxtTitulo2.MaxLength = 50
        Me.TxtTitulo2.Name = "TxtTitulo2"
        Me.TxtTitulo2.ReadOnly = True
        Me.TxtTitulo2.Size = New System.Drawing.Size(178, 20)
        Me.TxtTitulo2.TabIndex = 635
        Me.TxtTitulo2.Text = "Presupuesto"
        Me.TxtTitulo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTitulo3
        '
        Me.TxtTitulo3.BackColor = System.Drawing.SystemColors.MenuBar
        Me.TxtTitulo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTitulo3.Location = New System.Drawing.Point(615, 296)
        Me.TxtTitulo3.MaxLength = 50
        Me.TxtTitulo3.Name = "TxtTitulo3"
        Me.TxtTitulo3.ReadOnly = True
        Me.TxtTitulo3.Size = New System.Drawing.Size(209, 20)
        Me.TxtTitulo3.TabIndex = 636
        Me.TxtTitulo3.Text = "Comprado"
        Me.TxtTitulo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTitulo4
        '
        Me.TxtTitulo4.BackColor = System.Drawing.SystemColors.MenuBar
        Me.TxtTitulo4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTitulo4.Location = New System.Drawing.Point(825, 296)
        Me.TxtTitulo4.MaxLength = 50
        Me.TxtTitulo4.Name = "TxtTitulo4"
        Me.TxtTitulo4.ReadOnly = True
        Me.TxtTitulo4.Size = New System.Drawing.Size(204, 20)
        Me.TxtTitulo4.TabIndex = 637
        Me.TxtTitulo4.Text = "Por Comprar"
        Me.TxtTitulo4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 639)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1284, 33)
        Me.PictureBox4.TabIndex = 612
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(1121, 55)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(92, 27)
        Me.ButtonGrabar.TabIndex = 520
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(-58, 136)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1103, 154)
        Me.PictureBox1.TabIndex = 588
        Me.PictureBox1.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox7.Location = New System.Drawing.Point(1062, 138)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(166, 108)
        Me.PictureBox7.TabIndex = 596
        Me.PictureBox7.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Silver
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 49)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1284, 34)
        Me.PictureBox2.TabIndex = 622
        Me.PictureBox2.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(1284, 49)
        Me.PictureBox8.TabIndex = 621
        Me.PictureBox8.TabStop = False
        '
        'ButtonPorGastar
        '
        Me.ButtonPorGastar.Location = New System.Drawing.Point(1049, 296)
        Me.ButtonPorGastar.Name = "ButtonPorGastar"
        Me.ButtonPorGastar.Size = New System.Drawing.Size(134, 20)
        Me.ButtonPorGastar.TabIndex = 638
        Me.ButtonPorGastar.Text = "Proyectar Avance"
        Me.ButtonPorGastar.UseVisualStyleBackColor = True
        '
        'ButtonActualizaRec
        '
        Me.ButtonActualizaRec.Location = New System.Drawing.Point(153, 58)
        Me.ButtonActualizaRec.Name = "ButtonActualizaRec"
        Me.ButtonActualizaRec.Size = New System.Drawing.Size(137, 22)
        Me.ButtonActualizaRec.TabIndex = 639
        Me.ButtonActualizaRec.Text = "Actualizar Recurso"
        Me.ButtonActualizaRec.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(299, 58)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(137, 22)
        Me.Button2.TabIndex = 640
        Me.Button2.Text = "Editar Recurso"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ButtonInfRecxActiv
        '
        Me.ButtonInfRecxActiv.Location = New System.Drawing.Point(597, 58)
        Me.ButtonInfRecxActiv.Name = "ButtonInfRecxActiv"
        Me.ButtonInfRecxActiv.Size = New System.Drawing.Size(83, 23)
        Me.ButtonInfRecxActiv.TabIndex = 641
        Me.ButtonInfRecxActiv.Text = "Rec.x Activ"
        Me.ButtonInfRecxActiv.UseVisualStyleBackColor = True
        '
        'ButtonVerPptoO
        '
        Me.ButtonVerPptoO.Location = New System.Drawing.Point(684, 58)
        Me.ButtonVerPptoO.Name = "ButtonVerPptoO"
        Me.ButtonVerPptoO.Size = New System.Drawing.Size(87, 23)
        Me.ButtonVerPptoO.TabIndex = 647
        Me.ButtonVerPptoO.Text = "Ver Ppto.Orig."
        Me.ButtonVerPptoO.UseVisualStyleBackColor = True
        '
        'ButtonVerPptoW
        '
        Me.ButtonVerPptoW.Location = New System.Drawing.Point(779, 58)
        Me.ButtonVerPptoW.Name = "ButtonVerPptoW"
        Me.ButtonVerPptoW.Size = New System.Drawing.Size(87, 23)
        Me.ButtonVerPptoW.TabIndex = 648
        Me.ButtonVerPptoW.Text = "Ver Ppto.Trab"
        Me.ButtonVerPptoW.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 630
        Me.Label6.Text = "Presupuesto"
        '
        'TxtSumaPpto
        '
        Me.TxtSumaPpto.Location = New System.Drawing.Point(25, 19)
        Me.TxtSumaPpto.Name = "TxtSumaPpto"
        Me.TxtSumaPpto.ReadOnly = True
        Me.TxtSumaPpto.Size = New System.Drawing.Size(110, 20)
        Me.TxtSumaPpto.TabIndex = 629
        Me.TxtSumaPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSumaComprado
        '
        Me.TxtSumaComprado.Location = New System.Drawing.Point(257, 21)
        Me.TxtSumaComprado.Name = "TxtSumaComprado"
        Me.TxtSumaComprado.ReadOnly = True
        Me.TxtSumaComprado.Size = New System.Drawing.Size(110, 20)
        Me.TxtSumaComprado.TabIndex = 631
        Me.TxtSumaComprado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(260, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 632
        Me.Label10.Text = "Comprado"
        '
        'TxtSumaTotPorComprar
        '
        Me.TxtSumaTotPorComprar.Location = New System.Drawing.Point(388, 21)
        Me.TxtSumaTotPorComprar.Name = "TxtSumaTotPorComprar"
        Me.TxtSumaTotPorComprar.ReadOnly = True
        Me.TxtSumaTotPorComprar.Size = New System.Drawing.Size(110, 20)
        Me.TxtSumaTotPorComprar.TabIndex = 633
        Me.TxtSumaTotPorComprar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(390, 5)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(65, 13)
        Me.Label37.TabIndex = 635
        Me.Label37.Text = "Por Comprar"
        '
        'TxtSumaCostoEsperadoE
        '
        Me.TxtSumaCostoEsperadoE.Location = New System.Drawing.Point(510, 21)
        Me.TxtSumaCostoEsperadoE.Name = "TxtSumaCostoEsperadoE"
        Me.TxtSumaCostoEsperadoE.ReadOnly = True
        Me.TxtSumaCostoEsperadoE.Size = New System.Drawing.Size(110, 20)
        Me.TxtSumaCostoEsperadoE.TabIndex = 634
        Me.TxtSumaCostoEsperadoE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(514, 4)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(61, 13)
        Me.Label36.TabIndex = 637
        Me.Label36.Text = "Proyectado"
        '
        'TxtSumaDiferenciaEx
        '
        Me.TxtSumaDiferenciaEx.Location = New System.Drawing.Point(629, 20)
        Me.TxtSumaDiferenciaEx.Name = "TxtSumaDiferenciaEx"
        Me.TxtSumaDiferenciaEx.ReadOnly = True
        Me.TxtSumaDiferenciaEx.Size = New System.Drawing.Size(110, 20)
        Me.TxtSumaDiferenciaEx.TabIndex = 636
        Me.TxtSumaDiferenciaEx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(633, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 638
        Me.Label8.Text = "Diferencia"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TxtSumaDiferenciaEx)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.TxtSumaCostoEsperadoE)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.TxtSumaTotPorComprar)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TxtSumaComprado)
        Me.Panel1.Controls.Add(Me.TxtSumaPpto)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(442, 592)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(764, 45)
        Me.Panel1.TabIndex = 649
        '
        'CheckOtros
        '
        Me.CheckOtros.AutoSize = True
        Me.CheckOtros.Location = New System.Drawing.Point(951, 263)
        Me.CheckOtros.Name = "CheckOtros"
        Me.CheckOtros.Size = New System.Drawing.Size(51, 17)
        Me.CheckOtros.TabIndex = 650
        Me.CheckOtros.Text = "Otros"
        Me.CheckOtros.UseVisualStyleBackColor = True
        '
        'FormEComprasgestion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 672)
        Me.Controls.Add(Me.CheckOtros)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonVerPptoW)
        Me.Controls.Add(Me.ButtonVerPptoO)
        Me.Controls.Add(Me.ButtonInfRecxActiv)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ButtonActualizaRec)
        Me.Controls.Add(Me.ButtonPorGastar)
        Me.Controls.Add(Me.TxtTitulo4)
        Me.Controls.Add(Me.TxtTitulo3)
        Me.Controls.Add(Me.TxtTitulo2)
        Me.Controls.Add(Me.TxtTitulo1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ButtonActulizar)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboTipoPto)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ListBClaseN3)
        Me.Controls.Add(Me.TxtClaseN3)
        Me.Controls.Add(Me.TxtClaseN1)
        Me.Controls.Add(Me.TxtClaseN2)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonStockRecursos)
        Me.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Controls.Add(Me.TxtBNombreRec)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.TxtBIdRec)
        Me.Controls.Add(Me.ComboInformes)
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
        Me.Controls.Add(Me.CheckMaterial)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ListBClaseN2)
        Me.Controls.Add(Me.ListBClaseN1)
        Me.Controls.Add(Me.ButtonKardex)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox8)
        Me.Name = "FormEComprasgestion"
        Me.Text = "Gestión de Compras"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
