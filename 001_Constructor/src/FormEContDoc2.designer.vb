Partial Class FormEContDoc2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelTotales = New System.Windows.Forms.Panel()
        Me.LabelCom = New System.Windows.Forms.Label()
        Me.LabelCom3 = New System.Windows.Forms.Label()
        Me.LabelCom2 = New System.Windows.Forms.Label()
        Me.LabelCom1 = New System.Windows.Forms.Label()
        Me.TxtIvaCom = New System.Windows.Forms.TextBox()
        Me.TxtExentoCom = New System.Windows.Forms.TextBox()
        Me.TxtNetoCom = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtEspecificoRecu = New System.Windows.Forms.TextBox()
        Me.LblPorcIvaRet = New System.Windows.Forms.Label()
        Me.TxtPorcIvaRet = New System.Windows.Forms.TextBox()
        Me.LblConceptoEspecifico = New System.Windows.Forms.Label()
        Me.ComboConceptoEspecifico = New System.Windows.Forms.ComboBox()
        Me.LblConceptoIvaRet = New System.Windows.Forms.Label()
        Me.ComboConceptoIvaRet = New System.Windows.Forms.ComboBox()
        Me.LblCredConstruc = New System.Windows.Forms.Label()
        Me.TxtCredConstruc = New System.Windows.Forms.TextBox()
        Me.LblIvaRet = New System.Windows.Forms.Label()
        Me.TxtIvaRet = New System.Windows.Forms.TextBox()
        Me.LblEspecifico = New System.Windows.Forms.Label()
        Me.TxtEspecifico = New System.Windows.Forms.TextBox()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.LblIva = New System.Windows.Forms.Label()
        Me.LblNeto = New System.Windows.Forms.Label()
        Me.LblExento = New System.Windows.Forms.Label()
        Me.TxtIva = New System.Windows.Forms.TextBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.TxtExento = New System.Windows.Forms.TextBox()
        Me.LblSuma = New System.Windows.Forms.Label()
        Me.TxtSuma = New System.Windows.Forms.TextBox()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.PanelClases = New System.Windows.Forms.Panel()
        Me.ButtonRecDuplicar = New System.Windows.Forms.Button()
        Me.ButtonRecBorrar = New System.Windows.Forms.Button()
        Me.ButtonRecEditar = New System.Windows.Forms.Button()
        Me.ButtonRecNueva = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.ComboSupermercado = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.DTPFechaPago = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ButtonAyudaFormaPago = New System.Windows.Forms.Button()
        Me.TxtFormaPago = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DTPFechaDoc = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox()
        Me.TxtAno = New System.Windows.Forms.TextBox()
        Me.TxtMes = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtTipoDigitacion = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LblTipoDoc = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.lblRut = New System.Windows.Forms.Label()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.DTPFechaVence = New System.Windows.Forms.DateTimePicker()
        Me.TxtNroCorr = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.TxtNroDoc = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdLibroCabeza = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtTotalDoc = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.DGVClases = New System.Windows.Forms.DataGridView()
        Me.IdLibroDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CuentaContable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clasificador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelIvas = New System.Windows.Forms.Panel()
        Me.LblAvisoIva2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtCodMotivo = New System.Windows.Forms.TextBox()
        Me.TxtIvaRecuperable = New System.Windows.Forms.TextBox()
        Me.txtIvaNRMonto = New System.Windows.Forms.TextBox()
        Me.ComboMotivoNorecuperaIva = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblAvisoIva = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtTotalIva = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtIvaActivoFijo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtIvaUsoComun = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblAvisoTotal = New System.Windows.Forms.Label()
        Me.ButtonVerCentralizacion = New System.Windows.Forms.Button()
        Me.ButtonCentralizar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonAprobado = New System.Windows.Forms.Button()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.TxtEstadoCont = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonImpFormato = New System.Windows.Forms.Button()
        Me.PanelNC = New System.Windows.Forms.Panel()
        Me.ButtonGrabarRef = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonAyudaReferencia = New System.Windows.Forms.Button()
        Me.TxtTipoRef = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtNroRef = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtIdLibroRef = New System.Windows.Forms.TextBox()
        Me.ButtonAnular = New System.Windows.Forms.Button()
        Me.btnverdte = New System.Windows.Forms.Button()
        Me.ButtonVerCompra = New System.Windows.Forms.Button()
        Me.PanelTotales.SuspendLayout()
        Me.PanelClases.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVClases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIvas.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelNC.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTotales
        '
        Me.PanelTotales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTotales.Controls.Add(Me.LabelCom)
        Me.PanelTotales.Controls.Add(Me.LabelCom3)
        Me.PanelTotales.Controls.Add(Me.LabelCom2)
        Me.PanelTotales.Controls.Add(Me.LabelCom1)
        Me.PanelTotales.Controls.Add(Me.TxtIvaCom)
        Me.PanelTotales.Controls.Add(Me.TxtExentoCom)
        Me.PanelTotales.Controls.Add(Me.TxtNetoCom)
        Me.PanelTotales.Controls.Add(Me.Label24)
        Me.PanelTotales.Controls.Add(Me.TxtEspecificoRecu)
        Me.PanelTotales.Controls.Add(Me.LblPorcIvaRet)
        Me.PanelTotales.Controls.Add(Me.TxtPorcIvaRet)
        Me.PanelTotales.Controls.Add(Me.LblConceptoEspecifico)
        Me.PanelTotales.Controls.Add(Me.ComboConceptoEspecifico)
        Me.PanelTotales.Controls.Add(Me.LblConceptoIvaRet)
        Me.PanelTotales.Controls.Add(Me.ComboConceptoIvaRet)
        Me.PanelTotales.Controls.Add(Me.LblCredConstruc)
        Me.PanelTotales.Controls.Add(Me.TxtCredConstruc)
        Me.PanelTotales.Controls.Add(Me.LblIvaRet)
        Me.PanelTotales.Controls.Add(Me.TxtIvaRet)
        Me.PanelTotales.Controls.Add(Me.LblEspecifico)
        Me.PanelTotales.Controls.Add(Me.TxtEspecifico)
        Me.PanelTotales.Controls.Add(Me.LblTotal)
        Me.PanelTotales.Controls.Add(Me.LblIva)
        Me.PanelTotales.Controls.Add(Me.LblNeto)
        Me.PanelTotales.Controls.Add(Me.LblExento)
        Me.PanelTotales.Controls.Add(Me.TxtIva)
        Me.PanelTotales.Controls.Add(Me.TxtTotal)
        Me.PanelTotales.Controls.Add(Me.TxtNeto)
        Me.PanelTotales.Controls.Add(Me.TxtExento)
        Me.PanelTotales.Controls.Add(Me.LblSuma)
        Me.PanelTotales.Controls.Add(Me.TxtSuma)
        Me.PanelTotales.Location = New System.Drawing.Point(12, 477)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(836, 132)
        Me.PanelTotales.TabIndex = 159
        '
        'LabelCom
        '
        Me.LabelCom.AutoSize = True
        Me.LabelCom.Location = New System.Drawing.Point(461, 110)
        Me.LabelCom.Name = "LabelCom"
        Me.LabelCom.Size = New System.Drawing.Size(60, 13)
        Me.LabelCom.TabIndex = 150007
        Me.LabelCom.Text = "Comisiones"
        '
        'LabelCom3
        '
        Me.LabelCom3.AutoSize = True
        Me.LabelCom3.Location = New System.Drawing.Point(728, 87)
        Me.LabelCom3.Name = "LabelCom3"
        Me.LabelCom3.Size = New System.Drawing.Size(22, 13)
        Me.LabelCom3.TabIndex = 150006
        Me.LabelCom3.Text = "Iva"
        '
        'LabelCom2
        '
        Me.LabelCom2.AutoSize = True
        Me.LabelCom2.Location = New System.Drawing.Point(626, 87)
        Me.LabelCom2.Name = "LabelCom2"
        Me.LabelCom2.Size = New System.Drawing.Size(40, 13)
        Me.LabelCom2.TabIndex = 150005
        Me.LabelCom2.Text = "Exento"
        '
        'LabelCom1
        '
        Me.LabelCom1.AutoSize = True
        Me.LabelCom1.Location = New System.Drawing.Point(528, 88)
        Me.LabelCom1.Name = "LabelCom1"
        Me.LabelCom1.Size = New System.Drawing.Size(30, 13)
        Me.LabelCom1.TabIndex = 150004
        Me.LabelCom1.Text = "Neto"
        '
        'TxtIvaCom
        '
        Me.TxtIvaCom.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIvaCom.Location = New System.Drawing.Point(731, 105)
        Me.TxtIvaCom.MaxLength = 15
        Me.TxtIvaCom.Name = "TxtIvaCom"
        Me.TxtIvaCom.Size = New System.Drawing.Size(100, 20)
        Me.TxtIvaCom.TabIndex = 150003
        Me.TxtIvaCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtExentoCom
        '
        Me.TxtExentoCom.BackColor = System.Drawing.SystemColors.Window
        Me.TxtExentoCom.Location = New System.Drawing.Point(629, 105)
        Me.TxtExentoCom.MaxLength = 15
        Me.TxtExentoCom.Name = "TxtExentoCom"
        Me.TxtExentoCom.Size = New System.Drawing.Size(100, 20)
        Me.TxtExentoCom.TabIndex = 150002
        Me.TxtExentoCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNetoCom
        '
        Me.TxtNetoCom.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNetoCom.Location = New System.Drawing.Point(526, 105)
        Me.TxtNetoCom.MaxLength = 15
        Me.TxtNetoCom.Name = "TxtNetoCom"
        Me.TxtNetoCom.Size = New System.Drawing.Size(100, 20)
        Me.TxtNetoCom.TabIndex = 150001
        Me.TxtNetoCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(217, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 13)
        Me.Label24.TabIndex = 15075
        Me.Label24.Text = "Espec.Recupera"
        '
        'TxtEspecificoRecu
        '
        Me.TxtEspecificoRecu.Location = New System.Drawing.Point(311, 9)
        Me.TxtEspecificoRecu.MaxLength = 15
        Me.TxtEspecificoRecu.Name = "TxtEspecificoRecu"
        Me.TxtEspecificoRecu.Size = New System.Drawing.Size(100, 20)
        Me.TxtEspecificoRecu.TabIndex = 15023
        Me.TxtEspecificoRecu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblPorcIvaRet
        '
        Me.LblPorcIvaRet.AutoSize = True
        Me.LblPorcIvaRet.Location = New System.Drawing.Point(292, 63)
        Me.LblPorcIvaRet.Name = "LblPorcIvaRet"
        Me.LblPorcIvaRet.Size = New System.Drawing.Size(15, 13)
        Me.LblPorcIvaRet.TabIndex = 15074
        Me.LblPorcIvaRet.Text = "%"
        '
        'TxtPorcIvaRet
        '
        Me.TxtPorcIvaRet.Location = New System.Drawing.Point(310, 58)
        Me.TxtPorcIvaRet.MaxLength = 15
        Me.TxtPorcIvaRet.Name = "TxtPorcIvaRet"
        Me.TxtPorcIvaRet.Size = New System.Drawing.Size(44, 20)
        Me.TxtPorcIvaRet.TabIndex = 40
        Me.TxtPorcIvaRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblConceptoEspecifico
        '
        Me.LblConceptoEspecifico.AutoSize = True
        Me.LblConceptoEspecifico.Location = New System.Drawing.Point(447, 13)
        Me.LblConceptoEspecifico.Name = "LblConceptoEspecifico"
        Me.LblConceptoEspecifico.Size = New System.Drawing.Size(128, 13)
        Me.LblConceptoEspecifico.TabIndex = 15073
        Me.LblConceptoEspecifico.Text = "Concepto Imp. Especifico"
        '
        'ComboConceptoEspecifico
        '
        Me.ComboConceptoEspecifico.FormattingEnabled = True
        Me.ComboConceptoEspecifico.ItemHeight = 13
        Me.ComboConceptoEspecifico.Location = New System.Drawing.Point(581, 9)
        Me.ComboConceptoEspecifico.Name = "ComboConceptoEspecifico"
        Me.ComboConceptoEspecifico.Size = New System.Drawing.Size(214, 21)
        Me.ComboConceptoEspecifico.TabIndex = 46
        '
        'LblConceptoIvaRet
        '
        Me.LblConceptoIvaRet.AutoSize = True
        Me.LblConceptoIvaRet.Location = New System.Drawing.Point(448, 62)
        Me.LblConceptoIvaRet.Name = "LblConceptoIvaRet"
        Me.LblConceptoIvaRet.Size = New System.Drawing.Size(119, 13)
        Me.LblConceptoIvaRet.TabIndex = 15070
        Me.LblConceptoIvaRet.Text = "Concepto IVA Retenido"
        '
        'ComboConceptoIvaRet
        '
        Me.ComboConceptoIvaRet.FormattingEnabled = True
        Me.ComboConceptoIvaRet.ItemHeight = 13
        Me.ComboConceptoIvaRet.Location = New System.Drawing.Point(580, 57)
        Me.ComboConceptoIvaRet.Name = "ComboConceptoIvaRet"
        Me.ComboConceptoIvaRet.Size = New System.Drawing.Size(214, 21)
        Me.ComboConceptoIvaRet.TabIndex = 48
        '
        'LblCredConstruc
        '
        Me.LblCredConstruc.AutoSize = True
        Me.LblCredConstruc.Location = New System.Drawing.Point(217, 87)
        Me.LblCredConstruc.Name = "LblCredConstruc"
        Me.LblCredConstruc.Size = New System.Drawing.Size(85, 13)
        Me.LblCredConstruc.TabIndex = 15071
        Me.LblCredConstruc.Text = "Cred.65% Const."
        '
        'TxtCredConstruc
        '
        Me.TxtCredConstruc.Location = New System.Drawing.Point(310, 83)
        Me.TxtCredConstruc.MaxLength = 15
        Me.TxtCredConstruc.Name = "TxtCredConstruc"
        Me.TxtCredConstruc.Size = New System.Drawing.Size(100, 20)
        Me.TxtCredConstruc.TabIndex = 44
        Me.TxtCredConstruc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblIvaRet
        '
        Me.LblIvaRet.AutoSize = True
        Me.LblIvaRet.Location = New System.Drawing.Point(217, 63)
        Me.LblIvaRet.Name = "LblIvaRet"
        Me.LblIvaRet.Size = New System.Drawing.Size(74, 13)
        Me.LblIvaRet.TabIndex = 15026
        Me.LblIvaRet.Text = "Retencion Iva"
        '
        'TxtIvaRet
        '
        Me.TxtIvaRet.Location = New System.Drawing.Point(360, 58)
        Me.TxtIvaRet.MaxLength = 15
        Me.TxtIvaRet.Name = "TxtIvaRet"
        Me.TxtIvaRet.Size = New System.Drawing.Size(78, 20)
        Me.TxtIvaRet.TabIndex = 42
        Me.TxtIvaRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblEspecifico
        '
        Me.LblEspecifico.AutoSize = True
        Me.LblEspecifico.Location = New System.Drawing.Point(2, 85)
        Me.LblEspecifico.Name = "LblEspecifico"
        Me.LblEspecifico.Size = New System.Drawing.Size(92, 13)
        Me.LblEspecifico.TabIndex = 15025
        Me.LblEspecifico.Text = "Espec.No Recup."
        '
        'TxtEspecifico
        '
        Me.TxtEspecifico.Location = New System.Drawing.Point(101, 82)
        Me.TxtEspecifico.MaxLength = 15
        Me.TxtEspecifico.Name = "TxtEspecifico"
        Me.TxtEspecifico.Size = New System.Drawing.Size(100, 20)
        Me.TxtEspecifico.TabIndex = 15034
        Me.TxtEspecifico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Location = New System.Drawing.Point(217, 112)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(31, 13)
        Me.LblTotal.TabIndex = 15001
        Me.LblTotal.Text = "Total"
        '
        'LblIva
        '
        Me.LblIva.AutoSize = True
        Me.LblIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIva.Location = New System.Drawing.Point(217, 38)
        Me.LblIva.Name = "LblIva"
        Me.LblIva.Size = New System.Drawing.Size(51, 13)
        Me.LblIva.TabIndex = 150000
        Me.LblIva.Text = "Total IVA"
        '
        'LblNeto
        '
        Me.LblNeto.AutoSize = True
        Me.LblNeto.Location = New System.Drawing.Point(3, 33)
        Me.LblNeto.Name = "LblNeto"
        Me.LblNeto.Size = New System.Drawing.Size(30, 13)
        Me.LblNeto.TabIndex = 39
        Me.LblNeto.Text = "Neto"
        '
        'LblExento
        '
        Me.LblExento.AutoSize = True
        Me.LblExento.Location = New System.Drawing.Point(3, 59)
        Me.LblExento.Name = "LblExento"
        Me.LblExento.Size = New System.Drawing.Size(40, 13)
        Me.LblExento.TabIndex = 38
        Me.LblExento.Text = "Exento"
        '
        'TxtIva
        '
        Me.TxtIva.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIva.Location = New System.Drawing.Point(311, 34)
        Me.TxtIva.MaxLength = 15
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(100, 20)
        Me.TxtIva.TabIndex = 36
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(311, 107)
        Me.TxtTotal.MaxLength = 15
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotal.TabIndex = 36
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(101, 31)
        Me.TxtNeto.MaxLength = 15
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(100, 20)
        Me.TxtNeto.TabIndex = 34
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtExento
        '
        Me.TxtExento.Location = New System.Drawing.Point(101, 56)
        Me.TxtExento.MaxLength = 15
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.ReadOnly = True
        Me.TxtExento.Size = New System.Drawing.Size(100, 20)
        Me.TxtExento.TabIndex = 33
        Me.TxtExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblSuma
        '
        Me.LblSuma.AutoSize = True
        Me.LblSuma.Location = New System.Drawing.Point(3, 10)
        Me.LblSuma.Name = "LblSuma"
        Me.LblSuma.Size = New System.Drawing.Size(34, 13)
        Me.LblSuma.TabIndex = 32
        Me.LblSuma.Text = "Suma"
        '
        'TxtSuma
        '
        Me.TxtSuma.Location = New System.Drawing.Point(101, 7)
        Me.TxtSuma.MaxLength = 15
        Me.TxtSuma.Name = "TxtSuma"
        Me.TxtSuma.ReadOnly = True
        Me.TxtSuma.Size = New System.Drawing.Size(100, 20)
        Me.TxtSuma.TabIndex = 1
        Me.TxtSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(473, 55)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 13
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(406, 56)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 12
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelClases
        '
        Me.PanelClases.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelClases.Controls.Add(Me.ButtonRecDuplicar)
        Me.PanelClases.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelClases.Controls.Add(Me.ButtonRecEditar)
        Me.PanelClases.Controls.Add(Me.ButtonRecNueva)
        Me.PanelClases.Location = New System.Drawing.Point(771, 264)
        Me.PanelClases.Name = "PanelClases"
        Me.PanelClases.Size = New System.Drawing.Size(77, 194)
        Me.PanelClases.TabIndex = 155
        '
        'ButtonRecDuplicar
        '
        Me.ButtonRecDuplicar.Location = New System.Drawing.Point(6, 152)
        Me.ButtonRecDuplicar.Name = "ButtonRecDuplicar"
        Me.ButtonRecDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecDuplicar.TabIndex = 20
        Me.ButtonRecDuplicar.Text = "Duplicar"
        Me.ButtonRecDuplicar.UseVisualStyleBackColor = True
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(6, 78)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 19
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(6, 51)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 18
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(6, 26)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 22
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ComboSupermercado)
        Me.PanelCabeza.Controls.Add(Me.Label31)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaPago)
        Me.PanelCabeza.Controls.Add(Me.Label30)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaFormaPago)
        Me.PanelCabeza.Controls.Add(Me.TxtFormaPago)
        Me.PanelCabeza.Controls.Add(Me.Label26)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaDoc)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoDoc)
        Me.PanelCabeza.Controls.Add(Me.TxtAno)
        Me.PanelCabeza.Controls.Add(Me.TxtMes)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TxtTipoDigitacion)
        Me.PanelCabeza.Controls.Add(Me.Label28)
        Me.PanelCabeza.Controls.Add(Me.LblTipoDoc)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.lblRut)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaVence)
        Me.PanelCabeza.Controls.Add(Me.TxtNroCorr)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtNroDoc)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdLibroCabeza)
        Me.PanelCabeza.Location = New System.Drawing.Point(7, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(841, 133)
        Me.PanelCabeza.TabIndex = 154
        '
        'ComboSupermercado
        '
        Me.ComboSupermercado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSupermercado.FormattingEnabled = True
        Me.ComboSupermercado.Location = New System.Drawing.Point(591, 84)
        Me.ComboSupermercado.Name = "ComboSupermercado"
        Me.ComboSupermercado.Size = New System.Drawing.Size(95, 21)
        Me.ComboSupermercado.TabIndex = 159511
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(479, 87)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(91, 13)
        Me.Label31.TabIndex = 159510
        Me.Label31.Text = "Es Supermercado"
        '
        'DTPFechaPago
        '
        Me.DTPFechaPago.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaPago.Location = New System.Drawing.Point(370, 84)
        Me.DTPFechaPago.Name = "DTPFechaPago"
        Me.DTPFechaPago.Size = New System.Drawing.Size(102, 20)
        Me.DTPFechaPago.TabIndex = 11
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(302, 62)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(68, 13)
        Me.Label30.TabIndex = 159509
        Me.Label30.Text = "F.Recepción"
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(369, 59)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(105, 20)
        Me.DTPFEmision.TabIndex = 9
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(302, 87)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 13)
        Me.Label29.TabIndex = 159508
        Me.Label29.Text = "Fecha Pago"
        '
        'ButtonAyudaFormaPago
        '
        Me.ButtonAyudaFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFormaPago.Location = New System.Drawing.Point(692, 59)
        Me.ButtonAyudaFormaPago.Name = "ButtonAyudaFormaPago"
        Me.ButtonAyudaFormaPago.Size = New System.Drawing.Size(22, 19)
        Me.ButtonAyudaFormaPago.TabIndex = 10
        Me.ButtonAyudaFormaPago.Text = "?"
        Me.ButtonAyudaFormaPago.UseVisualStyleBackColor = True
        '
        'TxtFormaPago
        '
        Me.TxtFormaPago.Location = New System.Drawing.Point(546, 59)
        Me.TxtFormaPago.MaxLength = 15
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.ReadOnly = True
        Me.TxtFormaPago.Size = New System.Drawing.Size(140, 20)
        Me.TxtFormaPago.TabIndex = 159504
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(479, 62)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 13)
        Me.Label26.TabIndex = 159505
        Me.Label26.Text = "Forma Pago"
        '
        'DTPFechaDoc
        '
        Me.DTPFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDoc.Location = New System.Drawing.Point(64, 83)
        Me.DTPFechaDoc.Name = "DTPFechaDoc"
        Me.DTPFechaDoc.Size = New System.Drawing.Size(93, 20)
        Me.DTPFechaDoc.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(1, 87)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 150012
        Me.Label21.Text = "F.Emisión"
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(64, 10)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(181, 21)
        Me.ComboTipoDoc.TabIndex = 2
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(724, 9)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(48, 20)
        Me.TxtAno.TabIndex = 502
        '
        'TxtMes
        '
        Me.TxtMes.Location = New System.Drawing.Point(724, 33)
        Me.TxtMes.Name = "TxtMes"
        Me.TxtMes.ReadOnly = True
        Me.TxtMes.Size = New System.Drawing.Size(48, 20)
        Me.TxtMes.TabIndex = 501
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(692, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 15020
        Me.Label19.Text = "Año"
        '
        'TxtTipoDigitacion
        '
        Me.TxtTipoDigitacion.Location = New System.Drawing.Point(580, 9)
        Me.TxtTipoDigitacion.Name = "TxtTipoDigitacion"
        Me.TxtTipoDigitacion.ReadOnly = True
        Me.TxtTipoDigitacion.Size = New System.Drawing.Size(108, 20)
        Me.TxtTipoDigitacion.TabIndex = 159503
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(511, 13)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 13)
        Me.Label28.TabIndex = 15021
        Me.Label28.Text = "Digitacion"
        '
        'LblTipoDoc
        '
        Me.LblTipoDoc.AutoSize = True
        Me.LblTipoDoc.Location = New System.Drawing.Point(1, 13)
        Me.LblTipoDoc.Name = "LblTipoDoc"
        Me.LblTipoDoc.Size = New System.Drawing.Size(57, 13)
        Me.LblTipoDoc.TabIndex = 150013
        Me.LblTipoDoc.Text = "Tipo Doct."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1, 111)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 15010
        Me.Label16.Text = "Descripcion"
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(222, 35)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(22, 19)
        Me.ButtonAyudaPersona.TabIndex = 4
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(312, 34)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(374, 20)
        Me.TxtNombre.TabIndex = 15024
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(254, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 150016
        Me.Label7.Text = "Nombre"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(64, 35)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(149, 20)
        Me.TxtRut.TabIndex = 3
        '
        'lblRut
        '
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(1, 39)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(34, 13)
        Me.lblRut.TabIndex = 15011
        Me.lblRut.Text = "lblRut"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(50, 35)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(52, 20)
        Me.TxtIdPer.TabIndex = 15023
        Me.TxtIdPer.Visible = False
        '
        'DTPFechaVence
        '
        Me.DTPFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVence.Location = New System.Drawing.Point(212, 83)
        Me.DTPFechaVence.Name = "DTPFechaVence"
        Me.DTPFechaVence.Size = New System.Drawing.Size(85, 20)
        Me.DTPFechaVence.TabIndex = 8
        '
        'TxtNroCorr
        '
        Me.TxtNroCorr.Location = New System.Drawing.Point(312, 10)
        Me.TxtNroCorr.Name = "TxtNroCorr"
        Me.TxtNroCorr.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroCorr.TabIndex = 22
        Me.TxtNroCorr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(253, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 150018
        Me.Label14.Text = "Correlativo"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(64, 109)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(622, 20)
        Me.TxtDescripcion.TabIndex = 12
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.Location = New System.Drawing.Point(64, 59)
        Me.TxtNroDoc.MaxLength = 15
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(93, 20)
        Me.TxtNroDoc.TabIndex = 5
        Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(692, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 13)
        Me.Label15.TabIndex = 15019
        Me.Label15.Text = "Mes"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(162, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 150017
        Me.Label3.Text = "F.Vence"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 150004
        Me.Label2.Text = "NºDoct."
        '
        'TxtIdLibroCabeza
        '
        Me.TxtIdLibroCabeza.Location = New System.Drawing.Point(58, 59)
        Me.TxtIdLibroCabeza.Name = "TxtIdLibroCabeza"
        Me.TxtIdLibroCabeza.ReadOnly = True
        Me.TxtIdLibroCabeza.Size = New System.Drawing.Size(62, 20)
        Me.TxtIdLibroCabeza.TabIndex = 15022
        Me.TxtIdLibroCabeza.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(368, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 13)
        Me.Label18.TabIndex = 150015
        Me.Label18.Text = "Total Doct."
        Me.Label18.Visible = False
        '
        'TxtTotalDoc
        '
        Me.TxtTotalDoc.Location = New System.Drawing.Point(431, 16)
        Me.TxtTotalDoc.MaxLength = 15
        Me.TxtTotalDoc.Name = "TxtTotalDoc"
        Me.TxtTotalDoc.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalDoc.TabIndex = 6
        Me.TxtTotalDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalDoc.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(23, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 153
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(75, 55)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 10
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(227, 55)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 11
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(7, 55)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 2
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(832, 55)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 14
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 248)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 13)
        Me.Label13.TabIndex = 152
        Me.Label13.Text = "Contabilización"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(901, 55)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 28
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DGVClases
        '
        Me.DGVClases.AllowUserToAddRows = False
        Me.DGVClases.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVClases.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVClases.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdLibroDetalle, Me.TipoTotal, Me.CuentaContable, Me.Nombre, Me.Clasificador, Me.Descripcion, Me.CResultado, Me.Valor})
        Me.DGVClases.Location = New System.Drawing.Point(7, 264)
        Me.DGVClases.Name = "DGVClases"
        Me.DGVClases.ReadOnly = True
        Me.DGVClases.RowHeadersWidth = 11
        Me.DGVClases.Size = New System.Drawing.Size(758, 194)
        Me.DGVClases.TabIndex = 144
        '
        'IdLibroDetalle
        '
        Me.IdLibroDetalle.DataPropertyName = "IdLibroDetalle"
        Me.IdLibroDetalle.HeaderText = "IdLibroDetalle"
        Me.IdLibroDetalle.Name = "IdLibroDetalle"
        Me.IdLibroDetalle.ReadOnly = True
        Me.IdLibroDetalle.Visible = False
        '
        'TipoTotal
        '
        Me.TipoTotal.DataPropertyName = "TipoTotal"
        Me.TipoTotal.HeaderText = "Tipo"
        Me.TipoTotal.Name = "TipoTotal"
        Me.TipoTotal.ReadOnly = True
        Me.TipoTotal.Width = 60
        '
        'CuentaContable
        '
        Me.CuentaContable.DataPropertyName = "CuentaContable"
        Me.CuentaContable.HeaderText = "Cuenta"
        Me.CuentaContable.Name = "CuentaContable"
        Me.CuentaContable.ReadOnly = True
        Me.CuentaContable.Width = 70
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre Cuenta"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 150
        '
        'Clasificador
        '
        Me.Clasificador.DataPropertyName = "Clasificador"
        Me.Clasificador.HeaderText = "Clasificador"
        Me.Clasificador.Name = "Clasificador"
        Me.Clasificador.ReadOnly = True
        Me.Clasificador.Width = 70
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 200
        '
        'CResultado
        '
        Me.CResultado.DataPropertyName = "CResultado"
        Me.CResultado.HeaderText = "C.Resultado"
        Me.CResultado.Name = "CResultado"
        Me.CResultado.ReadOnly = True
        Me.CResultado.Width = 80
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N0"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle1
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 90
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(746, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(284, 23)
        Me.Label1.TabIndex = 148
        Me.Label1.Text = "Documento de Compra Edicion"
        '
        'PanelIvas
        '
        Me.PanelIvas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelIvas.Controls.Add(Me.LblAvisoIva2)
        Me.PanelIvas.Controls.Add(Me.Label8)
        Me.PanelIvas.Controls.Add(Me.TxtCodMotivo)
        Me.PanelIvas.Controls.Add(Me.TxtIvaRecuperable)
        Me.PanelIvas.Controls.Add(Me.txtIvaNRMonto)
        Me.PanelIvas.Controls.Add(Me.ComboMotivoNorecuperaIva)
        Me.PanelIvas.Controls.Add(Me.Label25)
        Me.PanelIvas.Controls.Add(Me.Label20)
        Me.PanelIvas.Controls.Add(Me.LblAvisoIva)
        Me.PanelIvas.Controls.Add(Me.Label5)
        Me.PanelIvas.Controls.Add(Me.TxtTotalIva)
        Me.PanelIvas.Controls.Add(Me.Label22)
        Me.PanelIvas.Controls.Add(Me.Label23)
        Me.PanelIvas.Controls.Add(Me.TxtIvaActivoFijo)
        Me.PanelIvas.Controls.Add(Me.Label27)
        Me.PanelIvas.Controls.Add(Me.TxtIvaUsoComun)
        Me.PanelIvas.Location = New System.Drawing.Point(851, 264)
        Me.PanelIvas.Name = "PanelIvas"
        Me.PanelIvas.Size = New System.Drawing.Size(219, 330)
        Me.PanelIvas.TabIndex = 160
        '
        'LblAvisoIva2
        '
        Me.LblAvisoIva2.AutoSize = True
        Me.LblAvisoIva2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoIva2.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoIva2.Location = New System.Drawing.Point(12, 220)
        Me.LblAvisoIva2.Name = "LblAvisoIva2"
        Me.LblAvisoIva2.Size = New System.Drawing.Size(166, 13)
        Me.LblAvisoIva2.TabIndex = 512
        Me.LblAvisoIva2.Text = "Aviso estado de total de iva"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 294)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 511
        Me.Label8.Text = "Código"
        Me.Label8.Visible = False
        '
        'TxtCodMotivo
        '
        Me.TxtCodMotivo.Location = New System.Drawing.Point(114, 298)
        Me.TxtCodMotivo.MaxLength = 15
        Me.TxtCodMotivo.Name = "TxtCodMotivo"
        Me.TxtCodMotivo.ReadOnly = True
        Me.TxtCodMotivo.Size = New System.Drawing.Size(85, 20)
        Me.TxtCodMotivo.TabIndex = 510
        Me.TxtCodMotivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCodMotivo.Visible = False
        '
        'TxtIvaRecuperable
        '
        Me.TxtIvaRecuperable.Location = New System.Drawing.Point(125, 7)
        Me.TxtIvaRecuperable.MaxLength = 15
        Me.TxtIvaRecuperable.Name = "TxtIvaRecuperable"
        Me.TxtIvaRecuperable.Size = New System.Drawing.Size(87, 20)
        Me.TxtIvaRecuperable.TabIndex = 50
        Me.TxtIvaRecuperable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIvaNRMonto
        '
        Me.txtIvaNRMonto.Location = New System.Drawing.Point(125, 75)
        Me.txtIvaNRMonto.MaxLength = 15
        Me.txtIvaNRMonto.Name = "txtIvaNRMonto"
        Me.txtIvaNRMonto.Size = New System.Drawing.Size(88, 20)
        Me.txtIvaNRMonto.TabIndex = 56
        Me.txtIvaNRMonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboMotivoNorecuperaIva
        '
        Me.ComboMotivoNorecuperaIva.FormattingEnabled = True
        Me.ComboMotivoNorecuperaIva.ItemHeight = 13
        Me.ComboMotivoNorecuperaIva.Location = New System.Drawing.Point(7, 151)
        Me.ComboMotivoNorecuperaIva.Name = "ComboMotivoNorecuperaIva"
        Me.ComboMotivoNorecuperaIva.Size = New System.Drawing.Size(205, 21)
        Me.ComboMotivoNorecuperaIva.TabIndex = 58
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 135)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(147, 13)
        Me.Label25.TabIndex = 15080
        Me.Label25.Text = "Motivo No Recuperables"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 13)
        Me.Label20.TabIndex = 15070
        Me.Label20.Text = "Recuperable"
        '
        'LblAvisoIva
        '
        Me.LblAvisoIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoIva.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoIva.Location = New System.Drawing.Point(12, 196)
        Me.LblAvisoIva.Name = "LblAvisoIva"
        Me.LblAvisoIva.Size = New System.Drawing.Size(187, 13)
        Me.LblAvisoIva.TabIndex = 47
        Me.LblAvisoIva.Text = "Aviso estado de total de iva"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "Total IVA"
        '
        'TxtTotalIva
        '
        Me.TxtTotalIva.Enabled = False
        Me.TxtTotalIva.Location = New System.Drawing.Point(125, 105)
        Me.TxtTotalIva.MaxLength = 15
        Me.TxtTotalIva.Name = "TxtTotalIva"
        Me.TxtTotalIva.ReadOnly = True
        Me.TxtTotalIva.Size = New System.Drawing.Size(88, 20)
        Me.TxtTotalIva.TabIndex = 61
        Me.TxtTotalIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 31)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 13)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Activo Fijo"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 78)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 13)
        Me.Label23.TabIndex = 39
        Me.Label23.Text = "Monto Iva No Recup."
        '
        'TxtIvaActivoFijo
        '
        Me.TxtIvaActivoFijo.Location = New System.Drawing.Point(125, 29)
        Me.TxtIvaActivoFijo.MaxLength = 15
        Me.TxtIvaActivoFijo.Name = "TxtIvaActivoFijo"
        Me.TxtIvaActivoFijo.Size = New System.Drawing.Size(88, 20)
        Me.TxtIvaActivoFijo.TabIndex = 52
        Me.TxtIvaActivoFijo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(4, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(62, 13)
        Me.Label27.TabIndex = 32
        Me.Label27.Text = "Uso Comun"
        '
        'TxtIvaUsoComun
        '
        Me.TxtIvaUsoComun.Location = New System.Drawing.Point(125, 52)
        Me.TxtIvaUsoComun.MaxLength = 15
        Me.TxtIvaUsoComun.Name = "TxtIvaUsoComun"
        Me.TxtIvaUsoComun.Size = New System.Drawing.Size(88, 20)
        Me.TxtIvaUsoComun.TabIndex = 54
        Me.TxtIvaUsoComun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 615)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1095, 32)
        Me.PictureBox4.TabIndex = 151
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1096, 29)
        Me.PictureBox3.TabIndex = 150
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-2, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1096, 76)
        Me.PictureBox2.TabIndex = 149
        Me.PictureBox2.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(848, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 13)
        Me.Label9.TabIndex = 161
        Me.Label9.Text = "Desglose de IVA"
        '
        'LblAvisoTotal
        '
        Me.LblAvisoTotal.AutoSize = True
        Me.LblAvisoTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoTotal.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoTotal.Location = New System.Drawing.Point(18, 461)
        Me.LblAvisoTotal.Name = "LblAvisoTotal"
        Me.LblAvisoTotal.Size = New System.Drawing.Size(166, 13)
        Me.LblAvisoTotal.TabIndex = 162
        Me.LblAvisoTotal.Text = "Aviso estado de total de iva"
        '
        'ButtonVerCentralizacion
        '
        Me.ButtonVerCentralizacion.Location = New System.Drawing.Point(607, 55)
        Me.ButtonVerCentralizacion.Name = "ButtonVerCentralizacion"
        Me.ButtonVerCentralizacion.Size = New System.Drawing.Size(107, 20)
        Me.ButtonVerCentralizacion.TabIndex = 163
        Me.ButtonVerCentralizacion.Text = "Ver Centralizacion"
        Me.ButtonVerCentralizacion.UseVisualStyleBackColor = True
        '
        'ButtonCentralizar
        '
        Me.ButtonCentralizar.Location = New System.Drawing.Point(971, 55)
        Me.ButtonCentralizar.Name = "ButtonCentralizar"
        Me.ButtonCentralizar.Size = New System.Drawing.Size(104, 20)
        Me.ButtonCentralizar.TabIndex = 40
        Me.ButtonCentralizar.Text = "Centralizar"
        Me.ButtonCentralizar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.TxtEstadoCont)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(854, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(216, 89)
        Me.Panel1.TabIndex = 165
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(147, 29)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 177
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(57, 29)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoAprobado.TabIndex = 505
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 175
        Me.Label10.Text = "Aprobado"
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(147, 3)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 174
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'TxtEstadoCont
        '
        Me.TxtEstadoCont.Location = New System.Drawing.Point(57, 3)
        Me.TxtEstadoCont.Name = "TxtEstadoCont"
        Me.TxtEstadoCont.ReadOnly = True
        Me.TxtEstadoCont.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoCont.TabIndex = 504
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 172
        Me.Label4.Text = "Estado"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1045, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonImpFormato
        '
        Me.ButtonImpFormato.Location = New System.Drawing.Point(294, 55)
        Me.ButtonImpFormato.Name = "ButtonImpFormato"
        Me.ButtonImpFormato.Size = New System.Drawing.Size(93, 20)
        Me.ButtonImpFormato.TabIndex = 405
        Me.ButtonImpFormato.Text = "Imprimir Formato"
        Me.ButtonImpFormato.UseVisualStyleBackColor = True
        '
        'PanelNC
        '
        Me.PanelNC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelNC.Controls.Add(Me.ButtonGrabarRef)
        Me.PanelNC.Controls.Add(Me.Label12)
        Me.PanelNC.Controls.Add(Me.ButtonAyudaReferencia)
        Me.PanelNC.Controls.Add(Me.TxtTipoRef)
        Me.PanelNC.Controls.Add(Me.Label11)
        Me.PanelNC.Controls.Add(Me.TxtNroRef)
        Me.PanelNC.Controls.Add(Me.Label17)
        Me.PanelNC.Controls.Add(Me.TxtIdLibroRef)
        Me.PanelNC.Location = New System.Drawing.Point(7, 219)
        Me.PanelNC.Name = "PanelNC"
        Me.PanelNC.Size = New System.Drawing.Size(841, 26)
        Me.PanelNC.TabIndex = 412
        '
        'ButtonGrabarRef
        '
        Me.ButtonGrabarRef.Location = New System.Drawing.Point(622, 3)
        Me.ButtonGrabarRef.Name = "ButtonGrabarRef"
        Me.ButtonGrabarRef.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabarRef.TabIndex = 26
        Me.ButtonGrabarRef.Text = "Grabar"
        Me.ButtonGrabarRef.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(164, 13)
        Me.Label12.TabIndex = 418
        Me.Label12.Text = "Documento al que aplica N.Cred."
        '
        'ButtonAyudaReferencia
        '
        Me.ButtonAyudaReferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaReferencia.Location = New System.Drawing.Point(573, 3)
        Me.ButtonAyudaReferencia.Name = "ButtonAyudaReferencia"
        Me.ButtonAyudaReferencia.Size = New System.Drawing.Size(22, 19)
        Me.ButtonAyudaReferencia.TabIndex = 24
        Me.ButtonAyudaReferencia.Text = "?"
        Me.ButtonAyudaReferencia.UseVisualStyleBackColor = True
        '
        'TxtTipoRef
        '
        Me.TxtTipoRef.Location = New System.Drawing.Point(236, 2)
        Me.TxtTipoRef.MaxLength = 15
        Me.TxtTipoRef.Name = "TxtTipoRef"
        Me.TxtTipoRef.ReadOnly = True
        Me.TxtTipoRef.Size = New System.Drawing.Size(173, 20)
        Me.TxtTipoRef.TabIndex = 417
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(176, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 416
        Me.Label11.Text = "Tipo Dco."
        '
        'TxtNroRef
        '
        Me.TxtNroRef.Location = New System.Drawing.Point(478, 2)
        Me.TxtNroRef.MaxLength = 15
        Me.TxtNroRef.Name = "TxtNroRef"
        Me.TxtNroRef.ReadOnly = True
        Me.TxtNroRef.Size = New System.Drawing.Size(89, 20)
        Me.TxtNroRef.TabIndex = 413
        Me.TxtNroRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(419, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 414
        Me.Label17.Text = "NºDoc"
        '
        'TxtIdLibroRef
        '
        Me.TxtIdLibroRef.Location = New System.Drawing.Point(468, 2)
        Me.TxtIdLibroRef.Name = "TxtIdLibroRef"
        Me.TxtIdLibroRef.ReadOnly = True
        Me.TxtIdLibroRef.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdLibroRef.TabIndex = 415
        Me.TxtIdLibroRef.Visible = False
        '
        'ButtonAnular
        '
        Me.ButtonAnular.Location = New System.Drawing.Point(143, 55)
        Me.ButtonAnular.Name = "ButtonAnular"
        Me.ButtonAnular.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAnular.TabIndex = 413
        Me.ButtonAnular.Text = "Anular"
        Me.ButtonAnular.UseVisualStyleBackColor = True
        '
        'btnverdte
        '
        Me.btnverdte.Location = New System.Drawing.Point(540, 55)
        Me.btnverdte.Name = "btnverdte"
        Me.btnverdte.Size = New System.Drawing.Size(64, 20)
        Me.btnverdte.TabIndex = 414
        Me.btnverdte.Text = "Ver DTE"
        Me.btnverdte.UseVisualStyleBackColor = True
        '
        'ButtonVerCompra
        '
        Me.ButtonVerCompra.Location = New System.Drawing.Point(717, 55)
        Me.ButtonVerCompra.Name = "ButtonVerCompra"
        Me.ButtonVerCompra.Size = New System.Drawing.Size(105, 20)
        Me.ButtonVerCompra.TabIndex = 150016
        Me.ButtonVerCompra.Text = "Ver Doc.Compra"
        Me.ButtonVerCompra.UseVisualStyleBackColor = True
        '
        'FormEContDoc2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1085, 630)
        Me.Controls.Add(Me.ButtonVerCompra)
        Me.Controls.Add(Me.btnverdte)
        Me.Controls.Add(Me.ButtonAnular)
        Me.Controls.Add(Me.PanelNC)
        Me.Controls.Add(Me.ButtonImpFormato)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonCentralizar)
        Me.Controls.Add(Me.ButtonVerCentralizacion)
        Me.Controls.Add(Me.LblAvisoTotal)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtTotalDoc)
        Me.Controls.Add(Me.PanelIvas)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelClases)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.DGVClases)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEContDoc2"
        Me.Text = "Documento de Compra"
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelClases.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVClases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIvas.ResumeLayout(False)
        Me.PanelIvas.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelNC.ResumeLayout(False)
        Me.PanelNC.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
