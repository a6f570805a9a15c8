Partial Class FormVNotaVentaRECR
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVNotaVentaRECR))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TxtPrecMinimo = New System.Windows.Forms.TextBox()
        Me.ButtonDetalleMaq = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtIdSDetalle = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtIdSCotDetalle = New System.Windows.Forms.TextBox()
        Me.TxtCantMinima = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtFactor = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TxtTotalCompra = New System.Windows.Forms.TextBox()
        Me.TxtCantCompra = New System.Windows.Forms.TextBox()
        Me.ComboEstadoLinea = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPrecioPesos = New System.Windows.Forms.TextBox()
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox()
        Me.TxtIdODetalle = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButtonAyudaRecurso1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonAyudaRecurso3 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelMoneda = New System.Windows.Forms.Label()
        Me.PnCantPartir = New System.Windows.Forms.Panel()
        Me.ButtonNFact = New System.Windows.Forms.Button()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.LblImp2 = New System.Windows.Forms.Label()
        Me.TxtPrecio = New System.Windows.Forms.TextBox()
        Me.LblMoneda = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtDescDet = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtPrecioImp = New System.Windows.Forms.TextBox()
        Me.pnValorFlete = New System.Windows.Forms.Panel()
        Me.txtValorFlete = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtFlete = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.LblImp3 = New System.Windows.Forms.Label()
        Me.TxtSubTot = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtSubTotalImp = New System.Windows.Forms.TextBox()
        Me.pnDTPHasta = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker()
        Me.pnDTPDesde = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker()
        Me.pnDTPVencimiento = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.DTPFFVcto = New System.Windows.Forms.DateTimePicker()
        Me.PnHabitacion = New System.Windows.Forms.Panel()
        Me.ComboBoxHabitacion = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonAyudaUniEmbalaje = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonAyudaRecurso2 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdRecurso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TarifaNetaR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vigente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtNombre2 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ButtonAyudaClase = New System.Windows.Forms.Button()
        Me.TxtIdRec2 = New System.Windows.Forms.TextBox()
        Me.TxtClase = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtNombreClase = New System.Windows.Forms.TextBox()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboTipoCosto = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboConStock = New System.Windows.Forms.ComboBox()
        Me.PanelRecursos1 = New System.Windows.Forms.Panel()
        Me.ComboTipoUsoRec = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PanelRecursosS = New System.Windows.Forms.Panel()
        Me.ComboTipoUso = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtIdRecA = New System.Windows.Forms.TextBox()
        Me.TxtNombreA = New System.Windows.Forms.TextBox()
        Me.TxtSaldoA = New System.Windows.Forms.TextBox()
        Me.ComboVerRecursos = New System.Windows.Forms.ComboBox()
        Me.DGVBuscarS = New System.Windows.Forms.DataGridView()
        Me.IdrecS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TarifaNetaS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaseS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClaseS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyudaRec = New System.Windows.Forms.Button()
        Me.TxtClaseS = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ButtonBuscarS = New System.Windows.Forms.Button()
        Me.TxtNombreClaseS = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtObraS = New System.Windows.Forms.TextBox()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.TxtIdRecS = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtNombreS = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.ButtonSeleccionarS = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PnCantPartir.SuspendLayout()
        Me.pnValorFlete.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnDTPHasta.SuspendLayout()
        Me.pnDTPDesde.SuspendLayout()
        Me.pnDTPVencimiento.SuspendLayout()
        Me.PnHabitacion.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRecursos1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRecursosS.SuspendLayout()
        CType(Me.DGVBuscarS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtPrecMinimo
        '
        Me.TxtPrecMinimo.Location = New System.Drawing.Point(50, -6)
        Me.TxtPrecMinimo.MaxLength = 15
        Me.TxtPrecMinimo.Name = "TxtPrecMinimo"
        Me.TxtPrecMinimo.ReadOnly = True
        Me.TxtPrecMinimo.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecMinimo.TabIndex = 449
        Me.TxtPrecMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPrecMinimo.Visible = False
        '
        'ButtonDetalleMaq
        '
        Me.ButtonDetalleMaq.Location = New System.Drawing.Point(94, 25)
        Me.ButtonDetalleMaq.Name = "ButtonDetalleMaq"
        Me.ButtonDetalleMaq.Size = New System.Drawing.Size(135, 20)
        Me.ButtonDetalleMaq.TabIndex = 459
        Me.ButtonDetalleMaq.Text = "Detalle para Maquinaria"
        Me.ButtonDetalleMaq.UseVisualStyleBackColor = True
        Me.ButtonDetalleMaq.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(29, 29)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(92, 13)
        Me.Label29.TabIndex = 448
        Me.Label29.Text = "Precio Uni.Minima"
        Me.Label29.Visible = False
        '
        'TxtIdSDetalle
        '
        Me.TxtIdSDetalle.Location = New System.Drawing.Point(246, 580)
        Me.TxtIdSDetalle.Name = "TxtIdSDetalle"
        Me.TxtIdSDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSDetalle.TabIndex = 443
        Me.TxtIdSDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSDetalle.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(149, 1)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 13)
        Me.Label28.TabIndex = 447
        Me.Label28.Text = "Cantidad Uni.Minima"
        Me.Label28.Visible = False
        '
        'TxtIdSCotDetalle
        '
        Me.TxtIdSCotDetalle.Location = New System.Drawing.Point(246, 606)
        Me.TxtIdSCotDetalle.Name = "TxtIdSCotDetalle"
        Me.TxtIdSCotDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSCotDetalle.TabIndex = 444
        Me.TxtIdSCotDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSCotDetalle.Visible = False
        '
        'TxtCantMinima
        '
        Me.TxtCantMinima.Location = New System.Drawing.Point(301, -2)
        Me.TxtCantMinima.MaxLength = 15
        Me.TxtCantMinima.Name = "TxtCantMinima"
        Me.TxtCantMinima.ReadOnly = True
        Me.TxtCantMinima.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantMinima.TabIndex = 446
        Me.TxtCantMinima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCantMinima.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(373, 7)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 458
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(1, 546)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1322, 47)
        Me.PictureBox1.TabIndex = 451
        Me.PictureBox1.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(-18, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 13)
        Me.Label27.TabIndex = 445
        Me.Label27.Text = "Factor"
        Me.Label27.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(328, 610)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(179, 13)
        Me.Label18.TabIndex = 442
        Me.Label18.Text = "Ayuda desde Solicitud de Cotizacion"
        Me.Label18.Visible = False
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(32, 0)
        Me.TxtFactor.MaxLength = 15
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.ReadOnly = True
        Me.TxtFactor.Size = New System.Drawing.Size(45, 20)
        Me.TxtFactor.TabIndex = 436
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtFactor.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.TxtTotalCompra)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.TxtCantMinima)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.ButtonDetalleMaq)
        Me.Panel3.Controls.Add(Me.TxtCantCompra)
        Me.Panel3.Controls.Add(Me.TxtFactor)
        Me.Panel3.Controls.Add(Me.ComboEstadoLinea)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.TxtPrecioPesos)
        Me.Panel3.Controls.Add(Me.TxtUniEmbalaje)
        Me.Panel3.Controls.Add(Me.TxtIdODetalle)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.ButtonAyudaRecurso1)
        Me.Panel3.Location = New System.Drawing.Point(116, 566)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(571, 67)
        Me.Panel3.TabIndex = 457
        Me.Panel3.Visible = False
        '
        'TxtTotalCompra
        '
        Me.TxtTotalCompra.Location = New System.Drawing.Point(152, 62)
        Me.TxtTotalCompra.MaxLength = 15
        Me.TxtTotalCompra.Name = "TxtTotalCompra"
        Me.TxtTotalCompra.ReadOnly = True
        Me.TxtTotalCompra.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalCompra.TabIndex = 258
        Me.TxtTotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantCompra
        '
        Me.TxtCantCompra.Location = New System.Drawing.Point(152, 33)
        Me.TxtCantCompra.MaxLength = 15
        Me.TxtCantCompra.Name = "TxtCantCompra"
        Me.TxtCantCompra.ReadOnly = True
        Me.TxtCantCompra.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantCompra.TabIndex = 257
        Me.TxtCantCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboEstadoLinea
        '
        Me.ComboEstadoLinea.FormattingEnabled = True
        Me.ComboEstadoLinea.Location = New System.Drawing.Point(411, 33)
        Me.ComboEstadoLinea.Name = "ComboEstadoLinea"
        Me.ComboEstadoLinea.Size = New System.Drawing.Size(130, 21)
        Me.ComboEstadoLinea.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(318, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 255
        Me.Label11.Text = "Precio $"
        Me.Label11.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(29, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(103, 13)
        Me.Label16.TabIndex = 253
        Me.Label16.Text = "Valor Total Recibido"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(29, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(94, 13)
        Me.Label15.TabIndex = 254
        Me.Label15.Text = "Cantidad Recibida"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(318, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 251
        Me.Label4.Text = "Estado"
        '
        'TxtPrecioPesos
        '
        Me.TxtPrecioPesos.Location = New System.Drawing.Point(411, 62)
        Me.TxtPrecioPesos.MaxLength = 15
        Me.TxtPrecioPesos.Name = "TxtPrecioPesos"
        Me.TxtPrecioPesos.ReadOnly = True
        Me.TxtPrecioPesos.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecioPesos.TabIndex = 244
        Me.TxtPrecioPesos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(32, 3)
        Me.TxtUniEmbalaje.MaxLength = 20
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.ReadOnly = True
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(106, 20)
        Me.TxtUniEmbalaje.TabIndex = 438
        Me.TxtUniEmbalaje.Visible = False
        '
        'TxtIdODetalle
        '
        Me.TxtIdODetalle.Location = New System.Drawing.Point(156, 22)
        Me.TxtIdODetalle.Name = "TxtIdODetalle"
        Me.TxtIdODetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdODetalle.TabIndex = 437
        Me.TxtIdODetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdODetalle.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(29, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 13)
        Me.Label19.TabIndex = 252
        Me.Label19.Text = "Recepciones"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.TxtPrecMinimo)
        Me.Panel2.Location = New System.Drawing.Point(20, 17)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(571, 10)
        Me.Panel2.TabIndex = 456
        Me.Panel2.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(181, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 13)
        Me.Label10.TabIndex = 440
        Me.Label10.Text = "Ayuda desde Presupuesto"
        Me.Label10.Visible = False
        '
        'ButtonAyudaRecurso1
        '
        Me.ButtonAyudaRecurso1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso1.Location = New System.Drawing.Point(158, 26)
        Me.ButtonAyudaRecurso1.Name = "ButtonAyudaRecurso1"
        Me.ButtonAyudaRecurso1.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso1.TabIndex = 432
        Me.ButtonAyudaRecurso1.Text = "?"
        Me.ButtonAyudaRecurso1.UseVisualStyleBackColor = True
        Me.ButtonAyudaRecurso1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(67, 585)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 439
        Me.Label2.Text = "Unidad Embalaje"
        Me.Label2.Visible = False
        '
        'ButtonAyudaRecurso3
        '
        Me.ButtonAyudaRecurso3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso3.Location = New System.Drawing.Point(305, 607)
        Me.ButtonAyudaRecurso3.Name = "ButtonAyudaRecurso3"
        Me.ButtonAyudaRecurso3.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso3.TabIndex = 434
        Me.ButtonAyudaRecurso3.Text = "?"
        Me.ButtonAyudaRecurso3.UseVisualStyleBackColor = True
        Me.ButtonAyudaRecurso3.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Location = New System.Drawing.Point(867, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(369, 459)
        Me.Panel1.TabIndex = 455
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel5)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnValorFlete)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel6)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnDTPHasta)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnDTPDesde)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnDTPVencimiento)
        Me.FlowLayoutPanel1.Controls.Add(Me.PnHabitacion)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel7)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(361, 436)
        Me.FlowLayoutPanel1.TabIndex = 629
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.TxtIdRec)
        Me.Panel4.Controls.Add(Me.TxtUnidad)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.TxtNombre)
        Me.Panel4.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Location = New System.Drawing.Point(1, 1)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(357, 86)
        Me.Panel4.TabIndex = 628
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 228
        Me.Label1.Text = "Codigo Recurso"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(100, 8)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec.TabIndex = 1
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(100, 60)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(105, 20)
        Me.TxtUnidad.TabIndex = 239
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 240
        Me.Label5.Text = "Unidad"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(100, 34)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(238, 20)
        Me.TxtNombre.TabIndex = 225
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(215, 10)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(33, 19)
        Me.ButtonAyudaRecurso.TabIndex = 1
        Me.ButtonAyudaRecurso.Text = "? "
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        Me.ButtonAyudaRecurso.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 230
        Me.Label3.Text = "Nombre"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.LabelMoneda)
        Me.Panel5.Controls.Add(Me.PnCantPartir)
        Me.Panel5.Controls.Add(Me.TxtCantidad)
        Me.Panel5.Controls.Add(Me.LblImp2)
        Me.Panel5.Controls.Add(Me.TxtPrecio)
        Me.Panel5.Controls.Add(Me.LblMoneda)
        Me.Panel5.Controls.Add(Me.Label50)
        Me.Panel5.Controls.Add(Me.TxtDescDet)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.TxtPrecioImp)
        Me.Panel5.Location = New System.Drawing.Point(0, 88)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(357, 86)
        Me.Panel5.TabIndex = 629
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 231
        Me.Label7.Text = "Cantidad"
        '
        'LabelMoneda
        '
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(11, 64)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(37, 13)
        Me.LabelMoneda.TabIndex = 233
        Me.LabelMoneda.Text = "Precio"
        '
        'PnCantPartir
        '
        Me.PnCantPartir.Controls.Add(Me.ButtonNFact)
        Me.PnCantPartir.Location = New System.Drawing.Point(219, 8)
        Me.PnCantPartir.Name = "PnCantPartir"
        Me.PnCantPartir.Size = New System.Drawing.Size(134, 24)
        Me.PnCantPartir.TabIndex = 624
        '
        'ButtonNFact
        '
        Me.ButtonNFact.Location = New System.Drawing.Point(3, 2)
        Me.ButtonNFact.Name = "ButtonNFact"
        Me.ButtonNFact.Size = New System.Drawing.Size(122, 19)
        Me.ButtonNFact.TabIndex = 432
        Me.ButtonNFact.Text = "Cant.DTE del Periodo"
        Me.ButtonNFact.UseVisualStyleBackColor = True
        Me.ButtonNFact.Visible = False
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(101, 9)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 2
        Me.TxtCantidad.Text = "0"
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblImp2
        '
        Me.LblImp2.AutoSize = True
        Me.LblImp2.Location = New System.Drawing.Point(249, 46)
        Me.LblImp2.Name = "LblImp2"
        Me.LblImp2.Size = New System.Drawing.Size(27, 13)
        Me.LblImp2.TabIndex = 3099
        Me.LblImp2.Text = " IVA"
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(101, 61)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio.TabIndex = 3
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblMoneda
        '
        Me.LblMoneda.AutoSize = True
        Me.LblMoneda.Location = New System.Drawing.Point(300, 64)
        Me.LblMoneda.Name = "LblMoneda"
        Me.LblMoneda.Size = New System.Drawing.Size(46, 13)
        Me.LblMoneda.TabIndex = 248
        Me.LblMoneda.Text = "Moneda"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(228, 46)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(26, 13)
        Me.Label50.TabIndex = 3098
        Me.Label50.Text = "Con"
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Location = New System.Drawing.Point(101, 35)
        Me.TxtDescDet.MaxLength = 15
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescDet.TabIndex = 4
        Me.TxtDescDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "Descuento %"
        '
        'TxtPrecioImp
        '
        Me.TxtPrecioImp.Location = New System.Drawing.Point(213, 61)
        Me.TxtPrecioImp.MaxLength = 15
        Me.TxtPrecioImp.Name = "TxtPrecioImp"
        Me.TxtPrecioImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtPrecioImp.TabIndex = 3096
        Me.TxtPrecioImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnValorFlete
        '
        Me.pnValorFlete.Controls.Add(Me.txtValorFlete)
        Me.pnValorFlete.Controls.Add(Me.Label34)
        Me.pnValorFlete.Controls.Add(Me.Label45)
        Me.pnValorFlete.Controls.Add(Me.txtFlete)
        Me.pnValorFlete.Location = New System.Drawing.Point(1, 175)
        Me.pnValorFlete.Margin = New System.Windows.Forms.Padding(1)
        Me.pnValorFlete.Name = "pnValorFlete"
        Me.pnValorFlete.Size = New System.Drawing.Size(355, 52)
        Me.pnValorFlete.TabIndex = 623
        Me.pnValorFlete.Visible = False
        '
        'txtValorFlete
        '
        Me.txtValorFlete.Location = New System.Drawing.Point(100, 5)
        Me.txtValorFlete.MaxLength = 15
        Me.txtValorFlete.Name = "txtValorFlete"
        Me.txtValorFlete.Size = New System.Drawing.Size(106, 20)
        Me.txtValorFlete.TabIndex = 436
        Me.txtValorFlete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 29)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(30, 13)
        Me.Label34.TabIndex = 434
        Me.Label34.Text = "Flete"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(69, 13)
        Me.Label45.TabIndex = 435
        Me.Label45.Text = "Flete Unitario"
        '
        'txtFlete
        '
        Me.txtFlete.Location = New System.Drawing.Point(100, 26)
        Me.txtFlete.MaxLength = 15
        Me.txtFlete.Name = "txtFlete"
        Me.txtFlete.Size = New System.Drawing.Size(106, 20)
        Me.txtFlete.TabIndex = 433
        Me.txtFlete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.LblImp3)
        Me.Panel6.Controls.Add(Me.TxtSubTot)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.Label49)
        Me.Panel6.Controls.Add(Me.TxtNotas)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.TxtSubTotalImp)
        Me.Panel6.Location = New System.Drawing.Point(1, 229)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(355, 52)
        Me.Panel6.TabIndex = 630
        '
        'LblImp3
        '
        Me.LblImp3.AutoSize = True
        Me.LblImp3.Location = New System.Drawing.Point(324, 6)
        Me.LblImp3.Name = "LblImp3"
        Me.LblImp3.Size = New System.Drawing.Size(27, 13)
        Me.LblImp3.TabIndex = 3101
        Me.LblImp3.Text = " IVA"
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Location = New System.Drawing.Point(100, 3)
        Me.TxtSubTot.MaxLength = 15
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.ReadOnly = True
        Me.TxtSubTot.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubTot.TabIndex = 247
        Me.TxtSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 29)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 232
        Me.Label8.Text = "Notas"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(296, 6)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(31, 13)
        Me.Label49.TabIndex = 3100
        Me.Label49.Text = "Total"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(100, 26)
        Me.TxtNotas.MaxLength = 60
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(238, 20)
        Me.TxtNotas.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 233
        Me.Label14.Text = "SubTotal"
        '
        'TxtSubTotalImp
        '
        Me.TxtSubTotalImp.Location = New System.Drawing.Point(212, 3)
        Me.TxtSubTotalImp.MaxLength = 15
        Me.TxtSubTotalImp.Name = "TxtSubTotalImp"
        Me.TxtSubTotalImp.ReadOnly = True
        Me.TxtSubTotalImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtSubTotalImp.TabIndex = 3097
        Me.TxtSubTotalImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnDTPHasta
        '
        Me.pnDTPHasta.Controls.Add(Me.Label9)
        Me.pnDTPHasta.Controls.Add(Me.DTPHasta)
        Me.pnDTPHasta.Location = New System.Drawing.Point(1, 283)
        Me.pnDTPHasta.Margin = New System.Windows.Forms.Padding(1)
        Me.pnDTPHasta.Name = "pnDTPHasta"
        Me.pnDTPHasta.Size = New System.Drawing.Size(356, 24)
        Me.pnDTPHasta.TabIndex = 627
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 252
        Me.Label9.Text = "Hasta"
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(100, 4)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(106, 20)
        Me.DTPHasta.TabIndex = 7
        '
        'pnDTPDesde
        '
        Me.pnDTPDesde.Controls.Add(Me.Label6)
        Me.pnDTPDesde.Controls.Add(Me.DTPDesde)
        Me.pnDTPDesde.Location = New System.Drawing.Point(1, 309)
        Me.pnDTPDesde.Margin = New System.Windows.Forms.Padding(1)
        Me.pnDTPDesde.Name = "pnDTPDesde"
        Me.pnDTPDesde.Size = New System.Drawing.Size(355, 25)
        Me.pnDTPDesde.TabIndex = 626
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 251
        Me.Label6.Text = "Desde"
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(99, 2)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(106, 20)
        Me.DTPDesde.TabIndex = 6
        '
        'pnDTPVencimiento
        '
        Me.pnDTPVencimiento.Controls.Add(Me.Label21)
        Me.pnDTPVencimiento.Controls.Add(Me.DTPFFVcto)
        Me.pnDTPVencimiento.Location = New System.Drawing.Point(1, 336)
        Me.pnDTPVencimiento.Margin = New System.Windows.Forms.Padding(1)
        Me.pnDTPVencimiento.Name = "pnDTPVencimiento"
        Me.pnDTPVencimiento.Size = New System.Drawing.Size(356, 24)
        Me.pnDTPVencimiento.TabIndex = 628
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 13)
        Me.Label21.TabIndex = 257
        Me.Label21.Text = "Fecha Vcto"
        '
        'DTPFFVcto
        '
        Me.DTPFFVcto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFFVcto.Location = New System.Drawing.Point(99, 2)
        Me.DTPFFVcto.Name = "DTPFFVcto"
        Me.DTPFFVcto.Size = New System.Drawing.Size(106, 20)
        Me.DTPFFVcto.TabIndex = 8
        '
        'PnHabitacion
        '
        Me.PnHabitacion.Controls.Add(Me.ComboBoxHabitacion)
        Me.PnHabitacion.Controls.Add(Me.Label20)
        Me.PnHabitacion.Location = New System.Drawing.Point(1, 362)
        Me.PnHabitacion.Margin = New System.Windows.Forms.Padding(1)
        Me.PnHabitacion.Name = "PnHabitacion"
        Me.PnHabitacion.Size = New System.Drawing.Size(355, 24)
        Me.PnHabitacion.TabIndex = 625
        '
        'ComboBoxHabitacion
        '
        Me.ComboBoxHabitacion.FormattingEnabled = True
        Me.ComboBoxHabitacion.Location = New System.Drawing.Point(100, 0)
        Me.ComboBoxHabitacion.Name = "ComboBoxHabitacion"
        Me.ComboBoxHabitacion.Size = New System.Drawing.Size(238, 21)
        Me.ComboBoxHabitacion.TabIndex = 9
        Me.ComboBoxHabitacion.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 254
        Me.Label20.Text = "Habitación"
        Me.Label20.Visible = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.ButtonGrabar)
        Me.Panel7.Location = New System.Drawing.Point(1, 388)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(354, 43)
        Me.Panel7.TabIndex = 631
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(255, 8)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 10
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonAyudaUniEmbalaje
        '
        Me.ButtonAyudaUniEmbalaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUniEmbalaje.Location = New System.Drawing.Point(462, 558)
        Me.ButtonAyudaUniEmbalaje.Name = "ButtonAyudaUniEmbalaje"
        Me.ButtonAyudaUniEmbalaje.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUniEmbalaje.TabIndex = 435
        Me.ButtonAyudaUniEmbalaje.Text = "?"
        Me.ButtonAyudaUniEmbalaje.UseVisualStyleBackColor = True
        Me.ButtonAyudaUniEmbalaje.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(1, 38)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1354, 39)
        Me.PictureBox3.TabIndex = 454
        Me.PictureBox3.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(269, 564)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(175, 13)
        Me.Label17.TabIndex = 441
        Me.Label17.Text = "Ayuda desde Solicitud de Recursos"
        Me.Label17.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(16, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(214, 23)
        Me.Label12.TabIndex = 453
        Me.Label12.Text = "Notas de Venta Edición"
        '
        'ButtonAyudaRecurso2
        '
        Me.ButtonAyudaRecurso2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso2.Location = New System.Drawing.Point(246, 561)
        Me.ButtonAyudaRecurso2.Name = "ButtonAyudaRecurso2"
        Me.ButtonAyudaRecurso2.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso2.TabIndex = 433
        Me.ButtonAyudaRecurso2.Text = "?"
        Me.ButtonAyudaRecurso2.UseVisualStyleBackColor = True
        Me.ButtonAyudaRecurso2.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(1, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1354, 45)
        Me.PictureBox2.TabIndex = 452
        Me.PictureBox2.TabStop = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(547, 44)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 461
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdRecurso, Me.IdRec, Me.Nombre, Me.Unidad, Me.TarifaNetaR, Me.NombreClase, Me.Clase, Me.ConStock, Me.TipoCosto, Me.Vigente})
        Me.DGVBuscar.Location = New System.Drawing.Point(202, 13)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(640, 421)
        Me.DGVBuscar.TabIndex = 459
        '
        'IdRecurso
        '
        Me.IdRecurso.DataPropertyName = "IdRecurso"
        Me.IdRecurso.HeaderText = "IdRecurso"
        Me.IdRecurso.Name = "IdRecurso"
        Me.IdRecurso.ReadOnly = True
        Me.IdRecurso.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IdRec.DefaultCellStyle = DataGridViewCellStyle1
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.MinimumWidth = 65
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Nombre.DefaultCellStyle = DataGridViewCellStyle2
        Me.Nombre.FillWeight = 300.0!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 300
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.FillWeight = 75.0!
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.MinimumWidth = 75
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        '
        'TarifaNetaR
        '
        Me.TarifaNetaR.DataPropertyName = "TarifaNeta"
        Me.TarifaNetaR.HeaderText = "TarifaNetaR"
        Me.TarifaNetaR.MinimumWidth = 85
        Me.TarifaNetaR.Name = "TarifaNetaR"
        Me.TarifaNetaR.ReadOnly = True
        '
        'NombreClase
        '
        Me.NombreClase.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreClase.DataPropertyName = "NombreClase"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NombreClase.DefaultCellStyle = DataGridViewCellStyle3
        Me.NombreClase.FillWeight = 300.0!
        Me.NombreClase.HeaderText = "Nombre Clase"
        Me.NombreClase.MinimumWidth = 250
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        '
        'Clase
        '
        Me.Clase.DataPropertyName = "Clase"
        Me.Clase.HeaderText = "Clase"
        Me.Clase.MinimumWidth = 70
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        '
        'ConStock
        '
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.HeaderText = "C/Stock"
        Me.ConStock.MinimumWidth = 40
        Me.ConStock.Name = "ConStock"
        Me.ConStock.ReadOnly = True
        '
        'TipoCosto
        '
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo "
        Me.TipoCosto.MinimumWidth = 50
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        '
        'Vigente
        '
        Me.Vigente.DataPropertyName = "Vigente"
        Me.Vigente.FillWeight = 70.0!
        Me.Vigente.HeaderText = "Vigente"
        Me.Vigente.MinimumWidth = 35
        Me.Vigente.Name = "Vigente"
        Me.Vigente.ReadOnly = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(110, 44)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 464
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(16, 44)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 463
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(210, 44)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 462
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(17, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 13)
        Me.Label22.TabIndex = 474
        Me.Label22.Text = "Nombre"
        '
        'TxtNombre2
        '
        Me.TxtNombre2.Location = New System.Drawing.Point(85, 17)
        Me.TxtNombre2.Name = "TxtNombre2"
        Me.TxtNombre2.Size = New System.Drawing.Size(101, 20)
        Me.TxtNombre2.TabIndex = 465
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(17, 45)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.TabIndex = 475
        Me.Label23.Text = "Codigo"
        '
        'ButtonAyudaClase
        '
        Me.ButtonAyudaClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(168, 68)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 467
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'TxtIdRec2
        '
        Me.TxtIdRec2.Location = New System.Drawing.Point(85, 42)
        Me.TxtIdRec2.Name = "TxtIdRec2"
        Me.TxtIdRec2.Size = New System.Drawing.Size(101, 20)
        Me.TxtIdRec2.TabIndex = 469
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(85, 68)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(77, 20)
        Me.TxtClase.TabIndex = 466
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(17, 99)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 13)
        Me.Label24.TabIndex = 476
        Me.Label24.Text = "Clase Nomb."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(17, 71)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(58, 13)
        Me.Label25.TabIndex = 480
        Me.Label25.Text = "Clase Cod."
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(85, 96)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(101, 20)
        Me.TxtNombreClase.TabIndex = 468
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(85, 238)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(68, 23)
        Me.ButtonBuscar.TabIndex = 473
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(17, 153)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 13)
        Me.Label26.TabIndex = 477
        Me.Label26.Text = "Con Stock"
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(85, 177)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(37, 21)
        Me.ComboVigente.TabIndex = 472
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(17, 127)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(58, 13)
        Me.Label30.TabIndex = 478
        Me.Label30.Text = "Tipo Costo"
        '
        'ComboTipoCosto
        '
        Me.ComboTipoCosto.FormattingEnabled = True
        Me.ComboTipoCosto.Location = New System.Drawing.Point(85, 123)
        Me.ComboTipoCosto.Name = "ComboTipoCosto"
        Me.ComboTipoCosto.Size = New System.Drawing.Size(101, 21)
        Me.ComboTipoCosto.TabIndex = 470
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(17, 181)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 13)
        Me.Label31.TabIndex = 479
        Me.Label31.Text = "Vigente"
        '
        'ComboConStock
        '
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(85, 149)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(37, 21)
        Me.ComboConStock.TabIndex = 471
        '
        'PanelRecursos1
        '
        Me.PanelRecursos1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos1.Controls.Add(Me.ComboTipoUsoRec)
        Me.PanelRecursos1.Controls.Add(Me.Label44)
        Me.PanelRecursos1.Controls.Add(Me.TxtNombre2)
        Me.PanelRecursos1.Controls.Add(Me.ComboConStock)
        Me.PanelRecursos1.Controls.Add(Me.Label31)
        Me.PanelRecursos1.Controls.Add(Me.Label22)
        Me.PanelRecursos1.Controls.Add(Me.ComboTipoCosto)
        Me.PanelRecursos1.Controls.Add(Me.Label30)
        Me.PanelRecursos1.Controls.Add(Me.ComboVigente)
        Me.PanelRecursos1.Controls.Add(Me.Label26)
        Me.PanelRecursos1.Controls.Add(Me.ButtonBuscar)
        Me.PanelRecursos1.Controls.Add(Me.TxtNombreClase)
        Me.PanelRecursos1.Controls.Add(Me.Label25)
        Me.PanelRecursos1.Controls.Add(Me.Label24)
        Me.PanelRecursos1.Controls.Add(Me.Label23)
        Me.PanelRecursos1.Controls.Add(Me.DGVBuscar)
        Me.PanelRecursos1.Controls.Add(Me.TxtClase)
        Me.PanelRecursos1.Controls.Add(Me.TxtIdRec2)
        Me.PanelRecursos1.Controls.Add(Me.ButtonAyudaClase)
        Me.PanelRecursos1.Controls.Add(Me.PictureBox4)
        Me.PanelRecursos1.Location = New System.Drawing.Point(18, 82)
        Me.PanelRecursos1.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelRecursos1.Name = "PanelRecursos1"
        Me.PanelRecursos1.Size = New System.Drawing.Size(844, 459)
        Me.PanelRecursos1.TabIndex = 481
        '
        'ComboTipoUsoRec
        '
        Me.ComboTipoUsoRec.FormattingEnabled = True
        Me.ComboTipoUsoRec.Location = New System.Drawing.Point(85, 204)
        Me.ComboTipoUsoRec.Name = "ComboTipoUsoRec"
        Me.ComboTipoUsoRec.Size = New System.Drawing.Size(101, 21)
        Me.ComboTipoUsoRec.TabIndex = 498
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(17, 207)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(50, 13)
        Me.Label44.TabIndex = 499
        Me.Label44.Text = "Tipo Uso"
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(12, 13)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(182, 263)
        Me.PictureBox4.TabIndex = 461
        Me.PictureBox4.TabStop = False
        '
        'PanelRecursosS
        '
        Me.PanelRecursosS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursosS.Controls.Add(Me.ComboTipoUso)
        Me.PanelRecursosS.Controls.Add(Me.Label43)
        Me.PanelRecursosS.Controls.Add(Me.Label42)
        Me.PanelRecursosS.Controls.Add(Me.Label40)
        Me.PanelRecursosS.Controls.Add(Me.Label41)
        Me.PanelRecursosS.Controls.Add(Me.Label39)
        Me.PanelRecursosS.Controls.Add(Me.Label37)
        Me.PanelRecursosS.Controls.Add(Me.Label38)
        Me.PanelRecursosS.Controls.Add(Me.TxtIdRecA)
        Me.PanelRecursosS.Controls.Add(Me.TxtNombreA)
        Me.PanelRecursosS.Controls.Add(Me.TxtSaldoA)
        Me.PanelRecursosS.Controls.Add(Me.ComboVerRecursos)
        Me.PanelRecursosS.Controls.Add(Me.DGVBuscarS)
        Me.PanelRecursosS.Controls.Add(Me.PictureBox6)
        Me.PanelRecursosS.Controls.Add(Me.ButtonAyudaRec)
        Me.PanelRecursosS.Controls.Add(Me.TxtClaseS)
        Me.PanelRecursosS.Controls.Add(Me.Label32)
        Me.PanelRecursosS.Controls.Add(Me.ButtonBuscarS)
        Me.PanelRecursosS.Controls.Add(Me.TxtNombreClaseS)
        Me.PanelRecursosS.Controls.Add(Me.Label33)
        Me.PanelRecursosS.Controls.Add(Me.TxtObraS)
        Me.PanelRecursosS.Controls.Add(Me.LabelObra)
        Me.PanelRecursosS.Controls.Add(Me.TxtIdRecS)
        Me.PanelRecursosS.Controls.Add(Me.Label35)
        Me.PanelRecursosS.Controls.Add(Me.TxtNombreS)
        Me.PanelRecursosS.Controls.Add(Me.Label36)
        Me.PanelRecursosS.Controls.Add(Me.PictureBox5)
        Me.PanelRecursosS.Location = New System.Drawing.Point(11, 86)
        Me.PanelRecursosS.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelRecursosS.Name = "PanelRecursosS"
        Me.PanelRecursosS.Size = New System.Drawing.Size(834, 456)
        Me.PanelRecursosS.TabIndex = 481
        '
        'ComboTipoUso
        '
        Me.ComboTipoUso.FormattingEnabled = True
        Me.ComboTipoUso.Location = New System.Drawing.Point(79, 176)
        Me.ComboTipoUso.Name = "ComboTipoUso"
        Me.ComboTipoUso.Size = New System.Drawing.Size(79, 21)
        Me.ComboTipoUso.TabIndex = 496
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(11, 181)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(50, 13)
        Me.Label43.TabIndex = 497
        Me.Label43.Text = "Tipo Uso"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 5.5!)
        Me.Label42.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label42.Location = New System.Drawing.Point(532, 429)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(121, 10)
        Me.Label42.TabIndex = 494
        Me.Label42.Text = "errores en elegir los códigos."
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 5.5!)
        Me.Label40.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label40.Location = New System.Drawing.Point(199, 429)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(244, 10)
        Me.Label40.TabIndex = 493
        Me.Label40.Text = "son sólo los que han sido ingresados a bodega para evitar "
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Verdana", 5.5!)
        Me.Label41.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label41.Location = New System.Drawing.Point(202, 414)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(249, 10)
        Me.Label41.TabIndex = 495
        Me.Label41.Text = "y clic en botón buscar Los Recursos actualmente en pantalla"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 5.5!)
        Me.Label39.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label39.Location = New System.Drawing.Point(199, 396)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(229, 10)
        Me.Label39.TabIndex = 494
        Me.Label39.Text = "Pare ver todos los Recursos, cambie a la opción Matriz "
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(202, 9)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(47, 13)
        Me.Label37.TabIndex = 492
        Me.Label37.Text = "Recurso"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(712, 9)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 13)
        Me.Label38.TabIndex = 491
        Me.Label38.Text = "SALDO"
        '
        'TxtIdRecA
        '
        Me.TxtIdRecA.Location = New System.Drawing.Point(255, 7)
        Me.TxtIdRecA.Name = "TxtIdRecA"
        Me.TxtIdRecA.ReadOnly = True
        Me.TxtIdRecA.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecA.TabIndex = 490
        '
        'TxtNombreA
        '
        Me.TxtNombreA.Location = New System.Drawing.Point(327, 7)
        Me.TxtNombreA.Name = "TxtNombreA"
        Me.TxtNombreA.ReadOnly = True
        Me.TxtNombreA.Size = New System.Drawing.Size(379, 20)
        Me.TxtNombreA.TabIndex = 489
        '
        'TxtSaldoA
        '
        Me.TxtSaldoA.Location = New System.Drawing.Point(761, 7)
        Me.TxtSaldoA.Name = "TxtSaldoA"
        Me.TxtSaldoA.ReadOnly = True
        Me.TxtSaldoA.Size = New System.Drawing.Size(55, 20)
        Me.TxtSaldoA.TabIndex = 488
        Me.TxtSaldoA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboVerRecursos
        '
        Me.ComboVerRecursos.FormattingEnabled = True
        Me.ComboVerRecursos.Location = New System.Drawing.Point(591, 400)
        Me.ComboVerRecursos.Name = "ComboVerRecursos"
        Me.ComboVerRecursos.Size = New System.Drawing.Size(183, 21)
        Me.ComboVerRecursos.TabIndex = 486
        '
        'DGVBuscarS
        '
        Me.DGVBuscarS.AllowUserToAddRows = False
        Me.DGVBuscarS.AllowUserToDeleteRows = False
        Me.DGVBuscarS.AllowUserToOrderColumns = True
        Me.DGVBuscarS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscarS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdrecS, Me.NombreS, Me.UnidadS, Me.TarifaNetaS, Me.ClaseS, Me.NombreClaseS})
        Me.DGVBuscarS.Location = New System.Drawing.Point(194, 32)
        Me.DGVBuscarS.Name = "DGVBuscarS"
        Me.DGVBuscarS.ReadOnly = True
        Me.DGVBuscarS.RowHeadersWidth = 11
        Me.DGVBuscarS.RowTemplate.Height = 15
        Me.DGVBuscarS.Size = New System.Drawing.Size(633, 352)
        Me.DGVBuscarS.TabIndex = 485
        '
        'IdrecS
        '
        Me.IdrecS.DataPropertyName = "IdRec"
        Me.IdrecS.HeaderText = "Codigo"
        Me.IdrecS.Name = "IdrecS"
        Me.IdrecS.ReadOnly = True
        Me.IdrecS.Width = 70
        '
        'NombreS
        '
        Me.NombreS.DataPropertyName = "Nombre"
        Me.NombreS.HeaderText = "Nombre"
        Me.NombreS.Name = "NombreS"
        Me.NombreS.ReadOnly = True
        Me.NombreS.Width = 350
        '
        'UnidadS
        '
        Me.UnidadS.DataPropertyName = "Unidad"
        Me.UnidadS.HeaderText = "Unidad"
        Me.UnidadS.Name = "UnidadS"
        Me.UnidadS.ReadOnly = True
        Me.UnidadS.Width = 80
        '
        'TarifaNetaS
        '
        Me.TarifaNetaS.DataPropertyName = "TarifaNeta"
        Me.TarifaNetaS.HeaderText = "TarifaNeta"
        Me.TarifaNetaS.MinimumWidth = 80
        Me.TarifaNetaS.Name = "TarifaNetaS"
        Me.TarifaNetaS.ReadOnly = True
        Me.TarifaNetaS.Width = 80
        '
        'ClaseS
        '
        Me.ClaseS.DataPropertyName = "Clase"
        Me.ClaseS.HeaderText = "Clase"
        Me.ClaseS.Name = "ClaseS"
        Me.ClaseS.ReadOnly = True
        Me.ClaseS.Visible = False
        '
        'NombreClaseS
        '
        Me.NombreClaseS.DataPropertyName = "NombreClase"
        Me.NombreClaseS.HeaderText = "Nombre Clase"
        Me.NombreClaseS.Name = "NombreClaseS"
        Me.NombreClaseS.ReadOnly = True
        Me.NombreClaseS.Width = 150
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox6.Location = New System.Drawing.Point(191, 390)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(636, 59)
        Me.PictureBox6.TabIndex = 487
        Me.PictureBox6.TabStop = False
        '
        'ButtonAyudaRec
        '
        Me.ButtonAyudaRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRec.Location = New System.Drawing.Point(162, 71)
        Me.ButtonAyudaRec.Name = "ButtonAyudaRec"
        Me.ButtonAyudaRec.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRec.TabIndex = 326
        Me.ButtonAyudaRec.Text = "?"
        Me.ButtonAyudaRec.UseVisualStyleBackColor = True
        '
        'TxtClaseS
        '
        Me.TxtClaseS.Location = New System.Drawing.Point(79, 72)
        Me.TxtClaseS.Name = "TxtClaseS"
        Me.TxtClaseS.Size = New System.Drawing.Size(79, 20)
        Me.TxtClaseS.TabIndex = 327
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 75)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(58, 13)
        Me.Label32.TabIndex = 337
        Me.Label32.Text = "Clase Cod."
        '
        'ButtonBuscarS
        '
        Me.ButtonBuscarS.Location = New System.Drawing.Point(46, 215)
        Me.ButtonBuscarS.Name = "ButtonBuscarS"
        Me.ButtonBuscarS.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscarS.TabIndex = 330
        Me.ButtonBuscarS.Text = "Buscar"
        Me.ButtonBuscarS.UseVisualStyleBackColor = True
        '
        'TxtNombreClaseS
        '
        Me.TxtNombreClaseS.Location = New System.Drawing.Point(79, 98)
        Me.TxtNombreClaseS.Name = "TxtNombreClaseS"
        Me.TxtNombreClaseS.Size = New System.Drawing.Size(95, 20)
        Me.TxtNombreClaseS.TabIndex = 328
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(11, 101)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(67, 13)
        Me.Label33.TabIndex = 336
        Me.Label33.Text = "Clase Nomb."
        '
        'TxtObraS
        '
        Me.TxtObraS.Location = New System.Drawing.Point(79, 150)
        Me.TxtObraS.Name = "TxtObraS"
        Me.TxtObraS.ReadOnly = True
        Me.TxtObraS.Size = New System.Drawing.Size(95, 20)
        Me.TxtObraS.TabIndex = 331
        Me.TxtObraS.TabStop = False
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(11, 153)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 335
        Me.LabelObra.Text = "Obra"
        '
        'TxtIdRecS
        '
        Me.TxtIdRecS.Location = New System.Drawing.Point(79, 124)
        Me.TxtIdRecS.Name = "TxtIdRecS"
        Me.TxtIdRecS.Size = New System.Drawing.Size(95, 20)
        Me.TxtIdRecS.TabIndex = 329
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(11, 127)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 13)
        Me.Label35.TabIndex = 334
        Me.Label35.Text = "Codigo"
        '
        'TxtNombreS
        '
        Me.TxtNombreS.Location = New System.Drawing.Point(79, 46)
        Me.TxtNombreS.Name = "TxtNombreS"
        Me.TxtNombreS.Size = New System.Drawing.Size(79, 20)
        Me.TxtNombreS.TabIndex = 325
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(11, 49)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 13)
        Me.Label36.TabIndex = 333
        Me.Label36.Text = "Nombre"
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox5.Location = New System.Drawing.Point(4, 33)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(180, 224)
        Me.PictureBox5.TabIndex = 332
        Me.PictureBox5.TabStop = False
        '
        'ButtonSeleccionarS
        '
        Me.ButtonSeleccionarS.Location = New System.Drawing.Point(547, 44)
        Me.ButtonSeleccionarS.Name = "ButtonSeleccionarS"
        Me.ButtonSeleccionarS.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionarS.TabIndex = 482
        Me.ButtonSeleccionarS.Text = "Seleccionar"
        Me.ButtonSeleccionarS.UseVisualStyleBackColor = True
        '
        'FormVNotaVentaRECR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1246, 593)
        Me.Controls.Add(Me.PanelRecursosS)
        Me.Controls.Add(Me.ButtonSeleccionarS)
        Me.Controls.Add(Me.PanelRecursos1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.TxtIdSDetalle)
        Me.Controls.Add(Me.TxtIdSCotDetalle)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonAyudaRecurso3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonAyudaUniEmbalaje)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ButtonAyudaRecurso2)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormVNotaVentaRECR"
        Me.Text = "Notas de Venta Edición"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PnCantPartir.ResumeLayout(False)
        Me.pnValorFlete.ResumeLayout(False)
        Me.pnValorFlete.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnDTPHasta.ResumeLayout(False)
        Me.pnDTPHasta.PerformLayout()
        Me.pnDTPDesde.ResumeLayout(False)
        Me.pnDTPDesde.PerformLayout()
        Me.pnDTPVencimiento.ResumeLayout(False)
        Me.pnDTPVencimiento.PerformLayout()
        Me.PnHabitacion.ResumeLayout(False)
        Me.PnHabitacion.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRecursos1.ResumeLayout(False)
        Me.PanelRecursos1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRecursosS.ResumeLayout(False)
        Me.PanelRecursosS.PerformLayout()
        CType(Me.DGVBuscarS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
