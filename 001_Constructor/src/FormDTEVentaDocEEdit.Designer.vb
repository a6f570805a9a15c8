Partial Class FormDTEVentaDocEEdit
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDTEVentaDocEEdit))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TxtTotalCosto = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtCuentaContable = New System.Windows.Forms.TextBox()
        Me.TxtCResultado = New System.Windows.Forms.TextBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboImpuesto = New System.Windows.Forms.ComboBox()
        Me.TxtSubTot = New System.Windows.Forms.TextBox()
        Me.TxtDescDet = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PanelDTE = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ChkRetencion = New System.Windows.Forms.CheckBox()
        Me.PanelRetencion = New System.Windows.Forms.Panel()
        Me.ComboObra1 = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtEstPagoRet = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtPorcRetencion = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtRetencionNoFacturada = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtRetencionFacturada = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtAvance = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.CBBTipoRetencion = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.lbl_preciopesos = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblImp1 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtPrecio = New System.Windows.Forms.TextBox()
        Me.TxtPrecioImp = New System.Windows.Forms.TextBox()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtPrecioMoneda = New System.Windows.Forms.TextBox()
        Me.LabelMoneda = New System.Windows.Forms.Label()
        Me.panelpesos = New System.Windows.Forms.Panel()
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PanelImpEsp = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tasaImp = New System.Windows.Forms.TextBox()
        Me.CheckBoxImpEsp = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtvalImp = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboLineaExenta = New System.Windows.Forms.ComboBox()
        Me.txtmtotal = New System.Windows.Forms.TextBox()
        Me.txtdescvalor = New System.Windows.Forms.TextBox()
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdRecurso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TarifaNeta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vigente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonAyudaClase = New System.Windows.Forms.Button()
        Me.TxtClase = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.ComboTipoCosto = New System.Windows.Forms.ComboBox()
        Me.ComboConStock = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtNombreClase = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtIdRec2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtNombre2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.PanelRec = New System.Windows.Forms.Panel()
        Me.ComboTipoUso = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDTE.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelRetencion.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panelpesos.SuspendLayout()
        Me.PanelImpEsp.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRec.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(332, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 430
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtTotalCosto
        '
        Me.TxtTotalCosto.Location = New System.Drawing.Point(271, 693)
        Me.TxtTotalCosto.MaxLength = 15
        Me.TxtTotalCosto.Name = "TxtTotalCosto"
        Me.TxtTotalCosto.ReadOnly = True
        Me.TxtTotalCosto.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalCosto.TabIndex = 429
        Me.TxtTotalCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalCosto.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(176, 696)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(61, 13)
        Me.Label26.TabIndex = 428
        Me.Label26.Text = "Total Costo"
        Me.Label26.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(183, 693)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 13)
        Me.Label22.TabIndex = 427
        Me.Label22.Text = "Cuenta Contable"
        Me.Label22.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(200, 696)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 426
        Me.Label21.Text = "C.Resultado"
        Me.Label21.Visible = False
        '
        'TxtCuentaContable
        '
        Me.TxtCuentaContable.Location = New System.Drawing.Point(278, 690)
        Me.TxtCuentaContable.MaxLength = 10
        Me.TxtCuentaContable.Name = "TxtCuentaContable"
        Me.TxtCuentaContable.ReadOnly = True
        Me.TxtCuentaContable.Size = New System.Drawing.Size(106, 20)
        Me.TxtCuentaContable.TabIndex = 425
        Me.TxtCuentaContable.Visible = False
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(282, 108)
        Me.TxtCResultado.MaxLength = 10
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(106, 20)
        Me.TxtCResultado.TabIndex = 424
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(415, 49)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 1
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-4, 45)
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
        Me.Label12.Location = New System.Drawing.Point(62, 9)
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
        Me.ComboImpuesto.Location = New System.Drawing.Point(92, 5)
        Me.ComboImpuesto.Name = "ComboImpuesto"
        Me.ComboImpuesto.Size = New System.Drawing.Size(210, 21)
        Me.ComboImpuesto.TabIndex = 0
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtSubTot.Location = New System.Drawing.Point(129, 29)
        Me.TxtSubTot.MaxLength = 15
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubTot.TabIndex = 10
        Me.TxtSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtDescDet.Location = New System.Drawing.Point(129, 4)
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
        Me.Label13.Location = New System.Drawing.Point(7, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "Descuento %"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 32)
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
        Me.PictureBox2.Size = New System.Drawing.Size(1210, 45)
        Me.PictureBox2.TabIndex = 431
        Me.PictureBox2.TabStop = False
        '
        'PanelDTE
        '
        Me.PanelDTE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDTE.Controls.Add(Me.FlowLayoutPanel2)
        Me.PanelDTE.Location = New System.Drawing.Point(760, 87)
        Me.PanelDTE.Name = "PanelDTE"
        Me.PanelDTE.Size = New System.Drawing.Size(433, 627)
        Me.PanelDTE.TabIndex = 0
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel2.Controls.Add(Me.PanelRetencion)
        Me.FlowLayoutPanel2.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel2.Controls.Add(Me.panelpesos)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(428, 622)
        Me.FlowLayoutPanel2.TabIndex = 457
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ChkRetencion)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(414, 31)
        Me.Panel2.TabIndex = 510
        '
        'ChkRetencion
        '
        Me.ChkRetencion.AutoSize = True
        Me.ChkRetencion.Checked = True
        Me.ChkRetencion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkRetencion.Location = New System.Drawing.Point(8, 6)
        Me.ChkRetencion.Name = "ChkRetencion"
        Me.ChkRetencion.Size = New System.Drawing.Size(97, 17)
        Me.ChkRetencion.TabIndex = 0
        Me.ChkRetencion.Text = "Con Retención"
        Me.ChkRetencion.UseVisualStyleBackColor = True
        '
        'PanelRetencion
        '
        Me.PanelRetencion.Controls.Add(Me.ComboObra1)
        Me.PanelRetencion.Controls.Add(Me.Label33)
        Me.PanelRetencion.Controls.Add(Me.TxtEstPagoRet)
        Me.PanelRetencion.Controls.Add(Me.Label27)
        Me.PanelRetencion.Controls.Add(Me.TxtPorcRetencion)
        Me.PanelRetencion.Controls.Add(Me.Label32)
        Me.PanelRetencion.Controls.Add(Me.TxtRetencionNoFacturada)
        Me.PanelRetencion.Controls.Add(Me.Label31)
        Me.PanelRetencion.Controls.Add(Me.TxtRetencionFacturada)
        Me.PanelRetencion.Controls.Add(Me.Label30)
        Me.PanelRetencion.Controls.Add(Me.TxtAvance)
        Me.PanelRetencion.Controls.Add(Me.Label28)
        Me.PanelRetencion.Controls.Add(Me.Label29)
        Me.PanelRetencion.Controls.Add(Me.CBBTipoRetencion)
        Me.PanelRetencion.Location = New System.Drawing.Point(3, 40)
        Me.PanelRetencion.Name = "PanelRetencion"
        Me.PanelRetencion.Size = New System.Drawing.Size(414, 132)
        Me.PanelRetencion.TabIndex = 509
        '
        'ComboObra1
        '
        Me.ComboObra1.FormattingEnabled = True
        Me.ComboObra1.Location = New System.Drawing.Point(131, 26)
        Me.ComboObra1.Name = "ComboObra1"
        Me.ComboObra1.Size = New System.Drawing.Size(100, 21)
        Me.ComboObra1.TabIndex = 25
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(237, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(68, 13)
        Me.Label33.TabIndex = 26
        Me.Label33.Text = "Nº Est. Pago"
        '
        'TxtEstPagoRet
        '
        Me.TxtEstPagoRet.Location = New System.Drawing.Point(311, 3)
        Me.TxtEstPagoRet.Name = "TxtEstPagoRet"
        Me.TxtEstPagoRet.Size = New System.Drawing.Size(94, 20)
        Me.TxtEstPagoRet.TabIndex = 24
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(7, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(67, 13)
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "% Retención"
        '
        'TxtPorcRetencion
        '
        Me.TxtPorcRetencion.Location = New System.Drawing.Point(131, 3)
        Me.TxtPorcRetencion.Name = "TxtPorcRetencion"
        Me.TxtPorcRetencion.Size = New System.Drawing.Size(100, 20)
        Me.TxtPorcRetencion.TabIndex = 23
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(7, 104)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(122, 13)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "Retención no Facturada"
        '
        'TxtRetencionNoFacturada
        '
        Me.TxtRetencionNoFacturada.Location = New System.Drawing.Point(131, 103)
        Me.TxtRetencionNoFacturada.Name = "TxtRetencionNoFacturada"
        Me.TxtRetencionNoFacturada.Size = New System.Drawing.Size(100, 20)
        Me.TxtRetencionNoFacturada.TabIndex = 29
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(7, 79)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(107, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "Retención Facturada"
        '
        'TxtRetencionFacturada
        '
        Me.TxtRetencionFacturada.Location = New System.Drawing.Point(131, 78)
        Me.TxtRetencionFacturada.Name = "TxtRetencionFacturada"
        Me.TxtRetencionFacturada.Size = New System.Drawing.Size(100, 20)
        Me.TxtRetencionFacturada.TabIndex = 28
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(7, 54)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(44, 13)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "Avance"
        '
        'TxtAvance
        '
        Me.TxtAvance.Location = New System.Drawing.Point(131, 53)
        Me.TxtAvance.Name = "TxtAvance"
        Me.TxtAvance.Size = New System.Drawing.Size(100, 20)
        Me.TxtAvance.TabIndex = 27
        Me.TxtAvance.Text = "0"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(237, 34)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 13)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = " Tipo Ret."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(7, 29)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "Obra/Centro costos"
        '
        'CBBTipoRetencion
        '
        Me.CBBTipoRetencion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBBTipoRetencion.FormattingEnabled = True
        Me.CBBTipoRetencion.Location = New System.Drawing.Point(311, 29)
        Me.CBBTipoRetencion.Name = "CBBTipoRetencion"
        Me.CBBTipoRetencion.Size = New System.Drawing.Size(94, 21)
        Me.CBBTipoRetencion.TabIndex = 26
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.TxtCambio)
        Me.Panel1.Controls.Add(Me.lbl_preciopesos)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.LblImp1)
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.TxtUnidad)
        Me.Panel1.Controls.Add(Me.TxtIdRec)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtPrecio)
        Me.Panel1.Controls.Add(Me.TxtPrecioImp)
        Me.Panel1.Controls.Add(Me.TxtNotas)
        Me.Panel1.Controls.Add(Me.TxtCantidad)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtPrecioMoneda)
        Me.Panel1.Controls.Add(Me.LabelMoneda)
        Me.Panel1.Location = New System.Drawing.Point(3, 178)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(416, 226)
        Me.Panel1.TabIndex = 508
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 182)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 13)
        Me.Label24.TabIndex = 520
        Me.Label24.Text = "Tasa Cambio"
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(131, 179)
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.ReadOnly = True
        Me.TxtCambio.Size = New System.Drawing.Size(106, 20)
        Me.TxtCambio.TabIndex = 511
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_preciopesos
        '
        Me.lbl_preciopesos.AutoSize = True
        Me.lbl_preciopesos.Location = New System.Drawing.Point(7, 204)
        Me.lbl_preciopesos.Name = "lbl_preciopesos"
        Me.lbl_preciopesos.Size = New System.Drawing.Size(52, 13)
        Me.lbl_preciopesos.TabIndex = 519
        Me.lbl_preciopesos.Text = "Precio ($)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 514
        Me.Label3.Text = "Nombre"
        '
        'LblImp1
        '
        Me.LblImp1.AutoSize = True
        Me.LblImp1.Location = New System.Drawing.Point(276, 185)
        Me.LblImp1.Name = "LblImp1"
        Me.LblImp1.Size = New System.Drawing.Size(27, 13)
        Me.LblImp1.TabIndex = 460
        Me.LblImp1.Text = " IVA"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(131, 26)
        Me.TxtNombre.MaxLength = 80
        Me.TxtNombre.Multiline = True
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(225, 38)
        Me.TxtNombre.TabIndex = 506
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 518
        Me.Label5.Text = "Unidad"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(255, 185)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(26, 13)
        Me.Label50.TabIndex = 459
        Me.Label50.Text = "Con"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(131, 110)
        Me.TxtUnidad.MaxLength = 4
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtUnidad.TabIndex = 508
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(131, 3)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec.TabIndex = 505
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 513
        Me.Label1.Text = "Código"
        '
        'TxtPrecio
        '
        Me.TxtPrecio.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPrecio.Location = New System.Drawing.Point(131, 201)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.ReadOnly = True
        Me.TxtPrecio.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio.TabIndex = 512
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecioImp
        '
        Me.TxtPrecioImp.Location = New System.Drawing.Point(240, 201)
        Me.TxtPrecioImp.MaxLength = 15
        Me.TxtPrecioImp.Name = "TxtPrecioImp"
        Me.TxtPrecioImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtPrecioImp.TabIndex = 457
        Me.TxtPrecioImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(131, 70)
        Me.TxtNotas.MaxLength = 1000
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(225, 36)
        Me.TxtNotas.TabIndex = 507
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(131, 133)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 509
        Me.TxtCantidad.Text = "0"
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 516
        Me.Label8.Text = "Notas"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 515
        Me.Label7.Text = "Cantidad"
        '
        'TxtPrecioMoneda
        '
        Me.TxtPrecioMoneda.Location = New System.Drawing.Point(131, 156)
        Me.TxtPrecioMoneda.MaxLength = 15
        Me.TxtPrecioMoneda.Name = "TxtPrecioMoneda"
        Me.TxtPrecioMoneda.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecioMoneda.TabIndex = 510
        Me.TxtPrecioMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelMoneda
        '
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(7, 159)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(124, 13)
        Me.LabelMoneda.TabIndex = 517
        Me.LabelMoneda.Text = "Precio Unit Otra Moneda"
        '
        'panelpesos
        '
        Me.panelpesos.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelpesos.Controls.Add(Me.ButtonAyudaCResultado)
        Me.panelpesos.Controls.Add(Me.Label25)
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
        Me.panelpesos.Controls.Add(Me.TxtCResultado)
        Me.panelpesos.Location = New System.Drawing.Point(3, 410)
        Me.panelpesos.Name = "panelpesos"
        Me.panelpesos.Size = New System.Drawing.Size(416, 201)
        Me.panelpesos.TabIndex = 506
        '
        'ButtonAyudaCResultado
        '
        Me.ButtonAyudaCResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(394, 108)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaCResultado.TabIndex = 507
        Me.ButtonAyudaCResultado.Text = "?"
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(204, 110)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 13)
        Me.Label25.TabIndex = 506
        Me.Label25.Text = "C.Resultado"
        '
        'PanelImpEsp
        '
        Me.PanelImpEsp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PanelImpEsp.Controls.Add(Me.Label10)
        Me.PanelImpEsp.Controls.Add(Me.ComboImpuesto)
        Me.PanelImpEsp.Controls.Add(Me.Label2)
        Me.PanelImpEsp.Controls.Add(Me.tasaImp)
        Me.PanelImpEsp.Location = New System.Drawing.Point(2, 155)
        Me.PanelImpEsp.Name = "PanelImpEsp"
        Me.PanelImpEsp.Size = New System.Drawing.Size(413, 33)
        Me.PanelImpEsp.TabIndex = 505
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(317, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 301
        Me.Label10.Text = "Tasa"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 8)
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
        Me.tasaImp.Location = New System.Drawing.Point(354, 5)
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
        Me.CheckBoxImpEsp.Location = New System.Drawing.Point(7, 132)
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
        Me.Label4.Location = New System.Drawing.Point(7, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 293
        Me.Label4.Text = "Valor Otros Imp."
        '
        'txtvalImp
        '
        Me.txtvalImp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtvalImp.Location = New System.Drawing.Point(129, 54)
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
        Me.Label9.Location = New System.Drawing.Point(7, 107)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 299
        Me.Label9.Text = "Exento"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 295
        Me.Label6.Text = "Total"
        '
        'ComboLineaExenta
        '
        Me.ComboLineaExenta.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboLineaExenta.FormattingEnabled = True
        Me.ComboLineaExenta.Location = New System.Drawing.Point(129, 104)
        Me.ComboLineaExenta.Name = "ComboLineaExenta"
        Me.ComboLineaExenta.Size = New System.Drawing.Size(46, 21)
        Me.ComboLineaExenta.TabIndex = 298
        '
        'txtmtotal
        '
        Me.txtmtotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtmtotal.Location = New System.Drawing.Point(129, 79)
        Me.txtmtotal.MaxLength = 15
        Me.txtmtotal.Name = "txtmtotal"
        Me.txtmtotal.Size = New System.Drawing.Size(106, 20)
        Me.txtmtotal.TabIndex = 12
        Me.txtmtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdescvalor
        '
        Me.txtdescvalor.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtdescvalor.Location = New System.Drawing.Point(172, 4)
        Me.txtdescvalor.MaxLength = 15
        Me.txtdescvalor.Name = "txtdescvalor"
        Me.txtdescvalor.Size = New System.Drawing.Size(91, 20)
        Me.txtdescvalor.TabIndex = 9
        Me.txtdescvalor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdDetalle
        '
        Me.TxtIdDetalle.Location = New System.Drawing.Point(12, 9)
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
        Me.PictureBox4.Size = New System.Drawing.Size(1210, 29)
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
        Me.DGVBuscar.Location = New System.Drawing.Point(192, 7)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(550, 505)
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
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IdRec.DefaultCellStyle = DataGridViewCellStyle10
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.MinimumWidth = 65
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Nombre.DefaultCellStyle = DataGridViewCellStyle11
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
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NombreClase.DefaultCellStyle = DataGridViewCellStyle12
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
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(159, 70)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 437
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(76, 70)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(77, 20)
        Me.TxtClase.TabIndex = 436
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 451
        Me.Label11.Text = "Clase Cod."
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(64, 243)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(68, 23)
        Me.ButtonBuscar.TabIndex = 443
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(76, 205)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(37, 21)
        Me.ComboVigente.TabIndex = 442
        '
        'ComboTipoCosto
        '
        Me.ComboTipoCosto.FormattingEnabled = True
        Me.ComboTipoCosto.Location = New System.Drawing.Point(76, 126)
        Me.ComboTipoCosto.Name = "ComboTipoCosto"
        Me.ComboTipoCosto.Size = New System.Drawing.Size(101, 21)
        Me.ComboTipoCosto.TabIndex = 440
        '
        'ComboConStock
        '
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(76, 152)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(37, 21)
        Me.ComboConStock.TabIndex = 441
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 208)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 450
        Me.Label15.Text = "Vigente"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 129)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 449
        Me.Label16.Text = "Tipo Costo"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 155)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 13)
        Me.Label17.TabIndex = 448
        Me.Label17.Text = "Con Stock"
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(76, 98)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(101, 20)
        Me.TxtNombreClase.TabIndex = 438
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 101)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 13)
        Me.Label18.TabIndex = 447
        Me.Label18.Text = "Clase Nomb."
        '
        'TxtIdRec2
        '
        Me.TxtIdRec2.Location = New System.Drawing.Point(76, 44)
        Me.TxtIdRec2.Name = "TxtIdRec2"
        Me.TxtIdRec2.Size = New System.Drawing.Size(101, 20)
        Me.TxtIdRec2.TabIndex = 439
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 446
        Me.Label19.Text = "Codigo"
        '
        'TxtNombre2
        '
        Me.TxtNombre2.Location = New System.Drawing.Point(76, 19)
        Me.TxtNombre2.Name = "TxtNombre2"
        Me.TxtNombre2.Size = New System.Drawing.Size(101, 20)
        Me.TxtNombre2.TabIndex = 435
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 445
        Me.Label20.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(4, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(182, 316)
        Me.PictureBox1.TabIndex = 444
        Me.PictureBox1.TabStop = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(317, 51)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 452
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(13, 51)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 454
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(215, 51)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 453
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(114, 51)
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
        Me.PanelRec.Controls.Add(Me.Label17)
        Me.PanelRec.Controls.Add(Me.ComboVigente)
        Me.PanelRec.Controls.Add(Me.Label16)
        Me.PanelRec.Controls.Add(Me.ComboTipoCosto)
        Me.PanelRec.Controls.Add(Me.Label15)
        Me.PanelRec.Controls.Add(Me.ComboConStock)
        Me.PanelRec.Controls.Add(Me.PictureBox1)
        Me.PanelRec.Location = New System.Drawing.Point(2, 80)
        Me.PanelRec.Name = "PanelRec"
        Me.PanelRec.Size = New System.Drawing.Size(752, 515)
        Me.PanelRec.TabIndex = 456
        '
        'ComboTipoUso
        '
        Me.ComboTipoUso.FormattingEnabled = True
        Me.ComboTipoUso.Location = New System.Drawing.Point(76, 178)
        Me.ComboTipoUso.Name = "ComboTipoUso"
        Me.ComboTipoUso.Size = New System.Drawing.Size(77, 21)
        Me.ComboTipoUso.TabIndex = 452
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(9, 181)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 13)
        Me.Label23.TabIndex = 453
        Me.Label23.Text = "Tipo Uso"
        '
        'FormDTEVentaDocEEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1210, 749)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.TxtIdDetalle)
        Me.Controls.Add(Me.PanelDTE)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtTotalCosto)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TxtCuentaContable)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PanelRec)
        Me.Name = "FormDTEVentaDocEEdit"
        Me.Text = "Detalle Documento Venta"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDTE.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelRetencion.ResumeLayout(False)
        Me.PanelRetencion.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panelpesos.ResumeLayout(False)
        Me.panelpesos.PerformLayout()
        Me.PanelImpEsp.ResumeLayout(False)
        Me.PanelImpEsp.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRec.ResumeLayout(False)
        Me.PanelRec.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
