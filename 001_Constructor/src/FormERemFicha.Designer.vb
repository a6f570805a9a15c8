Partial Class FormERemFicha
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControlFicha = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnCargarImagen = New System.Windows.Forms.Button
        Me.PboxFotoEmpleado = New System.Windows.Forms.PictureBox
        Me.PanelRut = New System.Windows.Forms.Panel
        Me.txtCURP = New System.Windows.Forms.TextBox
        Me.lblCURP = New System.Windows.Forms.Label
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.lblRut = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.PanelPersonal = New System.Windows.Forms.Panel
        Me.Label129 = New System.Windows.Forms.Label
        Me.CbbRegConstruccion = New System.Windows.Forms.ComboBox
        Me.ComboAsignacion = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Txtotros = New System.Windows.Forms.TextBox
        Me.lbl = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.TxtSindicato = New System.Windows.Forms.TextBox
        Me.Label153 = New System.Windows.Forms.Label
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
        Me.ButtonAyudaEstadoCivil = New System.Windows.Forms.Button
        Me.TxtEstadoCivil = New System.Windows.Forms.TextBox
        Me.PanelCambioCR = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnayuda_cr1 = New System.Windows.Forms.Button
        Me.txtNCCR = New System.Windows.Forms.TextBox
        Me.txtNC_ficha = New System.Windows.Forms.TextBox
        Me.btnokCCR = New System.Windows.Forms.Button
        Me.btncancelCCR = New System.Windows.Forms.Button
        Me.Label167 = New System.Windows.Forms.Label
        Me.txtPais = New System.Windows.Forms.TextBox
        Me.Pais = New System.Windows.Forms.Label
        Me.txtContactoEmergencia = New System.Windows.Forms.TextBox
        Me.Label180 = New System.Windows.Forms.Label
        Me.TxtTelefono = New System.Windows.Forms.TextBox
        Me.txtTallaCalzado = New System.Windows.Forms.TextBox
        Me.Label179 = New System.Windows.Forms.Label
        Me.txtTallaRopa = New System.Windows.Forms.TextBox
        Me.Label178 = New System.Windows.Forms.Label
        Me.txtNroCorrelativo = New System.Windows.Forms.TextBox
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
        Me.ButtonImportarDatos = New System.Windows.Forms.Button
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
        Me.ButtonAyudaFormaPago = New System.Windows.Forms.Button
        Me.txtFormaPago = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboFormapagorem = New System.Windows.Forms.ComboBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label176 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.pnlvolafpnafp = New System.Windows.Forms.Panel
        Me.txtcodafpprevvol = New System.Windows.Forms.TextBox
        Me.txtcotvolnoafp = New System.Windows.Forms.TextBox
        Me.txtcodafpvol = New System.Windows.Forms.TextBox
        Me.Label150 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Buttonayudavolnoafp = New System.Windows.Forms.Button
        Me.txtafpvol = New System.Windows.Forms.TextBox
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
        Me.ComboCodINE = New System.Windows.Forms.ComboBox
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
        Me.btnimpcarga = New System.Windows.Forms.Button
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
        Me.ComboTipoSueldo = New System.Windows.Forms.ComboBox
        Me.lblTipoSueldo = New System.Windows.Forms.Label
        Me.ComboTipoPlazoFijo = New System.Windows.Forms.ComboBox
        Me.txtAnos1Cot = New System.Windows.Forms.TextBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.DTPFecha1Cot = New System.Windows.Forms.DateTimePicker
        Me.TxtAnosServ = New System.Windows.Forms.TextBox
        Me.ComboContratoAdicional = New System.Windows.Forms.ComboBox
        Me.DTPFTermContrato = New System.Windows.Forms.DateTimePicker
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboTipoPlazoContrato = New System.Windows.Forms.ComboBox
        Me.DTPFInicioContra = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.DTPFContratoVig = New System.Windows.Forms.DateTimePicker
        Me.Label166 = New System.Windows.Forms.Label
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
        Me.btn_impcontrato = New System.Windows.Forms.Button
        Me.ButtonContratoBorrar = New System.Windows.Forms.Button
        Me.ButtonContratoEditar = New System.Windows.Forms.Button
        Me.ButtonContratoNuevo = New System.Windows.Forms.Button
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.PanelNuevoPrestamo = New System.Windows.Forms.Panel
        Me.Combo1ano = New System.Windows.Forms.ComboBox
        Me.Combo1mes = New System.Windows.Forms.ComboBox
        Me.TxtID = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCodVar = New System.Windows.Forms.Button
        Me.TxtCodVar = New System.Windows.Forms.TextBox
        Me.Label165 = New System.Windows.Forms.Label
        Me.ButtonSalirPrestamo = New System.Windows.Forms.Button
        Me.ButtonGrabarPrestamo = New System.Windows.Forms.Button
        Me.TxtNCuota = New System.Windows.Forms.TextBox
        Me.TxtMontoTotal = New System.Windows.Forms.TextBox
        Me.TxtDetalle = New System.Windows.Forms.TextBox
        Me.Label1Periodo = New System.Windows.Forms.Label
        Me.Label162 = New System.Windows.Forms.Label
        Me.Label163 = New System.Windows.Forms.Label
        Me.Label164 = New System.Windows.Forms.Label
        Me.Label161 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label154 = New System.Windows.Forms.Label
        Me.DGVPrestamos = New System.Windows.Forms.DataGridView
        Me.ID1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cliente1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Empresa1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NFicha1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CResultado1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Detalle1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodVar1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ano1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mes1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NCuota1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MontoTotal1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pagado1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdFichaPago1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelPrestamo = New System.Windows.Forms.Panel
        Me.ButtonPrestamoImprimir = New System.Windows.Forms.Button
        Me.BTNIMPPRESTAMO = New System.Windows.Forms.Button
        Me.ButtonPrestamoBorrar = New System.Windows.Forms.Button
        Me.ButtonPrestamoEditar = New System.Windows.Forms.Button
        Me.ButtonPrestamoNuevo = New System.Windows.Forms.Button
        Me.tabFiniquito = New System.Windows.Forms.TabPage
        Me.PanelFiniquitoDetalle = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Button9 = New System.Windows.Forms.Button
        Me.txttotalfiniquito = New System.Windows.Forms.TextBox
        Me.Label140 = New System.Windows.Forms.Label
        Me.ButtonImprFini = New System.Windows.Forms.Button
        Me.Label149 = New System.Windows.Forms.Label
        Me.ComboBoxFormato = New System.Windows.Forms.ComboBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.ButtongrabaF = New System.Windows.Forms.Button
        Me.DGVParam = New System.Windows.Forms.DataGridView
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdContrato3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdContdet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdParametro = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDato = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Largo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Uso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obligatorio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ButtonActualizar2 = New System.Windows.Forms.Button
        Me.ButtonLimpiar = New System.Windows.Forms.Button
        Me.ButtonEditFini = New System.Windows.Forms.Button
        Me.DGVBuscarV = New System.Windows.Forms.DataGridView
        Me.CodVar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdCondet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idcontrato2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cliente2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.empresa2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nombre2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RemVarEstado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Uso2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Valor2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cheqfiniquito = New System.Windows.Forms.CheckBox
        Me.PanelFiniquitoCabeza = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label136 = New System.Windows.Forms.Label
        Me.txtNL = New System.Windows.Forms.TextBox
        Me.btnCacularVacaciones = New System.Windows.Forms.Button
        Me.btnCalcularIndeminizaciòn = New System.Windows.Forms.Button
        Me.PanelHaberesPorObraOFaena = New System.Windows.Forms.Panel
        Me.txtDiasIndem = New System.Windows.Forms.TextBox
        Me.Label184 = New System.Windows.Forms.Label
        Me.TxtHaberIndem = New System.Windows.Forms.TextBox
        Me.Label183 = New System.Windows.Forms.Label
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.PanelIndemNormal = New System.Windows.Forms.Panel
        Me.Label159 = New System.Windows.Forms.Label
        Me.TxtValorIndemnizacion = New System.Windows.Forms.TextBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.txtAnosIndem = New System.Windows.Forms.TextBox
        Me.PanelxObraOFaena = New System.Windows.Forms.Panel
        Me.Label160 = New System.Windows.Forms.Label
        Me.TxtValorIndemnizacionObraoFaena = New System.Windows.Forms.TextBox
        Me.Label181 = New System.Windows.Forms.Label
        Me.Label182 = New System.Windows.Forms.Label
        Me.TxtMesesIndem = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.TxtdiasOEmpF = New System.Windows.Forms.TextBox
        Me.Label158 = New System.Windows.Forms.Label
        Me.txtDiasPagar = New System.Windows.Forms.TextBox
        Me.Label152 = New System.Windows.Forms.Label
        Me.txt_vactomada = New System.Windows.Forms.TextBox
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.TxtValorVacaciones = New System.Windows.Forms.TextBox
        Me.TxtDiasVacCorriF = New System.Windows.Forms.TextBox
        Me.ButtonCalcular = New System.Windows.Forms.Button
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.txtDiasVacHabf = New System.Windows.Forms.TextBox
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.TxtHabImpoSGrat = New System.Windows.Forms.TextBox
        Me.TxtHabImpo = New System.Windows.Forms.TextBox
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label141 = New System.Windows.Forms.Label
        Me.TXT1S = New System.Windows.Forms.TextBox
        Me.TXT1 = New System.Windows.Forms.TextBox
        Me.TXT2S = New System.Windows.Forms.TextBox
        Me.TXT2 = New System.Windows.Forms.TextBox
        Me.TXT3S = New System.Windows.Forms.TextBox
        Me.TXT3 = New System.Windows.Forms.TextBox
        Me.ComboDerechoIndem = New System.Windows.Forms.ComboBox
        Me.TxtJustifica = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.TxtCausal = New System.Windows.Forms.TextBox
        Me.DTPFechaFin = New System.Windows.Forms.DateTimePicker
        Me.DTPFecha1Cont = New System.Windows.Forms.DateTimePicker
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.TxtidContratof = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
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
        Me.lblSignoMoneda = New System.Windows.Forms.Label
        Me.ComboFormaPagoApvColecTraba = New System.Windows.Forms.ComboBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.TxtNumContratoAPVColecTraba = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.ButtonAyudaInstaApv2 = New System.Windows.Forms.Button
        Me.TxtInstitucionAPVColecTraba = New System.Windows.Forms.TextBox
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.PanelVacaCabeza = New System.Windows.Forms.Panel
        Me.Label177 = New System.Windows.Forms.Label
        Me.Label157 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.DtpIngresoVacaciones = New System.Windows.Forms.DateTimePicker
        Me.DtpFhastaVacaciones = New System.Windows.Forms.DateTimePicker
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label155 = New System.Windows.Forms.Label
        Me.Label156 = New System.Windows.Forms.Label
        Me.DtpVacProg = New System.Windows.Forms.DateTimePicker
        Me.TxtDiasVacaTomados = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.TxtSaldoDiasVaca = New System.Windows.Forms.TextBox
        Me.TxtDiasVacaCorre = New System.Windows.Forms.TextBox
        Me.TxtDiasCorridoVaca = New System.Windows.Forms.TextBox
        Me.TxtdiasOEmp = New System.Windows.Forms.TextBox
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
        Me.BTNIMPVACA = New System.Windows.Forms.Button
        Me.ButtonEliminarVaca = New System.Windows.Forms.Button
        Me.ButtonEditarVaca = New System.Windows.Forms.Button
        Me.ButtonNuevaVac = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Button11 = New System.Windows.Forms.Button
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
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.Label174 = New System.Windows.Forms.Label
        Me.panelNuevaLicencia = New System.Windows.Forms.Panel
        Me.dtpkLicFechahasta = New System.Windows.Forms.DateTimePicker
        Me.dtpkLicFechadesde = New System.Windows.Forms.DateTimePicker
        Me.dtpLicFecha = New System.Windows.Forms.DateTimePicker
        Me.Label168 = New System.Windows.Forms.Label
        Me.txtLicDias = New System.Windows.Forms.TextBox
        Me.Label175 = New System.Windows.Forms.Label
        Me.cmbLicAno = New System.Windows.Forms.ComboBox
        Me.cmbLicMes = New System.Windows.Forms.ComboBox
        Me.txtLicId = New System.Windows.Forms.TextBox
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.txtLicDescripcion = New System.Windows.Forms.TextBox
        Me.Label169 = New System.Windows.Forms.Label
        Me.Label170 = New System.Windows.Forms.Label
        Me.Label171 = New System.Windows.Forms.Label
        Me.Label172 = New System.Windows.Forms.Label
        Me.Label173 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PanelLicencia = New System.Windows.Forms.Panel
        Me.BtnLicEliminar = New System.Windows.Forms.Button
        Me.btnLicEditar = New System.Windows.Forms.Button
        Me.btnLicNuevo = New System.Windows.Forms.Button
        Me.DgvLicencia = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fechaLicencia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaDesde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaHasta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.cboMotivoBaja = New System.Windows.Forms.ComboBox
        Me.Label203 = New System.Windows.Forms.Label
        Me.cboTipoComprobantePago = New System.Windows.Forms.ComboBox
        Me.Label219 = New System.Windows.Forms.Label
        Me.cboIngresoTributoDescuento = New System.Windows.Forms.ComboBox
        Me.Label220 = New System.Windows.Forms.Label
        Me.cboTipoSuspensionLaboral = New System.Windows.Forms.ComboBox
        Me.Label221 = New System.Windows.Forms.Label
        Me.cboTipoDocVinculoFam = New System.Windows.Forms.ComboBox
        Me.Label222 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.cboUbigeoTR = New System.Windows.Forms.ComboBox
        Me.Label193 = New System.Windows.Forms.Label
        Me.cboVinculoFamiliar = New System.Windows.Forms.ComboBox
        Me.Label204 = New System.Windows.Forms.Label
        Me.cboEntidadBancaria = New System.Windows.Forms.ComboBox
        Me.Label205 = New System.Windows.Forms.Label
        Me.cboSituacionEspecial = New System.Windows.Forms.ComboBox
        Me.Label206 = New System.Windows.Forms.Label
        Me.cboCentrosEducativos = New System.Windows.Forms.ComboBox
        Me.Label207 = New System.Windows.Forms.Label
        Me.cboRegimenLaboral = New System.Windows.Forms.ComboBox
        Me.Label208 = New System.Windows.Forms.Label
        Me.cboRegimenSalud = New System.Windows.Forms.ComboBox
        Me.Label209 = New System.Windows.Forms.Label
        Me.cboPliegoPresupuestal = New System.Windows.Forms.ComboBox
        Me.Label210 = New System.Windows.Forms.Label
        Me.cboOcupacionAplicable = New System.Windows.Forms.ComboBox
        Me.Label211 = New System.Windows.Forms.Label
        Me.cboCodigoLDN = New System.Windows.Forms.ComboBox
        Me.Label212 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.cboPaisEmisorDoc = New System.Windows.Forms.ComboBox
        Me.Label194 = New System.Windows.Forms.Label
        Me.cboConvenios = New System.Windows.Forms.ComboBox
        Me.Label195 = New System.Windows.Forms.Label
        Me.cboCategoriaOcupacional = New System.Windows.Forms.ComboBox
        Me.Label196 = New System.Windows.Forms.Label
        Me.cboTipoModalidad = New System.Windows.Forms.ComboBox
        Me.Label197 = New System.Windows.Forms.Label
        Me.cboMotivoFinContrato = New System.Windows.Forms.ComboBox
        Me.Label198 = New System.Windows.Forms.Label
        Me.cboTipoPago = New System.Windows.Forms.ComboBox
        Me.Label199 = New System.Windows.Forms.Label
        Me.cboSituacionTrabajador = New System.Windows.Forms.ComboBox
        Me.Label200 = New System.Windows.Forms.Label
        Me.cboEntidadesPrestadoras = New System.Windows.Forms.ComboBox
        Me.Label201 = New System.Windows.Forms.Label
        Me.cboPeriodicidad = New System.Windows.Forms.ComboBox
        Me.Label202 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.cboTipoContrato = New System.Windows.Forms.ComboBox
        Me.Label192 = New System.Windows.Forms.Label
        Me.cboRegimenPensionario = New System.Windows.Forms.ComboBox
        Me.Label191 = New System.Windows.Forms.Label
        Me.cboOcupacion = New System.Windows.Forms.ComboBox
        Me.Label190 = New System.Windows.Forms.Label
        Me.cboSituacionEducativa = New System.Windows.Forms.ComboBox
        Me.Label189 = New System.Windows.Forms.Label
        Me.cboTipoTrabajador = New System.Windows.Forms.ComboBox
        Me.Label188 = New System.Windows.Forms.Label
        Me.cboZona = New System.Windows.Forms.ComboBox
        Me.Label187 = New System.Windows.Forms.Label
        Me.cboVia = New System.Windows.Forms.ComboBox
        Me.Label186 = New System.Windows.Forms.Label
        Me.cboNacionalidad = New System.Windows.Forms.ComboBox
        Me.Label185 = New System.Windows.Forms.Label
        Me.cboTipoDocIdentidad = New System.Windows.Forms.ComboBox
        Me.Label213 = New System.Windows.Forms.Label
        Me.cboTipoActividad = New System.Windows.Forms.ComboBox
        Me.Label214 = New System.Windows.Forms.Label
        Me.ComboEstado = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabControlFicha.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PboxFotoEmpleado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRut.SuspendLayout()
        Me.PanelPersonal.SuspendLayout()
        Me.PanelPersonal1.SuspendLayout()
        Me.PanelCambioCR.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PanelPago4.SuspendLayout()
        Me.PanelPago3.SuspendLayout()
        Me.PanelFPago2.SuspendLayout()
        Me.PanelFPago.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.pnlvolafpnafp.SuspendLayout()
        Me.Panelprevision.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelCaja.SuspendLayout()
        Me.PanelAFP.SuspendLayout()
        Me.PanelIsapre1.SuspendLayout()
        Me.PanelINP.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.PanelCentraliza.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.PanelTramoAsigna.SuspendLayout()
        Me.PanelAsignacionFam.SuspendLayout()
        CType(Me.DVDcargas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.PanelContratos.SuspendLayout()
        CType(Me.DGVContrato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelContrato.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.PanelNuevoPrestamo.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPrestamos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPrestamo.SuspendLayout()
        Me.tabFiniquito.SuspendLayout()
        Me.PanelFiniquitoDetalle.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DGVParam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DGVBuscarV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFiniquitoCabeza.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelHaberesPorObraOFaena.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.PanelIndemNormal.SuspendLayout()
        Me.PanelxObraOFaena.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.PanelApv.SuspendLayout()
        CType(Me.DGVApv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAPVBotones.SuspendLayout()
        Me.PanelApvc.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelVacaCabeza.SuspendLayout()
        CType(Me.DGVVaca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVacaBoton.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.PanelPuestoP.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.PanelSubsidio.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.PanelRentas.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.PanelPersonal2.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.panelNuevaLicencia.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLicencia.SuspendLayout()
        CType(Me.DgvLicencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage16.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(863, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 236
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(93, 51)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 234
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(26, 51)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 2
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(671, 51)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(69, 20)
        Me.ButtonEditar.TabIndex = 232
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(703, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 23)
        Me.Label1.TabIndex = 481
        Me.Label1.Text = "Ficha Empleado"
        '
        'TabControlFicha
        '
        Me.TabControlFicha.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlFicha.Controls.Add(Me.TabPage1)
        Me.TabControlFicha.Controls.Add(Me.TabPage2)
        Me.TabControlFicha.Controls.Add(Me.TabPage4)
        Me.TabControlFicha.Controls.Add(Me.TabPage5)
        Me.TabControlFicha.Controls.Add(Me.TabPage8)
        Me.TabControlFicha.Controls.Add(Me.TabPage3)
        Me.TabControlFicha.Controls.Add(Me.TabPage14)
        Me.TabControlFicha.Controls.Add(Me.tabFiniquito)
        Me.TabControlFicha.Controls.Add(Me.TabPage9)
        Me.TabControlFicha.Controls.Add(Me.TabPage12)
        Me.TabControlFicha.Controls.Add(Me.TabPage7)
        Me.TabControlFicha.Controls.Add(Me.TabPage10)
        Me.TabControlFicha.Controls.Add(Me.TabPage11)
        Me.TabControlFicha.Controls.Add(Me.TabPage13)
        Me.TabControlFicha.Controls.Add(Me.TabPage15)
        Me.TabControlFicha.Controls.Add(Me.TabPage16)
        Me.TabControlFicha.Location = New System.Drawing.Point(-1, 137)
        Me.TabControlFicha.Name = "TabControlFicha"
        Me.TabControlFicha.SelectedIndex = 0
        Me.TabControlFicha.Size = New System.Drawing.Size(1251, 585)
        Me.TabControlFicha.TabIndex = 200
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnCargarImagen)
        Me.TabPage1.Controls.Add(Me.PboxFotoEmpleado)
        Me.TabPage1.Controls.Add(Me.PanelRut)
        Me.TabPage1.Controls.Add(Me.PanelPersonal)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Personal"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnCargarImagen
        '
        Me.btnCargarImagen.Location = New System.Drawing.Point(910, 156)
        Me.btnCargarImagen.Name = "btnCargarImagen"
        Me.btnCargarImagen.Size = New System.Drawing.Size(140, 23)
        Me.btnCargarImagen.TabIndex = 489
        Me.btnCargarImagen.Text = "Cargar imagen"
        Me.btnCargarImagen.UseVisualStyleBackColor = True
        '
        'PboxFotoEmpleado
        '
        Me.PboxFotoEmpleado.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PboxFotoEmpleado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PboxFotoEmpleado.Location = New System.Drawing.Point(910, 13)
        Me.PboxFotoEmpleado.Name = "PboxFotoEmpleado"
        Me.PboxFotoEmpleado.Size = New System.Drawing.Size(140, 140)
        Me.PboxFotoEmpleado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PboxFotoEmpleado.TabIndex = 488
        Me.PboxFotoEmpleado.TabStop = False
        '
        'PanelRut
        '
        Me.PanelRut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRut.Controls.Add(Me.txtCURP)
        Me.PanelRut.Controls.Add(Me.lblCURP)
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
        '
        'txtCURP
        '
        Me.txtCURP.Location = New System.Drawing.Point(748, 14)
        Me.txtCURP.MaxLength = 30
        Me.txtCURP.Name = "txtCURP"
        Me.txtCURP.Size = New System.Drawing.Size(91, 20)
        Me.txtCURP.TabIndex = 489
        Me.txtCURP.Visible = False
        '
        'lblCURP
        '
        Me.lblCURP.AutoSize = True
        Me.lblCURP.Location = New System.Drawing.Point(692, 18)
        Me.lblCURP.Name = "lblCURP"
        Me.lblCURP.Size = New System.Drawing.Size(40, 13)
        Me.lblCURP.TabIndex = 488
        Me.lblCURP.Text = " CURP"
        Me.lblCURP.Visible = False
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(226, 15)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 6
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(129, 14)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(91, 20)
        Me.TxtRut.TabIndex = 457
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(254, 17)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(44, 13)
        Me.Label62.TabIndex = 460
        Me.Label62.Text = "Nombre"
        '
        'lblRut
        '
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(25, 20)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(34, 13)
        Me.lblRut.TabIndex = 458
        Me.lblRut.Text = "lblRut"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(319, 14)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(346, 20)
        Me.TxtNombre.TabIndex = 459
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(95, 14)
        Me.TxtIdPer.MaxLength = 30
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(28, 20)
        Me.TxtIdPer.TabIndex = 487
        Me.TxtIdPer.Visible = False
        '
        'PanelPersonal
        '
        Me.PanelPersonal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPersonal.Controls.Add(Me.Label129)
        Me.PanelPersonal.Controls.Add(Me.CbbRegConstruccion)
        Me.PanelPersonal.Controls.Add(Me.ComboAsignacion)
        Me.PanelPersonal.Controls.Add(Me.Label27)
        Me.PanelPersonal.Controls.Add(Me.Button12)
        Me.PanelPersonal.Controls.Add(Me.Button10)
        Me.PanelPersonal.Controls.Add(Me.Txtotros)
        Me.PanelPersonal.Controls.Add(Me.lbl)
        Me.PanelPersonal.Controls.Add(Me.Button8)
        Me.PanelPersonal.Controls.Add(Me.TxtSindicato)
        Me.PanelPersonal.Controls.Add(Me.Label153)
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
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(23, 96)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(113, 13)
        Me.Label129.TabIndex = 553
        DisenoPersonalPago()
        DisenoPrevisionContratos()
        DisenoFiniquitoPrestamos()
        DisenoAPVVacaciones()
        DisenoLicenciasDesplegables()
    End Sub

End Class
