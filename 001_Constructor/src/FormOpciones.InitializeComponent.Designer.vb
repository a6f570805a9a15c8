Partial Class FormOpciones
    Inherits System.Windows.Forms.Form

    'Creates the controls the other parts declare and lays them out.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TabControlOpc = New System.Windows.Forms.TabControl
        Me.TPGeneral = New System.Windows.Forms.TabPage
        Me.TPRecursos = New System.Windows.Forms.TabPage
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TPPartidas = New System.Windows.Forms.TabPage
        Me.TPContabilidad = New System.Windows.Forms.TabPage
        Me.TPCompras = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TxtGralContacto = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboGralAprob = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TxtRecNiv5 = New System.Windows.Forms.TextBox
        Me.TxtRecNiv4 = New System.Windows.Forms.TextBox
        Me.TxtRecNiv3 = New System.Windows.Forms.TextBox
        Me.TxtRecNiv2 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboRecNiv = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtRecNiv1 = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TxtParNiv5 = New System.Windows.Forms.TextBox
        Me.TxtParNiv4 = New System.Windows.Forms.TextBox
        Me.TxtParNiv3 = New System.Windows.Forms.TextBox
        Me.TxtParNiv2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboParNiv = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtParNiv1 = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TxtConNiv5 = New System.Windows.Forms.TextBox
        Me.TxtConNiv4 = New System.Windows.Forms.TextBox
        Me.TxtConNiv3 = New System.Windows.Forms.TextBox
        Me.TxtConNiv2 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.ComboConNiv = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtConNiv1 = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ComboValidaOCVT = New System.Windows.Forms.ComboBox
        Me.ComboValidaOCVV = New System.Windows.Forms.ComboBox
        Me.ComboValidaOCVC = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboRecCta = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComboConNiv8 = New System.Windows.Forms.ComboBox
        Me.ComboConNiv7 = New System.Windows.Forms.ComboBox
        Me.ComboConNiv6 = New System.Windows.Forms.ComboBox
        Me.ComboConNiv5 = New System.Windows.Forms.ComboBox
        Me.ComboConNiv4 = New System.Windows.Forms.ComboBox
        Me.ComboConNiv3 = New System.Windows.Forms.ComboBox
        Me.ComboConNiv2 = New System.Windows.Forms.ComboBox
        Me.ComboConNiv1 = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtRetConstructora = New System.Windows.Forms.TextBox
        Me.TxtRetencion = New System.Windows.Forms.TextBox
        Me.TxtIVA = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.TxtNotasOC = New System.Windows.Forms.RichTextBox
        Me.TxtSMTPSaliente = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.TxtCorreoSaliente = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.TxtClaveSaliente = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.ComboConValidaV = New System.Windows.Forms.ComboBox
        Me.TPCostos = New System.Windows.Forms.TabPage
        Me.PanelClasificador = New System.Windows.Forms.Panel
        Me.TxtNombreCuentaCostos = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuentaCostosA = New System.Windows.Forms.Button
        Me.TxtCuentaCostos = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuentaCostos = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.ComboTratamientoCosto = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.ComboValidaGDVT = New System.Windows.Forms.ComboBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.ComboTipoPrecioBodega = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TPImpresiones = New System.Windows.Forms.TabPage
        Me.Panel7 = New Panel
        Me.Label50 = New Label
        Me.Label49 = New Label
        Me.TxtImpFacIvaRet = New TextBox
        Me.TxtNombreCuentaFacAdelantoEP = New TextBox
        Me.ButtonAyudaCuentaFacAdelantoEPA = New Button
        Me.TxtCuentaFacAdelantoEP = New TextBox
        Me.ButtonAyudaCuentaFacAdelantoEP = New Button
        Me.Label51 = New Label
        Me.ButtonAyudaClasificadorCuentaFacAdelantoEP = New Button
        Me.Label52 = New Label
        Me.TxtClasificadorCuentaAdelantoEP = New TextBox
        Me.ComboRepetirNroDoc = New ComboBox
        Me.Label54 = New Label
        Me.ButtonAyuda = New Button
        Me.Label53 = New Label
        Me.TxtImpOCompra = New TextBox
        Me.ComboStockNegativo = New ComboBox
        Me.Label56 = New Label
        Me.TPPredefinidos = New TabPage
        Me.Panel8 = New Panel
        Me.Label59 = New Label
        Me.Label60 = New Label
        Me.TxtDefNombreClase = New TextBox
        Me.ComboExigeObraInfBodega = New ComboBox
        Me.LabelExigeObra = New Label
        Me.TxtBodCentral = New TextBox
        Me.Label57 = New Label
        Me.ComboTipoCalculoPU = New ComboBox
        Me.Label58 = New Label
        Me.Label61 = New Label
        Me.TxtImpCuadroComparativo = New TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.TxtDefNombrePartida = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.TxtDefNombreGrupo = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.ButtonConeccion = New System.Windows.Forms.Button
        Me.ComboCAdicionalesOC = New System.Windows.Forms.ComboBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.TxtPorcDesviacionOC = New System.Windows.Forms.TextBox
        Me.TxtCantUbic1Part = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.ComboModificaVouchersAut = New System.Windows.Forms.ComboBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.ComboModificaCRObra = New System.Windows.Forms.ComboBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.TxtUbicDoctoPredet = New System.Windows.Forms.TextBox
        Me.ButtonAyudaUbic = New System.Windows.Forms.Button
        Me.ComboTrataAnticipo = New System.Windows.Forms.ComboBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.ComboComprasFP = New System.Windows.Forms.ComboBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.ButtonAyudaClasificadorCuentaFacRetencEP = New System.Windows.Forms.Button
        Me.Label76 = New System.Windows.Forms.Label
        Me.TxtClasificadorCuentaRetencEP = New System.Windows.Forms.TextBox
        Me.TxtNombreCuentaFacRetencEP = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuentaFacRetencEPA = New System.Windows.Forms.Button
        Me.TxtCuentaFacRetencEP = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuentaFacRetencEP = New System.Windows.Forms.Button
        Me.Label77 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Buttonayudamoneda = New System.Windows.Forms.Button
        Me.Label80 = New System.Windows.Forms.Label
        Me.Txttipomonedaopciones = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.txtimpfacturaventa = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.txtpuertosaliente = New System.Windows.Forms.TextBox
        Me.ComboTipoConexBD = New ComboBox
        Me.Label83 = New Label
        Me.LblCarpetaBD = New Label
        Me.TxtCarpetaBD = New TextBox
        Me.ButtonAyudaUbicacion = New Button
        Me.FolderBrowserDialog1 = New FolderBrowserDialog
        Me.ComboTipoFVence = New ComboBox
        Me.Label84 = New Label
        Me.Label86 = New Label
        Me.TxtAliasSBase = New TextBox
        Me.Label85 = New Label
        Me.TxtRangoFPago = New TextBox
        Me.Label87 = New Label
        Me.ChkCalendario = New CheckBox
        Me.PanelCalendario = New Panel
        Me.ComboCtrlAsignaEP = New ComboBox
        Me.Label88 = New Label
        Me.TPFacElectronica = New TabPage
        Me.Panel9 = New Panel
        Me.ComboConNVenta = New ComboBox
        Me.ComboActivarFElect = New ComboBox
        Me.ComboEsFElect = New ComboBox
        Me.Label91 = New Label
        Me.Label93 = New Label
        Me.Label97 = New Label
        Me.Label98 = New Label
        Me.ChkSSL = New CheckBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.ComboBloqAde = New System.Windows.Forms.ComboBox
        Me.ComboBloqRet = New System.Windows.Forms.ComboBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.ComboAprobFacLiq = New System.Windows.Forms.ComboBox
        Me.ComboAprobFacAde = New System.Windows.Forms.ComboBox
        Me.ComboAprobFacRet = New System.Windows.Forms.ComboBox
        Me.ComboAprobFacEP = New System.Windows.Forms.ComboBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.combocalcfin = New System.Windows.Forms.ComboBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.ButtonAyudaRecBencina = New System.Windows.Forms.Button
        Me.TxtIdRec_Bencina = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecPetroleo = New System.Windows.Forms.Button
        Me.TxtIdRec_Petroleo = New System.Windows.Forms.TextBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.ComboEditaPrecBod = New System.Windows.Forms.ComboBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.TxtImpVoucher = New System.Windows.Forms.TextBox
        Me.ComboTratosFP = New System.Windows.Forms.ComboBox
        Me.ComboSubcontratosFP = New System.Windows.Forms.ComboBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.ComboVIRecCta = New System.Windows.Forms.ComboBox
        Me.TxtVIRecNiv5 = New System.Windows.Forms.TextBox
        Me.TxtVIRecNiv4 = New System.Windows.Forms.TextBox
        Me.TxtVIRecNiv3 = New System.Windows.Forms.TextBox
        Me.TxtVIRecNiv2 = New System.Windows.Forms.TextBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.ComboVIRecNiv = New System.Windows.Forms.ComboBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.TxtVIRecNiv1 = New System.Windows.Forms.TextBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.ComboVendible = New System.Windows.Forms.ComboBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label118 = New System.Windows.Forms.Label
        Me.PanelNuevaCuenta = New System.Windows.Forms.Panel
        Me.ButtonSalirPrestamo = New System.Windows.Forms.Button
        Me.ButtonGrabarCuenta = New System.Windows.Forms.Button
        Me.Label161 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.DGVCuentas = New System.Windows.Forms.DataGridView
        Me.PanelCuenta = New System.Windows.Forms.Panel
        Me.ButtonCuentaBorrar = New System.Windows.Forms.Button
        Me.ButtonCuentaEditar = New System.Windows.Forms.Button
        Me.ButtonCuentaNuevo = New System.Windows.Forms.Button
        Me.TxtID = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuentaA = New System.Windows.Forms.Button
        Me.TxtCuenta = New System.Windows.Forms.TextBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.TxtNombreCuenta = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuenta = New System.Windows.Forms.Button
        Me.Label106 = New System.Windows.Forms.Label
        Me.ComboSigno = New System.Windows.Forms.ComboBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.TxtMoneda = New System.Windows.Forms.TextBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.TxtPais = New System.Windows.Forms.TextBox
        Me.TxtImpCotizacion = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.ComboContUsaRef = New System.Windows.Forms.ComboBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.TxtNombreCR = New System.Windows.Forms.TextBox
        Me.ComboImpVoucherHojaContinua = New System.Windows.Forms.ComboBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.ButtonAyudaPais = New System.Windows.Forms.Button
        Me.ComboDigitaContDTE = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.ButtonImportaOtraEmp = New System.Windows.Forms.Button
        Me.PanelEmpresaOrigen = New System.Windows.Forms.Panel
        Me.Label127 = New System.Windows.Forms.Label
        Me.TxtEmpresaOrigen = New System.Windows.Forms.TextBox
        Me.btnOtraEmpresa = New System.Windows.Forms.Button
        Me.ButtonSalirImporta = New System.Windows.Forms.Button
        Me.btnImportaDesde = New System.Windows.Forms.Button
        Me.Label128 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbarm2 = New System.Windows.Forms.RadioButton
        Me.rbarm1 = New System.Windows.Forms.RadioButton
        Me.cbmonedaemp = New System.Windows.Forms.ComboBox
        Me.ComboReplicaPersonas = New System.Windows.Forms.ComboBox
        Me.Label131 = New System.Windows.Forms.Label
        Me.WebService1 = New Constructor.wsDTE.WebService
        Me.ComboEditaUsuCotizacion = New System.Windows.Forms.ComboBox
        Me.Label132 = New System.Windows.Forms.Label
        Me.cbmonedaPais = New System.Windows.Forms.ComboBox
        Me.comboAsignAreaPart = New System.Windows.Forms.ComboBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.ComboVIPieRes = New System.Windows.Forms.ComboBox
        Me.ComboRecuperaIVA = New System.Windows.Forms.ComboBox
        Me.Label135 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Signo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelClasif = New System.Windows.Forms.Panel
        Me.PanelPetroleo = New System.Windows.Forms.Panel
        Me.TabNotaDeVenta = New System.Windows.Forms.TabPage
        Me.Label141 = New System.Windows.Forms.Label
        Me.ComboOCDesdeNV = New System.Windows.Forms.ComboBox
        Me.Label136 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PanelNuevaCC = New System.Windows.Forms.Panel
        Me.txtIDcc = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCCA = New System.Windows.Forms.Button
        Me.txtCC = New System.Windows.Forms.TextBox
        Me.Label137 = New System.Windows.Forms.Label
        Me.txtNombreCC = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCC = New System.Windows.Forms.Button
        Me.Label138 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.ButtonCCIgrabar = New System.Windows.Forms.Button
        Me.Label139 = New System.Windows.Forms.Label
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.DGVCCIntegrales = New System.Windows.Forms.DataGridView
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.ButtonCCIeliminar = New System.Windows.Forms.Button
        Me.ButtonCCIeditar = New System.Windows.Forms.Button
        Me.ButtonCCINuevo = New System.Windows.Forms.Button
        Me.Label140 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.comboDteAnalisis = New System.Windows.Forms.ComboBox
        Me.comboCantidadF = New System.Windows.Forms.ComboBox
        Me.Label146 = New System.Windows.Forms.Label
        Me.ComboVencimientoF = New System.Windows.Forms.ComboBox
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.comboFDesde = New System.Windows.Forms.ComboBox
        Me.Label143 = New System.Windows.Forms.Label
        Me.ComboRefCC = New System.Windows.Forms.ComboBox
        Me.Label142 = New System.Windows.Forms.Label
        Me.comboPago = New System.Windows.Forms.ComboBox
        Me.Label150 = New System.Windows.Forms.Label
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboRefOc = New System.Windows.Forms.ComboBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.ComboFeHasta = New System.Windows.Forms.ComboBox
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.ComboNotaVenta = New System.Windows.Forms.ComboBox
        Me.IDCC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label153 = New System.Windows.Forms.Label
        Me.ComboFlete = New System.Windows.Forms.ComboBox
        Me.CboNombreObra = New System.Windows.Forms.ComboBox
        Me.Label154 = New System.Windows.Forms.Label
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Label155 = New System.Windows.Forms.Label
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.Label156 = New System.Windows.Forms.Label
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.txtiddet = New System.Windows.Forms.TextBox
        Me.Label151 = New System.Windows.Forms.Label
        Me.ComboDD = New System.Windows.Forms.ComboBox
        Me.ComboAnosAnteriores = New System.Windows.Forms.ComboBox
        Me.Label152 = New System.Windows.Forms.Label
        Me.ComboUsarCtasFavoritas = New System.Windows.Forms.ComboBox
        Me.Label157 = New System.Windows.Forms.Label
        Me.Label158 = New System.Windows.Forms.Label
        Me.ComboValidaIniPartida = New System.Windows.Forms.ComboBox
        Me.ComboValidaVoucherDesc = New System.Windows.Forms.ComboBox
        Me.Label159 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.TabControlOpc.Name = "TabControlOpc"
        Me.TabControlOpc.Location = New System.Drawing.Point(8, 38)
        Me.TabControlOpc.Size = New System.Drawing.Size(992, 628)
        Me.TPGeneral.Name = "TPGeneral"
        Me.TPGeneral.Text = "General"
        Me.TPGeneral.AutoScroll = True
        Me.TPRecursos.Name = "TPRecursos"
        Me.TPRecursos.Text = "Recursos"
        Me.TPRecursos.AutoScroll = True
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Text = "LblAccion"
        Me.LblAccion.Location = New System.Drawing.Point(8, 8)
        Me.LblAccion.Size = New System.Drawing.Size(130, 20)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.Location = New System.Drawing.Point(146, 8)
        Me.ButtonGrabar.Size = New System.Drawing.Size(100, 23)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.Location = New System.Drawing.Point(254, 8)
        Me.ButtonEditar.Size = New System.Drawing.Size(100, 23)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Location = New System.Drawing.Point(362, 8)
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Location = New System.Drawing.Point(394, 8)
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Opciones"
        Me.Label12.Location = New System.Drawing.Point(426, 8)
        Me.Label12.Size = New System.Drawing.Size(130, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Location = New System.Drawing.Point(564, 8)
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.TPPartidas.Name = "TPPartidas"
        Me.TPPartidas.Text = "Partidas"
        Me.TPPartidas.AutoScroll = True
        Me.TPContabilidad.Name = "TPContabilidad"
        Me.TPContabilidad.Text = "Contabilidad"
        Me.TPContabilidad.AutoScroll = True
        Me.TPCompras.Name = "TPCompras"
        Me.TPCompras.Text = "Compras"
        Me.TPCompras.AutoScroll = True
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Size = New System.Drawing.Size(560, 70)
        Me.Panel1.AutoScroll = True
        Me.TxtGralContacto.Name = "TxtGralContacto"
        Me.TxtGralContacto.Location = New System.Drawing.Point(194, 8)
        Me.TxtGralContacto.Size = New System.Drawing.Size(250, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Mail Contáctenos"
        Me.Label2.Location = New System.Drawing.Point(8, 11)
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.ComboGralAprob.Name = "ComboGralAprob"
        Me.ComboGralAprob.Location = New System.Drawing.Point(194, 35)
        Me.ComboGralAprob.Size = New System.Drawing.Size(130, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Mail al Aprobador"
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Location = New System.Drawing.Point(8, 8)
        Me.Panel2.Size = New System.Drawing.Size(400, 174)
        Me.Panel2.AutoScroll = True
        Me.TxtRecNiv5.Name = "TxtRecNiv5"
        Me.TxtRecNiv5.Location = New System.Drawing.Point(194, 143)
        Me.TxtRecNiv5.Size = New System.Drawing.Size(60, 20)
        Me.TxtRecNiv4.Name = "TxtRecNiv4"
        Me.TxtRecNiv4.Location = New System.Drawing.Point(194, 116)
        Me.TxtRecNiv4.Size = New System.Drawing.Size(60, 20)
        Me.TxtRecNiv3.Name = "TxtRecNiv3"
        Me.TxtRecNiv3.Location = New System.Drawing.Point(194, 89)
        Me.TxtRecNiv3.Size = New System.Drawing.Size(60, 20)
        Me.TxtRecNiv2.Name = "TxtRecNiv2"
        Me.TxtRecNiv2.Location = New System.Drawing.Point(194, 62)
        Me.TxtRecNiv2.Size = New System.Drawing.Size(60, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Largo Nivel 5"
        Me.Label8.Location = New System.Drawing.Point(8, 146)
        Me.Label8.Size = New System.Drawing.Size(180, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Largo Nivel 4"
        Me.Label7.Location = New System.Drawing.Point(8, 119)
        Me.Label7.Size = New System.Drawing.Size(180, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Largo Nivel 3"
        Me.Label6.Location = New System.Drawing.Point(8, 92)
        Me.Label6.Size = New System.Drawing.Size(180, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Largo Nivel 2"
        Me.Label5.Location = New System.Drawing.Point(8, 65)
        Me.Label5.Size = New System.Drawing.Size(180, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Largo Nivel 1"
        Me.Label4.Location = New System.Drawing.Point(8, 38)
        Me.Label4.Size = New System.Drawing.Size(180, 20)
        Me.ComboRecNiv.Name = "ComboRecNiv"
        Me.ComboRecNiv.Location = New System.Drawing.Point(194, 8)
        Me.ComboRecNiv.Size = New System.Drawing.Size(60, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Cantidad de Niveles"
        Me.Label3.Location = New System.Drawing.Point(8, 11)
        Me.Label3.Size = New System.Drawing.Size(180, 20)
        Me.TxtRecNiv1.Name = "TxtRecNiv1"
        Me.TxtRecNiv1.Location = New System.Drawing.Point(194, 35)
        Me.TxtRecNiv1.Size = New System.Drawing.Size(60, 20)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Location = New System.Drawing.Point(8, 8)
        Me.Panel3.Size = New System.Drawing.Size(400, 174)
        Me.Panel3.AutoScroll = True
        Me.TxtParNiv5.Name = "TxtParNiv5"
        Me.TxtParNiv5.Location = New System.Drawing.Point(194, 143)
        Me.TxtParNiv5.Size = New System.Drawing.Size(60, 20)
        Me.TxtParNiv4.Name = "TxtParNiv4"
        Me.TxtParNiv4.Location = New System.Drawing.Point(194, 116)
        Me.TxtParNiv4.Size = New System.Drawing.Size(60, 20)
        Me.TxtParNiv3.Name = "TxtParNiv3"
        Me.TxtParNiv3.Location = New System.Drawing.Point(194, 89)
        Me.TxtParNiv3.Size = New System.Drawing.Size(60, 20)
        Me.TxtParNiv2.Name = "TxtParNiv2"
        Me.TxtParNiv2.Location = New System.Drawing.Point(194, 62)
        Me.TxtParNiv2.Size = New System.Drawing.Size(60, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Largo Nivel 5"
        Me.Label9.Location = New System.Drawing.Point(8, 146)
        Me.Label9.Size = New System.Drawing.Size(180, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Largo Nivel 4"
        Me.Label10.Location = New System.Drawing.Point(8, 119)
        Me.Label10.Size = New System.Drawing.Size(180, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Largo Nivel 3"
        Me.Label11.Location = New System.Drawing.Point(8, 92)
        Me.Label11.Size = New System.Drawing.Size(180, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Largo Nivel 2"
        Me.Label13.Location = New System.Drawing.Point(8, 65)
        Me.Label13.Size = New System.Drawing.Size(180, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Largo Nivel 1"
        Me.Label14.Location = New System.Drawing.Point(8, 38)
        Me.Label14.Size = New System.Drawing.Size(180, 20)
        Me.ComboParNiv.Name = "ComboParNiv"
        Me.ComboParNiv.Location = New System.Drawing.Point(194, 8)
        Me.ComboParNiv.Size = New System.Drawing.Size(60, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Cantidad de Niveles"
        Me.Label15.Location = New System.Drawing.Point(8, 11)
        Me.Label15.Size = New System.Drawing.Size(180, 20)
        Me.TxtParNiv1.Name = "TxtParNiv1"
        Me.TxtParNiv1.Location = New System.Drawing.Point(194, 35)
        Me.TxtParNiv1.Size = New System.Drawing.Size(60, 20)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Location = New System.Drawing.Point(8, 8)
        Me.Panel4.Size = New System.Drawing.Size(400, 174)
        Me.Panel4.AutoScroll = True
        Me.TxtConNiv5.Name = "TxtConNiv5"
        Me.TxtConNiv5.Location = New System.Drawing.Point(194, 143)
        Me.TxtConNiv5.Size = New System.Drawing.Size(60, 20)
        Me.TxtConNiv4.Name = "TxtConNiv4"
        Me.TxtConNiv4.Location = New System.Drawing.Point(194, 116)
        Me.TxtConNiv4.Size = New System.Drawing.Size(60, 20)
        Me.TxtConNiv3.Name = "TxtConNiv3"
        Me.TxtConNiv3.Location = New System.Drawing.Point(194, 89)
        Me.TxtConNiv3.Size = New System.Drawing.Size(60, 20)
        Me.TxtConNiv2.Name = "TxtConNiv2"
        Me.TxtConNiv2.Location = New System.Drawing.Point(194, 62)
        Me.TxtConNiv2.Size = New System.Drawing.Size(60, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Largo Nivel 5"
        Me.Label16.Location = New System.Drawing.Point(8, 146)
        Me.Label16.Size = New System.Drawing.Size(180, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Largo Nivel 4"
        Me.Label17.Location = New System.Drawing.Point(8, 119)
        Me.Label17.Size = New System.Drawing.Size(180, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Largo Nivel 3"
        Me.Label18.Location = New System.Drawing.Point(8, 92)
        Me.Label18.Size = New System.Drawing.Size(180, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Largo Nivel 2"
        Me.Label19.Location = New System.Drawing.Point(8, 65)
        Me.Label19.Size = New System.Drawing.Size(180, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Largo Nivel 1"
        Me.Label20.Location = New System.Drawing.Point(8, 38)
        Me.Label20.Size = New System.Drawing.Size(180, 20)
        Me.ComboConNiv.Name = "ComboConNiv"
        Me.ComboConNiv.Location = New System.Drawing.Point(194, 8)
        Me.ComboConNiv.Size = New System.Drawing.Size(60, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Cantidad de Niveles"
        Me.Label21.Location = New System.Drawing.Point(8, 11)
        Me.Label21.Size = New System.Drawing.Size(180, 20)
        Me.TxtConNiv1.Name = "TxtConNiv1"
        Me.TxtConNiv1.Location = New System.Drawing.Point(194, 35)
        Me.TxtConNiv1.Size = New System.Drawing.Size(60, 20)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Location = New System.Drawing.Point(8, 8)
        Me.Panel5.Size = New System.Drawing.Size(944, 372)
        Me.Panel5.AutoScroll = True
        Me.ComboValidaOCVT.Name = "ComboValidaOCVT"
        Me.ComboValidaOCVT.Location = New System.Drawing.Point(194, 89)
        Me.ComboValidaOCVT.Size = New System.Drawing.Size(130, 21)
        Me.ComboValidaOCVV.Name = "ComboValidaOCVV"
        Me.ComboValidaOCVV.Location = New System.Drawing.Point(194, 62)
        Me.ComboValidaOCVV.Size = New System.Drawing.Size(130, 21)
        Me.ComboValidaOCVC.Name = "ComboValidaOCVC"
        Me.ComboValidaOCVC.Location = New System.Drawing.Point(194, 35)
        Me.ComboValidaOCVC.Size = New System.Drawing.Size(130, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Valida OC Total"
        Me.Label25.Location = New System.Drawing.Point(8, 92)
        Me.Label25.Size = New System.Drawing.Size(180, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Valida OC Precio"
        Me.Label24.Location = New System.Drawing.Point(8, 65)
        Me.Label24.Size = New System.Drawing.Size(180, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Valida OC Cantidad"
        Me.Label23.Location = New System.Drawing.Point(8, 38)
        Me.Label23.Size = New System.Drawing.Size(180, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Facturas contra OC"
        Me.Label22.Location = New System.Drawing.Point(8, 11)
        Me.Label22.Size = New System.Drawing.Size(300, 20)
        Me.ComboRecCta.Name = "ComboRecCta"
        Me.ComboRecCta.Location = New System.Drawing.Point(194, 116)
        Me.ComboRecCta.Size = New System.Drawing.Size(60, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Nivel Cuenta Recursos"
        Me.Label26.Location = New System.Drawing.Point(8, 119)
        Me.Label26.Size = New System.Drawing.Size(180, 20)
        Me.ComboConNiv8.Name = "ComboConNiv8"
        Me.ComboConNiv8.Location = New System.Drawing.Point(666, 224)
        Me.ComboConNiv8.Size = New System.Drawing.Size(130, 21)
        Me.ComboConNiv7.Name = "ComboConNiv7"
        Me.ComboConNiv7.Location = New System.Drawing.Point(666, 197)
        Me.ComboConNiv7.Size = New System.Drawing.Size(130, 21)
        Me.ComboConNiv6.Name = "ComboConNiv6"
        Me.ComboConNiv6.Location = New System.Drawing.Point(666, 170)
        Me.ComboConNiv6.Size = New System.Drawing.Size(130, 21)
        Me.ComboConNiv5.Name = "ComboConNiv5"
        Me.ComboConNiv5.Location = New System.Drawing.Point(666, 143)
        Me.ComboConNiv5.Size = New System.Drawing.Size(130, 21)
        Me.ComboConNiv4.Name = "ComboConNiv4"
        Me.ComboConNiv4.Location = New System.Drawing.Point(666, 116)
        Me.ComboConNiv4.Size = New System.Drawing.Size(130, 21)
        Me.ComboConNiv3.Name = "ComboConNiv3"
        Me.ComboConNiv3.Location = New System.Drawing.Point(666, 89)
        Me.ComboConNiv3.Size = New System.Drawing.Size(130, 21)
        Me.ComboConNiv2.Name = "ComboConNiv2"
        Me.ComboConNiv2.Location = New System.Drawing.Point(666, 62)
        Me.ComboConNiv2.Size = New System.Drawing.Size(130, 21)
        Me.ComboConNiv1.Name = "ComboConNiv1"
        Me.ComboConNiv1.Location = New System.Drawing.Point(666, 35)
        Me.ComboConNiv1.Size = New System.Drawing.Size(130, 21)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Código 8"
        Me.Label35.Location = New System.Drawing.Point(480, 227)
        Me.Label35.Size = New System.Drawing.Size(180, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Código 7"
        Me.Label34.Location = New System.Drawing.Point(480, 200)
        Me.Label34.Size = New System.Drawing.Size(180, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Código 6"
        Me.Label33.Location = New System.Drawing.Point(480, 173)
        Me.Label33.Size = New System.Drawing.Size(180, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Código 5"
        Me.Label32.Location = New System.Drawing.Point(480, 146)
        Me.Label32.Size = New System.Drawing.Size(180, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Código 4"
        Me.Label31.Location = New System.Drawing.Point(480, 119)
        Me.Label31.Size = New System.Drawing.Size(180, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Código 3"
        Me.Label30.Location = New System.Drawing.Point(480, 92)
        Me.Label30.Size = New System.Drawing.Size(180, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Código 2"
        Me.Label29.Location = New System.Drawing.Point(480, 65)
        Me.Label29.Size = New System.Drawing.Size(180, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Código 1"
        Me.Label28.Location = New System.Drawing.Point(480, 38)
        Me.Label28.Size = New System.Drawing.Size(180, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Tipo Cuenta por Código"
        Me.Label27.Location = New System.Drawing.Point(480, 11)
        Me.Label27.Size = New System.Drawing.Size(300, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Label38"
        Me.Label38.Location = New System.Drawing.Point(8, 227)
        Me.Label38.Size = New System.Drawing.Size(180, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Retención (%)"
        Me.Label37.Location = New System.Drawing.Point(8, 200)
        Me.Label37.Size = New System.Drawing.Size(180, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Label36"
        Me.Label36.Location = New System.Drawing.Point(8, 173)
        Me.Label36.Size = New System.Drawing.Size(180, 20)
        Me.TxtRetConstructora.Name = "TxtRetConstructora"
        Me.TxtRetConstructora.Location = New System.Drawing.Point(194, 224)
        Me.TxtRetConstructora.Size = New System.Drawing.Size(80, 20)
        Me.TxtRetencion.Name = "TxtRetencion"
        Me.TxtRetencion.Location = New System.Drawing.Point(194, 197)
        Me.TxtRetencion.Size = New System.Drawing.Size(80, 20)
        Me.TxtIVA.Name = "TxtIVA"
        Me.TxtIVA.Location = New System.Drawing.Point(194, 170)
        Me.TxtIVA.Size = New System.Drawing.Size(80, 20)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Notas OC"
        Me.Label39.Location = New System.Drawing.Point(8, 254)
        Me.Label39.Size = New System.Drawing.Size(180, 20)
        Me.TxtNotasOC.Name = "TxtNotasOC"
        Me.TxtNotasOC.Location = New System.Drawing.Point(194, 251)
        Me.TxtNotasOC.Size = New System.Drawing.Size(260, 80)
        Me.TxtSMTPSaliente.Name = "TxtSMTPSaliente"
        Me.TxtSMTPSaliente.Location = New System.Drawing.Point(666, 251)
        Me.TxtSMTPSaliente.Size = New System.Drawing.Size(200, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "SMTP Saliente"
        Me.Label42.Location = New System.Drawing.Point(480, 254)
        Me.Label42.Size = New System.Drawing.Size(180, 20)
        Me.TxtCorreoSaliente.Name = "TxtCorreoSaliente"
        Me.TxtCorreoSaliente.Location = New System.Drawing.Point(666, 278)
        Me.TxtCorreoSaliente.Size = New System.Drawing.Size(200, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Correo Saliente"
        Me.Label41.Location = New System.Drawing.Point(480, 281)
        Me.Label41.Size = New System.Drawing.Size(180, 20)
        Me.TxtClaveSaliente.Name = "TxtClaveSaliente"
        Me.TxtClaveSaliente.Location = New System.Drawing.Point(666, 305)
        Me.TxtClaveSaliente.Size = New System.Drawing.Size(200, 20)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Clave Saliente"
        Me.Label43.Location = New System.Drawing.Point(480, 308)
        Me.Label43.Size = New System.Drawing.Size(180, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Valida Vouchers"
        Me.Label44.Location = New System.Drawing.Point(8, 146)
        Me.Label44.Size = New System.Drawing.Size(180, 20)
        Me.ComboConValidaV.Name = "ComboConValidaV"
        Me.ComboConValidaV.Location = New System.Drawing.Point(194, 143)
        Me.ComboConValidaV.Size = New System.Drawing.Size(130, 21)
        Me.TPCostos.Name = "TPCostos"
        Me.TPCostos.Text = "Costos"
        Me.TPCostos.AutoScroll = True
        Me.PanelClasificador.Name = "PanelClasificador"
        Me.PanelClasificador.Location = New System.Drawing.Point(8, 8)
        Me.PanelClasificador.Size = New System.Drawing.Size(944, 151)
        Me.PanelClasificador.AutoScroll = True
        Me.TxtNombreCuentaCostos.Name = "TxtNombreCuentaCostos"
        Me.TxtNombreCuentaCostos.Location = New System.Drawing.Point(360, 35)
        Me.TxtNombreCuentaCostos.Size = New System.Drawing.Size(250, 20)
        Me.ButtonAyudaCuentaCostosA.Name = "ButtonAyudaCuentaCostosA"
        Me.ButtonAyudaCuentaCostosA.Text = "?"
        Me.ButtonAyudaCuentaCostosA.Location = New System.Drawing.Point(330, 35)
        Me.ButtonAyudaCuentaCostosA.Size = New System.Drawing.Size(24, 23)
        Me.TxtCuentaCostos.Name = "TxtCuentaCostos"
        Me.TxtCuentaCostos.Location = New System.Drawing.Point(194, 35)
        Me.TxtCuentaCostos.Size = New System.Drawing.Size(100, 20)
        Me.ButtonAyudaCuentaCostos.Name = "ButtonAyudaCuentaCostos"
        Me.ButtonAyudaCuentaCostos.Text = "?"
        Me.ButtonAyudaCuentaCostos.Location = New System.Drawing.Point(300, 35)
        Me.ButtonAyudaCuentaCostos.Size = New System.Drawing.Size(24, 23)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Cuenta de Costos"
        Me.Label45.Location = New System.Drawing.Point(8, 38)
        Me.Label45.Size = New System.Drawing.Size(180, 20)
        Me.ComboTratamientoCosto.Name = "ComboTratamientoCosto"
        Me.ComboTratamientoCosto.Location = New System.Drawing.Point(194, 8)
        Me.ComboTratamientoCosto.Size = New System.Drawing.Size(250, 21)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Tratamiento Costo"
        Me.Label40.Location = New System.Drawing.Point(8, 11)
        Me.Label40.Size = New System.Drawing.Size(180, 20)
        Me.ComboValidaGDVT.Name = "ComboValidaGDVT"
        Me.ComboValidaGDVT.Location = New System.Drawing.Point(194, 62)
        Me.ComboValidaGDVT.Size = New System.Drawing.Size(130, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Valida Guía con OC"
        Me.Label46.Location = New System.Drawing.Point(8, 65)
        Me.Label46.Size = New System.Drawing.Size(180, 20)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "Valorización"
        Me.Label47.Location = New System.Drawing.Point(8, 92)
        Me.Label47.Size = New System.Drawing.Size(300, 20)
        Me.ComboTipoPrecioBodega.Name = "ComboTipoPrecioBodega"
        Me.ComboTipoPrecioBodega.Location = New System.Drawing.Point(194, 116)
        Me.ComboTipoPrecioBodega.Size = New System.Drawing.Size(250, 21)
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Label48"
        Me.Label48.Location = New System.Drawing.Point(8, 119)
        Me.Label48.Size = New System.Drawing.Size(180, 20)
        Me.TPImpresiones.Name = "TPImpresiones"
        Me.TPImpresiones.Text = "Impresiones"
        Me.TPImpresiones.AutoScroll = True
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Location = New System.Drawing.Point(8, 8)
        Me.Panel7.Size = New System.Drawing.Size(944, 232)
        Me.Panel7.AutoScroll = True
        Me.Label50.Name = "Label50"
        Me.Label50.Text = "Formatos de Impresión"
        Me.Label50.Location = New System.Drawing.Point(8, 11)
        Me.Label50.Size = New System.Drawing.Size(300, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.Text = "Label49"
        Me.Label49.Location = New System.Drawing.Point(8, 65)
        Me.Label49.Size = New System.Drawing.Size(260, 20)
        Me.TxtImpFacIvaRet.Name = "TxtImpFacIvaRet"
        Me.TxtImpFacIvaRet.Location = New System.Drawing.Point(274, 62)
        Me.TxtImpFacIvaRet.Size = New System.Drawing.Size(250, 20)
        Me.TxtNombreCuentaFacAdelantoEP.Name = "TxtNombreCuentaFacAdelantoEP"
        Me.TxtNombreCuentaFacAdelantoEP.Location = New System.Drawing.Point(440, 116)
        Me.TxtNombreCuentaFacAdelantoEP.Size = New System.Drawing.Size(250, 20)
        Me.ButtonAyudaCuentaFacAdelantoEPA.Name = "ButtonAyudaCuentaFacAdelantoEPA"
        Me.ButtonAyudaCuentaFacAdelantoEPA.Text = "?"
        Me.ButtonAyudaCuentaFacAdelantoEPA.Location = New System.Drawing.Point(410, 116)
        Me.ButtonAyudaCuentaFacAdelantoEPA.Size = New System.Drawing.Size(24, 23)
        Me.TxtCuentaFacAdelantoEP.Name = "TxtCuentaFacAdelantoEP"
        Me.TxtCuentaFacAdelantoEP.Location = New System.Drawing.Point(274, 116)
        Me.TxtCuentaFacAdelantoEP.Size = New System.Drawing.Size(100, 20)
        Me.ButtonAyudaCuentaFacAdelantoEP.Name = "ButtonAyudaCuentaFacAdelantoEP"
        Me.ButtonAyudaCuentaFacAdelantoEP.Text = "?"
        Me.ButtonAyudaCuentaFacAdelantoEP.Location = New System.Drawing.Point(380, 116)
        Me.ButtonAyudaCuentaFacAdelantoEP.Size = New System.Drawing.Size(24, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.Text = "Cta. Fac. Anticipo E.P."
        Me.Label51.Location = New System.Drawing.Point(8, 119)
        Me.Label51.Size = New System.Drawing.Size(260, 20)
        Me.ButtonAyudaClasificadorCuentaFacAdelantoEP.Name = "ButtonAyudaClasificadorCuentaFacAdelantoEP"
        Me.ButtonAyudaClasificadorCuentaFacAdelantoEP.Text = "?"
        Me.ButtonAyudaClasificadorCuentaFacAdelantoEP.Location = New System.Drawing.Point(380, 143)
        Me.ButtonAyudaClasificadorCuentaFacAdelantoEP.Size = New System.Drawing.Size(24, 23)
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "Clasificador Cuenta"
        Me.Label52.Location = New System.Drawing.Point(8, 146)
        Me.Label52.Size = New System.Drawing.Size(260, 20)
        Me.TxtClasificadorCuentaAdelantoEP.Name = "TxtClasificadorCuentaAdelantoEP"
        Me.TxtClasificadorCuentaAdelantoEP.Location = New System.Drawing.Point(274, 143)
        Me.TxtClasificadorCuentaAdelantoEP.Size = New System.Drawing.Size(100, 20)
        Me.ComboRepetirNroDoc.Name = "ComboRepetirNroDoc"
        Me.ComboRepetirNroDoc.Location = New System.Drawing.Point(274, 170)
        Me.ComboRepetirNroDoc.Size = New System.Drawing.Size(130, 21)
        Me.Label54.Name = "Label54"
        Me.Label54.Text = "Repite Nro. Documento"
        Me.Label54.Location = New System.Drawing.Point(8, 173)
        Me.Label54.Size = New System.Drawing.Size(260, 20)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.Location = New System.Drawing.Point(596, 8)
        Me.ButtonAyuda.Size = New System.Drawing.Size(100, 23)
        Me.Label53.Name = "Label53"
        Me.Label53.Text = "Imp. Orden de Compra"
        Me.Label53.Location = New System.Drawing.Point(8, 38)
        Me.Label53.Size = New System.Drawing.Size(260, 20)
        Me.TxtImpOCompra.Name = "TxtImpOCompra"
        Me.TxtImpOCompra.Location = New System.Drawing.Point(274, 35)
        Me.TxtImpOCompra.Size = New System.Drawing.Size(250, 20)
        Me.ComboStockNegativo.Name = "ComboStockNegativo"
        Me.ComboStockNegativo.Location = New System.Drawing.Point(274, 197)
        Me.ComboStockNegativo.Size = New System.Drawing.Size(130, 21)
        Me.Label56.Name = "Label56"
        Me.Label56.Text = "Label56"
        Me.Label56.Location = New System.Drawing.Point(8, 200)
        Me.Label56.Size = New System.Drawing.Size(260, 20)
        Me.TPPredefinidos.Name = "TPPredefinidos"
        Me.TPPredefinidos.Text = "Predefinidos"
        Me.TPPredefinidos.AutoScroll = True
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Location = New System.Drawing.Point(8, 8)
        Me.Panel8.Size = New System.Drawing.Size(944, 529)
        Me.Panel8.AutoScroll = True
        Me.Label59.Name = "Label59"
        Me.Label59.Text = "Nombres Predefinidos"
        Me.Label59.Location = New System.Drawing.Point(8, 11)
        Me.Label59.Size = New System.Drawing.Size(300, 20)
        Me.Label60.Name = "Label60"
        Me.Label60.Text = "Nombre Clase"
        Me.Label60.Location = New System.Drawing.Point(8, 38)
        Me.Label60.Size = New System.Drawing.Size(180, 20)
        Me.TxtDefNombreClase.Name = "TxtDefNombreClase"
        Me.TxtDefNombreClase.Location = New System.Drawing.Point(194, 35)
        Me.TxtDefNombreClase.Size = New System.Drawing.Size(200, 20)
        Me.ComboExigeObraInfBodega.Name = "ComboExigeObraInfBodega"
        Me.ComboExigeObraInfBodega.Location = New System.Drawing.Point(194, 143)
        Me.ComboExigeObraInfBodega.Size = New System.Drawing.Size(130, 21)
        Me.LabelExigeObra.Name = "LabelExigeObra"
        Me.LabelExigeObra.Text = "LabelExigeObra"
        Me.LabelExigeObra.Location = New System.Drawing.Point(8, 146)
        Me.LabelExigeObra.Size = New System.Drawing.Size(180, 20)
        Me.TxtBodCentral.Name = "TxtBodCentral"
        Me.TxtBodCentral.Location = New System.Drawing.Point(194, 116)
        Me.TxtBodCentral.Size = New System.Drawing.Size(200, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.Text = "Label57"
        Me.Label57.Location = New System.Drawing.Point(8, 119)
        Me.Label57.Size = New System.Drawing.Size(180, 20)
        Me.ComboTipoCalculoPU.Name = "ComboTipoCalculoPU"
        Me.ComboTipoCalculoPU.Location = New System.Drawing.Point(194, 170)
        Me.ComboTipoCalculoPU.Size = New System.Drawing.Size(130, 21)
        Me.Label58.Name = "Label58"
        Me.Label58.Text = "Cálculo P.Unitario"
        Me.Label58.Location = New System.Drawing.Point(8, 173)
        Me.Label58.Size = New System.Drawing.Size(180, 20)
        Me.Label61.Name = "Label61"
        Me.Label61.Text = "Imp. Cuadro Comparativo"
        Me.Label61.Location = New System.Drawing.Point(8, 200)
        Me.Label61.Size = New System.Drawing.Size(180, 20)
        Me.TxtImpCuadroComparativo.Name = "TxtImpCuadroComparativo"
        Me.TxtImpCuadroComparativo.Location = New System.Drawing.Point(194, 197)
        Me.TxtImpCuadroComparativo.Size = New System.Drawing.Size(200, 20)
        Me.Label64.Name = "Label64"
        Me.Label64.Text = "Nombre Partida"
        Me.Label64.Location = New System.Drawing.Point(8, 92)
        Me.Label64.Size = New System.Drawing.Size(180, 20)
        Me.TxtDefNombrePartida.Name = "TxtDefNombrePartida"
        Me.TxtDefNombrePartida.Location = New System.Drawing.Point(194, 89)
        Me.TxtDefNombrePartida.Size = New System.Drawing.Size(200, 20)
        Me.Label62.Name = "Label62"
        Me.Label62.Text = "Nombre Grupo"
        Me.Label62.Location = New System.Drawing.Point(8, 65)
        Me.Label62.Size = New System.Drawing.Size(180, 20)
        Me.TxtDefNombreGrupo.Name = "TxtDefNombreGrupo"
        Me.TxtDefNombreGrupo.Location = New System.Drawing.Point(194, 62)
        Me.TxtDefNombreGrupo.Size = New System.Drawing.Size(200, 20)
        Me.Label63.Name = "Label63"
        Me.Label63.Text = "Base de Datos"
        Me.Label63.Location = New System.Drawing.Point(470, 11)
        Me.Label63.Size = New System.Drawing.Size(160, 20)
        Me.ButtonConeccion.Name = "ButtonConeccion"
        Me.ButtonConeccion.Text = "Coneccion"
        Me.ButtonConeccion.Location = New System.Drawing.Point(636, 8)
        Me.ButtonConeccion.Size = New System.Drawing.Size(100, 23)
        Me.ComboCAdicionalesOC.Name = "ComboCAdicionalesOC"
        Me.ComboCAdicionalesOC.Location = New System.Drawing.Point(194, 251)
        Me.ComboCAdicionalesOC.Size = New System.Drawing.Size(130, 21)
        Me.Label65.Name = "Label65"
        Me.Label65.Text = "Cargos Adicionales OC"
        Me.Label65.Location = New System.Drawing.Point(8, 254)
        Me.Label65.Size = New System.Drawing.Size(180, 20)
        Me.Label67.Name = "Label67"
        Me.Label67.Text = "% Desviación OC"
        Me.Label67.Location = New System.Drawing.Point(8, 281)
        Me.Label67.Size = New System.Drawing.Size(180, 20)
        Me.Label66.Name = "Label66"
        Me.Label66.Text = "Cant. Ubicación Partida"
        Me.Label66.Location = New System.Drawing.Point(8, 308)
        Me.Label66.Size = New System.Drawing.Size(180, 20)
        Me.TxtPorcDesviacionOC.Name = "TxtPorcDesviacionOC"
        Me.TxtPorcDesviacionOC.Location = New System.Drawing.Point(194, 278)
        Me.TxtPorcDesviacionOC.Size = New System.Drawing.Size(80, 20)
        Me.TxtCantUbic1Part.Name = "TxtCantUbic1Part"
        Me.TxtCantUbic1Part.Location = New System.Drawing.Point(194, 305)
        Me.TxtCantUbic1Part.Size = New System.Drawing.Size(80, 20)
        Me.Label68.Name = "Label68"
        Me.Label68.Text = "Modifica Vouchers Aut."
        Me.Label68.Location = New System.Drawing.Point(8, 335)
        Me.Label68.Size = New System.Drawing.Size(180, 20)
        Me.ComboModificaVouchersAut.Name = "ComboModificaVouchersAut"
        Me.ComboModificaVouchersAut.Location = New System.Drawing.Point(194, 332)
        Me.ComboModificaVouchersAut.Size = New System.Drawing.Size(130, 21)
        Me.Label69.Name = "Label69"
        Me.Label69.Text = "Modifica C.R. Obra"
        Me.Label69.Location = New System.Drawing.Point(8, 362)
        Me.Label69.Size = New System.Drawing.Size(180, 20)
        Me.ComboModificaCRObra.Name = "ComboModificaCRObra"
        Me.ComboModificaCRObra.Location = New System.Drawing.Point(194, 359)
        Me.ComboModificaCRObra.Size = New System.Drawing.Size(130, 21)
        Me.Label70.Name = "Label70"
        Me.Label70.Text = "Ubicación de"
        Me.Label70.Location = New System.Drawing.Point(470, 92)
        Me.Label70.Size = New System.Drawing.Size(64, 20)
        Me.Label72.Name = "Label72"
        Me.Label72.Text = "Documentos"
        Me.Label72.Location = New System.Drawing.Point(535, 92)
        Me.Label72.Size = New System.Drawing.Size(63, 20)
        Me.Label71.Name = "Label71"
        Me.Label71.Text = "Predeterminada"
        Me.Label71.Location = New System.Drawing.Point(598, 92)
        Me.Label71.Size = New System.Drawing.Size(80, 20)
        Me.TxtUbicDoctoPredet.Name = "TxtUbicDoctoPredet"
        Me.TxtUbicDoctoPredet.Location = New System.Drawing.Point(686, 89)
        Me.TxtUbicDoctoPredet.Size = New System.Drawing.Size(200, 20)
        Me.ButtonAyudaUbic.Name = "ButtonAyudaUbic"
        Me.ButtonAyudaUbic.Text = "..."
        Me.ButtonAyudaUbic.Location = New System.Drawing.Point(892, 89)
        Me.ButtonAyudaUbic.Size = New System.Drawing.Size(24, 23)
        Me.ComboTrataAnticipo.Name = "ComboTrataAnticipo"
        Me.ComboTrataAnticipo.Location = New System.Drawing.Point(194, 386)
        Me.ComboTrataAnticipo.Size = New System.Drawing.Size(130, 21)
        Me.Label73.Name = "Label73"
        Me.Label73.Text = "Trata Anticipo"
        Me.Label73.Location = New System.Drawing.Point(8, 389)
        Me.Label73.Size = New System.Drawing.Size(180, 20)
        Me.Label75.Name = "Label75"
        Me.Label75.Text = "Forma Pago Compras"
        Me.Label75.Location = New System.Drawing.Point(8, 416)
        Me.Label75.Size = New System.Drawing.Size(180, 20)
        Me.ComboComprasFP.Name = "ComboComprasFP"
        Me.ComboComprasFP.Location = New System.Drawing.Point(194, 413)
        Me.ComboComprasFP.Size = New System.Drawing.Size(130, 21)
        Me.Label74.Name = "Label74"
        Me.Label74.Text = "Retenciones E.P."
        Me.Label74.Location = New System.Drawing.Point(470, 281)
        Me.Label74.Size = New System.Drawing.Size(300, 20)
        Me.ButtonAyudaClasificadorCuentaFacRetencEP.Name = "ButtonAyudaClasificadorCuentaFacRetencEP"
        Me.ButtonAyudaClasificadorCuentaFacRetencEP.Text = "?"
        Me.ButtonAyudaClasificadorCuentaFacRetencEP.Location = New System.Drawing.Point(722, 332)
        Me.ButtonAyudaClasificadorCuentaFacRetencEP.Size = New System.Drawing.Size(24, 23)
        Me.Label76.Name = "Label76"
        Me.Label76.Text = "Clasificador Cuenta"
        Me.Label76.Location = New System.Drawing.Point(470, 335)
        Me.Label76.Size = New System.Drawing.Size(160, 20)
        Me.TxtClasificadorCuentaRetencEP.Name = "TxtClasificadorCuentaRetencEP"
        Me.TxtClasificadorCuentaRetencEP.Location = New System.Drawing.Point(636, 332)
        Me.TxtClasificadorCuentaRetencEP.Size = New System.Drawing.Size(80, 20)
        Me.TxtNombreCuentaFacRetencEP.Name = "TxtNombreCuentaFacRetencEP"
        Me.TxtNombreCuentaFacRetencEP.Location = New System.Drawing.Point(782, 305)
        Me.TxtNombreCuentaFacRetencEP.Size = New System.Drawing.Size(160, 20)
        Me.ButtonAyudaCuentaFacRetencEPA.Name = "ButtonAyudaCuentaFacRetencEPA"
        Me.ButtonAyudaCuentaFacRetencEPA.Text = "?"
        Me.ButtonAyudaCuentaFacRetencEPA.Location = New System.Drawing.Point(752, 305)
        Me.ButtonAyudaCuentaFacRetencEPA.Size = New System.Drawing.Size(24, 23)
        Me.TxtCuentaFacRetencEP.Name = "TxtCuentaFacRetencEP"
        Me.TxtCuentaFacRetencEP.Location = New System.Drawing.Point(636, 305)
        Me.TxtCuentaFacRetencEP.Size = New System.Drawing.Size(80, 20)
        Me.ButtonAyudaCuentaFacRetencEP.Name = "ButtonAyudaCuentaFacRetencEP"
        Me.ButtonAyudaCuentaFacRetencEP.Text = "?"
        Me.ButtonAyudaCuentaFacRetencEP.Location = New System.Drawing.Point(722, 305)
        Me.ButtonAyudaCuentaFacRetencEP.Size = New System.Drawing.Size(24, 23)
        Me.Label77.Name = "Label77"
        Me.Label77.Text = "Cta. Fac. Retención E.P."
        Me.Label77.Location = New System.Drawing.Point(470, 308)
        Me.Label77.Size = New System.Drawing.Size(160, 20)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Location = New System.Drawing.Point(704, 8)
        Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
        Me.Label79.Name = "Label79"
        Me.Label79.Text = "Monedas"
        Me.Label79.Location = New System.Drawing.Point(470, 146)
        Me.Label79.Size = New System.Drawing.Size(300, 20)
        Me.Label78.Name = "Label78"
        Me.Label78.Text = "Moneda País"
        Me.Label78.Location = New System.Drawing.Point(470, 173)
        Me.Label78.Size = New System.Drawing.Size(160, 20)
        Me.Buttonayudamoneda.Name = "Buttonayudamoneda"
        Me.Buttonayudamoneda.Text = "?"
        Me.Buttonayudamoneda.Location = New System.Drawing.Point(636, 170)
        Me.Buttonayudamoneda.Size = New System.Drawing.Size(24, 23)
        Me.Label80.Name = "Label80"
        Me.Label80.Text = "Moneda Predeterminada"
        Me.Label80.Location = New System.Drawing.Point(470, 200)
        Me.Label80.Size = New System.Drawing.Size(160, 20)
        Me.Txttipomonedaopciones.Name = "Txttipomonedaopciones"
        Me.Txttipomonedaopciones.Location = New System.Drawing.Point(636, 197)
        Me.Txttipomonedaopciones.Size = New System.Drawing.Size(130, 20)
        Me.Label81.Name = "Label81"
        Me.Label81.Text = "Imp. Factura Venta"
        Me.Label81.Location = New System.Drawing.Point(8, 227)
        Me.Label81.Size = New System.Drawing.Size(180, 20)
        Me.txtimpfacturaventa.Name = "txtimpfacturaventa"
        Me.txtimpfacturaventa.Location = New System.Drawing.Point(194, 224)
        Me.txtimpfacturaventa.Size = New System.Drawing.Size(200, 20)
        Me.Label82.Name = "Label82"
        Me.Label82.Text = "Puerto Saliente"
        Me.Label82.Location = New System.Drawing.Point(470, 227)
        Me.Label82.Size = New System.Drawing.Size(160, 20)
        Me.txtpuertosaliente.Name = "txtpuertosaliente"
        Me.txtpuertosaliente.Location = New System.Drawing.Point(636, 224)
        Me.txtpuertosaliente.Size = New System.Drawing.Size(80, 20)
        Me.ComboTipoConexBD.Name = "ComboTipoConexBD"
        Me.ComboTipoConexBD.Location = New System.Drawing.Point(636, 35)
        Me.ComboTipoConexBD.Size = New System.Drawing.Size(130, 21)
        Me.Label83.Name = "Label83"
        Me.Label83.Text = "Tipo Conexión BD"
        Me.Label83.Location = New System.Drawing.Point(470, 38)
        Me.Label83.Size = New System.Drawing.Size(160, 20)
        Me.LblCarpetaBD.Name = "LblCarpetaBD"
        Me.LblCarpetaBD.Text = "Carpeta BD Local"
        Me.LblCarpetaBD.Location = New System.Drawing.Point(470, 65)
        Me.LblCarpetaBD.Size = New System.Drawing.Size(160, 20)
        Me.TxtCarpetaBD.Name = "TxtCarpetaBD"
        Me.TxtCarpetaBD.Location = New System.Drawing.Point(636, 62)
        Me.TxtCarpetaBD.Size = New System.Drawing.Size(250, 20)
        Me.ButtonAyudaUbicacion.Name = "ButtonAyudaUbicacion"
        Me.ButtonAyudaUbicacion.Text = "..."
        Me.ButtonAyudaUbicacion.Location = New System.Drawing.Point(892, 62)
        Me.ButtonAyudaUbicacion.Size = New System.Drawing.Size(24, 23)
        Me.ComboTipoFVence.Name = "ComboTipoFVence"
        Me.ComboTipoFVence.Location = New System.Drawing.Point(194, 440)
        Me.ComboTipoFVence.Size = New System.Drawing.Size(130, 21)
        Me.Label84.Name = "Label84"
        Me.Label84.Text = "Tipo Fecha Vencimiento"
        Me.Label84.Location = New System.Drawing.Point(8, 443)
        Me.Label84.Size = New System.Drawing.Size(180, 20)
        Me.Label86.Name = "Label86"
        Me.Label86.Text = "Alias Sueldo Base"
        Me.Label86.Location = New System.Drawing.Point(8, 470)
        Me.Label86.Size = New System.Drawing.Size(180, 20)
        Me.TxtAliasSBase.Name = "TxtAliasSBase"
        Me.TxtAliasSBase.Location = New System.Drawing.Point(194, 467)
        Me.TxtAliasSBase.Size = New System.Drawing.Size(200, 20)
        Me.Label85.Name = "Label85"
        Me.Label85.Text = "Rango Fecha Pago"
        Me.Label85.Location = New System.Drawing.Point(8, 497)
        Me.Label85.Size = New System.Drawing.Size(180, 20)
        Me.TxtRangoFPago.Name = "TxtRangoFPago"
        Me.TxtRangoFPago.Location = New System.Drawing.Point(194, 494)
        Me.TxtRangoFPago.Size = New System.Drawing.Size(80, 20)
        Me.Label87.Name = "Label87"
        Me.Label87.Text = "Calendario"
        Me.Label87.Location = New System.Drawing.Point(470, 389)
        Me.Label87.Size = New System.Drawing.Size(300, 20)
        Me.ChkCalendario.Name = "ChkCalendario"
        Me.ChkCalendario.Text = "Usa Calendario"
        Me.ChkCalendario.Location = New System.Drawing.Point(470, 415)
        Me.ChkCalendario.Size = New System.Drawing.Size(160, 20)
        Me.PanelCalendario.Name = "PanelCalendario"
        Me.PanelCalendario.Location = New System.Drawing.Point(636, 409)
        Me.PanelCalendario.Size = New System.Drawing.Size(300, 32)
        Me.PanelCalendario.AutoScroll = True
        Me.ComboCtrlAsignaEP.Name = "ComboCtrlAsignaEP"
        Me.ComboCtrlAsignaEP.Location = New System.Drawing.Point(170, 4)
        Me.ComboCtrlAsignaEP.Size = New System.Drawing.Size(130, 21)
        Me.Label88.Name = "Label88"
        Me.Label88.Text = "Controla Asignación E.P."
        Me.Label88.Location = New System.Drawing.Point(4, 7)
        Me.Label88.Size = New System.Drawing.Size(160, 20)
        Me.TPFacElectronica.Name = "TPFacElectronica"
        Me.TPFacElectronica.Text = "Fac.Electronica"
        Me.TPFacElectronica.AutoScroll = True
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Location = New System.Drawing.Point(8, 8)
        Me.Panel9.Size = New System.Drawing.Size(944, 313)
        Me.Panel9.AutoScroll = True
        Me.ComboConNVenta.Name = "ComboConNVenta"
        Me.ComboConNVenta.Location = New System.Drawing.Point(194, 62)
        Me.ComboConNVenta.Size = New System.Drawing.Size(130, 21)
        Me.ComboActivarFElect.Name = "ComboActivarFElect"
        Me.ComboActivarFElect.Location = New System.Drawing.Point(194, 35)
        Me.ComboActivarFElect.Size = New System.Drawing.Size(130, 21)
        Me.ComboEsFElect.Name = "ComboEsFElect"
        Me.ComboEsFElect.Location = New System.Drawing.Point(194, 8)
        Me.ComboEsFElect.Size = New System.Drawing.Size(130, 21)
        Me.Label91.Name = "Label91"
        Me.Label91.Text = "Con Nota de Venta"
        Me.Label91.Location = New System.Drawing.Point(8, 65)
        Me.Label91.Size = New System.Drawing.Size(180, 20)
        Me.Label93.Name = "Label93"
        Me.Label93.Text = "Activar Fac.Electrónica"
        Me.Label93.Location = New System.Drawing.Point(8, 38)
        Me.Label93.Size = New System.Drawing.Size(180, 20)
        Me.Label97.Name = "Label97"
        Me.Label97.Text = "Es Fac.Electrónica"
        Me.Label97.Location = New System.Drawing.Point(8, 11)
        Me.Label97.Size = New System.Drawing.Size(180, 20)
        Me.Label98.Name = "Label98"
        Me.Label98.Text = "Correo"
        Me.Label98.Location = New System.Drawing.Point(8, 227)
        Me.Label98.Size = New System.Drawing.Size(180, 20)
        Me.ChkSSL.Name = "ChkSSL"
        Me.ChkSSL.Text = "SSL"
        Me.ChkSSL.Location = New System.Drawing.Point(194, 226)
        Me.ChkSSL.Size = New System.Drawing.Size(80, 20)
        Me.Label89.Name = "Label89"
        Me.Label89.Text = "Bloquea Anticipo"
        Me.Label89.Location = New System.Drawing.Point(8, 92)
        Me.Label89.Size = New System.Drawing.Size(180, 20)
        Me.ComboBloqAde.Name = "ComboBloqAde"
        Me.ComboBloqAde.Location = New System.Drawing.Point(194, 89)
        Me.ComboBloqAde.Size = New System.Drawing.Size(130, 21)
        Me.ComboBloqRet.Name = "ComboBloqRet"
        Me.ComboBloqRet.Location = New System.Drawing.Point(194, 116)
        Me.ComboBloqRet.Size = New System.Drawing.Size(130, 21)
        Me.Label90.Name = "Label90"
        Me.Label90.Text = "Bloquea Retención"
        Me.Label90.Location = New System.Drawing.Point(8, 119)
        Me.Label90.Size = New System.Drawing.Size(180, 20)
        Me.Label92.Name = "Label92"
        Me.Label92.Text = "Aprobación Facturas"
        Me.Label92.Location = New System.Drawing.Point(480, 11)
        Me.Label92.Size = New System.Drawing.Size(300, 20)
        Me.ComboAprobFacLiq.Name = "ComboAprobFacLiq"
        Me.ComboAprobFacLiq.Location = New System.Drawing.Point(666, 116)
        Me.ComboAprobFacLiq.Size = New System.Drawing.Size(130, 21)
        Me.ComboAprobFacAde.Name = "ComboAprobFacAde"
        Me.ComboAprobFacAde.Location = New System.Drawing.Point(666, 89)
        Me.ComboAprobFacAde.Size = New System.Drawing.Size(130, 21)
        Me.ComboAprobFacRet.Name = "ComboAprobFacRet"
        Me.ComboAprobFacRet.Location = New System.Drawing.Point(666, 62)
        Me.ComboAprobFacRet.Size = New System.Drawing.Size(130, 21)
        Me.ComboAprobFacEP.Name = "ComboAprobFacEP"
        Me.ComboAprobFacEP.Location = New System.Drawing.Point(666, 35)
        Me.ComboAprobFacEP.Size = New System.Drawing.Size(130, 21)
        Me.Label99.Name = "Label99"
        Me.Label99.Text = "Aprueba Fac. Liquidación"
        Me.Label99.Location = New System.Drawing.Point(480, 119)
        Me.Label99.Size = New System.Drawing.Size(180, 20)
        Me.Label96.Name = "Label96"
        Me.Label96.Text = "Aprueba Fac. Anticipo"
        Me.Label96.Location = New System.Drawing.Point(480, 92)
        Me.Label96.Size = New System.Drawing.Size(180, 20)
        Me.Label95.Name = "Label95"
        Me.Label95.Text = "Aprueba Fac. Retención"
        Me.Label95.Location = New System.Drawing.Point(480, 65)
        Me.Label95.Size = New System.Drawing.Size(180, 20)
        Me.Label94.Name = "Label94"
        Me.Label94.Text = "Aprueba Fac. E.P."
        Me.Label94.Location = New System.Drawing.Point(480, 38)
        Me.Label94.Size = New System.Drawing.Size(180, 20)
        Me.combocalcfin.Name = "combocalcfin"
        Me.combocalcfin.Location = New System.Drawing.Point(194, 143)
        Me.combocalcfin.Size = New System.Drawing.Size(130, 21)
        Me.Label100.Name = "Label100"
        Me.Label100.Text = "Calcula en Ficha"
        Me.Label100.Location = New System.Drawing.Point(8, 146)
        Me.Label100.Size = New System.Drawing.Size(180, 20)
        Me.ButtonAyudaRecBencina.Name = "ButtonAyudaRecBencina"
        Me.ButtonAyudaRecBencina.Text = "?"
        Me.ButtonAyudaRecBencina.Location = New System.Drawing.Point(772, 170)
        Me.ButtonAyudaRecBencina.Size = New System.Drawing.Size(24, 23)
        Me.TxtIdRec_Bencina.Name = "TxtIdRec_Bencina"
        Me.TxtIdRec_Bencina.Location = New System.Drawing.Point(666, 170)
        Me.TxtIdRec_Bencina.Size = New System.Drawing.Size(100, 20)
        Me.ButtonAyudaRecPetroleo.Name = "ButtonAyudaRecPetroleo"
        Me.ButtonAyudaRecPetroleo.Text = "?"
        Me.ButtonAyudaRecPetroleo.Location = New System.Drawing.Point(772, 197)
        Me.ButtonAyudaRecPetroleo.Size = New System.Drawing.Size(24, 23)
        Me.TxtIdRec_Petroleo.Name = "TxtIdRec_Petroleo"
        Me.TxtIdRec_Petroleo.Location = New System.Drawing.Point(666, 197)
        Me.TxtIdRec_Petroleo.Size = New System.Drawing.Size(100, 20)
        Me.Label102.Name = "Label102"
        Me.Label102.Text = "Recurso Bencina"
        Me.Label102.Location = New System.Drawing.Point(480, 173)
        Me.Label102.Size = New System.Drawing.Size(180, 20)
        Me.Label101.Name = "Label101"
        Me.Label101.Text = "Recurso Petróleo"
        Me.Label101.Location = New System.Drawing.Point(480, 200)
        Me.Label101.Size = New System.Drawing.Size(180, 20)
        Me.ComboEditaPrecBod.Name = "ComboEditaPrecBod"
        Me.ComboEditaPrecBod.Location = New System.Drawing.Point(194, 170)
        Me.ComboEditaPrecBod.Size = New System.Drawing.Size(130, 21)
        Me.Label103.Name = "Label103"
        Me.Label103.Text = "Label103"
        Me.Label103.Location = New System.Drawing.Point(8, 173)
        Me.Label103.Size = New System.Drawing.Size(180, 20)
        Me.Label104.Name = "Label104"
        Me.Label104.Text = "Imp. Voucher"
        Me.Label104.Location = New System.Drawing.Point(8, 200)
        Me.Label104.Size = New System.Drawing.Size(180, 20)
        Me.TxtImpVoucher.Name = "TxtImpVoucher"
        Me.TxtImpVoucher.Location = New System.Drawing.Point(194, 197)
        Me.TxtImpVoucher.Size = New System.Drawing.Size(200, 20)
        Me.ComboTratosFP.Name = "ComboTratosFP"
        Me.ComboTratosFP.Location = New System.Drawing.Point(194, 251)
        Me.ComboTratosFP.Size = New System.Drawing.Size(130, 21)
        Me.ComboSubcontratosFP.Name = "ComboSubcontratosFP"
        Me.ComboSubcontratosFP.Location = New System.Drawing.Point(194, 278)
        Me.ComboSubcontratosFP.Size = New System.Drawing.Size(130, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Venta Inmob."
        Me.TabPage1.AutoScroll = True
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Location = New System.Drawing.Point(8, 8)
        Me.Panel10.Size = New System.Drawing.Size(400, 313)
        Me.Panel10.AutoScroll = True
        Me.ComboVIRecCta.Name = "ComboVIRecCta"
        Me.ComboVIRecCta.Location = New System.Drawing.Point(194, 224)
        Me.ComboVIRecCta.Size = New System.Drawing.Size(60, 21)
        Me.TxtVIRecNiv5.Name = "TxtVIRecNiv5"
        Me.TxtVIRecNiv5.Location = New System.Drawing.Point(194, 197)
        Me.TxtVIRecNiv5.Size = New System.Drawing.Size(60, 20)
        Me.TxtVIRecNiv4.Name = "TxtVIRecNiv4"
        Me.TxtVIRecNiv4.Location = New System.Drawing.Point(194, 170)
        Me.TxtVIRecNiv4.Size = New System.Drawing.Size(60, 20)
        Me.TxtVIRecNiv3.Name = "TxtVIRecNiv3"
        Me.TxtVIRecNiv3.Location = New System.Drawing.Point(194, 143)
        Me.TxtVIRecNiv3.Size = New System.Drawing.Size(60, 20)
        Me.TxtVIRecNiv2.Name = "TxtVIRecNiv2"
        Me.TxtVIRecNiv2.Location = New System.Drawing.Point(194, 116)
        Me.TxtVIRecNiv2.Size = New System.Drawing.Size(60, 20)
        Me.Label107.Name = "Label107"
        Me.Label107.Text = "Largo Nivel 5"
        Me.Label107.Location = New System.Drawing.Point(8, 200)
        Me.Label107.Size = New System.Drawing.Size(180, 20)
        Me.Label108.Name = "Label108"
        Me.Label108.Text = "Largo Nivel 4"
        Me.Label108.Location = New System.Drawing.Point(8, 173)
        Me.Label108.Size = New System.Drawing.Size(180, 20)
        Me.Label109.Name = "Label109"
        Me.Label109.Text = "Largo Nivel 3"
        Me.Label109.Location = New System.Drawing.Point(8, 146)
        Me.Label109.Size = New System.Drawing.Size(180, 20)
        Me.Label110.Name = "Label110"
        Me.Label110.Text = "Largo Nivel 2"
        Me.Label110.Location = New System.Drawing.Point(8, 119)
        Me.Label110.Size = New System.Drawing.Size(180, 20)
        Me.ComboVIRecNiv.Name = "ComboVIRecNiv"
        Me.ComboVIRecNiv.Location = New System.Drawing.Point(194, 62)
        Me.ComboVIRecNiv.Size = New System.Drawing.Size(60, 21)
        Me.Label111.Name = "Label111"
        Me.Label111.Text = "Cantidad de Niveles"
        Me.Label111.Location = New System.Drawing.Point(8, 65)
        Me.Label111.Size = New System.Drawing.Size(180, 20)
        Me.TxtVIRecNiv1.Name = "TxtVIRecNiv1"
        Me.TxtVIRecNiv1.Location = New System.Drawing.Point(194, 89)
        Me.TxtVIRecNiv1.Size = New System.Drawing.Size(60, 20)
        Me.Label112.Name = "Label112"
        Me.Label112.Text = "Largo Nivel 1"
        Me.Label112.Location = New System.Drawing.Point(8, 92)
        Me.Label112.Size = New System.Drawing.Size(180, 20)
        Me.Label113.Name = "Label113"
        Me.Label113.Text = "Nivel Cuenta Recursos"
        Me.Label113.Location = New System.Drawing.Point(8, 227)
        Me.Label113.Size = New System.Drawing.Size(180, 20)
        Me.Label115.Name = "Label115"
        Me.Label115.Text = "Productos"
        Me.Label115.Location = New System.Drawing.Point(8, 254)
        Me.Label115.Size = New System.Drawing.Size(300, 20)
        Me.Label114.Name = "Label114"
        Me.Label114.Text = "Vendible"
        Me.Label114.Location = New System.Drawing.Point(8, 281)
        Me.Label114.Size = New System.Drawing.Size(180, 20)
        Me.ComboVendible.Name = "ComboVendible"
        Me.ComboVendible.Location = New System.Drawing.Point(194, 278)
        Me.ComboVendible.Size = New System.Drawing.Size(130, 21)
        Me.Label117.Name = "Label117"
        Me.Label117.Text = "Venta Inmobiliaria"
        Me.Label117.Location = New System.Drawing.Point(8, 11)
        Me.Label117.Size = New System.Drawing.Size(300, 20)
        Me.Label116.Name = "Label116"
        Me.Label116.Text = "Niveles de Productos"
        Me.Label116.Location = New System.Drawing.Point(8, 38)
        Me.Label116.Size = New System.Drawing.Size(300, 20)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Otros"
        Me.TabPage2.AutoScroll = True
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Location = New System.Drawing.Point(8, 8)
        Me.Panel11.Size = New System.Drawing.Size(964, 582)
        Me.Panel11.AutoScroll = True
        Me.Label118.Name = "Label118"
        Me.Label118.Text = "Cuentas Corrientes"
        Me.Label118.Location = New System.Drawing.Point(16, 7)
        Me.Label118.Size = New System.Drawing.Size(300, 20)
        Me.PanelNuevaCuenta.Name = "PanelNuevaCuenta"
        Me.PanelNuevaCuenta.Location = New System.Drawing.Point(8, 30)
        Me.PanelNuevaCuenta.Size = New System.Drawing.Size(656, 172)
        Me.PanelNuevaCuenta.AutoScroll = True
        Me.ButtonSalirPrestamo.Name = "ButtonSalirPrestamo"
        Me.ButtonSalirPrestamo.Text = "Salir"
        Me.ButtonSalirPrestamo.Location = New System.Drawing.Point(8, 6)
        Me.ButtonSalirPrestamo.Size = New System.Drawing.Size(80, 23)
        Me.ButtonGrabarCuenta.Name = "ButtonGrabarCuenta"
        Me.ButtonGrabarCuenta.Text = "Grabar"
        Me.ButtonGrabarCuenta.Location = New System.Drawing.Point(94, 6)
        Me.ButtonGrabarCuenta.Size = New System.Drawing.Size(80, 23)
        Me.Label161.Name = "Label161"
        Me.Label161.Text = "Cuenta Corriente"
        Me.Label161.Location = New System.Drawing.Point(180, 9)
        Me.Label161.Size = New System.Drawing.Size(150, 20)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Location = New System.Drawing.Point(336, 6)
        Me.PictureBox5.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Location = New System.Drawing.Point(366, 6)
        Me.PictureBox6.Size = New System.Drawing.Size(24, 20)
        Me.DGVCuentas.Name = "DGVCuentas"
        Me.DGVCuentas.Location = New System.Drawing.Point(8, 36)
        Me.DGVCuentas.Size = New System.Drawing.Size(640, 128)
        Me.PanelCuenta.Name = "PanelCuenta"
        Me.PanelCuenta.Location = New System.Drawing.Point(8, 208)
        Me.PanelCuenta.Size = New System.Drawing.Size(948, 228)
        Me.PanelCuenta.AutoScroll = True
        Me.ButtonCuentaBorrar.Name = "ButtonCuentaBorrar"
        Me.ButtonCuentaBorrar.Text = "Eliminar"
        Me.ButtonCuentaBorrar.Location = New System.Drawing.Point(180, 8)
        Me.ButtonCuentaBorrar.Size = New System.Drawing.Size(80, 23)
        Me.ButtonCuentaEditar.Name = "ButtonCuentaEditar"
        Me.ButtonCuentaEditar.Text = "Editar"
        Me.ButtonCuentaEditar.Location = New System.Drawing.Point(94, 8)
        Me.ButtonCuentaEditar.Size = New System.Drawing.Size(80, 23)
        Me.ButtonCuentaNuevo.Name = "ButtonCuentaNuevo"
        Me.ButtonCuentaNuevo.Text = "Nuevo"
        Me.ButtonCuentaNuevo.Location = New System.Drawing.Point(8, 8)
        Me.ButtonCuentaNuevo.Size = New System.Drawing.Size(80, 23)
        Me.TxtID.Name = "TxtID"
        Me.TxtID.Location = New System.Drawing.Point(266, 8)
        Me.TxtID.Size = New System.Drawing.Size(60, 20)
        Me.ButtonAyudaCuentaA.Name = "ButtonAyudaCuentaA"
        Me.ButtonAyudaCuentaA.Text = "?"
        Me.ButtonAyudaCuentaA.Location = New System.Drawing.Point(270, 35)
        Me.ButtonAyudaCuentaA.Size = New System.Drawing.Size(24, 23)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Location = New System.Drawing.Point(114, 35)
        Me.TxtCuenta.Size = New System.Drawing.Size(120, 20)
        Me.Label105.Name = "Label105"
        Me.Label105.Text = "Cuenta"
        Me.Label105.Location = New System.Drawing.Point(8, 38)
        Me.Label105.Size = New System.Drawing.Size(100, 20)
        Me.TxtNombreCuenta.Name = "TxtNombreCuenta"
        Me.TxtNombreCuenta.Location = New System.Drawing.Point(114, 62)
        Me.TxtNombreCuenta.Size = New System.Drawing.Size(250, 20)
        Me.ButtonAyudaCuenta.Name = "ButtonAyudaCuenta"
        Me.ButtonAyudaCuenta.Text = "?"
        Me.ButtonAyudaCuenta.Location = New System.Drawing.Point(240, 35)
        Me.ButtonAyudaCuenta.Size = New System.Drawing.Size(24, 23)
        Me.Label106.Name = "Label106"
        Me.Label106.Text = "Nombre Cuenta"
        Me.Label106.Location = New System.Drawing.Point(8, 65)
        Me.Label106.Size = New System.Drawing.Size(100, 20)
        Me.ComboSigno.Name = "ComboSigno"
        Me.ComboSigno.Location = New System.Drawing.Point(114, 89)
        Me.ComboSigno.Size = New System.Drawing.Size(50, 21)
        Me.Label119.Name = "Label119"
        Me.Label119.Text = "Signo"
        Me.Label119.Location = New System.Drawing.Point(8, 92)
        Me.Label119.Size = New System.Drawing.Size(100, 20)
        Me.Label122.Name = "Label122"
        Me.Label122.Text = "País y Moneda"
        Me.Label122.Location = New System.Drawing.Point(480, 11)
        Me.Label122.Size = New System.Drawing.Size(300, 20)
        Me.Label121.Name = "Label121"
        Me.Label121.Text = "Moneda"
        Me.Label121.Location = New System.Drawing.Point(480, 65)
        Me.Label121.Size = New System.Drawing.Size(170, 20)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.Location = New System.Drawing.Point(656, 62)
        Me.TxtMoneda.Size = New System.Drawing.Size(150, 20)
        Me.Label120.Name = "Label120"
        Me.Label120.Text = "País"
        Me.Label120.Location = New System.Drawing.Point(480, 38)
        Me.Label120.Size = New System.Drawing.Size(170, 20)
        Me.TxtPais.Name = "TxtPais"
        Me.TxtPais.Location = New System.Drawing.Point(656, 35)
        Me.TxtPais.Size = New System.Drawing.Size(150, 20)
        Me.TxtImpCotizacion.Name = "TxtImpCotizacion"
        Me.TxtImpCotizacion.Location = New System.Drawing.Point(656, 89)
        Me.TxtImpCotizacion.Size = New System.Drawing.Size(200, 20)
        Me.Label123.Name = "Label123"
        Me.Label123.Text = "Imp. Cotización"
        Me.Label123.Location = New System.Drawing.Point(480, 92)
        Me.Label123.Size = New System.Drawing.Size(170, 20)
        Me.ComboContUsaRef.Name = "ComboContUsaRef"
        Me.ComboContUsaRef.Location = New System.Drawing.Point(656, 143)
        Me.ComboContUsaRef.Size = New System.Drawing.Size(130, 21)
        Me.Label124.Name = "Label124"
        Me.Label124.Text = "Contabilidad usa Ref."
        Me.Label124.Location = New System.Drawing.Point(480, 146)
        Me.Label124.Size = New System.Drawing.Size(170, 20)
        Me.Label125.Name = "Label125"
        Me.Label125.Text = "Nombre C.R."
        Me.Label125.Location = New System.Drawing.Point(480, 119)
        Me.Label125.Size = New System.Drawing.Size(170, 20)
        Me.TxtNombreCR.Name = "TxtNombreCR"
        Me.TxtNombreCR.Location = New System.Drawing.Point(656, 116)
        Me.TxtNombreCR.Size = New System.Drawing.Size(150, 20)
        Me.ComboImpVoucherHojaContinua.Name = "ComboImpVoucherHojaContinua"
        Me.ComboImpVoucherHojaContinua.Location = New System.Drawing.Point(656, 170)
        Me.ComboImpVoucherHojaContinua.Size = New System.Drawing.Size(130, 21)
        Me.Label126.Name = "Label126"
        Me.Label126.Text = "Voucher Hoja Continua"
        Me.Label126.Location = New System.Drawing.Point(480, 173)
        Me.Label126.Size = New System.Drawing.Size(170, 20)
        Me.ButtonAyudaPais.Name = "ButtonAyudaPais"
        Me.ButtonAyudaPais.Text = "?"
        Me.ButtonAyudaPais.Location = New System.Drawing.Point(812, 35)
        Me.ButtonAyudaPais.Size = New System.Drawing.Size(24, 23)
        Me.ComboDigitaContDTE.Name = "ComboDigitaContDTE"
        Me.ComboDigitaContDTE.Location = New System.Drawing.Point(656, 197)
        Me.ComboDigitaContDTE.Size = New System.Drawing.Size(130, 21)
        Me.Label55.Name = "Label55"
        Me.Label55.Text = "Digita Contab. DTE"
        Me.Label55.Location = New System.Drawing.Point(480, 200)
        Me.Label55.Size = New System.Drawing.Size(170, 20)
        Me.ButtonImportaOtraEmp.Name = "ButtonImportaOtraEmp"
        Me.ButtonImportaOtraEmp.Text = "Importar"
        Me.ButtonImportaOtraEmp.Location = New System.Drawing.Point(8, 143)
        Me.ButtonImportaOtraEmp.Size = New System.Drawing.Size(80, 23)
        Me.PanelEmpresaOrigen.Name = "PanelEmpresaOrigen"
        Me.PanelEmpresaOrigen.Location = New System.Drawing.Point(672, 30)
        Me.PanelEmpresaOrigen.Size = New System.Drawing.Size(284, 172)
        Me.PanelEmpresaOrigen.AutoScroll = True
        Me.Label127.Name = "Label127"
        Me.Label127.Text = "Empresa Origen"
        Me.Label127.Location = New System.Drawing.Point(8, 63)
        Me.Label127.Size = New System.Drawing.Size(90, 20)
        Me.TxtEmpresaOrigen.Name = "TxtEmpresaOrigen"
        Me.TxtEmpresaOrigen.Location = New System.Drawing.Point(104, 60)
        Me.TxtEmpresaOrigen.Size = New System.Drawing.Size(120, 20)
        Me.btnOtraEmpresa.Name = "btnOtraEmpresa"
        Me.btnOtraEmpresa.Text = "?"
        Me.btnOtraEmpresa.Location = New System.Drawing.Point(230, 60)
        Me.btnOtraEmpresa.Size = New System.Drawing.Size(24, 23)
        Me.ButtonSalirImporta.Name = "ButtonSalirImporta"
        Me.ButtonSalirImporta.Text = "Salir"
        Me.ButtonSalirImporta.Location = New System.Drawing.Point(190, 87)
        Me.ButtonSalirImporta.Size = New System.Drawing.Size(80, 23)
        Me.btnImportaDesde.Name = "btnImportaDesde"
        Me.btnImportaDesde.Text = "Importar"
        Me.btnImportaDesde.Location = New System.Drawing.Point(104, 87)
        Me.btnImportaDesde.Size = New System.Drawing.Size(80, 23)
        Me.Label128.Name = "Label128"
        Me.Label128.Text = "Importa las Opciones"
        Me.Label128.Location = New System.Drawing.Point(8, 8)
        Me.Label128.Size = New System.Drawing.Size(200, 16)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Location = New System.Drawing.Point(214, 6)
        Me.PictureBox7.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Location = New System.Drawing.Point(244, 6)
        Me.PictureBox8.Size = New System.Drawing.Size(24, 24)
        Me.Label129.Name = "Label129"
        Me.Label129.Text = "de otra Empresa"
        Me.Label129.Location = New System.Drawing.Point(8, 24)
        Me.Label129.Size = New System.Drawing.Size(200, 16)
        Me.Label130.Name = "Label130"
        Me.Label130.Text = "del mismo Cliente"
        Me.Label130.Location = New System.Drawing.Point(8, 40)
        Me.Label130.Size = New System.Drawing.Size(200, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "Otras Opciones"
        Me.GroupBox1.Location = New System.Drawing.Point(8, 442)
        Me.GroupBox1.Size = New System.Drawing.Size(948, 132)
        Me.rbarm2.Name = "rbarm2"
        Me.rbarm2.Text = "Arma DTE Importador"
        Me.rbarm2.Location = New System.Drawing.Point(184, 22)
        Me.rbarm2.Size = New System.Drawing.Size(170, 20)
        Me.rbarm1.Name = "rbarm1"
        Me.rbarm1.Text = "Arma DTE Documento"
        Me.rbarm1.Location = New System.Drawing.Point(8, 22)
        Me.rbarm1.Size = New System.Drawing.Size(170, 20)
        Me.cbmonedaemp.Name = "cbmonedaemp"
        Me.cbmonedaemp.Location = New System.Drawing.Point(666, 101)
        Me.cbmonedaemp.Size = New System.Drawing.Size(130, 21)
        Me.ComboReplicaPersonas.Name = "ComboReplicaPersonas"
        Me.ComboReplicaPersonas.Location = New System.Drawing.Point(194, 47)
        Me.ComboReplicaPersonas.Size = New System.Drawing.Size(130, 21)
        Me.Label131.Name = "Label131"
        Me.Label131.Text = "Replica Personas"
        Me.Label131.Location = New System.Drawing.Point(8, 50)
        Me.Label131.Size = New System.Drawing.Size(180, 20)
        Me.ComboEditaUsuCotizacion.Name = "ComboEditaUsuCotizacion"
        Me.ComboEditaUsuCotizacion.Location = New System.Drawing.Point(194, 74)
        Me.ComboEditaUsuCotizacion.Size = New System.Drawing.Size(130, 21)
        Me.Label132.Name = "Label132"
        Me.Label132.Text = "Edita Usuario Cotización"
        Me.Label132.Location = New System.Drawing.Point(8, 77)
        Me.Label132.Size = New System.Drawing.Size(180, 20)
        Me.cbmonedaPais.Name = "cbmonedaPais"
        Me.cbmonedaPais.Location = New System.Drawing.Point(666, 74)
        Me.cbmonedaPais.Size = New System.Drawing.Size(130, 21)
        Me.comboAsignAreaPart.Name = "comboAsignAreaPart"
        Me.comboAsignAreaPart.Location = New System.Drawing.Point(194, 101)
        Me.comboAsignAreaPart.Size = New System.Drawing.Size(130, 21)
        Me.Label133.Name = "Label133"
        Me.Label133.Text = "Asigna Área Partida"
        Me.Label133.Location = New System.Drawing.Point(8, 104)
        Me.Label133.Size = New System.Drawing.Size(180, 20)
        Me.Label134.Name = "Label134"
        Me.Label134.Text = "Pie en Reserva"
        Me.Label134.Location = New System.Drawing.Point(480, 23)
        Me.Label134.Size = New System.Drawing.Size(180, 20)
        Me.ComboVIPieRes.Name = "ComboVIPieRes"
        Me.ComboVIPieRes.Location = New System.Drawing.Point(666, 20)
        Me.ComboVIPieRes.Size = New System.Drawing.Size(130, 21)
        Me.ComboRecuperaIVA.Name = "ComboRecuperaIVA"
        Me.ComboRecuperaIVA.Location = New System.Drawing.Point(666, 47)
        Me.ComboRecuperaIVA.Size = New System.Drawing.Size(130, 21)
        Me.Label135.Name = "Label135"
        Me.Label135.Text = "Label135"
        Me.Label135.Location = New System.Drawing.Point(480, 50)
        Me.Label135.Size = New System.Drawing.Size(180, 20)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Clasificadores"
        Me.TabPage3.AutoScroll = True
        Me.ID.Name = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.DataPropertyName = "ID"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Cuenta.Name = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.NombreCuenta.Name = "NombreCuenta"
        Me.NombreCuenta.HeaderText = "NombreCuenta"
        Me.NombreCuenta.DataPropertyName = "NombreCuenta"
        Me.Signo.Name = "Signo"
        Me.Signo.HeaderText = "Signo"
        Me.Signo.DataPropertyName = "Signo"
        Me.PanelClasif.Name = "PanelClasif"
        Me.PanelClasif.Location = New System.Drawing.Point(8, 8)
        Me.PanelClasif.Size = New System.Drawing.Size(116, 56)
        Me.PanelClasif.AutoScroll = True
        Me.PanelPetroleo.Name = "PanelPetroleo"
        Me.PanelPetroleo.Location = New System.Drawing.Point(8, 8)
        Me.PanelPetroleo.Size = New System.Drawing.Size(100, 40)
        Me.PanelPetroleo.AutoScroll = True
        Me.TabNotaDeVenta.Name = "TabNotaDeVenta"
        Me.TabNotaDeVenta.Text = "Nota de Venta"
        Me.TabNotaDeVenta.AutoScroll = True
        Me.Label141.Name = "Label141"
        Me.Label141.Text = "Nota de Venta"
        Me.Label141.Location = New System.Drawing.Point(24, 11)
        Me.Label141.Size = New System.Drawing.Size(300, 20)
        Me.ComboOCDesdeNV.Name = "ComboOCDesdeNV"
        Me.ComboOCDesdeNV.Location = New System.Drawing.Point(210, 35)
        Me.ComboOCDesdeNV.Size = New System.Drawing.Size(130, 21)
        Me.Label136.Name = "Label136"
        Me.Label136.Text = "OC desde Nota de Venta"
        Me.Label136.Location = New System.Drawing.Point(24, 38)
        Me.Label136.Size = New System.Drawing.Size(180, 20)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Location = New System.Drawing.Point(8, 62)
        Me.Panel6.Size = New System.Drawing.Size(960, 530)
        Me.Panel6.AutoScroll = True
        Me.PanelNuevaCC.Name = "PanelNuevaCC"
        Me.PanelNuevaCC.Location = New System.Drawing.Point(8, 48)
        Me.PanelNuevaCC.Size = New System.Drawing.Size(914, 180)
        Me.PanelNuevaCC.AutoScroll = True
        Me.txtIDcc.Name = "txtIDcc"
        Me.txtIDcc.Location = New System.Drawing.Point(396, 6)
        Me.txtIDcc.Size = New System.Drawing.Size(60, 20)
        Me.ButtonAyudaCCA.Name = "ButtonAyudaCCA"
        Me.ButtonAyudaCCA.Text = "?"
        Me.ButtonAyudaCCA.Location = New System.Drawing.Point(230, 33)
        Me.ButtonAyudaCCA.Size = New System.Drawing.Size(24, 23)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Location = New System.Drawing.Point(74, 33)
        Me.txtCC.Size = New System.Drawing.Size(120, 20)
        Me.Label137.Name = "Label137"
        Me.Label137.Text = "Cuenta"
        Me.Label137.Location = New System.Drawing.Point(8, 36)
        Me.Label137.Size = New System.Drawing.Size(60, 20)
        Me.txtNombreCC.Name = "txtNombreCC"
        Me.txtNombreCC.Location = New System.Drawing.Point(392, 33)
        Me.txtNombreCC.Size = New System.Drawing.Size(250, 20)
        Me.ButtonAyudaCC.Name = "ButtonAyudaCC"
        Me.ButtonAyudaCC.Text = "?"
        Me.ButtonAyudaCC.Location = New System.Drawing.Point(200, 33)
        Me.ButtonAyudaCC.Size = New System.Drawing.Size(24, 23)
        Me.Label138.Name = "Label138"
        Me.Label138.Text = "Nombre Cuenta"
        Me.Label138.Location = New System.Drawing.Point(286, 36)
        Me.Label138.Size = New System.Drawing.Size(100, 20)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Salir"
        Me.Button3.Location = New System.Drawing.Point(8, 6)
        Me.Button3.Size = New System.Drawing.Size(80, 23)
        Me.ButtonCCIgrabar.Name = "ButtonCCIgrabar"
        Me.ButtonCCIgrabar.Text = "Grabar"
        Me.ButtonCCIgrabar.Location = New System.Drawing.Point(94, 6)
        Me.ButtonCCIgrabar.Size = New System.Drawing.Size(80, 23)
        Me.Label139.Name = "Label139"
        Me.Label139.Text = "Cuenta Integral"
        Me.Label139.Location = New System.Drawing.Point(180, 9)
        Me.Label139.Size = New System.Drawing.Size(150, 20)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Location = New System.Drawing.Point(336, 6)
        Me.PictureBox9.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Location = New System.Drawing.Point(366, 6)
        Me.PictureBox10.Size = New System.Drawing.Size(24, 20)
        Me.DGVCCIntegrales.Name = "DGVCCIntegrales"
        Me.DGVCCIntegrales.Location = New System.Drawing.Point(8, 62)
        Me.DGVCCIntegrales.Size = New System.Drawing.Size(640, 112)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Location = New System.Drawing.Point(8, 8)
        Me.Panel13.Size = New System.Drawing.Size(660, 36)
        Me.Panel13.AutoScroll = True
        Me.ButtonCCIeliminar.Name = "ButtonCCIeliminar"
        Me.ButtonCCIeliminar.Text = "Eliminar"
        Me.ButtonCCIeliminar.Location = New System.Drawing.Point(336, 6)
        Me.ButtonCCIeliminar.Size = New System.Drawing.Size(80, 23)
        Me.ButtonCCIeditar.Name = "ButtonCCIeditar"
        Me.ButtonCCIeditar.Text = "Editar"
        Me.ButtonCCIeditar.Location = New System.Drawing.Point(250, 6)
        Me.ButtonCCIeditar.Size = New System.Drawing.Size(80, 23)
        Me.ButtonCCINuevo.Name = "ButtonCCINuevo"
        Me.ButtonCCINuevo.Text = "Nuevo"
        Me.ButtonCCINuevo.Location = New System.Drawing.Point(164, 6)
        Me.ButtonCCINuevo.Size = New System.Drawing.Size(80, 23)
        Me.Label140.Name = "Label140"
        Me.Label140.Text = "Ctas.Ctes. Integrales"
        Me.Label140.Location = New System.Drawing.Point(8, 9)
        Me.Label140.Size = New System.Drawing.Size(150, 20)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Location = New System.Drawing.Point(8, 230)
        Me.Panel12.Size = New System.Drawing.Size(944, 174)
        Me.Panel12.AutoScroll = True
        Me.comboDteAnalisis.Name = "comboDteAnalisis"
        Me.comboDteAnalisis.Location = New System.Drawing.Point(194, 62)
        Me.comboDteAnalisis.Size = New System.Drawing.Size(250, 21)
        Me.comboCantidadF.Name = "comboCantidadF"
        Me.comboCantidadF.Location = New System.Drawing.Point(194, 89)
        Me.comboCantidadF.Size = New System.Drawing.Size(130, 21)
        Me.Label146.Name = "Label146"
        Me.Label146.Text = "Cantidad por Fecha"
        Me.Label146.Location = New System.Drawing.Point(8, 92)
        Me.Label146.Size = New System.Drawing.Size(180, 20)
        Me.ComboVencimientoF.Name = "ComboVencimientoF"
        Me.ComboVencimientoF.Location = New System.Drawing.Point(666, 116)
        Me.ComboVencimientoF.Size = New System.Drawing.Size(130, 21)
        Me.Label145.Name = "Label145"
        Me.Label145.Text = "Muestra Vencimiento"
        Me.Label145.Location = New System.Drawing.Point(480, 119)
        Me.Label145.Size = New System.Drawing.Size(180, 20)
        Me.Label144.Name = "Label144"
        Me.Label144.Text = "Pago de DTE"
        Me.Label144.Location = New System.Drawing.Point(8, 65)
        Me.Label144.Size = New System.Drawing.Size(180, 20)
        Me.comboFDesde.Name = "comboFDesde"
        Me.comboFDesde.Location = New System.Drawing.Point(666, 62)
        Me.comboFDesde.Size = New System.Drawing.Size(130, 21)
        Me.Label143.Name = "Label143"
        Me.Label143.Text = "Muestra Fecha Desde"
        Me.Label143.Location = New System.Drawing.Point(480, 65)
        Me.Label143.Size = New System.Drawing.Size(180, 20)
        Me.ComboRefCC.Name = "ComboRefCC"
        Me.ComboRefCC.Location = New System.Drawing.Point(666, 8)
        Me.ComboRefCC.Size = New System.Drawing.Size(130, 21)
        Me.Label142.Name = "Label142"
        Me.Label142.Text = "Muestra Centro Costo"
        Me.Label142.Location = New System.Drawing.Point(480, 11)
        Me.Label142.Size = New System.Drawing.Size(180, 20)
        Me.comboPago.Name = "comboPago"
        Me.comboPago.Location = New System.Drawing.Point(194, 116)
        Me.comboPago.Size = New System.Drawing.Size(130, 21)
        Me.Label150.Name = "Label150"
        Me.Label150.Text = "Muestra Pago"
        Me.Label150.Location = New System.Drawing.Point(8, 119)
        Me.Label150.Size = New System.Drawing.Size(180, 20)
        Me.Cliente.Name = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.DataPropertyName = "Cliente"
        Me.ComboRefOc.Name = "ComboRefOc"
        Me.ComboRefOc.Location = New System.Drawing.Point(666, 35)
        Me.ComboRefOc.Size = New System.Drawing.Size(130, 21)
        Me.Label147.Name = "Label147"
        Me.Label147.Text = "Muestra Nro. OC"
        Me.Label147.Location = New System.Drawing.Point(480, 38)
        Me.Label147.Size = New System.Drawing.Size(180, 20)
        Me.ComboFeHasta.Name = "ComboFeHasta"
        Me.ComboFeHasta.Location = New System.Drawing.Point(666, 89)
        Me.ComboFeHasta.Size = New System.Drawing.Size(130, 21)
        Me.Label148.Name = "Label148"
        Me.Label148.Text = "Muestra Fecha Hasta"
        Me.Label148.Location = New System.Drawing.Point(480, 92)
        Me.Label148.Size = New System.Drawing.Size(180, 20)
        Me.Label149.Name = "Label149"
        Me.Label149.Text = "Notas de Venta"
        Me.Label149.Location = New System.Drawing.Point(8, 11)
        Me.Label149.Size = New System.Drawing.Size(180, 20)
        Me.ComboNotaVenta.Name = "ComboNotaVenta"
        Me.ComboNotaVenta.Location = New System.Drawing.Point(194, 8)
        Me.ComboNotaVenta.Size = New System.Drawing.Size(250, 21)
        Me.IDCC.Name = "IDCC"
        Me.IDCC.HeaderText = "IDCC"
        Me.IDCC.DataPropertyName = "IDCC"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Empresa"
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Empresa"
        Me.NCuenta.Name = "NCuenta"
        Me.NCuenta.HeaderText = "NCuenta"
        Me.NCuenta.DataPropertyName = "NCuenta"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Nombre"
        Me.Label153.Name = "Label153"
        Me.Label153.Text = "Muestra Flete"
        Me.Label153.Location = New System.Drawing.Point(8, 146)
        Me.Label153.Size = New System.Drawing.Size(180, 20)
        Me.ComboFlete.Name = "ComboFlete"
        Me.ComboFlete.Location = New System.Drawing.Point(194, 143)
        Me.ComboFlete.Size = New System.Drawing.Size(130, 21)
        Me.CboNombreObra.Name = "CboNombreObra"
        Me.CboNombreObra.Location = New System.Drawing.Point(194, 35)
        Me.CboNombreObra.Size = New System.Drawing.Size(130, 21)
        Me.Label154.Name = "Label154"
        Me.Label154.Text = "Nombre Obra/Sucursal"
        Me.Label154.Location = New System.Drawing.Point(8, 38)
        Me.Label154.Size = New System.Drawing.Size(180, 20)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Location = New System.Drawing.Point(8, 406)
        Me.Panel14.Size = New System.Drawing.Size(944, 120)
        Me.Panel14.AutoScroll = True
        Me.Label155.Name = "Label155"
        Me.Label155.Text = "Área y Partida"
        Me.Label155.Location = New System.Drawing.Point(8, 38)
        Me.Label155.Size = New System.Drawing.Size(100, 20)
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.Location = New System.Drawing.Point(200, 35)
        Me.TxtNombrePartida.Size = New System.Drawing.Size(250, 20)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.Location = New System.Drawing.Point(114, 8)
        Me.TxtCodigoArea.Size = New System.Drawing.Size(80, 20)
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.Location = New System.Drawing.Point(200, 8)
        Me.TxtNombreArea.Size = New System.Drawing.Size(250, 20)
        Me.Label156.Name = "Label156"
        Me.Label156.Text = "Área"
        Me.Label156.Location = New System.Drawing.Point(8, 11)
        Me.Label156.Size = New System.Drawing.Size(100, 20)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(456, 8)
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(24, 23)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Location = New System.Drawing.Point(114, 35)
        Me.TxtPartida.Size = New System.Drawing.Size(80, 20)
        Me.txtiddet.Name = "txtiddet"
        Me.txtiddet.Location = New System.Drawing.Point(456, 35)
        Me.txtiddet.Size = New System.Drawing.Size(50, 20)
        Me.Label151.Name = "Label151"
        Me.Label151.Text = "Muestra Nombre D.D."
        Me.Label151.Location = New System.Drawing.Point(8, 65)
        Me.Label151.Size = New System.Drawing.Size(180, 20)
        Me.ComboDD.Name = "ComboDD"
        Me.ComboDD.Location = New System.Drawing.Point(194, 62)
        Me.ComboDD.Size = New System.Drawing.Size(130, 21)
        Me.ComboAnosAnteriores.Name = "ComboAnosAnteriores"
        Me.ComboAnosAnteriores.Location = New System.Drawing.Point(194, 89)
        Me.ComboAnosAnteriores.Size = New System.Drawing.Size(60, 21)
        Me.Label152.Name = "Label152"
        Me.Label152.Text = "Años Anteriores"
        Me.Label152.Location = New System.Drawing.Point(8, 92)
        Me.Label152.Size = New System.Drawing.Size(180, 20)
        Me.ComboUsarCtasFavoritas.Name = "ComboUsarCtasFavoritas"
        Me.ComboUsarCtasFavoritas.Location = New System.Drawing.Point(706, 8)
        Me.ComboUsarCtasFavoritas.Size = New System.Drawing.Size(130, 21)
        Me.Label157.Name = "Label157"
        Me.Label157.Text = "Usar Cuentas Favoritas"
        Me.Label157.Location = New System.Drawing.Point(520, 11)
        Me.Label157.Size = New System.Drawing.Size(180, 20)
        Me.Label158.Name = "Label158"
        Me.Label158.Text = "Valida Inicio Partida"
        Me.Label158.Location = New System.Drawing.Point(520, 38)
        Me.Label158.Size = New System.Drawing.Size(180, 20)
        Me.ComboValidaIniPartida.Name = "ComboValidaIniPartida"
        Me.ComboValidaIniPartida.Location = New System.Drawing.Point(706, 35)
        Me.ComboValidaIniPartida.Size = New System.Drawing.Size(130, 21)
        Me.ComboValidaVoucherDesc.Name = "ComboValidaVoucherDesc"
        Me.ComboValidaVoucherDesc.Location = New System.Drawing.Point(706, 62)
        Me.ComboValidaVoucherDesc.Size = New System.Drawing.Size(130, 21)
        Me.Label159.Name = "Label159"
        Me.Label159.Text = "Valida Voucher Descuadrado"
        Me.Label159.Location = New System.Drawing.Point(520, 65)
        Me.Label159.Size = New System.Drawing.Size(180, 20)
        Me.Controls.Add(Me.TabControlOpc)
        Me.TabControlOpc.Controls.Add(Me.TPGeneral)
        Me.TabControlOpc.Controls.Add(Me.TPRecursos)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.TabControlOpc.Controls.Add(Me.TPPartidas)
        Me.TabControlOpc.Controls.Add(Me.TPContabilidad)
        Me.TabControlOpc.Controls.Add(Me.TPCompras)
        Me.TPGeneral.Controls.Add(Me.Panel1)
        Me.Panel1.Controls.Add(Me.TxtGralContacto)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboGralAprob)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.TPRecursos.Controls.Add(Me.Panel2)
        Me.Panel2.Controls.Add(Me.TxtRecNiv5)
        Me.Panel2.Controls.Add(Me.TxtRecNiv4)
        Me.Panel2.Controls.Add(Me.TxtRecNiv3)
        Me.Panel2.Controls.Add(Me.TxtRecNiv2)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.ComboRecNiv)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TxtRecNiv1)
        Me.TPPartidas.Controls.Add(Me.Panel3)
        Me.Panel3.Controls.Add(Me.TxtParNiv5)
        Me.Panel3.Controls.Add(Me.TxtParNiv4)
        Me.Panel3.Controls.Add(Me.TxtParNiv3)
        Me.Panel3.Controls.Add(Me.TxtParNiv2)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.ComboParNiv)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.TxtParNiv1)
        Me.TPContabilidad.Controls.Add(Me.Panel4)
        Me.Panel4.Controls.Add(Me.TxtConNiv5)
        Me.Panel4.Controls.Add(Me.TxtConNiv4)
        Me.Panel4.Controls.Add(Me.TxtConNiv3)
        Me.Panel4.Controls.Add(Me.TxtConNiv2)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.ComboConNiv)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.TxtConNiv1)
        Me.TPCompras.Controls.Add(Me.Panel5)
        Me.Panel5.Controls.Add(Me.ComboValidaOCVT)
        Me.Panel5.Controls.Add(Me.ComboValidaOCVV)
        Me.Panel5.Controls.Add(Me.ComboValidaOCVC)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.ComboRecCta)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.ComboConNiv8)
        Me.Panel5.Controls.Add(Me.ComboConNiv7)
        Me.Panel5.Controls.Add(Me.ComboConNiv6)
        Me.Panel5.Controls.Add(Me.ComboConNiv5)
        Me.Panel5.Controls.Add(Me.ComboConNiv4)
        Me.Panel5.Controls.Add(Me.ComboConNiv3)
        Me.Panel5.Controls.Add(Me.ComboConNiv2)
        Me.Panel5.Controls.Add(Me.ComboConNiv1)
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.Label32)
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.Label29)
        Me.Panel5.Controls.Add(Me.Label28)
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.Label36)
        Me.Panel5.Controls.Add(Me.TxtRetConstructora)
        Me.Panel5.Controls.Add(Me.TxtRetencion)
        Me.Panel5.Controls.Add(Me.TxtIVA)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.TxtNotasOC)
        Me.Panel5.Controls.Add(Me.TxtSMTPSaliente)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Controls.Add(Me.TxtCorreoSaliente)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.TxtClaveSaliente)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Controls.Add(Me.ComboConValidaV)
        Me.TabControlOpc.Controls.Add(Me.TPCostos)
        Me.TPCostos.Controls.Add(Me.PanelClasificador)
        Me.PanelClasificador.Controls.Add(Me.TxtNombreCuentaCostos)
        Me.PanelClasificador.Controls.Add(Me.ButtonAyudaCuentaCostosA)
        Me.PanelClasificador.Controls.Add(Me.TxtCuentaCostos)
        Me.PanelClasificador.Controls.Add(Me.ButtonAyudaCuentaCostos)
        Me.PanelClasificador.Controls.Add(Me.Label45)
        Me.PanelClasificador.Controls.Add(Me.ComboTratamientoCosto)
        Me.PanelClasificador.Controls.Add(Me.Label40)
        Me.PanelClasificador.Controls.Add(Me.ComboValidaGDVT)
        Me.PanelClasificador.Controls.Add(Me.Label46)
        Me.PanelClasificador.Controls.Add(Me.Label47)
        Me.PanelClasificador.Controls.Add(Me.ComboTipoPrecioBodega)
        Me.PanelClasificador.Controls.Add(Me.Label48)
        Me.TabControlOpc.Controls.Add(Me.TPImpresiones)
        Me.TPImpresiones.Controls.Add(Me.Panel7)
        Me.Panel7.Controls.Add(Me.Label50)
        Me.Panel7.Controls.Add(Me.Label49)
        Me.Panel7.Controls.Add(Me.TxtImpFacIvaRet)
        Me.Panel7.Controls.Add(Me.TxtNombreCuentaFacAdelantoEP)
        Me.Panel7.Controls.Add(Me.ButtonAyudaCuentaFacAdelantoEPA)
        Me.Panel7.Controls.Add(Me.TxtCuentaFacAdelantoEP)
        Me.Panel7.Controls.Add(Me.ButtonAyudaCuentaFacAdelantoEP)
        Me.Panel7.Controls.Add(Me.Label51)
        Me.Panel7.Controls.Add(Me.ButtonAyudaClasificadorCuentaFacAdelantoEP)
        Me.Panel7.Controls.Add(Me.Label52)
        Me.Panel7.Controls.Add(Me.TxtClasificadorCuentaAdelantoEP)
        Me.Panel7.Controls.Add(Me.ComboRepetirNroDoc)
        Me.Panel7.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Panel7.Controls.Add(Me.Label53)
        Me.Panel7.Controls.Add(Me.TxtImpOCompra)
        Me.Panel7.Controls.Add(Me.ComboStockNegativo)
        Me.Panel7.Controls.Add(Me.Label56)
        Me.TabControlOpc.Controls.Add(Me.TPPredefinidos)
        Me.TPPredefinidos.Controls.Add(Me.Panel8)
        Me.Panel8.Controls.Add(Me.Label59)
        Me.Panel8.Controls.Add(Me.Label60)
        Me.Panel8.Controls.Add(Me.TxtDefNombreClase)
        Me.Panel8.Controls.Add(Me.ComboExigeObraInfBodega)
        Me.Panel8.Controls.Add(Me.LabelExigeObra)
        Me.Panel8.Controls.Add(Me.TxtBodCentral)
        Me.Panel8.Controls.Add(Me.Label57)
        Me.Panel8.Controls.Add(Me.ComboTipoCalculoPU)
        Me.Panel8.Controls.Add(Me.Label58)
        Me.Panel8.Controls.Add(Me.Label61)
        Me.Panel8.Controls.Add(Me.TxtImpCuadroComparativo)
        Me.Panel8.Controls.Add(Me.Label64)
        Me.Panel8.Controls.Add(Me.TxtDefNombrePartida)
        Me.Panel8.Controls.Add(Me.Label62)
        Me.Panel8.Controls.Add(Me.TxtDefNombreGrupo)
        Me.Panel8.Controls.Add(Me.Label63)
        Me.Panel8.Controls.Add(Me.ButtonConeccion)
        Me.Panel8.Controls.Add(Me.ComboCAdicionalesOC)
        Me.Panel8.Controls.Add(Me.Label65)
        Me.Panel8.Controls.Add(Me.Label67)
        Me.Panel8.Controls.Add(Me.Label66)
        Me.Panel8.Controls.Add(Me.TxtPorcDesviacionOC)
        Me.Panel8.Controls.Add(Me.TxtCantUbic1Part)
        Me.Panel8.Controls.Add(Me.Label68)
        Me.Panel8.Controls.Add(Me.ComboModificaVouchersAut)
        Me.Panel8.Controls.Add(Me.Label69)
        Me.Panel8.Controls.Add(Me.ComboModificaCRObra)
        Me.Panel8.Controls.Add(Me.Label70)
        Me.Panel8.Controls.Add(Me.Label72)
        Me.Panel8.Controls.Add(Me.Label71)
        Me.Panel8.Controls.Add(Me.TxtUbicDoctoPredet)
        Me.Panel8.Controls.Add(Me.ButtonAyudaUbic)
        Me.Panel8.Controls.Add(Me.ComboTrataAnticipo)
        Me.Panel8.Controls.Add(Me.Label73)
        Me.Panel8.Controls.Add(Me.Label75)
        Me.Panel8.Controls.Add(Me.ComboComprasFP)
        Me.Panel8.Controls.Add(Me.Label74)
        Me.Panel8.Controls.Add(Me.ButtonAyudaClasificadorCuentaFacRetencEP)
        Me.Panel8.Controls.Add(Me.Label76)
        Me.Panel8.Controls.Add(Me.TxtClasificadorCuentaRetencEP)
        Me.Panel8.Controls.Add(Me.TxtNombreCuentaFacRetencEP)
        Me.Panel8.Controls.Add(Me.ButtonAyudaCuentaFacRetencEPA)
        Me.Panel8.Controls.Add(Me.TxtCuentaFacRetencEP)
        Me.Panel8.Controls.Add(Me.ButtonAyudaCuentaFacRetencEP)
        Me.Panel8.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.PictureBox4)
        Me.Panel8.Controls.Add(Me.Label79)
        Me.Panel8.Controls.Add(Me.Label78)
        Me.Panel8.Controls.Add(Me.Buttonayudamoneda)
        Me.Panel8.Controls.Add(Me.Label80)
        Me.Panel8.Controls.Add(Me.Txttipomonedaopciones)
        Me.Panel8.Controls.Add(Me.Label81)
        Me.Panel8.Controls.Add(Me.txtimpfacturaventa)
        Me.Panel8.Controls.Add(Me.Label82)
        Me.Panel8.Controls.Add(Me.txtpuertosaliente)
        Me.Panel8.Controls.Add(Me.ComboTipoConexBD)
        Me.Panel8.Controls.Add(Me.Label83)
        Me.Panel8.Controls.Add(Me.LblCarpetaBD)
        Me.Panel8.Controls.Add(Me.TxtCarpetaBD)
        Me.Panel8.Controls.Add(Me.ButtonAyudaUbicacion)
        Me.Panel8.Controls.Add(Me.ComboTipoFVence)
        Me.Panel8.Controls.Add(Me.Label84)
        Me.Panel8.Controls.Add(Me.Label86)
        Me.Panel8.Controls.Add(Me.TxtAliasSBase)
        Me.Panel8.Controls.Add(Me.Label85)
        Me.Panel8.Controls.Add(Me.TxtRangoFPago)
        Me.Panel8.Controls.Add(Me.Label87)
        Me.Panel8.Controls.Add(Me.ChkCalendario)
        Me.Panel8.Controls.Add(Me.PanelCalendario)
        Me.PanelCalendario.Controls.Add(Me.ComboCtrlAsignaEP)
        Me.PanelCalendario.Controls.Add(Me.Label88)
        Me.TabControlOpc.Controls.Add(Me.TPFacElectronica)
        Me.TPFacElectronica.Controls.Add(Me.Panel9)
        Me.Panel9.Controls.Add(Me.ComboConNVenta)
        Me.Panel9.Controls.Add(Me.ComboActivarFElect)
        Me.Panel9.Controls.Add(Me.ComboEsFElect)
        Me.Panel9.Controls.Add(Me.Label91)
        Me.Panel9.Controls.Add(Me.Label93)
        Me.Panel9.Controls.Add(Me.Label97)
        Me.Panel9.Controls.Add(Me.Label98)
        Me.Panel9.Controls.Add(Me.ChkSSL)
        Me.Panel9.Controls.Add(Me.Label89)
        Me.Panel9.Controls.Add(Me.ComboBloqAde)
        Me.Panel9.Controls.Add(Me.ComboBloqRet)
        Me.Panel9.Controls.Add(Me.Label90)
        Me.Panel9.Controls.Add(Me.Label92)
        Me.Panel9.Controls.Add(Me.ComboAprobFacLiq)
        Me.Panel9.Controls.Add(Me.ComboAprobFacAde)
        Me.Panel9.Controls.Add(Me.ComboAprobFacRet)
        Me.Panel9.Controls.Add(Me.ComboAprobFacEP)
        Me.Panel9.Controls.Add(Me.Label99)
        Me.Panel9.Controls.Add(Me.Label96)
        Me.Panel9.Controls.Add(Me.Label95)
        Me.Panel9.Controls.Add(Me.Label94)
        Me.Panel9.Controls.Add(Me.combocalcfin)
        Me.Panel9.Controls.Add(Me.Label100)
        Me.Panel9.Controls.Add(Me.ButtonAyudaRecBencina)
        Me.Panel9.Controls.Add(Me.TxtIdRec_Bencina)
        Me.Panel9.Controls.Add(Me.ButtonAyudaRecPetroleo)
        Me.Panel9.Controls.Add(Me.TxtIdRec_Petroleo)
        Me.Panel9.Controls.Add(Me.Label102)
        Me.Panel9.Controls.Add(Me.Label101)
        Me.Panel9.Controls.Add(Me.ComboEditaPrecBod)
        Me.Panel9.Controls.Add(Me.Label103)
        Me.Panel9.Controls.Add(Me.Label104)
        Me.Panel9.Controls.Add(Me.TxtImpVoucher)
        Me.Panel9.Controls.Add(Me.ComboTratosFP)
        Me.Panel9.Controls.Add(Me.ComboSubcontratosFP)
        Me.Panel9.Controls.Add(New System.Windows.Forms.Label With {.Text = "Tratos FP", .Location = New System.Drawing.Point(8, 254), .Size = New System.Drawing.Size(180, 20)})
        Me.Panel9.Controls.Add(New System.Windows.Forms.Label With {.Text = "Subcontratos FP", .Location = New System.Drawing.Point(8, 281), .Size = New System.Drawing.Size(180, 20)})
        Me.TabControlOpc.Controls.Add(Me.TabPage1)
        Me.TabPage1.Controls.Add(Me.Panel10)
        Me.Panel10.Controls.Add(Me.ComboVIRecCta)
        Me.Panel10.Controls.Add(Me.TxtVIRecNiv5)
        Me.Panel10.Controls.Add(Me.TxtVIRecNiv4)
        Me.Panel10.Controls.Add(Me.TxtVIRecNiv3)
        Me.Panel10.Controls.Add(Me.TxtVIRecNiv2)
        Me.Panel10.Controls.Add(Me.Label107)
        Me.Panel10.Controls.Add(Me.Label108)
        Me.Panel10.Controls.Add(Me.Label109)
        Me.Panel10.Controls.Add(Me.Label110)
        Me.Panel10.Controls.Add(Me.ComboVIRecNiv)
        Me.Panel10.Controls.Add(Me.Label111)
        Me.Panel10.Controls.Add(Me.TxtVIRecNiv1)
        Me.Panel10.Controls.Add(Me.Label112)
        Me.Panel10.Controls.Add(Me.Label113)
        Me.Panel10.Controls.Add(Me.Label115)
        Me.Panel10.Controls.Add(Me.Label114)
        Me.Panel10.Controls.Add(Me.ComboVendible)
        Me.Panel10.Controls.Add(Me.Label117)
        Me.Panel10.Controls.Add(Me.Label116)
        Me.TabControlOpc.Controls.Add(Me.TabPage2)
        Me.TabPage2.Controls.Add(Me.Panel11)
        Me.Panel11.Controls.Add(Me.Label118)
        Me.Panel11.Controls.Add(Me.PanelNuevaCuenta)
        Me.PanelNuevaCuenta.Controls.Add(Me.ButtonSalirPrestamo)
        Me.PanelNuevaCuenta.Controls.Add(Me.ButtonGrabarCuenta)
        Me.PanelNuevaCuenta.Controls.Add(Me.Label161)
        Me.PanelNuevaCuenta.Controls.Add(Me.PictureBox5)
        Me.PanelNuevaCuenta.Controls.Add(Me.PictureBox6)
        Me.PanelNuevaCuenta.Controls.Add(Me.DGVCuentas)
        Me.Panel11.Controls.Add(Me.PanelCuenta)
        Me.PanelCuenta.Controls.Add(Me.ButtonCuentaBorrar)
        Me.PanelCuenta.Controls.Add(Me.ButtonCuentaEditar)
        Me.PanelCuenta.Controls.Add(Me.ButtonCuentaNuevo)
        Me.PanelCuenta.Controls.Add(Me.TxtID)
        Me.PanelCuenta.Controls.Add(Me.ButtonAyudaCuentaA)
        Me.PanelCuenta.Controls.Add(Me.TxtCuenta)
        Me.PanelCuenta.Controls.Add(Me.Label105)
        Me.PanelCuenta.Controls.Add(Me.TxtNombreCuenta)
        Me.PanelCuenta.Controls.Add(Me.ButtonAyudaCuenta)
        Me.PanelCuenta.Controls.Add(Me.Label106)
        Me.PanelCuenta.Controls.Add(Me.ComboSigno)
        Me.PanelCuenta.Controls.Add(Me.Label119)
        Me.PanelCuenta.Controls.Add(Me.Label122)
        Me.PanelCuenta.Controls.Add(Me.Label121)
        Me.PanelCuenta.Controls.Add(Me.TxtMoneda)
        Me.PanelCuenta.Controls.Add(Me.Label120)
        Me.PanelCuenta.Controls.Add(Me.TxtPais)
        Me.PanelCuenta.Controls.Add(Me.TxtImpCotizacion)
        Me.PanelCuenta.Controls.Add(Me.Label123)
        Me.PanelCuenta.Controls.Add(Me.ComboContUsaRef)
        Me.PanelCuenta.Controls.Add(Me.Label124)
        Me.PanelCuenta.Controls.Add(Me.Label125)
        Me.PanelCuenta.Controls.Add(Me.TxtNombreCR)
        Me.PanelCuenta.Controls.Add(Me.ComboImpVoucherHojaContinua)
        Me.PanelCuenta.Controls.Add(Me.Label126)
        Me.PanelCuenta.Controls.Add(Me.ButtonAyudaPais)
        Me.PanelCuenta.Controls.Add(Me.ComboDigitaContDTE)
        Me.PanelCuenta.Controls.Add(Me.Label55)
        Me.PanelCuenta.Controls.Add(Me.ButtonImportaOtraEmp)
        Me.Panel11.Controls.Add(Me.PanelEmpresaOrigen)
        Me.PanelEmpresaOrigen.Controls.Add(Me.Label127)
        Me.PanelEmpresaOrigen.Controls.Add(Me.TxtEmpresaOrigen)
        Me.PanelEmpresaOrigen.Controls.Add(Me.btnOtraEmpresa)
        Me.PanelEmpresaOrigen.Controls.Add(Me.ButtonSalirImporta)
        Me.PanelEmpresaOrigen.Controls.Add(Me.btnImportaDesde)
        Me.PanelEmpresaOrigen.Controls.Add(Me.Label128)
        Me.PanelEmpresaOrigen.Controls.Add(Me.PictureBox7)
        Me.PanelEmpresaOrigen.Controls.Add(Me.PictureBox8)
        Me.PanelEmpresaOrigen.Controls.Add(Me.Label129)
        Me.PanelEmpresaOrigen.Controls.Add(Me.Label130)
        Me.Panel11.Controls.Add(Me.GroupBox1)
        Me.GroupBox1.Controls.Add(Me.rbarm2)
        Me.GroupBox1.Controls.Add(Me.rbarm1)
        Me.GroupBox1.Controls.Add(Me.cbmonedaemp)
        Me.GroupBox1.Controls.Add(Me.ComboReplicaPersonas)
        Me.GroupBox1.Controls.Add(Me.Label131)
        Me.GroupBox1.Controls.Add(Me.ComboEditaUsuCotizacion)
        Me.GroupBox1.Controls.Add(Me.Label132)
        Me.GroupBox1.Controls.Add(Me.cbmonedaPais)
        Me.GroupBox1.Controls.Add(New System.Windows.Forms.Label With {.Text = "Moneda País", .Location = New System.Drawing.Point(480, 77), .Size = New System.Drawing.Size(180, 20)})
        Me.GroupBox1.Controls.Add(New System.Windows.Forms.Label With {.Text = "Moneda Empresa", .Location = New System.Drawing.Point(480, 104), .Size = New System.Drawing.Size(180, 20)})
        Me.GroupBox1.Controls.Add(Me.comboAsignAreaPart)
        Me.GroupBox1.Controls.Add(Me.Label133)
        Me.GroupBox1.Controls.Add(Me.Label134)
        Me.GroupBox1.Controls.Add(Me.ComboVIPieRes)
        Me.GroupBox1.Controls.Add(Me.ComboRecuperaIVA)
        Me.GroupBox1.Controls.Add(Me.Label135)
        Me.TabControlOpc.Controls.Add(Me.TabPage3)
        Me.TabPage3.Controls.Add(Me.PanelClasif)
        Me.PanelClasif.Controls.Add(Me.PanelPetroleo)
        Me.TabControlOpc.Controls.Add(Me.TabNotaDeVenta)
        Me.TabNotaDeVenta.Controls.Add(Me.Label141)
        Me.TabNotaDeVenta.Controls.Add(Me.ComboOCDesdeNV)
        Me.TabNotaDeVenta.Controls.Add(Me.Label136)
        Me.TabNotaDeVenta.Controls.Add(Me.Panel6)
        Me.Panel6.Controls.Add(Me.PanelNuevaCC)
        Me.PanelNuevaCC.Controls.Add(Me.txtIDcc)
        Me.PanelNuevaCC.Controls.Add(Me.ButtonAyudaCCA)
        Me.PanelNuevaCC.Controls.Add(Me.txtCC)
        Me.PanelNuevaCC.Controls.Add(Me.Label137)
        Me.PanelNuevaCC.Controls.Add(Me.txtNombreCC)
        Me.PanelNuevaCC.Controls.Add(Me.ButtonAyudaCC)
        Me.PanelNuevaCC.Controls.Add(Me.Label138)
        Me.PanelNuevaCC.Controls.Add(Me.Button3)
        Me.PanelNuevaCC.Controls.Add(Me.ButtonCCIgrabar)
        Me.PanelNuevaCC.Controls.Add(Me.Label139)
        Me.PanelNuevaCC.Controls.Add(Me.PictureBox9)
        Me.PanelNuevaCC.Controls.Add(Me.PictureBox10)
        Me.PanelNuevaCC.Controls.Add(Me.DGVCCIntegrales)
        Me.Panel6.Controls.Add(Me.Panel13)
        Me.Panel13.Controls.Add(Me.ButtonCCIeliminar)
        Me.Panel13.Controls.Add(Me.ButtonCCIeditar)
        Me.Panel13.Controls.Add(Me.ButtonCCINuevo)
        Me.Panel13.Controls.Add(Me.Label140)
        Me.Panel6.Controls.Add(Me.Panel12)
        Me.Panel12.Controls.Add(Me.comboDteAnalisis)
        Me.Panel12.Controls.Add(Me.comboCantidadF)
        Me.Panel12.Controls.Add(Me.Label146)
        Me.Panel12.Controls.Add(Me.ComboVencimientoF)
        Me.Panel12.Controls.Add(Me.Label145)
        Me.Panel12.Controls.Add(Me.Label144)
        Me.Panel12.Controls.Add(Me.comboFDesde)
        Me.Panel12.Controls.Add(Me.Label143)
        Me.Panel12.Controls.Add(Me.ComboRefCC)
        Me.Panel12.Controls.Add(Me.Label142)
        Me.Panel12.Controls.Add(Me.comboPago)
        Me.Panel12.Controls.Add(Me.Label150)
        Me.Panel12.Controls.Add(Me.ComboRefOc)
        Me.Panel12.Controls.Add(Me.Label147)
        Me.Panel12.Controls.Add(Me.ComboFeHasta)
        Me.Panel12.Controls.Add(Me.Label148)
        Me.Panel12.Controls.Add(Me.Label149)
        Me.Panel12.Controls.Add(Me.ComboNotaVenta)
        Me.Panel12.Controls.Add(Me.Label153)
        Me.Panel12.Controls.Add(Me.ComboFlete)
        Me.Panel12.Controls.Add(Me.CboNombreObra)
        Me.Panel12.Controls.Add(Me.Label154)
        Me.Panel6.Controls.Add(Me.Panel14)
        Me.Panel14.Controls.Add(Me.Label155)
        Me.Panel14.Controls.Add(Me.TxtNombrePartida)
        Me.Panel14.Controls.Add(Me.TxtCodigoArea)
        Me.Panel14.Controls.Add(Me.TxtNombreArea)
        Me.Panel14.Controls.Add(Me.Label156)
        Me.Panel14.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.Panel14.Controls.Add(Me.TxtPartida)
        Me.Panel14.Controls.Add(Me.txtiddet)
        Me.Panel14.Controls.Add(Me.Label151)
        Me.Panel14.Controls.Add(Me.ComboDD)
        Me.Panel14.Controls.Add(Me.ComboAnosAnteriores)
        Me.Panel14.Controls.Add(Me.Label152)
        Me.Panel14.Controls.Add(Me.ComboUsarCtasFavoritas)
        Me.Panel14.Controls.Add(Me.Label157)
        Me.Panel14.Controls.Add(Me.Label158)
        Me.Panel14.Controls.Add(Me.ComboValidaIniPartida)
        Me.Panel14.Controls.Add(Me.ComboValidaVoucherDesc)
        Me.Panel14.Controls.Add(Me.Label159)
        Me.DGVCuentas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Empresa, Me.Cuenta, Me.NombreCuenta, Me.Signo})
        Me.DGVCCIntegrales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cliente, Me.IDCC, Me.DataGridViewTextBoxColumn2, Me.NCuenta, Me.DataGridViewTextBoxColumn5})
        Me.ClientSize = New System.Drawing.Size(1000, 674)
        Me.Name = "FormOpciones"
        Me.Text = "Opciones"
        Me.AutoScroll = True
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
