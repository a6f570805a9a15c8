Partial Class FormEContPagoM4
    Inherits System.Windows.Forms.Form

    'Creates the controls the other parts declare and lays them out.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.PanelCabeza1 = New System.Windows.Forms.Panel()
        Me.TxtNombreClasificador = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtCResultado = New System.Windows.Forms.TextBox()
        Me.DTPFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DTPFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CheckBoxFolio = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtAno = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuenta1 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCuentaA1 = New System.Windows.Forms.Button()
        Me.ButtonAyudaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtCuenta1 = New System.Windows.Forms.TextBox()
        Me.TxtCorrelativo1 = New System.Windows.Forms.TextBox()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.TxtMes = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCuentaA = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ComboOrden = New System.Windows.Forms.ComboBox()
        Me.ButtonAyudaClasificador = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCorrelativo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtClasificador = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.ComboTipo = New System.Windows.Forms.ComboBox()
        Me.ButtonAyudaRut = New System.Windows.Forms.Button()
        Me.ButtonAyudaCuenta = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuenta = New System.Windows.Forms.TextBox()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.LblAvisoTotal = New System.Windows.Forms.Label()
        Me.PanelTotales = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtTotalDiferencia = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtTotalDebe = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtTotalHaber = New System.Windows.Forms.TextBox()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.TxtTipoDigitacion = New System.Windows.Forms.TextBox()
        Me.PanelCuentas = New System.Windows.Forms.Panel()
        Me.ButtomEliminarSelec = New System.Windows.Forms.Button()
        Me.ButtonInseSel = New System.Windows.Forms.Button()
        Me.ButtonVerDoctos = New System.Windows.Forms.Button()
        Me.ButtonInsertar = New System.Windows.Forms.Button()
        Me.ButtonInfProveedor = New System.Windows.Forms.Button()
        Me.ButtonRecBorrar = New System.Windows.Forms.Button()
        Me.ButtonInfAnalisis = New System.Windows.Forms.Button()
        Me.ButtonRecEditar = New System.Windows.Forms.Button()
        Me.ButtonRecNueva = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.cboIFRS = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboTipoMovto = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LblTipoDoc = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtGlosa = New System.Windows.Forms.TextBox()
        Me.TxtNroMovto = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtIdMovto = New System.Windows.Forms.TextBox()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonImprimir1 = New System.Windows.Forms.Button()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.TxtEstadoCont = New System.Windows.Forms.TextBox()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.DGVCuentas = New System.Windows.Forms.DataGridView()
        Me.Sel1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IdMovtoDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clasificador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdLibroCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Glosa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdLibroRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdCCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cconciliacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArchivoImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cuenta1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreCuenta1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdMovtoDet1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdMovto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPer1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoMovto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroMovto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdLibroCabeza1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDoc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroDoc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaDoc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVence1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debe1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Haber1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Glosa1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CResultado1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clasificador1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonDuplicar = New System.Windows.Forms.Button()
        Me.ButtonCalculadora = New System.Windows.Forms.Button()
        Me.ButtonExportar = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.Grilla = New Constructor.Grilla()
        Me.PanelEditarNro = New System.Windows.Forms.Panel()
        Me.chkCruzado = New System.Windows.Forms.CheckBox()
        Me.Cb_formacheque = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtpagador = New System.Windows.Forms.TextBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.ButtonSalirNro = New System.Windows.Forms.Button()
        Me.ButtonGrabarNro = New System.Windows.Forms.Button()
        Me.LblConvMoneda = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.TabPageVocuher = New System.Windows.Forms.TabPage
        Me.TabPageAcuenta = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboOperador = New System.Windows.Forms.ComboBox
        Me.ButtonDSel = New System.Windows.Forms.Button
        Me.ButtonSel = New System.Windows.Forms.Button
        Me.lblRutAnalisis = New System.Windows.Forms.Label
        Me.Tab = New System.Windows.Forms.TabControl
        Me.ButtonVerMovimiento = New System.Windows.Forms.Button
        Me.ButtonAlinea = New System.Windows.Forms.Button
        Me.ButtonVoucher = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.DTPFechaFinVou = New System.Windows.Forms.DateTimePicker
        Me.DTPFechaInicioVou = New System.Windows.Forms.DateTimePicker
        Me.ButtonRecDuplicar = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.TabPageVI = New System.Windows.Forms.TabPage
        Me.DGVTesoVI = New System.Windows.Forms.DataGridView
        Me.ButtonSelTodoTeso = New System.Windows.Forms.Button
        Me.ButtomInsertarSelVI = New System.Windows.Forms.Button
        Me.BorrarSeleTesorVI = New System.Windows.Forms.Button
        Me.BuscartesoreriaB = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.CbCuentaDebeVI = New System.Windows.Forms.ComboBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtNombreCtaHaberVI = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuentaAHaberVI = New System.Windows.Forms.Button
        Me.ButtonAyudaCuentaHaberVI = New System.Windows.Forms.Button
        Me.TxtCtaHaberVI = New System.Windows.Forms.TextBox
        Me.txtCorrHaberVI = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuentaADebeVI = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtCorrDebeVI = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuentaDebeVI = New System.Windows.Forms.Button
        Me.TxtNombreCtaBebeVI = New System.Windows.Forms.TextBox
        Me.TxtCtaDeBeVI = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TabPageDTE = New System.Windows.Forms.TabPage
        Me.ButonBuscarDTE = New System.Windows.Forms.Button
        Me.BtnInsertaSelcDTE = New System.Windows.Forms.Button
        Me.ButonBorrarSelDet = New System.Windows.Forms.Button
        Me.ButtonSelTodDte = New System.Windows.Forms.Button
        Me.DGVDTE = New System.Windows.Forms.DataGridView
        Me.Label35 = New System.Windows.Forms.Label
        Me.CbCuentahABERVI = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.CbCuentaheberDTE = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.CbCuentaDebeDTE = New System.Windows.Forms.ComboBox
        Me.SelDTE = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPerDTE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MontoCredito = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FActualiza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoPago = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Banco = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDteCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tipoDte = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDocDTE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Folio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FchEmis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FchVenc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RUTRecep = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RznSocRecep = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MntTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.SelT = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.IdDetPago = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdTesoreria = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdperT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Idadmin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodProy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CresultadoT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoMovT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroMovtoT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDocT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Monto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FVcto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BancoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RutT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RazonSocial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GlosaT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MontoUF = New DataGridViewTextBoxColumn
        Me.btnPagoDetracciones = New System.Windows.Forms.Button
        Me.ButtonVerCC = New Button
        Me.PanelCuentaAnalisis = New Panel
        Me.uttonExportarCtasDeuda = New Button
        Me.DGVCuentasC = New DataGridView
        Me.CuentaC = New DataGridViewTextBoxColumn
        Me.NombreCta = New DataGridViewTextBoxColumn
        Me.DebeC = New DataGridViewTextBoxColumn
        Me.HaberC = New DataGridViewTextBoxColumn
        Me.DiferenciaC = New DataGridViewTextBoxColumn
        Me.Button7 = New Button
        Me.PictureBox9 = New PictureBox
        Me.PictureBox10 = New PictureBox
        Me.TxtCodProy = New TextBox
        Me.Label38 = New Label
        Me.btnExportarNomina = New Button
        Me.btnNotificarProveedor = New Button
        Me.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCuentas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCabeza1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza1.Controls.Add(Me.TxtNombreClasificador)
        Me.PanelCabeza1.Controls.Add(Me.Button1)
        Me.PanelCabeza1.Controls.Add(Me.Label14)
        Me.PanelCabeza1.Controls.Add(Me.Label8)
        Me.PanelCabeza1.Controls.Add(Me.Label13)
        Me.PanelCabeza1.Controls.Add(Me.ButtonAyudaCResultado)
        Me.PanelCabeza1.Controls.Add(Me.Label27)
        Me.PanelCabeza1.Controls.Add(Me.TxtCResultado)
        Me.PanelCabeza1.Controls.Add(Me.DTPFechaFin)
        Me.PanelCabeza1.Controls.Add(Me.Label24)
        Me.PanelCabeza1.Controls.Add(Me.Label3)
        Me.PanelCabeza1.Controls.Add(Me.DTPFechaInicio)
        Me.PanelCabeza1.Controls.Add(Me.Label25)
        Me.PanelCabeza1.Controls.Add(Me.CheckBoxFolio)
        Me.PanelCabeza1.Controls.Add(Me.Label1)
        Me.PanelCabeza1.Controls.Add(Me.TxtAno)
        Me.PanelCabeza1.Controls.Add(Me.TxtNombreCuenta1)
        Me.PanelCabeza1.Controls.Add(Me.ButtonAyudaCuentaA1)
        Me.PanelCabeza1.Controls.Add(Me.ButtonAyudaCuenta1)
        Me.PanelCabeza1.Controls.Add(Me.TxtCuenta1)
        Me.PanelCabeza1.Controls.Add(Me.TxtCorrelativo1)
        Me.PanelCabeza1.Controls.Add(Me.ButtonBuscar)
        Me.PanelCabeza1.Controls.Add(Me.TxtMes)
        Me.PanelCabeza1.Controls.Add(Me.ButtonAyudaCuentaA)
        Me.PanelCabeza1.Controls.Add(Me.Label10)
        Me.PanelCabeza1.Controls.Add(Me.ButtonImprimir)
        Me.PanelCabeza1.Controls.Add(Me.ComboOrden)
        Me.PanelCabeza1.Controls.Add(Me.ButtonAyudaClasificador)
        Me.PanelCabeza1.Controls.Add(Me.Label6)
        Me.PanelCabeza1.Controls.Add(Me.TxtCorrelativo)
        Me.PanelCabeza1.Controls.Add(Me.Label7)
        Me.PanelCabeza1.Controls.Add(Me.TxtClasificador)
        Me.PanelCabeza1.Controls.Add(Me.Label5)
        Me.PanelCabeza1.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza1.Controls.Add(Me.ComboTipo)
        Me.PanelCabeza1.Controls.Add(Me.ButtonAyudaRut)
        Me.PanelCabeza1.Controls.Add(Me.ButtonAyudaCuenta)
        Me.PanelCabeza1.Controls.Add(Me.Label11)
        Me.PanelCabeza1.Controls.Add(Me.TxtRut)
        Me.PanelCabeza1.Controls.Add(Me.TxtNombreCuenta)
        Me.PanelCabeza1.Controls.Add(Me.TxtCuenta)
        Me.PanelCabeza1.Controls.Add(Me.Label2)
        Me.PanelCabeza1.Location = New System.Drawing.Point(2, 19)
        Me.PanelCabeza1.Name = "PanelCabeza1"
        Me.PanelCabeza1.Size = New System.Drawing.Size(1195, 128)
        Me.PanelCabeza1.TabIndex = 416
        Me.TxtNombreClasificador.Location = New System.Drawing.Point(172, 68)
        Me.TxtNombreClasificador.MaxLength = 10
        Me.TxtNombreClasificador.Name = "TxtNombreClasificador"
        Me.TxtNombreClasificador.ReadOnly = True
        Me.TxtNombreClasificador.Size = New System.Drawing.Size(121, 20)
        Me.TxtNombreClasificador.TabIndex = 458
        Me.Button1.Location = New System.Drawing.Point(10, 98)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 22)
        Me.Button1.TabIndex = 457
        Me.Button1.Text = "Ver Voucher"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(124, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 13)
        Me.Label14.TabIndex = 456
        Me.Label14.Text = "Cod.Cta."
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 455
        Me.Label8.Text = "Correlativo"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(710, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 454
        Me.Label13.Text = "Nombre"
        Me.ButtonAyudaCResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(515, 69)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaCResultado.TabIndex = 451
        Me.ButtonAyudaCResultado.Text = "?"
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(299, 72)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 13)
        Me.Label27.TabIndex = 453
        Me.Label27.Text = "C.Resultado"
        Me.TxtCResultado.Location = New System.Drawing.Point(370, 68)
        Me.TxtCResultado.MaxLength = 10
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(139, 20)
        Me.TxtCResultado.TabIndex = 452
        Me.TxtCResultado.TabStop = False
        Me.DTPFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaFin.Location = New System.Drawing.Point(760, 69)
        Me.DTPFechaFin.Name = "DTPFechaFin"
        Me.DTPFechaFin.Size = New System.Drawing.Size(105, 20)
        Me.DTPFechaFin.TabIndex = 449
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(710, 73)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 450
        Me.Label24.Text = "Hasta"
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, -1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 13)
        Me.Label3.TabIndex = 418
        Me.Label3.Text = "Análisis de Cuentas"
        Me.DTPFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaInicio.Location = New System.Drawing.Point(575, 69)
        Me.DTPFechaInicio.Name = "DTPFechaInicio"
        Me.DTPFechaInicio.Size = New System.Drawing.Size(105, 20)
        Me.DTPFechaInicio.TabIndex = 447
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(538, 73)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(38, 13)
        Me.Label25.TabIndex = 448
        Me.Label25.Text = "Desde"
        Me.CheckBoxFolio.AutoSize = True
        Me.CheckBoxFolio.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxFolio.Location = New System.Drawing.Point(161, 103)
        Me.CheckBoxFolio.Name = "CheckBoxFolio"
        Me.CheckBoxFolio.Size = New System.Drawing.Size(85, 16)
        Me.CheckBoxFolio.TabIndex = 15
        Me.CheckBoxFolio.Text = "Hojas Foliadas"
        Me.CheckBoxFolio.UseVisualStyleBackColor = True
        Me.CheckBoxFolio.Visible = False
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(871, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 446
        Me.Label1.Text = "Año"
        Me.TxtAno.Location = New System.Drawing.Point(938, 69)
        Me.TxtAno.MaxLength = 50
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(57, 20)
        Me.TxtAno.TabIndex = 445
        Me.TxtAno.TabStop = False
        Me.TxtAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNombreCuenta1.Location = New System.Drawing.Point(281, 42)
        Me.TxtNombreCuenta1.MaxLength = 20
        Me.TxtNombreCuenta1.Name = "TxtNombreCuenta1"
        Me.TxtNombreCuenta1.ReadOnly = True
        Me.TxtNombreCuenta1.Size = New System.Drawing.Size(251, 20)
        Me.TxtNombreCuenta1.TabIndex = 413
        Me.TxtNombreCuenta1.TabStop = False
        Me.ButtonAyudaCuentaA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuentaA1.Location = New System.Drawing.Point(257, 42)
        Me.ButtonAyudaCuentaA1.Name = "ButtonAyudaCuentaA1"
        Me.ButtonAyudaCuentaA1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuentaA1.TabIndex = 14
        Me.ButtonAyudaCuentaA1.Text = "?"
        Me.ButtonAyudaCuentaA1.UseVisualStyleBackColor = True
        Me.ButtonAyudaCuenta1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta1.Location = New System.Drawing.Point(236, 42)
        Me.ButtonAyudaCuenta1.Name = "ButtonAyudaCuenta1"
        Me.ButtonAyudaCuenta1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta1.TabIndex = 13
        Me.ButtonAyudaCuenta1.Text = "?"
        Me.ButtonAyudaCuenta1.UseVisualStyleBackColor = True
        Me.TxtCuenta1.Location = New System.Drawing.Point(172, 42)
        Me.TxtCuenta1.MaxLength = 10
        Me.TxtCuenta1.Name = "TxtCuenta1"
        Me.TxtCuenta1.Size = New System.Drawing.Size(60, 20)
        Me.TxtCuenta1.TabIndex = 12
        Me.TxtCorrelativo1.Location = New System.Drawing.Point(74, 42)
        Me.TxtCorrelativo1.MaxLength = 10
        Me.TxtCorrelativo1.Name = "TxtCorrelativo1"
        Me.TxtCorrelativo1.Size = New System.Drawing.Size(42, 20)
        Me.TxtCorrelativo1.TabIndex = 11
        Me.ButtonBuscar.Location = New System.Drawing.Point(898, 95)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(113, 26)
        Me.ButtonBuscar.TabIndex = 16
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        Me.TxtMes.Location = New System.Drawing.Point(938, 42)
        Me.TxtMes.MaxLength = 50
        Me.TxtMes.Name = "TxtMes"
        Me.TxtMes.Size = New System.Drawing.Size(57, 20)
        Me.TxtMes.TabIndex = 9
        Me.TxtMes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ButtonAyudaCuentaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuentaA.Location = New System.Drawing.Point(257, 16)
        Me.ButtonAyudaCuentaA.Name = "ButtonAyudaCuentaA"
        Me.ButtonAyudaCuentaA.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuentaA.TabIndex = 4
        Me.ButtonAyudaCuentaA.Text = "?"
        Me.ButtonAyudaCuentaA.UseVisualStyleBackColor = True
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(710, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 13)
        Me.Label10.TabIndex = 335
        Me.Label10.Text = "Orden"
        Me.ButtonImprimir.Location = New System.Drawing.Point(263, 98)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(98, 21)
        Me.ButtonImprimir.TabIndex = 17
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ComboOrden.FormattingEnabled = True
        Me.ComboOrden.Location = New System.Drawing.Point(760, 42)
        Me.ComboOrden.Name = "ComboOrden"
        Me.ComboOrden.Size = New System.Drawing.Size(105, 21)
        Me.ComboOrden.TabIndex = 10
        Me.ButtonAyudaClasificador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClasificador.Location = New System.Drawing.Point(152, 69)
        Me.ButtonAyudaClasificador.Name = "ButtonAyudaClasificador"
        Me.ButtonAyudaClasificador.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClasificador.TabIndex = 5
        Me.ButtonAyudaClasificador.Text = "?"
        Me.ButtonAyudaClasificador.UseVisualStyleBackColor = True
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 331
        Me.Label6.Text = "Correlativo"
        Me.TxtCorrelativo.Location = New System.Drawing.Point(74, 16)
        Me.TxtCorrelativo.MaxLength = 10
        Me.TxtCorrelativo.Name = "TxtCorrelativo"
        Me.TxtCorrelativo.Size = New System.Drawing.Size(42, 20)
        Me.TxtCorrelativo.TabIndex = 1
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 330
        Me.Label7.Text = "Clasificador"
        Me.TxtClasificador.Location = New System.Drawing.Point(76, 69)
        Me.TxtClasificador.MaxLength = 10
        Me.TxtClasificador.Name = "TxtClasificador"
        Me.TxtClasificador.ReadOnly = True
        Me.TxtClasificador.Size = New System.Drawing.Size(70, 20)
        Me.TxtClasificador.TabIndex = 329
        Me.TxtClasificador.TabStop = False
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(538, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 226
        Me.Label5.Text = "Tipo "
        Me.TxtNombre.Location = New System.Drawing.Point(760, 16)
        Me.TxtNombre.MaxLength = 20
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(235, 20)
        Me.TxtNombre.TabIndex = 224
        Me.TxtNombre.TabStop = False
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(575, 42)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(105, 21)
        Me.ComboTipo.TabIndex = 8
        Me.ButtonAyudaRut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRut.Location = New System.Drawing.Point(683, 16)
        Me.ButtonAyudaRut.Name = "ButtonAyudaRut"
        Me.ButtonAyudaRut.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRut.TabIndex = 7
        Me.ButtonAyudaRut.Text = "?"
        Me.ButtonAyudaRut.UseVisualStyleBackColor = True
        Me.ButtonAyudaCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta.Location = New System.Drawing.Point(236, 16)
        Me.ButtonAyudaCuenta.Name = "ButtonAyudaCuenta"
        Me.ButtonAyudaCuenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta.TabIndex = 3
        Me.ButtonAyudaCuenta.Text = "?"
        Me.ButtonAyudaCuenta.UseVisualStyleBackColor = True
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(868, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 206
        Me.Label11.Text = "Mes de Corte"
        Me.TxtRut.Location = New System.Drawing.Point(575, 16)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(104, 20)
        Me.TxtRut.TabIndex = 6
        Me.TxtNombreCuenta.Location = New System.Drawing.Point(281, 16)
        Me.TxtNombreCuenta.MaxLength = 20
        Me.TxtNombreCuenta.Name = "TxtNombreCuenta"
        Me.TxtNombreCuenta.ReadOnly = True
        Me.TxtNombreCuenta.Size = New System.Drawing.Size(251, 20)
        Me.TxtNombreCuenta.TabIndex = 2
        Me.TxtNombreCuenta.TabStop = False
        Me.TxtCuenta.Location = New System.Drawing.Point(172, 16)
        Me.TxtCuenta.MaxLength = 10
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(61, 20)
        Me.TxtCuenta.TabIndex = 2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(124, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 191
        Me.Label2.Text = "Cod.Cta."
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1214, 15)
        Me.PictureBox2.TabIndex = 413
        Me.PictureBox2.TabStop = False
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(289, 629)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 439
        Me.LblAccion.Text = "Accion"
        Me.LblAccion.Visible = False
        Me.LblAvisoTotal.AutoSize = True
        Me.LblAvisoTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoTotal.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoTotal.Location = New System.Drawing.Point(12, 10)
        Me.LblAvisoTotal.Name = "LblAvisoTotal"
        Me.LblAvisoTotal.Size = New System.Drawing.Size(210, 17)
        Me.LblAvisoTotal.TabIndex = 438
        Me.LblAvisoTotal.Text = "Aviso estado de total de iva"
        Me.PanelTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelTotales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTotales.Controls.Add(Me.Label15)
        Me.PanelTotales.Controls.Add(Me.TxtTotalDiferencia)
        Me.PanelTotales.Controls.Add(Me.Label26)
        Me.PanelTotales.Controls.Add(Me.TxtTotalDebe)
        Me.PanelTotales.Controls.Add(Me.Label20)
        Me.PanelTotales.Controls.Add(Me.TxtTotalHaber)
        Me.PanelTotales.Location = New System.Drawing.Point(520, 615)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(509, 32)
        Me.PanelTotales.TabIndex = 437
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(347, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 48
        Me.Label15.Text = "Diferencia"
        Me.TxtTotalDiferencia.Location = New System.Drawing.Point(408, 4)
        Me.TxtTotalDiferencia.MaxLength = 15
        Me.TxtTotalDiferencia.Name = "TxtTotalDiferencia"
        Me.TxtTotalDiferencia.ReadOnly = True
        Me.TxtTotalDiferencia.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalDiferencia.TabIndex = 47
        Me.TxtTotalDiferencia.TabStop = False
        Me.TxtTotalDiferencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(32, 7)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 13)
        Me.Label26.TabIndex = 46
        Me.Label26.Text = "Total Debe"
        Me.TxtTotalDebe.Enabled = False
        Me.TxtTotalDebe.Location = New System.Drawing.Point(98, 4)
        Me.TxtTotalDebe.MaxLength = 15
        Me.TxtTotalDebe.Name = "TxtTotalDebe"
        Me.TxtTotalDebe.ReadOnly = True
        Me.TxtTotalDebe.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalDebe.TabIndex = 45
        Me.TxtTotalDebe.TabStop = False
        Me.TxtTotalDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(188, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 13)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Total Haber"
        Me.TxtTotalHaber.Location = New System.Drawing.Point(257, 4)
        Me.TxtTotalHaber.MaxLength = 15
        Me.TxtTotalHaber.Name = "TxtTotalHaber"
        Me.TxtTotalHaber.ReadOnly = True
        Me.TxtTotalHaber.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalHaber.TabIndex = 36
        Me.TxtTotalHaber.TabStop = False
        Me.TxtTotalHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(440, 10)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 23
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        Me.ButtonNotas.Location = New System.Drawing.Point(366, 10)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 22
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        Me.TxtTipoDigitacion.Location = New System.Drawing.Point(160, 24)
        Me.TxtTipoDigitacion.Name = "TxtTipoDigitacion"
        Me.TxtTipoDigitacion.ReadOnly = True
        Me.TxtTipoDigitacion.Size = New System.Drawing.Size(85, 20)
        Me.TxtTipoDigitacion.TabIndex = 422
        Me.TxtTipoDigitacion.Visible = False
        Me.PanelCuentas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCuentas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCuentas.Controls.Add(Me.ButtomEliminarSelec)
        Me.PanelCuentas.Controls.Add(Me.ButtonInseSel)
        Me.PanelCuentas.Controls.Add(Me.ButtonVerDoctos)
        Me.PanelCuentas.Controls.Add(Me.ButtonInsertar)
        Me.PanelCuentas.Controls.Add(Me.ButtonInfProveedor)
        Me.PanelCuentas.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelCuentas.Controls.Add(Me.ButtonInfAnalisis)
        Me.PanelCuentas.Controls.Add(Me.ButtonRecEditar)
        Me.PanelCuentas.Controls.Add(Me.ButtonRecNueva)
        Me.PanelCuentas.Location = New System.Drawing.Point(1038, 422)
        Me.PanelCuentas.Name = "PanelCuentas"
        Me.PanelCuentas.Size = New System.Drawing.Size(155, 187)
        Me.PanelCuentas.TabIndex = 436
        Me.ButtomEliminarSelec.Location = New System.Drawing.Point(84, 140)
        Me.ButtomEliminarSelec.Name = "ButtomEliminarSelec"
        Me.ButtomEliminarSelec.Size = New System.Drawing.Size(64, 36)
        Me.ButtomEliminarSelec.TabIndex = 441
        Me.ButtomEliminarSelec.Text = "Eliminar Selección"
        Me.ButtomEliminarSelec.UseVisualStyleBackColor = True
        Me.ButtonInseSel.Location = New System.Drawing.Point(84, 3)
        Me.ButtonInseSel.Name = "ButtonInseSel"
        Me.ButtonInseSel.Size = New System.Drawing.Size(64, 39)
        Me.ButtonInseSel.TabIndex = 440
        Me.ButtonInseSel.Text = "Insertar Selección"
        Me.ButtonInseSel.UseVisualStyleBackColor = True
        Me.ButtonVerDoctos.Location = New System.Drawing.Point(3, 3)
        Me.ButtonVerDoctos.Name = "ButtonVerDoctos"
        Me.ButtonVerDoctos.Size = New System.Drawing.Size(70, 39)
        Me.ButtonVerDoctos.TabIndex = 451
        Me.ButtonVerDoctos.Text = "Ver Docto."
        Me.ButtonVerDoctos.UseVisualStyleBackColor = True
        Me.ButtonInsertar.Location = New System.Drawing.Point(83, 46)
        Me.ButtonInsertar.Name = "ButtonInsertar"
        Me.ButtonInsertar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonInsertar.TabIndex = 30
        Me.ButtonInsertar.Text = "Insertar"
        Me.ButtonInsertar.UseVisualStyleBackColor = True
        Me.ButtonInfProveedor.Location = New System.Drawing.Point(4, 94)
        Me.ButtonInfProveedor.Name = "ButtonInfProveedor"
        Me.ButtonInfProveedor.Size = New System.Drawing.Size(69, 41)
        Me.ButtonInfProveedor.TabIndex = 453
        Me.ButtonInfProveedor.Text = "Datos Proveedor"
        Me.ButtonInfProveedor.UseVisualStyleBackColor = True
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(83, 115)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 34
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        Me.ButtonInfAnalisis.Location = New System.Drawing.Point(3, 46)
        Me.ButtonInfAnalisis.Name = "ButtonInfAnalisis"
        Me.ButtonInfAnalisis.Size = New System.Drawing.Size(69, 43)
        Me.ButtonInfAnalisis.TabIndex = 452
        Me.ButtonInfAnalisis.Text = "Analisis Cuenta"
        Me.ButtonInfAnalisis.UseVisualStyleBackColor = True
        Me.ButtonRecEditar.Location = New System.Drawing.Point(83, 92)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 32
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        Me.ButtonRecNueva.Location = New System.Drawing.Point(83, 69)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 31
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(191, 10)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 13)
        Me.Label28.TabIndex = 425
        Me.Label28.Text = "Digitacion"
        Me.Label28.Visible = False
        Me.PanelCabeza.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.cboIFRS)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.DTPFecha)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoMovto)
        Me.PanelCabeza.Controls.Add(Me.TextBox1)
        Me.PanelCabeza.Controls.Add(Me.TextBox2)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.LblTipoDoc)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.TxtGlosa)
        Me.PanelCabeza.Controls.Add(Me.TxtNroMovto)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Location = New System.Drawing.Point(6, 372)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1181, 44)
        Me.PanelCabeza.TabIndex = 435
        Me.cboIFRS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIFRS.FormattingEnabled = True
        Me.cboIFRS.Location = New System.Drawing.Point(756, 9)
        Me.cboIFRS.Name = "cboIFRS"
        Me.cboIFRS.Size = New System.Drawing.Size(85, 21)
        Me.cboIFRS.TabIndex = 170
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(713, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 169
        Me.Label4.Text = "IFRS?"
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(272, 10)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(85, 20)
        Me.DTPFecha.TabIndex = 27
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(229, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 13)
        Me.Label21.TabIndex = 166
        Me.Label21.Text = "Fecha"
        Me.ComboTipoMovto.FormattingEnabled = True
        Me.ComboTipoMovto.Location = New System.Drawing.Point(82, 10)
        Me.ComboTipoMovto.Name = "ComboTipoMovto"
        Me.ComboTipoMovto.Size = New System.Drawing.Size(141, 21)
        Me.ComboTipoMovto.TabIndex = 26
        Me.TextBox1.Location = New System.Drawing.Point(1119, 9)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(48, 20)
        Me.TextBox1.TabIndex = 21
        Me.TextBox1.TabStop = False
        Me.TextBox2.Location = New System.Drawing.Point(1033, 9)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(48, 20)
        Me.TextBox2.TabIndex = 20
        Me.TextBox2.TabStop = False
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(1087, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 161
        Me.Label19.Text = "Año"
        Me.LblTipoDoc.AutoSize = True
        Me.LblTipoDoc.Location = New System.Drawing.Point(8, 13)
        Me.LblTipoDoc.Name = "LblTipoDoc"
        Me.LblTipoDoc.Size = New System.Drawing.Size(55, 13)
        Me.LblTipoDoc.TabIndex = 152
        Me.LblTipoDoc.Text = "TipoMovt."
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(363, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Glosa"
        Me.TxtGlosa.Location = New System.Drawing.Point(403, 10)
        Me.TxtGlosa.MaxLength = 100
        Me.TxtGlosa.Name = "TxtGlosa"
        Me.TxtGlosa.Size = New System.Drawing.Size(288, 20)
        Me.TxtGlosa.TabIndex = 28
        Me.TxtNroMovto.Location = New System.Drawing.Point(909, 11)
        Me.TxtNroMovto.MaxLength = 15
        Me.TxtNroMovto.Name = "TxtNroMovto"
        Me.TxtNroMovto.ReadOnly = True
        Me.TxtNroMovto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroMovto.TabIndex = 19
        Me.TxtNroMovto.TabStop = False
        Me.TxtNroMovto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(1000, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Mes"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(853, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "NºMovt."
        Me.TxtIdMovto.Location = New System.Drawing.Point(756, 11)
        Me.TxtIdMovto.Name = "TxtIdMovto"
        Me.TxtIdMovto.ReadOnly = True
        Me.TxtIdMovto.Size = New System.Drawing.Size(85, 20)
        Me.TxtIdMovto.TabIndex = 125
        Me.TxtIdMovto.TabStop = False
        Me.TxtIdMovto.Visible = False
        Me.ButtonEliminar.Location = New System.Drawing.Point(79, 10)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 20
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonImprimir1.Location = New System.Drawing.Point(149, 10)
        Me.ButtonImprimir1.Name = "ButtonImprimir1"
        Me.ButtonImprimir1.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir1.TabIndex = 21
        Me.ButtonImprimir1.Text = "Imprimir"
        Me.ButtonImprimir1.UseVisualStyleBackColor = True
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(167, 7)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 424
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        Me.ButtonEstado.Visible = False
        Me.ButtonNuevo.Location = New System.Drawing.Point(9, 10)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 19
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.TxtEstadoCont.Location = New System.Drawing.Point(76, 3)
        Me.TxtEstadoCont.Name = "TxtEstadoCont"
        Me.TxtEstadoCont.ReadOnly = True
        Me.TxtEstadoCont.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoCont.TabIndex = 421
        Me.TxtEstadoCont.TabStop = False
        Me.TxtEstadoCont.Visible = False
        Me.ButtonEditar.Location = New System.Drawing.Point(846, 10)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 24
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(50, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.TabIndex = 423
        Me.Label22.Text = "Estado"
        Me.Label22.Visible = False
        Me.ButtonGrabar.Location = New System.Drawing.Point(929, 10)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 25
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.DGVCuentas.AllowUserToAddRows = False
        Me.DGVCuentas.AllowUserToDeleteRows = False
        Me.DGVCuentas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCuentas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCuentas.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVCuentas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVCuentas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCuentas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sel1, Me.IdMovtoDet, Me.IdMovto, Me.Cuenta, Me.NombreCuenta, Me.Clasificador, Me.TipoDoc, Me.NroDoc, Me.FechaDoc, Me.FechaVence, Me.IdLibroCabeza, Me.Nombre, Me.IdPer, Me.Rut, Me.Debe, Me.Haber, Me.CResultado, Me.Glosa, Me.IdLibroRef, Me.NroMovto, Me.IdCCabeza, Me.TipoRef, Me.NroRef, Me.cconciliacion, Me.ArchivoImp})
        Me.DGVCuentas.Location = New System.Drawing.Point(6, 422)
        Me.DGVCuentas.Name = "DGVCuentas"
        Me.DGVCuentas.RowHeadersWidth = 10
        Me.DGVCuentas.Size = New System.Drawing.Size(1017, 188)
        Me.DGVCuentas.TabIndex = 29
        Me.Sel1.HeaderText = "Sel"
        Me.Sel1.Name = "Sel1"
        Me.Sel1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sel1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IdMovtoDet.DataPropertyName = "IdMovtoDet"
        Me.IdMovtoDet.HeaderText = "IdMovtoDet"
        Me.IdMovtoDet.Name = "IdMovtoDet"
        Me.IdMovtoDet.Visible = False
        Me.IdMovto.DataPropertyName = "IdMovto"
        Me.IdMovto.HeaderText = "IdMovto"
        Me.IdMovto.Name = "IdMovto"
        Me.IdMovto.Visible = False
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.Name = "Cuenta"
        Me.NombreCuenta.DataPropertyName = "NombreCuenta"
        Me.NombreCuenta.HeaderText = "Descripcion"
        Me.NombreCuenta.Name = "NombreCuenta"
        Me.Clasificador.DataPropertyName = "Clasificador"
        Me.Clasificador.HeaderText = "Clasificador"
        Me.Clasificador.Name = "Clasificador"
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "TipoDoc"
        Me.TipoDoc.Name = "TipoDoc"
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "NroDoc"
        Me.NroDoc.Name = "NroDoc"
        Me.FechaDoc.DataPropertyName = "FechaDoc"
        Me.FechaDoc.HeaderText = "FechaDoc"
        Me.FechaDoc.Name = "FechaDoc"
        Me.FechaDoc.Visible = False
        Me.FechaVence.DataPropertyName = "FechaVence"
        Me.FechaVence.HeaderText = "FechaVence"
        Me.FechaVence.Name = "FechaVence"
        Me.FechaVence.Visible = False
        Me.IdLibroCabeza.DataPropertyName = "IdLibroCabeza"
        Me.IdLibroCabeza.HeaderText = "IdLibroCabeza"
        Me.IdLibroCabeza.Name = "IdLibroCabeza"
        Me.IdLibroCabeza.Visible = False
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.Visible = False
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "rut"
        Me.Rut.Visible = False
        Me.Debe.DataPropertyName = "Debe"
        Me.Debe.DefaultCellStyle = DataGridViewCellStyle1
        Me.Debe.HeaderText = "Debe"
        Me.Debe.Name = "Debe"
        Me.Haber.DataPropertyName = "Haber"
        Me.Haber.DefaultCellStyle = DataGridViewCellStyle2
        Me.Haber.HeaderText = "Haber"
        Me.Haber.Name = "Haber"
        Me.CResultado.DataPropertyName = "CResultado"
        Me.CResultado.HeaderText = "CResultado"
        Me.CResultado.Name = "CResultado"
        Me.CResultado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Glosa.DataPropertyName = "Glosa"
        Me.Glosa.HeaderText = "Glosa"
        Me.Glosa.Name = "Glosa"
        Me.IdLibroRef.DataPropertyName = "IdLibroRef"
        Me.IdLibroRef.HeaderText = "IdLibroRef"
        Me.IdLibroRef.Name = "IdLibroRef"
        Me.IdLibroRef.Visible = False
        Me.NroMovto.HeaderText = "NroMovto"
        Me.NroMovto.Name = "NroMovto"
        Me.NroMovto.Visible = False
        Me.IdCCabeza.DataPropertyName = "IdCCabeza"
        Me.IdCCabeza.HeaderText = "IdCCabeza"
        Me.IdCCabeza.Name = "IdCCabeza"
        Me.IdCCabeza.Visible = False
        Me.TipoRef.DataPropertyName = "TipoRef"
        Me.TipoRef.HeaderText = "TipoRef"
        Me.TipoRef.Name = "TipoRef"
        Me.TipoRef.Visible = False
        Me.NroRef.DataPropertyName = "NroRef"
        Me.NroRef.HeaderText = "NroRef"
        Me.NroRef.Name = "NroRef"
        Me.NroRef.Visible = False
        Me.cconciliacion.DataPropertyName = "cconciliacion"
        Me.cconciliacion.HeaderText = "cconciliacion"
        Me.cconciliacion.Name = "cconciliacion"
        Me.cconciliacion.Visible = False
        Me.ArchivoImp.DataPropertyName = "ArchivoImp"
        Me.ArchivoImp.HeaderText = "ArchivoImp"
        Me.ArchivoImp.Name = "ArchivoImp"
        Me.ArchivoImp.Visible = False
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sel, Me.Cuenta1, Me.NombreCuenta1, Me.IdMovtoDet1, Me.IdMovto1, Me.Rut1, Me.IdPer1, Me.Nombre1, Me.TipoMovto1, Me.NroMovto1, Me.Fecha1, Me.IdLibroCabeza1, Me.TipoDoc1, Me.NroDoc1, Me.FechaDoc1, Me.FechaVence1, Me.Debe1, Me.Haber1, Me.Glosa1, Me.CResultado1, Me.Clasificador1})
        Me.DGVBuscar.Location = New System.Drawing.Point(5, 153)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowHeadersWidth = 10
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVBuscar.Size = New System.Drawing.Size(1192, 166)
        Me.DGVBuscar.TabIndex = 18
        Me.Sel.HeaderText = "Sel"
        Me.Sel.Name = "Sel"
        Me.Sel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Sel.Width = 35
        Me.Cuenta1.DataPropertyName = "Cuenta"
        Me.Cuenta1.HeaderText = "Cuenta"
        Me.Cuenta1.Name = "Cuenta1"
        Me.Cuenta1.Visible = False
        Me.NombreCuenta1.DataPropertyName = "NombreCuenta"
        Me.NombreCuenta1.HeaderText = "NombreCuenta"
        Me.NombreCuenta1.Name = "NombreCuenta1"
        Me.NombreCuenta1.Visible = False
        Me.IdMovtoDet1.DataPropertyName = "IdMovtoDet"
        Me.IdMovtoDet1.HeaderText = "IdMovtoDet"
        Me.IdMovtoDet1.Name = "IdMovtoDet1"
        Me.IdMovtoDet1.Visible = False
        Me.IdMovto1.DataPropertyName = "IdMovto"
        Me.IdMovto1.HeaderText = "IdMovto"
        Me.IdMovto1.Name = "IdMovto1"
        Me.IdMovto1.Visible = False
        Me.Rut1.DataPropertyName = "Rut"
        Me.Rut1.HeaderText = "Rut"
        Me.Rut1.Name = "rut1"
        Me.Rut1.Width = 70
        Me.IdPer1.DataPropertyName = "IdPer"
        Me.IdPer1.HeaderText = "IdPer"
        Me.IdPer1.Name = "IdPer1"
        Me.IdPer1.Visible = False
        Me.Nombre1.DataPropertyName = "Nombre"
        Me.Nombre1.HeaderText = "Nombre"
        Me.Nombre1.Name = "Nombre1"
        Me.Nombre1.Width = 150
        Me.TipoMovto1.DataPropertyName = "TipoMovto"
        Me.TipoMovto1.HeaderText = "Tipo"
        Me.TipoMovto1.Name = "TipoMovto1"
        Me.TipoMovto1.Width = 80
        Me.NroMovto1.DataPropertyName = "NroMovto"
        Me.NroMovto1.HeaderText = "N°Mov."
        Me.NroMovto1.Name = "NroMovto1"
        Me.NroMovto1.Width = 70
        Me.Fecha1.DataPropertyName = "Fecha"
        Me.Fecha1.HeaderText = "Fecha"
        Me.Fecha1.Name = "Fecha1"
        Me.Fecha1.Width = 85
        Me.IdLibroCabeza1.DataPropertyName = "IdLibroCabeza"
        Me.IdLibroCabeza1.HeaderText = "IdLibroCabeza"
        Me.IdLibroCabeza1.Name = "IdLibroCabeza1"
        Me.IdLibroCabeza1.Visible = False
        Me.TipoDoc1.DataPropertyName = "TipoDoc"
        Me.TipoDoc1.HeaderText = "TipoDoc."
        Me.TipoDoc1.Name = "TipoDoc1"
        Me.NroDoc1.DataPropertyName = "NroDoc"
        Me.NroDoc1.HeaderText = "N°Doc."
        Me.NroDoc1.Name = "NroDoc1"
        Me.NroDoc1.Width = 75
        Me.FechaDoc1.DataPropertyName = "FechaDoc"
        Me.FechaDoc1.HeaderText = "FEmisión"
        Me.FechaDoc1.Name = "FechaDoc1"
        Me.FechaDoc1.Width = 85
        Me.FechaVence1.DataPropertyName = "FechaVence"
        Me.FechaVence1.HeaderText = "FVence"
        Me.FechaVence1.Name = "FechaVence1"
        Me.FechaVence1.Width = 85
        Me.Debe1.DataPropertyName = "Debe"
        Me.Debe1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Debe1.HeaderText = "Debe"
        Me.Debe1.Name = "Debe1"
        Me.Debe1.Width = 85
        Me.Haber1.DataPropertyName = "Haber"
        Me.Haber1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Haber1.HeaderText = "Haber"
        Me.Haber1.Name = "Haber1"
        Me.Haber1.Width = 85
        Me.Glosa1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Glosa1.DataPropertyName = "Glosa"
        Me.Glosa1.HeaderText = "Glosa"
        Me.Glosa1.MinimumWidth = 200
        Me.Glosa1.Name = "Glosa1"
        Me.CResultado1.DataPropertyName = "CResultado"
        Me.CResultado1.HeaderText = "CResultado"
        Me.CResultado1.MinimumWidth = 100
        Me.CResultado1.Name = "CResultado1"
        Me.Clasificador1.DataPropertyName = "Clasificador"
        Me.Clasificador1.HeaderText = "Clasificador"
        Me.Clasificador1.MinimumWidth = 100
        Me.Clasificador1.Name = "Clasificador1"
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonDuplicar)
        Me.Panel1.Controls.Add(Me.ButtonCalculadora)
        Me.Panel1.Controls.Add(Me.ButtonExportar)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.ButtonEliminar)
        Me.Panel1.Controls.Add(Me.ButtonGrabar)
        Me.Panel1.Controls.Add(Me.ButtonEditar)
        Me.Panel1.Controls.Add(Me.ButtonNuevo)
        Me.Panel1.Controls.Add(Me.ButtonAdjuntos)
        Me.Panel1.Controls.Add(Me.ButtonImprimir1)
        Me.Panel1.Controls.Add(Me.TxtIdMovto)
        Me.Panel1.Controls.Add(Me.ButtonNotas)
        Me.Panel1.Location = New System.Drawing.Point(6, 325)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1018, 41)
        Me.Panel1.TabIndex = 167
        Me.ButtonDuplicar.Location = New System.Drawing.Point(686, 9)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 616
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        Me.ButtonCalculadora.Location = New System.Drawing.Point(591, 9)
        Me.ButtonCalculadora.Name = "ButtonCalculadora"
        Me.ButtonCalculadora.Size = New System.Drawing.Size(84, 20)
        Me.ButtonCalculadora.TabIndex = 615
        Me.ButtonCalculadora.Text = "Calculadora"
        Me.ButtonCalculadora.UseVisualStyleBackColor = True
        Me.ButtonExportar.Location = New System.Drawing.Point(512, 10)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonExportar.TabIndex = 614
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        Me.Button2.Location = New System.Drawing.Point(219, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 20)
        Me.Button2.TabIndex = 452
        Me.Button2.Text = "Imprimir Cheque"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.LblAvisoTotal)
        Me.Panel2.Controls.Add(Me.TxtEstadoCont)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.ButtonEstado)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.TxtTipoDigitacion)
        Me.Panel2.Location = New System.Drawing.Point(5, 609)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(272, 38)
        Me.Panel2.TabIndex = 439
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        Me.Grilla.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grilla.DisplayLayout.Appearance = Appearance25
        Me.Grilla.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance26
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance27
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance28
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance29
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance30
        Me.Grilla.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance31
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance32
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance33
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance34
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance35
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance36
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla.Location = New System.Drawing.Point(474, 299)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(266, 54)
        Me.Grilla.TabIndex = 615
        Me.Grilla.Text = "Grilla1"
        Me.Grilla.Visible = False
        Me.PanelEditarNro.BackColor = System.Drawing.SystemColors.Control
        Me.PanelEditarNro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelEditarNro.Controls.Add(Me.chkCruzado)
        Me.PanelEditarNro.Controls.Add(Me.Cb_formacheque)
        Me.PanelEditarNro.Controls.Add(Me.Label12)
        Me.PanelEditarNro.Controls.Add(Me.txtpagador)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox5)
        Me.PanelEditarNro.Controls.Add(Me.ButtonSalirNro)
        Me.PanelEditarNro.Controls.Add(Me.ButtonGrabarNro)
        Me.PanelEditarNro.Controls.Add(Me.LblConvMoneda)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox6)
        Me.PanelEditarNro.Location = New System.Drawing.Point(399, 234)
        Me.PanelEditarNro.Name = "PanelEditarNro"
        Me.PanelEditarNro.Size = New System.Drawing.Size(416, 185)
        Me.PanelEditarNro.TabIndex = 616
        Me.PanelEditarNro.Visible = False
        Me.chkCruzado.AutoSize = True
        Me.chkCruzado.Location = New System.Drawing.Point(18, 116)
        Me.chkCruzado.Name = "chkCruzado"
        Me.chkCruzado.Size = New System.Drawing.Size(105, 17)
        Me.chkCruzado.TabIndex = 186
        Me.chkCruzado.Text = "Cheque Cruzado"
        Me.chkCruzado.UseVisualStyleBackColor = True
        Me.Cb_formacheque.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb_formacheque.FormattingEnabled = True
        Me.Cb_formacheque.Location = New System.Drawing.Point(18, 88)
        Me.Cb_formacheque.Name = "Cb_formacheque"
        Me.Cb_formacheque.Size = New System.Drawing.Size(174, 21)
        Me.Cb_formacheque.TabIndex = 185
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 184
        Me.Label12.Text = "Cheque"
        Me.txtpagador.Location = New System.Drawing.Point(18, 49)
        Me.txtpagador.MaxLength = 100
        Me.txtpagador.Name = "txtpagador"
        Me.txtpagador.Size = New System.Drawing.Size(382, 20)
        Me.txtpagador.TabIndex = 183
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-1, 154)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox5.TabIndex = 182
        Me.PictureBox5.TabStop = False
        Me.ButtonSalirNro.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirNro.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonSalirNro.FlatAppearance.BorderSize = 0
        Me.ButtonSalirNro.Location = New System.Drawing.Point(373, 3)
        Me.ButtonSalirNro.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonSalirNro.Name = "ButtonSalirNro"
        Me.ButtonSalirNro.Size = New System.Drawing.Size(33, 20)
        Me.ButtonSalirNro.TabIndex = 180
        Me.ButtonSalirNro.Text = "X"
        Me.ButtonSalirNro.UseVisualStyleBackColor = False
        Me.ButtonGrabarNro.Location = New System.Drawing.Point(251, 102)
        Me.ButtonGrabarNro.Name = "ButtonGrabarNro"
        Me.ButtonGrabarNro.Size = New System.Drawing.Size(129, 29)
        Me.ButtonGrabarNro.TabIndex = 179
        Me.ButtonGrabarNro.Text = "Aceptar"
        Me.ButtonGrabarNro.UseVisualStyleBackColor = True
        Me.LblConvMoneda.AutoSize = True
        Me.LblConvMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConvMoneda.Location = New System.Drawing.Point(15, 33)
        Me.LblConvMoneda.Name = "LblConvMoneda"
        Me.LblConvMoneda.Size = New System.Drawing.Size(101, 13)
        Me.LblConvMoneda.TabIndex = 174
        Me.LblConvMoneda.Text = "Nombre Pagador"
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox6.TabIndex = 181
        Me.PictureBox6.TabStop = False
        Me.Controls.Add(Me.PanelEditarNro)
        Me.Controls.Add(Me.Grilla)
        Me.Controls.Add(Me.PanelCabeza1)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.PanelCuentas)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.DGVCuentas)
        Me.Controls.Add(Me.PictureBox2)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCuentas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageVocuher.Name = "TabPageVocuher"
        Me.TabPageVocuher.Text = "Vocuher"
        Me.TabPageVocuher.AutoScroll = True
        Me.TabPageAcuenta.Name = "TabPageAcuenta"
        Me.TabPageAcuenta.Text = "Acuenta"
        Me.TabPageAcuenta.AutoScroll = True
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Label9"
        Me.Label9.Location = New System.Drawing.Point(8, 129)
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        Me.ComboOperador.Name = "ComboOperador"
        Me.ComboOperador.Location = New System.Drawing.Point(146, 129)
        Me.ComboOperador.Size = New System.Drawing.Size(130, 21)
        Me.ButtonDSel.Name = "ButtonDSel"
        Me.ButtonDSel.Text = "ButtonDSel"
        Me.ButtonDSel.Location = New System.Drawing.Point(284, 129)
        Me.ButtonDSel.Size = New System.Drawing.Size(100, 23)
        Me.ButtonSel.Name = "ButtonSel"
        Me.ButtonSel.Text = "ButtonSel"
        Me.ButtonSel.Location = New System.Drawing.Point(392, 129)
        Me.ButtonSel.Size = New System.Drawing.Size(100, 23)
        Me.lblRutAnalisis.Name = "lblRutAnalisis"
        Me.lblRutAnalisis.Text = "lblRutAnalisis"
        Me.lblRutAnalisis.Location = New System.Drawing.Point(500, 129)
        Me.lblRutAnalisis.Size = New System.Drawing.Size(130, 20)
        Me.Tab.Name = "Tab"
        Me.Tab.Location = New System.Drawing.Point(8, 660)
        Me.Tab.Size = New System.Drawing.Size(992, 486)
        Me.ButtonVerMovimiento.Name = "ButtonVerMovimiento"
        Me.ButtonVerMovimiento.Text = "ButtonVerMovimiento"
        Me.ButtonVerMovimiento.Location = New System.Drawing.Point(638, 129)
        Me.ButtonVerMovimiento.Size = New System.Drawing.Size(100, 23)
        Me.ButtonAlinea.Name = "ButtonAlinea"
        Me.ButtonAlinea.Text = "ButtonAlinea"
        Me.ButtonAlinea.Location = New System.Drawing.Point(746, 129)
        Me.ButtonAlinea.Size = New System.Drawing.Size(100, 23)
        Me.ButtonVoucher.Name = "ButtonVoucher"
        Me.ButtonVoucher.Text = "ButtonVoucher"
        Me.ButtonVoucher.Location = New System.Drawing.Point(854, 129)
        Me.ButtonVoucher.Size = New System.Drawing.Size(100, 23)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Button3"
        Me.Button3.Location = New System.Drawing.Point(962, 129)
        Me.Button3.Size = New System.Drawing.Size(100, 23)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Location = New System.Drawing.Point(8, 8)
        Me.Panel3.Size = New System.Drawing.Size(500, 40)
        Me.Panel3.AutoScroll = True
        Me.DTPFechaFinVou.Name = "DTPFechaFinVou"
        Me.DTPFechaFinVou.Location = New System.Drawing.Point(8, 8)
        Me.DTPFechaFinVou.Size = New System.Drawing.Size(130, 20)
        Me.DTPFechaInicioVou.Name = "DTPFechaInicioVou"
        Me.DTPFechaInicioVou.Location = New System.Drawing.Point(146, 8)
        Me.DTPFechaInicioVou.Size = New System.Drawing.Size(130, 20)
        Me.ButtonRecDuplicar.Name = "ButtonRecDuplicar"
        Me.ButtonRecDuplicar.Text = "ButtonRecDuplicar"
        Me.ButtonRecDuplicar.Location = New System.Drawing.Point(284, 8)
        Me.ButtonRecDuplicar.Size = New System.Drawing.Size(100, 23)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Button4"
        Me.Button4.Location = New System.Drawing.Point(392, 8)
        Me.Button4.Size = New System.Drawing.Size(100, 23)
        Me.TabPageVI.Name = "TabPageVI"
        Me.TabPageVI.Text = "VI"
        Me.TabPageVI.AutoScroll = True
        Me.DGVTesoVI.Name = "DGVTesoVI"
        Me.DGVTesoVI.Location = New System.Drawing.Point(8, 8)
        Me.DGVTesoVI.Size = New System.Drawing.Size(640, 180)
        Me.ButtonSelTodoTeso.Name = "ButtonSelTodoTeso"
        Me.ButtonSelTodoTeso.Text = "ButtonSelTodoTeso"
        Me.ButtonSelTodoTeso.Location = New System.Drawing.Point(656, 8)
        Me.ButtonSelTodoTeso.Size = New System.Drawing.Size(100, 23)
        Me.ButtomInsertarSelVI.Name = "ButtomInsertarSelVI"
        Me.ButtomInsertarSelVI.Text = "ButtomInsertarSelVI"
        Me.ButtomInsertarSelVI.Location = New System.Drawing.Point(764, 8)
        Me.ButtomInsertarSelVI.Size = New System.Drawing.Size(100, 23)
        Me.BorrarSeleTesorVI.Name = "BorrarSeleTesorVI"
        Me.BorrarSeleTesorVI.Text = "BorrarSeleTesorVI"
        Me.BorrarSeleTesorVI.Location = New System.Drawing.Point(872, 8)
        Me.BorrarSeleTesorVI.Size = New System.Drawing.Size(100, 23)
        Me.BuscartesoreriaB.Name = "BuscartesoreriaB"
        Me.BuscartesoreriaB.Text = "BuscartesoreriaB"
        Me.BuscartesoreriaB.Location = New System.Drawing.Point(8, 194)
        Me.BuscartesoreriaB.Size = New System.Drawing.Size(100, 23)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Label23"
        Me.Label23.Location = New System.Drawing.Point(116, 194)
        Me.Label23.Size = New System.Drawing.Size(130, 20)
        Me.CbCuentaDebeVI.Name = "CbCuentaDebeVI"
        Me.CbCuentaDebeVI.Location = New System.Drawing.Point(254, 194)
        Me.CbCuentaDebeVI.Size = New System.Drawing.Size(130, 21)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Location = New System.Drawing.Point(8, 8)
        Me.Panel4.Size = New System.Drawing.Size(914, 94)
        Me.Panel4.AutoScroll = True
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Label34"
        Me.Label34.Location = New System.Drawing.Point(8, 8)
        Me.Label34.Size = New System.Drawing.Size(130, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Label33"
        Me.Label33.Location = New System.Drawing.Point(146, 8)
        Me.Label33.Size = New System.Drawing.Size(130, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Label29"
        Me.Label29.Location = New System.Drawing.Point(284, 8)
        Me.Label29.Size = New System.Drawing.Size(130, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Label30"
        Me.Label30.Location = New System.Drawing.Point(422, 8)
        Me.Label30.Size = New System.Drawing.Size(130, 20)
        Me.TxtNombreCtaHaberVI.Name = "TxtNombreCtaHaberVI"
        Me.TxtNombreCtaHaberVI.Location = New System.Drawing.Point(560, 8)
        Me.TxtNombreCtaHaberVI.Size = New System.Drawing.Size(130, 20)
        Me.ButtonAyudaCuentaAHaberVI.Name = "ButtonAyudaCuentaAHaberVI"
        Me.ButtonAyudaCuentaAHaberVI.Text = "ButtonAyudaCuentaAHaberVI"
        Me.ButtonAyudaCuentaAHaberVI.Location = New System.Drawing.Point(698, 8)
        Me.ButtonAyudaCuentaAHaberVI.Size = New System.Drawing.Size(100, 23)
        Me.ButtonAyudaCuentaHaberVI.Name = "ButtonAyudaCuentaHaberVI"
        Me.ButtonAyudaCuentaHaberVI.Text = "ButtonAyudaCuentaHaberVI"
        Me.ButtonAyudaCuentaHaberVI.Location = New System.Drawing.Point(806, 8)
        Me.ButtonAyudaCuentaHaberVI.Size = New System.Drawing.Size(100, 23)
        Me.TxtCtaHaberVI.Name = "TxtCtaHaberVI"
        Me.TxtCtaHaberVI.Location = New System.Drawing.Point(8, 37)
        Me.TxtCtaHaberVI.Size = New System.Drawing.Size(130, 20)
        Me.txtCorrHaberVI.Name = "txtCorrHaberVI"
        Me.txtCorrHaberVI.Location = New System.Drawing.Point(146, 37)
        Me.txtCorrHaberVI.Size = New System.Drawing.Size(130, 20)
        Me.ButtonAyudaCuentaADebeVI.Name = "ButtonAyudaCuentaADebeVI"
        Me.ButtonAyudaCuentaADebeVI.Text = "ButtonAyudaCuentaADebeVI"
        Me.ButtonAyudaCuentaADebeVI.Location = New System.Drawing.Point(284, 37)
        Me.ButtonAyudaCuentaADebeVI.Size = New System.Drawing.Size(100, 23)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Label31"
        Me.Label31.Location = New System.Drawing.Point(392, 37)
        Me.Label31.Size = New System.Drawing.Size(130, 20)
        Me.txtCorrDebeVI.Name = "txtCorrDebeVI"
        Me.txtCorrDebeVI.Location = New System.Drawing.Point(530, 37)
        Me.txtCorrDebeVI.Size = New System.Drawing.Size(130, 20)
        Me.ButtonAyudaCuentaDebeVI.Name = "ButtonAyudaCuentaDebeVI"
        Me.ButtonAyudaCuentaDebeVI.Text = "ButtonAyudaCuentaDebeVI"
        Me.ButtonAyudaCuentaDebeVI.Location = New System.Drawing.Point(668, 37)
        Me.ButtonAyudaCuentaDebeVI.Size = New System.Drawing.Size(100, 23)
        Me.TxtNombreCtaBebeVI.Name = "TxtNombreCtaBebeVI"
        Me.TxtNombreCtaBebeVI.Location = New System.Drawing.Point(776, 37)
        Me.TxtNombreCtaBebeVI.Size = New System.Drawing.Size(130, 20)
        Me.TxtCtaDeBeVI.Name = "TxtCtaDeBeVI"
        Me.TxtCtaDeBeVI.Location = New System.Drawing.Point(8, 66)
        Me.TxtCtaDeBeVI.Size = New System.Drawing.Size(130, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Label32"
        Me.Label32.Location = New System.Drawing.Point(146, 66)
        Me.Label32.Size = New System.Drawing.Size(130, 20)
        Me.TabPageDTE.Name = "TabPageDTE"
        Me.TabPageDTE.Text = "DTE"
        Me.TabPageDTE.AutoScroll = True
        Me.ButonBuscarDTE.Name = "ButonBuscarDTE"
        Me.ButonBuscarDTE.Text = "ButonBuscarDTE"
        Me.ButonBuscarDTE.Location = New System.Drawing.Point(8, 8)
        Me.ButonBuscarDTE.Size = New System.Drawing.Size(100, 23)
        Me.BtnInsertaSelcDTE.Name = "BtnInsertaSelcDTE"
        Me.BtnInsertaSelcDTE.Text = "BtnInsertaSelcDTE"
        Me.BtnInsertaSelcDTE.Location = New System.Drawing.Point(116, 8)
        Me.BtnInsertaSelcDTE.Size = New System.Drawing.Size(100, 23)
        Me.ButonBorrarSelDet.Name = "ButonBorrarSelDet"
        Me.ButonBorrarSelDet.Text = "ButonBorrarSelDet"
        Me.ButonBorrarSelDet.Location = New System.Drawing.Point(224, 8)
        Me.ButonBorrarSelDet.Size = New System.Drawing.Size(100, 23)
        Me.ButtonSelTodDte.Name = "ButtonSelTodDte"
        Me.ButtonSelTodDte.Text = "ButtonSelTodDte"
        Me.ButtonSelTodDte.Location = New System.Drawing.Point(332, 8)
        Me.ButtonSelTodDte.Size = New System.Drawing.Size(100, 23)
        Me.DGVDTE.Name = "DGVDTE"
        Me.DGVDTE.Location = New System.Drawing.Point(8, 37)
        Me.DGVDTE.Size = New System.Drawing.Size(640, 180)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Label35"
        Me.Label35.Location = New System.Drawing.Point(656, 37)
        Me.Label35.Size = New System.Drawing.Size(130, 20)
        Me.CbCuentahABERVI.Name = "CbCuentahABERVI"
        Me.CbCuentahABERVI.Location = New System.Drawing.Point(794, 37)
        Me.CbCuentahABERVI.Size = New System.Drawing.Size(130, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Label36"
        Me.Label36.Location = New System.Drawing.Point(8, 223)
        Me.Label36.Size = New System.Drawing.Size(130, 20)
        Me.CbCuentaheberDTE.Name = "CbCuentaheberDTE"
        Me.CbCuentaheberDTE.Location = New System.Drawing.Point(146, 223)
        Me.CbCuentaheberDTE.Size = New System.Drawing.Size(130, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Label37"
        Me.Label37.Location = New System.Drawing.Point(284, 223)
        Me.Label37.Size = New System.Drawing.Size(130, 20)
        Me.CbCuentaDebeDTE.Name = "CbCuentaDebeDTE"
        Me.CbCuentaDebeDTE.Location = New System.Drawing.Point(422, 223)
        Me.CbCuentaDebeDTE.Size = New System.Drawing.Size(130, 21)
        Me.SelDTE.Name = "SelDTE"
        Me.SelDTE.HeaderText = "SelDTE"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.DataPropertyName = "Empresa"
        Me.IdPerDTE.Name = "IdPerDTE"
        Me.IdPerDTE.HeaderText = "IdPerDTE"
        Me.IdPerDTE.DataPropertyName = "IdPerDTE"
        Me.IdDetalle.Name = "IdDetalle"
        Me.IdDetalle.HeaderText = "IdDetalle"
        Me.IdDetalle.DataPropertyName = "IdDetalle"
        Me.MontoCredito.Name = "MontoCredito"
        Me.MontoCredito.HeaderText = "MontoCredito"
        Me.MontoCredito.DataPropertyName = "MontoCredito"
        Me.FActualiza.Name = "FActualiza"
        Me.FActualiza.HeaderText = "FActualiza"
        Me.FActualiza.DataPropertyName = "FActualiza"
        Me.TipoPago.Name = "TipoPago"
        Me.TipoPago.HeaderText = "TipoPago"
        Me.TipoPago.DataPropertyName = "TipoPago"
        Me.Numero.Name = "Numero"
        Me.Numero.HeaderText = "Numero"
        Me.Numero.DataPropertyName = "Numero"
        Me.Banco.Name = "Banco"
        Me.Banco.HeaderText = "Banco"
        Me.Banco.DataPropertyName = "Banco"
        Me.IdDteCabeza.Name = "IdDteCabeza"
        Me.IdDteCabeza.HeaderText = "IdDteCabeza"
        Me.IdDteCabeza.DataPropertyName = "IdDteCabeza"
        Me.tipoDte.Name = "tipoDte"
        Me.tipoDte.HeaderText = "tipoDte"
        Me.tipoDte.DataPropertyName = "tipoDte"
        Me.TipoDocDTE.Name = "TipoDocDTE"
        Me.TipoDocDTE.HeaderText = "TipoDocDTE"
        Me.TipoDocDTE.DataPropertyName = "TipoDocDTE"
        Me.CodigoDoc.Name = "CodigoDoc"
        Me.CodigoDoc.HeaderText = "CodigoDoc"
        Me.CodigoDoc.DataPropertyName = "CodigoDoc"
        Me.Folio.Name = "Folio"
        Me.Folio.HeaderText = "Folio"
        Me.Folio.DataPropertyName = "Folio"
        Me.FchEmis.Name = "FchEmis"
        Me.FchEmis.HeaderText = "FchEmis"
        Me.FchEmis.DataPropertyName = "FchEmis"
        Me.FchVenc.Name = "FchVenc"
        Me.FchVenc.HeaderText = "FchVenc"
        Me.FchVenc.DataPropertyName = "FchVenc"
        Me.RUTRecep.Name = "RUTRecep"
        Me.RUTRecep.HeaderText = "RUTRecep"
        Me.RUTRecep.DataPropertyName = "RUTRecep"
        Me.RznSocRecep.Name = "RznSocRecep"
        Me.RznSocRecep.HeaderText = "RznSocRecep"
        Me.RznSocRecep.DataPropertyName = "RznSocRecep"
        Me.MntTotal.Name = "MntTotal"
        Me.MntTotal.HeaderText = "MntTotal"
        Me.MntTotal.DataPropertyName = "MntTotal"
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "Button5"
        Me.Button5.Location = New System.Drawing.Point(560, 223)
        Me.Button5.Size = New System.Drawing.Size(100, 23)
        Me.Button6.Name = "Button6"
        Me.Button6.Text = "Button6"
        Me.Button6.Location = New System.Drawing.Point(668, 223)
        Me.Button6.Size = New System.Drawing.Size(100, 23)
        Me.SelT.Name = "SelT"
        Me.SelT.HeaderText = "SelT"
        Me.IdDetPago.Name = "IdDetPago"
        Me.IdDetPago.HeaderText = "IdDetPago"
        Me.IdDetPago.DataPropertyName = "IdDetPago"
        Me.IdTesoreria.Name = "IdTesoreria"
        Me.IdTesoreria.HeaderText = "IdTesoreria"
        Me.IdTesoreria.DataPropertyName = "IdTesoreria"
        Me.IdperT.Name = "IdperT"
        Me.IdperT.HeaderText = "IdperT"
        Me.IdperT.DataPropertyName = "IdPer"
        Me.Idadmin.Name = "Idadmin"
        Me.Idadmin.HeaderText = "Idadmin"
        Me.Idadmin.DataPropertyName = "Idadmin"
        Me.CodProy.Name = "CodProy"
        Me.CodProy.HeaderText = "CodProy"
        Me.CodProy.DataPropertyName = "CodProy"
        Me.NroAdmin.Name = "NroAdmin"
        Me.NroAdmin.HeaderText = "NroAdmin"
        Me.NroAdmin.DataPropertyName = "NroAdmin"
        Me.CresultadoT.Name = "CresultadoT"
        Me.CresultadoT.HeaderText = "CresultadoT"
        Me.CresultadoT.DataPropertyName = "Cresultado"
        Me.TipoMovT.Name = "TipoMovT"
        Me.TipoMovT.HeaderText = "TipoMovT"
        Me.TipoMovT.DataPropertyName = "TipoMov"
        Me.NroMovtoT.Name = "NroMovtoT"
        Me.NroMovtoT.HeaderText = "NroMovtoT"
        Me.NroMovtoT.DataPropertyName = "NroMovto"
        Me.TipoDocT.Name = "TipoDocT"
        Me.TipoDocT.HeaderText = "TipoDocT"
        Me.TipoDocT.DataPropertyName = "TipoDoc"
        Me.NumDoc.Name = "NumDoc"
        Me.NumDoc.HeaderText = "NumDoc"
        Me.NumDoc.DataPropertyName = "NumDoc"
        Me.Monto.Name = "Monto"
        Me.Monto.HeaderText = "Monto"
        Me.Monto.DataPropertyName = "Monto"
        Me.FechaT.Name = "FechaT"
        Me.FechaT.HeaderText = "FechaT"
        Me.FechaT.DataPropertyName = "Fecha"
        Me.FVcto.Name = "FVcto"
        Me.FVcto.HeaderText = "FVcto"
        Me.FVcto.DataPropertyName = "FVcto"
        Me.BancoDoc.Name = "BancoDoc"
        Me.BancoDoc.HeaderText = "BancoDoc"
        Me.BancoDoc.DataPropertyName = "BancoDoc"
        Me.RutT.Name = "rutT"
        Me.RutT.HeaderText = "rutT"
        Me.RutT.DataPropertyName = "Rut"
        Me.RazonSocial.Name = "RazonSocial"
        Me.RazonSocial.HeaderText = "RazonSocial"
        Me.RazonSocial.DataPropertyName = "RazonSocial"
        Me.GlosaT.Name = "GlosaT"
        Me.GlosaT.HeaderText = "GlosaT"
        Me.GlosaT.DataPropertyName = "Glosa"
        Me.Notas.Name = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.DataPropertyName = "Notas"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.MontoUF.Name = "MontoUF"
        Me.MontoUF.HeaderText = "MontoUF"
        Me.MontoUF.DataPropertyName = "MontoUF"
        Me.btnPagoDetracciones.Name = "btnPagoDetracciones"
        Me.btnPagoDetracciones.Text = "btnPagoDetracciones"
        Me.btnPagoDetracciones.Location = New System.Drawing.Point(776, 223)
        Me.btnPagoDetracciones.Size = New System.Drawing.Size(100, 23)
        Me.ButtonVerCC.Name = "ButtonVerCC"
        Me.ButtonVerCC.Text = "ButtonVerCC"
        Me.ButtonVerCC.Location = New System.Drawing.Point(8, 252)
        Me.ButtonVerCC.Size = New System.Drawing.Size(100, 23)
        Me.PanelCuentaAnalisis.Name = "PanelCuentaAnalisis"
        Me.PanelCuentaAnalisis.Location = New System.Drawing.Point(8, 223)
        Me.PanelCuentaAnalisis.Size = New System.Drawing.Size(936, 225)
        Me.PanelCuentaAnalisis.AutoScroll = True
        Me.uttonExportarCtasDeuda.Name = "uttonExportarCtasDeuda"
        Me.uttonExportarCtasDeuda.Text = "uttonExportarCtasDeuda"
        Me.uttonExportarCtasDeuda.Location = New System.Drawing.Point(8, 8)
        Me.uttonExportarCtasDeuda.Size = New System.Drawing.Size(100, 23)
        Me.DGVCuentasC.Name = "DGVCuentasC"
        Me.DGVCuentasC.Location = New System.Drawing.Point(116, 8)
        Me.DGVCuentasC.Size = New System.Drawing.Size(640, 180)
        Me.CuentaC.Name = "CuentaC"
        Me.CuentaC.HeaderText = "CuentaC"
        Me.CuentaC.DataPropertyName = "CuentaC"
        Me.NombreCta.Name = "NombreCta"
        Me.NombreCta.HeaderText = "NombreCta"
        Me.NombreCta.DataPropertyName = "NombreCta"
        Me.DebeC.Name = "DebeC"
        Me.DebeC.HeaderText = "DebeC"
        Me.DebeC.DataPropertyName = "DebeC"
        Me.HaberC.Name = "HaberC"
        Me.HaberC.HeaderText = "HaberC"
        Me.HaberC.DataPropertyName = "HaberC"
        Me.DiferenciaC.Name = "DiferenciaC"
        Me.DiferenciaC.HeaderText = "DiferenciaC"
        Me.DiferenciaC.DataPropertyName = "DiferenciaC"
        Me.Button7.Name = "Button7"
        Me.Button7.Text = "Button7"
        Me.Button7.Location = New System.Drawing.Point(764, 8)
        Me.Button7.Size = New System.Drawing.Size(100, 23)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Location = New System.Drawing.Point(872, 8)
        Me.PictureBox9.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Location = New System.Drawing.Point(904, 8)
        Me.PictureBox10.Size = New System.Drawing.Size(24, 24)
        Me.TxtCodProy.Name = "TxtCodProy"
        Me.TxtCodProy.Location = New System.Drawing.Point(8, 194)
        Me.TxtCodProy.Size = New System.Drawing.Size(130, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Label38"
        Me.Label38.Location = New System.Drawing.Point(146, 194)
        Me.Label38.Size = New System.Drawing.Size(130, 20)
        Me.btnExportarNomina.Name = "btnExportarNomina"
        Me.btnExportarNomina.Text = "btnExportarNomina"
        Me.btnExportarNomina.Location = New System.Drawing.Point(284, 194)
        Me.btnExportarNomina.Size = New System.Drawing.Size(100, 23)
        Me.btnNotificarProveedor.Name = "btnNotificarProveedor"
        Me.btnNotificarProveedor.Text = "btnNotificarProveedor"
        Me.btnNotificarProveedor.Location = New System.Drawing.Point(392, 194)
        Me.btnNotificarProveedor.Size = New System.Drawing.Size(100, 23)
        Me.Tab.Controls.Add(Me.TabPageVocuher)
        Me.Tab.Controls.Add(Me.TabPageAcuenta)
        Me.PanelCabeza1.Controls.Add(Me.Label9)
        Me.PanelCabeza1.Controls.Add(Me.ComboOperador)
        Me.PanelCabeza1.Controls.Add(Me.ButtonDSel)
        Me.PanelCabeza1.Controls.Add(Me.ButtonSel)
        Me.PanelCabeza1.Controls.Add(Me.lblRutAnalisis)
        Me.Controls.Add(Me.Tab)
        Me.PanelCabeza1.Controls.Add(Me.ButtonVerMovimiento)
        Me.PanelCabeza1.Controls.Add(Me.ButtonAlinea)
        Me.PanelCabeza1.Controls.Add(Me.ButtonVoucher)
        Me.PanelCabeza1.Controls.Add(Me.Button3)
        Me.TabPageVocuher.Controls.Add(Me.Panel3)
        Me.Panel3.Controls.Add(Me.DTPFechaFinVou)
        Me.Panel3.Controls.Add(Me.DTPFechaInicioVou)
        Me.Panel3.Controls.Add(Me.ButtonRecDuplicar)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Tab.Controls.Add(Me.TabPageVI)
        Me.TabPageVI.Controls.Add(Me.DGVTesoVI)
        Me.TabPageVI.Controls.Add(Me.ButtonSelTodoTeso)
        Me.TabPageVI.Controls.Add(Me.ButtomInsertarSelVI)
        Me.TabPageVI.Controls.Add(Me.BorrarSeleTesorVI)
        Me.TabPageVI.Controls.Add(Me.BuscartesoreriaB)
        Me.TabPageVI.Controls.Add(Me.Label23)
        Me.TabPageVI.Controls.Add(Me.CbCuentaDebeVI)
        Me.TabPageAcuenta.Controls.Add(Me.Panel4)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.TxtNombreCtaHaberVI)
        Me.Panel4.Controls.Add(Me.ButtonAyudaCuentaAHaberVI)
        Me.Panel4.Controls.Add(Me.ButtonAyudaCuentaHaberVI)
        Me.Panel4.Controls.Add(Me.TxtCtaHaberVI)
        Me.Panel4.Controls.Add(Me.txtCorrHaberVI)
        Me.Panel4.Controls.Add(Me.ButtonAyudaCuentaADebeVI)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.txtCorrDebeVI)
        Me.Panel4.Controls.Add(Me.ButtonAyudaCuentaDebeVI)
        Me.Panel4.Controls.Add(Me.TxtNombreCtaBebeVI)
        Me.Panel4.Controls.Add(Me.TxtCtaDeBeVI)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Tab.Controls.Add(Me.TabPageDTE)
        Me.TabPageDTE.Controls.Add(Me.ButonBuscarDTE)
        Me.TabPageDTE.Controls.Add(Me.BtnInsertaSelcDTE)
        Me.TabPageDTE.Controls.Add(Me.ButonBorrarSelDet)
        Me.TabPageDTE.Controls.Add(Me.ButtonSelTodDte)
        Me.TabPageDTE.Controls.Add(Me.DGVDTE)
        Me.TabPageDTE.Controls.Add(Me.Label35)
        Me.TabPageDTE.Controls.Add(Me.CbCuentahABERVI)
        Me.TabPageDTE.Controls.Add(Me.Label36)
        Me.TabPageDTE.Controls.Add(Me.CbCuentaheberDTE)
        Me.TabPageDTE.Controls.Add(Me.Label37)
        Me.TabPageDTE.Controls.Add(Me.CbCuentaDebeDTE)
        Me.TabPageDTE.Controls.Add(Me.Button5)
        Me.TabPageDTE.Controls.Add(Me.Button6)
        Me.TabPageDTE.Controls.Add(Me.btnPagoDetracciones)
        Me.TabPageDTE.Controls.Add(Me.ButtonVerCC)
        Me.TabPageVI.Controls.Add(Me.PanelCuentaAnalisis)
        Me.PanelCuentaAnalisis.Controls.Add(Me.uttonExportarCtasDeuda)
        Me.PanelCuentaAnalisis.Controls.Add(Me.DGVCuentasC)
        Me.PanelCuentaAnalisis.Controls.Add(Me.Button7)
        Me.PanelCuentaAnalisis.Controls.Add(Me.PictureBox9)
        Me.PanelCuentaAnalisis.Controls.Add(Me.PictureBox10)
        Me.PanelCuentaAnalisis.Controls.Add(Me.TxtCodProy)
        Me.PanelCuentaAnalisis.Controls.Add(Me.Label38)
        Me.PanelCuentaAnalisis.Controls.Add(Me.btnExportarNomina)
        Me.PanelCuentaAnalisis.Controls.Add(Me.btnNotificarProveedor)
        Me.DGVTesoVI.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SelT, Me.IdDetPago, Me.IdTesoreria, Me.IdperT, Me.Idadmin, Me.CodProy, Me.NroAdmin, Me.CresultadoT, Me.TipoMovT, Me.NroMovtoT, Me.TipoDocT, Me.NumDoc, Me.Monto, Me.FechaT, Me.FVcto, Me.BancoDoc, Me.RutT, Me.RazonSocial, Me.GlosaT, Me.Notas, Me.Ubicacion, Me.MontoUF})
        Me.DGVDTE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SelDTE, Me.Cliente, Me.Empresa, Me.IdPerDTE, Me.IdDetalle, Me.MontoCredito, Me.FActualiza, Me.TipoPago, Me.Numero, Me.Banco, Me.IdDteCabeza, Me.tipoDte, Me.TipoDocDTE, Me.CodigoDoc, Me.Folio, Me.FchEmis, Me.FchVenc, Me.RUTRecep, Me.RznSocRecep, Me.MntTotal})
        Me.DGVCuentasC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CuentaC, Me.NombreCta, Me.DebeC, Me.HaberC, Me.DiferenciaC})
        Me.PanelCabeza1.AutoScroll = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1214, 720)
        Me.Name = "FormEContPagoM4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pagos Masivos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.AutoScroll = True
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
