Partial Class FormEContDoc2M
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LabelCom = New System.Windows.Forms.Label()
        Me.LabelCom3 = New System.Windows.Forms.Label()
        Me.LabelCom2 = New System.Windows.Forms.Label()
        Me.LabelCom1 = New System.Windows.Forms.Label()
        Me.TxtIvaCom = New System.Windows.Forms.TextBox()
        Me.TxtExentoCom = New System.Windows.Forms.TextBox()
        Me.TxtNetoCom = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtEspecificoRecu = New System.Windows.Forms.TextBox()
        Me.ComboConceptoEspecifico = New System.Windows.Forms.ComboBox()
        Me.LblConceptoIvaRet = New System.Windows.Forms.Label()
        Me.ComboConceptoIvaRet = New System.Windows.Forms.ComboBox()
        Me.LblEspecifico = New System.Windows.Forms.Label()
        Me.TxtEspecifico = New System.Windows.Forms.TextBox()
        Me.LblNeto = New System.Windows.Forms.Label()
        Me.LblExento = New System.Windows.Forms.Label()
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
        Me.lblSerie = New System.Windows.Forms.Label()
        Me.TextBoxSerie = New System.Windows.Forms.TextBox()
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
        Me.txtIvaNRMonto = New System.Windows.Forms.TextBox()
        Me.ComboMotivoNorecuperaIva = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LblAvisoIva = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtTotalIva = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtIvaActivoFijo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtIvaUsoComun = New System.Windows.Forms.TextBox()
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
        Me.lblConceptoEspecifico2 = New System.Windows.Forms.Label()
        Me.lblExento2 = New System.Windows.Forms.Label()
        Me.TxtAnticipo = New System.Windows.Forms.TextBox()
        Me.lblAnticipo = New System.Windows.Forms.Label()
        Me.txtDescuentos = New System.Windows.Forms.TextBox()
        Me.lblDescuentos = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSubTotalCompra = New System.Windows.Forms.TextBox()
        Me.lblSubTotalCompra = New System.Windows.Forms.Label()
        Me.TxtNumerico5 = New System.Windows.Forms.TextBox()
        Me.dasdasd = New System.Windows.Forms.Label()
        Me.TxtNumerico4 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TxtNumerico3 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtNumerico2 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtNumerico1 = New System.Windows.Forms.TextBox()
        Me.lblNumerico1 = New System.Windows.Forms.Label()
        Me.TxtTexto6 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TxtTexto5 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TxtTexto4 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TxtTexto3 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtTexto2 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TxtTexto1 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.DtpFecha1 = New System.Windows.Forms.DateTimePicker()
        Me.DtpFecha2 = New System.Windows.Forms.DateTimePicker()
        Me.DtpFecha3 = New System.Windows.Forms.DateTimePicker()
        Me.PanelNoOcupados = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.ComboConceptoEspecifico2 = New System.Windows.Forms.ComboBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.TxtExento2 = New System.Windows.Forms.TextBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PanelImpuesto = New System.Windows.Forms.Panel()
        Me.AliasDoc_Especifico2 = New System.Windows.Forms.Label()
        Me.txtImpuestoValor2 = New System.Windows.Forms.TextBox()
        Me.TxtImpuestoValor = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LblConceptoEspecifico = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel46 = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TxtEspecificoRecuPie = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TxtImpuestoValorPie = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.txtOtrosTributos2Pie = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.txtOtrosTributosPie = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.txtTotalPie = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.txtRetImpRentaPie = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.txtIvaValorPie = New System.Windows.Forms.TextBox()
        Me.txtIvaPorcPie = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.txtapagarpie = New System.Windows.Forms.TextBox()
        Me.lblapagar = New System.Windows.Forms.Label()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtSubTotalPie = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmbConceptoEspecifico2Pie = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtEspecifico2Pie = New System.Windows.Forms.TextBox()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.txtIvaPie = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cmbIvaRetenidoPie = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtCredConstPie = New System.Windows.Forms.TextBox()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtTotalIvaPie = New System.Windows.Forms.TextBox()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.cmbConceptoEspecificoPie = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtEspecificoPie = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.txtSumaPie = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Panel42 = New System.Windows.Forms.Panel()
        Me.txtAnticipoPie = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtDescuentoPie = New System.Windows.Forms.TextBox()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.txtSubTotalCompraPie = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.txtNetoPie = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.txtExentoPie = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.txtExento2Pie = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Panel44 = New System.Windows.Forms.Panel()
        Me.txtIvaComisionPie = New System.Windows.Forms.TextBox()
        Me.txtExentoComisionPie = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtNetoComisionPie = New System.Windows.Forms.TextBox()
        Me.PanelConsulta = New System.Windows.Forms.Panel()
        Me.Panel45 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.SubTotal = New System.Windows.Forms.Label()
        Me.TxtSubTotal = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel8 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel9 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.TxtIvaRecuperable = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.LblCredConstruc = New System.Windows.Forms.Label()
        Me.TxtCredConstruc = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TxtIvaRet = New System.Windows.Forms.TextBox()
        Me.TxtPorcIvaRet = New System.Windows.Forms.TextBox()
        Me.LblPorcIvaRet = New System.Windows.Forms.Label()
        Me.LblIvaRet = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LblIva = New System.Windows.Forms.Label()
        Me.TxtIva = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtRetImpRenta = New System.Windows.Forms.TextBox()
        Me.lblRetImpRenta = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.txtOtrosTributos2 = New System.Windows.Forms.TextBox()
        Me.lblOtrosTributos2 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.txtOtrosTributos = New System.Windows.Forms.TextBox()
        Me.lblOtrosTributos = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PanelClases.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVClases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIvas.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelNC.SuspendLayout()
        Me.PanelNoOcupados.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.PanelImpuesto.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel46.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.Panel42.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel44.SuspendLayout()
        Me.PanelConsulta.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel8.SuspendLayout()
        Me.FlowLayoutPanel9.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'LabelCom
        Me.LabelCom.AutoSize = True
        Me.LabelCom.Location = New System.Drawing.Point(4, 3)
        Me.LabelCom.Name = "LabelCom"
        Me.LabelCom.Size = New System.Drawing.Size(60, 13)
        Me.LabelCom.TabIndex = 150007
        Me.LabelCom.Text = "Comisiones"
        'LabelCom3
        Me.LabelCom3.AutoSize = True
        Me.LabelCom3.Location = New System.Drawing.Point(10, 70)
        Me.LabelCom3.Name = "LabelCom3"
        Me.LabelCom3.Size = New System.Drawing.Size(22, 13)
        Me.LabelCom3.TabIndex = 150006
        Me.LabelCom3.Text = "Iva"
        'LabelCom2
        Me.LabelCom2.AutoSize = True
        Me.LabelCom2.Location = New System.Drawing.Point(7, 22)
        Me.LabelCom2.Name = "LabelCom2"
        Me.LabelCom2.Size = New System.Drawing.Size(40, 13)
        Me.LabelCom2.TabIndex = 150005
        Me.LabelCom2.Text = "Exento"
        'LabelCom1
        Me.LabelCom1.AutoSize = True
        Me.LabelCom1.Location = New System.Drawing.Point(9, 47)
        Me.LabelCom1.Name = "LabelCom1"
        Me.LabelCom1.Size = New System.Drawing.Size(30, 13)
        Me.LabelCom1.TabIndex = 150004
        Me.LabelCom1.Text = "Neto"
        'TxtIvaCom
        Me.TxtIvaCom.BackColor = System.Drawing.SystemColors.Control
        Me.TxtIvaCom.Location = New System.Drawing.Point(100, 68)
        Me.TxtIvaCom.MaxLength = 15
        Me.TxtIvaCom.Name = "TxtIvaCom"
        Me.TxtIvaCom.ReadOnly = True
        Me.TxtIvaCom.Size = New System.Drawing.Size(113, 20)
        Me.TxtIvaCom.TabIndex = 56
        Me.TxtIvaCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TxtExentoCom
        Me.TxtExentoCom.BackColor = System.Drawing.SystemColors.Control
        Me.TxtExentoCom.Location = New System.Drawing.Point(99, 22)
        Me.TxtExentoCom.MaxLength = 15
        Me.TxtExentoCom.Name = "TxtExentoCom"
        Me.TxtExentoCom.ReadOnly = True
        Me.TxtExentoCom.Size = New System.Drawing.Size(114, 20)
        Me.TxtExentoCom.TabIndex = 54
        Me.TxtExentoCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TxtNetoCom
        Me.TxtNetoCom.BackColor = System.Drawing.SystemColors.Control
        Me.TxtNetoCom.Location = New System.Drawing.Point(99, 45)
        Me.TxtNetoCom.MaxLength = 15
        Me.TxtNetoCom.Name = "TxtNetoCom"
        Me.TxtNetoCom.ReadOnly = True
        Me.TxtNetoCom.Size = New System.Drawing.Size(114, 20)
        Me.TxtNetoCom.TabIndex = 55
        Me.TxtNetoCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(5, 4)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 13)
        Me.Label24.TabIndex = 15075
        Me.Label24.Text = "Espec.Recupera"
        'TxtEspecificoRecu
        Me.TxtEspecificoRecu.Location = New System.Drawing.Point(6, 20)
        Me.TxtEspecificoRecu.MaxLength = 15
        Me.TxtEspecificoRecu.Name = "TxtEspecificoRecu"
        Me.TxtEspecificoRecu.ReadOnly = True
        Me.TxtEspecificoRecu.Size = New System.Drawing.Size(94, 20)
        Me.TxtEspecificoRecu.TabIndex = 57
        Me.TxtEspecificoRecu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'ComboConceptoEspecifico
        Me.ComboConceptoEspecifico.BackColor = System.Drawing.SystemColors.Window
        Me.ComboConceptoEspecifico.Enabled = False
        Me.ComboConceptoEspecifico.FormattingEnabled = True
        Me.ComboConceptoEspecifico.ItemHeight = 13
        Me.ComboConceptoEspecifico.Location = New System.Drawing.Point(3, 22)
        Me.ComboConceptoEspecifico.Name = "ComboConceptoEspecifico"
        Me.ComboConceptoEspecifico.Size = New System.Drawing.Size(205, 21)
        Me.ComboConceptoEspecifico.TabIndex = 47
        'LblConceptoIvaRet
        Me.LblConceptoIvaRet.AutoSize = True
        Me.LblConceptoIvaRet.Location = New System.Drawing.Point(3, 5)
        Me.LblConceptoIvaRet.Name = "LblConceptoIvaRet"
        Me.LblConceptoIvaRet.Size = New System.Drawing.Size(119, 13)
        Me.LblConceptoIvaRet.TabIndex = 15070
        Me.LblConceptoIvaRet.Text = "Concepto IVA Retenido"
        'ComboConceptoIvaRet
        Me.ComboConceptoIvaRet.BackColor = System.Drawing.SystemColors.Window
        Me.ComboConceptoIvaRet.Enabled = False
        Me.ComboConceptoIvaRet.FormattingEnabled = True
        Me.ComboConceptoIvaRet.ItemHeight = 13
        Me.ComboConceptoIvaRet.Location = New System.Drawing.Point(4, 21)
        Me.ComboConceptoIvaRet.Name = "ComboConceptoIvaRet"
        Me.ComboConceptoIvaRet.Size = New System.Drawing.Size(211, 21)
        Me.ComboConceptoIvaRet.TabIndex = 42
        'LblEspecifico
        Me.LblEspecifico.AutoSize = True
        Me.LblEspecifico.Location = New System.Drawing.Point(3, 5)
        Me.LblEspecifico.Name = "LblEspecifico"
        Me.LblEspecifico.Size = New System.Drawing.Size(59, 13)
        Me.LblEspecifico.TabIndex = 15025
        Me.LblEspecifico.Text = "Especifico."
        'TxtEspecifico
        Me.TxtEspecifico.Location = New System.Drawing.Point(97, 3)
        Me.TxtEspecifico.MaxLength = 15
        Me.TxtEspecifico.Name = "TxtEspecifico"
        Me.TxtEspecifico.ReadOnly = True
        Me.TxtEspecifico.Size = New System.Drawing.Size(116, 20)
        Me.TxtEspecifico.TabIndex = 40
        Me.TxtEspecifico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LblNeto
        Me.LblNeto.AutoSize = True
        Me.LblNeto.Location = New System.Drawing.Point(4, 7)
        Me.LblNeto.Name = "LblNeto"
        Me.LblNeto.Size = New System.Drawing.Size(30, 13)
        Me.LblNeto.TabIndex = 39
        Me.LblNeto.Text = "Neto"
        'LblExento
        Me.LblExento.AutoSize = True
        Me.LblExento.Location = New System.Drawing.Point(3, 6)
        Me.LblExento.Name = "LblExento"
        Me.LblExento.Size = New System.Drawing.Size(40, 13)
        Me.LblExento.TabIndex = 38
        Me.LblExento.Text = "Exento"
        'TxtNeto
        Me.TxtNeto.Location = New System.Drawing.Point(97, 4)
        Me.TxtNeto.MaxLength = 15
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(115, 20)
        Me.TxtNeto.TabIndex = 36
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TxtExento
        Me.TxtExento.Location = New System.Drawing.Point(97, 3)
        Me.TxtExento.MaxLength = 15
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.ReadOnly = True
        Me.TxtExento.Size = New System.Drawing.Size(115, 20)
        Me.TxtExento.TabIndex = 35
        Me.TxtExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LblSuma
        Me.LblSuma.AutoSize = True
        Me.LblSuma.Location = New System.Drawing.Point(3, 6)
        Me.LblSuma.Name = "LblSuma"
        Me.LblSuma.Size = New System.Drawing.Size(34, 13)
        Me.LblSuma.TabIndex = 32
        Me.LblSuma.Text = "Suma"
        'TxtSuma
        Me.TxtSuma.Location = New System.Drawing.Point(97, 2)
        Me.TxtSuma.MaxLength = 15
        Me.TxtSuma.Name = "TxtSuma"
        Me.TxtSuma.ReadOnly = True
        Me.TxtSuma.Size = New System.Drawing.Size(115, 20)
        Me.TxtSuma.TabIndex = 37
        Me.TxtSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'ButtonAdjuntos
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(508, 55)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 13
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        'ButtonNotas
        Me.ButtonNotas.Location = New System.Drawing.Point(441, 56)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 12
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        'PanelClases
        Me.PanelClases.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelClases.Controls.Add(Me.ButtonRecDuplicar)
        Me.PanelClases.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelClases.Controls.Add(Me.ButtonRecEditar)
        Me.PanelClases.Controls.Add(Me.ButtonRecNueva)
        Me.PanelClases.Location = New System.Drawing.Point(772, 264)
        Me.PanelClases.Name = "PanelClases"
        Me.PanelClases.Size = New System.Drawing.Size(77, 155)
        Me.PanelClases.TabIndex = 155
        'ButtonRecDuplicar
        Me.ButtonRecDuplicar.Location = New System.Drawing.Point(8, 115)
        Me.ButtonRecDuplicar.Name = "ButtonRecDuplicar"
        Me.ButtonRecDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecDuplicar.TabIndex = 20
        Me.ButtonRecDuplicar.Text = "Duplicar"
        Me.ButtonRecDuplicar.UseVisualStyleBackColor = True
        'ButtonRecBorrar
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(6, 78)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 19
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        'ButtonRecEditar
        Me.ButtonRecEditar.Location = New System.Drawing.Point(6, 52)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 18
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        'ButtonRecNueva
        Me.ButtonRecNueva.Location = New System.Drawing.Point(6, 26)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 22
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        'PanelCabeza
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.lblSerie)
        Me.PanelCabeza.Controls.Add(Me.TextBoxSerie)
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
        'lblSerie
        Me.lblSerie.AutoSize = True
        Me.lblSerie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSerie.Location = New System.Drawing.Point(1, 61)
        Me.lblSerie.Name = "lblSerie"
        Me.lblSerie.Size = New System.Drawing.Size(43, 13)
        Me.lblSerie.TabIndex = 159512
        Me.lblSerie.Text = "N°Serie"
        'TextBoxSerie
        Me.TextBoxSerie.Location = New System.Drawing.Point(64, 59)
        Me.TextBoxSerie.MaxLength = 15
        Me.TextBoxSerie.Name = "TextBoxSerie"
        Me.TextBoxSerie.Size = New System.Drawing.Size(83, 20)
        Me.TextBoxSerie.TabIndex = 159513
        Me.TextBoxSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'ComboSupermercado
        Me.ComboSupermercado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSupermercado.FormattingEnabled = True
        Me.ComboSupermercado.Location = New System.Drawing.Point(576, 84)
        Me.ComboSupermercado.Name = "ComboSupermercado"
        Me.ComboSupermercado.Size = New System.Drawing.Size(95, 21)
        Me.ComboSupermercado.TabIndex = 159511
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(479, 88)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(91, 13)
        Me.Label31.TabIndex = 159510
        Me.Label31.Text = "Es Supermercado"
        'DTPFechaPago
        Me.DTPFechaPago.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaPago.Location = New System.Drawing.Point(370, 84)
        Me.DTPFechaPago.Name = "DTPFechaPago"
        Me.DTPFechaPago.Size = New System.Drawing.Size(102, 20)
        Me.DTPFechaPago.TabIndex = 11
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(302, 64)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(68, 13)
        Me.Label30.TabIndex = 159509
        Me.Label30.Text = "F.Recepción"
        'DTPFEmision
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(369, 59)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(105, 20)
        Me.DTPFEmision.TabIndex = 9
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(302, 87)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 13)
        Me.Label29.TabIndex = 159508
        Me.Label29.Text = "Fecha Pago"
        'ButtonAyudaFormaPago
        Me.ButtonAyudaFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFormaPago.Location = New System.Drawing.Point(810, 59)
        Me.ButtonAyudaFormaPago.Name = "ButtonAyudaFormaPago"
        Me.ButtonAyudaFormaPago.Size = New System.Drawing.Size(22, 19)
        Me.ButtonAyudaFormaPago.TabIndex = 10
        Me.ButtonAyudaFormaPago.Text = "?"
        Me.ButtonAyudaFormaPago.UseVisualStyleBackColor = True
        'TxtFormaPago
        Me.TxtFormaPago.Location = New System.Drawing.Point(546, 59)
        Me.TxtFormaPago.MaxLength = 15
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.ReadOnly = True
        Me.TxtFormaPago.Size = New System.Drawing.Size(259, 20)
        Me.TxtFormaPago.TabIndex = 159504
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(479, 63)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 13)
        Me.Label26.TabIndex = 159505
        Me.Label26.Text = "Forma Pago"
        'DTPFechaDoc
        Me.DTPFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDoc.Location = New System.Drawing.Point(64, 83)
        Me.DTPFechaDoc.Name = "DTPFechaDoc"
        Me.DTPFechaDoc.Size = New System.Drawing.Size(93, 20)
        Me.DTPFechaDoc.TabIndex = 7
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(1, 86)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 150012
        Me.Label21.Text = "F.Emisión"
        'ComboTipoDoc
        Me.ComboTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(64, 10)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(232, 21)
        Me.ComboTipoDoc.TabIndex = 2
        'TxtAno
        Me.TxtAno.Location = New System.Drawing.Point(800, 33)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(32, 20)
        Me.TxtAno.TabIndex = 502
        'TxtMes
        Me.TxtMes.Location = New System.Drawing.Point(724, 33)
        Me.TxtMes.Name = "TxtMes"
        Me.TxtMes.ReadOnly = True
        Me.TxtMes.Size = New System.Drawing.Size(32, 20)
        Me.TxtMes.TabIndex = 501
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(768, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 15020
        Me.Label19.Text = "Año"
        'TxtTipoDigitacion
        Me.TxtTipoDigitacion.Location = New System.Drawing.Point(724, 7)
        Me.TxtTipoDigitacion.Name = "TxtTipoDigitacion"
        Me.TxtTipoDigitacion.ReadOnly = True
        Me.TxtTipoDigitacion.Size = New System.Drawing.Size(108, 20)
        Me.TxtTipoDigitacion.TabIndex = 159503
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(655, 11)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 13)
        Me.Label28.TabIndex = 15021
        Me.Label28.Text = "Digitacion"
        'LblTipoDoc
        Me.LblTipoDoc.AutoSize = True
        Me.LblTipoDoc.Location = New System.Drawing.Point(1, 13)
        Me.LblTipoDoc.Name = "LblTipoDoc"
        Me.LblTipoDoc.Size = New System.Drawing.Size(57, 13)
        Me.LblTipoDoc.TabIndex = 150013
        Me.LblTipoDoc.Text = "Tipo Doct."
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1, 111)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 15010
        Me.Label16.Text = "Descripcion"
        'ButtonAyudaPersona
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(222, 35)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(22, 19)
        Me.ButtonAyudaPersona.TabIndex = 4
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        'TxtNombre
        Me.TxtNombre.Location = New System.Drawing.Point(312, 34)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(374, 20)
        Me.TxtNombre.TabIndex = 15024
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(254, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 150016
        Me.Label7.Text = "Nombre"
        'TxtRut
        Me.TxtRut.Location = New System.Drawing.Point(64, 35)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(149, 20)
        Me.TxtRut.TabIndex = 3
        'lblRut
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(1, 39)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(34, 13)
        Me.lblRut.TabIndex = 15011
        Me.lblRut.Text = "lblRut"
        'TxtIdPer
        Me.TxtIdPer.Location = New System.Drawing.Point(50, 35)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(52, 20)
        Me.TxtIdPer.TabIndex = 15023
        Me.TxtIdPer.Visible = False
        'DTPFechaVence
        Me.DTPFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVence.Location = New System.Drawing.Point(212, 83)
        Me.DTPFechaVence.Name = "DTPFechaVence"
        Me.DTPFechaVence.Size = New System.Drawing.Size(85, 20)
        Me.DTPFechaVence.TabIndex = 8
        'TxtNroCorr
        Me.TxtNroCorr.Location = New System.Drawing.Point(553, 10)
        Me.TxtNroCorr.Name = "TxtNroCorr"
        Me.TxtNroCorr.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroCorr.TabIndex = 22
        Me.TxtNroCorr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(494, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 150018
        Me.Label14.Text = "Correlativo"
        'TxtDescripcion
        Me.TxtDescripcion.Location = New System.Drawing.Point(64, 109)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(768, 20)
        Me.TxtDescripcion.TabIndex = 12
        'TxtNroDoc
        Me.TxtNroDoc.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNroDoc.Location = New System.Drawing.Point(194, 59)
        Me.TxtNroDoc.MaxLength = 15
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(93, 20)
        Me.TxtNroDoc.TabIndex = 5
        Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(692, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 13)
        Me.Label15.TabIndex = 15019
        Me.Label15.Text = "Mes"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(162, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 150017
        Me.Label3.Text = "F.Vence"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(151, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 150004
        Me.Label2.Text = "NºDoct."
        'TxtIdLibroCabeza
        Me.TxtIdLibroCabeza.Location = New System.Drawing.Point(189, 60)
        Me.TxtIdLibroCabeza.Name = "TxtIdLibroCabeza"
        Me.TxtIdLibroCabeza.ReadOnly = True
        Me.TxtIdLibroCabeza.Size = New System.Drawing.Size(62, 20)
        Me.TxtIdLibroCabeza.TabIndex = 15022
        Me.TxtIdLibroCabeza.Visible = False
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(368, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 13)
        Me.Label18.TabIndex = 150015
        Me.Label18.Text = "Total Doct."
        Me.Label18.Visible = False
        'TxtTotalDoc
        Me.TxtTotalDoc.Location = New System.Drawing.Point(431, 16)
        Me.TxtTotalDoc.MaxLength = 15
        Me.TxtTotalDoc.Name = "TxtTotalDoc"
        Me.TxtTotalDoc.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalDoc.TabIndex = 6
        Me.TxtTotalDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalDoc.Visible = False
        'LblAccion
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(23, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 153
        Me.LblAccion.Text = "Accion"
        'ButtonEliminar
        Me.ButtonEliminar.Location = New System.Drawing.Point(77, 55)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 10
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        'ButtonImprimir
        Me.ButtonImprimir.Location = New System.Drawing.Point(236, 55)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 11
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        'ButtonNuevo
        Me.ButtonNuevo.Location = New System.Drawing.Point(7, 55)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 2
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        'ButtonEditar
        Me.ButtonEditar.Location = New System.Drawing.Point(778, 55)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 14
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 248)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 13)
        Me.Label13.TabIndex = 152
        Me.Label13.Text = "Contabilización"
        'ButtonGrabar
        Me.ButtonGrabar.Location = New System.Drawing.Point(847, 55)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 28
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        'DGVClases
        Me.DGVClases.AllowUserToAddRows = False
        Me.DGVClases.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVClases.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVClases.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdLibroDetalle, Me.TipoTotal, Me.CuentaContable, Me.Nombre, Me.Clasificador, Me.Descripcion, Me.CResultado, Me.Valor})
        Me.DGVClases.Location = New System.Drawing.Point(7, 264)
        Me.DGVClases.Name = "DGVClases"
        Me.DGVClases.ReadOnly = True
        Me.DGVClases.RowHeadersWidth = 11
        Me.DGVClases.Size = New System.Drawing.Size(758, 155)
        Me.DGVClases.TabIndex = 144
        'IdLibroDetalle
        Me.IdLibroDetalle.DataPropertyName = "IdLibroDetalle"
        Me.IdLibroDetalle.HeaderText = "IdLibroDetalle"
        Me.IdLibroDetalle.Name = "IdLibroDetalle"
        Me.IdLibroDetalle.ReadOnly = True
        Me.IdLibroDetalle.Visible = False
        'TipoTotal
        Me.TipoTotal.DataPropertyName = "TipoTotal"
        Me.TipoTotal.HeaderText = "Tipo"
        Me.TipoTotal.Name = "TipoTotal"
        Me.TipoTotal.ReadOnly = True
        Me.TipoTotal.Width = 60
        'CuentaContable
        Me.CuentaContable.DataPropertyName = "CuentaContable"
        Me.CuentaContable.HeaderText = "Cuenta"
        Me.CuentaContable.Name = "CuentaContable"
        Me.CuentaContable.ReadOnly = True
        Me.CuentaContable.Width = 70
        'Nombre
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre Cuenta"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 150
        'Clasificador
        Me.Clasificador.DataPropertyName = "Clasificador"
        Me.Clasificador.HeaderText = "Clasificador"
        Me.Clasificador.Name = "Clasificador"
        Me.Clasificador.ReadOnly = True
        Me.Clasificador.Width = 70
        'Descripcion
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 200
        'CResultado
        Me.CResultado.DataPropertyName = "CResultado"
        Me.CResultado.HeaderText = "C.Resultado"
        Me.CResultado.Name = "CResultado"
        Me.CResultado.ReadOnly = True
        Me.CResultado.Width = 80
        'Valor
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle1
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 90
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(746, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(284, 23)
        Me.Label1.TabIndex = 148
        Me.Label1.Text = "Documento de Compra Edicion"
        'PanelIvas
        Me.PanelIvas.Controls.Add(Me.LblAvisoIva2)
        Me.PanelIvas.Controls.Add(Me.Label8)
        Me.PanelIvas.Controls.Add(Me.TxtCodMotivo)
        Me.PanelIvas.Controls.Add(Me.txtIvaNRMonto)
        Me.PanelIvas.Controls.Add(Me.ComboMotivoNorecuperaIva)
        Me.PanelIvas.Controls.Add(Me.Label25)
        Me.PanelIvas.Controls.Add(Me.LblAvisoIva)
        Me.PanelIvas.Controls.Add(Me.Label5)
        Me.PanelIvas.Controls.Add(Me.TxtTotalIva)
        Me.PanelIvas.Controls.Add(Me.Label22)
        Me.PanelIvas.Controls.Add(Me.Label23)
        Me.PanelIvas.Controls.Add(Me.TxtIvaActivoFijo)
        Me.PanelIvas.Controls.Add(Me.Label27)
        Me.PanelIvas.Controls.Add(Me.TxtIvaUsoComun)
        Me.PanelIvas.Controls.Add(Me.Label9)
        Me.PanelIvas.Location = New System.Drawing.Point(3, 3)
        Me.PanelIvas.Name = "PanelIvas"
        Me.PanelIvas.Size = New System.Drawing.Size(219, 216)
        Me.PanelIvas.TabIndex = 160
        'LblAvisoIva2
        Me.LblAvisoIva2.AutoSize = True
        Me.LblAvisoIva2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoIva2.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoIva2.Location = New System.Drawing.Point(12, 196)
        Me.LblAvisoIva2.Name = "LblAvisoIva2"
        Me.LblAvisoIva2.Size = New System.Drawing.Size(166, 13)
        Me.LblAvisoIva2.TabIndex = 512
        Me.LblAvisoIva2.Text = "Aviso estado de total de iva"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 511
        Me.Label8.Text = "Código"
        Me.Label8.Visible = False
        'TxtCodMotivo
        Me.TxtCodMotivo.Location = New System.Drawing.Point(114, 212)
        Me.TxtCodMotivo.MaxLength = 15
        Me.TxtCodMotivo.Name = "TxtCodMotivo"
        Me.TxtCodMotivo.ReadOnly = True
        Me.TxtCodMotivo.Size = New System.Drawing.Size(85, 20)
        Me.TxtCodMotivo.TabIndex = 510
        Me.TxtCodMotivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCodMotivo.Visible = False
        'txtIvaNRMonto
        Me.txtIvaNRMonto.Location = New System.Drawing.Point(125, 75)
        Me.txtIvaNRMonto.MaxLength = 15
        Me.txtIvaNRMonto.Name = "txtIvaNRMonto"
        Me.txtIvaNRMonto.Size = New System.Drawing.Size(88, 20)
        Me.txtIvaNRMonto.TabIndex = 56
        Me.txtIvaNRMonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'ComboMotivoNorecuperaIva
        Me.ComboMotivoNorecuperaIva.FormattingEnabled = True
        Me.ComboMotivoNorecuperaIva.ItemHeight = 13
        Me.ComboMotivoNorecuperaIva.Location = New System.Drawing.Point(7, 151)
        Me.ComboMotivoNorecuperaIva.Name = "ComboMotivoNorecuperaIva"
        Me.ComboMotivoNorecuperaIva.Size = New System.Drawing.Size(205, 21)
        Me.ComboMotivoNorecuperaIva.TabIndex = 58
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 135)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(147, 13)
        Me.Label25.TabIndex = 15080
        Me.Label25.Text = "Motivo No Recuperables"
        'LblAvisoIva
        Me.LblAvisoIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoIva.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoIva.Location = New System.Drawing.Point(12, 175)
        Me.LblAvisoIva.Name = "LblAvisoIva"
        Me.LblAvisoIva.Size = New System.Drawing.Size(187, 13)
        Me.LblAvisoIva.TabIndex = 47
        Me.LblAvisoIva.Text = "Aviso estado de total de iva"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "Total IVA"
        'TxtTotalIva
        Me.TxtTotalIva.Enabled = False
        Me.TxtTotalIva.Location = New System.Drawing.Point(125, 105)
        Me.TxtTotalIva.MaxLength = 15
        Me.TxtTotalIva.Name = "TxtTotalIva"
        Me.TxtTotalIva.ReadOnly = True
        Me.TxtTotalIva.Size = New System.Drawing.Size(88, 20)
        Me.TxtTotalIva.TabIndex = 61
        Me.TxtTotalIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 31)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 13)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Activo Fijo"
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 78)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 13)
        Me.Label23.TabIndex = 39
        Me.Label23.Text = "Monto Iva No Recup."
        'TxtIvaActivoFijo
        Me.TxtIvaActivoFijo.Location = New System.Drawing.Point(125, 29)
        Me.TxtIvaActivoFijo.MaxLength = 15
        Me.TxtIvaActivoFijo.Name = "TxtIvaActivoFijo"
        Me.TxtIvaActivoFijo.Size = New System.Drawing.Size(88, 20)
        Me.TxtIvaActivoFijo.TabIndex = 52
        Me.TxtIvaActivoFijo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(4, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(62, 13)
        Me.Label27.TabIndex = 32
        Me.Label27.Text = "Uso Comun"
        'TxtIvaUsoComun
        Me.TxtIvaUsoComun.Location = New System.Drawing.Point(125, 52)
        Me.TxtIvaUsoComun.MaxLength = 15
        Me.TxtIvaUsoComun.Name = "TxtIvaUsoComun"
        Me.TxtIvaUsoComun.Size = New System.Drawing.Size(88, 20)
        Me.TxtIvaUsoComun.TabIndex = 54
        Me.TxtIvaUsoComun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 13)
        Me.Label9.TabIndex = 161
        Me.Label9.Text = "Desglose de IVA"
        'LblAvisoTotal
        Me.LblAvisoTotal.AutoSize = True
        Me.LblAvisoTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoTotal.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoTotal.Location = New System.Drawing.Point(471, 244)
        Me.LblAvisoTotal.Name = "LblAvisoTotal"
        Me.LblAvisoTotal.Size = New System.Drawing.Size(166, 13)
        Me.LblAvisoTotal.TabIndex = 162
        Me.LblAvisoTotal.Text = "Aviso estado de total de iva"
        'ButtonVerCentralizacion
        Me.ButtonVerCentralizacion.Location = New System.Drawing.Point(642, 55)
        Me.ButtonVerCentralizacion.Name = "ButtonVerCentralizacion"
        Me.ButtonVerCentralizacion.Size = New System.Drawing.Size(107, 20)
        Me.ButtonVerCentralizacion.TabIndex = 163
        Me.ButtonVerCentralizacion.Text = "Ver Centralizacion"
        Me.ButtonVerCentralizacion.UseVisualStyleBackColor = True
        'ButtonCentralizar
        Me.ButtonCentralizar.Location = New System.Drawing.Point(966, 55)
        Me.ButtonCentralizar.Name = "ButtonCentralizar"
        Me.ButtonCentralizar.Size = New System.Drawing.Size(104, 20)
        Me.ButtonCentralizar.TabIndex = 40
        Me.ButtonCentralizar.Text = "Centralizar"
        Me.ButtonCentralizar.UseVisualStyleBackColor = True
        'Panel1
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
        'ButtonAprobado
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(147, 29)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 177
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        'TxtEstadoAprobado
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(57, 29)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoAprobado.TabIndex = 505
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 175
        Me.Label10.Text = "Aprobado"
        'ButtonEstado
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(147, 3)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 174
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        'TxtEstadoCont
        Me.TxtEstadoCont.Location = New System.Drawing.Point(57, 3)
        Me.TxtEstadoCont.Name = "TxtEstadoCont"
        Me.TxtEstadoCont.ReadOnly = True
        Me.TxtEstadoCont.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoCont.TabIndex = 504
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 172
        Me.Label4.Text = "Estado"
        'ButtonAyuda
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1045, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        'ButtonImpFormato
        Me.ButtonImpFormato.Location = New System.Drawing.Point(305, 55)
        Me.ButtonImpFormato.Name = "ButtonImpFormato"
        Me.ButtonImpFormato.Size = New System.Drawing.Size(93, 20)
        Me.ButtonImpFormato.TabIndex = 405
        Me.ButtonImpFormato.Text = "Imprimir Formato"
        Me.ButtonImpFormato.UseVisualStyleBackColor = True
        'PanelNC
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
        'ButtonGrabarRef
        Me.ButtonGrabarRef.Location = New System.Drawing.Point(622, 3)
        Me.ButtonGrabarRef.Name = "ButtonGrabarRef"
        Me.ButtonGrabarRef.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabarRef.TabIndex = 26
        Me.ButtonGrabarRef.Text = "Grabar"
        Me.ButtonGrabarRef.UseVisualStyleBackColor = True
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(164, 13)
        Me.Label12.TabIndex = 418
        Me.Label12.Text = "Documento al que aplica N.Cred."
        'ButtonAyudaReferencia
        Me.ButtonAyudaReferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaReferencia.Location = New System.Drawing.Point(573, 3)
        Me.ButtonAyudaReferencia.Name = "ButtonAyudaReferencia"
        Me.ButtonAyudaReferencia.Size = New System.Drawing.Size(22, 19)
        Me.ButtonAyudaReferencia.TabIndex = 24
        Me.ButtonAyudaReferencia.Text = "?"
        Me.ButtonAyudaReferencia.UseVisualStyleBackColor = True
        'TxtTipoRef
        Me.TxtTipoRef.Location = New System.Drawing.Point(236, 2)
        Me.TxtTipoRef.MaxLength = 15
        Me.TxtTipoRef.Name = "TxtTipoRef"
        Me.TxtTipoRef.ReadOnly = True
        Me.TxtTipoRef.Size = New System.Drawing.Size(173, 20)
        Me.TxtTipoRef.TabIndex = 417
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(176, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 416
        Me.Label11.Text = "Tipo Dco."
        'TxtNroRef
        Me.TxtNroRef.Location = New System.Drawing.Point(478, 2)
        Me.TxtNroRef.MaxLength = 15
        Me.TxtNroRef.Name = "TxtNroRef"
        Me.TxtNroRef.ReadOnly = True
        Me.TxtNroRef.Size = New System.Drawing.Size(89, 20)
        Me.TxtNroRef.TabIndex = 413
        Me.TxtNroRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(419, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 414
        Me.Label17.Text = "NºDoc"
        'TxtIdLibroRef
        Me.TxtIdLibroRef.Location = New System.Drawing.Point(468, 2)
        Me.TxtIdLibroRef.Name = "TxtIdLibroRef"
        Me.TxtIdLibroRef.ReadOnly = True
        Me.TxtIdLibroRef.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdLibroRef.TabIndex = 415
        Me.TxtIdLibroRef.Visible = False
        'ButtonAnular
        Me.ButtonAnular.Location = New System.Drawing.Point(147, 55)
        Me.ButtonAnular.Name = "ButtonAnular"
        Me.ButtonAnular.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAnular.TabIndex = 413
        Me.ButtonAnular.Text = "Anular"
        Me.ButtonAnular.UseVisualStyleBackColor = True
        'btnverdte
        Me.btnverdte.Location = New System.Drawing.Point(575, 55)
        Me.btnverdte.Name = "btnverdte"
        Me.btnverdte.Size = New System.Drawing.Size(64, 20)
        Me.btnverdte.TabIndex = 414
        Me.btnverdte.Text = "Ver DTE"
        Me.btnverdte.UseVisualStyleBackColor = True
        'lblConceptoEspecifico2
        Me.lblConceptoEspecifico2.AutoSize = True
        Me.lblConceptoEspecifico2.ForeColor = System.Drawing.Color.Black
        Me.lblConceptoEspecifico2.Location = New System.Drawing.Point(3, 5)
        Me.lblConceptoEspecifico2.Name = "lblConceptoEspecifico2"
        Me.lblConceptoEspecifico2.Size = New System.Drawing.Size(53, 13)
        Me.lblConceptoEspecifico2.TabIndex = 150043
        Me.lblConceptoEspecifico2.Text = "Concepto"
        'lblExento2
        Me.lblExento2.AutoSize = True
        Me.lblExento2.ForeColor = System.Drawing.Color.Black
        Me.lblExento2.Location = New System.Drawing.Point(3, 6)
        Me.lblExento2.Name = "lblExento2"
        Me.lblExento2.Size = New System.Drawing.Size(49, 13)
        Me.lblExento2.TabIndex = 150045
        Me.lblExento2.Text = "Exento 2"
        'TxtAnticipo
        Me.TxtAnticipo.Location = New System.Drawing.Point(97, 2)
        Me.TxtAnticipo.Name = "TxtAnticipo"
        Me.TxtAnticipo.ReadOnly = True
        Me.TxtAnticipo.Size = New System.Drawing.Size(115, 20)
        Me.TxtAnticipo.TabIndex = 39
        Me.TxtAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblAnticipo
        Me.lblAnticipo.AutoSize = True
        Me.lblAnticipo.ForeColor = System.Drawing.Color.Black
        Me.lblAnticipo.Location = New System.Drawing.Point(3, 5)
        Me.lblAnticipo.Name = "lblAnticipo"
        Me.lblAnticipo.Size = New System.Drawing.Size(45, 13)
        Me.lblAnticipo.TabIndex = 150049
        Me.lblAnticipo.Text = "Anticipo"
        'txtDescuentos
        Me.txtDescuentos.Location = New System.Drawing.Point(97, 2)
        Me.txtDescuentos.Name = "txtDescuentos"
        Me.txtDescuentos.ReadOnly = True
        Me.txtDescuentos.Size = New System.Drawing.Size(115, 20)
        Me.txtDescuentos.TabIndex = 38
        Me.txtDescuentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblDescuentos
        Me.lblDescuentos.AutoSize = True
        Me.lblDescuentos.ForeColor = System.Drawing.Color.Black
        Me.lblDescuentos.Location = New System.Drawing.Point(4, 6)
        Me.lblDescuentos.Name = "lblDescuentos"
        Me.lblDescuentos.Size = New System.Drawing.Size(64, 13)
        Me.lblDescuentos.TabIndex = 150051
        Me.lblDescuentos.Text = "Descuentos"
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label36.Location = New System.Drawing.Point(36, 34)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 13)
        Me.Label36.TabIndex = 150063
        Me.Label36.Text = "lblFecha2"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label37.Location = New System.Drawing.Point(36, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 13)
        Me.Label37.TabIndex = 150061
        Me.Label37.Text = "lblFecha1"
        'txtSubTotalCompra
        Me.txtSubTotalCompra.Location = New System.Drawing.Point(97, 2)
        Me.txtSubTotalCompra.Name = "txtSubTotalCompra"
        Me.txtSubTotalCompra.ReadOnly = True
        Me.txtSubTotalCompra.Size = New System.Drawing.Size(115, 20)
        Me.txtSubTotalCompra.TabIndex = 33
        Me.txtSubTotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblSubTotalCompra
        Me.lblSubTotalCompra.AutoSize = True
        Me.lblSubTotalCompra.ForeColor = System.Drawing.Color.Black
        Me.lblSubTotalCompra.Location = New System.Drawing.Point(3, 7)
        Me.lblSubTotalCompra.Name = "lblSubTotalCompra"
        Me.lblSubTotalCompra.Size = New System.Drawing.Size(89, 13)
        Me.lblSubTotalCompra.TabIndex = 150053
        Me.lblSubTotalCompra.Text = "SubTotal Compra"
        'TxtNumerico5
        Me.TxtNumerico5.Location = New System.Drawing.Point(106, 148)
        Me.TxtNumerico5.Name = "TxtNumerico5"
        Me.TxtNumerico5.Size = New System.Drawing.Size(228, 20)
        Me.TxtNumerico5.TabIndex = 150088
        'dasdasd
        Me.dasdasd.AutoSize = True
        Me.dasdasd.ForeColor = System.Drawing.Color.DodgerBlue
        Me.dasdasd.Location = New System.Drawing.Point(20, 153)
        Me.dasdasd.Name = "dasdasd"
        Me.dasdasd.Size = New System.Drawing.Size(68, 13)
        Me.dasdasd.TabIndex = 150087
        Me.dasdasd.Text = "lblNumerico5"
        'TxtNumerico4
        Me.TxtNumerico4.Location = New System.Drawing.Point(106, 123)
        Me.TxtNumerico4.Name = "TxtNumerico4"
        Me.TxtNumerico4.Size = New System.Drawing.Size(228, 20)
        Me.TxtNumerico4.TabIndex = 150086
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label43.Location = New System.Drawing.Point(20, 128)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(68, 13)
        Me.Label43.TabIndex = 150085
        Me.Label43.Text = "lblNumerico4"
        'TxtNumerico3
        Me.TxtNumerico3.Location = New System.Drawing.Point(106, 97)
        Me.TxtNumerico3.Name = "TxtNumerico3"
        Me.TxtNumerico3.Size = New System.Drawing.Size(228, 20)
        Me.TxtNumerico3.TabIndex = 150084
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label44.Location = New System.Drawing.Point(20, 102)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(68, 13)
        Me.Label44.TabIndex = 150083
        Me.Label44.Text = "lblNumerico3"
        'TxtNumerico2
        Me.TxtNumerico2.Location = New System.Drawing.Point(106, 70)
        Me.TxtNumerico2.Name = "TxtNumerico2"
        Me.TxtNumerico2.Size = New System.Drawing.Size(228, 20)
        Me.TxtNumerico2.TabIndex = 150082
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label45.Location = New System.Drawing.Point(20, 75)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(68, 13)
        Me.Label45.TabIndex = 150081
        Me.Label45.Text = "lblNumerico2"
        'TxtNumerico1
        Me.TxtNumerico1.Location = New System.Drawing.Point(106, 44)
        Me.TxtNumerico1.Name = "TxtNumerico1"
        Me.TxtNumerico1.Size = New System.Drawing.Size(228, 20)
        Me.TxtNumerico1.TabIndex = 150080
        'lblNumerico1
        Me.lblNumerico1.AutoSize = True
        Me.lblNumerico1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblNumerico1.Location = New System.Drawing.Point(20, 49)
        Me.lblNumerico1.Name = "lblNumerico1"
        Me.lblNumerico1.Size = New System.Drawing.Size(68, 13)
        Me.lblNumerico1.TabIndex = 150079
        Me.lblNumerico1.Text = "lblNumerico1"
        'TxtTexto6
        Me.TxtTexto6.Location = New System.Drawing.Point(95, 138)
        Me.TxtTexto6.Name = "TxtTexto6"
        Me.TxtTexto6.Size = New System.Drawing.Size(228, 20)
        Me.TxtTexto6.TabIndex = 150078
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label47.Location = New System.Drawing.Point(9, 143)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(50, 13)
        Me.Label47.TabIndex = 150077
        Me.Label47.Text = "lblTexto6"
        'TxtTexto5
        Me.TxtTexto5.Location = New System.Drawing.Point(95, 112)
        Me.TxtTexto5.Name = "TxtTexto5"
        Me.TxtTexto5.Size = New System.Drawing.Size(228, 20)
        Me.TxtTexto5.TabIndex = 150076
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label48.Location = New System.Drawing.Point(9, 117)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(50, 13)
        Me.Label48.TabIndex = 150075
        Me.Label48.Text = "lblTexto5"
        'TxtTexto4
        Me.TxtTexto4.Location = New System.Drawing.Point(95, 87)
        Me.TxtTexto4.Name = "TxtTexto4"
        Me.TxtTexto4.Size = New System.Drawing.Size(228, 20)
        Me.TxtTexto4.TabIndex = 150074
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label49.Location = New System.Drawing.Point(9, 92)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(50, 13)
        Me.Label49.TabIndex = 150073
        Me.Label49.Text = "lblTexto4"
        'TxtTexto3
        Me.TxtTexto3.Location = New System.Drawing.Point(95, 61)
        Me.TxtTexto3.Name = "TxtTexto3"
        Me.TxtTexto3.Size = New System.Drawing.Size(228, 20)
        Me.TxtTexto3.TabIndex = 150072
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label50.Location = New System.Drawing.Point(9, 66)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(50, 13)
        Me.Label50.TabIndex = 150071
        Me.Label50.Text = "lblTexto3"
        'TxtTexto2
        Me.TxtTexto2.Location = New System.Drawing.Point(95, 34)
        Me.TxtTexto2.Name = "TxtTexto2"
        Me.TxtTexto2.Size = New System.Drawing.Size(228, 20)
        Me.TxtTexto2.TabIndex = 150070
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label51.Location = New System.Drawing.Point(9, 39)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(50, 13)
        Me.Label51.TabIndex = 150069
        Me.Label51.Text = "lblTexto2"
        'TxtTexto1
        Me.TxtTexto1.Location = New System.Drawing.Point(95, 8)
        Me.TxtTexto1.Name = "TxtTexto1"
        Me.TxtTexto1.Size = New System.Drawing.Size(228, 20)
        Me.TxtTexto1.TabIndex = 150068
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label52.Location = New System.Drawing.Point(9, 13)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(50, 13)
        Me.Label52.TabIndex = 150067
        Me.Label52.Text = "lblTexto1"
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label53.Location = New System.Drawing.Point(36, 60)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(53, 13)
        Me.Label53.TabIndex = 150065
        Me.Label53.Text = "lblFecha3"
        'DtpFecha1
        Me.DtpFecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecha1.Location = New System.Drawing.Point(122, 2)
        Me.DtpFecha1.Name = "DtpFecha1"
        Me.DtpFecha1.Size = New System.Drawing.Size(105, 20)
        Me.DtpFecha1.TabIndex = 150090
        'DtpFecha2
        Me.DtpFecha2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecha2.Location = New System.Drawing.Point(122, 28)
        Me.DtpFecha2.Name = "DtpFecha2"
        Me.DtpFecha2.Size = New System.Drawing.Size(105, 20)
        Me.DtpFecha2.TabIndex = 150091
        'DtpFecha3
        Me.DtpFecha3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecha3.Location = New System.Drawing.Point(122, 54)
        Me.DtpFecha3.Name = "DtpFecha3"
        Me.DtpFecha3.Size = New System.Drawing.Size(105, 20)
        Me.DtpFecha3.TabIndex = 150092
        'PanelNoOcupados
        Me.PanelNoOcupados.Controls.Add(Me.TxtTexto1)
        Me.PanelNoOcupados.Controls.Add(Me.DtpFecha3)
        Me.PanelNoOcupados.Controls.Add(Me.Label37)
        Me.PanelNoOcupados.Controls.Add(Me.DtpFecha2)
        Me.PanelNoOcupados.Controls.Add(Me.Label36)
        Me.PanelNoOcupados.Controls.Add(Me.DtpFecha1)
        Me.PanelNoOcupados.Controls.Add(Me.Label53)
        Me.PanelNoOcupados.Controls.Add(Me.TxtNumerico5)
        Me.PanelNoOcupados.Controls.Add(Me.Label52)
        Me.PanelNoOcupados.Controls.Add(Me.dasdasd)
        Me.PanelNoOcupados.Controls.Add(Me.Label51)
        Me.PanelNoOcupados.Controls.Add(Me.TxtNumerico4)
        Me.PanelNoOcupados.Controls.Add(Me.TxtTexto2)
        Me.PanelNoOcupados.Controls.Add(Me.Label43)
        Me.PanelNoOcupados.Controls.Add(Me.Label50)
        Me.PanelNoOcupados.Controls.Add(Me.TxtNumerico3)
        Me.PanelNoOcupados.Controls.Add(Me.TxtTexto3)
        Me.PanelNoOcupados.Controls.Add(Me.Label44)
        Me.PanelNoOcupados.Controls.Add(Me.Label49)
        Me.PanelNoOcupados.Controls.Add(Me.TxtNumerico2)
        Me.PanelNoOcupados.Controls.Add(Me.TxtTexto4)
        Me.PanelNoOcupados.Controls.Add(Me.Label45)
        Me.PanelNoOcupados.Controls.Add(Me.Label48)
        Me.PanelNoOcupados.Controls.Add(Me.TxtNumerico1)
        Me.PanelNoOcupados.Controls.Add(Me.TxtTexto5)
        Me.PanelNoOcupados.Controls.Add(Me.lblNumerico1)
        Me.PanelNoOcupados.Controls.Add(Me.Label47)
        Me.PanelNoOcupados.Controls.Add(Me.TxtTexto6)
        Me.PanelNoOcupados.Location = New System.Drawing.Point(1076, 85)
        Me.PanelNoOcupados.Name = "PanelNoOcupados"
        Me.PanelNoOcupados.Size = New System.Drawing.Size(219, 74)
        Me.PanelNoOcupados.TabIndex = 150093
        'Panel2
        Me.Panel2.Controls.Add(Me.TxtSuma)
        Me.Panel2.Controls.Add(Me.LblSuma)
        Me.Panel2.Location = New System.Drawing.Point(3, 251)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(216, 25)
        Me.Panel2.TabIndex = 0
        'Panel25
        Me.Panel25.Controls.Add(Me.LblEspecifico)
        Me.Panel25.Controls.Add(Me.TxtEspecifico)
        Me.Panel25.Location = New System.Drawing.Point(3, 65)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(216, 25)
        Me.Panel25.TabIndex = 150096
        'Panel8
        Me.Panel8.Controls.Add(Me.TxtExento)
        Me.Panel8.Controls.Add(Me.LblExento)
        Me.Panel8.Location = New System.Drawing.Point(3, 127)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(216, 25)
        Me.Panel8.TabIndex = 2
        'Panel4
        Me.Panel4.Controls.Add(Me.TxtNeto)
        Me.Panel4.Controls.Add(Me.LblNeto)
        Me.Panel4.Location = New System.Drawing.Point(3, 158)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(216, 25)
        Me.Panel4.TabIndex = 2
        'Panel18
        Me.Panel18.Controls.Add(Me.LblConceptoIvaRet)
        Me.Panel18.Controls.Add(Me.ComboConceptoIvaRet)
        Me.Panel18.Controls.Add(Me.Panel9)
        Me.Panel18.Location = New System.Drawing.Point(3, 434)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(216, 50)
        Me.Panel18.TabIndex = 7
        'Panel9
        Me.Panel9.Controls.Add(Me.lblConceptoEspecifico2)
        Me.Panel9.Controls.Add(Me.ComboConceptoEspecifico2)
        Me.Panel9.Location = New System.Drawing.Point(33, 2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(216, 48)
        Me.Panel9.TabIndex = 15074
        'ComboConceptoEspecifico2
        Me.ComboConceptoEspecifico2.BackColor = System.Drawing.SystemColors.Window
        Me.ComboConceptoEspecifico2.Enabled = False
        Me.ComboConceptoEspecifico2.FormattingEnabled = True
        Me.ComboConceptoEspecifico2.ItemHeight = 13
        Me.ComboConceptoEspecifico2.Location = New System.Drawing.Point(4, 20)
        Me.ComboConceptoEspecifico2.Name = "ComboConceptoEspecifico2"
        Me.ComboConceptoEspecifico2.Size = New System.Drawing.Size(205, 21)
        Me.ComboConceptoEspecifico2.TabIndex = 48
        'Panel22
        Me.Panel22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel22.Controls.Add(Me.TxtIvaCom)
        Me.Panel22.Controls.Add(Me.TxtExentoCom)
        Me.Panel22.Controls.Add(Me.LabelCom)
        Me.Panel22.Controls.Add(Me.LabelCom3)
        Me.Panel22.Controls.Add(Me.LabelCom1)
        Me.Panel22.Controls.Add(Me.LabelCom2)
        Me.Panel22.Controls.Add(Me.TxtNetoCom)
        Me.Panel22.Location = New System.Drawing.Point(3, 3)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(229, 93)
        Me.Panel22.TabIndex = 150095
        'Panel13
        Me.Panel13.Controls.Add(Me.lblDescuentos)
        Me.Panel13.Controls.Add(Me.txtDescuentos)
        Me.Panel13.Location = New System.Drawing.Point(3, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(216, 25)
        Me.Panel13.TabIndex = 2
        'Panel7
        Me.Panel7.Controls.Add(Me.TxtAnticipo)
        Me.Panel7.Controls.Add(Me.lblAnticipo)
        Me.Panel7.Location = New System.Drawing.Point(3, 220)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(216, 25)
        Me.Panel7.TabIndex = 2
        'Panel12
        Me.Panel12.Controls.Add(Me.TxtExento2)
        Me.Panel12.Controls.Add(Me.lblExento2)
        Me.Panel12.Location = New System.Drawing.Point(3, 96)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(216, 25)
        Me.Panel12.TabIndex = 2
        'TxtExento2
        Me.TxtExento2.Location = New System.Drawing.Point(97, 2)
        Me.TxtExento2.Name = "TxtExento2"
        Me.TxtExento2.ReadOnly = True
        Me.TxtExento2.Size = New System.Drawing.Size(115, 20)
        Me.TxtExento2.TabIndex = 34
        Me.TxtExento2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Panel17
        Me.Panel17.Controls.Add(Me.txtSubTotalCompra)
        Me.Panel17.Controls.Add(Me.lblSubTotalCompra)
        Me.Panel17.Location = New System.Drawing.Point(3, 189)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(216, 25)
        Me.Panel17.TabIndex = 6
        'PanelImpuesto
        Me.PanelImpuesto.Controls.Add(Me.AliasDoc_Especifico2)
        Me.PanelImpuesto.Controls.Add(Me.txtImpuestoValor2)
        Me.PanelImpuesto.Location = New System.Drawing.Point(3, 34)
        Me.PanelImpuesto.Name = "PanelImpuesto"
        Me.PanelImpuesto.Size = New System.Drawing.Size(216, 25)
        Me.PanelImpuesto.TabIndex = 288
        'AliasDoc_Especifico2
        Me.AliasDoc_Especifico2.AutoSize = True
        Me.AliasDoc_Especifico2.ForeColor = System.Drawing.Color.Black
        Me.AliasDoc_Especifico2.Location = New System.Drawing.Point(3, 5)
        Me.AliasDoc_Especifico2.Name = "AliasDoc_Especifico2"
        Me.AliasDoc_Especifico2.Size = New System.Drawing.Size(65, 13)
        Me.AliasDoc_Especifico2.TabIndex = 300
        Me.AliasDoc_Especifico2.Text = "Especifico 2"
        'txtImpuestoValor2
        Me.txtImpuestoValor2.Location = New System.Drawing.Point(97, 3)
        Me.txtImpuestoValor2.MaxLength = 15
        Me.txtImpuestoValor2.Name = "txtImpuestoValor2"
        Me.txtImpuestoValor2.ReadOnly = True
        Me.txtImpuestoValor2.Size = New System.Drawing.Size(116, 20)
        Me.txtImpuestoValor2.TabIndex = 41
        Me.txtImpuestoValor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TxtImpuestoValor
        Me.TxtImpuestoValor.Location = New System.Drawing.Point(6, 59)
        Me.TxtImpuestoValor.MaxLength = 15
        Me.TxtImpuestoValor.Name = "TxtImpuestoValor"
        Me.TxtImpuestoValor.ReadOnly = True
        Me.TxtImpuestoValor.Size = New System.Drawing.Size(94, 20)
        Me.TxtImpuestoValor.TabIndex = 58
        Me.TxtImpuestoValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'PictureBox3
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1864, 29)
        Me.PictureBox3.TabIndex = 150
        Me.PictureBox3.TabStop = False
        'PictureBox2
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-2, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1864, 76)
        Me.PictureBox2.TabIndex = 149
        Me.PictureBox2.TabStop = False
        'LblConceptoEspecifico
        Me.LblConceptoEspecifico.AutoSize = True
        Me.LblConceptoEspecifico.Location = New System.Drawing.Point(5, 6)
        Me.LblConceptoEspecifico.Name = "LblConceptoEspecifico"
        Me.LblConceptoEspecifico.Size = New System.Drawing.Size(53, 13)
        Me.LblConceptoEspecifico.TabIndex = 15073
        Me.LblConceptoEspecifico.Text = "Concepto"
        'Panel3
        Me.Panel3.Controls.Add(Me.ComboConceptoEspecifico)
        Me.Panel3.Controls.Add(Me.LblConceptoEspecifico)
        Me.Panel3.Location = New System.Drawing.Point(3, 490)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(216, 51)
        Me.Panel3.TabIndex = 39
        'Panel46
        Me.Panel46.Controls.Add(Me.Label71)
        Me.Panel46.Controls.Add(Me.Label70)
        Me.Panel46.Controls.Add(Me.Label24)
        Me.Panel46.Controls.Add(Me.TxtEspecificoRecu)
        Me.Panel46.Controls.Add(Me.TxtImpuestoValor)
        Me.Panel46.Controls.Add(Me.TxtEspecificoRecuPie)
        Me.Panel46.Controls.Add(Me.Label69)
        Me.Panel46.Controls.Add(Me.TxtImpuestoValorPie)
        Me.Panel46.Location = New System.Drawing.Point(690, 8)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(109, 163)
        Me.Panel46.TabIndex = 150097
        'Label71
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(5, 43)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(77, 13)
        Me.Label71.TabIndex = 150108
        Me.Label71.Text = "Impuesto Valor"
        'Label70
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(5, 124)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(77, 13)
        Me.Label70.TabIndex = 150107
        Me.Label70.Text = "Impuesto Valor"
        'TxtEspecificoRecuPie
        Me.TxtEspecificoRecuPie.Location = New System.Drawing.Point(5, 100)
        Me.TxtEspecificoRecuPie.MaxLength = 15
        Me.TxtEspecificoRecuPie.Name = "TxtEspecificoRecuPie"
        Me.TxtEspecificoRecuPie.ReadOnly = True
        Me.TxtEspecificoRecuPie.Size = New System.Drawing.Size(95, 20)
        Me.TxtEspecificoRecuPie.TabIndex = 150100
        Me.TxtEspecificoRecuPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label69
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(5, 84)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(87, 13)
        Me.Label69.TabIndex = 150102
        Me.Label69.Text = "Espec.Recupera"
        'TxtImpuestoValorPie
        Me.TxtImpuestoValorPie.Location = New System.Drawing.Point(7, 140)
        Me.TxtImpuestoValorPie.MaxLength = 15
        Me.TxtImpuestoValorPie.Name = "TxtImpuestoValorPie"
        Me.TxtImpuestoValorPie.ReadOnly = True
        Me.TxtImpuestoValorPie.Size = New System.Drawing.Size(93, 20)
        Me.TxtImpuestoValorPie.TabIndex = 150101
        Me.TxtImpuestoValorPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'FlowLayoutPanel4
        Me.FlowLayoutPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel21)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel24)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel27)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel23)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel32)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel30)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(465, 1)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(221, 191)
        Me.FlowLayoutPanel4.TabIndex = 150106
        'Panel21
        Me.Panel21.Controls.Add(Me.txtOtrosTributos2Pie)
        Me.Panel21.Controls.Add(Me.Label6)
        Me.Panel21.Location = New System.Drawing.Point(3, 3)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(216, 25)
        Me.Panel21.TabIndex = 5
        'txtOtrosTributos2Pie
        Me.txtOtrosTributos2Pie.Location = New System.Drawing.Point(95, 2)
        Me.txtOtrosTributos2Pie.Name = "txtOtrosTributos2Pie"
        Me.txtOtrosTributos2Pie.ReadOnly = True
        Me.txtOtrosTributos2Pie.Size = New System.Drawing.Size(115, 20)
        Me.txtOtrosTributos2Pie.TabIndex = 49
        Me.txtOtrosTributos2Pie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(4, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 150059
        Me.Label6.Text = "OtrosTributos 2"
        'Panel24
        Me.Panel24.Controls.Add(Me.txtOtrosTributosPie)
        Me.Panel24.Controls.Add(Me.Label33)
        Me.Panel24.Location = New System.Drawing.Point(3, 34)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(213, 25)
        Me.Panel24.TabIndex = 2
        'txtOtrosTributosPie
        Me.txtOtrosTributosPie.Location = New System.Drawing.Point(95, 5)
        Me.txtOtrosTributosPie.Name = "txtOtrosTributosPie"
        Me.txtOtrosTributosPie.ReadOnly = True
        Me.txtOtrosTributosPie.Size = New System.Drawing.Size(115, 20)
        Me.txtOtrosTributosPie.TabIndex = 51
        Me.txtOtrosTributosPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(4, 7)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 13)
        Me.Label33.TabIndex = 150057
        Me.Label33.Text = "OtrosTributos"
        'Panel27
        Me.Panel27.Controls.Add(Me.txtTotalPie)
        Me.Panel27.Controls.Add(Me.Label35)
        Me.Panel27.Location = New System.Drawing.Point(3, 65)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(213, 25)
        Me.Panel27.TabIndex = 150060
        'txtTotalPie
        Me.txtTotalPie.Location = New System.Drawing.Point(95, 3)
        Me.txtTotalPie.MaxLength = 15
        Me.txtTotalPie.Name = "txtTotalPie"
        Me.txtTotalPie.ReadOnly = True
        Me.txtTotalPie.Size = New System.Drawing.Size(115, 20)
        Me.txtTotalPie.TabIndex = 53
        Me.txtTotalPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 7)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(31, 13)
        Me.Label35.TabIndex = 15001
        Me.Label35.Text = "Total"
        'Panel23
        Me.Panel23.Controls.Add(Me.txtRetImpRentaPie)
        Me.Panel23.Controls.Add(Me.Label32)
        Me.Panel23.Location = New System.Drawing.Point(3, 96)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(213, 26)
        Me.Panel23.TabIndex = 2
        'txtRetImpRentaPie
        Me.txtRetImpRentaPie.Location = New System.Drawing.Point(95, 4)
        Me.txtRetImpRentaPie.Name = "txtRetImpRentaPie"
        Me.txtRetImpRentaPie.ReadOnly = True
        Me.txtRetImpRentaPie.Size = New System.Drawing.Size(115, 20)
        Me.txtRetImpRentaPie.TabIndex = 50
        Me.txtRetImpRentaPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(4, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(82, 13)
        Me.Label32.TabIndex = 150055
        Me.Label32.Text = "Ret. Imp. Renta"
        'Panel32
        Me.Panel32.Controls.Add(Me.txtIvaValorPie)
        Me.Panel32.Controls.Add(Me.txtIvaPorcPie)
        Me.Panel32.Controls.Add(Me.Label42)
        Me.Panel32.Controls.Add(Me.Label46)
        Me.Panel32.Location = New System.Drawing.Point(3, 128)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(216, 25)
        Me.Panel32.TabIndex = 2
        'txtIvaValorPie
        Me.txtIvaValorPie.Location = New System.Drawing.Point(128, 3)
        Me.txtIvaValorPie.MaxLength = 15
        Me.txtIvaValorPie.Name = "txtIvaValorPie"
        Me.txtIvaValorPie.ReadOnly = True
        Me.txtIvaValorPie.Size = New System.Drawing.Size(80, 20)
        Me.txtIvaValorPie.TabIndex = 45
        Me.txtIvaValorPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtIvaPorcPie
        Me.txtIvaPorcPie.Location = New System.Drawing.Point(95, 3)
        Me.txtIvaPorcPie.MaxLength = 15
        Me.txtIvaPorcPie.Name = "txtIvaPorcPie"
        Me.txtIvaPorcPie.ReadOnly = True
        Me.txtIvaPorcPie.Size = New System.Drawing.Size(29, 20)
        Me.txtIvaPorcPie.TabIndex = 44
        Me.txtIvaPorcPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(76, 6)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(15, 13)
        Me.Label42.TabIndex = 15074
        Me.Label42.Text = "%"
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(4, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(74, 13)
        Me.Label46.TabIndex = 15026
        Me.Label46.Text = "Retencion Iva"
        'Panel30
        Me.Panel30.Controls.Add(Me.txtapagarpie)
        Me.Panel30.Controls.Add(Me.lblapagar)
        Me.Panel30.Location = New System.Drawing.Point(3, 159)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(213, 25)
        Me.Panel30.TabIndex = 150061
        'txtapagarpie
        Me.txtapagarpie.Location = New System.Drawing.Point(95, 3)
        Me.txtapagarpie.MaxLength = 15
        Me.txtapagarpie.Name = "txtapagarpie"
        Me.txtapagarpie.ReadOnly = True
        Me.txtapagarpie.Size = New System.Drawing.Size(115, 20)
        Me.txtapagarpie.TabIndex = 53
        Me.txtapagarpie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblapagar
        Me.lblapagar.AutoSize = True
        Me.lblapagar.Location = New System.Drawing.Point(4, 7)
        Me.lblapagar.Name = "lblapagar"
        Me.lblapagar.Size = New System.Drawing.Size(71, 13)
        Me.lblapagar.TabIndex = 15001
        Me.lblapagar.Text = "Total a Pagar"
        'Panel26
        Me.Panel26.Controls.Add(Me.Label34)
        Me.Panel26.Controls.Add(Me.txtSubTotalPie)
        Me.Panel26.Location = New System.Drawing.Point(3, 80)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(213, 25)
        Me.Panel26.TabIndex = 150059
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(6, 6)
        Me.Label34.Margin = New System.Windows.Forms.Padding(3, 12, 3, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(50, 13)
        Me.Label34.TabIndex = 150095
        Me.Label34.Text = "SubTotal"
        'txtSubTotalPie
        Me.txtSubTotalPie.Location = New System.Drawing.Point(93, 1)
        Me.txtSubTotalPie.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.txtSubTotalPie.MaxLength = 15
        Me.txtSubTotalPie.Name = "txtSubTotalPie"
        Me.txtSubTotalPie.ReadOnly = True
        Me.txtSubTotalPie.Size = New System.Drawing.Size(115, 20)
        Me.txtSubTotalPie.TabIndex = 52
        Me.txtSubTotalPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'FlowLayoutPanel5
        Me.FlowLayoutPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel5.Controls.Add(Me.Panel29)
        Me.FlowLayoutPanel5.Controls.Add(Me.Panel26)
        Me.FlowLayoutPanel5.Controls.Add(Me.Panel43)
        Me.FlowLayoutPanel5.Controls.Add(Me.Panel31)
        Me.FlowLayoutPanel5.Controls.Add(Me.Panel33)
        Me.FlowLayoutPanel5.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(230, 1)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(229, 299)
        Me.FlowLayoutPanel5.TabIndex = 150105
        'Panel29
        Me.Panel29.Controls.Add(Me.Label56)
        Me.Panel29.Controls.Add(Me.cmbConceptoEspecifico2Pie)
        Me.Panel29.Controls.Add(Me.Label39)
        Me.Panel29.Controls.Add(Me.txtEspecifico2Pie)
        Me.Panel29.Location = New System.Drawing.Point(3, 3)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(216, 71)
        Me.Panel29.TabIndex = 288
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(6, 28)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(92, 13)
        Me.Label56.TabIndex = 150043
        Me.Label56.Text = "Concepto Espc. 2"
        'cmbConceptoEspecifico2Pie
        Me.cmbConceptoEspecifico2Pie.BackColor = System.Drawing.SystemColors.Window
        Me.cmbConceptoEspecifico2Pie.Enabled = False
        Me.cmbConceptoEspecifico2Pie.FormattingEnabled = True
        Me.cmbConceptoEspecifico2Pie.ItemHeight = 13
        Me.cmbConceptoEspecifico2Pie.Location = New System.Drawing.Point(7, 43)
        Me.cmbConceptoEspecifico2Pie.Name = "cmbConceptoEspecifico2Pie"
        Me.cmbConceptoEspecifico2Pie.Size = New System.Drawing.Size(205, 21)
        Me.cmbConceptoEspecifico2Pie.TabIndex = 48
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(6, 5)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(65, 13)
        Me.Label39.TabIndex = 300
        Me.Label39.Text = "Especifico 2"
        'txtEspecifico2Pie
        Me.txtEspecifico2Pie.Location = New System.Drawing.Point(93, 3)
        Me.txtEspecifico2Pie.MaxLength = 15
        Me.txtEspecifico2Pie.Name = "txtEspecifico2Pie"
        Me.txtEspecifico2Pie.ReadOnly = True
        Me.txtEspecifico2Pie.Size = New System.Drawing.Size(116, 20)
        Me.txtEspecifico2Pie.TabIndex = 41
        Me.txtEspecifico2Pie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Panel43
        Me.Panel43.Controls.Add(Me.txtIvaPie)
        Me.Panel43.Controls.Add(Me.Label64)
        Me.Panel43.Location = New System.Drawing.Point(3, 111)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(216, 25)
        Me.Panel43.TabIndex = 7
        'txtIvaPie
        Me.txtIvaPie.Location = New System.Drawing.Point(93, 3)
        Me.txtIvaPie.MaxLength = 15
        Me.txtIvaPie.Name = "txtIvaPie"
        Me.txtIvaPie.ReadOnly = True
        Me.txtIvaPie.Size = New System.Drawing.Size(116, 20)
        Me.txtIvaPie.TabIndex = 50
        Me.txtIvaPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label64
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 6)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(24, 13)
        Me.Label64.TabIndex = 15070
        Me.Label64.Text = "IVA"
        'Panel31
        Me.Panel31.Controls.Add(Me.Label40)
        Me.Panel31.Controls.Add(Me.cmbIvaRetenidoPie)
        Me.Panel31.Controls.Add(Me.Label41)
        Me.Panel31.Controls.Add(Me.txtCredConstPie)
        Me.Panel31.Location = New System.Drawing.Point(3, 142)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(216, 69)
        Me.Panel31.TabIndex = 4
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 29)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(119, 13)
        Me.Label40.TabIndex = 15070
        Me.Label40.Text = "Concepto IVA Retenido"
        'cmbIvaRetenidoPie
        Me.cmbIvaRetenidoPie.BackColor = System.Drawing.SystemColors.Window
        Me.cmbIvaRetenidoPie.Enabled = False
        Me.cmbIvaRetenidoPie.FormattingEnabled = True
        Me.cmbIvaRetenidoPie.ItemHeight = 13
        Me.cmbIvaRetenidoPie.Location = New System.Drawing.Point(2, 45)
        Me.cmbIvaRetenidoPie.Name = "cmbIvaRetenidoPie"
        Me.cmbIvaRetenidoPie.Size = New System.Drawing.Size(211, 21)
        Me.cmbIvaRetenidoPie.TabIndex = 42
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 6)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(62, 13)
        Me.Label41.TabIndex = 15071
        Me.Label41.Text = "Cred.Const."
        'txtCredConstPie
        Me.txtCredConstPie.Location = New System.Drawing.Point(93, 2)
        Me.txtCredConstPie.MaxLength = 15
        Me.txtCredConstPie.Name = "txtCredConstPie"
        Me.txtCredConstPie.ReadOnly = True
        Me.txtCredConstPie.Size = New System.Drawing.Size(115, 20)
        Me.txtCredConstPie.TabIndex = 43
        Me.txtCredConstPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Panel33
        Me.Panel33.Controls.Add(Me.Label54)
        Me.Panel33.Controls.Add(Me.txtTotalIvaPie)
        Me.Panel33.Location = New System.Drawing.Point(3, 217)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(216, 25)
        Me.Panel33.TabIndex = 2
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(6, 8)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(51, 13)
        Me.Label54.TabIndex = 150000
        Me.Label54.Text = "Total IVA"
        'txtTotalIvaPie
        Me.txtTotalIvaPie.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalIvaPie.Location = New System.Drawing.Point(93, 3)
        Me.txtTotalIvaPie.MaxLength = 15
        Me.txtTotalIvaPie.Name = "txtTotalIvaPie"
        Me.txtTotalIvaPie.ReadOnly = True
        Me.txtTotalIvaPie.Size = New System.Drawing.Size(115, 20)
        Me.txtTotalIvaPie.TabIndex = 46
        Me.txtTotalIvaPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Panel28
        Me.Panel28.Controls.Add(Me.cmbConceptoEspecificoPie)
        Me.Panel28.Controls.Add(Me.Label55)
        Me.Panel28.Controls.Add(Me.Label38)
        Me.Panel28.Controls.Add(Me.txtEspecificoPie)
        Me.Panel28.Location = New System.Drawing.Point(3, 220)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(216, 61)
        Me.Panel28.TabIndex = 150096
        'cmbConceptoEspecificoPie
        Me.cmbConceptoEspecificoPie.BackColor = System.Drawing.SystemColors.Window
        Me.cmbConceptoEspecificoPie.Enabled = False
        Me.cmbConceptoEspecificoPie.FormattingEnabled = True
        Me.cmbConceptoEspecificoPie.ItemHeight = 13
        Me.cmbConceptoEspecificoPie.Location = New System.Drawing.Point(2, 37)
        Me.cmbConceptoEspecificoPie.Name = "cmbConceptoEspecificoPie"
        Me.cmbConceptoEspecificoPie.Size = New System.Drawing.Size(205, 21)
        Me.cmbConceptoEspecificoPie.TabIndex = 47
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(4, 21)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(53, 13)
        Me.Label55.TabIndex = 15073
        Me.Label55.Text = "Concepto"
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(4, 5)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 13)
        Me.Label38.TabIndex = 15025
        Me.Label38.Text = "Especifico."
        'txtEspecificoPie
        Me.txtEspecificoPie.Location = New System.Drawing.Point(93, 3)
        Me.txtEspecificoPie.MaxLength = 15
        Me.txtEspecificoPie.Name = "txtEspecificoPie"
        Me.txtEspecificoPie.ReadOnly = True
        Me.txtEspecificoPie.Size = New System.Drawing.Size(116, 20)
        Me.txtEspecificoPie.TabIndex = 40
        Me.txtEspecificoPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'FlowLayoutPanel6
        Me.FlowLayoutPanel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel6.Controls.Add(Me.Panel40)
        Me.FlowLayoutPanel6.Controls.Add(Me.Panel42)
        Me.FlowLayoutPanel6.Controls.Add(Me.Panel41)
        Me.FlowLayoutPanel6.Controls.Add(Me.Panel36)
        Me.FlowLayoutPanel6.Controls.Add(Me.Panel39)
        Me.FlowLayoutPanel6.Controls.Add(Me.Panel38)
        Me.FlowLayoutPanel6.Controls.Add(Me.Panel37)
        Me.FlowLayoutPanel6.Controls.Add(Me.Panel28)
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(3, 1)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(225, 289)
        Me.FlowLayoutPanel6.TabIndex = 150104
        'Panel40
        Me.Panel40.Controls.Add(Me.txtSumaPie)
        Me.Panel40.Controls.Add(Me.Label61)
        Me.Panel40.Location = New System.Drawing.Point(3, 3)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(216, 25)
        Me.Panel40.TabIndex = 0
        'txtSumaPie
        Me.txtSumaPie.Location = New System.Drawing.Point(93, 2)
        Me.txtSumaPie.MaxLength = 15
        Me.txtSumaPie.Name = "txtSumaPie"
        Me.txtSumaPie.ReadOnly = True
        Me.txtSumaPie.Size = New System.Drawing.Size(115, 20)
        Me.txtSumaPie.TabIndex = 37
        Me.txtSumaPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label61
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(4, 6)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(34, 13)
        Me.Label61.TabIndex = 32
        Me.Label61.Text = "Suma"
        'Panel42
        Me.Panel42.Controls.Add(Me.txtAnticipoPie)
        Me.Panel42.Controls.Add(Me.Label63)
        Me.Panel42.Location = New System.Drawing.Point(3, 34)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(216, 25)
        Me.Panel42.TabIndex = 2
        'txtAnticipoPie
        Me.txtAnticipoPie.Location = New System.Drawing.Point(93, 2)
        Me.txtAnticipoPie.Name = "txtAnticipoPie"
        Me.txtAnticipoPie.ReadOnly = True
        Me.txtAnticipoPie.Size = New System.Drawing.Size(115, 20)
        Me.txtAnticipoPie.TabIndex = 39
        Me.txtAnticipoPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(4, 5)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(45, 13)
        Me.Label63.TabIndex = 150049
        Me.Label63.Text = "Anticipo"
        'Panel41
        Me.Panel41.Controls.Add(Me.Label62)
        Me.Panel41.Controls.Add(Me.txtDescuentoPie)
        Me.Panel41.Location = New System.Drawing.Point(3, 65)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(216, 25)
        Me.Panel41.TabIndex = 2
        'Label62
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(4, 6)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(64, 13)
        Me.Label62.TabIndex = 150051
        Me.Label62.Text = "Descuentos"
        'txtDescuentoPie
        Me.txtDescuentoPie.Location = New System.Drawing.Point(93, 2)
        Me.txtDescuentoPie.Name = "txtDescuentoPie"
        Me.txtDescuentoPie.ReadOnly = True
        Me.txtDescuentoPie.Size = New System.Drawing.Size(115, 20)
        Me.txtDescuentoPie.TabIndex = 38
        Me.txtDescuentoPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Panel36
        Me.Panel36.Controls.Add(Me.txtSubTotalCompraPie)
        Me.Panel36.Controls.Add(Me.Label57)
        Me.Panel36.Location = New System.Drawing.Point(3, 96)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(216, 25)
        Me.Panel36.TabIndex = 6
        'txtSubTotalCompraPie
        Me.txtSubTotalCompraPie.Location = New System.Drawing.Point(93, 2)
        Me.txtSubTotalCompraPie.Name = "txtSubTotalCompraPie"
        Me.txtSubTotalCompraPie.ReadOnly = True
        Me.txtSubTotalCompraPie.Size = New System.Drawing.Size(115, 20)
        Me.txtSubTotalCompraPie.TabIndex = 33
        Me.txtSubTotalCompraPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(4, 7)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(89, 13)
        Me.Label57.TabIndex = 150053
        Me.Label57.Text = "SubTotal Compra"
        'Panel39
        Me.Panel39.Controls.Add(Me.txtNetoPie)
        Me.Panel39.Controls.Add(Me.Label60)
        Me.Panel39.Location = New System.Drawing.Point(3, 127)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(216, 25)
        Me.Panel39.TabIndex = 2
        'txtNetoPie
        Me.txtNetoPie.Location = New System.Drawing.Point(93, 4)
        Me.txtNetoPie.MaxLength = 15
        Me.txtNetoPie.Name = "txtNetoPie"
        Me.txtNetoPie.ReadOnly = True
        Me.txtNetoPie.Size = New System.Drawing.Size(115, 20)
        Me.txtNetoPie.TabIndex = 36
        Me.txtNetoPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(4, 7)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(30, 13)
        Me.Label60.TabIndex = 39
        Me.Label60.Text = "Neto"
        'Panel38
        Me.Panel38.Controls.Add(Me.txtExentoPie)
        Me.Panel38.Controls.Add(Me.Label59)
        Me.Panel38.Location = New System.Drawing.Point(3, 158)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(216, 25)
        Me.Panel38.TabIndex = 2
        'txtExentoPie
        Me.txtExentoPie.Location = New System.Drawing.Point(93, 3)
        Me.txtExentoPie.MaxLength = 15
        Me.txtExentoPie.Name = "txtExentoPie"
        Me.txtExentoPie.ReadOnly = True
        Me.txtExentoPie.Size = New System.Drawing.Size(115, 20)
        Me.txtExentoPie.TabIndex = 35
        Me.txtExentoPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label59
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(4, 6)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(40, 13)
        Me.Label59.TabIndex = 38
        Me.Label59.Text = "Exento"
        'Panel37
        Me.Panel37.Controls.Add(Me.txtExento2Pie)
        Me.Panel37.Controls.Add(Me.Label58)
        Me.Panel37.Location = New System.Drawing.Point(3, 189)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(216, 25)
        Me.Panel37.TabIndex = 2
        'txtExento2Pie
        Me.txtExento2Pie.Location = New System.Drawing.Point(93, 2)
        Me.txtExento2Pie.Name = "txtExento2Pie"
        Me.txtExento2Pie.ReadOnly = True
        Me.txtExento2Pie.Size = New System.Drawing.Size(115, 20)
        Me.txtExento2Pie.TabIndex = 34
        Me.txtExento2Pie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(4, 6)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(49, 13)
        Me.Label58.TabIndex = 150045
        Me.Label58.Text = "Exento 2"
        'Panel44
        Me.Panel44.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel44.Controls.Add(Me.txtIvaComisionPie)
        Me.Panel44.Controls.Add(Me.txtExentoComisionPie)
        Me.Panel44.Controls.Add(Me.Label65)
        Me.Panel44.Controls.Add(Me.Label66)
        Me.Panel44.Controls.Add(Me.Label67)
        Me.Panel44.Controls.Add(Me.Label68)
        Me.Panel44.Controls.Add(Me.txtNetoComisionPie)
        Me.Panel44.Location = New System.Drawing.Point(465, 196)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(221, 93)
        Me.Panel44.TabIndex = 150103
        'txtIvaComisionPie
        Me.txtIvaComisionPie.BackColor = System.Drawing.SystemColors.Control
        Me.txtIvaComisionPie.Location = New System.Drawing.Point(95, 68)
        Me.txtIvaComisionPie.MaxLength = 15
        Me.txtIvaComisionPie.Name = "txtIvaComisionPie"
        Me.txtIvaComisionPie.ReadOnly = True
        Me.txtIvaComisionPie.Size = New System.Drawing.Size(113, 20)
        Me.txtIvaComisionPie.TabIndex = 56
        Me.txtIvaComisionPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtExentoComisionPie
        Me.txtExentoComisionPie.BackColor = System.Drawing.SystemColors.Control
        Me.txtExentoComisionPie.Location = New System.Drawing.Point(95, 22)
        Me.txtExentoComisionPie.MaxLength = 15
        Me.txtExentoComisionPie.Name = "txtExentoComisionPie"
        Me.txtExentoComisionPie.ReadOnly = True
        Me.txtExentoComisionPie.Size = New System.Drawing.Size(114, 20)
        Me.txtExentoComisionPie.TabIndex = 54
        Me.txtExentoComisionPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label65
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(4, 3)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(60, 13)
        Me.Label65.TabIndex = 150007
        Me.Label65.Text = "Comisiones"
        'Label66
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(10, 70)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(22, 13)
        Me.Label66.TabIndex = 150006
        Me.Label66.Text = "Iva"
        'Label67
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(9, 47)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(30, 13)
        Me.Label67.TabIndex = 150004
        Me.Label67.Text = "Neto"
        'Label68
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(7, 22)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(40, 13)
        Me.Label68.TabIndex = 150005
        Me.Label68.Text = "Exento"
        'txtNetoComisionPie
        Me.txtNetoComisionPie.BackColor = System.Drawing.SystemColors.Control
        Me.txtNetoComisionPie.Location = New System.Drawing.Point(95, 45)
        Me.txtNetoComisionPie.MaxLength = 15
        Me.txtNetoComisionPie.Name = "txtNetoComisionPie"
        Me.txtNetoComisionPie.ReadOnly = True
        Me.txtNetoComisionPie.Size = New System.Drawing.Size(114, 20)
        Me.txtNetoComisionPie.TabIndex = 55
        Me.txtNetoComisionPie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'PanelConsulta
        Me.PanelConsulta.Controls.Add(Me.FlowLayoutPanel6)
        Me.PanelConsulta.Controls.Add(Me.FlowLayoutPanel4)
        Me.PanelConsulta.Controls.Add(Me.Panel46)
        Me.PanelConsulta.Controls.Add(Me.FlowLayoutPanel5)
        Me.PanelConsulta.Controls.Add(Me.Panel44)
        Me.PanelConsulta.Controls.Add(Me.LblAvisoTotal)
        Me.PanelConsulta.Location = New System.Drawing.Point(7, 425)
        Me.PanelConsulta.Name = "PanelConsulta"
        Me.PanelConsulta.Size = New System.Drawing.Size(851, 313)
        Me.PanelConsulta.TabIndex = 150107
        'Panel45
        Me.Panel45.Controls.Add(Me.FlowLayoutPanel3)
        Me.Panel45.Controls.Add(Me.FlowLayoutPanel8)
        Me.Panel45.Location = New System.Drawing.Point(864, 202)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(467, 544)
        Me.Panel45.TabIndex = 150109
        'FlowLayoutPanel3
        Me.FlowLayoutPanel3.Controls.Add(Me.FlowLayoutPanel7)
        Me.FlowLayoutPanel3.Controls.Add(Me.FlowLayoutPanel1)
        Me.FlowLayoutPanel3.Controls.Add(Me.Panel18)
        Me.FlowLayoutPanel3.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(223, 542)
        Me.FlowLayoutPanel3.TabIndex = 150110
        'FlowLayoutPanel7
        Me.FlowLayoutPanel7.Controls.Add(Me.Panel13)
        Me.FlowLayoutPanel7.Controls.Add(Me.PanelImpuesto)
        Me.FlowLayoutPanel7.Controls.Add(Me.Panel25)
        Me.FlowLayoutPanel7.Controls.Add(Me.Panel12)
        Me.FlowLayoutPanel7.Controls.Add(Me.Panel8)
        Me.FlowLayoutPanel7.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel7.Controls.Add(Me.Panel17)
        Me.FlowLayoutPanel7.Controls.Add(Me.Panel7)
        Me.FlowLayoutPanel7.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel7.Controls.Add(Me.Panel14)
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(226, 312)
        Me.FlowLayoutPanel7.TabIndex = 150110
        'Panel14
        Me.Panel14.Controls.Add(Me.SubTotal)
        Me.Panel14.Controls.Add(Me.TxtSubTotal)
        Me.Panel14.Location = New System.Drawing.Point(3, 282)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(213, 25)
        Me.Panel14.TabIndex = 150097
        'SubTotal
        Me.SubTotal.AutoSize = True
        Me.SubTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SubTotal.Location = New System.Drawing.Point(2, 6)
        Me.SubTotal.Margin = New System.Windows.Forms.Padding(3, 12, 3, 0)
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.Size = New System.Drawing.Size(50, 13)
        Me.SubTotal.TabIndex = 150095
        Me.SubTotal.Text = "SubTotal"
        'TxtSubTotal
        Me.TxtSubTotal.Location = New System.Drawing.Point(97, 1)
        Me.TxtSubTotal.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.TxtSubTotal.MaxLength = 15
        Me.TxtSubTotal.Name = "TxtSubTotal"
        Me.TxtSubTotal.ReadOnly = True
        Me.TxtSubTotal.Size = New System.Drawing.Size(115, 20)
        Me.TxtSubTotal.TabIndex = 52
        Me.TxtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'FlowLayoutPanel1
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel22)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 321)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(239, 107)
        Me.FlowLayoutPanel1.TabIndex = 150110
        'FlowLayoutPanel8
        Me.FlowLayoutPanel8.Controls.Add(Me.FlowLayoutPanel9)
        Me.FlowLayoutPanel8.Controls.Add(Me.FlowLayoutPanel2)
        Me.FlowLayoutPanel8.Location = New System.Drawing.Point(232, 3)
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.FlowLayoutPanel8.Size = New System.Drawing.Size(228, 538)
        Me.FlowLayoutPanel8.TabIndex = 150111
        'FlowLayoutPanel9
        Me.FlowLayoutPanel9.Controls.Add(Me.Panel19)
        Me.FlowLayoutPanel9.Controls.Add(Me.Panel15)
        Me.FlowLayoutPanel9.Controls.Add(Me.Panel11)
        Me.FlowLayoutPanel9.Controls.Add(Me.Panel5)
        Me.FlowLayoutPanel9.Controls.Add(Me.Panel6)
        Me.FlowLayoutPanel9.Controls.Add(Me.Panel16)
        Me.FlowLayoutPanel9.Controls.Add(Me.Panel10)
        Me.FlowLayoutPanel9.Controls.Add(Me.Panel20)
        Me.FlowLayoutPanel9.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        Me.FlowLayoutPanel9.Size = New System.Drawing.Size(225, 256)
        Me.FlowLayoutPanel9.TabIndex = 150110
        'Panel19
        Me.Panel19.Controls.Add(Me.TxtIvaRecuperable)
        Me.Panel19.Controls.Add(Me.Label20)
        Me.Panel19.Location = New System.Drawing.Point(3, 3)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(216, 25)
        Me.Panel19.TabIndex = 150067
        'TxtIvaRecuperable
        Me.TxtIvaRecuperable.Location = New System.Drawing.Point(93, 3)
        Me.TxtIvaRecuperable.MaxLength = 15
        Me.TxtIvaRecuperable.Name = "TxtIvaRecuperable"
        Me.TxtIvaRecuperable.ReadOnly = True
        Me.TxtIvaRecuperable.Size = New System.Drawing.Size(116, 20)
        Me.TxtIvaRecuperable.TabIndex = 50
        Me.TxtIvaRecuperable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 15070
        Me.Label20.Text = "IVA"
        'Panel15
        Me.Panel15.Controls.Add(Me.LblCredConstruc)
        Me.Panel15.Controls.Add(Me.TxtCredConstruc)
        Me.Panel15.Location = New System.Drawing.Point(3, 34)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(216, 25)
        Me.Panel15.TabIndex = 150065
        'LblCredConstruc
        Me.LblCredConstruc.AutoSize = True
        Me.LblCredConstruc.Location = New System.Drawing.Point(6, 6)
        Me.LblCredConstruc.Name = "LblCredConstruc"
        Me.LblCredConstruc.Size = New System.Drawing.Size(62, 13)
        Me.LblCredConstruc.TabIndex = 15071
        Me.LblCredConstruc.Text = "Cred.Const."
        'TxtCredConstruc
        Me.TxtCredConstruc.Location = New System.Drawing.Point(93, 2)
        Me.TxtCredConstruc.MaxLength = 15
        Me.TxtCredConstruc.Name = "TxtCredConstruc"
        Me.TxtCredConstruc.ReadOnly = True
        Me.TxtCredConstruc.Size = New System.Drawing.Size(115, 20)
        Me.TxtCredConstruc.TabIndex = 43
        Me.TxtCredConstruc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Panel11
        Me.Panel11.Controls.Add(Me.TxtIvaRet)
        Me.Panel11.Controls.Add(Me.TxtPorcIvaRet)
        Me.Panel11.Controls.Add(Me.LblPorcIvaRet)
        Me.Panel11.Controls.Add(Me.LblIvaRet)
        Me.Panel11.Location = New System.Drawing.Point(3, 65)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(216, 25)
        Me.Panel11.TabIndex = 150061
        'TxtIvaRet
        Me.TxtIvaRet.Location = New System.Drawing.Point(128, 3)
        Me.TxtIvaRet.MaxLength = 15
        Me.TxtIvaRet.Name = "TxtIvaRet"
        Me.TxtIvaRet.ReadOnly = True
        Me.TxtIvaRet.Size = New System.Drawing.Size(80, 20)
        Me.TxtIvaRet.TabIndex = 45
        Me.TxtIvaRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TxtPorcIvaRet
        Me.TxtPorcIvaRet.Location = New System.Drawing.Point(93, 3)
        Me.TxtPorcIvaRet.MaxLength = 15
        Me.TxtPorcIvaRet.Name = "TxtPorcIvaRet"
        Me.TxtPorcIvaRet.ReadOnly = True
        Me.TxtPorcIvaRet.Size = New System.Drawing.Size(29, 20)
        Me.TxtPorcIvaRet.TabIndex = 44
        Me.TxtPorcIvaRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LblPorcIvaRet
        Me.LblPorcIvaRet.AutoSize = True
        Me.LblPorcIvaRet.Location = New System.Drawing.Point(76, 6)
        Me.LblPorcIvaRet.Name = "LblPorcIvaRet"
        Me.LblPorcIvaRet.Size = New System.Drawing.Size(15, 13)
        Me.LblPorcIvaRet.TabIndex = 15074
        Me.LblPorcIvaRet.Text = "%"
        'LblIvaRet
        Me.LblIvaRet.AutoSize = True
        Me.LblIvaRet.Location = New System.Drawing.Point(5, 6)
        Me.LblIvaRet.Name = "LblIvaRet"
        Me.LblIvaRet.Size = New System.Drawing.Size(74, 13)
        Me.LblIvaRet.TabIndex = 15026
        Me.LblIvaRet.Text = "Retencion Iva"
        'Panel5
        Me.Panel5.Controls.Add(Me.LblIva)
        Me.Panel5.Controls.Add(Me.TxtIva)
        Me.Panel5.Location = New System.Drawing.Point(3, 96)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(216, 25)
        Me.Panel5.TabIndex = 150062
        'LblIva
        Me.LblIva.AutoSize = True
        Me.LblIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIva.Location = New System.Drawing.Point(5, 8)
        Me.LblIva.Name = "LblIva"
        Me.LblIva.Size = New System.Drawing.Size(51, 13)
        Me.LblIva.TabIndex = 150000
        Me.LblIva.Text = "Total IVA"
        'TxtIva
        Me.TxtIva.BackColor = System.Drawing.SystemColors.Control
        Me.TxtIva.Location = New System.Drawing.Point(93, 3)
        Me.TxtIva.MaxLength = 15
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.ReadOnly = True
        Me.TxtIva.Size = New System.Drawing.Size(115, 20)
        Me.TxtIva.TabIndex = 46
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Panel6
        Me.Panel6.Controls.Add(Me.txtRetImpRenta)
        Me.Panel6.Controls.Add(Me.lblRetImpRenta)
        Me.Panel6.Location = New System.Drawing.Point(3, 127)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(213, 26)
        Me.Panel6.TabIndex = 150063
        'txtRetImpRenta
        Me.txtRetImpRenta.Location = New System.Drawing.Point(93, 4)
        Me.txtRetImpRenta.Name = "txtRetImpRenta"
        Me.txtRetImpRenta.ReadOnly = True
        Me.txtRetImpRenta.Size = New System.Drawing.Size(115, 20)
        Me.txtRetImpRenta.TabIndex = 50
        Me.txtRetImpRenta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblRetImpRenta
        Me.lblRetImpRenta.AutoSize = True
        Me.lblRetImpRenta.ForeColor = System.Drawing.Color.Black
        Me.lblRetImpRenta.Location = New System.Drawing.Point(2, 7)
        Me.lblRetImpRenta.Name = "lblRetImpRenta"
        Me.lblRetImpRenta.Size = New System.Drawing.Size(82, 13)
        Me.lblRetImpRenta.TabIndex = 150055
        Me.lblRetImpRenta.Text = "Ret. Imp. Renta"
        'Panel16
        Me.Panel16.Controls.Add(Me.txtOtrosTributos2)
        Me.Panel16.Controls.Add(Me.lblOtrosTributos2)
        Me.Panel16.Location = New System.Drawing.Point(3, 159)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(216, 25)
        Me.Panel16.TabIndex = 150066
        'txtOtrosTributos2
        Me.txtOtrosTributos2.Location = New System.Drawing.Point(93, 2)
        Me.txtOtrosTributos2.Name = "txtOtrosTributos2"
        Me.txtOtrosTributos2.ReadOnly = True
        Me.txtOtrosTributos2.Size = New System.Drawing.Size(115, 20)
        Me.txtOtrosTributos2.TabIndex = 49
        Me.txtOtrosTributos2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblOtrosTributos2
        Me.lblOtrosTributos2.AutoSize = True
        Me.lblOtrosTributos2.ForeColor = System.Drawing.Color.Black
        Me.lblOtrosTributos2.Location = New System.Drawing.Point(3, 5)
        Me.lblOtrosTributos2.Name = "lblOtrosTributos2"
        Me.lblOtrosTributos2.Size = New System.Drawing.Size(79, 13)
        Me.lblOtrosTributos2.TabIndex = 150059
        Me.lblOtrosTributos2.Text = "OtrosTributos 2"
        'Panel10
        Me.Panel10.Controls.Add(Me.txtOtrosTributos)
        Me.Panel10.Controls.Add(Me.lblOtrosTributos)
        Me.Panel10.Location = New System.Drawing.Point(3, 190)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(213, 25)
        Me.Panel10.TabIndex = 150064
        'txtOtrosTributos
        Me.txtOtrosTributos.Location = New System.Drawing.Point(93, 5)
        Me.txtOtrosTributos.Name = "txtOtrosTributos"
        Me.txtOtrosTributos.ReadOnly = True
        Me.txtOtrosTributos.Size = New System.Drawing.Size(115, 20)
        Me.txtOtrosTributos.TabIndex = 51
        Me.txtOtrosTributos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblOtrosTributos
        Me.lblOtrosTributos.AutoSize = True
        Me.lblOtrosTributos.ForeColor = System.Drawing.Color.Black
        Me.lblOtrosTributos.Location = New System.Drawing.Point(2, 7)
        Me.lblOtrosTributos.Name = "lblOtrosTributos"
        Me.lblOtrosTributos.Size = New System.Drawing.Size(70, 13)
        Me.lblOtrosTributos.TabIndex = 150057
        Me.lblOtrosTributos.Text = "OtrosTributos"
        'Panel20
        Me.Panel20.Controls.Add(Me.TxtTotal)
        Me.Panel20.Controls.Add(Me.LblTotal)
        Me.Panel20.Location = New System.Drawing.Point(3, 221)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(213, 25)
        Me.Panel20.TabIndex = 150068
        'TxtTotal
        Me.TxtTotal.Location = New System.Drawing.Point(93, 3)
        Me.TxtTotal.MaxLength = 15
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(115, 20)
        Me.TxtTotal.TabIndex = 53
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LblTotal
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Location = New System.Drawing.Point(4, 7)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(31, 13)
        Me.LblTotal.TabIndex = 15001
        Me.LblTotal.Text = "Total"
        'FlowLayoutPanel2
        Me.FlowLayoutPanel2.Controls.Add(Me.PanelIvas)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 265)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(227, 216)
        Me.FlowLayoutPanel2.TabIndex = 150110
        'PictureBox4
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(18, 752)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1603, 32)
        Me.PictureBox4.TabIndex = 151
        Me.PictureBox4.TabStop = False
        'FormEContDoc2M
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1327, 749)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Panel45)
        Me.Controls.Add(Me.PanelConsulta)
        Me.Controls.Add(Me.PanelClases)
        Me.Controls.Add(Me.PanelNoOcupados)
        Me.Controls.Add(Me.btnverdte)
        Me.Controls.Add(Me.ButtonAnular)
        Me.Controls.Add(Me.PanelNC)
        Me.Controls.Add(Me.ButtonImpFormato)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonCentralizar)
        Me.Controls.Add(Me.ButtonVerCentralizacion)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TxtTotalDoc)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.DGVClases)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEContDoc2M"
        Me.Text = "Documento de Compra"
        Me.PanelClases.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVClases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIvas.ResumeLayout(False)
        Me.PanelIvas.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelNC.ResumeLayout(False)
        Me.PanelNC.PerformLayout()
        Me.PanelNoOcupados.ResumeLayout(False)
        Me.PanelNoOcupados.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.PanelImpuesto.ResumeLayout(False)
        Me.PanelImpuesto.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel46.ResumeLayout(False)
        Me.Panel46.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.Panel44.ResumeLayout(False)
        Me.Panel44.PerformLayout()
        Me.PanelConsulta.ResumeLayout(False)
        Me.PanelConsulta.PerformLayout()
        Me.Panel45.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel8.ResumeLayout(False)
        Me.FlowLayoutPanel9.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
