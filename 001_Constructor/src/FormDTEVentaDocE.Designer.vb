Partial Class FormDTEVentaDocE
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonVerContab = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.LblTotales = New System.Windows.Forms.Label()
        Me.PanelTotales = New System.Windows.Forms.Panel()
        Me.txtIVAnoRET = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtcredconst = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txt_descuento = New System.Windows.Forms.TextBox()
        Me.LblSuma = New System.Windows.Forms.Label()
        Me.TxtSuma = New System.Windows.Forms.TextBox()
        Me.LblNeto = New System.Windows.Forms.Label()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.LblExento = New System.Windows.Forms.Label()
        Me.TxtExento = New System.Windows.Forms.TextBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.LblEspecifico = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.TxtEspecifico = New System.Windows.Forms.TextBox()
        Me.LblIvaRet = New System.Windows.Forms.Label()
        Me.TxtIva = New System.Windows.Forms.TextBox()
        Me.LblIva = New System.Windows.Forms.Label()
        Me.TxtIvaRet = New System.Windows.Forms.TextBox()
        Me.btnpagos = New System.Windows.Forms.Button()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.PanelRecursos = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btn_notaventa = New System.Windows.Forms.Button()
        Me.ButtonRecBorrar = New System.Windows.Forms.Button()
        Me.ButtonRecEditar = New System.Windows.Forms.Button()
        Me.ButtonRecNueva = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.RdbTObra = New System.Windows.Forms.RadioButton()
        Me.btnRecibeAyuda = New System.Windows.Forms.Button()
        Me.txtRecibe = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.btnNV = New System.Windows.Forms.Button()
        Me.PanelIndServicio = New System.Windows.Forms.Panel()
        Me.comboindserv = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.RdbVInmob = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RdbInventario = New System.Windows.Forms.RadioButton()
        Me.TxtClaseDoc = New System.Windows.Forms.TextBox()
        Me.RdbRecurso = New System.Windows.Forms.RadioButton()
        Me.RdbNuevo = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RdbNotaV = New System.Windows.Forms.RadioButton()
        Me.ComboFmapago = New System.Windows.Forms.ComboBox()
        Me.RdbGuia = New System.Windows.Forms.RadioButton()
        Me.btnayudadireccion = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboClaseDoc = New System.Windows.Forms.ComboBox()
        Me.btnayudamoneda = New System.Windows.Forms.Button()
        Me.PanelTraslado = New System.Windows.Forms.Panel()
        Me.ComboTipoTraslado = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ChkIndNoRebaja = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtrutsolicita = New System.Windows.Forms.TextBox()
        Me.txtcomuna = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtciudad = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtdireccion = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtgiro = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.TxtMoneda = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtcontacto = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaFormaPago = New System.Windows.Forms.Button()
        Me.TxtFormaPago = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaAtencion = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.DTPFechaVence = New System.Windows.Forms.DateTimePicker()
        Me.LblTipoDoc = New System.Windows.Forms.Label()
        Me.DTPFechaDoc = New System.Windows.Forms.DateTimePicker()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.TxtNroDoc = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.correocontacto = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.NotaCredito = New System.Windows.Forms.TabPage()
        Me.Dgvref = New System.Windows.Forms.DataGridView()
        Me.iddteref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iddtecabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nrolinearef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpodocref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpodocrefnombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indglobal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.folioref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fchref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codrefnombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.razonref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelNC = New System.Windows.Forms.Panel()
        Me.btnelimref = New System.Windows.Forms.Button()
        Me.btnnuevoref = New System.Windows.Forms.Button()
        Me.btneditref = New System.Windows.Forms.Button()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Traslado = New System.Windows.Forms.TabPage()
        Me.txtPatenteTranp = New System.Windows.Forms.TextBox()
        Me.txtRutTransp = New System.Windows.Forms.TextBox()
        Me.txtNomTrans = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.btn_AyudaPatente = New System.Windows.Forms.Button()
        Me.btnayudadirdestino = New System.Windows.Forms.Button()
        Me.txtcomunadestino = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtnombrechofer = New System.Windows.Forms.TextBox()
        Me.txtpatente = New System.Windows.Forms.TextBox()
        Me.txtrutchofer = New System.Windows.Forms.TextBox()
        Me.txtruttransportista = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtciudaddestino = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtdirecciondestino = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Sucursal = New System.Windows.Forms.TabPage()
        Me.txtciudadsuc = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtcomunasuc = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtdirsucursal = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtNombreSucursal = New System.Windows.Forms.TextBox()
        Me.TxtSucursal = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Pagos = New System.Windows.Forms.TabPage()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.PanelPagos = New System.Windows.Forms.Panel()
        Me.ButtonEliminarPago = New System.Windows.Forms.Button()
        Me.ButtonNuevoPago = New System.Windows.Forms.Button()
        Me.ButtonEditarPago = New System.Windows.Forms.Button()
        Me.DGVPago = New System.Windows.Forms.DataGridView()
        Me.IdDetalle1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoCredito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aprobado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FActualiza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Despacho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpcionPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Exportacion = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtpesobruto = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtcantbulto = New System.Windows.Forms.TextBox()
        Me.cbptodesembarque = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.cbptoembarque = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ComboTipoDespacho = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txttotclauventa = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtrutciatrans = New System.Windows.Forms.TextBox()
        Me.cbviatransporte = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cbclauventa = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtrznciatrans = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cbpaisdestino = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.cbpaisreceptor = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtnumid = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtConvMoneda = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PnSucursal = New System.Windows.Forms.Panel()
        Me.cboObraSucursal = New System.Windows.Forms.ComboBox()
        Me.LabelSucursal = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtaprobacion = New System.Windows.Forms.TextBox()
        Me.chkmailcedible = New System.Windows.Forms.CheckBox()
        Me.btnenviardtemail = New System.Windows.Forms.Button()
        Me.btn_verificasii = New System.Windows.Forms.Button()
        Me.TxtEstadoDTE = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.ButtonAprobado = New System.Windows.Forms.Button()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.TxtIdLibroCabeza = New System.Windows.Forms.TextBox()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.TxtIdDTECabeza = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btn_dtetimbrar = New System.Windows.Forms.Button()
        Me.btn_dtevalidaver = New System.Windows.Forms.Button()
        Me.imprimirdte = New System.Windows.Forms.Button()
        Me.chk_cedible = New System.Windows.Forms.CheckBox()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btncesion = New System.Windows.Forms.Button()
        Me.TxtIdCabeza = New System.Windows.Forms.TextBox()
        Me.LblCont = New System.Windows.Forms.Label()
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox()
        Me.TxtIdProyecto = New System.Windows.Forms.TextBox()
        Me.TxtIdDocumento = New System.Windows.Forms.TextBox()
        Me.TxtCodProy = New System.Windows.Forms.TextBox()
        Me.txtTipoNV = New System.Windows.Forms.TextBox()
        Me.TxtFlete = New System.Windows.Forms.TextBox()
        Me.TxtNroNV = New System.Windows.Forms.TextBox()
        Me.TxtIdOCabeza = New System.Windows.Forms.TextBox()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.IdDTEDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdGuia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nrolindet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vlrcodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.indexe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nmbitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtyref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unmdref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prcref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtyitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unmditem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalFlete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prcitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuentopct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuentomonto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargopct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recargomonto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codimpadic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.montoitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idrec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpuestoValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpuestoPorc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpuestoCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndAgente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoBienServicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FleteUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dscitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtNroOc = New System.Windows.Forms.TextBox()
        Me.btnEnvio = New System.Windows.Forms.Button()
        Me.btnanularg = New System.Windows.Forms.Button()
        Me.lblanula = New System.Windows.Forms.Label()
        Me.imprimirdte2 = New System.Windows.Forms.Button()
        Me.btn_dtevalidaver2 = New System.Windows.Forms.Button()
        Me.PanelTotales.SuspendLayout()
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        Me.PanelIndServicio.SuspendLayout()
        Me.PanelTraslado.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.NotaCredito.SuspendLayout()
        CType(Me.Dgvref, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNC.SuspendLayout()
        Me.Traslado.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Sucursal.SuspendLayout()
        Me.Pagos.SuspendLayout()
        Me.PanelPagos.SuspendLayout()
        CType(Me.DGVPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Exportacion.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PnSucursal.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonVerContab
        '
        Me.ButtonVerContab.Location = New System.Drawing.Point(555, 41)
        Me.ButtonVerContab.Name = "ButtonVerContab"
        Me.ButtonVerContab.Size = New System.Drawing.Size(94, 20)
        Me.ButtonVerContab.TabIndex = 6
        Me.ButtonVerContab.Text = "Contabilización"
        Me.ButtonVerContab.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1104, 7)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 442
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'LblTotales
        '
        Me.LblTotales.AutoSize = True
        Me.LblTotales.Font = New System.Drawing.Font("Arial Narrow", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotales.ForeColor = System.Drawing.Color.Red
        Me.LblTotales.Location = New System.Drawing.Point(600, 37)
        Me.LblTotales.Name = "LblTotales"
        Me.LblTotales.Size = New System.Drawing.Size(49, 17)
        Me.LblTotales.TabIndex = 435
        Me.LblTotales.Text = "Label19"
        '
        'PanelTotales
        '
        Me.PanelTotales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTotales.Controls.Add(Me.txtIVAnoRET)
        Me.PanelTotales.Controls.Add(Me.Label39)
        Me.PanelTotales.Controls.Add(Me.txtcredconst)
        Me.PanelTotales.Controls.Add(Me.Label38)
        Me.PanelTotales.Controls.Add(Me.txt_descuento)
        Me.PanelTotales.Controls.Add(Me.LblSuma)
        Me.PanelTotales.Controls.Add(Me.TxtSuma)
        Me.PanelTotales.Controls.Add(Me.LblNeto)
        Me.PanelTotales.Controls.Add(Me.TxtNeto)
        Me.PanelTotales.Controls.Add(Me.LblExento)
        Me.PanelTotales.Controls.Add(Me.TxtExento)
        Me.PanelTotales.Controls.Add(Me.LblTotales)
        Me.PanelTotales.Controls.Add(Me.TxtTotal)
        Me.PanelTotales.Controls.Add(Me.LblEspecifico)
        Me.PanelTotales.Controls.Add(Me.LblTotal)
        Me.PanelTotales.Controls.Add(Me.TxtEspecifico)
        Me.PanelTotales.Controls.Add(Me.LblIvaRet)
        Me.PanelTotales.Controls.Add(Me.TxtIva)
        Me.PanelTotales.Controls.Add(Me.LblIva)
        Me.PanelTotales.Controls.Add(Me.TxtIvaRet)
        Me.PanelTotales.Location = New System.Drawing.Point(4, 561)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(1117, 64)
        Me.PanelTotales.TabIndex = 18
        '
        'txtIVAnoRET
        '
        Me.txtIVAnoRET.Location = New System.Drawing.Point(786, 5)
        Me.txtIVAnoRET.MaxLength = 15
        Me.txtIVAnoRET.Name = "txtIVAnoRET"
        Me.txtIVAnoRET.ReadOnly = True
        Me.txtIVAnoRET.Size = New System.Drawing.Size(30, 20)
        Me.txtIVAnoRET.TabIndex = 506
        Me.txtIVAnoRET.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIVAnoRET.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(293, 37)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 13)
        Me.Label39.TabIndex = 505
        Me.Label39.Text = "CrédConst"
        '
        'txtcredconst
        '
        Me.txtcredconst.Location = New System.Drawing.Point(352, 34)
        Me.txtcredconst.MaxLength = 15
        Me.txtcredconst.Name = "txtcredconst"
        Me.txtcredconst.Size = New System.Drawing.Size(97, 20)
        Me.txtcredconst.TabIndex = 7
        Me.txtcredconst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(148, 10)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(35, 13)
        Me.Label38.TabIndex = 502
        Me.Label38.Text = "Desc."
        '
        'txt_descuento
        '
        Me.txt_descuento.Location = New System.Drawing.Point(192, 6)
        Me.txt_descuento.MaxLength = 15
        Me.txt_descuento.Name = "txt_descuento"
        Me.txt_descuento.ReadOnly = True
        Me.txt_descuento.Size = New System.Drawing.Size(97, 20)
        Me.txt_descuento.TabIndex = 1
        Me.txt_descuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.TxtSuma.Location = New System.Drawing.Point(43, 6)
        Me.TxtSuma.MaxLength = 15
        Me.TxtSuma.Name = "TxtSuma"
        Me.TxtSuma.ReadOnly = True
        Me.TxtSuma.Size = New System.Drawing.Size(97, 20)
        Me.TxtSuma.TabIndex = 0
        Me.TxtSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblNeto
        '
        Me.LblNeto.AutoSize = True
        Me.LblNeto.Location = New System.Drawing.Point(301, 10)
        Me.LblNeto.Name = "LblNeto"
        Me.LblNeto.Size = New System.Drawing.Size(30, 13)
        Me.LblNeto.TabIndex = 39
        Me.LblNeto.Text = "Neto"
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(351, 6)
        Me.TxtNeto.MaxLength = 15
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(97, 20)
        Me.TxtNeto.TabIndex = 2
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblExento
        '
        Me.LblExento.AutoSize = True
        Me.LblExento.Location = New System.Drawing.Point(458, 10)
        Me.LblExento.Name = "LblExento"
        Me.LblExento.Size = New System.Drawing.Size(40, 13)
        Me.LblExento.TabIndex = 38
        Me.LblExento.Text = "Exento"
        '
        'TxtExento
        '
        Me.TxtExento.Location = New System.Drawing.Point(500, 6)
        Me.TxtExento.MaxLength = 15
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.ReadOnly = True
        Me.TxtExento.Size = New System.Drawing.Size(97, 20)
        Me.TxtExento.TabIndex = 3
        Me.TxtExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotal
        '
        Me.TxtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(500, 34)
        Me.TxtTotal.MaxLength = 15
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(97, 20)
        Me.TxtTotal.TabIndex = 8
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblEspecifico
        '
        Me.LblEspecifico.AutoSize = True
        Me.LblEspecifico.Location = New System.Drawing.Point(600, 10)
        Me.LblEspecifico.Name = "LblEspecifico"
        Me.LblEspecifico.Size = New System.Drawing.Size(58, 13)
        Me.LblEspecifico.TabIndex = 44
        Me.LblEspecifico.Text = "Específico"
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotal.Location = New System.Drawing.Point(458, 37)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(36, 13)
        Me.LblTotal.TabIndex = 42
        Me.LblTotal.Text = "Total"
        '
        'TxtEspecifico
        '
        Me.TxtEspecifico.Location = New System.Drawing.Point(664, 6)
        Me.TxtEspecifico.MaxLength = 15
        Me.TxtEspecifico.Name = "TxtEspecifico"
        Me.TxtEspecifico.ReadOnly = True
        Me.TxtEspecifico.Size = New System.Drawing.Size(97, 20)
        Me.TxtEspecifico.TabIndex = 4
        Me.TxtEspecifico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblIvaRet
        '
        Me.LblIvaRet.AutoSize = True
        Me.LblIvaRet.Location = New System.Drawing.Point(148, 37)
        Me.LblIvaRet.Name = "LblIvaRet"
        Me.LblIvaRet.Size = New System.Drawing.Size(42, 13)
        Me.LblIvaRet.TabIndex = 46
        Me.LblIvaRet.Text = "Ret.Iva"
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(43, 34)
        Me.TxtIva.MaxLength = 15
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(97, 20)
        Me.TxtIva.TabIndex = 5
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblIva
        '
        Me.LblIva.AutoSize = True
        Me.LblIva.Location = New System.Drawing.Point(8, 37)
        Me.LblIva.Name = "LblIva"
        Me.LblIva.Size = New System.Drawing.Size(22, 13)
        Me.LblIva.TabIndex = 41
        Me.LblIva.Text = "Iva"
        '
        'TxtIvaRet
        '
        Me.TxtIvaRet.Location = New System.Drawing.Point(192, 34)
        Me.TxtIvaRet.MaxLength = 15
        Me.TxtIvaRet.Name = "TxtIvaRet"
        Me.TxtIvaRet.Size = New System.Drawing.Size(97, 20)
        Me.TxtIvaRet.TabIndex = 6
        Me.TxtIvaRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnpagos
        '
        Me.btnpagos.Location = New System.Drawing.Point(986, 573)
        Me.btnpagos.Name = "btnpagos"
        Me.btnpagos.Size = New System.Drawing.Size(86, 40)
        Me.btnpagos.TabIndex = 13
        Me.btnpagos.Text = "Pagos"
        Me.btnpagos.UseVisualStyleBackColor = True
        Me.btnpagos.Visible = False
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(874, 41)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(76, 20)
        Me.ButtonEnviar.TabIndex = 9
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        Me.ButtonEnviar.Visible = False
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(376, 41)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(60, 20)
        Me.ButtonNotas.TabIndex = 4
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelRecursos
        '
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.Button3)
        Me.PanelRecursos.Controls.Add(Me.Button2)
        Me.PanelRecursos.Controls.Add(Me.btn_notaventa)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1032, 352)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(86, 203)
        Me.PanelRecursos.TabIndex = 429
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(3, 192)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(74, 39)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "Recurso Todos"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(4, 157)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 39)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Desde Recurso"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'btn_notaventa
        '
        Me.btn_notaventa.Location = New System.Drawing.Point(4, 129)
        Me.btn_notaventa.Name = "btn_notaventa"
        Me.btn_notaventa.Size = New System.Drawing.Size(74, 20)
        Me.btn_notaventa.TabIndex = 2
        Me.btn_notaventa.Text = "Nota Venta"
        Me.btn_notaventa.UseVisualStyleBackColor = True
        Me.btn_notaventa.Visible = False
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(3, 103)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(74, 20)
        Me.ButtonRecBorrar.TabIndex = 1
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(3, 77)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(74, 20)
        Me.ButtonRecEditar.TabIndex = 0
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(3, 3)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(74, 68)
        Me.ButtonRecNueva.TabIndex = 12
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCabeza.Controls.Add(Me.RdbTObra)
        Me.PanelCabeza.Controls.Add(Me.btnRecibeAyuda)
        Me.PanelCabeza.Controls.Add(Me.txtRecibe)
        Me.PanelCabeza.Controls.Add(Me.Label54)
        Me.PanelCabeza.Controls.Add(Me.btnNV)
        Me.PanelCabeza.Controls.Add(Me.PanelIndServicio)
        Me.PanelCabeza.Controls.Add(Me.RdbVInmob)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.RdbInventario)
        Me.PanelCabeza.Controls.Add(Me.TxtClaseDoc)
        Me.PanelCabeza.Controls.Add(Me.RdbRecurso)
        Me.PanelCabeza.Controls.Add(Me.RdbNuevo)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.RdbNotaV)
        Me.PanelCabeza.Controls.Add(Me.ComboFmapago)
        Me.PanelCabeza.Controls.Add(Me.RdbGuia)
        Me.PanelCabeza.Controls.Add(Me.btnayudadireccion)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.ComboClaseDoc)
        Me.PanelCabeza.Controls.Add(Me.btnayudamoneda)
        Me.PanelCabeza.Controls.Add(Me.PanelTraslado)
        Me.PanelCabeza.Controls.Add(Me.ChkIndNoRebaja)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.Label43)
        Me.PanelCabeza.Controls.Add(Me.txtrutsolicita)
        Me.PanelCabeza.Controls.Add(Me.txtcomuna)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.txtciudad)
        Me.PanelCabeza.Controls.Add(Me.Label24)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.txtdireccion)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.txtgiro)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.txtcontacto)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaFormaPago)
        Me.PanelCabeza.Controls.Add(Me.TxtFormaPago)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaAtencion)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoDoc)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaVence)
        Me.PanelCabeza.Controls.Add(Me.LblTipoDoc)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaDoc)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtNroDoc)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtCambio)
        Me.PanelCabeza.Location = New System.Drawing.Point(4, 72)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(946, 150)
        Me.PanelCabeza.TabIndex = 409
        '
        'RdbTObra
        '
        Me.RdbTObra.AutoSize = True
        Me.RdbTObra.Location = New System.Drawing.Point(740, 29)
        Me.RdbTObra.Name = "RdbTObra"
        Me.RdbTObra.Size = New System.Drawing.Size(161, 17)
        Me.RdbTObra.TabIndex = 4030
        Me.RdbTObra.TabStop = True
        Me.RdbTObra.Text = "Trans. Obra y Salida Bodega"
        Me.RdbTObra.UseVisualStyleBackColor = True
        '
        'btnRecibeAyuda
        '
        Me.btnRecibeAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecibeAyuda.Location = New System.Drawing.Point(896, 124)
        Me.btnRecibeAyuda.Name = "btnRecibeAyuda"
        Me.btnRecibeAyuda.Size = New System.Drawing.Size(18, 19)
        Me.btnRecibeAyuda.TabIndex = 4027
        Me.btnRecibeAyuda.Text = "?"
        Me.btnRecibeAyuda.UseVisualStyleBackColor = True
        '
        'txtRecibe
        '
        Me.txtRecibe.Location = New System.Drawing.Point(615, 125)
        Me.txtRecibe.MaxLength = 40
        Me.txtRecibe.Name = "txtRecibe"
        Me.txtRecibe.ReadOnly = True
        Me.txtRecibe.Size = New System.Drawing.Size(275, 20)
        Me.txtRecibe.TabIndex = 4029
        Me.txtRecibe.TabStop = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(568, 129)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(41, 13)
        Me.Label54.TabIndex = 4028
        Me.Label54.Text = "Recibe"
        '
        'btnNV
        '
        Me.btnNV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNV.Location = New System.Drawing.Point(308, 27)
        Me.btnNV.Name = "btnNV"
        Me.btnNV.Size = New System.Drawing.Size(18, 19)
        Me.btnNV.TabIndex = 664
        Me.btnNV.Text = "?"
        Me.btnNV.UseVisualStyleBackColor = True
        '
        'PanelIndServicio
        '
        Me.PanelIndServicio.Controls.Add(Me.comboindserv)
        Me.PanelIndServicio.Controls.Add(Me.Label14)
        Me.PanelIndServicio.Location = New System.Drawing.Point(662, 94)
        Me.PanelIndServicio.Name = "PanelIndServicio"
        Me.PanelIndServicio.Size = New System.Drawing.Size(260, 29)
        Me.PanelIndServicio.TabIndex = 4026
        '
        'comboindserv
        '
        Me.comboindserv.FormattingEnabled = True
        Me.comboindserv.Location = New System.Drawing.Point(68, 4)
        Me.comboindserv.Name = "comboindserv"
        Me.comboindserv.Size = New System.Drawing.Size(189, 21)
        Me.comboindserv.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 636
        Me.Label14.Text = "Ind. Servicio"
        '
        'RdbVInmob
        '
        Me.RdbVInmob.AutoSize = True
        Me.RdbVInmob.Location = New System.Drawing.Point(643, 29)
        Me.RdbVInmob.Name = "RdbVInmob"
        Me.RdbVInmob.Size = New System.Drawing.Size(88, 17)
        Me.RdbVInmob.TabIndex = 4025
        Me.RdbVInmob.TabStop = True
        Me.RdbVInmob.Text = "Venta Inmob."
        Me.RdbVInmob.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(721, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 4024
        Me.Label8.Text = "Forma Pago SII"
        '
        'RdbInventario
        '
        Me.RdbInventario.AutoSize = True
        Me.RdbInventario.Location = New System.Drawing.Point(531, 29)
        Me.RdbInventario.Name = "RdbInventario"
        Me.RdbInventario.Size = New System.Drawing.Size(106, 17)
        Me.RdbInventario.TabIndex = 4023
        Me.RdbInventario.TabStop = True
        Me.RdbInventario.Text = "Desde Inventario"
        Me.RdbInventario.UseVisualStyleBackColor = True
        '
        'TxtClaseDoc
        '
        Me.TxtClaseDoc.Location = New System.Drawing.Point(896, 124)
        Me.TxtClaseDoc.Name = "TxtClaseDoc"
        Me.TxtClaseDoc.Size = New System.Drawing.Size(21, 20)
        Me.TxtClaseDoc.TabIndex = 4022
        Me.TxtClaseDoc.Visible = False
        '
        'RdbRecurso
        '
        Me.RdbRecurso.AutoSize = True
        Me.RdbRecurso.Location = New System.Drawing.Point(426, 29)
        Me.RdbRecurso.Name = "RdbRecurso"
        Me.RdbRecurso.Size = New System.Drawing.Size(99, 17)
        Me.RdbRecurso.TabIndex = 4020
        Me.RdbRecurso.TabStop = True
        Me.RdbRecurso.Text = "Desde Recurso"
        Me.RdbRecurso.UseVisualStyleBackColor = True
        '
        'RdbNuevo
        '
        Me.RdbNuevo.AutoSize = True
        Me.RdbNuevo.Location = New System.Drawing.Point(330, 29)
        Me.RdbNuevo.Name = "RdbNuevo"
        Me.RdbNuevo.Size = New System.Drawing.Size(90, 17)
        Me.RdbNuevo.TabIndex = 4019
        Me.RdbNuevo.TabStop = True
        Me.RdbNuevo.Text = "Texto Manual"
        Me.RdbNuevo.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 13)
        Me.Label5.TabIndex = 4018
        Me.Label5.Text = "Facturación Desde"
        '
        'RdbNotaV
        '
        Me.RdbNotaV.AutoSize = True
        Me.RdbNotaV.Location = New System.Drawing.Point(212, 29)
        Me.RdbNotaV.Name = "RdbNotaV"
        Me.RdbNotaV.Size = New System.Drawing.Size(94, 17)
        Me.RdbNotaV.TabIndex = 4017
        Me.RdbNotaV.TabStop = True
        Me.RdbNotaV.Text = "Nota de Venta"
        Me.RdbNotaV.UseVisualStyleBackColor = True
        '
        'ComboFmapago
        '
        Me.ComboFmapago.BackColor = System.Drawing.SystemColors.Window
        Me.ComboFmapago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFmapago.FormattingEnabled = True
        Me.ComboFmapago.Location = New System.Drawing.Point(801, 46)
        Me.ComboFmapago.Name = "ComboFmapago"
        Me.ComboFmapago.Size = New System.Drawing.Size(116, 21)
        Me.ComboFmapago.TabIndex = 644
        '
        'RdbGuia
        '
        Me.RdbGuia.AutoSize = True
        Me.RdbGuia.Location = New System.Drawing.Point(108, 29)
        Me.RdbGuia.Name = "RdbGuia"
        Me.RdbGuia.Size = New System.Drawing.Size(101, 17)
        Me.RdbGuia.TabIndex = 4016
        Me.RdbGuia.TabStop = True
        Me.RdbGuia.Text = "Guía Despacho"
        Me.RdbGuia.UseVisualStyleBackColor = True
        '
        'btnayudadireccion
        '
        Me.btnayudadireccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnayudadireccion.Location = New System.Drawing.Point(289, 74)
        Me.btnayudadireccion.Name = "btnayudadireccion"
        Me.btnayudadireccion.Size = New System.Drawing.Size(18, 19)
        Me.btnayudadireccion.TabIndex = 4011
        Me.btnayudadireccion.Text = "?"
        Me.btnayudadireccion.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(790, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 4010
        Me.Label4.Text = "Clase"
        Me.Label4.Visible = False
        '
        'ComboClaseDoc
        '
        Me.ComboClaseDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboClaseDoc.FormattingEnabled = True
        Me.ComboClaseDoc.Location = New System.Drawing.Point(825, 99)
        Me.ComboClaseDoc.Name = "ComboClaseDoc"
        Me.ComboClaseDoc.Size = New System.Drawing.Size(92, 21)
        Me.ComboClaseDoc.TabIndex = 4009
        Me.ComboClaseDoc.Visible = False
        '
        'btnayudamoneda
        '
        Me.btnayudamoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnayudamoneda.Location = New System.Drawing.Point(845, 3)
        Me.btnayudamoneda.Name = "btnayudamoneda"
        Me.btnayudamoneda.Size = New System.Drawing.Size(18, 19)
        Me.btnayudamoneda.TabIndex = 5
        Me.btnayudamoneda.Text = "?"
        Me.btnayudamoneda.UseVisualStyleBackColor = True
        '
        'PanelTraslado
        '
        Me.PanelTraslado.Controls.Add(Me.ComboTipoTraslado)
        Me.PanelTraslado.Controls.Add(Me.Label28)
        Me.PanelTraslado.Location = New System.Drawing.Point(482, 94)
        Me.PanelTraslado.Name = "PanelTraslado"
        Me.PanelTraslado.Size = New System.Drawing.Size(272, 29)
        Me.PanelTraslado.TabIndex = 645
        '
        'ComboTipoTraslado
        '
        Me.ComboTipoTraslado.FormattingEnabled = True
        Me.ComboTipoTraslado.Location = New System.Drawing.Point(77, 4)
        Me.ComboTipoTraslado.Name = "ComboTipoTraslado"
        Me.ComboTipoTraslado.Size = New System.Drawing.Size(189, 21)
        Me.ComboTipoTraslado.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 13)
        Me.Label28.TabIndex = 636
        Me.Label28.Text = "Tipo Traslado"
        '
        'ChkIndNoRebaja
        '
        Me.ChkIndNoRebaja.AutoSize = True
        Me.ChkIndNoRebaja.Location = New System.Drawing.Point(568, 128)
        Me.ChkIndNoRebaja.Name = "ChkIndNoRebaja"
        Me.ChkIndNoRebaja.Size = New System.Drawing.Size(241, 17)
        Me.ChkIndNoRebaja.TabIndex = 20
        Me.ChkIndNoRebaja.Text = "Nota de Crédito con derecho a Credito Fiscal "
        Me.ChkIndNoRebaja.UseVisualStyleBackColor = True
        Me.ChkIndNoRebaja.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 642
        Me.Label7.Text = "Contacto"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(330, 77)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(46, 13)
        Me.Label43.TabIndex = 640
        Me.Label43.Text = "Comuna"
        '
        'txtrutsolicita
        '
        Me.txtrutsolicita.Location = New System.Drawing.Point(379, 101)
        Me.txtrutsolicita.Name = "txtrutsolicita"
        Me.txtrutsolicita.Size = New System.Drawing.Size(94, 20)
        Me.txtrutsolicita.TabIndex = 18
        '
        'txtcomuna
        '
        Me.txtcomuna.Location = New System.Drawing.Point(378, 74)
        Me.txtcomuna.MaxLength = 100
        Me.txtcomuna.Name = "txtcomuna"
        Me.txtcomuna.ReadOnly = True
        Me.txtcomuna.Size = New System.Drawing.Size(115, 20)
        Me.txtcomuna.TabIndex = 0
        Me.txtcomuna.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(509, 77)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 13)
        Me.Label18.TabIndex = 625
        Me.Label18.Text = "Provincia"
        '
        'txtciudad
        '
        Me.txtciudad.Location = New System.Drawing.Point(563, 74)
        Me.txtciudad.MaxLength = 100
        Me.txtciudad.Name = "txtciudad"
        Me.txtciudad.ReadOnly = True
        Me.txtciudad.Size = New System.Drawing.Size(134, 20)
        Me.txtciudad.TabIndex = 0
        Me.txtciudad.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(312, 105)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 13)
        Me.Label24.TabIndex = 634
        Me.Label24.Text = "Solicita(Rut)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 623
        Me.Label11.Text = "Dirección"
        '
        'txtdireccion
        '
        Me.txtdireccion.Location = New System.Drawing.Point(58, 74)
        Me.txtdireccion.MaxLength = 100
        Me.txtdireccion.Multiline = True
        Me.txtdireccion.Name = "txtdireccion"
        Me.txtdireccion.ReadOnly = True
        Me.txtdireccion.Size = New System.Drawing.Size(231, 20)
        Me.txtdireccion.TabIndex = 4008
        Me.txtdireccion.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Rut"
        '
        'txtgiro
        '
        Me.txtgiro.Location = New System.Drawing.Point(466, 48)
        Me.txtgiro.MaxLength = 100
        Me.txtgiro.Name = "txtgiro"
        Me.txtgiro.ReadOnly = True
        Me.txtgiro.Size = New System.Drawing.Size(230, 20)
        Me.txtgiro.TabIndex = 4004
        Me.txtgiro.TabStop = False
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(136, 51)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 8
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(437, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 13)
        Me.Label10.TabIndex = 621
        Me.Label10.Text = "Giro"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(58, 50)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(75, 20)
        Me.TxtRut.TabIndex = 7
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(760, 3)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(83, 20)
        Me.TxtMoneda.TabIndex = 4000
        Me.TxtMoneda.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(712, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 145
        Me.Label22.Text = "Moneda"
        '
        'txtcontacto
        '
        Me.txtcontacto.Location = New System.Drawing.Point(58, 102)
        Me.txtcontacto.Name = "txtcontacto"
        Me.txtcontacto.ReadOnly = True
        Me.txtcontacto.Size = New System.Drawing.Size(231, 20)
        Me.txtcontacto.TabIndex = 0
        Me.txtcontacto.TabStop = False
        '
        'ButtonAyudaFormaPago
        '
        Me.ButtonAyudaFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFormaPago.Location = New System.Drawing.Point(899, 70)
        Me.ButtonAyudaFormaPago.Name = "ButtonAyudaFormaPago"
        Me.ButtonAyudaFormaPago.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaFormaPago.TabIndex = 12
        Me.ButtonAyudaFormaPago.Text = "?"
        Me.ButtonAyudaFormaPago.UseVisualStyleBackColor = True
        '
        'TxtFormaPago
        '
        Me.TxtFormaPago.Location = New System.Drawing.Point(801, 70)
        Me.TxtFormaPago.MaxLength = 40
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.ReadOnly = True
        Me.TxtFormaPago.Size = New System.Drawing.Size(97, 20)
        Me.TxtFormaPago.TabIndex = 4006
        Me.TxtFormaPago.TabStop = False
        '
        'ButtonAyudaAtencion
        '
        Me.ButtonAyudaAtencion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAtencion.Location = New System.Drawing.Point(290, 102)
        Me.ButtonAyudaAtencion.Name = "ButtonAyudaAtencion"
        Me.ButtonAyudaAtencion.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAtencion.TabIndex = 17
        Me.ButtonAyudaAtencion.Text = "?"
        Me.ButtonAyudaAtencion.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(721, 76)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 13)
        Me.Label21.TabIndex = 142
        Me.Label21.Text = "Tipo Credito"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 131)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 500
        Me.Label16.Text = "Notas"
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.BackColor = System.Drawing.SystemColors.Window
        Me.ComboTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(58, 3)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(231, 21)
        Me.ComboTipoDoc.TabIndex = 0
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(165, 50)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Multiline = True
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(257, 20)
        Me.TxtNombre.TabIndex = 4003
        Me.TxtNombre.TabStop = False
        '
        'DTPFechaVence
        '
        Me.DTPFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVence.Location = New System.Drawing.Point(627, 4)
        Me.DTPFechaVence.Name = "DTPFechaVence"
        Me.DTPFechaVence.Size = New System.Drawing.Size(81, 20)
        Me.DTPFechaVence.TabIndex = 3
        '
        'LblTipoDoc
        '
        Me.LblTipoDoc.AutoSize = True
        Me.LblTipoDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoDoc.Location = New System.Drawing.Point(4, 6)
        Me.LblTipoDoc.Name = "LblTipoDoc"
        Me.LblTipoDoc.Size = New System.Drawing.Size(57, 13)
        Me.LblTipoDoc.TabIndex = 437
        Me.LblTipoDoc.Text = "Tipo Doct."
        '
        'DTPFechaDoc
        '
        Me.DTPFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDoc.Location = New System.Drawing.Point(492, 4)
        Me.DTPFechaDoc.Name = "DTPFechaDoc"
        Me.DTPFechaDoc.Size = New System.Drawing.Size(80, 20)
        Me.DTPFechaDoc.TabIndex = 2
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(58, 125)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(504, 20)
        Me.TxtDescripcion.TabIndex = 19
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.Location = New System.Drawing.Point(338, 4)
        Me.TxtNroDoc.MaxLength = 15
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.ReadOnly = True
        Me.TxtNroDoc.Size = New System.Drawing.Size(76, 20)
        Me.TxtNroDoc.TabIndex = 4001
        Me.TxtNroDoc.TabStop = False
        Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(439, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 500
        Me.Label15.Text = "F.Emisión"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(582, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "F.Vence"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(292, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 500
        Me.Label2.Text = "NºDoct."
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(869, 2)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(72, 20)
        Me.TxtCambio.TabIndex = 6
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'correocontacto
        '
        Me.correocontacto.Location = New System.Drawing.Point(73, 9)
        Me.correocontacto.Name = "correocontacto"
        Me.correocontacto.ReadOnly = True
        Me.correocontacto.Size = New System.Drawing.Size(16, 20)
        Me.correocontacto.TabIndex = 643
        Me.correocontacto.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.NotaCredito)
        Me.TabControl1.Controls.Add(Me.Traslado)
        Me.TabControl1.Controls.Add(Me.Sucursal)
        Me.TabControl1.Controls.Add(Me.Pagos)
        Me.TabControl1.Controls.Add(Me.Exportacion)
        Me.TabControl1.Location = New System.Drawing.Point(4, 225)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1121, 118)
        Me.TabControl1.TabIndex = 16
        '
        'NotaCredito
        '
        Me.NotaCredito.BackColor = System.Drawing.SystemColors.Control
        Me.NotaCredito.Controls.Add(Me.Dgvref)
        Me.NotaCredito.Controls.Add(Me.PanelNC)
        Me.NotaCredito.Location = New System.Drawing.Point(4, 22)
        Me.NotaCredito.Name = "NotaCredito"
        Me.NotaCredito.Padding = New System.Windows.Forms.Padding(3)
        Me.NotaCredito.Size = New System.Drawing.Size(1113, 92)
        Me.NotaCredito.TabIndex = 3
        Me.NotaCredito.Text = "Referencias"
        '
        'Dgvref
        '
        Me.Dgvref.AllowUserToAddRows = False
        Me.Dgvref.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvref.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Dgvref.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgvref.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.iddteref, Me.iddtecabeza, Me.nrolinearef, Me.tpodocref, Me.tpodocrefnombre, Me.indglobal, Me.folioref, Me.fchref, Me.codref, Me.codrefnombre, Me.razonref})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgvref.DefaultCellStyle = DataGridViewCellStyle2
        Me.Dgvref.Location = New System.Drawing.Point(3, 6)
        Me.Dgvref.Name = "Dgvref"
        Me.Dgvref.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvref.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Dgvref.RowHeadersWidth = 11
        Me.Dgvref.Size = New System.Drawing.Size(939, 83)
        Me.Dgvref.TabIndex = 0
        '
        'iddteref
        '
        Me.iddteref.DataPropertyName = "iddteref"
        Me.iddteref.HeaderText = "iddteref"
        Me.iddteref.Name = "iddteref"
        Me.iddteref.ReadOnly = True
        Me.iddteref.Visible = False
        '
        'iddtecabeza
        '
        Me.iddtecabeza.DataPropertyName = "iddtecabeza"
        Me.iddtecabeza.HeaderText = "iddtecabeza"
        Me.iddtecabeza.Name = "iddtecabeza"
        Me.iddtecabeza.ReadOnly = True
        Me.iddtecabeza.Visible = False
        '
        'nrolinearef
        '
        Me.nrolinearef.DataPropertyName = "nrolinearef"
        Me.nrolinearef.HeaderText = "nrolinearef"
        Me.nrolinearef.Name = "nrolinearef"
        Me.nrolinearef.ReadOnly = True
        Me.nrolinearef.Visible = False
        '
        'tpodocref
        '
        Me.tpodocref.DataPropertyName = "tpodocref"
        Me.tpodocref.HeaderText = "tpodocref"
        Me.tpodocref.Name = "tpodocref"
        Me.tpodocref.ReadOnly = True
        Me.tpodocref.Visible = False
        '
        'tpodocrefnombre
        '
        Me.tpodocrefnombre.DataPropertyName = "tpodocrefnombre"
        Me.tpodocrefnombre.HeaderText = "Tipo Documento"
        Me.tpodocrefnombre.Name = "tpodocrefnombre"
        Me.tpodocrefnombre.ReadOnly = True
        Me.tpodocrefnombre.Width = 200
        '
        'indglobal
        '
        Me.indglobal.DataPropertyName = "indglobal"
        Me.indglobal.HeaderText = "indglobal"
        Me.indglobal.Name = "indglobal"
        Me.indglobal.ReadOnly = True
        Me.indglobal.Visible = False
        '
        'folioref
        '
        Me.folioref.DataPropertyName = "folioref"
        Me.folioref.HeaderText = "Nro Doc"
        Me.folioref.Name = "folioref"
        Me.folioref.ReadOnly = True
        '
        'fchref
        '
        Me.fchref.DataPropertyName = "fchref"
        Me.fchref.HeaderText = "Fecha Doc"
        Me.fchref.Name = "fchref"
        Me.fchref.ReadOnly = True
        '
        'codref
        '
        Me.codref.DataPropertyName = "codref"
        Me.codref.HeaderText = "codref"
        Me.codref.Name = "codref"
        Me.codref.ReadOnly = True
        Me.codref.Visible = False
        '
        'codrefnombre
        '
        Me.codrefnombre.DataPropertyName = "codrefnombre"
        Me.codrefnombre.HeaderText = "Motivo"
        Me.codrefnombre.Name = "codrefnombre"
        Me.codrefnombre.ReadOnly = True
        Me.codrefnombre.Width = 150
        '
        'razonref
        '
        Me.razonref.DataPropertyName = "razonref"
        Me.razonref.HeaderText = "Razon"
        Me.razonref.Name = "razonref"
        Me.razonref.ReadOnly = True
        Me.razonref.Width = 300
        '
        'PanelNC
        '
        Me.PanelNC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelNC.Controls.Add(Me.btnelimref)
        Me.PanelNC.Controls.Add(Me.btnnuevoref)
        Me.PanelNC.Controls.Add(Me.btneditref)
        Me.PanelNC.Controls.Add(Me.TextBox11)
        Me.PanelNC.Controls.Add(Me.Label45)
        Me.PanelNC.Location = New System.Drawing.Point(949, 6)
        Me.PanelNC.Name = "PanelNC"
        Me.PanelNC.Size = New System.Drawing.Size(80, 80)
        Me.PanelNC.TabIndex = 639
        '
        'btnelimref
        '
        Me.btnelimref.Location = New System.Drawing.Point(3, 53)
        Me.btnelimref.Name = "btnelimref"
        Me.btnelimref.Size = New System.Drawing.Size(70, 20)
        Me.btnelimref.TabIndex = 2
        Me.btnelimref.Text = "Eliminar"
        Me.btnelimref.UseVisualStyleBackColor = True
        '
        'btnnuevoref
        '
        Me.btnnuevoref.Location = New System.Drawing.Point(3, 3)
        Me.btnnuevoref.Name = "btnnuevoref"
        Me.btnnuevoref.Size = New System.Drawing.Size(70, 20)
        Me.btnnuevoref.TabIndex = 0
        Me.btnnuevoref.Text = "Nuevo"
        Me.btnnuevoref.UseVisualStyleBackColor = True
        '
        'btneditref
        '
        Me.btneditref.Location = New System.Drawing.Point(3, 27)
        Me.btneditref.Name = "btneditref"
        Me.btneditref.Size = New System.Drawing.Size(70, 20)
        Me.btneditref.TabIndex = 1
        Me.btneditref.Text = "Editar"
        Me.btneditref.UseVisualStyleBackColor = True
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(65, 87)
        Me.TextBox11.MaxLength = 15
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(173, 20)
        Me.TextBox11.TabIndex = 3
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 96)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(38, 13)
        Me.Label45.TabIndex = 441
        Me.Label45.Text = "Razón"
        '
        'Traslado
        '
        Me.Traslado.BackColor = System.Drawing.SystemColors.Control
        Me.Traslado.Controls.Add(Me.txtPatenteTranp)
        Me.Traslado.Controls.Add(Me.txtRutTransp)
        Me.Traslado.Controls.Add(Me.txtNomTrans)
        Me.Traslado.Controls.Add(Me.Label51)
        Me.Traslado.Controls.Add(Me.Label52)
        Me.Traslado.Controls.Add(Me.Label53)
        Me.Traslado.Controls.Add(Me.btn_AyudaPatente)
        Me.Traslado.Controls.Add(Me.btnayudadirdestino)
        Me.Traslado.Controls.Add(Me.txtcomunadestino)
        Me.Traslado.Controls.Add(Me.Panel2)
        Me.Traslado.Controls.Add(Me.txtciudaddestino)
        Me.Traslado.Controls.Add(Me.Label31)
        Me.Traslado.Controls.Add(Me.txtdirecciondestino)
        Me.Traslado.Controls.Add(Me.Label33)
        Me.Traslado.Controls.Add(Me.Label32)
        Me.Traslado.Location = New System.Drawing.Point(4, 22)
        Me.Traslado.Name = "Traslado"
        Me.Traslado.Padding = New System.Windows.Forms.Padding(3)
        Me.Traslado.Size = New System.Drawing.Size(1113, 92)
        Me.Traslado.TabIndex = 1
        Me.Traslado.Text = "Traslado"
        '
        'txtPatenteTranp
        '
        Me.txtPatenteTranp.Location = New System.Drawing.Point(495, 66)
        Me.txtPatenteTranp.MaxLength = 100
        Me.txtPatenteTranp.Multiline = True
        Me.txtPatenteTranp.Name = "txtPatenteTranp"
        Me.txtPatenteTranp.Size = New System.Drawing.Size(131, 20)
        Me.txtPatenteTranp.TabIndex = 671
        '
        'txtRutTransp
        '
        Me.txtRutTransp.Location = New System.Drawing.Point(319, 65)
        Me.txtRutTransp.MaxLength = 100
        Me.txtRutTransp.Multiline = True
        Me.txtRutTransp.Name = "txtRutTransp"
        Me.txtRutTransp.Size = New System.Drawing.Size(139, 20)
        Me.txtRutTransp.TabIndex = 670
        '
        'txtNomTrans
        '
        Me.txtNomTrans.Location = New System.Drawing.Point(14, 65)
        Me.txtNomTrans.MaxLength = 100
        Me.txtNomTrans.Multiline = True
        Me.txtNomTrans.Name = "txtNomTrans"
        Me.txtNomTrans.Size = New System.Drawing.Size(288, 20)
        Me.txtNomTrans.TabIndex = 669
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(11, 50)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(108, 13)
        Me.Label51.TabIndex = 668
        Me.Label51.Text = "Nombre Transportista"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(316, 50)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(27, 13)
        Me.Label52.TabIndex = 667
        Me.Label52.Text = "Rut "
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(492, 51)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(47, 13)
        Me.Label53.TabIndex = 666
        Me.Label53.Text = "Patente "
        '
        'btn_AyudaPatente
        '
        Me.btn_AyudaPatente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AyudaPatente.Location = New System.Drawing.Point(629, 66)
        Me.btn_AyudaPatente.Name = "btn_AyudaPatente"
        Me.btn_AyudaPatente.Size = New System.Drawing.Size(18, 19)
        Me.btn_AyudaPatente.TabIndex = 665
        Me.btn_AyudaPatente.Text = "?"
        Me.btn_AyudaPatente.UseVisualStyleBackColor = True
        '
        'btnayudadirdestino
        '
        Me.btnayudadirdestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnayudadirdestino.Location = New System.Drawing.Point(461, 27)
        Me.btnayudadirdestino.Name = "btnayudadirdestino"
        Me.btnayudadirdestino.Size = New System.Drawing.Size(18, 19)
        Me.btnayudadirdestino.TabIndex = 646
        Me.btnayudadirdestino.Text = "?"
        Me.btnayudadirdestino.UseVisualStyleBackColor = True
        '
        'txtcomunadestino
        '
        Me.txtcomunadestino.Location = New System.Drawing.Point(495, 26)
        Me.txtcomunadestino.MaxLength = 100
        Me.txtcomunadestino.Name = "txtcomunadestino"
        Me.txtcomunadestino.ReadOnly = True
        Me.txtcomunadestino.Size = New System.Drawing.Size(156, 20)
        Me.txtcomunadestino.TabIndex = 647
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtnombrechofer)
        Me.Panel2.Controls.Add(Me.txtpatente)
        Me.Panel2.Controls.Add(Me.txtrutchofer)
        Me.Panel2.Controls.Add(Me.txtruttransportista)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Location = New System.Drawing.Point(857, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(201, 86)
        Me.Panel2.TabIndex = 637
        Me.Panel2.Visible = False
        '
        'txtnombrechofer
        '
        Me.txtnombrechofer.Location = New System.Drawing.Point(271, 36)
        Me.txtnombrechofer.Name = "txtnombrechofer"
        Me.txtnombrechofer.ReadOnly = True
        Me.txtnombrechofer.Size = New System.Drawing.Size(232, 20)
        Me.txtnombrechofer.TabIndex = 641
        Me.txtnombrechofer.Visible = False
        '
        'txtpatente
        '
        Me.txtpatente.Location = New System.Drawing.Point(52, 5)
        Me.txtpatente.Name = "txtpatente"
        Me.txtpatente.Size = New System.Drawing.Size(69, 20)
        Me.txtpatente.TabIndex = 645
        Me.txtpatente.Visible = False
        '
        'txtrutchofer
        '
        Me.txtrutchofer.Location = New System.Drawing.Point(217, 5)
        Me.txtrutchofer.Name = "txtrutchofer"
        Me.txtrutchofer.Size = New System.Drawing.Size(69, 20)
        Me.txtrutchofer.TabIndex = 644
        Me.txtrutchofer.Visible = False
        '
        'txtruttransportista
        '
        Me.txtruttransportista.Location = New System.Drawing.Point(101, 31)
        Me.txtruttransportista.Name = "txtruttransportista"
        Me.txtruttransportista.Size = New System.Drawing.Size(69, 20)
        Me.txtruttransportista.TabIndex = 643
        Me.txtruttransportista.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 61)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(379, 13)
        Me.Label34.TabIndex = 642
        Me.Label34.Text = "Estos datos no son Obligatorios pueden escribirse directamente en la Impresión"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(187, 36)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 13)
        Me.Label26.TabIndex = 638
        Me.Label26.Text = "Nombre Chofer"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(162, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 637
        Me.Label20.Text = "Rut Chofer"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 13)
        Me.Label19.TabIndex = 636
        Me.Label19.Text = "Rut Transportista"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 635
        Me.Label12.Text = "Patente"
        '
        'txtciudaddestino
        '
        Me.txtciudaddestino.Location = New System.Drawing.Point(319, 26)
        Me.txtciudaddestino.MaxLength = 100
        Me.txtciudaddestino.Name = "txtciudaddestino"
        Me.txtciudaddestino.ReadOnly = True
        Me.txtciudaddestino.Size = New System.Drawing.Size(139, 20)
        Me.txtciudaddestino.TabIndex = 646
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(11, 11)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(91, 13)
        Me.Label31.TabIndex = 639
        Me.Label31.Text = "Dirección Destino"
        '
        'txtdirecciondestino
        '
        Me.txtdirecciondestino.Location = New System.Drawing.Point(14, 27)
        Me.txtdirecciondestino.MaxLength = 100
        Me.txtdirecciondestino.Multiline = True
        Me.txtdirecciondestino.Name = "txtdirecciondestino"
        Me.txtdirecciondestino.Size = New System.Drawing.Size(288, 20)
        Me.txtdirecciondestino.TabIndex = 641
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(317, 11)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(79, 13)
        Me.Label33.TabIndex = 641
        Me.Label33.Text = "Ciudad Destino"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(492, 11)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(85, 13)
        Me.Label32.TabIndex = 640
        Me.Label32.Text = "Comuna Destino"
        '
        'Sucursal
        '
        Me.Sucursal.BackColor = System.Drawing.SystemColors.Control
        Me.Sucursal.Controls.Add(Me.txtciudadsuc)
        Me.Sucursal.Controls.Add(Me.Label37)
        Me.Sucursal.Controls.Add(Me.txtcomunasuc)
        Me.Sucursal.Controls.Add(Me.Label36)
        Me.Sucursal.Controls.Add(Me.Label35)
        Me.Sucursal.Controls.Add(Me.txtdirsucursal)
        Me.Sucursal.Controls.Add(Me.Label30)
        Me.Sucursal.Controls.Add(Me.TxtNombreSucursal)
        Me.Sucursal.Controls.Add(Me.TxtSucursal)
        Me.Sucursal.Controls.Add(Me.Label9)
        Me.Sucursal.Location = New System.Drawing.Point(4, 22)
        Me.Sucursal.Name = "Sucursal"
        Me.Sucursal.Padding = New System.Windows.Forms.Padding(3)
        Me.Sucursal.Size = New System.Drawing.Size(1113, 92)
        Me.Sucursal.TabIndex = 0
        Me.Sucursal.Text = "Sucursal"
        '
        'txtciudadsuc
        '
        Me.txtciudadsuc.Location = New System.Drawing.Point(758, 12)
        Me.txtciudadsuc.MaxLength = 100
        Me.txtciudadsuc.Name = "txtciudadsuc"
        Me.txtciudadsuc.Size = New System.Drawing.Size(111, 20)
        Me.txtciudadsuc.TabIndex = 440
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(714, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(40, 13)
        Me.Label37.TabIndex = 439
        Me.Label37.Text = "Ciudad"
        '
        'txtcomunasuc
        '
        Me.txtcomunasuc.Location = New System.Drawing.Point(610, 12)
        Me.txtcomunasuc.MaxLength = 100
        Me.txtcomunasuc.Name = "txtcomunasuc"
        Me.txtcomunasuc.Size = New System.Drawing.Size(95, 20)
        Me.txtcomunasuc.TabIndex = 438
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(557, 14)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(46, 13)
        Me.Label36.TabIndex = 437
        Me.Label36.Text = "Comuna"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(219, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 13)
        Me.Label35.TabIndex = 436
        Me.Label35.Text = "Código SII"
        '
        'txtdirsucursal
        '
        Me.txtdirsucursal.Location = New System.Drawing.Point(397, 11)
        Me.txtdirsucursal.MaxLength = 100
        Me.txtdirsucursal.Name = "txtdirsucursal"
        Me.txtdirsucursal.Size = New System.Drawing.Size(155, 20)
        Me.txtdirsucursal.TabIndex = 435
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(343, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 434
        Me.Label30.Text = "Dirección"
        '
        'TxtNombreSucursal
        '
        Me.TxtNombreSucursal.Location = New System.Drawing.Point(60, 12)
        Me.TxtNombreSucursal.MaxLength = 100
        Me.TxtNombreSucursal.Name = "TxtNombreSucursal"
        Me.TxtNombreSucursal.Size = New System.Drawing.Size(155, 20)
        Me.TxtNombreSucursal.TabIndex = 430
        '
        'TxtSucursal
        '
        Me.TxtSucursal.Location = New System.Drawing.Point(280, 11)
        Me.TxtSucursal.Name = "TxtSucursal"
        Me.TxtSucursal.Size = New System.Drawing.Size(57, 20)
        Me.TxtSucursal.TabIndex = 433
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 431
        Me.Label9.Text = "Nombre"
        '
        'Pagos
        '
        Me.Pagos.BackColor = System.Drawing.SystemColors.Control
        Me.Pagos.Controls.Add(Me.Label49)
        Me.Pagos.Controls.Add(Me.TextBox20)
        Me.Pagos.Controls.Add(Me.Label48)
        Me.Pagos.Controls.Add(Me.TextBox19)
        Me.Pagos.Controls.Add(Me.PanelPagos)
        Me.Pagos.Controls.Add(Me.DGVPago)
        Me.Pagos.Location = New System.Drawing.Point(4, 22)
        Me.Pagos.Name = "Pagos"
        Me.Pagos.Padding = New System.Windows.Forms.Padding(3)
        Me.Pagos.Size = New System.Drawing.Size(1113, 92)
        Me.Pagos.TabIndex = 2
        Me.Pagos.Text = "Pagos"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(662, 71)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(74, 13)
        Me.Label49.TabIndex = 508
        Me.Label49.Text = "Saldo a Pagar"
        Me.Label49.Visible = False
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(742, 68)
        Me.TextBox20.MaxLength = 15
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(89, 20)
        Me.TextBox20.TabIndex = 507
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox20.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(503, 71)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(59, 13)
        Me.Label48.TabIndex = 506
        Me.Label48.Text = "Total Pago"
        Me.Label48.Visible = False
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(567, 68)
        Me.TextBox19.MaxLength = 15
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(89, 20)
        Me.TextBox19.TabIndex = 448
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox19.Visible = False
        '
        'PanelPagos
        '
        Me.PanelPagos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPagos.Controls.Add(Me.ButtonEliminarPago)
        Me.PanelPagos.Controls.Add(Me.ButtonNuevoPago)
        Me.PanelPagos.Controls.Add(Me.ButtonEditarPago)
        Me.PanelPagos.Location = New System.Drawing.Point(837, 3)
        Me.PanelPagos.Name = "PanelPagos"
        Me.PanelPagos.Size = New System.Drawing.Size(81, 85)
        Me.PanelPagos.TabIndex = 447
        '
        'ButtonEliminarPago
        '
        Me.ButtonEliminarPago.Location = New System.Drawing.Point(3, 55)
        Me.ButtonEliminarPago.Name = "ButtonEliminarPago"
        Me.ButtonEliminarPago.Size = New System.Drawing.Size(70, 20)
        Me.ButtonEliminarPago.TabIndex = 22
        Me.ButtonEliminarPago.Text = "Eliminar"
        Me.ButtonEliminarPago.UseVisualStyleBackColor = True
        '
        'ButtonNuevoPago
        '
        Me.ButtonNuevoPago.Location = New System.Drawing.Point(3, 3)
        Me.ButtonNuevoPago.Name = "ButtonNuevoPago"
        Me.ButtonNuevoPago.Size = New System.Drawing.Size(70, 20)
        Me.ButtonNuevoPago.TabIndex = 20
        Me.ButtonNuevoPago.Text = "Nuevo"
        Me.ButtonNuevoPago.UseVisualStyleBackColor = True
        '
        'ButtonEditarPago
        '
        Me.ButtonEditarPago.Location = New System.Drawing.Point(3, 29)
        Me.ButtonEditarPago.Name = "ButtonEditarPago"
        Me.ButtonEditarPago.Size = New System.Drawing.Size(70, 20)
        Me.ButtonEditarPago.TabIndex = 21
        Me.ButtonEditarPago.Text = "Editar"
        Me.ButtonEditarPago.UseVisualStyleBackColor = True
        '
        'DGVPago
        '
        Me.DGVPago.AllowUserToAddRows = False
        Me.DGVPago.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPago.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVPago.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPago.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDetalle1, Me.TipoDoc, Me.Cliente, Me.Empresa, Me.IdPer, Me.FormaPago, Me.MontoCredito, Me.Aprobado, Me.FActualiza, Me.Despacho, Me.OpcionPago, Me.Banco, Me.NroCuenta, Me.TipoCuenta, Me.Notas1})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVPago.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGVPago.Location = New System.Drawing.Point(3, 2)
        Me.DGVPago.Name = "DGVPago"
        Me.DGVPago.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPago.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVPago.RowHeadersWidth = 11
        Me.DGVPago.Size = New System.Drawing.Size(828, 65)
        Me.DGVPago.TabIndex = 446
        '
        'IdDetalle1
        '
        Me.IdDetalle1.DataPropertyName = "IdDetalle1"
        Me.IdDetalle1.HeaderText = "IdDetalle1"
        Me.IdDetalle1.Name = "IdDetalle1"
        Me.IdDetalle1.ReadOnly = True
        Me.IdDetalle1.Visible = False
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "TipoDoc"
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        Me.TipoDoc.Visible = False
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        Me.Empresa.Visible = False
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'FormaPago
        '
        Me.FormaPago.DataPropertyName = "FormaPago"
        Me.FormaPago.HeaderText = "FormaPago"
        Me.FormaPago.Name = "FormaPago"
        Me.FormaPago.ReadOnly = True
        Me.FormaPago.Visible = False
        '
        'MontoCredito
        '
        Me.MontoCredito.DataPropertyName = "MontoCredito"
        Me.MontoCredito.HeaderText = "Monto"
        Me.MontoCredito.Name = "MontoCredito"
        Me.MontoCredito.ReadOnly = True
        '
        'Aprobado
        '
        Me.Aprobado.DataPropertyName = "Aprobado"
        Me.Aprobado.HeaderText = "Aprobado"
        Me.Aprobado.Name = "Aprobado"
        Me.Aprobado.ReadOnly = True
        Me.Aprobado.Visible = False
        '
        'FActualiza
        '
        Me.FActualiza.DataPropertyName = "FActualiza"
        Me.FActualiza.HeaderText = "FActualiza"
        Me.FActualiza.Name = "FActualiza"
        Me.FActualiza.ReadOnly = True
        Me.FActualiza.Visible = False
        '
        'Despacho
        '
        Me.Despacho.DataPropertyName = "Despacho"
        Me.Despacho.HeaderText = "Despacho"
        Me.Despacho.Name = "Despacho"
        Me.Despacho.ReadOnly = True
        Me.Despacho.Visible = False
        '
        'OpcionPago
        '
        Me.OpcionPago.DataPropertyName = "OpcionPago"
        Me.OpcionPago.HeaderText = "Opcion Pago"
        Me.OpcionPago.Name = "OpcionPago"
        Me.OpcionPago.ReadOnly = True
        '
        'Banco
        '
        Me.Banco.DataPropertyName = "Banco"
        Me.Banco.HeaderText = "Banco"
        Me.Banco.Name = "Banco"
        Me.Banco.ReadOnly = True
        Me.Banco.Width = 150
        '
        'NroCuenta
        '
        Me.NroCuenta.DataPropertyName = "NroCuenta"
        Me.NroCuenta.HeaderText = "Nro Transacción"
        Me.NroCuenta.Name = "NroCuenta"
        Me.NroCuenta.ReadOnly = True
        Me.NroCuenta.Width = 150
        '
        'TipoCuenta
        '
        Me.TipoCuenta.DataPropertyName = "TipoCuenta"
        Me.TipoCuenta.HeaderText = "TipoCuenta"
        Me.TipoCuenta.Name = "TipoCuenta"
        Me.TipoCuenta.ReadOnly = True
        Me.TipoCuenta.Visible = False
        Me.TipoCuenta.Width = 150
        '
        'Notas1
        '
        Me.Notas1.DataPropertyName = "Notas1"
        Me.Notas1.HeaderText = "Notas"
        Me.Notas1.Name = "Notas1"
        Me.Notas1.ReadOnly = True
        Me.Notas1.Width = 300
        '
        'Exportacion
        '
        Me.Exportacion.BackColor = System.Drawing.SystemColors.Control
        Me.Exportacion.Controls.Add(Me.Panel5)
        Me.Exportacion.Controls.Add(Me.Panel4)
        Me.Exportacion.Controls.Add(Me.Panel3)
        Me.Exportacion.Location = New System.Drawing.Point(4, 22)
        Me.Exportacion.Name = "Exportacion"
        Me.Exportacion.Padding = New System.Windows.Forms.Padding(3)
        Me.Exportacion.Size = New System.Drawing.Size(1113, 92)
        Me.Exportacion.TabIndex = 4
        Me.Exportacion.Text = "Exportacion"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtpesobruto)
        Me.Panel5.Controls.Add(Me.Label47)
        Me.Panel5.Controls.Add(Me.txtcantbulto)
        Me.Panel5.Controls.Add(Me.cbptodesembarque)
        Me.Panel5.Controls.Add(Me.Label46)
        Me.Panel5.Controls.Add(Me.cbptoembarque)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Location = New System.Drawing.Point(645, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(297, 86)
        Me.Panel5.TabIndex = 644
        '
        'txtpesobruto
        '
        Me.txtpesobruto.Location = New System.Drawing.Point(67, 60)
        Me.txtpesobruto.MaxLength = 30
        Me.txtpesobruto.Name = "txtpesobruto"
        Me.txtpesobruto.Size = New System.Drawing.Size(55, 20)
        Me.txtpesobruto.TabIndex = 656
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(128, 63)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(49, 13)
        Me.Label47.TabIndex = 655
        Me.Label47.Text = "T. Bultos"
        '
        'txtcantbulto
        '
        Me.txtcantbulto.Location = New System.Drawing.Point(177, 58)
        Me.txtcantbulto.MaxLength = 30
        Me.txtcantbulto.Name = "txtcantbulto"
        Me.txtcantbulto.Size = New System.Drawing.Size(34, 20)
        Me.txtcantbulto.TabIndex = 654
        '
        'cbptodesembarque
        '
        Me.cbptodesembarque.FormattingEnabled = True
        Me.cbptodesembarque.Location = New System.Drawing.Point(102, 31)
        Me.cbptodesembarque.Name = "cbptodesembarque"
        Me.cbptodesembarque.Size = New System.Drawing.Size(187, 21)
        Me.cbptodesembarque.TabIndex = 649
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 34)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(95, 13)
        Me.Label46.TabIndex = 648
        Me.Label46.Text = "Pto. Desembarque"
        '
        'cbptoembarque
        '
        Me.cbptoembarque.FormattingEnabled = True
        Me.cbptoembarque.Location = New System.Drawing.Point(102, 6)
        Me.cbptoembarque.Name = "cbptoembarque"
        Me.cbptoembarque.Size = New System.Drawing.Size(187, 21)
        Me.cbptoembarque.TabIndex = 647
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(5, 63)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(59, 13)
        Me.Label41.TabIndex = 646
        Me.Label41.Text = "Peso Bruto"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(3, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(77, 13)
        Me.Label42.TabIndex = 635
        Me.Label42.Text = "Pto. Embarque"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label50)
        Me.Panel4.Controls.Add(Me.ComboTipoDespacho)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.txttotclauventa)
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.txtrutciatrans)
        Me.Panel4.Controls.Add(Me.cbviatransporte)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.cbclauventa)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.txtrznciatrans)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Location = New System.Drawing.Point(214, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(429, 86)
        Me.Panel4.TabIndex = 643
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(248, 39)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(80, 13)
        Me.Label50.TabIndex = 655
        Me.Label50.Text = "Tipo Despacho"
        '
        'ComboTipoDespacho
        '
        Me.ComboTipoDespacho.FormattingEnabled = True
        Me.ComboTipoDespacho.Location = New System.Drawing.Point(334, 33)
        Me.ComboTipoDespacho.Name = "ComboTipoDespacho"
        Me.ComboTipoDespacho.Size = New System.Drawing.Size(90, 21)
        Me.ComboTipoDespacho.TabIndex = 654
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(247, 7)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(89, 13)
        Me.Label40.TabIndex = 653
        Me.Label40.Text = "Total Clau. Venta"
        '
        'txttotclauventa
        '
        Me.txttotclauventa.Location = New System.Drawing.Point(336, 4)
        Me.txttotclauventa.MaxLength = 30
        Me.txttotclauventa.Name = "txttotclauventa"
        Me.txttotclauventa.Size = New System.Drawing.Size(86, 20)
        Me.txttotclauventa.TabIndex = 652
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(183, 61)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(18, 19)
        Me.Button4.TabIndex = 651
        Me.Button4.Text = "?"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'txtrutciatrans
        '
        Me.txtrutciatrans.Location = New System.Drawing.Point(79, 60)
        Me.txtrutciatrans.MaxLength = 30
        Me.txtrutciatrans.Name = "txtrutciatrans"
        Me.txtrutciatrans.Size = New System.Drawing.Size(102, 20)
        Me.txtrutciatrans.TabIndex = 650
        '
        'cbviatransporte
        '
        Me.cbviatransporte.FormattingEnabled = True
        Me.cbviatransporte.Location = New System.Drawing.Point(79, 34)
        Me.cbviatransporte.Name = "cbviatransporte"
        Me.cbviatransporte.Size = New System.Drawing.Size(166, 21)
        Me.cbviatransporte.TabIndex = 649
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 38)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 13)
        Me.Label17.TabIndex = 648
        Me.Label17.Text = "Via Transporte"
        '
        'cbclauventa
        '
        Me.cbclauventa.FormattingEnabled = True
        Me.cbclauventa.Location = New System.Drawing.Point(79, 5)
        Me.cbclauventa.Name = "cbclauventa"
        Me.cbclauventa.Size = New System.Drawing.Size(166, 21)
        Me.cbclauventa.TabIndex = 647
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(2, 63)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(81, 13)
        Me.Label25.TabIndex = 646
        Me.Label25.Text = "Rut Cia Transp."
        '
        'txtrznciatrans
        '
        Me.txtrznciatrans.Location = New System.Drawing.Point(205, 60)
        Me.txtrznciatrans.Name = "txtrznciatrans"
        Me.txtrznciatrans.ReadOnly = True
        Me.txtrznciatrans.Size = New System.Drawing.Size(217, 20)
        Me.txtrznciatrans.TabIndex = 645
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 11)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(78, 13)
        Me.Label27.TabIndex = 635
        Me.Label27.Text = "Clausula Venta"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.cbpaisdestino)
        Me.Panel3.Controls.Add(Me.Label44)
        Me.Panel3.Controls.Add(Me.cbpaisreceptor)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.txtnumid)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Location = New System.Drawing.Point(8, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(201, 86)
        Me.Panel3.TabIndex = 638
        '
        'cbpaisdestino
        '
        Me.cbpaisdestino.FormattingEnabled = True
        Me.cbpaisdestino.Location = New System.Drawing.Point(76, 61)
        Me.cbpaisdestino.Name = "cbpaisdestino"
        Me.cbpaisdestino.Size = New System.Drawing.Size(114, 21)
        Me.cbpaisdestino.TabIndex = 649
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 63)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(66, 13)
        Me.Label44.TabIndex = 648
        Me.Label44.Text = "Pais Destino"
        '
        'cbpaisreceptor
        '
        Me.cbpaisreceptor.FormattingEnabled = True
        Me.cbpaisreceptor.Location = New System.Drawing.Point(76, 34)
        Me.cbpaisreceptor.Name = "cbpaisreceptor"
        Me.cbpaisreceptor.Size = New System.Drawing.Size(115, 21)
        Me.cbpaisreceptor.TabIndex = 647
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(74, 13)
        Me.Label23.TabIndex = 646
        Me.Label23.Text = "Pais Receptor"
        '
        'txtnumid
        '
        Me.txtnumid.Location = New System.Drawing.Point(76, 8)
        Me.txtnumid.Name = "txtnumid"
        Me.txtnumid.Size = New System.Drawing.Size(116, 20)
        Me.txtnumid.TabIndex = 645
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(4, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 13)
        Me.Label29.TabIndex = 635
        Me.Label29.Text = "Id Extranjero"
        '
        'TxtConvMoneda
        '
        Me.TxtConvMoneda.Location = New System.Drawing.Point(247, 8)
        Me.TxtConvMoneda.MaxLength = 15
        Me.TxtConvMoneda.Name = "TxtConvMoneda"
        Me.TxtConvMoneda.ReadOnly = True
        Me.TxtConvMoneda.Size = New System.Drawing.Size(26, 20)
        Me.TxtConvMoneda.TabIndex = 173
        Me.TxtConvMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtConvMoneda.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PnSucursal)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.txtaprobacion)
        Me.Panel1.Controls.Add(Me.chkmailcedible)
        Me.Panel1.Controls.Add(Me.btnenviardtemail)
        Me.Panel1.Controls.Add(Me.btn_verificasii)
        Me.Panel1.Controls.Add(Me.TxtEstadoDTE)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Location = New System.Drawing.Point(953, 72)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(172, 150)
        Me.Panel1.TabIndex = 434
        '
        'PnSucursal
        '
        Me.PnSucursal.Controls.Add(Me.cboObraSucursal)
        Me.PnSucursal.Controls.Add(Me.LabelSucursal)
        Me.PnSucursal.Location = New System.Drawing.Point(4, -1)
        Me.PnSucursal.Name = "PnSucursal"
        Me.PnSucursal.Size = New System.Drawing.Size(166, 29)
        Me.PnSucursal.TabIndex = 663
        '
        'cboObraSucursal
        '
        Me.cboObraSucursal.Enabled = False
        Me.cboObraSucursal.FormattingEnabled = True
        Me.cboObraSucursal.Location = New System.Drawing.Point(62, 3)
        Me.cboObraSucursal.Name = "cboObraSucursal"
        Me.cboObraSucursal.Size = New System.Drawing.Size(91, 21)
        Me.cboObraSucursal.TabIndex = 637
        '
        'LabelSucursal
        '
        Me.LabelSucursal.AutoSize = True
        Me.LabelSucursal.Location = New System.Drawing.Point(4, 7)
        Me.LabelSucursal.Name = "LabelSucursal"
        Me.LabelSucursal.Size = New System.Drawing.Size(54, 13)
        Me.LabelSucursal.TabIndex = 662
        Me.LabelSucursal.Text = "Suc/Obra"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(139, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(18, 19)
        Me.Button1.TabIndex = 171
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'txtaprobacion
        '
        Me.txtaprobacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaprobacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtaprobacion.Location = New System.Drawing.Point(15, 5)
        Me.txtaprobacion.Name = "txtaprobacion"
        Me.txtaprobacion.ReadOnly = True
        Me.txtaprobacion.Size = New System.Drawing.Size(118, 20)
        Me.txtaprobacion.TabIndex = 170
        Me.txtaprobacion.Visible = False
        '
        'chkmailcedible
        '
        Me.chkmailcedible.AutoSize = True
        Me.chkmailcedible.BackColor = System.Drawing.SystemColors.Control
        Me.chkmailcedible.Location = New System.Drawing.Point(18, 127)
        Me.chkmailcedible.Name = "chkmailcedible"
        Me.chkmailcedible.Size = New System.Drawing.Size(122, 17)
        Me.chkmailcedible.TabIndex = 169
        Me.chkmailcedible.Text = "Incluir Copia Cedible"
        Me.chkmailcedible.UseVisualStyleBackColor = False
        '
        'btnenviardtemail
        '
        Me.btnenviardtemail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnenviardtemail.Location = New System.Drawing.Point(15, 99)
        Me.btnenviardtemail.Name = "btnenviardtemail"
        Me.btnenviardtemail.Size = New System.Drawing.Size(142, 24)
        Me.btnenviardtemail.TabIndex = 168
        Me.btnenviardtemail.Text = "Enviar PDF al Receptor"
        Me.btnenviardtemail.UseVisualStyleBackColor = True
        '
        'btn_verificasii
        '
        Me.btn_verificasii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btn_verificasii.Location = New System.Drawing.Point(15, 71)
        Me.btn_verificasii.Name = "btn_verificasii"
        Me.btn_verificasii.Size = New System.Drawing.Size(142, 24)
        Me.btn_verificasii.TabIndex = 0
        Me.btn_verificasii.Text = "Verificar ante SII"
        Me.btn_verificasii.UseVisualStyleBackColor = True
        '
        'TxtEstadoDTE
        '
        Me.TxtEstadoDTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEstadoDTE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtEstadoDTE.Location = New System.Drawing.Point(15, 47)
        Me.TxtEstadoDTE.Name = "TxtEstadoDTE"
        Me.TxtEstadoDTE.ReadOnly = True
        Me.TxtEstadoDTE.Size = New System.Drawing.Size(118, 20)
        Me.TxtEstadoDTE.TabIndex = 167
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 31)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 13)
        Me.Label13.TabIndex = 166
        Me.Label13.Text = "EstadoDTE"
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(139, 47)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 32
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        Me.ButtonEstado.Visible = False
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(705, 7)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 33
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        Me.ButtonAprobado.Visible = False
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(585, 7)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(118, 20)
        Me.TxtEstadoAprobado.TabIndex = 50
        Me.TxtEstadoAprobado.Visible = False
        '
        'TxtIdLibroCabeza
        '
        Me.TxtIdLibroCabeza.Location = New System.Drawing.Point(302, 8)
        Me.TxtIdLibroCabeza.Name = "TxtIdLibroCabeza"
        Me.TxtIdLibroCabeza.ReadOnly = True
        Me.TxtIdLibroCabeza.Size = New System.Drawing.Size(20, 20)
        Me.TxtIdLibroCabeza.TabIndex = 162
        Me.TxtIdLibroCabeza.Visible = False
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(361, 8)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtObra.TabIndex = 50
        Me.TxtObra.Visible = False
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(328, 9)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(22, 20)
        Me.TxtIdPer.TabIndex = 131
        Me.TxtIdPer.Visible = False
        '
        'TxtIdDTECabeza
        '
        Me.TxtIdDTECabeza.Location = New System.Drawing.Point(277, 8)
        Me.TxtIdDTECabeza.Name = "TxtIdDTECabeza"
        Me.TxtIdDTECabeza.ReadOnly = True
        Me.TxtIdDTECabeza.Size = New System.Drawing.Size(23, 20)
        Me.TxtIdDTECabeza.TabIndex = 125
        Me.TxtIdDTECabeza.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(19, 12)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 426
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(70, 41)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(60, 20)
        Me.ButtonEliminar.TabIndex = 1
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(6, 41)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(60, 20)
        Me.ButtonNuevo.TabIndex = 0
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(745, 41)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(60, 20)
        Me.ButtonEditar.TabIndex = 7
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(808, 41)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGrabar.TabIndex = 8
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(799, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(214, 23)
        Me.Label1.TabIndex = 420
        Me.Label1.Text = "Documento Electronico"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 631)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1144, 32)
        Me.PictureBox4.TabIndex = 423
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 36)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1306, 30)
        Me.PictureBox3.TabIndex = 422
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1144, 36)
        Me.PictureBox2.TabIndex = 421
        Me.PictureBox2.TabStop = False
        '
        'btn_dtetimbrar
        '
        Me.btn_dtetimbrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btn_dtetimbrar.Location = New System.Drawing.Point(1059, 41)
        Me.btn_dtetimbrar.Name = "btn_dtetimbrar"
        Me.btn_dtetimbrar.Size = New System.Drawing.Size(65, 20)
        Me.btn_dtetimbrar.TabIndex = 11
        Me.btn_dtetimbrar.Text = "Enviar SII"
        Me.btn_dtetimbrar.UseVisualStyleBackColor = True
        '
        'btn_dtevalidaver
        '
        Me.btn_dtevalidaver.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btn_dtevalidaver.Location = New System.Drawing.Point(277, 41)
        Me.btn_dtevalidaver.Name = "btn_dtevalidaver"
        Me.btn_dtevalidaver.Size = New System.Drawing.Size(81, 20)
        Me.btn_dtevalidaver.TabIndex = 10
        Me.btn_dtevalidaver.Text = "Vista Previa"
        Me.btn_dtevalidaver.UseVisualStyleBackColor = True
        '
        'imprimirdte
        '
        Me.imprimirdte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.imprimirdte.Location = New System.Drawing.Point(136, 41)
        Me.imprimirdte.Name = "imprimirdte"
        Me.imprimirdte.Size = New System.Drawing.Size(71, 20)
        Me.imprimirdte.TabIndex = 2
        Me.imprimirdte.Text = "Imprimir"
        Me.imprimirdte.UseVisualStyleBackColor = True
        '
        'chk_cedible
        '
        Me.chk_cedible.AutoSize = True
        Me.chk_cedible.BackColor = System.Drawing.Color.Silver
        Me.chk_cedible.Location = New System.Drawing.Point(213, 44)
        Me.chk_cedible.Name = "chk_cedible"
        Me.chk_cedible.Size = New System.Drawing.Size(61, 17)
        Me.chk_cedible.TabIndex = 3
        Me.chk_cedible.Text = "Cedible"
        Me.chk_cedible.UseVisualStyleBackColor = False
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(442, 41)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 5
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'btncesion
        '
        Me.btncesion.Location = New System.Drawing.Point(655, 41)
        Me.btncesion.Name = "btncesion"
        Me.btncesion.Size = New System.Drawing.Size(60, 20)
        Me.btncesion.TabIndex = 645
        Me.btncesion.Text = "Cesion"
        Me.btncesion.UseVisualStyleBackColor = True
        '
        'TxtIdCabeza
        '
        Me.TxtIdCabeza.Location = New System.Drawing.Point(197, 6)
        Me.TxtIdCabeza.Name = "TxtIdCabeza"
        Me.TxtIdCabeza.ReadOnly = True
        Me.TxtIdCabeza.Size = New System.Drawing.Size(20, 20)
        Me.TxtIdCabeza.TabIndex = 645
        Me.TxtIdCabeza.Visible = False
        '
        'LblCont
        '
        Me.LblCont.AutoSize = True
        Me.LblCont.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblCont.Font = New System.Drawing.Font("Arial Narrow", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCont.ForeColor = System.Drawing.Color.Red
        Me.LblCont.Location = New System.Drawing.Point(133, 11)
        Me.LblCont.Name = "LblCont"
        Me.LblCont.Size = New System.Drawing.Size(49, 17)
        Me.LblCont.TabIndex = 646
        Me.LblCont.Text = "Label19"
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Location = New System.Drawing.Point(466, 8)
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.ReadOnly = True
        Me.TxtIdAdmin.Size = New System.Drawing.Size(22, 20)
        Me.TxtIdAdmin.TabIndex = 647
        Me.TxtIdAdmin.Visible = False
        '
        'TxtIdProyecto
        '
        Me.TxtIdProyecto.Location = New System.Drawing.Point(481, 8)
        Me.TxtIdProyecto.Name = "TxtIdProyecto"
        Me.TxtIdProyecto.ReadOnly = True
        Me.TxtIdProyecto.Size = New System.Drawing.Size(22, 20)
        Me.TxtIdProyecto.TabIndex = 648
        Me.TxtIdProyecto.Visible = False
        '
        'TxtIdDocumento
        '
        Me.TxtIdDocumento.Location = New System.Drawing.Point(497, 9)
        Me.TxtIdDocumento.Name = "TxtIdDocumento"
        Me.TxtIdDocumento.ReadOnly = True
        Me.TxtIdDocumento.Size = New System.Drawing.Size(22, 20)
        Me.TxtIdDocumento.TabIndex = 649
        Me.TxtIdDocumento.Visible = False
        '
        'TxtCodProy
        '
        Me.TxtCodProy.Location = New System.Drawing.Point(509, 8)
        Me.TxtCodProy.Name = "TxtCodProy"
        Me.TxtCodProy.ReadOnly = True
        Me.TxtCodProy.Size = New System.Drawing.Size(41, 20)
        Me.TxtCodProy.TabIndex = 650
        Me.TxtCodProy.Visible = False
        '
        'txtTipoNV
        '
        Me.txtTipoNV.Location = New System.Drawing.Point(220, 6)
        Me.txtTipoNV.Name = "txtTipoNV"
        Me.txtTipoNV.ReadOnly = True
        Me.txtTipoNV.Size = New System.Drawing.Size(21, 20)
        Me.txtTipoNV.TabIndex = 656
        Me.txtTipoNV.Visible = False
        '
        'TxtFlete
        '
        Me.TxtFlete.Location = New System.Drawing.Point(568, 6)
        Me.TxtFlete.Name = "TxtFlete"
        Me.TxtFlete.ReadOnly = True
        Me.TxtFlete.Size = New System.Drawing.Size(37, 20)
        Me.TxtFlete.TabIndex = 659
        Me.TxtFlete.Visible = False
        '
        'TxtNroNV
        '
        Me.TxtNroNV.Location = New System.Drawing.Point(761, 9)
        Me.TxtNroNV.Name = "TxtNroNV"
        Me.TxtNroNV.Size = New System.Drawing.Size(32, 20)
        Me.TxtNroNV.TabIndex = 660
        Me.TxtNroNV.Visible = False
        '
        'TxtIdOCabeza
        '
        Me.TxtIdOCabeza.Location = New System.Drawing.Point(95, 8)
        Me.TxtIdOCabeza.Name = "TxtIdOCabeza"
        Me.TxtIdOCabeza.Size = New System.Drawing.Size(32, 20)
        Me.TxtIdOCabeza.TabIndex = 661
        Me.TxtIdOCabeza.Visible = False
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDTEDetalle, Me.IdGuia, Me.nrolindet, Me.vlrcodigo, Me.indexe, Me.nmbitem, Me.qtyref, Me.Unmdref, Me.prcref, Me.qtyitem, Me.unmditem, Me.TotalFlete, Me.prcitem, Me.descuentopct, Me.descuentomonto, Me.recargopct, Me.recargomonto, Me.codimpadic, Me.montoitem, Me.idrec, Me.CResultado, Me.ImpuestoValor, Me.ImpuestoPorc, Me.ImpuestoCuenta, Me.IndAgente, Me.tipoBienServicio, Me.FleteUnitario, Me.dscitem})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGVRecursos.Location = New System.Drawing.Point(6, 351)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGVRecursos.RowHeadersWidth = 11
        Me.DGVRecursos.Size = New System.Drawing.Size(1022, 203)
        Me.DGVRecursos.TabIndex = 662
        '
        'IdDTEDetalle
        '
        Me.IdDTEDetalle.DataPropertyName = "IdDTEDetalle"
        Me.IdDTEDetalle.HeaderText = "IdDTEDetalle"
        Me.IdDTEDetalle.Name = "IdDTEDetalle"
        Me.IdDTEDetalle.ReadOnly = True
        Me.IdDTEDetalle.Visible = False
        '
        'IdGuia
        '
        Me.IdGuia.DataPropertyName = "IdGuia"
        Me.IdGuia.HeaderText = "IdGuia"
        Me.IdGuia.Name = "IdGuia"
        Me.IdGuia.ReadOnly = True
        Me.IdGuia.Visible = False
        '
        'nrolindet
        '
        Me.nrolindet.DataPropertyName = "nrolindet"
        Me.nrolindet.HeaderText = "Nro"
        Me.nrolindet.Name = "nrolindet"
        Me.nrolindet.ReadOnly = True
        Me.nrolindet.Width = 50
        '
        'vlrcodigo
        '
        Me.vlrcodigo.DataPropertyName = "vlrcodigo"
        Me.vlrcodigo.HeaderText = "Codigo"
        Me.vlrcodigo.Name = "vlrcodigo"
        Me.vlrcodigo.ReadOnly = True
        Me.vlrcodigo.Width = 70
        '
        'indexe
        '
        Me.indexe.DataPropertyName = "indexe"
        Me.indexe.HeaderText = "indexe"
        Me.indexe.Name = "indexe"
        Me.indexe.ReadOnly = True
        Me.indexe.Visible = False
        '
        'nmbitem
        '
        Me.nmbitem.DataPropertyName = "nmbitem"
        Me.nmbitem.HeaderText = "Nombre"
        Me.nmbitem.Name = "nmbitem"
        Me.nmbitem.ReadOnly = True
        Me.nmbitem.Width = 340
        '
        'qtyref
        '
        Me.qtyref.DataPropertyName = "qtyref"
        Me.qtyref.HeaderText = "qtyref"
        Me.qtyref.Name = "qtyref"
        Me.qtyref.ReadOnly = True
        Me.qtyref.Visible = False
        '
        'Unmdref
        '
        Me.Unmdref.DataPropertyName = "Unmdref"
        Me.Unmdref.HeaderText = "Unmdref"
        Me.Unmdref.Name = "Unmdref"
        Me.Unmdref.ReadOnly = True
        Me.Unmdref.Visible = False
        '
        'prcref
        '
        Me.prcref.DataPropertyName = "prcref"
        DataGridViewCellStyle10.Format = "N2"
        Me.prcref.DefaultCellStyle = DataGridViewCellStyle10
        Me.prcref.HeaderText = "Exento"
        Me.prcref.Name = "prcref"
        Me.prcref.ReadOnly = True
        '
        'qtyitem
        '
        Me.qtyitem.DataPropertyName = "qtyitem"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N4"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.qtyitem.DefaultCellStyle = DataGridViewCellStyle11
        Me.qtyitem.HeaderText = "Cantidad"
        Me.qtyitem.Name = "qtyitem"
        Me.qtyitem.ReadOnly = True
        Me.qtyitem.Width = 70
        '
        'unmditem
        '
        Me.unmditem.DataPropertyName = "unmditem"
        Me.unmditem.HeaderText = "Unidad"
        Me.unmditem.Name = "unmditem"
        Me.unmditem.ReadOnly = True
        Me.unmditem.Visible = False
        Me.unmditem.Width = 50
        '
        'TotalFlete
        '
        Me.TotalFlete.DataPropertyName = "TotalFlete"
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.TotalFlete.DefaultCellStyle = DataGridViewCellStyle12
        Me.TotalFlete.HeaderText = "Flete"
        Me.TotalFlete.Name = "TotalFlete"
        Me.TotalFlete.ReadOnly = True
        Me.TotalFlete.Visible = False
        '
        'prcitem
        '
        Me.prcitem.DataPropertyName = "prcitem"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.prcitem.DefaultCellStyle = DataGridViewCellStyle13
        Me.prcitem.HeaderText = "Precio"
        Me.prcitem.Name = "prcitem"
        Me.prcitem.ReadOnly = True
        '
        'descuentopct
        '
        Me.descuentopct.DataPropertyName = "descuentopct"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.descuentopct.DefaultCellStyle = DataGridViewCellStyle14
        Me.descuentopct.HeaderText = "Desc.%"
        Me.descuentopct.Name = "descuentopct"
        Me.descuentopct.ReadOnly = True
        Me.descuentopct.Width = 50
        '
        'descuentomonto
        '
        Me.descuentomonto.DataPropertyName = "descuentomonto"
        Me.descuentomonto.HeaderText = "Desc Monto"
        Me.descuentomonto.Name = "descuentomonto"
        Me.descuentomonto.ReadOnly = True
        Me.descuentomonto.Visible = False
        '
        'recargopct
        '
        Me.recargopct.DataPropertyName = "recargopct"
        Me.recargopct.HeaderText = "recargopct"
        Me.recargopct.Name = "recargopct"
        Me.recargopct.ReadOnly = True
        Me.recargopct.Visible = False
        '
        'recargomonto
        '
        Me.recargomonto.DataPropertyName = "recargomonto"
        Me.recargomonto.HeaderText = "recargomonto"
        Me.recargomonto.Name = "recargomonto"
        Me.recargomonto.ReadOnly = True
        Me.recargomonto.Visible = False
        '
        'codimpadic
        '
        Me.codimpadic.DataPropertyName = "codimpadic"
        Me.codimpadic.HeaderText = "codimpadic"
        Me.codimpadic.Name = "codimpadic"
        Me.codimpadic.ReadOnly = True
        Me.codimpadic.Visible = False
        '
        'montoitem
        '
        Me.montoitem.DataPropertyName = "montoitem"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N0"
        Me.montoitem.DefaultCellStyle = DataGridViewCellStyle15
        Me.montoitem.HeaderText = "SubTotal"
        Me.montoitem.Name = "montoitem"
        Me.montoitem.ReadOnly = True
        '
        'idrec
        '
        Me.idrec.DataPropertyName = "idrec"
        Me.idrec.HeaderText = "idrec"
        Me.idrec.Name = "idrec"
        Me.idrec.ReadOnly = True
        Me.idrec.Visible = False
        '
        'CResultado
        '
        Me.CResultado.DataPropertyName = "CResultado"
        Me.CResultado.HeaderText = "CResultado"
        Me.CResultado.Name = "CResultado"
        Me.CResultado.ReadOnly = True
        Me.CResultado.Visible = False
        '
        'ImpuestoValor
        '
        Me.ImpuestoValor.DataPropertyName = "ImpuestoValor"
        Me.ImpuestoValor.HeaderText = "ImpuestoValor"
        Me.ImpuestoValor.Name = "ImpuestoValor"
        Me.ImpuestoValor.ReadOnly = True
        Me.ImpuestoValor.Visible = False
        '
        'ImpuestoPorc
        '
        Me.ImpuestoPorc.DataPropertyName = "ImpuestoPorc"
        Me.ImpuestoPorc.HeaderText = "ImpuestoPorc"
        Me.ImpuestoPorc.Name = "ImpuestoPorc"
        Me.ImpuestoPorc.ReadOnly = True
        Me.ImpuestoPorc.Visible = False
        '
        'ImpuestoCuenta
        '
        Me.ImpuestoCuenta.DataPropertyName = "ImpuestoCuenta"
        Me.ImpuestoCuenta.HeaderText = "ImpuestoCuenta"
        Me.ImpuestoCuenta.Name = "ImpuestoCuenta"
        Me.ImpuestoCuenta.ReadOnly = True
        Me.ImpuestoCuenta.Visible = False
        '
        'IndAgente
        '
        Me.IndAgente.DataPropertyName = "IndAgente"
        Me.IndAgente.HeaderText = "IndAgente"
        Me.IndAgente.Name = "IndAgente"
        Me.IndAgente.ReadOnly = True
        Me.IndAgente.Visible = False
        '
        'tipoBienServicio
        '
        Me.tipoBienServicio.DataPropertyName = "tipoBienServicio"
        Me.tipoBienServicio.HeaderText = "tipoBienServicio"
        Me.tipoBienServicio.Name = "tipoBienServicio"
        Me.tipoBienServicio.ReadOnly = True
        Me.tipoBienServicio.Visible = False
        '
        'FleteUnitario
        '
        Me.FleteUnitario.DataPropertyName = "FleteUnitario"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.FleteUnitario.DefaultCellStyle = DataGridViewCellStyle16
        Me.FleteUnitario.HeaderText = "FleteUnitario"
        Me.FleteUnitario.Name = "FleteUnitario"
        Me.FleteUnitario.ReadOnly = True
        '
        'dscitem
        '
        Me.dscitem.DataPropertyName = "dscitem"
        Me.dscitem.HeaderText = "Notas"
        Me.dscitem.Name = "dscitem"
        Me.dscitem.ReadOnly = True
        Me.dscitem.Width = 300
        '
        'txtNroOc
        '
        Me.txtNroOc.Location = New System.Drawing.Point(731, 9)
        Me.txtNroOc.Name = "txtNroOc"
        Me.txtNroOc.Size = New System.Drawing.Size(32, 20)
        Me.txtNroOc.TabIndex = 663
        Me.txtNroOc.Visible = False
        '
        'btnEnvio
        '
        Me.btnEnvio.Location = New System.Drawing.Point(0, 0)
        Me.btnEnvio.Name = "btnEnvio"
        Me.btnEnvio.Size = New System.Drawing.Size(75, 23)
        Me.btnEnvio.TabIndex = 0
        '
        'btnanularg
        '
        Me.btnanularg.Location = New System.Drawing.Point(965, 41)
        Me.btnanularg.Name = "btnanularg"
        Me.btnanularg.Size = New System.Drawing.Size(76, 20)
        Me.btnanularg.TabIndex = 664
        Me.btnanularg.Text = "Anular Guia"
        Me.btnanularg.UseVisualStyleBackColor = True
        Me.btnanularg.Visible = False
        '
        'lblanula
        '
        Me.lblanula.AutoSize = True
        Me.lblanula.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblanula.Font = New System.Drawing.Font("Arial Narrow", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblanula.ForeColor = System.Drawing.Color.Red
        Me.lblanula.Location = New System.Drawing.Point(356, 10)
        Me.lblanula.Name = "lblanula"
        Me.lblanula.Size = New System.Drawing.Size(49, 17)
        Me.lblanula.TabIndex = 665
        Me.lblanula.Text = "Label19"
        '
        'imprimirdte2
        '
        Me.imprimirdte2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.imprimirdte2.Location = New System.Drawing.Point(6, 636)
        Me.imprimirdte2.Name = "imprimirdte2"
        Me.imprimirdte2.Size = New System.Drawing.Size(108, 20)
        Me.imprimirdte2.TabIndex = 666
        Me.imprimirdte2.Text = "Imprimir Formato"
        Me.imprimirdte2.UseVisualStyleBackColor = True
        '
        'btn_dtevalidaver2
        '
        Me.btn_dtevalidaver2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btn_dtevalidaver2.Location = New System.Drawing.Point(133, 636)
        Me.btn_dtevalidaver2.Name = "btn_dtevalidaver2"
        Me.btn_dtevalidaver2.Size = New System.Drawing.Size(119, 20)
        Me.btn_dtevalidaver2.TabIndex = 667
        Me.btn_dtevalidaver2.Text = "Vista Previa Formato"
        Me.btn_dtevalidaver2.UseVisualStyleBackColor = True
        '
        'FormDTEVentaDocE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 663)
        Me.Controls.Add(Me.btn_dtevalidaver2)
        Me.Controls.Add(Me.imprimirdte2)
        Me.Controls.Add(Me.lblanula)
        Me.Controls.Add(Me.btnanularg)
        Me.Controls.Add(Me.txtNroOc)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.TxtIdOCabeza)
        Me.Controls.Add(Me.TxtNroNV)
        Me.Controls.Add(Me.TxtFlete)
        Me.Controls.Add(Me.txtTipoNV)
        Me.Controls.Add(Me.TxtCodProy)
        Me.Controls.Add(Me.TxtIdDocumento)
        Me.Controls.Add(Me.TxtIdProyecto)
        Me.Controls.Add(Me.TxtIdAdmin)
        Me.Controls.Add(Me.LblCont)
        Me.Controls.Add(Me.btnpagos)
        Me.Controls.Add(Me.btncesion)
        Me.Controls.Add(Me.TxtIdCabeza)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.chk_cedible)
        Me.Controls.Add(Me.ButtonAprobado)
        Me.Controls.Add(Me.imprimirdte)
        Me.Controls.Add(Me.TxtIdLibroCabeza)
        Me.Controls.Add(Me.TxtEstadoAprobado)
        Me.Controls.Add(Me.btn_dtetimbrar)
        Me.Controls.Add(Me.btn_dtevalidaver)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.correocontacto)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonVerContab)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.TxtConvMoneda)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtIdDTECabeza)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormDTEVentaDocE"
        Me.Text = "Documento Electronico"
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.PanelIndServicio.ResumeLayout(False)
        Me.PanelIndServicio.PerformLayout()
        Me.PanelTraslado.ResumeLayout(False)
        Me.PanelTraslado.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.NotaCredito.ResumeLayout(False)
        CType(Me.Dgvref, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNC.ResumeLayout(False)
        Me.PanelNC.PerformLayout()
        Me.Traslado.ResumeLayout(False)
        Me.Traslado.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Sucursal.ResumeLayout(False)
        Me.Sucursal.PerformLayout()
        Me.Pagos.ResumeLayout(False)
        Me.Pagos.PerformLayout()
        Me.PanelPagos.ResumeLayout(False)
        CType(Me.DGVPago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Exportacion.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnSucursal.ResumeLayout(False)
        Me.PnSucursal.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
