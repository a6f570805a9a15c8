Partial Class FormERemPreFicha
    Inherits System.Windows.Forms.Form

    'Creates the controls the other parts declare and lays them out.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControlFicha = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PanelRut = New System.Windows.Forms.Panel
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.lblRut = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.PanelPersonal = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label133 = New System.Windows.Forms.Label
        Me.ComboBoxEsContratoAdicional = New System.Windows.Forms.ComboBox
        Me.TxtCresultado = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.ButtonAyudaCargo = New System.Windows.Forms.Button
        Me.ButtonAyudaLabor = New System.Windows.Forms.Button
        Me.TxtCargo1 = New System.Windows.Forms.TextBox
        Me.TxtLabor = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.PanelPersonal1 = New System.Windows.Forms.Panel
        Me.txtPais = New System.Windows.Forms.TextBox
        Me.Pais = New System.Windows.Forms.Label
        Me.TxtTelefono = New System.Windows.Forms.TextBox
        Me.txtIdSucursal = New System.Windows.Forms.TextBox
        Me.ButtonAyudaSuc = New System.Windows.Forms.Button
        Me.Label132 = New System.Windows.Forms.Label
        Me.TxtCelular = New System.Windows.Forms.TextBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.TxtEmail = New System.Windows.Forms.TextBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.TxtTelefono2 = New System.Windows.Forms.TextBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.TxtProvincia = New System.Windows.Forms.TextBox
        Me.lblProvincia = New System.Windows.Forms.Label
        Me.TxtComuna = New System.Windows.Forms.TextBox
        Me.lblComuna = New System.Windows.Forms.Label
        Me.TxtDireccion = New System.Windows.Forms.TextBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.TxtTipoSucursal = New System.Windows.Forms.TextBox
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.ComboMayorEdad = New System.Windows.Forms.ComboBox
        Me.ComboNacionalidad = New System.Windows.Forms.ComboBox
        Me.ComboSmilitar = New System.Windows.Forms.ComboBox
        Me.ComboSexo = New System.Windows.Forms.ComboBox
        Me.ComboEcivil = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.ButtonAyudaEstudios = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.TxtNombres = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtApellido2 = New System.Windows.Forms.TextBox
        Me.TxtApellido1 = New System.Windows.Forms.TextBox
        Me.TxtNficha = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtNacionalidad = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtEstudios = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DTPFNacimiento = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ComboFPago = New System.Windows.Forms.ComboBox
        Me.PanelPago4 = New System.Windows.Forms.Panel
        Me.Label76 = New System.Windows.Forms.Label
        Me.ComboValeVista1 = New System.Windows.Forms.ComboBox
        Me.PanelPago3 = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboTipoDeposito = New System.Windows.Forms.ComboBox
        Me.PanelFPago2 = New System.Windows.Forms.Panel
        Me.Label77 = New System.Windows.Forms.Label
        Me.TxtTipoCuenta = New System.Windows.Forms.TextBox
        Me.TxtNCuenta = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ButtonAyudaTipoCta = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.ButtonAyudaSucursal = New System.Windows.Forms.Button
        Me.TxtSucursal = New System.Windows.Forms.TextBox
        Me.ButtonAyudaBanco = New System.Windows.Forms.Button
        Me.TxtBanco = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtValeVista = New System.Windows.Forms.TextBox
        Me.PanelFPago = New System.Windows.Forms.Panel
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboFormapagorem = New System.Windows.Forms.ComboBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panelprevision = New System.Windows.Forms.Panel
        Me.Label54 = New System.Windows.Forms.Label
        Me.ComboGrati = New System.Windows.Forms.ComboBox
        Me.ComboTrabajadorJoven = New System.Windows.Forms.ComboBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.ComboDerechoSegCesantia = New System.Windows.Forms.ComboBox
        Me.ComboAfiliadoVoluntario = New System.Windows.Forms.ComboBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.ComboTipoTrabajador = New System.Windows.Forms.ComboBox
        Me.CheckBoxCAFP = New System.Windows.Forms.CheckBox
        Me.TxtPesosLey18566 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.ComboMonedaCotVolAFP = New System.Windows.Forms.ComboBox
        Me.TxtPorcLey18566 = New System.Windows.Forms.TextBox
        Me.CheckBoxCLey18566 = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label70 = New System.Windows.Forms.Label
        Me.TxtTipoMO = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.CheckBoxCCotVolAFP = New System.Windows.Forms.CheckBox
        Me.CheckBoxCCajaComp = New System.Windows.Forms.CheckBox
        Me.CheckBoxCINP = New System.Windows.Forms.CheckBox
        Me.CheckBoxCIsapre = New System.Windows.Forms.CheckBox
        Me.PanelCaja = New System.Windows.Forms.Panel
        Me.Label42 = New System.Windows.Forms.Label
        Me.TxtCodCajaPrev = New System.Windows.Forms.TextBox
        Me.TxtCodCaja = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCajaComp = New System.Windows.Forms.Button
        Me.Label53 = New System.Windows.Forms.Label
        Me.TxtCajaComp = New System.Windows.Forms.TextBox
        Me.PanelAFP = New System.Windows.Forms.Panel
        Me.TxtUFCotVol = New System.Windows.Forms.TextBox
        Me.TxtPesosCotVol = New System.Windows.Forms.TextBox
        Me.TxtPorcCotVolAFP = New System.Windows.Forms.TextBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.TxtPorcCotVol = New System.Windows.Forms.TextBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtCodAfpPrevired = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TxtCodAfp = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtPorcAdicAFP = New System.Windows.Forms.TextBox
        Me.TxtPorcFondoAFP = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ButtonAyudaAFP = New System.Windows.Forms.Button
        Me.TxtAFP = New System.Windows.Forms.TextBox
        Me.PanelIsapre1 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.TxtCodIsaprePrev = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.TxtCodIsapre = New System.Windows.Forms.TextBox
        Me.txtNumFun = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.TxtUFIsapre = New System.Windows.Forms.TextBox
        Me.TxtPesosIsapre = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.TxtPorcIsapre = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.ButtonAyudaIsapre = New System.Windows.Forms.Button
        Me.Label49 = New System.Windows.Forms.Label
        Me.TxtIsapre = New System.Windows.Forms.TextBox
        Me.PanelINP = New System.Windows.Forms.Panel
        Me.txtcodafpsc = New System.Windows.Forms.TextBox
        Me.btnayudaafpSC = New System.Windows.Forms.Button
        Me.Label99 = New System.Windows.Forms.Label
        Me.txtafpsc = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.TxtNombreExCajaDesa = New System.Windows.Forms.TextBox
        Me.TxtNombreExCajaReg = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.TxtCotVolInp = New System.Windows.Forms.TextBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.TxtCodExCaja = New System.Windows.Forms.TextBox
        Me.TxtCodRegImpo = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.TxtPorcCotINP = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.chk_tratero = New System.Windows.Forms.CheckBox
        Me.PanelCentraliza = New System.Windows.Forms.Panel
        Me.txtfactor = New System.Windows.Forms.TextBox
        Me.cb_utiempo = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtunidadrec = New System.Windows.Forms.TextBox
        Me.txtIdDet = New System.Windows.Forms.TextBox
        Me.TxtIdAnalisis = New System.Windows.Forms.TextBox
        Me.ComboCentralizaGeneral = New System.Windows.Forms.ComboBox
        Me.PaneldesOf = New System.Windows.Forms.Panel
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.TxtNombrePartidaAct = New System.Windows.Forms.TextBox
        Me.TxtNombreAreaAct = New System.Windows.Forms.TextBox
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtArea = New System.Windows.Forms.TextBox
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.TxtRecurso = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Label84 = New System.Windows.Forms.Label
        Me.TxtTotalCargas = New System.Windows.Forms.TextBox
        Me.PanelTramoAsigna = New System.Windows.Forms.Panel
        Me.ComboTramoAsigFam = New System.Windows.Forms.ComboBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.PanelAsignacionFam = New System.Windows.Forms.Panel
        Me.ButtonEliminarCarga = New System.Windows.Forms.Button
        Me.ButtonEditarCarga = New System.Windows.Forms.Button
        Me.ButtonNuevaCarga = New System.Windows.Forms.Button
        Me.Label79 = New System.Windows.Forms.Label
        Me.DVDcargas = New System.Windows.Forms.DataGridView
        Me.FNacimiento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VigenciaDesde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VigenciaHasta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Sexo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vinculo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tipocarga = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdCarga = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.PanelContratos = New System.Windows.Forms.Panel
        Me.DTPFecha1Cot = New System.Windows.Forms.DateTimePicker
        Me.ComboContratoAdicional = New System.Windows.Forms.ComboBox
        Me.DTPFTermContrato = New System.Windows.Forms.DateTimePicker
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboTipoPlazoContrato = New System.Windows.Forms.ComboBox
        Me.DTPFInicioContra = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.DTPFContratoVig = New System.Windows.Forms.DateTimePicker
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.DTPFIngreso = New System.Windows.Forms.DateTimePicker
        Me.DGVContrato = New System.Windows.Forms.DataGridView
        Me.IdContrato = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nficha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoContrato = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelContrato = New System.Windows.Forms.Panel
        Me.ButtonContratoBorrar = New System.Windows.Forms.Button
        Me.ButtonContratoEditar = New System.Windows.Forms.Button
        Me.ButtonContratoNuevo = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.PanelApv = New System.Windows.Forms.Panel
        Me.DGVApv = New System.Windows.Forms.DataGridView
        Me.IdfichaAPV = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClienteAVP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpresaAPV = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdremApv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodIntsAPV = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreIavp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumContratoAPV = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FormaPagoApv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MontoAPV = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MontoAPVUF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MontoAPVPorc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoAPV = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MontoApvConv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MontoApvEmpleador = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelAPVBotones = New System.Windows.Forms.Panel
        Me.ButtonEliminarAPV = New System.Windows.Forms.Button
        Me.ButtonEditarAPV = New System.Windows.Forms.Button
        Me.ButtonNuevoAPV = New System.Windows.Forms.Button
        Me.Label83 = New System.Windows.Forms.Label
        Me.PanelApvc = New System.Windows.Forms.Panel
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtMontoAPVPorcIndiv2 = New System.Windows.Forms.TextBox
        Me.TxtInstitucionAPVIndiv2 = New System.Windows.Forms.TextBox
        Me.TxtMontoAPVUFIndiv2 = New System.Windows.Forms.TextBox
        Me.TxtNumContratoAPVIndiv2 = New System.Windows.Forms.TextBox
        Me.TxtCodIntsAPVIndiv2 = New System.Windows.Forms.TextBox
        Me.TxtMontoAPVIndiv2 = New System.Windows.Forms.TextBox
        Me.ComboFormaPagoApvIndiv2 = New System.Windows.Forms.ComboBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Convenido = New System.Windows.Forms.Label
        Me.TxtMontoAPVPorcDepConv = New System.Windows.Forms.TextBox
        Me.TxtInstitucionAPVDepConv = New System.Windows.Forms.TextBox
        Me.TxtMontoAPVUFDepConv = New System.Windows.Forms.TextBox
        Me.TxtNumContratoAPVDepConv = New System.Windows.Forms.TextBox
        Me.TxtCodIntsAPVDepConv = New System.Windows.Forms.TextBox
        Me.ComboFormaPagoAPVDepConv = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.TxtMontoAPVPorcColecEmp = New System.Windows.Forms.TextBox
        Me.TxtInstitucionAPVColecEmp = New System.Windows.Forms.TextBox
        Me.txtMontoAPVUFColecEmp = New System.Windows.Forms.TextBox
        Me.TxtNumContratoAPVColecEmp = New System.Windows.Forms.TextBox
        Me.TxtCodIntsAPVColecEmp = New System.Windows.Forms.TextBox
        Me.TxtMontoAPVColecEmp = New System.Windows.Forms.TextBox
        Me.ComboFormaPagoAPVColecEmp = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TxtMontoAPVPorcIndiv = New System.Windows.Forms.TextBox
        Me.TxtInstitucionAPVIndiv = New System.Windows.Forms.TextBox
        Me.TxtMontoAPVUFIndiv = New System.Windows.Forms.TextBox
        Me.TxtNumContratoAPVIndiv = New System.Windows.Forms.TextBox
        Me.TxtCodIntsAPVIndiv = New System.Windows.Forms.TextBox
        Me.TxtMontoAPVIndiv = New System.Windows.Forms.TextBox
        Me.ComboFormaPagoApvIndiv = New System.Windows.Forms.ComboBox
        Me.ButtonAyudaInstApv = New System.Windows.Forms.Button
        Me.TxtMontoAPVDepConv = New System.Windows.Forms.TextBox
        Me.TxtMontoAPVPorcColecTraba = New System.Windows.Forms.TextBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.txtMontoAPVUFColecTraba = New System.Windows.Forms.TextBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.TxtCodIntsAPVColecTraba = New System.Windows.Forms.TextBox
        Me.TxtMontoAPVColecTraba = New System.Windows.Forms.TextBox
        Me.ComboFormaPagoApvColecTraba = New System.Windows.Forms.ComboBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.TxtNumContratoAPVColecTraba = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.ButtonAyudaInstaApv2 = New System.Windows.Forms.Button
        Me.TxtInstitucionAPVColecTraba = New System.Windows.Forms.TextBox
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.PanelVacaCabeza = New System.Windows.Forms.Panel
        Me.Label121 = New System.Windows.Forms.Label
        Me.DtpIngresoVacaciones = New System.Windows.Forms.DateTimePicker
        Me.DtpFhastaVacaciones = New System.Windows.Forms.DateTimePicker
        Me.Label119 = New System.Windows.Forms.Label
        Me.DtpVacProg = New System.Windows.Forms.DateTimePicker
        Me.TxtDiasVacaTomados = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.TxtSaldoDiasVaca = New System.Windows.Forms.TextBox
        Me.TxtDiasVacaCorre = New System.Windows.Forms.TextBox
        Me.TxtDiasCorridoVaca = New System.Windows.Forms.TextBox
        Me.DtpFIVaca = New System.Windows.Forms.DateTimePicker
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.DGVVaca = New System.Windows.Forms.DataGridView
        Me.IdVaca = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dias = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumCertificado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ficha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelVacaBoton = New System.Windows.Forms.Panel
        Me.ButtonEliminarVaca = New System.Windows.Forms.Button
        Me.ButtonEditarVaca = New System.Windows.Forms.Button
        Me.ButtonNuevaVac = New System.Windows.Forms.Button
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label65 = New System.Windows.Forms.Label
        Me.PanelPuestoP = New System.Windows.Forms.Panel
        Me.txtPorcenPTP = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.txtNombrePTP = New System.Windows.Forms.TextBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.PanelSubsidio = New System.Windows.Forms.Panel
        Me.Label109 = New System.Windows.Forms.Label
        Me.TxtRutPagadorSub = New System.Windows.Forms.TextBox
        Me.lblRutPagadores = New System.Windows.Forms.Label
        Me.ButtonAyudaPagadorSub = New System.Windows.Forms.Button
        Me.TxtPagadorSubsidio = New System.Windows.Forms.TextBox
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Label108 = New System.Windows.Forms.Label
        Me.PanelRentas = New System.Windows.Forms.Panel
        Me.DtpAporSustDesde = New System.Windows.Forms.DateTimePicker
        Me.DtpAporSustHasta = New System.Windows.Forms.DateTimePicker
        Me.Label113 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.TxtAporSustNumPer = New System.Windows.Forms.TextBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.TxtAporSustTasa = New System.Windows.Forms.TextBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.PanelPersonal2 = New System.Windows.Forms.Panel
        Me.txtCertSueldo = New System.Windows.Forms.CheckBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtCerHonSA = New System.Windows.Forms.CheckBox
        Me.TxtCertHono = New System.Windows.Forms.CheckBox
        Me.ComboFichaPrivada = New System.Windows.Forms.ComboBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.TxtNumTarjeta = New System.Windows.Forms.TextBox
        Me.ComboEstado = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ComboValeVista = New System.Windows.Forms.ComboBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TxtCodINE = New System.Windows.Forms.TextBox
        Me.lblMonto = New System.Windows.Forms.Label
        Me.TxtAnoOEmp = New System.Windows.Forms.TextBox
        Me.Pnl_Asignar = New System.Windows.Forms.Panel
        Me.txt_obraasig = New System.Windows.Forms.TextBox
        Me.txtnficha2 = New System.Windows.Forms.TextBox
        Me.cb_cr = New System.Windows.Forms.ComboBox
        Me.DTPPeriodoasig = New System.Windows.Forms.DateTimePicker
        Me.LabelObra2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        CType(Me.DVDcargas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVContrato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVApv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVVaca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(863, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 236
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        Me.ButtonEliminar.Location = New System.Drawing.Point(93, 51)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 234
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonNuevo.Location = New System.Drawing.Point(26, 51)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 2
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.ButtonEditar.Location = New System.Drawing.Point(671, 51)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(69, 20)
        Me.ButtonEditar.TabIndex = 232
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(703, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 23)
        Me.Label1.TabIndex = 481
        Me.Label1.Text = "Ficha Empleado"
        Me.TabControlFicha.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlFicha.Controls.Add(Me.TabPage1)
        Me.TabControlFicha.Controls.Add(Me.TabPage2)
        Me.TabControlFicha.Controls.Add(Me.TabPage4)
        Me.TabControlFicha.Controls.Add(Me.TabPage5)
        Me.TabControlFicha.Controls.Add(Me.TabPage8)
        Me.TabControlFicha.Controls.Add(Me.TabPage3)
        Me.TabControlFicha.Controls.Add(Me.TabPage9)
        Me.TabControlFicha.Controls.Add(Me.TabPage12)
        Me.TabControlFicha.Controls.Add(Me.TabPage7)
        Me.TabControlFicha.Controls.Add(Me.TabPage10)
        Me.TabControlFicha.Controls.Add(Me.TabPage11)
        Me.TabControlFicha.Controls.Add(Me.TabPage13)
        Me.TabControlFicha.Location = New System.Drawing.Point(-1, 137)
        Me.TabControlFicha.Name = "TabControlFicha"
        Me.TabControlFicha.SelectedIndex = 0
        Me.TabControlFicha.Size = New System.Drawing.Size(1251, 585)
        Me.TabControlFicha.TabIndex = 200
        Me.TabPage1.Controls.Add(Me.PanelRut)
        Me.TabPage1.Controls.Add(Me.PanelPersonal)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Personal"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.PanelRut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRut.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelRut.Controls.Add(Me.TxtRut)
        Me.PanelRut.Controls.Add(Me.Label62)
        Me.PanelRut.Controls.Add(Me.lblRut)
        Me.PanelRut.Controls.Add(Me.TxtNombre)
        Me.PanelRut.Controls.Add(Me.TxtIdPer)
        Me.PanelRut.Location = New System.Drawing.Point(8, 13)
        Me.PanelRut.Name = "PanelRut"
        Me.PanelRut.Size = New System.Drawing.Size(895, 46)
        Me.PanelRut.TabIndex = 487
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(226, 15)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 6
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        Me.TxtRut.Location = New System.Drawing.Point(129, 14)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(91, 20)
        Me.TxtRut.TabIndex = 457
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(254, 17)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(44, 13)
        Me.Label62.TabIndex = 460
        Me.Label62.Text = "Nombre"
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(25, 20)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(34, 13)
        Me.lblRut.TabIndex = 458
        Me.lblRut.Text = "lblRut"
        Me.TxtNombre.Location = New System.Drawing.Point(319, 14)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(346, 20)
        Me.TxtNombre.TabIndex = 459
        Me.TxtIdPer.Location = New System.Drawing.Point(95, 14)
        Me.TxtIdPer.MaxLength = 30
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(28, 20)
        Me.TxtIdPer.TabIndex = 487
        Me.TxtIdPer.Visible = False
        Me.PanelPersonal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPersonal.Controls.Add(Me.Label27)
        Me.PanelPersonal.Controls.Add(Me.Label133)
        Me.PanelPersonal.Controls.Add(Me.ComboBoxEsContratoAdicional)
        Me.PanelPersonal.Controls.Add(Me.TxtCresultado)
        Me.PanelPersonal.Controls.Add(Me.Label57)
        Me.PanelPersonal.Controls.Add(Me.TxtObra)
        Me.PanelPersonal.Controls.Add(Me.LabelObra)
        Me.PanelPersonal.Controls.Add(Me.ButtonAyudaCargo)
        Me.PanelPersonal.Controls.Add(Me.ButtonAyudaLabor)
        Me.PanelPersonal.Controls.Add(Me.TxtCargo1)
        Me.PanelPersonal.Controls.Add(Me.TxtLabor)
        Me.PanelPersonal.Controls.Add(Me.Label7)
        Me.PanelPersonal.Controls.Add(Me.Label26)
        Me.PanelPersonal.Controls.Add(Me.PanelPersonal1)
        Me.PanelPersonal.Location = New System.Drawing.Point(9, 63)
        Me.PanelPersonal.Name = "PanelPersonal"
        Me.PanelPersonal.Size = New System.Drawing.Size(895, 490)
        Me.PanelPersonal.TabIndex = 456
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(229, 69)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(150, 13)
        Me.Label27.TabIndex = 550
        Me.Label27.Text = "Derecho a Asignación Familiar"
        Me.Button8.Location = New System.Drawing.Point(146, 40)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.TabIndex = 541
        Me.Button8.Text = "Salir"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(24, 69)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(123, 13)
        Me.Label133.TabIndex = 540
        Me.Label133.Text = "Es un Contrato Adicional"
        Me.ComboBoxEsContratoAdicional.FormattingEnabled = True
        Me.ComboBoxEsContratoAdicional.Location = New System.Drawing.Point(149, 64)
        Me.ComboBoxEsContratoAdicional.Name = "ComboBoxEsContratoAdicional"
        Me.ComboBoxEsContratoAdicional.Size = New System.Drawing.Size(69, 21)
        Me.ComboBoxEsContratoAdicional.TabIndex = 539
        Me.TxtCresultado.Location = New System.Drawing.Point(569, 43)
        Me.TxtCresultado.MaxLength = 15
        Me.TxtCresultado.Name = "TxtCresultado"
        Me.TxtCresultado.ReadOnly = True
        Me.TxtCresultado.Size = New System.Drawing.Size(242, 20)
        Me.TxtCresultado.TabIndex = 538
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(464, 47)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(89, 13)
        Me.Label57.TabIndex = 537
        Me.Label57.Text = "Centro Resultado"
        Me.TxtObra.Location = New System.Drawing.Point(569, 17)
        Me.TxtObra.MaxLength = 15
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(242, 20)
        Me.TxtObra.TabIndex = 536
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(464, 21)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 535
        Me.LabelObra.Text = "Obra"
        Me.ButtonAyudaCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCargo.Location = New System.Drawing.Point(410, 40)
        Me.ButtonAyudaCargo.Name = "ButtonAyudaCargo"
        Me.ButtonAyudaCargo.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCargo.TabIndex = 8
        Me.ButtonAyudaCargo.Text = "?"
        Me.ButtonAyudaCargo.UseVisualStyleBackColor = True
        Me.ButtonAyudaLabor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaLabor.Location = New System.Drawing.Point(410, 12)
        Me.ButtonAyudaLabor.Name = "ButtonAyudaLabor"
        Me.ButtonAyudaLabor.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaLabor.TabIndex = 7
        Me.ButtonAyudaLabor.Text = "?"
        Me.ButtonAyudaLabor.UseVisualStyleBackColor = True
        Me.TxtCargo1.Location = New System.Drawing.Point(131, 39)
        Me.TxtCargo1.MaxLength = 40
        Me.TxtCargo1.Name = "TxtCargo1"
        Me.TxtCargo1.ReadOnly = True
        Me.TxtCargo1.Size = New System.Drawing.Size(277, 20)
        Me.TxtCargo1.TabIndex = 534
        Me.TxtLabor.Location = New System.Drawing.Point(131, 12)
        Me.TxtLabor.MaxLength = 15
        Me.TxtLabor.Name = "TxtLabor"
        Me.TxtLabor.ReadOnly = True
        Me.TxtLabor.Size = New System.Drawing.Size(277, 20)
        Me.TxtLabor.TabIndex = 533
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(25, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 532
        Me.Label7.Text = "Cargo"
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(24, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(43, 13)
        Me.Label26.TabIndex = 531
        Me.Label26.Text = "Nómina"
        Me.PanelPersonal1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPersonal1.Controls.Add(Me.txtPais)
        Me.PanelPersonal1.Controls.Add(Me.Pais)
        Me.PanelPersonal1.Controls.Add(Me.TxtTelefono)
        Me.PanelPersonal1.Controls.Add(Me.txtIdSucursal)
        Me.PanelPersonal1.Controls.Add(Me.ButtonAyudaSuc)
        Me.PanelPersonal1.Controls.Add(Me.Label132)
        Me.PanelPersonal1.Controls.Add(Me.TxtCelular)
        Me.PanelPersonal1.Controls.Add(Me.Label124)
        Me.PanelPersonal1.Controls.Add(Me.TxtEmail)
        Me.PanelPersonal1.Controls.Add(Me.Label125)
        Me.PanelPersonal1.Controls.Add(Me.TxtTelefono2)
        Me.PanelPersonal1.Controls.Add(Me.Label126)
        Me.PanelPersonal1.Controls.Add(Me.Label127)
        Me.PanelPersonal1.Controls.Add(Me.TxtProvincia)
        Me.PanelPersonal1.Controls.Add(Me.lblProvincia)
        Me.PanelPersonal1.Controls.Add(Me.TxtComuna)
        Me.PanelPersonal1.Controls.Add(Me.lblComuna)
        Me.PanelPersonal1.Controls.Add(Me.TxtDireccion)
        Me.PanelPersonal1.Controls.Add(Me.Label130)
        Me.PanelPersonal1.Controls.Add(Me.TxtTipoSucursal)
        Me.PanelPersonal1.Controls.Add(Me.Label131)
        Me.PanelPersonal1.Controls.Add(Me.Label59)
        Me.PanelPersonal1.Controls.Add(Me.ComboMayorEdad)
        Me.PanelPersonal1.Controls.Add(Me.ComboNacionalidad)
        Me.PanelPersonal1.Controls.Add(Me.ComboSmilitar)
        Me.PanelPersonal1.Controls.Add(Me.ComboSexo)
        Me.PanelPersonal1.Controls.Add(Me.ComboEcivil)
        Me.PanelPersonal1.Controls.Add(Me.Label25)
        Me.PanelPersonal1.Controls.Add(Me.ButtonAyudaEstudios)
        Me.PanelPersonal1.Controls.Add(Me.Label67)
        Me.PanelPersonal1.Controls.Add(Me.TxtNombres)
        Me.PanelPersonal1.Controls.Add(Me.Label66)
        Me.PanelPersonal1.Controls.Add(Me.Label6)
        Me.PanelPersonal1.Controls.Add(Me.TxtApellido2)
        Me.PanelPersonal1.Controls.Add(Me.TxtApellido1)
        Me.PanelPersonal1.Controls.Add(Me.TxtNficha)
        Me.PanelPersonal1.Controls.Add(Me.Label5)
        Me.PanelPersonal1.Controls.Add(Me.Label4)
        Me.PanelPersonal1.Controls.Add(Me.Label9)
        Me.PanelPersonal1.Controls.Add(Me.TxtNacionalidad)
        Me.PanelPersonal1.Controls.Add(Me.Label3)
        Me.PanelPersonal1.Controls.Add(Me.TxtEstudios)
        Me.PanelPersonal1.Controls.Add(Me.Label2)
        Me.PanelPersonal1.Controls.Add(Me.DTPFNacimiento)
        Me.PanelPersonal1.Controls.Add(Me.Label15)
        Me.PanelPersonal1.Location = New System.Drawing.Point(12, 125)
        Me.PanelPersonal1.Name = "PanelPersonal1"
        Me.PanelPersonal1.Size = New System.Drawing.Size(859, 337)
        Me.PanelPersonal1.TabIndex = 527
        Me.txtPais.Location = New System.Drawing.Point(556, 43)
        Me.txtPais.MaxLength = 15
        Me.txtPais.Name = "txtPais"
        Me.txtPais.ReadOnly = True
        Me.txtPais.Size = New System.Drawing.Size(172, 20)
        Me.txtPais.TabIndex = 560
        Me.Pais.AutoSize = True
        Me.Pais.Location = New System.Drawing.Point(450, 48)
        Me.Pais.Name = "Pais"
        Me.Pais.Size = New System.Drawing.Size(27, 13)
        Me.Pais.TabIndex = 559
        Me.Pais.Text = "Pais"
        Me.TxtTelefono.Location = New System.Drawing.Point(556, 176)
        Me.TxtTelefono.MaxLength = 15
        Me.TxtTelefono.Name = "TxtTelefono"
        Me.TxtTelefono.Size = New System.Drawing.Size(171, 20)
        Me.TxtTelefono.TabIndex = 537
        Me.txtIdSucursal.Location = New System.Drawing.Point(117, 143)
        Me.txtIdSucursal.MaxLength = 10
        Me.txtIdSucursal.Name = "txtIdSucursal"
        Me.txtIdSucursal.ReadOnly = True
        Me.txtIdSucursal.Size = New System.Drawing.Size(48, 20)
        Me.txtIdSucursal.TabIndex = 551
        Me.txtIdSucursal.Visible = False
        Me.ButtonAyudaSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaSuc.Location = New System.Drawing.Point(398, 170)
        Me.ButtonAyudaSuc.Name = "ButtonAyudaSuc"
        Me.ButtonAyudaSuc.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaSuc.TabIndex = 550
        Me.ButtonAyudaSuc.Text = "?"
        Me.ButtonAyudaSuc.UseVisualStyleBackColor = True
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(10, 147)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(61, 13)
        Me.Label132.TabIndex = 549
        Me.Label132.Text = "Dirección"
        Me.TxtCelular.Location = New System.Drawing.Point(556, 226)
        Me.TxtCelular.MaxLength = 50
        Me.TxtCelular.Name = "TxtCelular"
        Me.TxtCelular.Size = New System.Drawing.Size(171, 20)
        Me.TxtCelular.TabIndex = 540
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(454, 231)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(39, 13)
        Me.Label124.TabIndex = 548
        Me.Label124.Text = "Celular"
        Me.TxtEmail.Location = New System.Drawing.Point(556, 252)
        Me.TxtEmail.MaxLength = 50
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(171, 20)
        Me.TxtEmail.TabIndex = 539
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(457, 255)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(35, 13)
        Me.Label125.TabIndex = 547
        Me.Label125.Text = "E-mail"
        Me.TxtTelefono2.Location = New System.Drawing.Point(556, 200)
        Me.TxtTelefono2.MaxLength = 15
        Me.TxtTelefono2.Name = "TxtTelefono2"
        Me.TxtTelefono2.Size = New System.Drawing.Size(171, 20)
        Me.TxtTelefono2.TabIndex = 538
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(452, 207)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(58, 13)
        Me.Label126.TabIndex = 546
        Me.Label126.Text = "Telefono 2"
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(450, 180)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(58, 13)
        Me.Label127.TabIndex = 545
        Me.Label127.Text = "Telefono 1"
        Me.TxtProvincia.Location = New System.Drawing.Point(117, 244)
        Me.TxtProvincia.MaxLength = 20
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.ReadOnly = True
        Me.TxtProvincia.Size = New System.Drawing.Size(299, 20)
        Me.TxtProvincia.TabIndex = 536
        Me.lblProvincia.AutoSize = True
        Me.lblProvincia.Location = New System.Drawing.Point(12, 247)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(61, 13)
        Me.lblProvincia.TabIndex = 544
        Me.lblProvincia.Text = "lblProvincia"
        Me.TxtComuna.Location = New System.Drawing.Point(117, 219)
        Me.TxtComuna.MaxLength = 20
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.ReadOnly = True
        Me.TxtComuna.Size = New System.Drawing.Size(299, 20)
        Me.TxtComuna.TabIndex = 535
        Me.lblComuna.AutoSize = True
        Me.lblComuna.Location = New System.Drawing.Point(11, 220)
        Me.lblComuna.Name = "lblComuna"
        Me.lblComuna.Size = New System.Drawing.Size(56, 13)
        Me.lblComuna.TabIndex = 543
        Me.lblComuna.Text = "lblComuna"
        Me.TxtDireccion.Location = New System.Drawing.Point(117, 195)
        Me.TxtDireccion.MaxLength = 50
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.ReadOnly = True
        Me.TxtDireccion.Size = New System.Drawing.Size(299, 20)
        Me.TxtDireccion.TabIndex = 534
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(11, 196)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(52, 13)
        Me.Label130.TabIndex = 542
        Me.Label130.Text = "Direccion"
        Me.TxtTipoSucursal.Location = New System.Drawing.Point(117, 169)
        Me.TxtTipoSucursal.MaxLength = 10
        Me.TxtTipoSucursal.Name = "TxtTipoSucursal"
        Me.TxtTipoSucursal.ReadOnly = True
        Me.TxtTipoSucursal.Size = New System.Drawing.Size(277, 20)
        Me.TxtTipoSucursal.TabIndex = 533
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(9, 172)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(28, 13)
        Me.Label131.TabIndex = 541
        Me.Label131.Text = "Tipo"
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(299, 124)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(79, 13)
        Me.Label59.TabIndex = 532
        Me.Label59.Text = "Mayor de Edad"
        Me.ComboMayorEdad.FormattingEnabled = True
        Me.ComboMayorEdad.Location = New System.Drawing.Point(378, 117)
        Me.ComboMayorEdad.Name = "ComboMayorEdad"
        Me.ComboMayorEdad.Size = New System.Drawing.Size(38, 21)
        Me.ComboMayorEdad.TabIndex = 20
        Me.ComboNacionalidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboNacionalidad.FormattingEnabled = True
        Me.ComboNacionalidad.Location = New System.Drawing.Point(556, 14)
        Me.ComboNacionalidad.Name = "ComboNacionalidad"
        Me.ComboNacionalidad.Size = New System.Drawing.Size(172, 21)
        Me.ComboNacionalidad.TabIndex = 22
        Me.ComboSmilitar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSmilitar.FormattingEnabled = True
        Me.ComboSmilitar.Location = New System.Drawing.Point(556, 151)
        Me.ComboSmilitar.Name = "ComboSmilitar"
        Me.ComboSmilitar.Size = New System.Drawing.Size(172, 21)
        Me.ComboSmilitar.TabIndex = 30
        Me.ComboSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSexo.FormattingEnabled = True
        Me.ComboSexo.Location = New System.Drawing.Point(556, 123)
        Me.ComboSexo.Name = "ComboSexo"
        Me.ComboSexo.Size = New System.Drawing.Size(172, 21)
        Me.ComboSexo.TabIndex = 28
        Me.ComboEcivil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEcivil.FormattingEnabled = True
        Me.ComboEcivil.Location = New System.Drawing.Point(556, 95)
        Me.ComboEcivil.Name = "ComboEcivil"
        Me.ComboEcivil.Size = New System.Drawing.Size(172, 21)
        Me.ComboEcivil.TabIndex = 26
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(11, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 13)
        Me.Label25.TabIndex = 515
        Me.Label25.Text = "Número de Ficha"
        Me.ButtonAyudaEstudios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaEstudios.Location = New System.Drawing.Point(734, 70)
        Me.ButtonAyudaEstudios.Name = "ButtonAyudaEstudios"
        Me.ButtonAyudaEstudios.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaEstudios.TabIndex = 24
        Me.ButtonAyudaEstudios.Text = "?"
        Me.ButtonAyudaEstudios.UseVisualStyleBackColor = True
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(11, 94)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(49, 13)
        Me.Label67.TabIndex = 513
        Me.Label67.Text = "Nombres"
        Me.TxtNombres.Location = New System.Drawing.Point(117, 91)
        Me.TxtNombres.MaxLength = 30
        Me.TxtNombres.Name = "TxtNombres"
        Me.TxtNombres.ReadOnly = True
        Me.TxtNombres.Size = New System.Drawing.Size(299, 20)
        Me.TxtNombres.TabIndex = 16
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(11, 68)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(86, 13)
        Me.Label66.TabIndex = 511
        Me.Label66.Text = "Apellido Materno"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 510
        Me.Label6.Text = "Apellido Paterno"
        Me.TxtApellido2.Location = New System.Drawing.Point(117, 65)
        Me.TxtApellido2.MaxLength = 30
        Me.TxtApellido2.Name = "TxtApellido2"
        Me.TxtApellido2.ReadOnly = True
        Me.TxtApellido2.Size = New System.Drawing.Size(299, 20)
        Me.TxtApellido2.TabIndex = 14
        Me.TxtApellido1.Location = New System.Drawing.Point(117, 39)
        Me.TxtApellido1.MaxLength = 30
        Me.TxtApellido1.Name = "TxtApellido1"
        Me.TxtApellido1.ReadOnly = True
        Me.TxtApellido1.Size = New System.Drawing.Size(299, 20)
        Me.TxtApellido1.TabIndex = 12
        Me.TxtNficha.Location = New System.Drawing.Point(117, 12)
        Me.TxtNficha.MaxLength = 30
        Me.TxtNficha.Name = "TxtNficha"
        Me.TxtNficha.Size = New System.Drawing.Size(91, 20)
        Me.TxtNficha.TabIndex = 9
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(450, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 506
        Me.Label5.Text = "Situación Militar"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(450, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 505
        Me.Label4.Text = "Sexo"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(450, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 504
        Me.Label9.Text = "Estado Civil"
        Me.TxtNacionalidad.Enabled = False
        Me.TxtNacionalidad.Location = New System.Drawing.Point(556, 14)
        Me.TxtNacionalidad.MaxLength = 30
        Me.TxtNacionalidad.Name = "TxtNacionalidad"
        Me.TxtNacionalidad.Size = New System.Drawing.Size(172, 20)
        Me.TxtNacionalidad.TabIndex = 502
        Me.TxtNacionalidad.Visible = False
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(450, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 503
        Me.Label3.Text = "Nacionalidad"
        Me.TxtEstudios.Location = New System.Drawing.Point(556, 69)
        Me.TxtEstudios.MaxLength = 30
        Me.TxtEstudios.Name = "TxtEstudios"
        Me.TxtEstudios.ReadOnly = True
        Me.TxtEstudios.Size = New System.Drawing.Size(172, 20)
        Me.TxtEstudios.TabIndex = 498
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(450, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 499
        Me.Label2.Text = "Estudios"
        Me.DTPFNacimiento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFNacimiento.Location = New System.Drawing.Point(117, 117)
        Me.DTPFNacimiento.Name = "DTPFNacimiento"
        Me.DTPFNacimiento.Size = New System.Drawing.Size(91, 20)
        Me.DTPFNacimiento.TabIndex = 18
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 501
        Me.Label15.Text = "F.Nacimiento"
        Me.TabPage2.Controls.Add(Me.ComboFPago)
        Me.TabPage2.Controls.Add(Me.PanelPago4)
        Me.TabPage2.Controls.Add(Me.PanelPago3)
        Me.TabPage2.Controls.Add(Me.PanelFPago2)
        Me.TabPage2.Controls.Add(Me.TxtValeVista)
        Me.TabPage2.Controls.Add(Me.PanelFPago)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pago"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.ComboFPago.FormattingEnabled = True
        Me.ComboFPago.Location = New System.Drawing.Point(634, 286)
        Me.ComboFPago.Name = "ComboFPago"
        Me.ComboFPago.Size = New System.Drawing.Size(252, 21)
        Me.ComboFPago.TabIndex = 468
        Me.ComboFPago.Visible = False
        Me.PanelPago4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPago4.Controls.Add(Me.Label76)
        Me.PanelPago4.Controls.Add(Me.ComboValeVista1)
        Me.PanelPago4.Location = New System.Drawing.Point(9, 122)
        Me.PanelPago4.Name = "PanelPago4"
        Me.PanelPago4.Size = New System.Drawing.Size(616, 44)
        Me.PanelPago4.TabIndex = 494
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(11, 10)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(78, 13)
        Me.Label76.TabIndex = 490
        Me.Label76.Text = "Tipo Vale Vista"
        Me.ComboValeVista1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboValeVista1.FormattingEnabled = True
        Me.ComboValeVista1.Location = New System.Drawing.Point(140, 7)
        Me.ComboValeVista1.Name = "ComboValeVista1"
        Me.ComboValeVista1.Size = New System.Drawing.Size(256, 21)
        Me.ComboValeVista1.TabIndex = 48
        Me.PanelPago3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPago3.Controls.Add(Me.Label17)
        Me.PanelPago3.Controls.Add(Me.ComboTipoDeposito)
        Me.PanelPago3.Location = New System.Drawing.Point(8, 66)
        Me.PanelPago3.Name = "PanelPago3"
        Me.PanelPago3.Size = New System.Drawing.Size(617, 50)
        Me.PanelPago3.TabIndex = 493
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 488
        Me.Label17.Text = "Tipo Deposito"
        Me.ComboTipoDeposito.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDeposito.FormattingEnabled = True
        Me.ComboTipoDeposito.Location = New System.Drawing.Point(141, 12)
        Me.ComboTipoDeposito.Name = "ComboTipoDeposito"
        Me.ComboTipoDeposito.Size = New System.Drawing.Size(256, 21)
        Me.ComboTipoDeposito.TabIndex = 46
        Me.PanelFPago2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFPago2.Controls.Add(Me.Label77)
        Me.PanelFPago2.Controls.Add(Me.TxtTipoCuenta)
        Me.PanelFPago2.Controls.Add(Me.TxtNCuenta)
        Me.PanelFPago2.Controls.Add(Me.Label20)
        Me.PanelFPago2.Controls.Add(Me.ButtonAyudaTipoCta)
        Me.PanelFPago2.Controls.Add(Me.Label21)
        Me.PanelFPago2.Controls.Add(Me.ButtonAyudaSucursal)
        Me.PanelFPago2.Controls.Add(Me.TxtSucursal)
        Me.PanelFPago2.Controls.Add(Me.ButtonAyudaBanco)
        Me.PanelFPago2.Controls.Add(Me.TxtBanco)
        Me.PanelFPago2.Controls.Add(Me.Label24)
        Me.PanelFPago2.Location = New System.Drawing.Point(9, 172)
        Me.PanelFPago2.Name = "PanelFPago2"
        Me.PanelFPago2.Size = New System.Drawing.Size(616, 127)
        Me.PanelFPago2.TabIndex = 481
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(13, 69)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(68, 13)
        Me.Label77.TabIndex = 492
        Me.Label77.Text = "Tipo Cuenta "
        Me.TxtTipoCuenta.Location = New System.Drawing.Point(143, 66)
        Me.TxtTipoCuenta.MaxLength = 30
        Me.TxtTipoCuenta.Name = "TxtTipoCuenta"
        Me.TxtTipoCuenta.ReadOnly = True
        Me.TxtTipoCuenta.Size = New System.Drawing.Size(255, 20)
        Me.TxtTipoCuenta.TabIndex = 491
        Me.TxtNCuenta.Location = New System.Drawing.Point(143, 92)
        Me.TxtNCuenta.MaxLength = 30
        Me.TxtNCuenta.Name = "TxtNCuenta"
        Me.TxtNCuenta.Size = New System.Drawing.Size(134, 20)
        Me.TxtNCuenta.TabIndex = 56
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 94)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 13)
        Me.Label20.TabIndex = 489
        Me.Label20.Text = "Número Cuenta"
        Me.ButtonAyudaTipoCta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaTipoCta.Location = New System.Drawing.Point(401, 65)
        Me.ButtonAyudaTipoCta.Name = "ButtonAyudaTipoCta"
        Me.ButtonAyudaTipoCta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaTipoCta.TabIndex = 54
        Me.ButtonAyudaTipoCta.Text = "?"
        Me.ButtonAyudaTipoCta.UseVisualStyleBackColor = True
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 13)
        Me.Label21.TabIndex = 485
        Me.Label21.Text = "Sucursal"
        Me.ButtonAyudaSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaSucursal.Location = New System.Drawing.Point(401, 40)
        Me.ButtonAyudaSucursal.Name = "ButtonAyudaSucursal"
        Me.ButtonAyudaSucursal.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaSucursal.TabIndex = 52
        Me.ButtonAyudaSucursal.Text = "?"
        Me.ButtonAyudaSucursal.UseVisualStyleBackColor = True
        Me.ButtonAyudaSucursal.Visible = False
        Me.TxtSucursal.Location = New System.Drawing.Point(143, 40)
        Me.TxtSucursal.MaxLength = 30
        Me.TxtSucursal.Name = "TxtSucursal"
        Me.TxtSucursal.Size = New System.Drawing.Size(255, 20)
        Me.TxtSucursal.TabIndex = 483
        Me.ButtonAyudaBanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBanco.Location = New System.Drawing.Point(401, 14)
        Me.ButtonAyudaBanco.Name = "ButtonAyudaBanco"
        Me.ButtonAyudaBanco.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaBanco.TabIndex = 50
        Me.ButtonAyudaBanco.Text = "?"
        Me.ButtonAyudaBanco.UseVisualStyleBackColor = True
        Me.TxtBanco.Location = New System.Drawing.Point(143, 14)
        Me.TxtBanco.MaxLength = 30
        Me.TxtBanco.Name = "TxtBanco"
        Me.TxtBanco.ReadOnly = True
        Me.TxtBanco.Size = New System.Drawing.Size(255, 20)
        Me.TxtBanco.TabIndex = 477
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 14)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 13)
        Me.Label24.TabIndex = 452
        Me.Label24.Text = "Banco"
        Me.TxtValeVista.Location = New System.Drawing.Point(631, 260)
        Me.TxtValeVista.MaxLength = 30
        Me.TxtValeVista.Name = "TxtValeVista"
        Me.TxtValeVista.ReadOnly = True
        Me.TxtValeVista.Size = New System.Drawing.Size(255, 20)
        Me.TxtValeVista.TabIndex = 490
        Me.TxtValeVista.Visible = False
        Me.PanelFPago.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFPago.Controls.Add(Me.Label22)
        Me.PanelFPago.Controls.Add(Me.ComboFormapagorem)
        Me.PanelFPago.Location = New System.Drawing.Point(8, 17)
        Me.PanelFPago.Name = "PanelFPago"
        Me.PanelFPago.Size = New System.Drawing.Size(617, 43)
        Me.PanelFPago.TabIndex = 482
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(11, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 487
        Me.Label22.Text = "Forma Pago"
        Me.ComboFormapagorem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormapagorem.FormattingEnabled = True
        Me.ComboFormapagorem.Location = New System.Drawing.Point(141, 8)
        Me.ComboFormapagorem.Name = "ComboFormapagorem"
        Me.ComboFormapagorem.Size = New System.Drawing.Size(256, 21)
        Me.ComboFormapagorem.TabIndex = 44
        Me.TabPage4.Controls.Add(Me.Panelprevision)
        Me.TabPage4.Controls.Add(Me.CheckBoxCAFP)
        Me.TabPage4.Controls.Add(Me.TxtPesosLey18566)
        Me.TabPage4.Controls.Add(Me.Label68)
        Me.TabPage4.Controls.Add(Me.ComboMonedaCotVolAFP)
        Me.TabPage4.Controls.Add(Me.TxtPorcLey18566)
        Me.TabPage4.Controls.Add(Me.CheckBoxCLey18566)
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Controls.Add(Me.CheckBoxCCotVolAFP)
        Me.TabPage4.Controls.Add(Me.CheckBoxCCajaComp)
        Me.TabPage4.Controls.Add(Me.CheckBoxCINP)
        Me.TabPage4.Controls.Add(Me.CheckBoxCIsapre)
        Me.TabPage4.Controls.Add(Me.PanelCaja)
        Me.TabPage4.Controls.Add(Me.PanelAFP)
        Me.TabPage4.Controls.Add(Me.PanelIsapre1)
        Me.TabPage4.Controls.Add(Me.PanelINP)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Prevision"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.Panelprevision.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelprevision.Controls.Add(Me.Label54)
        Me.Panelprevision.Controls.Add(Me.ComboGrati)
        Me.Panelprevision.Controls.Add(Me.ComboTrabajadorJoven)
        Me.Panelprevision.Controls.Add(Me.Label90)
        Me.Panelprevision.Controls.Add(Me.Label105)
        Me.Panelprevision.Controls.Add(Me.ComboDerechoSegCesantia)
        Me.Panelprevision.Controls.Add(Me.ComboAfiliadoVoluntario)
        Me.Panelprevision.Controls.Add(Me.Label86)
        Me.Panelprevision.Controls.Add(Me.Label78)
        Me.Panelprevision.Controls.Add(Me.ComboTipoTrabajador)
        Me.Panelprevision.Location = New System.Drawing.Point(4, 11)
        Me.Panelprevision.Name = "Panelprevision"
        Me.Panelprevision.Size = New System.Drawing.Size(602, 65)
        Me.Panelprevision.TabIndex = 537
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(397, 37)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(66, 13)
        Me.Label54.TabIndex = 547
        Me.Label54.Text = "Gratificacion"
        Me.ComboGrati.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboGrati.FormattingEnabled = True
        Me.ComboGrati.Location = New System.Drawing.Point(469, 34)
        Me.ComboGrati.Name = "ComboGrati"
        Me.ComboGrati.Size = New System.Drawing.Size(51, 21)
        Me.ComboGrati.TabIndex = 546
        Me.ComboTrabajadorJoven.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTrabajadorJoven.FormattingEnabled = True
        Me.ComboTrabajadorJoven.Location = New System.Drawing.Point(452, 5)
        Me.ComboTrabajadorJoven.Name = "ComboTrabajadorJoven"
        Me.ComboTrabajadorJoven.Size = New System.Drawing.Size(72, 21)
        Me.ComboTrabajadorJoven.TabIndex = 545
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(274, 10)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(171, 13)
        Me.Label90.TabIndex = 544
        Me.Label90.Text = "Postula Subsidio Trabajador Joven"
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(164, 37)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(119, 13)
        Me.Label105.TabIndex = 542
        Me.Label105.Text = "Derecho Seg. Cesantía"
        Me.ComboDerechoSegCesantia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDerechoSegCesantia.FormattingEnabled = True
        Me.ComboDerechoSegCesantia.Location = New System.Drawing.Point(289, 34)
        Me.ComboDerechoSegCesantia.Name = "ComboDerechoSegCesantia"
        Me.ComboDerechoSegCesantia.Size = New System.Drawing.Size(91, 21)
        Me.ComboDerechoSegCesantia.TabIndex = 64
        Me.ComboAfiliadoVoluntario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAfiliadoVoluntario.FormattingEnabled = True
        Me.ComboAfiliadoVoluntario.Location = New System.Drawing.Point(107, 31)
        Me.ComboAfiliadoVoluntario.Name = "ComboAfiliadoVoluntario"
        Me.ComboAfiliadoVoluntario.Size = New System.Drawing.Size(51, 21)
        Me.ComboAfiliadoVoluntario.TabIndex = 62
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(4, 34)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(91, 13)
        Me.Label86.TabIndex = 539
        Me.Label86.Text = "Afiliado Voluntario"
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(4, 9)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(97, 13)
        Me.Label78.TabIndex = 538
        Me.Label78.Text = "Tipo de Trabajador"
        Me.ComboTipoTrabajador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoTrabajador.FormattingEnabled = True
        Me.ComboTipoTrabajador.Location = New System.Drawing.Point(107, 6)
        Me.ComboTipoTrabajador.Name = "ComboTipoTrabajador"
        Me.ComboTipoTrabajador.Size = New System.Drawing.Size(156, 21)
        Me.ComboTipoTrabajador.TabIndex = 60
        Me.CheckBoxCAFP.AutoSize = True
        Me.CheckBoxCAFP.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxCAFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCAFP.Location = New System.Drawing.Point(4, 78)
        Me.CheckBoxCAFP.Name = "CheckBoxCAFP"
        Me.CheckBoxCAFP.Size = New System.Drawing.Size(98, 17)
        Me.CheckBoxCAFP.TabIndex = 65
        Me.CheckBoxCAFP.Text = "Datos A.F.P."
        Me.CheckBoxCAFP.UseVisualStyleBackColor = False
        Me.TxtPesosLey18566.Location = New System.Drawing.Point(779, 18)
        Me.TxtPesosLey18566.MaxLength = 30
        Me.TxtPesosLey18566.Name = "TxtPesosLey18566"
        Me.TxtPesosLey18566.Size = New System.Drawing.Size(66, 20)
        Me.TxtPesosLey18566.TabIndex = 495
        Me.TxtPesosLey18566.Visible = False
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(448, 320)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(40, 13)
        Me.Label68.TabIndex = 487
        Me.Label68.Text = "I.N.E."
        Me.ComboMonedaCotVolAFP.FormattingEnabled = True
        Me.ComboMonedaCotVolAFP.Location = New System.Drawing.Point(648, 36)
        Me.ComboMonedaCotVolAFP.Name = "ComboMonedaCotVolAFP"
        Me.ComboMonedaCotVolAFP.Size = New System.Drawing.Size(97, 21)
        Me.ComboMonedaCotVolAFP.TabIndex = 489
        Me.ComboMonedaCotVolAFP.Visible = False
        Me.TxtPorcLey18566.Location = New System.Drawing.Point(751, 18)
        Me.TxtPorcLey18566.MaxLength = 30
        Me.TxtPorcLey18566.Name = "TxtPorcLey18566"
        Me.TxtPorcLey18566.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcLey18566.TabIndex = 490
        Me.TxtPorcLey18566.Visible = False
        Me.CheckBoxCLey18566.AutoSize = True
        Me.CheckBoxCLey18566.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCLey18566.Location = New System.Drawing.Point(660, 20)
        Me.CheckBoxCLey18566.Name = "CheckBoxCLey18566"
        Me.CheckBoxCLey18566.Size = New System.Drawing.Size(107, 17)
        Me.CheckBoxCLey18566.TabIndex = 505
        Me.CheckBoxCLey18566.Text = "Ley N° 18.566"
        Me.CheckBoxCLey18566.UseVisualStyleBackColor = True
        Me.CheckBoxCLey18566.Visible = False
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label70)
        Me.Panel1.Controls.Add(Me.TxtTipoMO)
        Me.Panel1.Controls.Add(Me.Label69)
        Me.Panel1.Location = New System.Drawing.Point(448, 335)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(417, 63)
        Me.Panel1.TabIndex = 507
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(13, 35)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(118, 13)
        Me.Label70.TabIndex = 505
        Me.Label70.Text = "Tipo de Mano de Obra*"
        Me.TxtTipoMO.Location = New System.Drawing.Point(139, 31)
        Me.TxtTipoMO.MaxLength = 30
        Me.TxtTipoMO.Name = "TxtTipoMO"
        Me.TxtTipoMO.Size = New System.Drawing.Size(91, 20)
        Me.TxtTipoMO.TabIndex = 98
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(17, 13)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(65, 13)
        Me.Label69.TabIndex = 503
        Me.Label69.Text = "Código INE*"
        Me.CheckBoxCCotVolAFP.AutoSize = True
        Me.CheckBoxCCotVolAFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCCotVolAFP.Location = New System.Drawing.Point(633, 41)
        Me.CheckBoxCCotVolAFP.Name = "CheckBoxCCotVolAFP"
        Me.CheckBoxCCotVolAFP.Size = New System.Drawing.Size(212, 17)
        Me.CheckBoxCCotVolAFP.TabIndex = 503
        Me.CheckBoxCCotVolAFP.Text = "Cotización Previsional Voluntaria"
        Me.CheckBoxCCotVolAFP.UseVisualStyleBackColor = True
        Me.CheckBoxCCotVolAFP.Visible = False
        Me.CheckBoxCCajaComp.AutoSize = True
        Me.CheckBoxCCajaComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCCajaComp.Location = New System.Drawing.Point(448, 236)
        Me.CheckBoxCCajaComp.Name = "CheckBoxCCajaComp"
        Me.CheckBoxCCajaComp.Size = New System.Drawing.Size(155, 17)
        Me.CheckBoxCCajaComp.TabIndex = 92
        Me.CheckBoxCCajaComp.Text = "Caja de Compensación"
        Me.CheckBoxCCajaComp.UseVisualStyleBackColor = True
        Me.CheckBoxCINP.AutoSize = True
        Me.CheckBoxCINP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCINP.Location = New System.Drawing.Point(4, 272)
        Me.CheckBoxCINP.Name = "CheckBoxCINP"
        Me.CheckBoxCINP.Size = New System.Drawing.Size(157, 17)
        Me.CheckBoxCINP.TabIndex = 70
        Me.CheckBoxCINP.Text = "Datos I.P.S. (ex I.N.P.)"
        Me.CheckBoxCINP.UseVisualStyleBackColor = True
        Me.CheckBoxCIsapre.AutoSize = True
        Me.CheckBoxCIsapre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCIsapre.Location = New System.Drawing.Point(448, 78)
        Me.CheckBoxCIsapre.Name = "CheckBoxCIsapre"
        Me.CheckBoxCIsapre.Size = New System.Drawing.Size(61, 17)
        Me.CheckBoxCIsapre.TabIndex = 80
        Me.CheckBoxCIsapre.Text = "Isapre"
        Me.CheckBoxCIsapre.UseVisualStyleBackColor = True
        Me.PanelCaja.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCaja.Controls.Add(Me.Label42)
        Me.PanelCaja.Controls.Add(Me.TxtCodCajaPrev)
        Me.PanelCaja.Controls.Add(Me.TxtCodCaja)
        Me.PanelCaja.Controls.Add(Me.ButtonAyudaCajaComp)
        Me.PanelCaja.Controls.Add(Me.Label53)
        Me.PanelCaja.Controls.Add(Me.TxtCajaComp)
        Me.PanelCaja.Location = New System.Drawing.Point(448, 254)
        Me.PanelCaja.Name = "PanelCaja"
        Me.PanelCaja.Size = New System.Drawing.Size(417, 60)
        Me.PanelCaja.TabIndex = 498
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(10, 36)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(95, 13)
        Me.Label42.TabIndex = 516
        Me.Label42.Text = "Cod. Caja Previred"
        Me.TxtCodCajaPrev.Location = New System.Drawing.Point(137, 31)
        Me.TxtCodCajaPrev.MaxLength = 30
        Me.TxtCodCajaPrev.Name = "TxtCodCajaPrev"
        Me.TxtCodCajaPrev.ReadOnly = True
        Me.TxtCodCajaPrev.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodCajaPrev.TabIndex = 515
        Me.TxtCodCaja.Location = New System.Drawing.Point(223, 31)
        Me.TxtCodCaja.MaxLength = 30
        Me.TxtCodCaja.Name = "TxtCodCaja"
        Me.TxtCodCaja.ReadOnly = True
        Me.TxtCodCaja.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodCaja.TabIndex = 513
        Me.TxtCodCaja.Visible = False
        Me.ButtonAyudaCajaComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCajaComp.Location = New System.Drawing.Point(387, 7)
        Me.ButtonAyudaCajaComp.Name = "ButtonAyudaCajaComp"
        Me.ButtonAyudaCajaComp.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCajaComp.TabIndex = 94
        Me.ButtonAyudaCajaComp.Text = "?"
        Me.ButtonAyudaCajaComp.UseVisualStyleBackColor = True
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(8, 7)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(28, 13)
        Me.Label53.TabIndex = 492
        Me.Label53.Text = "Caja"
        Me.TxtCajaComp.Location = New System.Drawing.Point(137, 7)
        Me.TxtCajaComp.MaxLength = 30
        Me.TxtCajaComp.Name = "TxtCajaComp"
        Me.TxtCajaComp.ReadOnly = True
        Me.TxtCajaComp.Size = New System.Drawing.Size(244, 20)
        Me.TxtCajaComp.TabIndex = 491
        Me.PanelAFP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelAFP.Controls.Add(Me.TxtUFCotVol)
        Me.PanelAFP.Controls.Add(Me.TxtPesosCotVol)
        Me.PanelAFP.Controls.Add(Me.TxtPorcCotVolAFP)
        Me.PanelAFP.Controls.Add(Me.Label115)
        Me.PanelAFP.Controls.Add(Me.Label116)
        Me.PanelAFP.Controls.Add(Me.TxtPorcCotVol)
        Me.PanelAFP.Controls.Add(Me.Label117)
        Me.PanelAFP.Controls.Add(Me.Label114)
        Me.PanelAFP.Controls.Add(Me.Label36)
        Me.PanelAFP.Controls.Add(Me.TxtCodAfpPrevired)
        Me.PanelAFP.Controls.Add(Me.Label35)
        Me.PanelAFP.Controls.Add(Me.TxtCodAfp)
        Me.PanelAFP.Controls.Add(Me.Label16)
        Me.PanelAFP.Controls.Add(Me.Label58)
        Me.PanelAFP.Controls.Add(Me.Label19)
        Me.PanelAFP.Controls.Add(Me.TxtPorcAdicAFP)
        Me.PanelAFP.Controls.Add(Me.TxtPorcFondoAFP)
        Me.PanelAFP.Controls.Add(Me.Label18)
        Me.PanelAFP.Controls.Add(Me.ButtonAyudaAFP)
        Me.PanelAFP.Controls.Add(Me.TxtAFP)
        Me.PanelAFP.Location = New System.Drawing.Point(4, 95)
        Me.PanelAFP.Name = "PanelAFP"
        Me.PanelAFP.Size = New System.Drawing.Size(429, 113)
        Me.PanelAFP.TabIndex = 495
        Me.TxtUFCotVol.Location = New System.Drawing.Point(282, 85)
        Me.TxtUFCotVol.MaxLength = 30
        Me.TxtUFCotVol.Name = "TxtUFCotVol"
        Me.TxtUFCotVol.Size = New System.Drawing.Size(66, 20)
        Me.TxtUFCotVol.TabIndex = 512
        Me.TxtUFCotVol.Visible = False
        Me.TxtPesosCotVol.Location = New System.Drawing.Point(341, 85)
        Me.TxtPesosCotVol.MaxLength = 30
        Me.TxtPesosCotVol.Name = "TxtPesosCotVol"
        Me.TxtPesosCotVol.Size = New System.Drawing.Size(66, 20)
        Me.TxtPesosCotVol.TabIndex = 511
        Me.TxtPesosCotVol.Visible = False
        Me.TxtPorcCotVolAFP.Location = New System.Drawing.Point(141, 86)
        Me.TxtPorcCotVolAFP.MaxLength = 30
        Me.TxtPorcCotVolAFP.Name = "TxtPorcCotVolAFP"
        Me.TxtPorcCotVolAFP.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcCotVolAFP.TabIndex = 490
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(222, 88)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(21, 13)
        Me.Label115.TabIndex = 515
        Me.Label115.Text = "UF"
        Me.Label115.Visible = False
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(120, 89)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(13, 13)
        Me.Label116.TabIndex = 514
        Me.Label116.Text = "$"
        Me.TxtPorcCotVol.Location = New System.Drawing.Point(249, 85)
        Me.TxtPorcCotVol.MaxLength = 30
        Me.TxtPorcCotVol.Name = "TxtPorcCotVol"
        Me.TxtPorcCotVol.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcCotVol.TabIndex = 510
        Me.TxtPorcCotVol.Visible = False
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(308, 94)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(15, 13)
        Me.Label117.TabIndex = 513
        Me.Label117.Text = "%"
        Me.Label117.Visible = False
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(10, 88)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(88, 13)
        Me.Label114.TabIndex = 509
        Me.Label114.Text = "Ahorro Voluntario"
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(224, 41)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(99, 13)
        Me.Label36.TabIndex = 508
        Me.Label36.Text = "Cod.A.F.P. previred"
        Me.TxtCodAfpPrevired.Location = New System.Drawing.Point(342, 36)
        Me.TxtCodAfpPrevired.MaxLength = 30
        Me.TxtCodAfpPrevired.Name = "TxtCodAfpPrevired"
        Me.TxtCodAfpPrevired.ReadOnly = True
        Me.TxtCodAfpPrevired.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodAfpPrevired.TabIndex = 507
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(10, 38)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 13)
        Me.Label35.TabIndex = 506
        Me.Label35.Text = "Cod.A.F.P."
        Me.TxtCodAfp.Location = New System.Drawing.Point(140, 36)
        Me.TxtCodAfp.MaxLength = 30
        Me.TxtCodAfp.Name = "TxtCodAfp"
        Me.TxtCodAfp.ReadOnly = True
        Me.TxtCodAfp.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodAfp.TabIndex = 505
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(120, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 13)
        Me.Label16.TabIndex = 503
        Me.Label16.Text = "%"
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(9, 14)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(36, 13)
        Me.Label58.TabIndex = 502
        Me.Label58.Text = "A.F.P."
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(228, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 13)
        Me.Label19.TabIndex = 485
        Me.Label19.Text = "Adicional Seguro"
        Me.TxtPorcAdicAFP.Location = New System.Drawing.Point(342, 62)
        Me.TxtPorcAdicAFP.MaxLength = 30
        Me.TxtPorcAdicAFP.Name = "TxtPorcAdicAFP"
        Me.TxtPorcAdicAFP.ReadOnly = True
        Me.TxtPorcAdicAFP.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcAdicAFP.TabIndex = 68
        Me.TxtPorcFondoAFP.Location = New System.Drawing.Point(141, 60)
        Me.TxtPorcFondoAFP.MaxLength = 30
        Me.TxtPorcFondoAFP.Name = "TxtPorcFondoAFP"
        Me.TxtPorcFondoAFP.ReadOnly = True
        Me.TxtPorcFondoAFP.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcFondoAFP.TabIndex = 497
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 13)
        Me.Label18.TabIndex = 483
        Me.Label18.Text = "Cotiza Fond.Pensión"
        Me.ButtonAyudaAFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAFP.Location = New System.Drawing.Point(388, 10)
        Me.ButtonAyudaAFP.Name = "ButtonAyudaAFP"
        Me.ButtonAyudaAFP.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAFP.TabIndex = 66
        Me.ButtonAyudaAFP.Text = "?"
        Me.ButtonAyudaAFP.UseVisualStyleBackColor = True
        Me.TxtAFP.Location = New System.Drawing.Point(140, 11)
        Me.TxtAFP.MaxLength = 30
        Me.TxtAFP.Name = "TxtAFP"
        Me.TxtAFP.ReadOnly = True
        Me.TxtAFP.Size = New System.Drawing.Size(244, 20)
        Me.TxtAFP.TabIndex = 488
        Me.PanelIsapre1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIsapre1.Controls.Add(Me.Label31)
        Me.PanelIsapre1.Controls.Add(Me.Label38)
        Me.PanelIsapre1.Controls.Add(Me.TxtCodIsaprePrev)
        Me.PanelIsapre1.Controls.Add(Me.Label39)
        Me.PanelIsapre1.Controls.Add(Me.TxtCodIsapre)
        Me.PanelIsapre1.Controls.Add(Me.txtNumFun)
        Me.PanelIsapre1.Controls.Add(Me.Label97)
        Me.PanelIsapre1.Controls.Add(Me.Label37)
        Me.PanelIsapre1.Controls.Add(Me.TxtUFIsapre)
        Me.PanelIsapre1.Controls.Add(Me.TxtPesosIsapre)
        Me.PanelIsapre1.Controls.Add(Me.Label52)
        Me.PanelIsapre1.Controls.Add(Me.Label51)
        Me.PanelIsapre1.Controls.Add(Me.TxtPorcIsapre)
        Me.PanelIsapre1.Controls.Add(Me.Label50)
        Me.PanelIsapre1.Controls.Add(Me.ButtonAyudaIsapre)
        Me.PanelIsapre1.Controls.Add(Me.Label49)
        Me.PanelIsapre1.Controls.Add(Me.TxtIsapre)
        Me.PanelIsapre1.Location = New System.Drawing.Point(448, 95)
        Me.PanelIsapre1.Name = "PanelIsapre1"
        Me.PanelIsapre1.Size = New System.Drawing.Size(417, 135)
        Me.PanelIsapre1.TabIndex = 494
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Green
        Me.Label31.Location = New System.Drawing.Point(10, 113)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(207, 13)
        Me.Label31.TabIndex = 539
        Me.Label31.Text = "Monto cotización ESSALUD: 6.75%"
        Me.Label31.Visible = False
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(186, 36)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(100, 13)
        Me.Label38.TabIndex = 512
        Me.Label38.Text = "Cod.Isapre Previred"
        Me.TxtCodIsaprePrev.Location = New System.Drawing.Point(292, 35)
        Me.TxtCodIsaprePrev.MaxLength = 30
        Me.TxtCodIsaprePrev.Name = "TxtCodIsaprePrev"
        Me.TxtCodIsaprePrev.ReadOnly = True
        Me.TxtCodIsaprePrev.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodIsaprePrev.TabIndex = 511
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(9, 36)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(61, 13)
        Me.Label39.TabIndex = 510
        Me.Label39.Text = "Cod. Isapre"
        Me.TxtCodIsapre.Location = New System.Drawing.Point(114, 35)
        Me.TxtCodIsapre.MaxLength = 20
        Me.TxtCodIsapre.Name = "TxtCodIsapre"
        Me.TxtCodIsapre.ReadOnly = True
        Me.TxtCodIsapre.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodIsapre.TabIndex = 509
        Me.txtNumFun.Location = New System.Drawing.Point(294, 61)
        Me.txtNumFun.MaxLength = 30
        Me.txtNumFun.Name = "txtNumFun"
        Me.txtNumFun.Size = New System.Drawing.Size(66, 20)
        Me.txtNumFun.TabIndex = 90
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(233, 69)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(47, 13)
        Me.Label97.TabIndex = 503
        Me.Label97.Text = "NumFun"
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(7, 62)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 13)
        Me.Label37.TabIndex = 502
        Me.Label37.Text = "Monto Cotización"
        Me.TxtUFIsapre.Location = New System.Drawing.Point(114, 105)
        Me.TxtUFIsapre.MaxLength = 30
        Me.TxtUFIsapre.Name = "TxtUFIsapre"
        Me.TxtUFIsapre.Size = New System.Drawing.Size(66, 20)
        Me.TxtUFIsapre.TabIndex = 88
        Me.TxtPesosIsapre.Location = New System.Drawing.Point(114, 82)
        Me.TxtPesosIsapre.MaxLength = 30
        Me.TxtPesosIsapre.Name = "TxtPesosIsapre"
        Me.TxtPesosIsapre.Size = New System.Drawing.Size(66, 20)
        Me.TxtPesosIsapre.TabIndex = 86
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(95, 113)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(21, 13)
        Me.Label52.TabIndex = 500
        Me.Label52.Text = "UF"
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(97, 88)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(13, 13)
        Me.Label51.TabIndex = 498
        Me.Label51.Text = "$"
        Me.TxtPorcIsapre.Location = New System.Drawing.Point(114, 59)
        Me.TxtPorcIsapre.MaxLength = 30
        Me.TxtPorcIsapre.Name = "TxtPorcIsapre"
        Me.TxtPorcIsapre.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcIsapre.TabIndex = 84
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(95, 62)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(15, 13)
        Me.Label50.TabIndex = 496
        Me.Label50.Text = "%"
        Me.ButtonAyudaIsapre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaIsapre.Location = New System.Drawing.Point(367, 9)
        Me.ButtonAyudaIsapre.Name = "ButtonAyudaIsapre"
        Me.ButtonAyudaIsapre.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaIsapre.TabIndex = 82
        Me.ButtonAyudaIsapre.Text = "?"
        Me.ButtonAyudaIsapre.UseVisualStyleBackColor = True
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(10, 14)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(36, 13)
        Me.Label49.TabIndex = 489
        Me.Label49.Text = "Isapre"
        Me.TxtIsapre.Location = New System.Drawing.Point(114, 10)
        Me.TxtIsapre.MaxLength = 30
        Me.TxtIsapre.Name = "TxtIsapre"
        Me.TxtIsapre.ReadOnly = True
        Me.TxtIsapre.Size = New System.Drawing.Size(246, 20)
        Me.TxtIsapre.TabIndex = 488
        Me.PanelINP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelINP.Controls.Add(Me.txtcodafpsc)
        Me.PanelINP.Controls.Add(Me.btnayudaafpSC)
        Me.PanelINP.Controls.Add(Me.Label99)
        Me.PanelINP.Controls.Add(Me.txtafpsc)
        Me.PanelINP.Controls.Add(Me.Label88)
        Me.PanelINP.Controls.Add(Me.TxtNombreExCajaDesa)
        Me.PanelINP.Controls.Add(Me.TxtNombreExCajaReg)
        Me.PanelINP.Controls.Add(Me.Button4)
        Me.PanelINP.Controls.Add(Me.Button3)
        Me.PanelINP.Controls.Add(Me.TxtCotVolInp)
        Me.PanelINP.Controls.Add(Me.Label107)
        Me.PanelINP.Controls.Add(Me.TxtCodExCaja)
        Me.PanelINP.Controls.Add(Me.TxtCodRegImpo)
        Me.PanelINP.Controls.Add(Me.Label48)
        Me.PanelINP.Controls.Add(Me.Label47)
        Me.PanelINP.Controls.Add(Me.TxtPorcCotINP)
        Me.PanelINP.Controls.Add(Me.Label46)
        Me.PanelINP.Location = New System.Drawing.Point(4, 289)
        Me.PanelINP.Name = "PanelINP"
        Me.PanelINP.Size = New System.Drawing.Size(429, 203)
        Me.PanelINP.TabIndex = 493
        Me.txtcodafpsc.Location = New System.Drawing.Point(139, 174)
        Me.txtcodafpsc.MaxLength = 30
        Me.txtcodafpsc.Name = "txtcodafpsc"
        Me.txtcodafpsc.ReadOnly = True
        Me.txtcodafpsc.Size = New System.Drawing.Size(66, 20)
        Me.txtcodafpsc.TabIndex = 516
        Me.btnayudaafpSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnayudaafpSC.Location = New System.Drawing.Point(389, 152)
        Me.btnayudaafpSC.Name = "btnayudaafpSC"
        Me.btnayudaafpSC.Size = New System.Drawing.Size(18, 19)
        Me.btnayudaafpSC.TabIndex = 516
        Me.btnayudaafpSC.Text = "?"
        Me.btnayudaafpSC.UseVisualStyleBackColor = True
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(3, 177)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(99, 13)
        Me.Label99.TabIndex = 516
        Me.Label99.Text = "Cod.A.F.P. previred"
        Me.txtafpsc.Location = New System.Drawing.Point(139, 151)
        Me.txtafpsc.MaxLength = 30
        Me.txtafpsc.Name = "txtafpsc"
        Me.txtafpsc.ReadOnly = True
        Me.txtafpsc.Size = New System.Drawing.Size(244, 20)
        Me.txtafpsc.TabIndex = 516
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(3, 154)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(105, 13)
        Me.Label88.TabIndex = 516
        Me.Label88.Text = "A.F.P. Seg. Cesantia"
        Me.TxtNombreExCajaDesa.Location = New System.Drawing.Point(139, 100)
        Me.TxtNombreExCajaDesa.MaxLength = 30
        Me.TxtNombreExCajaDesa.Name = "TxtNombreExCajaDesa"
        Me.TxtNombreExCajaDesa.Size = New System.Drawing.Size(267, 20)
        Me.TxtNombreExCajaDesa.TabIndex = 520
        Me.TxtNombreExCajaReg.Location = New System.Drawing.Point(139, 50)
        Me.TxtNombreExCajaReg.MaxLength = 30
        Me.TxtNombreExCajaReg.Name = "TxtNombreExCajaReg"
        Me.TxtNombreExCajaReg.Size = New System.Drawing.Size(268, 20)
        Me.TxtNombreExCajaReg.TabIndex = 519
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(211, 77)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(18, 19)
        Me.Button4.TabIndex = 518
        Me.Button4.Text = "?"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(209, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(18, 19)
        Me.Button3.TabIndex = 517
        Me.Button3.Text = "?"
        Me.Button3.UseVisualStyleBackColor = True
        Me.TxtCotVolInp.Location = New System.Drawing.Point(139, 123)
        Me.TxtCotVolInp.MaxLength = 30
        Me.TxtCotVolInp.Name = "TxtCotVolInp"
        Me.TxtCotVolInp.Size = New System.Drawing.Size(66, 20)
        Me.TxtCotVolInp.TabIndex = 78
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(3, 126)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(95, 13)
        Me.Label107.TabIndex = 496
        Me.Label107.Text = "Cotiza.Voluntaria $"
        Me.TxtCodExCaja.Location = New System.Drawing.Point(139, 26)
        Me.TxtCodExCaja.MaxLength = 30
        Me.TxtCodExCaja.Name = "TxtCodExCaja"
        Me.TxtCodExCaja.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodExCaja.TabIndex = 74
        Me.TxtCodRegImpo.Location = New System.Drawing.Point(139, 78)
        Me.TxtCodRegImpo.MaxLength = 30
        Me.TxtCodRegImpo.Name = "TxtCodRegImpo"
        Me.TxtCodRegImpo.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodRegImpo.TabIndex = 76
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(3, 82)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(133, 13)
        Me.Label48.TabIndex = 493
        Me.Label48.Text = "Código Ex-Caja Desahucio"
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(3, 34)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(124, 13)
        Me.Label47.TabIndex = 492
        Me.Label47.Text = "Código Ex-Caja Régimen"
        Me.TxtPorcCotINP.Location = New System.Drawing.Point(139, 3)
        Me.TxtPorcCotINP.MaxLength = 30
        Me.TxtPorcCotINP.Name = "TxtPorcCotINP"
        Me.TxtPorcCotINP.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcCotINP.TabIndex = 72
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(67, 13)
        Me.Label46.TabIndex = 488
        Me.Label46.Text = "% Cotización"
        Me.TabPage5.Controls.Add(Me.chk_tratero)
        Me.TabPage5.Controls.Add(Me.PanelCentraliza)
        Me.TabPage5.Controls.Add(Me.Label55)
        Me.TabPage5.Controls.Add(Me.Label43)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage5.TabIndex = 7
        Me.TabPage5.Text = "Centralización"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.chk_tratero.AutoSize = True
        Me.chk_tratero.BackColor = System.Drawing.Color.Transparent
        Me.chk_tratero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_tratero.Location = New System.Drawing.Point(32, 62)
        Me.chk_tratero.Name = "chk_tratero"
        Me.chk_tratero.Size = New System.Drawing.Size(235, 17)
        Me.chk_tratero.TabIndex = 506
        Me.chk_tratero.Text = "Es Tratero o No es Personal de Obra"
        Me.chk_tratero.UseVisualStyleBackColor = False
        Me.PanelCentraliza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCentraliza.Controls.Add(Me.txtfactor)
        Me.PanelCentraliza.Controls.Add(Me.cb_utiempo)
        Me.PanelCentraliza.Controls.Add(Me.Label8)
        Me.PanelCentraliza.Controls.Add(Me.txtunidadrec)
        Me.PanelCentraliza.Controls.Add(Me.txtIdDet)
        Me.PanelCentraliza.Controls.Add(Me.TxtIdAnalisis)
        Me.PanelCentraliza.Controls.Add(Me.ComboCentralizaGeneral)
        Me.PanelCentraliza.Controls.Add(Me.PaneldesOf)
        Me.PanelCentraliza.Controls.Add(Me.TxtIdRec)
        Me.PanelCentraliza.Controls.Add(Me.TxtNombrePartidaAct)
        Me.PanelCentraliza.Controls.Add(Me.TxtNombreAreaAct)
        Me.PanelCentraliza.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.PanelCentraliza.Controls.Add(Me.Label34)
        Me.PanelCentraliza.Controls.Add(Me.Label32)
        Me.PanelCentraliza.Controls.Add(Me.Label28)
        Me.PanelCentraliza.Controls.Add(Me.TxtArea)
        Me.PanelCentraliza.Controls.Add(Me.TxtPartida)
        Me.PanelCentraliza.Controls.Add(Me.TxtRecurso)
        Me.PanelCentraliza.Location = New System.Drawing.Point(32, 85)
        Me.PanelCentraliza.Name = "PanelCentraliza"
        Me.PanelCentraliza.Size = New System.Drawing.Size(747, 226)
        Me.PanelCentraliza.TabIndex = 505
        Me.txtfactor.Location = New System.Drawing.Point(431, 89)
        Me.txtfactor.MaxLength = 15
        Me.txtfactor.Name = "txtfactor"
        Me.txtfactor.Size = New System.Drawing.Size(55, 20)
        Me.txtfactor.TabIndex = 533
        Me.cb_utiempo.FormattingEnabled = True
        Me.cb_utiempo.Location = New System.Drawing.Point(257, 89)
        Me.cb_utiempo.Name = "cb_utiempo"
        Me.cb_utiempo.Size = New System.Drawing.Size(168, 21)
        Me.cb_utiempo.TabIndex = 532
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 531
        Me.Label8.Text = "Unidad"
        Me.txtunidadrec.Enabled = False
        Me.txtunidadrec.Location = New System.Drawing.Point(127, 90)
        Me.txtunidadrec.MaxLength = 15
        Me.txtunidadrec.Name = "txtunidadrec"
        Me.txtunidadrec.ReadOnly = True
        Me.txtunidadrec.Size = New System.Drawing.Size(80, 20)
        Me.txtunidadrec.TabIndex = 530
        Me.txtIdDet.Enabled = False
        Me.txtIdDet.Location = New System.Drawing.Point(342, 64)
        Me.txtIdDet.MaxLength = 15
        Me.txtIdDet.Name = "txtIdDet"
        Me.txtIdDet.ReadOnly = True
        Me.txtIdDet.Size = New System.Drawing.Size(246, 20)
        Me.txtIdDet.TabIndex = 529
        Me.txtIdDet.Visible = False
        Me.TxtIdAnalisis.Enabled = False
        Me.TxtIdAnalisis.Location = New System.Drawing.Point(342, 38)
        Me.TxtIdAnalisis.MaxLength = 15
        Me.TxtIdAnalisis.Name = "TxtIdAnalisis"
        Me.TxtIdAnalisis.ReadOnly = True
        Me.TxtIdAnalisis.Size = New System.Drawing.Size(246, 20)
        Me.TxtIdAnalisis.TabIndex = 528
        Me.TxtIdAnalisis.Visible = False
        Me.ComboCentralizaGeneral.FormattingEnabled = True
        Me.ComboCentralizaGeneral.Location = New System.Drawing.Point(24, 198)
        Me.ComboCentralizaGeneral.Name = "ComboCentralizaGeneral"
        Me.ComboCentralizaGeneral.Size = New System.Drawing.Size(219, 21)
        Me.ComboCentralizaGeneral.TabIndex = 527
        Me.ComboCentralizaGeneral.Visible = False
        Me.PaneldesOf.Location = New System.Drawing.Point(3, 256)
        Me.PaneldesOf.Name = "PaneldesOf"
        Me.PaneldesOf.Size = New System.Drawing.Size(716, 125)
        Me.PaneldesOf.TabIndex = 524
        Me.TxtIdRec.Enabled = False
        Me.TxtIdRec.Location = New System.Drawing.Point(127, 64)
        Me.TxtIdRec.MaxLength = 15
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(80, 20)
        Me.TxtIdRec.TabIndex = 523
        Me.TxtNombrePartidaAct.Enabled = False
        Me.TxtNombrePartidaAct.Location = New System.Drawing.Point(257, 38)
        Me.TxtNombrePartidaAct.MaxLength = 15
        Me.TxtNombrePartidaAct.Name = "TxtNombrePartidaAct"
        Me.TxtNombrePartidaAct.ReadOnly = True
        Me.TxtNombrePartidaAct.Size = New System.Drawing.Size(246, 20)
        Me.TxtNombrePartidaAct.TabIndex = 522
        Me.TxtNombreAreaAct.Enabled = False
        Me.TxtNombreAreaAct.Location = New System.Drawing.Point(257, 13)
        Me.TxtNombreAreaAct.MaxLength = 15
        Me.TxtNombreAreaAct.Name = "TxtNombreAreaAct"
        Me.TxtNombreAreaAct.ReadOnly = True
        Me.TxtNombreAreaAct.Size = New System.Drawing.Size(246, 20)
        Me.TxtNombreAreaAct.TabIndex = 521
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(213, 13)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 102
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(21, 71)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 13)
        Me.Label34.TabIndex = 518
        Me.Label34.Text = "Recurso"
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(22, 42)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 13)
        Me.Label32.TabIndex = 517
        Me.Label32.Text = "Partida"
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(21, 15)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 13)
        Me.Label28.TabIndex = 516
        Me.Label28.Text = "Area"
        Me.TxtArea.Enabled = False
        Me.TxtArea.Location = New System.Drawing.Point(127, 12)
        Me.TxtArea.MaxLength = 15
        Me.TxtArea.Name = "TxtArea"
        Me.TxtArea.ReadOnly = True
        Me.TxtArea.Size = New System.Drawing.Size(80, 20)
        Me.TxtArea.TabIndex = 515
        Me.TxtPartida.Enabled = False
        Me.TxtPartida.Location = New System.Drawing.Point(127, 38)
        Me.TxtPartida.MaxLength = 15
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(80, 20)
        Me.TxtPartida.TabIndex = 514
        Me.TxtRecurso.Enabled = False
        Me.TxtRecurso.Location = New System.Drawing.Point(257, 64)
        Me.TxtRecurso.MaxLength = 15
        Me.TxtRecurso.Name = "TxtRecurso"
        Me.TxtRecurso.ReadOnly = True
        Me.TxtRecurso.Size = New System.Drawing.Size(246, 20)
        Me.TxtRecurso.TabIndex = 513
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(29, 226)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(0, 13)
        Me.Label55.TabIndex = 503
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(29, 25)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(564, 16)
        Me.Label43.TabIndex = 502
        Me.Label43.Text = "Parámetros para descarga del costos de las remuneraciones al  módulo de control d" & "e costos"
        Me.TabPage8.Controls.Add(Me.Label84)
        Me.TabPage8.Controls.Add(Me.TxtTotalCargas)
        Me.TabPage8.Controls.Add(Me.PanelTramoAsigna)
        Me.TabPage8.Controls.Add(Me.PanelAsignacionFam)
        Me.TabPage8.Controls.Add(Me.Label79)
        Me.TabPage8.Controls.Add(Me.DVDcargas)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Cargas Fam."
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(593, 322)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(67, 13)
        Me.Label84.TabIndex = 548
        Me.Label84.Text = "Total Cargas"
        Me.TxtTotalCargas.Location = New System.Drawing.Point(683, 319)
        Me.TxtTotalCargas.Name = "TxtTotalCargas"
        Me.TxtTotalCargas.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalCargas.TabIndex = 547
        Me.PanelTramoAsigna.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTramoAsigna.Controls.Add(Me.ComboTramoAsigFam)
        Me.PanelTramoAsigna.Controls.Add(Me.Label87)
        Me.PanelTramoAsigna.Location = New System.Drawing.Point(172, 10)
        Me.PanelTramoAsigna.Name = "PanelTramoAsigna"
        Me.PanelTramoAsigna.Size = New System.Drawing.Size(200, 31)
        Me.PanelTramoAsigna.TabIndex = 546
        Me.ComboTramoAsigFam.FormattingEnabled = True
        Me.ComboTramoAsigFam.Location = New System.Drawing.Point(139, 4)
        Me.ComboTramoAsigFam.Name = "ComboTramoAsigFam"
        Me.ComboTramoAsigFam.Size = New System.Drawing.Size(51, 21)
        Me.ComboTramoAsigFam.TabIndex = 110
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(3, 7)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(130, 13)
        Me.Label87.TabIndex = 546
        Me.Label87.Text = "Tramo Asignación Familiar"
        Me.PanelAsignacionFam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAsignacionFam.Controls.Add(Me.ButtonEliminarCarga)
        Me.PanelAsignacionFam.Controls.Add(Me.ButtonEditarCarga)
        Me.PanelAsignacionFam.Controls.Add(Me.ButtonNuevaCarga)
        Me.PanelAsignacionFam.Location = New System.Drawing.Point(804, 47)
        Me.PanelAsignacionFam.Name = "PanelAsignacionFam"
        Me.PanelAsignacionFam.Size = New System.Drawing.Size(100, 257)
        Me.PanelAsignacionFam.TabIndex = 543
        Me.ButtonEliminarCarga.Location = New System.Drawing.Point(10, 73)
        Me.ButtonEliminarCarga.Name = "ButtonEliminarCarga"
        Me.ButtonEliminarCarga.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminarCarga.TabIndex = 116
        Me.ButtonEliminarCarga.Text = "Eliminar"
        Me.ButtonEliminarCarga.UseVisualStyleBackColor = True
        Me.ButtonEditarCarga.Location = New System.Drawing.Point(10, 47)
        Me.ButtonEditarCarga.Name = "ButtonEditarCarga"
        Me.ButtonEditarCarga.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditarCarga.TabIndex = 114
        Me.ButtonEditarCarga.Text = "Editar"
        Me.ButtonEditarCarga.UseVisualStyleBackColor = True
        Me.ButtonNuevaCarga.Location = New System.Drawing.Point(10, 21)
        Me.ButtonNuevaCarga.Name = "ButtonNuevaCarga"
        Me.ButtonNuevaCarga.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevaCarga.TabIndex = 112
        Me.ButtonNuevaCarga.Text = "Nuevo"
        Me.ButtonNuevaCarga.UseVisualStyleBackColor = True
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(8, 14)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(135, 16)
        Me.Label79.TabIndex = 542
        Me.Label79.Text = "Cargas Familiares"
        Me.DVDcargas.AllowUserToAddRows = False
        Me.DVDcargas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DVDcargas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DVDcargas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FNacimiento, Me.VigenciaDesde, Me.VigenciaHasta, Me.Nombre, Me.Sexo, Me.Vinculo, Me.Tipocarga, Me.IdCarga})
        Me.DVDcargas.DefaultCellStyle = DataGridViewCellStyle2
        Me.DVDcargas.Location = New System.Drawing.Point(3, 47)
        Me.DVDcargas.Name = "DVDcargas"
        Me.DVDcargas.ReadOnly = True
        Me.DVDcargas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DVDcargas.RowHeadersWidth = 21
        Me.DVDcargas.Size = New System.Drawing.Size(795, 257)
        Me.DVDcargas.TabIndex = 472
        Me.FNacimiento.DataPropertyName = "FNacimiento"
        Me.FNacimiento.HeaderText = "F.Nacimiento"
        Me.FNacimiento.Name = "FNacimiento"
        Me.FNacimiento.ReadOnly = True
        Me.FNacimiento.Width = 80
        Me.VigenciaDesde.DataPropertyName = "VigenciaDesde"
        Me.VigenciaDesde.HeaderText = "Vigencia Desde"
        Me.VigenciaDesde.Name = "VigenciaDesde"
        Me.VigenciaDesde.ReadOnly = True
        Me.VigenciaDesde.Width = 80
        Me.VigenciaHasta.DataPropertyName = "VigenciaHasta"
        Me.VigenciaHasta.HeaderText = "Vigencia Hasta"
        Me.VigenciaHasta.Name = "VigenciaHasta"
        Me.VigenciaHasta.ReadOnly = True
        Me.VigenciaHasta.Width = 80
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 300
        Me.Sexo.DataPropertyName = "Sexo"
        Me.Sexo.HeaderText = "Sexo"
        Me.Sexo.Name = "Sexo"
        Me.Sexo.ReadOnly = True
        Me.Sexo.Width = 60
        Me.Vinculo.DataPropertyName = "Vinculo"
        Me.Vinculo.HeaderText = "Vinculo"
        Me.Vinculo.Name = "Vinculo"
        Me.Vinculo.ReadOnly = True
        Me.Vinculo.Width = 60
        Me.Tipocarga.DataPropertyName = "Tipocarga"
        Me.Tipocarga.HeaderText = "Tipocarga"
        Me.Tipocarga.Name = "Tipocarga"
        Me.Tipocarga.ReadOnly = True
        Me.IdCarga.DataPropertyName = "IdCarga"
        Me.IdCarga.HeaderText = "IdCarga"
        Me.IdCarga.Name = "IdCarga"
        Me.IdCarga.ReadOnly = True
        Me.IdCarga.Visible = False
        Me.TabPage3.Controls.Add(Me.Label103)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.PanelContratos)
        Me.TabPage3.Controls.Add(Me.DGVContrato)
        Me.TabPage3.Controls.Add(Me.PanelContrato)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Contratos"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(249, 175)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(0, 13)
        Me.Label103.TabIndex = 548
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(257, 16)
        Me.Label13.TabIndex = 547
        Me.Label13.Text = "Contratos, Renovaciones y Finiquito"
        Me.PanelContratos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContratos.Controls.Add(Me.DTPFecha1Cot)
        Me.PanelContratos.Controls.Add(Me.ComboContratoAdicional)
        Me.PanelContratos.Controls.Add(Me.DTPFTermContrato)
        Me.PanelContratos.Controls.Add(Me.Label85)
        Me.PanelContratos.Controls.Add(Me.Label11)
        Me.PanelContratos.Controls.Add(Me.ComboTipoPlazoContrato)
        Me.PanelContratos.Controls.Add(Me.DTPFInicioContra)
        Me.PanelContratos.Controls.Add(Me.Label14)
        Me.PanelContratos.Controls.Add(Me.DTPFContratoVig)
        Me.PanelContratos.Controls.Add(Me.Label104)
        Me.PanelContratos.Controls.Add(Me.Label12)
        Me.PanelContratos.Controls.Add(Me.Label10)
        Me.PanelContratos.Controls.Add(Me.DTPFIngreso)
        Me.PanelContratos.Location = New System.Drawing.Point(8, 34)
        Me.PanelContratos.Name = "PanelContratos"
        Me.PanelContratos.Size = New System.Drawing.Size(786, 138)
        Me.PanelContratos.TabIndex = 540
        Me.DTPFecha1Cot.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha1Cot.Location = New System.Drawing.Point(159, 88)
        Me.DTPFecha1Cot.Name = "DTPFecha1Cot"
        Me.DTPFecha1Cot.Size = New System.Drawing.Size(94, 20)
        Me.DTPFecha1Cot.TabIndex = 567
        Me.ComboContratoAdicional.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboContratoAdicional.FormattingEnabled = True
        Me.ComboContratoAdicional.Location = New System.Drawing.Point(415, 61)
        Me.ComboContratoAdicional.Name = "ComboContratoAdicional"
        Me.ComboContratoAdicional.Size = New System.Drawing.Size(94, 21)
        Me.ComboContratoAdicional.TabIndex = 120
        Me.ComboContratoAdicional.Visible = False
        Me.DTPFTermContrato.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFTermContrato.Location = New System.Drawing.Point(415, 35)
        Me.DTPFTermContrato.Name = "DTPFTermContrato"
        Me.DTPFTermContrato.Size = New System.Drawing.Size(95, 20)
        Me.DTPFTermContrato.TabIndex = 555
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(268, 64)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(93, 13)
        Me.Label85.TabIndex = 564
        Me.Label85.Text = "Contrato Adicional"
        Me.Label85.Visible = False
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(266, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(141, 13)
        Me.Label11.TabIndex = 554
        Me.Label11.Text = "Fecha Vencimiento Contrato"
        Me.ComboTipoPlazoContrato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoPlazoContrato.FormattingEnabled = True
        Me.ComboTipoPlazoContrato.Location = New System.Drawing.Point(415, 10)
        Me.ComboTipoPlazoContrato.Name = "ComboTipoPlazoContrato"
        Me.ComboTipoPlazoContrato.Size = New System.Drawing.Size(115, 21)
        Me.ComboTipoPlazoContrato.TabIndex = 126
        Me.DTPFInicioContra.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFInicioContra.Location = New System.Drawing.Point(160, 10)
        Me.DTPFInicioContra.Name = "DTPFInicioContra"
        Me.DTPFInicioContra.Size = New System.Drawing.Size(91, 20)
        Me.DTPFInicioContra.TabIndex = 551
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(126, 13)
        Me.Label14.TabIndex = 550
        Me.Label14.Text = "Fecha Inicio 1er Contrato"
        Me.DTPFContratoVig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFContratoVig.Location = New System.Drawing.Point(160, 35)
        Me.DTPFContratoVig.Name = "DTPFContratoVig"
        Me.DTPFContratoVig.Size = New System.Drawing.Size(91, 20)
        Me.DTPFContratoVig.TabIndex = 549
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(266, 13)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(117, 13)
        Me.Label104.TabIndex = 556
        Me.Label104.Text = "Tipo Plazo del Contrato"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(147, 13)
        Me.Label12.TabIndex = 548
        Me.Label12.Text = "Fecha Inicio Contrato Vigente"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 546
        Me.Label10.Text = "Ficha Ingreso"
        Me.DTPFIngreso.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFIngreso.Location = New System.Drawing.Point(159, 61)
        Me.DTPFIngreso.Name = "DTPFIngreso"
        Me.DTPFIngreso.Size = New System.Drawing.Size(94, 20)
        Me.DTPFIngreso.TabIndex = 547
        Me.DGVContrato.AllowUserToAddRows = False
        Me.DGVContrato.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVContrato.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVContrato.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdContrato, Me.Nficha, Me.Fecha, Me.TipoContrato, Me.Descripcion})
        Me.DGVContrato.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGVContrato.Location = New System.Drawing.Point(10, 179)
        Me.DGVContrato.Name = "DGVContrato"
        Me.DGVContrato.ReadOnly = True
        Me.DGVContrato.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVContrato.RowHeadersWidth = 21
        Me.DGVContrato.Size = New System.Drawing.Size(679, 215)
        Me.DGVContrato.TabIndex = 471
        Me.IdContrato.DataPropertyName = "IdContrato"
        Me.IdContrato.HeaderText = "IdContrato"
        Me.IdContrato.Name = "IdContrato"
        Me.IdContrato.ReadOnly = True
        Me.Nficha.DataPropertyName = "Nficha"
        Me.Nficha.HeaderText = "Nficha"
        Me.Nficha.Name = "Nficha"
        Me.Nficha.ReadOnly = True
        Me.Nficha.Visible = False
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.TipoContrato.DataPropertyName = "TipoContrato"
        Me.TipoContrato.HeaderText = "TipoContrato"
        Me.TipoContrato.Name = "TipoContrato"
        Me.TipoContrato.ReadOnly = True
        Me.TipoContrato.Width = 150
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 300
        Me.PanelContrato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelContrato.Controls.Add(Me.ButtonContratoBorrar)
        Me.PanelContrato.Controls.Add(Me.ButtonContratoEditar)
        Me.PanelContrato.Controls.Add(Me.ButtonContratoNuevo)
        Me.PanelContrato.Location = New System.Drawing.Point(695, 178)
        Me.PanelContrato.Name = "PanelContrato"
        Me.PanelContrato.Size = New System.Drawing.Size(100, 215)
        Me.PanelContrato.TabIndex = 472
        Me.ButtonContratoBorrar.Location = New System.Drawing.Point(12, 65)
        Me.ButtonContratoBorrar.Name = "ButtonContratoBorrar"
        Me.ButtonContratoBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonContratoBorrar.TabIndex = 134
        Me.ButtonContratoBorrar.Text = "Eliminar"
        Me.ButtonContratoBorrar.UseVisualStyleBackColor = True
        Me.ButtonContratoEditar.Location = New System.Drawing.Point(12, 39)
        Me.ButtonContratoEditar.Name = "ButtonContratoEditar"
        Me.ButtonContratoEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonContratoEditar.TabIndex = 132
        Me.ButtonContratoEditar.Text = "Editar"
        Me.ButtonContratoEditar.UseVisualStyleBackColor = True
        Me.ButtonContratoNuevo.Location = New System.Drawing.Point(12, 13)
        Me.ButtonContratoNuevo.Name = "ButtonContratoNuevo"
        Me.ButtonContratoNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonContratoNuevo.TabIndex = 130
        Me.ButtonContratoNuevo.Text = "Nuevo"
        Me.ButtonContratoNuevo.UseVisualStyleBackColor = True
        Me.Button7.Location = New System.Drawing.Point(717, 94)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.TabIndex = 1537
        Me.Button7.Text = "Asignar"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button6.Location = New System.Drawing.Point(396, 33)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.TabIndex = 408
        Me.Button6.Text = "Asignar"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(428, 36)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(65, 13)
        Me.Label122.TabIndex = 557
        Me.Label122.Text = "Justificación"
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(3, 35)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(39, 13)
        Me.Label106.TabIndex = 556
        Me.Label106.Text = "Causal"
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(3, 9)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(126, 13)
        Me.Label100.TabIndex = 551
        Me.Label100.Text = "Fecha Inicio 1er Contrato"
        Me.TabPage9.Controls.Add(Me.PanelApv)
        Me.TabPage9.Controls.Add(Me.PanelAPVBotones)
        Me.TabPage9.Controls.Add(Me.Label83)
        Me.TabPage9.Controls.Add(Me.PanelApvc)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage9.TabIndex = 9
        Me.TabPage9.Text = "APV"
        Me.TabPage9.UseVisualStyleBackColor = True
        Me.PanelApv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelApv.Controls.Add(Me.DGVApv)
        Me.PanelApv.Location = New System.Drawing.Point(23, 286)
        Me.PanelApv.Name = "PanelApv"
        Me.PanelApv.Size = New System.Drawing.Size(755, 145)
        Me.PanelApv.TabIndex = 545
        Me.PanelApv.Visible = False
        Me.DGVApv.AllowUserToAddRows = False
        Me.DGVApv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVApv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVApv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdfichaAPV, Me.ClienteAVP, Me.EmpresaAPV, Me.IdremApv, Me.CodIntsAPV, Me.NombreIavp, Me.NumContratoAPV, Me.FormaPagoApv, Me.MontoAPV, Me.MontoAPVUF, Me.MontoAPVPorc, Me.TipoAPV, Me.MontoApvConv, Me.MontoApvEmpleador})
        Me.DGVApv.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGVApv.Location = New System.Drawing.Point(20, 3)
        Me.DGVApv.Name = "DGVApv"
        Me.DGVApv.ReadOnly = True
        Me.DGVApv.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGVApv.RowHeadersWidth = 21
        Me.DGVApv.Size = New System.Drawing.Size(688, 132)
        Me.DGVApv.TabIndex = 527
        Me.DGVApv.Visible = False
        Me.IdfichaAPV.DataPropertyName = "IdfichaAPV"
        Me.IdfichaAPV.HeaderText = "IdfichaAPV"
        Me.IdfichaAPV.Name = "IdfichaAPV"
        Me.IdfichaAPV.ReadOnly = True
        Me.IdfichaAPV.Visible = False
        Me.ClienteAVP.DataPropertyName = "ClienteAVP"
        Me.ClienteAVP.HeaderText = "ClienteAVP"
        Me.ClienteAVP.Name = "ClienteAVP"
        Me.ClienteAVP.ReadOnly = True
        Me.ClienteAVP.Visible = False
        Me.EmpresaAPV.DataPropertyName = "EmpresaAPV"
        Me.EmpresaAPV.HeaderText = "EmpresaAPV"
        Me.EmpresaAPV.Name = "EmpresaAPV"
        Me.EmpresaAPV.ReadOnly = True
        Me.EmpresaAPV.Visible = False
        Me.IdremApv.DataPropertyName = "IdremApv"
        Me.IdremApv.HeaderText = "IdremApv"
        Me.IdremApv.Name = "IdremApv"
        Me.IdremApv.ReadOnly = True
        Me.IdremApv.Visible = False
        Me.CodIntsAPV.DataPropertyName = "CodIntsAPV"
        Me.CodIntsAPV.HeaderText = "Cod. Inst."
        Me.CodIntsAPV.Name = "CodIntsAPV"
        Me.CodIntsAPV.ReadOnly = True
        Me.NombreIavp.DataPropertyName = "NombreIavp"
        Me.NombreIavp.HeaderText = "Nombre Ist. APV"
        Me.NombreIavp.Name = "NombreIavp"
        Me.NombreIavp.ReadOnly = True
        Me.NumContratoAPV.DataPropertyName = "NumContratoAPV"
        Me.NumContratoAPV.HeaderText = "N° Contrato"
        Me.NumContratoAPV.Name = "NumContratoAPV"
        Me.NumContratoAPV.ReadOnly = True
        Me.FormaPagoApv.DataPropertyName = "FormaPagoApv"
        Me.FormaPagoApv.HeaderText = "Forma Pago"
        Me.FormaPagoApv.Name = "FormaPagoApv"
        Me.FormaPagoApv.ReadOnly = True
        Me.MontoAPV.DataPropertyName = "MontoAPV"
        Me.MontoAPV.HeaderText = "Monto"
        Me.MontoAPV.Name = "MontoAPV"
        Me.MontoAPV.ReadOnly = True
        Me.MontoAPVUF.DataPropertyName = "MontoAPVUF"
        Me.MontoAPVUF.HeaderText = "Monto(UF)"
        Me.MontoAPVUF.Name = "MontoAPVUF"
        Me.MontoAPVUF.ReadOnly = True
        Me.MontoAPVPorc.DataPropertyName = "MontoAPVPorc"
        Me.MontoAPVPorc.HeaderText = "Monto (%)"
        Me.MontoAPVPorc.Name = "MontoAPVPorc"
        Me.MontoAPVPorc.ReadOnly = True
        Me.TipoAPV.DataPropertyName = "TipoAPV"
        Me.TipoAPV.HeaderText = "TipoAPV"
        Me.TipoAPV.Name = "TipoAPV"
        Me.TipoAPV.ReadOnly = True
        Me.MontoApvConv.DataPropertyName = "MontoApvConv"
        Me.MontoApvConv.HeaderText = "Monto $ APV Conv"
        Me.MontoApvConv.Name = "MontoApvConv"
        Me.MontoApvConv.ReadOnly = True
        Me.MontoApvEmpleador.DataPropertyName = "MontoApvEmpleador"
        Me.MontoApvEmpleador.HeaderText = "Monto $ Emplador"
        Me.MontoApvEmpleador.Name = "MontoApvEmpleador"
        Me.MontoApvEmpleador.ReadOnly = True
        Me.PanelAPVBotones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAPVBotones.Controls.Add(Me.ButtonEliminarAPV)
        Me.PanelAPVBotones.Controls.Add(Me.ButtonEditarAPV)
        Me.PanelAPVBotones.Controls.Add(Me.ButtonNuevoAPV)
        Me.PanelAPVBotones.Location = New System.Drawing.Point(784, 286)
        Me.PanelAPVBotones.Name = "PanelAPVBotones"
        Me.PanelAPVBotones.Size = New System.Drawing.Size(100, 109)
        Me.PanelAPVBotones.TabIndex = 544
        Me.PanelAPVBotones.Visible = False
        Me.ButtonEliminarAPV.Location = New System.Drawing.Point(10, 73)
        Me.ButtonEliminarAPV.Name = "ButtonEliminarAPV"
        Me.ButtonEliminarAPV.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminarAPV.TabIndex = 116
        Me.ButtonEliminarAPV.Text = "Eliminar"
        Me.ButtonEliminarAPV.UseVisualStyleBackColor = True
        Me.ButtonEliminarAPV.Visible = False
        Me.ButtonEditarAPV.Location = New System.Drawing.Point(10, 47)
        Me.ButtonEditarAPV.Name = "ButtonEditarAPV"
        Me.ButtonEditarAPV.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditarAPV.TabIndex = 114
        Me.ButtonEditarAPV.Text = "Editar"
        Me.ButtonEditarAPV.UseVisualStyleBackColor = True
        Me.ButtonEditarAPV.Visible = False
        Me.ButtonNuevoAPV.Location = New System.Drawing.Point(10, 21)
        Me.ButtonNuevoAPV.Name = "ButtonNuevoAPV"
        Me.ButtonNuevoAPV.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevoAPV.TabIndex = 112
        Me.ButtonNuevoAPV.Text = "Nuevo"
        Me.ButtonNuevoAPV.UseVisualStyleBackColor = True
        Me.ButtonNuevoAPV.Visible = False
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(42, 7)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(171, 13)
        Me.Label83.TabIndex = 497
        Me.Label83.Text = "Ahorro Previsional Voluntario"
        Me.PanelApvc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelApvc.Controls.Add(Me.Button5)
        Me.PanelApvc.Controls.Add(Me.Label30)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVPorcIndiv2)
        Me.PanelApvc.Controls.Add(Me.TxtInstitucionAPVIndiv2)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVUFIndiv2)
        Me.PanelApvc.Controls.Add(Me.TxtNumContratoAPVIndiv2)
        Me.PanelApvc.Controls.Add(Me.TxtCodIntsAPVIndiv2)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVIndiv2)
        Me.PanelApvc.Controls.Add(Me.ComboFormaPagoApvIndiv2)
        Me.PanelApvc.Controls.Add(Me.Label82)
        Me.PanelApvc.Controls.Add(Me.Label81)
        Me.PanelApvc.Controls.Add(Me.Label80)
        Me.PanelApvc.Controls.Add(Me.Convenido)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVPorcDepConv)
        Me.PanelApvc.Controls.Add(Me.TxtInstitucionAPVDepConv)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVUFDepConv)
        Me.PanelApvc.Controls.Add(Me.TxtNumContratoAPVDepConv)
        Me.PanelApvc.Controls.Add(Me.TxtCodIntsAPVDepConv)
        Me.PanelApvc.Controls.Add(Me.ComboFormaPagoAPVDepConv)
        Me.PanelApvc.Controls.Add(Me.Button2)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVPorcColecEmp)
        Me.PanelApvc.Controls.Add(Me.TxtInstitucionAPVColecEmp)
        Me.PanelApvc.Controls.Add(Me.txtMontoAPVUFColecEmp)
        Me.PanelApvc.Controls.Add(Me.TxtNumContratoAPVColecEmp)
        Me.PanelApvc.Controls.Add(Me.TxtCodIntsAPVColecEmp)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVColecEmp)
        Me.PanelApvc.Controls.Add(Me.ComboFormaPagoAPVColecEmp)
        Me.PanelApvc.Controls.Add(Me.Button1)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVPorcIndiv)
        Me.PanelApvc.Controls.Add(Me.TxtInstitucionAPVIndiv)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVUFIndiv)
        Me.PanelApvc.Controls.Add(Me.TxtNumContratoAPVIndiv)
        Me.PanelApvc.Controls.Add(Me.TxtCodIntsAPVIndiv)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVIndiv)
        Me.PanelApvc.Controls.Add(Me.ComboFormaPagoApvIndiv)
        Me.PanelApvc.Controls.Add(Me.ButtonAyudaInstApv)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVDepConv)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVPorcColecTraba)
        Me.PanelApvc.Controls.Add(Me.Label101)
        Me.PanelApvc.Controls.Add(Me.Label96)
        Me.PanelApvc.Controls.Add(Me.txtMontoAPVUFColecTraba)
        Me.PanelApvc.Controls.Add(Me.Label102)
        Me.PanelApvc.Controls.Add(Me.TxtCodIntsAPVColecTraba)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVColecTraba)
        Me.PanelApvc.Controls.Add(Me.ComboFormaPagoApvColecTraba)
        Me.PanelApvc.Controls.Add(Me.Label92)
        Me.PanelApvc.Controls.Add(Me.Label93)
        Me.PanelApvc.Controls.Add(Me.TxtNumContratoAPVColecTraba)
        Me.PanelApvc.Controls.Add(Me.Label94)
        Me.PanelApvc.Controls.Add(Me.ButtonAyudaInstaApv2)
        Me.PanelApvc.Controls.Add(Me.TxtInstitucionAPVColecTraba)
        Me.PanelApvc.Location = New System.Drawing.Point(22, 23)
        Me.PanelApvc.Name = "PanelApvc"
        Me.PanelApvc.Size = New System.Drawing.Size(886, 247)
        Me.PanelApvc.TabIndex = 524
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(414, 36)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(18, 19)
        Me.Button5.TabIndex = 589
        Me.Button5.Text = "?"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(318, 19)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(74, 13)
        Me.Label30.TabIndex = 588
        Me.Label30.Text = "Individual B"
        Me.TxtMontoAPVPorcIndiv2.Location = New System.Drawing.Point(299, 206)
        Me.TxtMontoAPVPorcIndiv2.MaxLength = 30
        Me.TxtMontoAPVPorcIndiv2.Name = "TxtMontoAPVPorcIndiv2"
        Me.TxtMontoAPVPorcIndiv2.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVPorcIndiv2.TabIndex = 586
        Me.TxtInstitucionAPVIndiv2.Location = New System.Drawing.Point(299, 35)
        Me.TxtInstitucionAPVIndiv2.MaxLength = 30
        Me.TxtInstitucionAPVIndiv2.Multiline = True
        Me.TxtInstitucionAPVIndiv2.Name = "TxtInstitucionAPVIndiv2"
        Me.TxtInstitucionAPVIndiv2.ReadOnly = True
        Me.TxtInstitucionAPVIndiv2.Size = New System.Drawing.Size(114, 34)
        Me.TxtInstitucionAPVIndiv2.TabIndex = 587
        Me.TxtMontoAPVUFIndiv2.Location = New System.Drawing.Point(299, 180)
        Me.TxtMontoAPVUFIndiv2.MaxLength = 30
        Me.TxtMontoAPVUFIndiv2.Name = "TxtMontoAPVUFIndiv2"
        Me.TxtMontoAPVUFIndiv2.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVUFIndiv2.TabIndex = 585
        Me.TxtNumContratoAPVIndiv2.Location = New System.Drawing.Point(299, 101)
        Me.TxtNumContratoAPVIndiv2.MaxLength = 30
        Me.TxtNumContratoAPVIndiv2.Name = "TxtNumContratoAPVIndiv2"
        Me.TxtNumContratoAPVIndiv2.Size = New System.Drawing.Size(114, 20)
        Me.TxtNumContratoAPVIndiv2.TabIndex = 582
        Me.TxtCodIntsAPVIndiv2.Location = New System.Drawing.Point(299, 75)
        Me.TxtCodIntsAPVIndiv2.MaxLength = 30
        Me.TxtCodIntsAPVIndiv2.Name = "TxtCodIntsAPVIndiv2"
        Me.TxtCodIntsAPVIndiv2.Size = New System.Drawing.Size(114, 20)
        Me.TxtCodIntsAPVIndiv2.TabIndex = 581
        Me.TxtMontoAPVIndiv2.Location = New System.Drawing.Point(299, 156)
        Me.TxtMontoAPVIndiv2.MaxLength = 30
        Me.TxtMontoAPVIndiv2.Name = "TxtMontoAPVIndiv2"
        Me.TxtMontoAPVIndiv2.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVIndiv2.TabIndex = 584
        Me.ComboFormaPagoApvIndiv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormaPagoApvIndiv2.FormattingEnabled = True
        Me.ComboFormaPagoApvIndiv2.Location = New System.Drawing.Point(299, 127)
        Me.ComboFormaPagoApvIndiv2.Name = "ComboFormaPagoApvIndiv2"
        Me.ComboFormaPagoApvIndiv2.Size = New System.Drawing.Size(114, 21)
        Me.ComboFormaPagoApvIndiv2.TabIndex = 583
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(426, 19)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(127, 13)
        Me.Label82.TabIndex = 579
        Me.Label82.Text = "Depositos Convenido"
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(714, 19)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(123, 13)
        Me.Label81.TabIndex = 578
        Me.Label81.Text = "Colectivo Empleador"
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(174, 19)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(74, 13)
        Me.Label80.TabIndex = 577
        Me.Label80.Text = "Individual A"
        Me.Convenido.AutoSize = True
        Me.Convenido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Convenido.Location = New System.Drawing.Point(574, 20)
        Me.Convenido.Name = "Convenido"
        Me.Convenido.Size = New System.Drawing.Size(125, 13)
        Me.Convenido.TabIndex = 576
        Me.Convenido.Text = "Colectivo Trabajador"
        Me.TxtMontoAPVPorcDepConv.Location = New System.Drawing.Point(433, 207)
        Me.TxtMontoAPVPorcDepConv.MaxLength = 30
        Me.TxtMontoAPVPorcDepConv.Name = "TxtMontoAPVPorcDepConv"
        Me.TxtMontoAPVPorcDepConv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVPorcDepConv.TabIndex = 574
        Me.TxtInstitucionAPVDepConv.Location = New System.Drawing.Point(433, 37)
        Me.TxtInstitucionAPVDepConv.MaxLength = 30
        Me.TxtInstitucionAPVDepConv.Multiline = True
        Me.TxtInstitucionAPVDepConv.Name = "TxtInstitucionAPVDepConv"
        Me.TxtInstitucionAPVDepConv.ReadOnly = True
        Me.TxtInstitucionAPVDepConv.Size = New System.Drawing.Size(114, 34)
        Me.TxtInstitucionAPVDepConv.TabIndex = 575
        Me.TxtMontoAPVUFDepConv.Location = New System.Drawing.Point(433, 182)
        Me.TxtMontoAPVUFDepConv.MaxLength = 30
        Me.TxtMontoAPVUFDepConv.Name = "TxtMontoAPVUFDepConv"
        Me.TxtMontoAPVUFDepConv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVUFDepConv.TabIndex = 573
        Me.TxtNumContratoAPVDepConv.Location = New System.Drawing.Point(433, 103)
        Me.TxtNumContratoAPVDepConv.MaxLength = 30
        Me.TxtNumContratoAPVDepConv.Name = "TxtNumContratoAPVDepConv"
        Me.TxtNumContratoAPVDepConv.Size = New System.Drawing.Size(114, 20)
        Me.TxtNumContratoAPVDepConv.TabIndex = 570
        Me.TxtCodIntsAPVDepConv.Location = New System.Drawing.Point(433, 77)
        Me.TxtCodIntsAPVDepConv.MaxLength = 30
        Me.TxtCodIntsAPVDepConv.Name = "TxtCodIntsAPVDepConv"
        Me.TxtCodIntsAPVDepConv.Size = New System.Drawing.Size(114, 20)
        Me.TxtCodIntsAPVDepConv.TabIndex = 569
        Me.ComboFormaPagoAPVDepConv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormaPagoAPVDepConv.FormattingEnabled = True
        Me.ComboFormaPagoAPVDepConv.Location = New System.Drawing.Point(433, 129)
        Me.ComboFormaPagoAPVDepConv.Name = "ComboFormaPagoAPVDepConv"
        Me.ComboFormaPagoAPVDepConv.Size = New System.Drawing.Size(114, 21)
        Me.ComboFormaPagoAPVDepConv.TabIndex = 571
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(553, 36)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(18, 19)
        Me.Button2.TabIndex = 568
        Me.Button2.Text = "?"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        Me.TxtMontoAPVPorcColecEmp.Location = New System.Drawing.Point(720, 208)
        Me.TxtMontoAPVPorcColecEmp.MaxLength = 30
        Me.TxtMontoAPVPorcColecEmp.Name = "TxtMontoAPVPorcColecEmp"
        Me.TxtMontoAPVPorcColecEmp.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVPorcColecEmp.TabIndex = 566
        Me.TxtInstitucionAPVColecEmp.Location = New System.Drawing.Point(720, 37)
        Me.TxtInstitucionAPVColecEmp.MaxLength = 30
        Me.TxtInstitucionAPVColecEmp.Multiline = True
        Me.TxtInstitucionAPVColecEmp.Name = "TxtInstitucionAPVColecEmp"
        Me.TxtInstitucionAPVColecEmp.ReadOnly = True
        Me.TxtInstitucionAPVColecEmp.Size = New System.Drawing.Size(114, 34)
        Me.TxtInstitucionAPVColecEmp.TabIndex = 567
        Me.TxtInstitucionAPVColecEmp.Visible = False
        Me.txtMontoAPVUFColecEmp.Location = New System.Drawing.Point(720, 182)
        Me.txtMontoAPVUFColecEmp.MaxLength = 30
        Me.txtMontoAPVUFColecEmp.Name = "txtMontoAPVUFColecEmp"
        Me.txtMontoAPVUFColecEmp.Size = New System.Drawing.Size(114, 20)
        Me.txtMontoAPVUFColecEmp.TabIndex = 565
        Me.TxtNumContratoAPVColecEmp.Location = New System.Drawing.Point(720, 103)
        Me.TxtNumContratoAPVColecEmp.MaxLength = 30
        Me.TxtNumContratoAPVColecEmp.Name = "TxtNumContratoAPVColecEmp"
        Me.TxtNumContratoAPVColecEmp.Size = New System.Drawing.Size(114, 20)
        Me.TxtNumContratoAPVColecEmp.TabIndex = 562
        Me.TxtNumContratoAPVColecEmp.Visible = False
        Me.TxtCodIntsAPVColecEmp.Location = New System.Drawing.Point(720, 77)
        Me.TxtCodIntsAPVColecEmp.MaxLength = 30
        Me.TxtCodIntsAPVColecEmp.Name = "TxtCodIntsAPVColecEmp"
        Me.TxtCodIntsAPVColecEmp.Size = New System.Drawing.Size(114, 20)
        Me.TxtCodIntsAPVColecEmp.TabIndex = 561
        Me.TxtCodIntsAPVColecEmp.Visible = False
        Me.TxtMontoAPVColecEmp.Location = New System.Drawing.Point(720, 158)
        Me.TxtMontoAPVColecEmp.MaxLength = 30
        Me.TxtMontoAPVColecEmp.Name = "TxtMontoAPVColecEmp"
        Me.TxtMontoAPVColecEmp.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVColecEmp.TabIndex = 564
        Me.ComboFormaPagoAPVColecEmp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormaPagoAPVColecEmp.FormattingEnabled = True
        Me.ComboFormaPagoAPVColecEmp.Location = New System.Drawing.Point(720, 129)
        Me.ComboFormaPagoAPVColecEmp.Name = "ComboFormaPagoAPVColecEmp"
        Me.ComboFormaPagoAPVColecEmp.Size = New System.Drawing.Size(114, 21)
        Me.ComboFormaPagoAPVColecEmp.TabIndex = 563
        Me.ComboFormaPagoAPVColecEmp.Visible = False
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(837, 38)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(18, 19)
        Me.Button1.TabIndex = 560
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        Me.TxtMontoAPVPorcIndiv.Location = New System.Drawing.Point(155, 206)
        Me.TxtMontoAPVPorcIndiv.MaxLength = 30
        Me.TxtMontoAPVPorcIndiv.Name = "TxtMontoAPVPorcIndiv"
        Me.TxtMontoAPVPorcIndiv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVPorcIndiv.TabIndex = 558
        Me.TxtInstitucionAPVIndiv.Location = New System.Drawing.Point(155, 35)
        Me.TxtInstitucionAPVIndiv.MaxLength = 30
        Me.TxtInstitucionAPVIndiv.Multiline = True
        Me.TxtInstitucionAPVIndiv.Name = "TxtInstitucionAPVIndiv"
        Me.TxtInstitucionAPVIndiv.ReadOnly = True
        Me.TxtInstitucionAPVIndiv.Size = New System.Drawing.Size(114, 34)
        Me.TxtInstitucionAPVIndiv.TabIndex = 559
        Me.TxtMontoAPVUFIndiv.Location = New System.Drawing.Point(155, 180)
        Me.TxtMontoAPVUFIndiv.MaxLength = 30
        Me.TxtMontoAPVUFIndiv.Name = "TxtMontoAPVUFIndiv"
        Me.TxtMontoAPVUFIndiv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVUFIndiv.TabIndex = 557
        Me.TxtNumContratoAPVIndiv.Location = New System.Drawing.Point(155, 101)
        Me.TxtNumContratoAPVIndiv.MaxLength = 30
        Me.TxtNumContratoAPVIndiv.Name = "TxtNumContratoAPVIndiv"
        Me.TxtNumContratoAPVIndiv.Size = New System.Drawing.Size(114, 20)
        Me.TxtNumContratoAPVIndiv.TabIndex = 554
        Me.TxtCodIntsAPVIndiv.Location = New System.Drawing.Point(155, 75)
        Me.TxtCodIntsAPVIndiv.MaxLength = 30
        Me.TxtCodIntsAPVIndiv.Name = "TxtCodIntsAPVIndiv"
        Me.TxtCodIntsAPVIndiv.Size = New System.Drawing.Size(114, 20)
        Me.TxtCodIntsAPVIndiv.TabIndex = 553
        Me.TxtMontoAPVIndiv.Location = New System.Drawing.Point(155, 156)
        Me.TxtMontoAPVIndiv.MaxLength = 30
        Me.TxtMontoAPVIndiv.Name = "TxtMontoAPVIndiv"
        Me.TxtMontoAPVIndiv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVIndiv.TabIndex = 556
        Me.ComboFormaPagoApvIndiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormaPagoApvIndiv.FormattingEnabled = True
        Me.ComboFormaPagoApvIndiv.Location = New System.Drawing.Point(155, 127)
        Me.ComboFormaPagoApvIndiv.Name = "ComboFormaPagoApvIndiv"
        Me.ComboFormaPagoApvIndiv.Size = New System.Drawing.Size(114, 21)
        Me.ComboFormaPagoApvIndiv.TabIndex = 555
        Me.ButtonAyudaInstApv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaInstApv.Location = New System.Drawing.Point(275, 37)
        Me.ButtonAyudaInstApv.Name = "ButtonAyudaInstApv"
        Me.ButtonAyudaInstApv.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaInstApv.TabIndex = 549
        Me.ButtonAyudaInstApv.Text = "?"
        Me.ButtonAyudaInstApv.UseVisualStyleBackColor = True
        Me.TxtMontoAPVDepConv.Location = New System.Drawing.Point(433, 156)
        Me.TxtMontoAPVDepConv.MaxLength = 30
        Me.TxtMontoAPVDepConv.Name = "TxtMontoAPVDepConv"
        Me.TxtMontoAPVDepConv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVDepConv.TabIndex = 545
        Me.TxtMontoAPVPorcColecTraba.Location = New System.Drawing.Point(577, 209)
        Me.TxtMontoAPVPorcColecTraba.MaxLength = 30
        Me.TxtMontoAPVPorcColecTraba.Name = "TxtMontoAPVPorcColecTraba"
        Me.TxtMontoAPVPorcColecTraba.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVPorcColecTraba.TabIndex = 168
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(9, 205)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(48, 13)
        Me.Label101.TabIndex = 532
        Me.Label101.Text = "Monto %"
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(11, 78)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(114, 13)
        Me.Label96.TabIndex = 517
        Me.Label96.Text = "Cod Intitución Previred"
        Me.txtMontoAPVUFColecTraba.Location = New System.Drawing.Point(577, 183)
        Me.txtMontoAPVUFColecTraba.MaxLength = 30
        Me.txtMontoAPVUFColecTraba.Name = "txtMontoAPVUFColecTraba"
        Me.txtMontoAPVUFColecTraba.Size = New System.Drawing.Size(114, 20)
        Me.txtMontoAPVUFColecTraba.TabIndex = 164
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(8, 179)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(54, 13)
        Me.Label102.TabIndex = 530
        Me.Label102.Text = "Monto UF"
        Me.TxtCodIntsAPVColecTraba.Location = New System.Drawing.Point(578, 76)
        Me.TxtCodIntsAPVColecTraba.MaxLength = 30
        Me.TxtCodIntsAPVColecTraba.Name = "TxtCodIntsAPVColecTraba"
        Me.TxtCodIntsAPVColecTraba.Size = New System.Drawing.Size(114, 20)
        Me.TxtCodIntsAPVColecTraba.TabIndex = 156
        Me.TxtMontoAPVColecTraba.Location = New System.Drawing.Point(577, 157)
        Me.TxtMontoAPVColecTraba.MaxLength = 30
        Me.TxtMontoAPVColecTraba.Name = "TxtMontoAPVColecTraba"
        Me.TxtMontoAPVColecTraba.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVColecTraba.TabIndex = 162
        Me.ComboFormaPagoApvColecTraba.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormaPagoApvColecTraba.FormattingEnabled = True
        Me.ComboFormaPagoApvColecTraba.Location = New System.Drawing.Point(577, 128)
        Me.ComboFormaPagoApvColecTraba.Name = "ComboFormaPagoApvColecTraba"
        Me.ComboFormaPagoApvColecTraba.Size = New System.Drawing.Size(116, 21)
        Me.ComboFormaPagoApvColecTraba.TabIndex = 160
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(11, 41)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(50, 13)
        Me.Label92.TabIndex = 502
        Me.Label92.Text = "Intitución"
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(10, 130)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(78, 13)
        Me.Label93.TabIndex = 485
        Me.Label93.Text = "Forma de pago"
        Me.TxtNumContratoAPVColecTraba.Location = New System.Drawing.Point(577, 102)
        Me.TxtNumContratoAPVColecTraba.MaxLength = 30
        Me.TxtNumContratoAPVColecTraba.Name = "TxtNumContratoAPVColecTraba"
        Me.TxtNumContratoAPVColecTraba.Size = New System.Drawing.Size(114, 20)
        Me.TxtNumContratoAPVColecTraba.TabIndex = 158
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(10, 105)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(102, 13)
        Me.Label94.TabIndex = 483
        Me.Label94.Text = "Número de Contrato"
        Me.ButtonAyudaInstaApv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaInstaApv2.Location = New System.Drawing.Point(696, 36)
        Me.ButtonAyudaInstaApv2.Name = "ButtonAyudaInstaApv2"
        Me.ButtonAyudaInstaApv2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaInstaApv2.TabIndex = 154
        Me.ButtonAyudaInstaApv2.Text = "?"
        Me.ButtonAyudaInstaApv2.UseVisualStyleBackColor = True
        Me.TxtInstitucionAPVColecTraba.Location = New System.Drawing.Point(578, 36)
        Me.TxtInstitucionAPVColecTraba.MaxLength = 30
        Me.TxtInstitucionAPVColecTraba.Multiline = True
        Me.TxtInstitucionAPVColecTraba.Name = "TxtInstitucionAPVColecTraba"
        Me.TxtInstitucionAPVColecTraba.ReadOnly = True
        Me.TxtInstitucionAPVColecTraba.Size = New System.Drawing.Size(114, 35)
        Me.TxtInstitucionAPVColecTraba.TabIndex = 488
        Me.TabPage12.Controls.Add(Me.Label123)
        Me.TabPage12.Controls.Add(Me.Label118)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage12.TabIndex = 13
        Me.TabPage12.Text = "Vacaciones"
        Me.TabPage12.UseVisualStyleBackColor = True
        Me.PanelVacaCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelVacaCabeza.Controls.Add(Me.Label121)
        Me.PanelVacaCabeza.Controls.Add(Me.DtpIngresoVacaciones)
        Me.PanelVacaCabeza.Controls.Add(Me.DtpFhastaVacaciones)
        Me.PanelVacaCabeza.Controls.Add(Me.Label119)
        Me.PanelVacaCabeza.Controls.Add(Me.DtpVacProg)
        Me.PanelVacaCabeza.Controls.Add(Me.TxtDiasVacaTomados)
        Me.PanelVacaCabeza.Controls.Add(Me.Label75)
        Me.PanelVacaCabeza.Controls.Add(Me.TxtSaldoDiasVaca)
        Me.PanelVacaCabeza.Controls.Add(Me.TxtDiasVacaCorre)
        Me.PanelVacaCabeza.Controls.Add(Me.TxtDiasCorridoVaca)
        Me.PanelVacaCabeza.Controls.Add(Me.DtpFIVaca)
        Me.PanelVacaCabeza.Controls.Add(Me.Label74)
        Me.PanelVacaCabeza.Controls.Add(Me.Label73)
        Me.PanelVacaCabeza.Location = New System.Drawing.Point(3, 3)
        Me.PanelVacaCabeza.Name = "PanelVacaCabeza"
        Me.PanelVacaCabeza.Size = New System.Drawing.Size(669, 154)
        Me.PanelVacaCabeza.TabIndex = 574
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(20, 91)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(102, 13)
        Me.Label121.TabIndex = 583
        Me.Label121.Text = "Días Vac. Tomados"
        Me.DtpIngresoVacaciones.Enabled = False
        Me.DtpIngresoVacaciones.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpIngresoVacaciones.Location = New System.Drawing.Point(135, 7)
        Me.DtpIngresoVacaciones.Name = "DtpIngresoVacaciones"
        Me.DtpIngresoVacaciones.Size = New System.Drawing.Size(91, 20)
        Me.DtpIngresoVacaciones.TabIndex = 0
        Me.DtpFhastaVacaciones.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFhastaVacaciones.Location = New System.Drawing.Point(135, 36)
        Me.DtpFhastaVacaciones.Name = "DtpFhastaVacaciones"
        Me.DtpFhastaVacaciones.Size = New System.Drawing.Size(91, 20)
        Me.DtpFhastaVacaciones.TabIndex = 1
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(20, 11)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(75, 13)
        Me.Label119.TabIndex = 579
        Me.Label119.Text = "Fecha Ingreso"
        Me.DtpVacProg.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpVacProg.Location = New System.Drawing.Point(559, 33)
        Me.DtpVacProg.Name = "DtpVacProg"
        Me.DtpVacProg.Size = New System.Drawing.Size(91, 20)
        Me.DtpVacProg.TabIndex = 4
        Me.TxtDiasVacaTomados.Location = New System.Drawing.Point(135, 88)
        Me.TxtDiasVacaTomados.MaxLength = 30
        Me.TxtDiasVacaTomados.Name = "TxtDiasVacaTomados"
        Me.TxtDiasVacaTomados.Size = New System.Drawing.Size(91, 20)
        Me.TxtDiasVacaTomados.TabIndex = 2
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(357, 36)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(148, 13)
        Me.Label75.TabIndex = 590
        Me.Label75.Text = "Fecha Cert.Vaca. Progresivas"
        Me.TxtSaldoDiasVaca.Location = New System.Drawing.Point(135, 118)
        Me.TxtSaldoDiasVaca.MaxLength = 30
        Me.TxtSaldoDiasVaca.Name = "TxtSaldoDiasVaca"
        Me.TxtSaldoDiasVaca.Size = New System.Drawing.Size(91, 20)
        Me.TxtSaldoDiasVaca.TabIndex = 405
        Me.TxtDiasVacaCorre.Location = New System.Drawing.Point(135, 62)
        Me.TxtDiasVacaCorre.MaxLength = 30
        Me.TxtDiasVacaCorre.Name = "TxtDiasVacaCorre"
        Me.TxtDiasVacaCorre.Size = New System.Drawing.Size(91, 20)
        Me.TxtDiasVacaCorre.TabIndex = 403
        Me.TxtDiasCorridoVaca.Location = New System.Drawing.Point(559, 122)
        Me.TxtDiasCorridoVaca.MaxLength = 30
        Me.TxtDiasCorridoVaca.Name = "TxtDiasCorridoVaca"
        Me.TxtDiasCorridoVaca.Size = New System.Drawing.Size(91, 20)
        Me.TxtDiasCorridoVaca.TabIndex = 402
        Me.TxtDiasCorridoVaca.Visible = False
        Me.DtpFIVaca.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFIVaca.Location = New System.Drawing.Point(559, 7)
        Me.DtpFIVaca.Name = "DtpFIVaca"
        Me.DtpFIVaca.Size = New System.Drawing.Size(91, 20)
        Me.DtpFIVaca.TabIndex = 3
        Me.Label74.AutoSize = True
        Me.Label74.Enabled = False
        Me.Label74.Location = New System.Drawing.Point(357, 125)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(107, 13)
        Me.Label74.TabIndex = 587
        Me.Label74.Text = "Años Otro Empleador"
        Me.Label74.Visible = False
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(357, 11)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(182, 13)
        Me.Label73.TabIndex = 586
        Me.Label73.Text = "Fecha Inicio Vacaciones Progresivas"
        Me.DGVVaca.AllowUserToAddRows = False
        Me.DGVVaca.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGVVaca.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVVaca.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdVaca, Me.Desde, Me.Hasta, Me.Dias, Me.NumCertificado, Me.ficha})
        Me.DGVVaca.DefaultCellStyle = DataGridViewCellStyle11
        Me.DGVVaca.Location = New System.Drawing.Point(3, 163)
        Me.DGVVaca.Name = "DGVVaca"
        Me.DGVVaca.ReadOnly = True
        Me.DGVVaca.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGVVaca.RowHeadersWidth = 21
        Me.DGVVaca.Size = New System.Drawing.Size(564, 184)
        Me.DGVVaca.TabIndex = 0
        Me.IdVaca.DataPropertyName = "IdVaca"
        Me.IdVaca.HeaderText = "IdVaca"
        Me.IdVaca.Name = "IdVaca"
        Me.IdVaca.ReadOnly = True
        Me.IdVaca.Visible = False
        Me.Desde.DataPropertyName = "Desde"
        Me.Desde.HeaderText = "Fecha Desde"
        Me.Desde.Name = "Desde"
        Me.Desde.ReadOnly = True
        Me.Hasta.DataPropertyName = "Hasta"
        Me.Hasta.HeaderText = "Fecha Hasta"
        Me.Hasta.Name = "Hasta"
        Me.Hasta.ReadOnly = True
        Me.Dias.DataPropertyName = "Dias"
        Me.Dias.DefaultCellStyle = DataGridViewCellStyle13
        Me.Dias.HeaderText = "Dias Tomados"
        Me.Dias.Name = "Dias"
        Me.Dias.ReadOnly = True
        Me.NumCertificado.DataPropertyName = "NumCertificado"
        Me.NumCertificado.DefaultCellStyle = DataGridViewCellStyle14
        Me.NumCertificado.HeaderText = "Certificado"
        Me.NumCertificado.Name = "NumCertificado"
        Me.NumCertificado.ReadOnly = True
        Me.ficha.DataPropertyName = "NFicha"
        Me.ficha.HeaderText = "NFicha"
        Me.ficha.Name = "ficha"
        Me.ficha.ReadOnly = True
        Me.ficha.Visible = False
        Me.PanelVacaBoton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelVacaBoton.Controls.Add(Me.ButtonEliminarVaca)
        Me.PanelVacaBoton.Controls.Add(Me.ButtonEditarVaca)
        Me.PanelVacaBoton.Controls.Add(Me.ButtonNuevaVac)
        Me.PanelVacaBoton.Location = New System.Drawing.Point(573, 163)
        Me.PanelVacaBoton.Name = "PanelVacaBoton"
        Me.PanelVacaBoton.Size = New System.Drawing.Size(100, 184)
        Me.PanelVacaBoton.TabIndex = 563
        Me.ButtonEliminarVaca.Location = New System.Drawing.Point(10, 73)
        Me.ButtonEliminarVaca.Name = "ButtonEliminarVaca"
        Me.ButtonEliminarVaca.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminarVaca.TabIndex = 2
        Me.ButtonEliminarVaca.Text = "Eliminar"
        Me.ButtonEliminarVaca.UseVisualStyleBackColor = True
        Me.ButtonEditarVaca.Location = New System.Drawing.Point(10, 47)
        Me.ButtonEditarVaca.Name = "ButtonEditarVaca"
        Me.ButtonEditarVaca.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditarVaca.TabIndex = 1
        Me.ButtonEditarVaca.Text = "Editar"
        Me.ButtonEditarVaca.UseVisualStyleBackColor = True
        Me.ButtonNuevaVac.Location = New System.Drawing.Point(10, 21)
        Me.ButtonNuevaVac.Name = "ButtonNuevaVac"
        Me.ButtonNuevaVac.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevaVac.TabIndex = 0
        Me.ButtonNuevaVac.Text = "Nuevo"
        Me.ButtonNuevaVac.UseVisualStyleBackColor = True
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(11, 8)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(153, 16)
        Me.Label123.TabIndex = 575
        Me.Label123.Text = "Registro Vacaciones"
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(565, 424)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(75, 13)
        Me.Label118.TabIndex = 0
        Me.Label118.Text = "Fecha Ingreso"
        Me.Label118.Visible = False
        Me.TabPage7.Controls.Add(Me.Label65)
        Me.TabPage7.Controls.Add(Me.PanelPuestoP)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage7.TabIndex = 10
        Me.TabPage7.Text = "Trabajo Pesado"
        Me.TabPage7.UseVisualStyleBackColor = True
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(19, 17)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(139, 13)
        Me.Label65.TabIndex = 499
        Me.Label65.Text = "Puesto Trabajo Pesado"
        Me.PanelPuestoP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPuestoP.Controls.Add(Me.txtPorcenPTP)
        Me.PanelPuestoP.Controls.Add(Me.TextBox2)
        Me.PanelPuestoP.Controls.Add(Me.Label89)
        Me.PanelPuestoP.Controls.Add(Me.txtNombrePTP)
        Me.PanelPuestoP.Controls.Add(Me.Label95)
        Me.PanelPuestoP.Location = New System.Drawing.Point(14, 33)
        Me.PanelPuestoP.Name = "PanelPuestoP"
        Me.PanelPuestoP.Size = New System.Drawing.Size(865, 351)
        Me.PanelPuestoP.TabIndex = 498
        Me.txtPorcenPTP.Location = New System.Drawing.Point(212, 36)
        Me.txtPorcenPTP.MaxLength = 30
        Me.txtPorcenPTP.Name = "txtPorcenPTP"
        Me.txtPorcenPTP.Size = New System.Drawing.Size(114, 20)
        Me.txtPorcenPTP.TabIndex = 174
        Me.TextBox2.Location = New System.Drawing.Point(6, 134)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(773, 135)
        Me.TextBox2.TabIndex = 514
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(3, 39)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(151, 13)
        Me.Label89.TabIndex = 485
        Me.Label89.Text = "Cotizacion Trabajo Pesado (%)"
        Me.txtNombrePTP.Location = New System.Drawing.Point(212, 11)
        Me.txtNombrePTP.MaxLength = 30
        Me.txtNombrePTP.Name = "txtNombrePTP"
        Me.txtNombrePTP.Size = New System.Drawing.Size(267, 20)
        Me.txtNombrePTP.TabIndex = 172
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(3, 14)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(190, 13)
        Me.Label95.TabIndex = 483
        Me.Label95.Text = "Nombre del Puesto de Trabajo Pesado"
        Me.TabPage10.Controls.Add(Me.PanelSubsidio)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage10.TabIndex = 11
        Me.TabPage10.Text = "Pagador Subsidios"
        Me.TabPage10.UseVisualStyleBackColor = True
        Me.PanelSubsidio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelSubsidio.Controls.Add(Me.Label109)
        Me.PanelSubsidio.Controls.Add(Me.TxtRutPagadorSub)
        Me.PanelSubsidio.Controls.Add(Me.lblRutPagadores)
        Me.PanelSubsidio.Controls.Add(Me.ButtonAyudaPagadorSub)
        Me.PanelSubsidio.Controls.Add(Me.TxtPagadorSubsidio)
        Me.PanelSubsidio.Location = New System.Drawing.Point(8, 20)
        Me.PanelSubsidio.Name = "PanelSubsidio"
        Me.PanelSubsidio.Size = New System.Drawing.Size(470, 83)
        Me.PanelSubsidio.TabIndex = 508
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(9, 15)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(167, 13)
        Me.Label109.TabIndex = 512
        Me.Label109.Text = "Institución Pagadores de Subsidio"
        Me.TxtRutPagadorSub.Location = New System.Drawing.Point(192, 39)
        Me.TxtRutPagadorSub.MaxLength = 30
        Me.TxtRutPagadorSub.Name = "TxtRutPagadorSub"
        Me.TxtRutPagadorSub.ReadOnly = True
        Me.TxtRutPagadorSub.Size = New System.Drawing.Size(212, 20)
        Me.TxtRutPagadorSub.TabIndex = 511
        Me.lblRutPagadores.AutoSize = True
        Me.lblRutPagadores.Location = New System.Drawing.Point(9, 42)
        Me.lblRutPagadores.Name = "lblRutPagadores"
        Me.lblRutPagadores.Size = New System.Drawing.Size(136, 13)
        Me.lblRutPagadores.TabIndex = 510
        Me.lblRutPagadores.Text = "Rut Pagadores de Subsidio"
        Me.ButtonAyudaPagadorSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPagadorSub.Location = New System.Drawing.Point(410, 15)
        Me.ButtonAyudaPagadorSub.Name = "ButtonAyudaPagadorSub"
        Me.ButtonAyudaPagadorSub.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPagadorSub.TabIndex = 178
        Me.ButtonAyudaPagadorSub.Text = "?"
        Me.ButtonAyudaPagadorSub.UseVisualStyleBackColor = True
        Me.TxtPagadorSubsidio.Location = New System.Drawing.Point(192, 13)
        Me.TxtPagadorSubsidio.MaxLength = 30
        Me.TxtPagadorSubsidio.Name = "TxtPagadorSubsidio"
        Me.TxtPagadorSubsidio.ReadOnly = True
        Me.TxtPagadorSubsidio.Size = New System.Drawing.Size(212, 20)
        Me.TxtPagadorSubsidio.TabIndex = 508
        Me.TabPage11.Controls.Add(Me.Label108)
        Me.TabPage11.Controls.Add(Me.PanelRentas)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage11.TabIndex = 12
        Me.TabPage11.Text = "Renta Sustituta"
        Me.TabPage11.UseVisualStyleBackColor = True
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(19, 19)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(218, 13)
        Me.Label108.TabIndex = 501
        Me.Label108.Text = "Aporte Sustituto Indemnización Legal"
        Me.PanelRentas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRentas.Controls.Add(Me.DtpAporSustDesde)
        Me.PanelRentas.Controls.Add(Me.DtpAporSustHasta)
        Me.PanelRentas.Controls.Add(Me.Label113)
        Me.PanelRentas.Controls.Add(Me.TextBox4)
        Me.PanelRentas.Controls.Add(Me.Label112)
        Me.PanelRentas.Controls.Add(Me.TxtAporSustNumPer)
        Me.PanelRentas.Controls.Add(Me.Label110)
        Me.PanelRentas.Controls.Add(Me.TxtAporSustTasa)
        Me.PanelRentas.Controls.Add(Me.Label111)
        Me.PanelRentas.Location = New System.Drawing.Point(14, 35)
        Me.PanelRentas.Name = "PanelRentas"
        Me.PanelRentas.Size = New System.Drawing.Size(789, 367)
        Me.PanelRentas.TabIndex = 500
        Me.DtpAporSustDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAporSustDesde.Location = New System.Drawing.Point(240, 59)
        Me.DtpAporSustDesde.Name = "DtpAporSustDesde"
        Me.DtpAporSustDesde.Size = New System.Drawing.Size(91, 20)
        Me.DtpAporSustDesde.TabIndex = 186
        Me.DtpAporSustHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAporSustHasta.Location = New System.Drawing.Point(240, 84)
        Me.DtpAporSustHasta.Name = "DtpAporSustHasta"
        Me.DtpAporSustHasta.Size = New System.Drawing.Size(91, 20)
        Me.DtpAporSustHasta.TabIndex = 188
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(5, 85)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(229, 13)
        Me.Label113.TabIndex = 514
        Me.Label113.Text = "Fecha de término Aporte Sustitutivo Convenido"
        Me.TextBox4.Location = New System.Drawing.Point(9, 125)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(773, 135)
        Me.TextBox4.TabIndex = 513
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(5, 61)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(204, 13)
        Me.Label112.TabIndex = 512
        Me.Label112.Text = "Fecha inicio Aporte Sustitutivo Convenido"
        Me.TxtAporSustNumPer.Location = New System.Drawing.Point(241, 34)
        Me.TxtAporSustNumPer.MaxLength = 30
        Me.TxtAporSustNumPer.Name = "TxtAporSustNumPer"
        Me.TxtAporSustNumPer.Size = New System.Drawing.Size(90, 20)
        Me.TxtAporSustNumPer.TabIndex = 184
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(6, 38)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(219, 13)
        Me.Label110.TabIndex = 485
        Me.Label110.Text = "N° períodos de Aporte Sustitutivo Convenido"
        Me.TxtAporSustTasa.Location = New System.Drawing.Point(241, 10)
        Me.TxtAporSustTasa.MaxLength = 30
        Me.TxtAporSustTasa.Name = "TxtAporSustTasa"
        Me.TxtAporSustTasa.Size = New System.Drawing.Size(90, 20)
        Me.TxtAporSustTasa.TabIndex = 182
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(5, 14)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(85, 13)
        Me.Label111.TabIndex = 483
        Me.Label111.Text = "Tasa Pactada %"
        Me.TabPage13.Controls.Add(Me.PanelPersonal2)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage13.TabIndex = 14
        Me.TabPage13.Text = "Otros"
        Me.TabPage13.UseVisualStyleBackColor = True
        Me.PanelPersonal2.Controls.Add(Me.txtCertSueldo)
        Me.PanelPersonal2.Controls.Add(Me.Label64)
        Me.PanelPersonal2.Controls.Add(Me.Label23)
        Me.PanelPersonal2.Controls.Add(Me.TxtCerHonSA)
        Me.PanelPersonal2.Controls.Add(Me.TxtCertHono)
        Me.PanelPersonal2.Controls.Add(Me.ComboFichaPrivada)
        Me.PanelPersonal2.Controls.Add(Me.Label72)
        Me.PanelPersonal2.Controls.Add(Me.Label71)
        Me.PanelPersonal2.Controls.Add(Me.TxtNumTarjeta)
        Me.PanelPersonal2.Location = New System.Drawing.Point(9, 18)
        Me.PanelPersonal2.Name = "PanelPersonal2"
        Me.PanelPersonal2.Size = New System.Drawing.Size(859, 106)
        Me.PanelPersonal2.TabIndex = 529
        Me.txtCertSueldo.AutoSize = True
        Me.txtCertSueldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertSueldo.Location = New System.Drawing.Point(117, 60)
        Me.txtCertSueldo.Name = "txtCertSueldo"
        Me.txtCertSueldo.Size = New System.Drawing.Size(131, 18)
        Me.txtCertSueldo.TabIndex = 36
        Me.txtCertSueldo.Text = "Certificado de Sueldo"
        Me.txtCertSueldo.UseCompatibleTextRendering = True
        Me.txtCertSueldo.UseVisualStyleBackColor = True
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(479, 63)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(144, 13)
        Me.Label64.TabIndex = 40
        Me.Label64.Text = "Certif. Honorarios y Part. S.A."
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(312, 62)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(111, 13)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "Certificado Honorarios"
        Me.TxtCerHonSA.AutoSize = True
        Me.TxtCerHonSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCerHonSA.Location = New System.Drawing.Point(466, 61)
        Me.TxtCerHonSA.Name = "TxtCerHonSA"
        Me.TxtCerHonSA.Size = New System.Drawing.Size(172, 18)
        Me.TxtCerHonSA.TabIndex = 533
        Me.TxtCerHonSA.Text = "Certif. Honorarios y Part. S.A."
        Me.TxtCerHonSA.UseCompatibleTextRendering = True
        Me.TxtCerHonSA.UseVisualStyleBackColor = True
        Me.TxtCertHono.AutoSize = True
        Me.TxtCertHono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCertHono.Location = New System.Drawing.Point(295, 61)
        Me.TxtCertHono.Name = "TxtCertHono"
        Me.TxtCertHono.Size = New System.Drawing.Size(136, 18)
        Me.TxtCertHono.TabIndex = 532
        Me.TxtCertHono.Text = "Certificado Honorarios"
        Me.TxtCertHono.UseCompatibleTextRendering = True
        Me.TxtCertHono.UseVisualStyleBackColor = True
        Me.ComboFichaPrivada.FormattingEnabled = True
        Me.ComboFichaPrivada.Location = New System.Drawing.Point(295, 11)
        Me.ComboFichaPrivada.Name = "ComboFichaPrivada"
        Me.ComboFichaPrivada.Size = New System.Drawing.Size(58, 21)
        Me.ComboFichaPrivada.TabIndex = 34
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(214, 15)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(76, 13)
        Me.Label72.TabIndex = 529
        Me.Label72.Text = "Ficha Privada*"
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(13, 15)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(96, 13)
        Me.Label71.TabIndex = 528
        Me.Label71.Text = "N° Tarjeta Horario*"
        Me.TxtNumTarjeta.Location = New System.Drawing.Point(117, 12)
        Me.TxtNumTarjeta.MaxLength = 30
        Me.TxtNumTarjeta.Name = "TxtNumTarjeta"
        Me.TxtNumTarjeta.Size = New System.Drawing.Size(91, 20)
        Me.TxtNumTarjeta.TabIndex = 32
        Me.ComboEstado.FormattingEnabled = True
        Me.ComboEstado.Location = New System.Drawing.Point(109, 8)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(219, 21)
        Me.ComboEstado.TabIndex = 4
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(4, 11)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(99, 13)
        Me.Label33.TabIndex = 466
        Me.Label33.Text = "Estado de Vigencia"
        Me.ComboMes.Enabled = False
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(451, 8)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(66, 21)
        Me.ComboMes.TabIndex = 494
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtAno)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Controls.Add(Me.ComboMes)
        Me.PanelCabeza.Controls.Add(Me.ComboEstado)
        Me.PanelCabeza.Controls.Add(Me.Label33)
        Me.PanelCabeza.Location = New System.Drawing.Point(4, 91)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(918, 38)
        Me.PanelCabeza.TabIndex = 495
        Me.TxtAno.Enabled = False
        Me.TxtAno.Location = New System.Drawing.Point(523, 9)
        Me.TxtAno.MaxLength = 30
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.Size = New System.Drawing.Size(55, 20)
        Me.TxtAno.TabIndex = 496
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(346, 11)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(84, 13)
        Me.Label29.TabIndex = 495
        Me.Label29.Text = "Mes de Proceso"
        Me.ButtonImprimir.Location = New System.Drawing.Point(163, 51)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 496
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox6.Location = New System.Drawing.Point(0, 724)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(1254, 25)
        Me.PictureBox6.TabIndex = 490
        Me.PictureBox6.TabStop = False
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(766, 51)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 230
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 48)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1254, 40)
        Me.PictureBox3.TabIndex = 487
        Me.PictureBox3.TabStop = False
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1254, 48)
        Me.PictureBox2.TabIndex = 486
        Me.PictureBox2.TabStop = False
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.TabControlFicha)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        CType(Me.DVDcargas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVContrato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVApv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVVaca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ComboValeVista.Name = "ComboValeVista"
        Me.ComboValeVista.Location = New System.Drawing.Point(8, 120)
        Me.ComboValeVista.Size = New System.Drawing.Size(130, 21)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Text = "RadioButton3"
        Me.RadioButton3.Location = New System.Drawing.Point(146, 120)
        Me.RadioButton3.Size = New System.Drawing.Size(130, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.Location = New System.Drawing.Point(284, 120)
        Me.RadioButton2.Size = New System.Drawing.Size(130, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.Location = New System.Drawing.Point(422, 120)
        Me.RadioButton1.Size = New System.Drawing.Size(130, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Label40"
        Me.Label40.Location = New System.Drawing.Point(8, 147)
        Me.Label40.Size = New System.Drawing.Size(130, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Label41"
        Me.Label41.Location = New System.Drawing.Point(146, 147)
        Me.Label41.Size = New System.Drawing.Size(130, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Label44"
        Me.Label44.Location = New System.Drawing.Point(8, 202)
        Me.Label44.Size = New System.Drawing.Size(130, 20)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Label45"
        Me.Label45.Location = New System.Drawing.Point(8, 134)
        Me.Label45.Size = New System.Drawing.Size(130, 20)
        Me.Label60.Name = "Label60"
        Me.Label60.Text = "Label60"
        Me.Label60.Location = New System.Drawing.Point(8, 59)
        Me.Label60.Size = New System.Drawing.Size(130, 20)
        Me.Label56.Name = "Label56"
        Me.Label56.Text = "Label56"
        Me.Label56.Location = New System.Drawing.Point(146, 59)
        Me.Label56.Size = New System.Drawing.Size(130, 20)
        Me.Label63.Name = "Label63"
        Me.Label63.Text = "Label63"
        Me.Label63.Location = New System.Drawing.Point(8, 85)
        Me.Label63.Size = New System.Drawing.Size(130, 20)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.AutoScroll = True
        Me.TxtCodINE.Name = "TxtCodINE"
        Me.TxtCodINE.Location = New System.Drawing.Point(8, 59)
        Me.TxtCodINE.Size = New System.Drawing.Size(130, 20)
        Me.lblMonto.Name = "lblMonto"
        Me.lblMonto.Text = "lblMonto"
        Me.lblMonto.Location = New System.Drawing.Point(8, 237)
        Me.lblMonto.Size = New System.Drawing.Size(130, 20)
        Me.PanelVacaCabeza.Location = New System.Drawing.Point(8, 445)
        Me.TxtAnoOEmp.Name = "TxtAnoOEmp"
        Me.TxtAnoOEmp.Location = New System.Drawing.Point(8, 150)
        Me.TxtAnoOEmp.Size = New System.Drawing.Size(130, 20)
        Me.PanelVacaBoton.Location = New System.Drawing.Point(685, 445)
        Me.DGVVaca.Location = New System.Drawing.Point(8, 635)
        Me.Button6.Location = New System.Drawing.Point(8, 8)
        Me.Pnl_Asignar.Name = "Pnl_Asignar"
        Me.Pnl_Asignar.Location = New System.Drawing.Point(8, 44)
        Me.Pnl_Asignar.Size = New System.Drawing.Size(926, 65)
        Me.Pnl_Asignar.AutoScroll = True
        Me.Button7.Location = New System.Drawing.Point(8, 8)
        Me.txt_obraasig.Name = "txt_obraasig"
        Me.txt_obraasig.Location = New System.Drawing.Point(116, 8)
        Me.txt_obraasig.Size = New System.Drawing.Size(130, 20)
        Me.txtnficha2.Name = "txtnficha2"
        Me.txtnficha2.Location = New System.Drawing.Point(254, 8)
        Me.txtnficha2.Size = New System.Drawing.Size(130, 20)
        Me.cb_cr.Name = "cb_cr"
        Me.cb_cr.Location = New System.Drawing.Point(392, 8)
        Me.cb_cr.Size = New System.Drawing.Size(130, 21)
        Me.Label122.Location = New System.Drawing.Point(530, 8)
        Me.DTPPeriodoasig.Name = "DTPPeriodoasig"
        Me.DTPPeriodoasig.Location = New System.Drawing.Point(603, 8)
        Me.DTPPeriodoasig.Size = New System.Drawing.Size(130, 20)
        Me.LabelObra2.Name = "LabelObra2"
        Me.LabelObra2.Text = "LabelObra2"
        Me.LabelObra2.Location = New System.Drawing.Point(741, 8)
        Me.LabelObra2.Size = New System.Drawing.Size(130, 20)
        Me.Label106.Location = New System.Drawing.Point(879, 8)
        Me.Label100.Location = New System.Drawing.Point(8, 44)
        Me.PanelFPago2.Controls.Add(Me.ComboValeVista)
        Me.PanelFPago2.Controls.Add(Me.RadioButton3)
        Me.PanelFPago2.Controls.Add(Me.RadioButton2)
        Me.PanelFPago2.Controls.Add(Me.RadioButton1)
        Me.PanelFPago2.Controls.Add(Me.Label40)
        Me.PanelFPago2.Controls.Add(Me.Label41)
        Me.PanelINP.Controls.Add(Me.Label44)
        Me.PanelIsapre1.Controls.Add(Me.Label45)
        Me.PanelCaja.Controls.Add(Me.Label60)
        Me.PanelCaja.Controls.Add(Me.Label56)
        Me.PanelCaja.Controls.Add(Me.Label63)
        Me.TabControlFicha.Controls.Add(Me.TabPage6)
        Me.Panel1.Controls.Add(Me.TxtCodINE)
        Me.PanelApvc.Controls.Add(Me.lblMonto)
        Me.TabPage12.Controls.Add(Me.PanelVacaCabeza)
        Me.PanelVacaCabeza.Controls.Add(Me.TxtAnoOEmp)
        Me.TabPage12.Controls.Add(Me.PanelVacaBoton)
        Me.TabPage12.Controls.Add(Me.DGVVaca)
        Me.TabPage6.Controls.Add(Me.Button6)
        Me.TabPage6.Controls.Add(Me.Pnl_Asignar)
        Me.Pnl_Asignar.Controls.Add(Me.Button7)
        Me.Pnl_Asignar.Controls.Add(Me.Button8)
        Me.Pnl_Asignar.Controls.Add(Me.txt_obraasig)
        Me.Pnl_Asignar.Controls.Add(Me.txtnficha2)
        Me.Pnl_Asignar.Controls.Add(Me.cb_cr)
        Me.Pnl_Asignar.Controls.Add(Me.Label122)
        Me.Pnl_Asignar.Controls.Add(Me.DTPPeriodoasig)
        Me.Pnl_Asignar.Controls.Add(Me.LabelObra2)
        Me.Pnl_Asignar.Controls.Add(Me.Label106)
        Me.Pnl_Asignar.Controls.Add(Me.Label100)
        Me.Panel1.AutoScroll = True
        Me.PanelApv.AutoScroll = True
        Me.PanelApvc.AutoScroll = True
        Me.PanelCaja.AutoScroll = True
        Me.PanelFPago2.AutoScroll = True
        Me.PanelINP.AutoScroll = True
        Me.PanelIsapre1.AutoScroll = True
        Me.PanelVacaCabeza.AutoScroll = True
        Me.TabPage12.AutoScroll = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1254, 749)
        Me.Name = "FormERemPreFicha"
        Me.Text = "Ficha Persona"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.AutoScroll = True
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
