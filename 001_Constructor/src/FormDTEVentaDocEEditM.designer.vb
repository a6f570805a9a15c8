Partial Class FormDTEVentaDocEEditM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDTEVentaDocEEditM))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TxtTotalCosto = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtCuentaContable = New System.Windows.Forms.TextBox
        Me.TxtCResultado = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboImpuesto = New System.Windows.Forms.ComboBox
        Me.TxtSubTot = New System.Windows.Forms.TextBox
        Me.TxtDescDet = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PanelDTE = New System.Windows.Forms.Panel
        Me.PanelBienServicio = New System.Windows.Forms.Panel
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label33 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.ComboBienServ = New System.Windows.Forms.ComboBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.ComboTipo = New System.Windows.Forms.ComboBox
        Me.ComboAnticipoPe = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.ComboOpeGr = New System.Windows.Forms.ComboBox
        Me.txtMotivoOpGrat = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.panelpesos = New System.Windows.Forms.Panel
        Me.LblImp3 = New System.Windows.Forms.Label
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtSubTotalImp = New System.Windows.Forms.TextBox
        Me.txtValEspec2 = New System.Windows.Forms.TextBox
        Me.panelEspec2 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmbEspecifico2 = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtTasaEspec2 = New System.Windows.Forms.TextBox
        Me.chkEspecifico = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.ComboTipoPrecio = New System.Windows.Forms.ComboBox
        Me.PanelImpEsp = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tasaImp = New System.Windows.Forms.TextBox
        Me.CheckBoxImpEsp = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtvalImp = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboLineaExenta = New System.Windows.Forms.ComboBox
        Me.txtmtotal = New System.Windows.Forms.TextBox
        Me.txtdescvalor = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtCambio = New System.Windows.Forms.TextBox
        Me.lbl_preciopesos = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblImp2 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.TxtPrecioMonedaImp = New System.Windows.Forms.TextBox
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtPrecioMoneda = New System.Windows.Forms.TextBox
        Me.LabelMoneda = New System.Windows.Forms.Label
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdRecurso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TarifaNeta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vigente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonAyudaClase = New System.Windows.Forms.Button
        Me.TxtClase = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ComboVigente = New System.Windows.Forms.ComboBox
        Me.ComboTipoCosto = New System.Windows.Forms.ComboBox
        Me.ComboConStock = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtNombreClase = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtIdRec2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtNombre2 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.PanelRec = New System.Windows.Forms.Panel
        Me.ComboTipoUso = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDTE.SuspendLayout()
        Me.PanelBienServicio.SuspendLayout()
        Me.panelpesos.SuspendLayout()
        Me.panelEspec2.SuspendLayout()
        Me.PanelImpEsp.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRec.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(349, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 430
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtTotalCosto
        '
        Me.TxtTotalCosto.Location = New System.Drawing.Point(139, 14)
        Me.TxtTotalCosto.MaxLength = 15
        Me.TxtTotalCosto.Name = "TxtTotalCosto"
        Me.TxtTotalCosto.ReadOnly = True
        Me.TxtTotalCosto.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalCosto.TabIndex = 429
        Me.TxtTotalCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(44, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(61, 13)
        Me.Label26.TabIndex = 428
        Me.Label26.Text = "Total Costo"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(51, 14)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 13)
        Me.Label22.TabIndex = 427
        Me.Label22.Text = "Cuenta Contable"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(68, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 426
        Me.Label21.Text = "C.Resultado"
        '
        'TxtCuentaContable
        '
        Me.TxtCuentaContable.Location = New System.Drawing.Point(146, 11)
        Me.TxtCuentaContable.MaxLength = 10
        Me.TxtCuentaContable.Name = "TxtCuentaContable"
        Me.TxtCuentaContable.ReadOnly = True
        Me.TxtCuentaContable.Size = New System.Drawing.Size(106, 20)
        Me.TxtCuentaContable.TabIndex = 425
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(320, 133)
        Me.TxtCResultado.MaxLength = 10
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(89, 20)
        Me.TxtCResultado.TabIndex = 424
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(432, 49)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 1
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-102, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1354, 36)
        Me.PictureBox3.TabIndex = 422
        Me.PictureBox3.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(79, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(264, 23)
        Me.Label12.TabIndex = 421
        Me.Label12.Text = "Documento de Venta Edición"
        '
        'ComboImpuesto
        '
        Me.ComboImpuesto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboImpuesto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboImpuesto.FormattingEnabled = True
        Me.ComboImpuesto.Location = New System.Drawing.Point(91, 7)
        Me.ComboImpuesto.Name = "ComboImpuesto"
        Me.ComboImpuesto.Size = New System.Drawing.Size(210, 21)
        Me.ComboImpuesto.TabIndex = 0
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtSubTot.Location = New System.Drawing.Point(130, 57)
        Me.TxtSubTot.MaxLength = 15
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubTot.TabIndex = 10
        Me.TxtSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtDescDet.Location = New System.Drawing.Point(130, 32)
        Me.TxtDescDet.MaxLength = 15
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.Size = New System.Drawing.Size(37, 20)
        Me.TxtDescDet.TabIndex = 8
        Me.TxtDescDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "Descuento %"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 233
        Me.Label14.Text = "SubTotal"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1122, 45)
        Me.PictureBox2.TabIndex = 431
        Me.PictureBox2.TabStop = False
        '
        'PanelDTE
        '
        Me.PanelDTE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDTE.Controls.Add(Me.PanelBienServicio)
        Me.PanelDTE.Controls.Add(Me.panelpesos)
        Me.PanelDTE.Controls.Add(Me.Panel1)
        Me.PanelDTE.Location = New System.Drawing.Point(662, 87)
        Me.PanelDTE.Name = "PanelDTE"
        Me.PanelDTE.Size = New System.Drawing.Size(455, 734)
        Me.PanelDTE.TabIndex = 0
        '
        'PanelBienServicio
        '
        Me.PanelBienServicio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBienServicio.Controls.Add(Me.RadioButton2)
        Me.PanelBienServicio.Controls.Add(Me.RadioButton1)
        Me.PanelBienServicio.Controls.Add(Me.Label33)
        Me.PanelBienServicio.Controls.Add(Me.ComboBox2)
        Me.PanelBienServicio.Controls.Add(Me.Label32)
        Me.PanelBienServicio.Controls.Add(Me.TextBox1)
        Me.PanelBienServicio.Controls.Add(Me.Label31)
        Me.PanelBienServicio.Controls.Add(Me.Label30)
        Me.PanelBienServicio.Controls.Add(Me.ComboBienServ)
        Me.PanelBienServicio.Controls.Add(Me.Label77)
        Me.PanelBienServicio.Controls.Add(Me.Label78)
        Me.PanelBienServicio.Controls.Add(Me.ComboTipo)
        Me.PanelBienServicio.Controls.Add(Me.ComboAnticipoPe)
        Me.PanelBienServicio.Controls.Add(Me.Label47)
        Me.PanelBienServicio.Controls.Add(Me.Label46)
        Me.PanelBienServicio.Controls.Add(Me.ComboOpeGr)
        Me.PanelBienServicio.Controls.Add(Me.txtMotivoOpGrat)
        Me.PanelBienServicio.Controls.Add(Me.Label76)
        Me.PanelBienServicio.Location = New System.Drawing.Point(3, 245)
        Me.PanelBienServicio.Name = "PanelBienServicio"
        Me.PanelBienServicio.Size = New System.Drawing.Size(444, 180)
        Me.PanelBienServicio.TabIndex = 509
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(178, 13)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton2.TabIndex = 529
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "No"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(129, 13)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(34, 17)
        Me.RadioButton1.TabIndex = 528
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Si"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(242, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(48, 13)
        Me.Label33.TabIndex = 527
        Me.Label33.Text = "Tipo ISC"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(296, 14)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(127, 21)
        Me.ComboBox2.TabIndex = 526
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(197, 44)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(15, 13)
        Me.Label32.TabIndex = 525
        Me.Label32.Text = "%"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(129, 41)
        Me.TextBox1.MaxLength = 15
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(66, 20)
        Me.TextBox1.TabIndex = 523
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(8, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(78, 13)
        Me.Label31.TabIndex = 524
        Me.Label31.Text = "Porcentaje ISC"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(8, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 13)
        Me.Label30.TabIndex = 522
        Me.Label30.Text = "Con ISC"
        '
        'ComboBienServ
        '
        Me.ComboBienServ.FormattingEnabled = True
        Me.ComboBienServ.Location = New System.Drawing.Point(129, 67)
        Me.ComboBienServ.Name = "ComboBienServ"
        Me.ComboBienServ.Size = New System.Drawing.Size(99, 21)
        Me.ComboBienServ.TabIndex = 327
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(8, 70)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(71, 13)
        Me.Label77.TabIndex = 328
        Me.Label77.Text = "Bien/Servicio"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(242, 75)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(28, 13)
        Me.Label78.TabIndex = 330
        Me.Label78.Text = "Tipo"
        '
        'ComboTipo
        '
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(296, 67)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(99, 21)
        Me.ComboTipo.TabIndex = 329
        '
        'ComboAnticipoPe
        '
        Me.ComboAnticipoPe.FormattingEnabled = True
        Me.ComboAnticipoPe.Location = New System.Drawing.Point(129, 92)
        Me.ComboAnticipoPe.Name = "ComboAnticipoPe"
        Me.ComboAnticipoPe.Size = New System.Drawing.Size(99, 21)
        Me.ComboAnticipoPe.TabIndex = 333
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(8, 94)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(57, 13)
        Me.Label47.TabIndex = 334
        Me.Label47.Text = "¿Anticipo?"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(8, 119)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(85, 13)
        Me.Label46.TabIndex = 332
        Me.Label46.Text = "¿Oper. Gratuita?"
        '
        'ComboOpeGr
        '
        Me.ComboOpeGr.FormattingEnabled = True
        Me.ComboOpeGr.Location = New System.Drawing.Point(129, 117)
        Me.ComboOpeGr.Name = "ComboOpeGr"
        Me.ComboOpeGr.Size = New System.Drawing.Size(99, 21)
        Me.ComboOpeGr.TabIndex = 331
        '
        'txtMotivoOpGrat
        '
        Me.txtMotivoOpGrat.Location = New System.Drawing.Point(129, 144)
        Me.txtMotivoOpGrat.MaxLength = 15
        Me.txtMotivoOpGrat.Name = "txtMotivoOpGrat"
        Me.txtMotivoOpGrat.Size = New System.Drawing.Size(268, 20)
        Me.txtMotivoOpGrat.TabIndex = 325
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(8, 147)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(99, 13)
        Me.Label76.TabIndex = 326
        Me.Label76.Text = "Motivo Op. Gratuita"
        '
        'panelpesos
        '
        Me.panelpesos.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelpesos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelpesos.Controls.Add(Me.LblImp3)
        Me.panelpesos.Controls.Add(Me.ButtonAyudaCResultado)
        Me.panelpesos.Controls.Add(Me.Label49)
        Me.panelpesos.Controls.Add(Me.Label34)
        Me.panelpesos.Controls.Add(Me.TxtCResultado)
        Me.panelpesos.Controls.Add(Me.Label29)
        Me.panelpesos.Controls.Add(Me.TxtSubTotalImp)
        Me.panelpesos.Controls.Add(Me.txtValEspec2)
        Me.panelpesos.Controls.Add(Me.panelEspec2)
        Me.panelpesos.Controls.Add(Me.chkEspecifico)
        Me.panelpesos.Controls.Add(Me.Label25)
        Me.panelpesos.Controls.Add(Me.ComboTipoPrecio)
        Me.panelpesos.Controls.Add(Me.Label13)
        Me.panelpesos.Controls.Add(Me.PanelImpEsp)
        Me.panelpesos.Controls.Add(Me.CheckBoxImpEsp)
        Me.panelpesos.Controls.Add(Me.Label14)
        Me.panelpesos.Controls.Add(Me.TxtDescDet)
        Me.panelpesos.Controls.Add(Me.TxtSubTot)
        Me.panelpesos.Controls.Add(Me.Label4)
        Me.panelpesos.Controls.Add(Me.txtvalImp)
        Me.panelpesos.Controls.Add(Me.Label9)
        Me.panelpesos.Controls.Add(Me.Label6)
        Me.panelpesos.Controls.Add(Me.ComboLineaExenta)
        Me.panelpesos.Controls.Add(Me.txtmtotal)
        Me.panelpesos.Controls.Add(Me.txtdescvalor)
        Me.panelpesos.Location = New System.Drawing.Point(2, 431)
        Me.panelpesos.Name = "panelpesos"
        Me.panelpesos.Size = New System.Drawing.Size(444, 290)
        Me.panelpesos.TabIndex = 506
        '
        'LblImp3
        '
        Me.LblImp3.AutoSize = True
        Me.LblImp3.Location = New System.Drawing.Point(271, 60)
        Me.LblImp3.Name = "LblImp3"
        Me.LblImp3.Size = New System.Drawing.Size(27, 13)
        Me.LblImp3.TabIndex = 634
        Me.LblImp3.Text = " IVA"
        '
        'ButtonAyudaCResultado
        '
        Me.ButtonAyudaCResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(415, 134)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaCResultado.TabIndex = 513
        Me.ButtonAyudaCResultado.Text = "?"
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(243, 60)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(31, 13)
        Me.Label49.TabIndex = 633
        Me.Label49.Text = "Total"
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(243, 136)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(65, 13)
        Me.Label34.TabIndex = 512
        Me.Label34.Text = "C.Resultado"
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(243, 85)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(73, 13)
        Me.Label29.TabIndex = 511
        Me.Label29.Text = "Valor Espec.2"
        '
        'TxtSubTotalImp
        '
        Me.TxtSubTotalImp.Location = New System.Drawing.Point(321, 57)
        Me.TxtSubTotalImp.MaxLength = 15
        Me.TxtSubTotalImp.Name = "TxtSubTotalImp"
        Me.TxtSubTotalImp.ReadOnly = True
        Me.TxtSubTotalImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtSubTotalImp.TabIndex = 630
        Me.TxtSubTotalImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValEspec2
        '
        Me.txtValEspec2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtValEspec2.Location = New System.Drawing.Point(320, 82)
        Me.txtValEspec2.MaxLength = 15
        Me.txtValEspec2.Name = "txtValEspec2"
        Me.txtValEspec2.Size = New System.Drawing.Size(106, 20)
        Me.txtValEspec2.TabIndex = 510
        Me.txtValEspec2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panelEspec2
        '
        Me.panelEspec2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panelEspec2.Controls.Add(Me.Label27)
        Me.panelEspec2.Controls.Add(Me.cmbEspecifico2)
        Me.panelEspec2.Controls.Add(Me.Label28)
        Me.panelEspec2.Controls.Add(Me.txtTasaEspec2)
        Me.panelEspec2.Location = New System.Drawing.Point(7, 238)
        Me.panelEspec2.Name = "panelEspec2"
        Me.panelEspec2.Size = New System.Drawing.Size(425, 37)
        Me.panelEspec2.TabIndex = 509
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(316, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(31, 13)
        Me.Label27.TabIndex = 301
        Me.Label27.Text = "Tasa"
        '
        'cmbEspecifico2
        '
        Me.cmbEspecifico2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbEspecifico2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEspecifico2.FormattingEnabled = True
        Me.cmbEspecifico2.Location = New System.Drawing.Point(91, 7)
        Me.cmbEspecifico2.Name = "cmbEspecifico2"
        Me.cmbEspecifico2.Size = New System.Drawing.Size(210, 21)
        Me.cmbEspecifico2.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(2, 10)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(83, 13)
        Me.Label28.TabIndex = 292
        Me.Label28.Text = "Otros Impuestos"
        '
        'txtTasaEspec2
        '
        Me.txtTasaEspec2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTasaEspec2.BackColor = System.Drawing.SystemColors.Info
        Me.txtTasaEspec2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTasaEspec2.Location = New System.Drawing.Point(353, 7)
        Me.txtTasaEspec2.Name = "txtTasaEspec2"
        Me.txtTasaEspec2.ReadOnly = True
        Me.txtTasaEspec2.Size = New System.Drawing.Size(49, 20)
        Me.txtTasaEspec2.TabIndex = 300
        Me.txtTasaEspec2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkEspecifico
        '
        Me.chkEspecifico.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkEspecifico.AutoSize = True
        Me.chkEspecifico.ForeColor = System.Drawing.Color.Black
        Me.chkEspecifico.Location = New System.Drawing.Point(23, 222)
        Me.chkEspecifico.Name = "chkEspecifico"
        Me.chkEspecifico.Size = New System.Drawing.Size(135, 17)
        Me.chkEspecifico.TabIndex = 508
        Me.chkEspecifico.Text = "Impuestos Especifico 2"
        Me.chkEspecifico.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(4, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 13)
        Me.Label25.TabIndex = 507
        Me.Label25.Text = "Tipo Precio"
        '
        'ComboTipoPrecio
        '
        Me.ComboTipoPrecio.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboTipoPrecio.FormattingEnabled = True
        Me.ComboTipoPrecio.Location = New System.Drawing.Point(130, 6)
        Me.ComboTipoPrecio.Name = "ComboTipoPrecio"
        Me.ComboTipoPrecio.Size = New System.Drawing.Size(106, 21)
        Me.ComboTipoPrecio.TabIndex = 506
        '
        'PanelImpEsp
        '
        Me.PanelImpEsp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PanelImpEsp.Controls.Add(Me.Label10)
        Me.PanelImpEsp.Controls.Add(Me.ComboImpuesto)
        Me.PanelImpEsp.Controls.Add(Me.Label2)
        Me.PanelImpEsp.Controls.Add(Me.tasaImp)
        Me.PanelImpEsp.Location = New System.Drawing.Point(7, 176)
        Me.PanelImpEsp.Name = "PanelImpEsp"
        Me.PanelImpEsp.Size = New System.Drawing.Size(425, 37)
        Me.PanelImpEsp.TabIndex = 505
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(316, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 301
        Me.Label10.Text = "Tasa"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 292
        Me.Label2.Text = "Otros Impuestos"
        '
        'tasaImp
        '
        Me.tasaImp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tasaImp.BackColor = System.Drawing.SystemColors.Info
        Me.tasaImp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tasaImp.Location = New System.Drawing.Point(353, 7)
        Me.tasaImp.Name = "tasaImp"
        Me.tasaImp.ReadOnly = True
        Me.tasaImp.Size = New System.Drawing.Size(49, 20)
        Me.tasaImp.TabIndex = 300
        Me.tasaImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBoxImpEsp
        '
        Me.CheckBoxImpEsp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxImpEsp.AutoSize = True
        Me.CheckBoxImpEsp.Location = New System.Drawing.Point(23, 160)
        Me.CheckBoxImpEsp.Name = "CheckBoxImpEsp"
        Me.CheckBoxImpEsp.Size = New System.Drawing.Size(173, 17)
        Me.CheckBoxImpEsp.TabIndex = 13
        Me.CheckBoxImpEsp.Text = "Otros Impuestos y Retenciones"
        Me.CheckBoxImpEsp.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 293
        Me.Label4.Text = "Valor Otros Imp."
        '
        'txtvalImp
        '
        Me.txtvalImp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtvalImp.Location = New System.Drawing.Point(130, 82)
        Me.txtvalImp.MaxLength = 15
        Me.txtvalImp.Name = "txtvalImp"
        Me.txtvalImp.Size = New System.Drawing.Size(106, 20)
        Me.txtvalImp.TabIndex = 11
        Me.txtvalImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 135)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 299
        Me.Label9.Text = "Exento"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 295
        Me.Label6.Text = "Total"
        '
        'ComboLineaExenta
        '
        Me.ComboLineaExenta.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboLineaExenta.FormattingEnabled = True
        Me.ComboLineaExenta.Location = New System.Drawing.Point(130, 132)
        Me.ComboLineaExenta.Name = "ComboLineaExenta"
        Me.ComboLineaExenta.Size = New System.Drawing.Size(46, 21)
        Me.ComboLineaExenta.TabIndex = 298
        '
        'txtmtotal
        '
        Me.txtmtotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtmtotal.Location = New System.Drawing.Point(130, 107)
        Me.txtmtotal.MaxLength = 15
        Me.txtmtotal.Name = "txtmtotal"
        Me.txtmtotal.Size = New System.Drawing.Size(106, 20)
        Me.txtmtotal.TabIndex = 12
        Me.txtmtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdescvalor
        '
        Me.txtdescvalor.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtdescvalor.Location = New System.Drawing.Point(173, 32)
        Me.txtdescvalor.MaxLength = 15
        Me.txtdescvalor.Name = "txtdescvalor"
        Me.txtdescvalor.Size = New System.Drawing.Size(91, 20)
        Me.txtdescvalor.TabIndex = 9
        Me.txtdescvalor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.TxtCambio)
        Me.Panel1.Controls.Add(Me.lbl_preciopesos)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.LblImp2)
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.TxtUnidad)
        Me.Panel1.Controls.Add(Me.TxtIdRec)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtPrecio)
        Me.Panel1.Controls.Add(Me.TxtPrecioMonedaImp)
        Me.Panel1.Controls.Add(Me.TxtNotas)
        Me.Panel1.Controls.Add(Me.TxtCantidad)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtPrecioMoneda)
        Me.Panel1.Controls.Add(Me.LabelMoneda)
        Me.Panel1.Location = New System.Drawing.Point(2, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(444, 236)
        Me.Panel1.TabIndex = 508
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(5, 183)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 13)
        Me.Label24.TabIndex = 520
        Me.Label24.Text = "Tasa Cambio"
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(131, 180)
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.ReadOnly = True
        Me.TxtCambio.Size = New System.Drawing.Size(106, 20)
        Me.TxtCambio.TabIndex = 511
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_preciopesos
        '
        Me.lbl_preciopesos.AutoSize = True
        Me.lbl_preciopesos.Location = New System.Drawing.Point(5, 208)
        Me.lbl_preciopesos.Name = "lbl_preciopesos"
        Me.lbl_preciopesos.Size = New System.Drawing.Size(52, 13)
        Me.lbl_preciopesos.TabIndex = 519
        Me.lbl_preciopesos.Text = "Precio ($)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 514
        Me.Label3.Text = "Nombre"
        '
        'LblImp2
        '
        Me.LblImp2.AutoSize = True
        Me.LblImp2.Location = New System.Drawing.Point(264, 158)
        Me.LblImp2.Name = "LblImp2"
        Me.LblImp2.Size = New System.Drawing.Size(27, 13)
        Me.LblImp2.TabIndex = 632
        Me.LblImp2.Text = " IVA"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(131, 34)
        Me.TxtNombre.MaxLength = 80
        Me.TxtNombre.Multiline = True
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(225, 25)
        Me.TxtNombre.TabIndex = 506
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 518
        Me.Label5.Text = "Unidad"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(243, 158)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(26, 13)
        Me.Label50.TabIndex = 631
        Me.Label50.Text = "Con"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(131, 105)
        Me.TxtUnidad.MaxLength = 4
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtUnidad.TabIndex = 508
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(131, 9)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec.TabIndex = 505
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 513
        Me.Label1.Text = "Código"
        '
        'TxtPrecio
        '
        Me.TxtPrecio.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPrecio.Location = New System.Drawing.Point(131, 205)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.ReadOnly = True
        Me.TxtPrecio.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio.TabIndex = 512
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecioMonedaImp
        '
        Me.TxtPrecioMonedaImp.Location = New System.Drawing.Point(297, 153)
        Me.TxtPrecioMonedaImp.MaxLength = 15
        Me.TxtPrecioMonedaImp.Name = "TxtPrecioMonedaImp"
        Me.TxtPrecioMonedaImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtPrecioMonedaImp.TabIndex = 629
        Me.TxtPrecioMonedaImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(131, 64)
        Me.TxtNotas.MaxLength = 1000
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(225, 36)
        Me.TxtNotas.TabIndex = 507
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(131, 130)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 509
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 516
        Me.Label8.Text = "Notas"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 515
        Me.Label7.Text = "Cantidad"
        '
        'TxtPrecioMoneda
        '
        Me.TxtPrecioMoneda.Location = New System.Drawing.Point(131, 155)
        Me.TxtPrecioMoneda.MaxLength = 15
        Me.TxtPrecioMoneda.Name = "TxtPrecioMoneda"
        Me.TxtPrecioMoneda.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecioMoneda.TabIndex = 510
        Me.TxtPrecioMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelMoneda
        '
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(5, 158)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(124, 13)
        Me.LabelMoneda.TabIndex = 517
        Me.LabelMoneda.Text = "Precio Unit Otra Moneda"
        '
        'TxtIdDetalle
        '
        Me.TxtIdDetalle.Location = New System.Drawing.Point(29, 9)
        Me.TxtIdDetalle.Name = "TxtIdDetalle"
        Me.TxtIdDetalle.Size = New System.Drawing.Size(17, 20)
        Me.TxtIdDetalle.TabIndex = 236
        Me.TxtIdDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdDetalle.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 720)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1122, 29)
        Me.PictureBox4.TabIndex = 433
        Me.PictureBox4.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdRecurso, Me.IdRec, Me.Nombre, Me.Unidad, Me.TarifaNeta, Me.NombreClase, Me.Clase, Me.ConStock, Me.TipoCosto, Me.Vigente})
        Me.DGVBuscar.Location = New System.Drawing.Point(5, 109)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(643, 621)
        Me.DGVBuscar.TabIndex = 434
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
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IdRec.DefaultCellStyle = DataGridViewCellStyle3
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.MinimumWidth = 65
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Nombre.DefaultCellStyle = DataGridViewCellStyle4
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
        'TarifaNeta
        '
        Me.TarifaNeta.DataPropertyName = "TarifaNeta"
        Me.TarifaNeta.HeaderText = "TarifaNeta"
        Me.TarifaNeta.Name = "TarifaNeta"
        Me.TarifaNeta.ReadOnly = True
        '
        'NombreClase
        '
        Me.NombreClase.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreClase.DataPropertyName = "NombreClase"
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NombreClase.DefaultCellStyle = DataGridViewCellStyle5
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
        'ButtonAyudaClase
        '
        Me.ButtonAyudaClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(178, 72)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 437
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(95, 72)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(77, 20)
        Me.TxtClase.TabIndex = 436
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(28, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 451
        Me.Label11.Text = "Clase Cod."
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(537, 75)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(68, 23)
        Me.ButtonBuscar.TabIndex = 443
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(537, 45)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(37, 21)
        Me.ComboVigente.TabIndex = 442
        '
        'ComboTipoCosto
        '
        Me.ComboTipoCosto.FormattingEnabled = True
        Me.ComboTipoCosto.Location = New System.Drawing.Point(331, 45)
        Me.ComboTipoCosto.Name = "ComboTipoCosto"
        Me.ComboTipoCosto.Size = New System.Drawing.Size(101, 21)
        Me.ComboTipoCosto.TabIndex = 440
        '
        'ComboConStock
        '
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(331, 71)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(37, 21)
        Me.ComboConStock.TabIndex = 441
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(470, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 450
        Me.Label15.Text = "Vigente"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(255, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 449
        Me.Label16.Text = "Tipo Costo"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(255, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 13)
        Me.Label17.TabIndex = 448
        Me.Label17.Text = "Con Stock"
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(331, 19)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(101, 20)
        Me.TxtNombreClase.TabIndex = 438
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(255, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 13)
        Me.Label18.TabIndex = 447
        Me.Label18.Text = "Clase Nomb."
        '
        'TxtIdRec2
        '
        Me.TxtIdRec2.Location = New System.Drawing.Point(95, 44)
        Me.TxtIdRec2.Name = "TxtIdRec2"
        Me.TxtIdRec2.Size = New System.Drawing.Size(101, 20)
        Me.TxtIdRec2.TabIndex = 439
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(28, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 446
        Me.Label19.Text = "Codigo"
        '
        'TxtNombre2
        '
        Me.TxtNombre2.Location = New System.Drawing.Point(95, 19)
        Me.TxtNombre2.Name = "TxtNombre2"
        Me.TxtNombre2.Size = New System.Drawing.Size(101, 20)
        Me.TxtNombre2.TabIndex = 435
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(28, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 445
        Me.Label20.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(5, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(643, 96)
        Me.PictureBox1.TabIndex = 444
        Me.PictureBox1.TabStop = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(334, 51)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 452
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(30, 51)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 454
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(232, 51)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 453
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(131, 51)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 455
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'PanelRec
        '
        Me.PanelRec.Controls.Add(Me.ComboTipoUso)
        Me.PanelRec.Controls.Add(Me.Label23)
        Me.PanelRec.Controls.Add(Me.Label20)
        Me.PanelRec.Controls.Add(Me.TxtNombre2)
        Me.PanelRec.Controls.Add(Me.Label19)
        Me.PanelRec.Controls.Add(Me.ButtonAyudaClase)
        Me.PanelRec.Controls.Add(Me.DGVBuscar)
        Me.PanelRec.Controls.Add(Me.TxtIdRec2)
        Me.PanelRec.Controls.Add(Me.TxtClase)
        Me.PanelRec.Controls.Add(Me.Label18)
        Me.PanelRec.Controls.Add(Me.Label11)
        Me.PanelRec.Controls.Add(Me.TxtNombreClase)
        Me.PanelRec.Controls.Add(Me.ButtonBuscar)
        Me.PanelRec.Controls.Add(Me.Panel2)
        Me.PanelRec.Controls.Add(Me.Label17)
        Me.PanelRec.Controls.Add(Me.ComboVigente)
        Me.PanelRec.Controls.Add(Me.Label16)
        Me.PanelRec.Controls.Add(Me.ComboTipoCosto)
        Me.PanelRec.Controls.Add(Me.Label15)
        Me.PanelRec.Controls.Add(Me.ComboConStock)
        Me.PanelRec.Controls.Add(Me.PictureBox1)
        Me.PanelRec.Location = New System.Drawing.Point(5, 80)
        Me.PanelRec.Name = "PanelRec"
        Me.PanelRec.Size = New System.Drawing.Size(651, 741)
        Me.PanelRec.TabIndex = 456
        '
        'ComboTipoUso
        '
        Me.ComboTipoUso.FormattingEnabled = True
        Me.ComboTipoUso.Location = New System.Drawing.Point(537, 19)
        Me.ComboTipoUso.Name = "ComboTipoUso"
        Me.ComboTipoUso.Size = New System.Drawing.Size(77, 21)
        Me.ComboTipoUso.TabIndex = 452
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(470, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 13)
        Me.Label23.TabIndex = 453
        Me.Label23.Text = "Tipo Uso"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.TxtCuentaContable)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.TxtTotalCosto)
        Me.Panel2.Location = New System.Drawing.Point(189, 423)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(287, 45)
        Me.Panel2.TabIndex = 457
        '
        'FormDTEVentaDocEEditM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1122, 749)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.TxtIdDetalle)
        Me.Controls.Add(Me.PanelDTE)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PanelRec)
        Me.Name = "FormDTEVentaDocEEditM"
        Me.Text = "Detalle Documento Venta"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDTE.ResumeLayout(False)
        Me.PanelBienServicio.ResumeLayout(False)
        Me.PanelBienServicio.PerformLayout()
        Me.panelpesos.ResumeLayout(False)
        Me.panelpesos.PerformLayout()
        Me.panelEspec2.ResumeLayout(False)
        Me.panelEspec2.PerformLayout()
        Me.PanelImpEsp.ResumeLayout(False)
        Me.PanelImpEsp.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRec.ResumeLayout(False)
        Me.PanelRec.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
