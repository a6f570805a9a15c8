' Prepares the employee record form for a blank entry: it fills its option lists, resets fields to
' defaults derived from the VELTEVIK_ values, and then adjusts the layout by country. Option
' Compare Text makes every = and <> string comparison in this file ignore case, and the country
' checks rely on that. The work runs in a fixed order. Lists are filled first. Text, check and
' date fields are reset next. Along the way BuscarNacionalidad, Llena_Formatos and Cargar_CodINE
' are called. The Peru, Chile and Mexico adjustments come last, so they override the generic
' defaults. The option texts come from arrays such as aEstadoRem and aSexo, which are not declared
' in this file.
Option Compare Text
Imports System.Data.SqlClient
Imports Constructor.ModuloConstructor
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office
Partial Public Class FormERemFicha
    Inherits Form
#Region "Iniciar Campos "
    ''' <summary>
    ''' This fills every option list and resets the record fields to defaults taken from VELTEVIK_Fecha,
    ''' VELTEVIK_Obra and VELTEVIK_CResultado. It then shows, hides or relabels controls for Peru, Chile and
    ''' Mexico. Lists that are cleared before filling can be rebuilt on a repeat call without
    ''' duplicating items.
    ''' </summary>
    Private Sub Inicia_campos()
        ' Each No/Si list adds "No" first, so selecting index 0 makes "No" the default answer.
        ComboAsignacion.Items.Clear()
        ComboAsignacion.Items.Add("No")
        ComboAsignacion.Items.Add("Si")
        ComboAsignacion.SelectedIndex = 0

        ComboMes.Items.Clear()
        For i As Integer = 1 To 12
            ComboMes.Items.Add(i.ToString)
        Next
        ' Month returns 1 to 12, so the text always equals one of the items just added; a date in
        ' March yields "3".
        ComboMes.Text = CStr(Month(VELTEVIK_Fecha))

        ComboEstado.Items.Clear()
        ' Only the first three aEstadoRem entries are offered; the first one is selected a few
        ' lines below, after the currency list is built.
        ComboEstado.Items.Add(aEstadoRem(0))
        ComboEstado.Items.Add(aEstadoRem(1))
        ComboEstado.Items.Add(aEstadoRem(2))

        ComboBoxEsContratoAdicional.Items.Clear()
        ComboBoxEsContratoAdicional.Items.Add("No")
        ComboBoxEsContratoAdicional.Items.Add("Si")
        ComboBoxEsContratoAdicional.SelectedIndex = 0

        ComboDerechoIndem.Items.Clear()
        ComboDerechoIndem.Items.Add("No")
        ComboDerechoIndem.Items.Add("Si")
        ComboDerechoIndem.SelectedIndex = 0

        ComboFormapagorem.Items.Clear()
        ' Five payment forms are listed, and index 0 makes the first one the default.
        ComboFormapagorem.Items.Add(aformapagorem(0))
        ComboFormapagorem.Items.Add(aformapagorem(1))
        ComboFormapagorem.Items.Add(aformapagorem(2))
        ComboFormapagorem.Items.Add(aformapagorem(3))
        ComboFormapagorem.Items.Add(aformapagorem(4))
        ComboFormapagorem.SelectedIndex = 0

        ComboMonedaCotVolAFP.Items.Clear()
        ComboMonedaCotVolAFP.Items.Add(aMonedaCotVolAFP(0))
        ComboMonedaCotVolAFP.Items.Add(aMonedaCotVolAFP(1))
        ComboEstado.SelectedIndex = 0
        ' The currency default is assigned through Text instead of by index.
        ComboMonedaCotVolAFP.Text = "$"

        ComboSexo.Items.Clear()
        ComboSexo.Items.Add(aSexo(0))
        ComboSexo.Items.Add(aSexo(1))
        ComboSexo.SelectedIndex = 0

        ComboSmilitar.Items.Clear()
        ComboSmilitar.Items.Add(aSmilitar(0))
        ComboSmilitar.Items.Add(aSmilitar(1))
        ComboSmilitar.SelectedIndex = 0

        ComboEcivil.Items.Clear()
        ComboEcivil.Items.Add(aEstadoCivil(0))
        ComboEcivil.Items.Add(aEstadoCivil(1))
        ComboEcivil.Items.Add(aEstadoCivil(2))
        ComboEcivil.Items.Add(aEstadoCivil(3))
        ComboEcivil.SelectedIndex = 0

        ComboTipoDeposito.Items.Clear()
        ComboTipoDeposito.Items.Add(aTipodeposito(0))
        ComboTipoDeposito.Items.Add(aTipodeposito(1))
        ' Under Option Compare Text this match ignores case, so the uppercased country still
        ' equals "Chile". Only then is a third deposit type offered, and index 0 stays the
        ' default.
        If VELTEVIK_Pais.ToUpper = "Chile" Then ComboTipoDeposito.Items.Add(aTipodeposito(2))
        ComboTipoDeposito.SelectedIndex = 0

        ComboFichaPrivada.Items.Clear()
        ComboFichaPrivada.Items.Add(afichaPrivada(0))
        ComboFichaPrivada.Items.Add(afichaPrivada(1))
        ' Index 1 makes the second afichaPrivada entry the default, unlike most lists here.
        ComboFichaPrivada.SelectedIndex = 1

        ComboValeVista1.Items.Clear()
        ComboValeVista1.Items.Add(aValevista(0))
        ComboValeVista1.Items.Add(aValevista(1))
        ComboValeVista1.Items.Add(aValevista(2))
        ' Three vale vista options, with the first one selected.
        ComboValeVista1.SelectedIndex = 0

        ComboNacionalidad.Items.Clear()
        ' BuscarNacionalidad runs between the clear and the fixed item. Index 0 therefore picks
        ' the first entry present once it returns; if nothing else is in the list, that is
        ' aComboNacionalidad(1).
        BuscarNacionalidad()
        ComboNacionalidad.Items.Add(aComboNacionalidad(1))
        ComboNacionalidad.SelectedIndex = 0

        ComboTipoTrabajador.Items.Clear()
        ComboTipoTrabajador.Items.Add(aComboTipoTrabajador(0))
        ComboTipoTrabajador.Items.Add(aComboTipoTrabajador(1))
        ComboTipoTrabajador.Items.Add(aComboTipoTrabajador(2))
        ComboTipoTrabajador.Items.Add(aComboTipoTrabajador(3))
        ComboTipoTrabajador.SelectedIndex = 0

        ComboFormaPagoApvIndiv.Items.Clear()
        ComboFormaPagoApvIndiv.Items.Add(aComboFormaPagoApvC(0))
        ComboFormaPagoApvIndiv.Items.Add(aComboFormaPagoApvC(1))
        ' Each of the five APV payment-form lists below uses the same two aComboFormaPagoApvC
        ' entries and defaults to the second one, index 1.
        ComboFormaPagoApvIndiv.SelectedIndex = 1

        ComboFormaPagoApvIndiv2.Items.Clear()
        ComboFormaPagoApvIndiv2.Items.Add(aComboFormaPagoApvC(0))
        ComboFormaPagoApvIndiv2.Items.Add(aComboFormaPagoApvC(1))
        ComboFormaPagoApvIndiv2.SelectedIndex = 1

        ComboFormaPagoApvColecTraba.Items.Clear()
        ComboFormaPagoApvColecTraba.Items.Add(aComboFormaPagoApvC(0))
        ComboFormaPagoApvColecTraba.Items.Add(aComboFormaPagoApvC(1))
        ComboFormaPagoApvColecTraba.SelectedIndex = 1

        ComboFormaPagoAPVDepConv.Items.Clear()
        ComboFormaPagoAPVDepConv.Items.Add(aComboFormaPagoApvC(0))
        ComboFormaPagoAPVDepConv.Items.Add(aComboFormaPagoApvC(1))
        ComboFormaPagoAPVDepConv.SelectedIndex = 1

        ComboFormaPagoAPVColecEmp.Items.Clear()
        ComboFormaPagoAPVColecEmp.Items.Add(aComboFormaPagoApvC(0))
        ComboFormaPagoAPVColecEmp.Items.Add(aComboFormaPagoApvC(1))
        ComboFormaPagoAPVColecEmp.SelectedIndex = 1

        ComboTipoPlazoContrato.Items.Clear()
        ' Both contract-term lists start with entries 0 and 1. The selection for
        ' ComboTipoPlazoContrato is made after the Peru block, so the index also covers the
        ' entries Peru appends.
        ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(0))
        ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(1))

        ComboTipoPlazoFijo.Items.Clear()
        ComboTipoPlazoFijo.Items.Add(aComboTipoPlazoFijo(0))
        ComboTipoPlazoFijo.Items.Add(aComboTipoPlazoFijo(1))

        ' This comparison also ignores case under Option Compare Text. Peru keeps the AFP label
        ' text but hides the voluntary-contribution, union, other-data, ex-caja and AFP-SC
        ' controls, and it shows the O.N.P. panel.
        If VELTEVIK_Pais.ToUpper = "Peru" Then
            ' Peru adds entries 3 and 4, so its term list has four choices.
            ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(3))
            ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(4))
            Label114.Visible = False
            Label116.Visible = False
            TxtPorcCotVolAFP.Visible = False
            Label58.Text = "A.F.P"
            Label153.Visible = False
            TxtSindicato.Visible = False
            Button8.Visible = False
            lbl.Visible = False
            Txtotros.Visible = False
            Button10.Visible = False
            txtNumFun.Visible = False
            Label97.Visible = False
            'interfaz solo para datos ONP
            Label98.Visible = True
            CheckBoxCINP.Visible = True
            CheckBoxCINP.Text = "Datos O.N.P."
            Label176.Visible = True
            ' The AFP and O.N.P. checkboxes lock each other: while one is checked, the other is
            ' disabled. The check states read here are the ones held before this call, because
            ' CheckBoxCAFP is cleared only further down.
            If CheckBoxCAFP.Checked Then
                Me.CheckBoxCINP.Enabled = False
            Else
                Me.CheckBoxCINP.Enabled = True
            End If
            If CheckBoxCINP.Checked Then
                CheckBoxCAFP.Enabled = False
            Else
                CheckBoxCAFP.Enabled = True
            End If
            PanelINP.Visible = True
            TxtCodExCaja.Visible = False
            Label47.Visible = False
            Button3.Visible = False
            TxtNombreExCajaReg.Visible = False
            Label48.Visible = False
            TxtCodRegImpo.Visible = False
            Button4.Visible = False
            TxtNombreExCajaDesa.Visible = False
            Label107.Visible = False
            TxtCotVolInp.Visible = False
            Label88.Visible = False
            txtafpsc.Visible = False
            btnayudaafpSC.Visible = False
            Label99.Visible = False
            txtcodafpsc.Visible = False
        End If
        ' Index 0 is set after the Peru entries are added, so the first entry is chosen whatever
        ' the list length. Mexico later rebuilds this list and sets the index again.
        ComboTipoPlazoContrato.SelectedIndex = 0

        ComboMayorEdad.Items.Clear()
        ComboMayorEdad.Items.Add(acomboMayorEdad(0))
        ComboMayorEdad.Items.Add(acomboMayorEdad(1))
        ComboMayorEdad.SelectedIndex = 0

        ComboContratoAdicional.Items.Clear()
        ComboContratoAdicional.Items.Add(aComboContratoAdicional(0))
        ComboContratoAdicional.Items.Add(aComboContratoAdicional(1))
        ComboContratoAdicional.SelectedIndex = 1

        ComboDerechoSegCesantia.Items.Clear()
        ComboDerechoSegCesantia.Items.Add(aComboDerechoSegCesantia(0))
        ComboDerechoSegCesantia.Items.Add(aComboDerechoSegCesantia(1))
        ComboDerechoSegCesantia.SelectedIndex = 0

        ComboAfiliadoVoluntario.Items.Clear()
        ComboAfiliadoVoluntario.Items.Add(aComboAfiliadoVoluntario(0))
        ComboAfiliadoVoluntario.Items.Add(aComboAfiliadoVoluntario(1))
        ComboAfiliadoVoluntario.SelectedIndex = 1

        ComboTramoAsigFam.Items.Clear()
        ComboTramoAsigFam.Items.Add(aComboTramoAsigFam(0))
        ComboTramoAsigFam.Items.Add(aComboTramoAsigFam(1))
        ComboTramoAsigFam.Items.Add(aComboTramoAsigFam(2))
        ComboTramoAsigFam.Items.Add(aComboTramoAsigFam(3))
        ' Index 3 is the last of the four family-allowance brackets.
        ComboTramoAsigFam.SelectedIndex = 3

        ComboTrabajadorJoven.Items.Clear()
        ComboTrabajadorJoven.Items.Add(aComboTrabajadorJoven(0))
        ComboTrabajadorJoven.Items.Add(aComboTrabajadorJoven(1))
        ComboTrabajadorJoven.SelectedIndex = 0
        cb_utiempo.Items.Clear()
        cb_utiempo.Items.Add("Hora")
        cb_utiempo.Items.Add("Dia")
        cb_utiempo.Items.Add("Mes")
        ' Index 2 selects "Mes" as the default time unit.
        cb_utiempo.SelectedIndex = 2
        ComboGrati.Items.Clear()
        ComboGrati.Items.Add("No")
        ComboGrati.Items.Add("Si")
        ComboGrati.SelectedIndex = 1 'PARA SI
        Combo1mes.Items.Clear()
        Combo1mes.Items.Add("1")
        Combo1mes.Items.Add("2")
        Combo1mes.Items.Add("3")
        Combo1mes.Items.Add("4")
        Combo1mes.Items.Add("5")
        Combo1mes.Items.Add("6")
        Combo1mes.Items.Add("7")
        Combo1mes.Items.Add("8")
        Combo1mes.Items.Add("9")
        Combo1mes.Items.Add("10")
        Combo1mes.Items.Add("11")
        Combo1mes.Items.Add("12")
        ' This is the same month rule as ComboMes: the month number of VELTEVIK_Fecha as text,
        ' matching one of the twelve items.
        Combo1mes.Text = CStr(Month(VELTEVIK_Fecha))
        Combo1ano.Items.Clear()
        ' This list holds Integer years from two before to five after the year of VELTEVIK_Fecha. Index
        ' 2 is that year itself.
        Combo1ano.Items.Add(Year(VELTEVIK_Fecha) - 2)
        Combo1ano.Items.Add(Year(VELTEVIK_Fecha) - 1)
        Combo1ano.Items.Add(Year(VELTEVIK_Fecha))
        Combo1ano.Items.Add(Year(VELTEVIK_Fecha) + 1)
        Combo1ano.Items.Add(Year(VELTEVIK_Fecha) + 2)
        Combo1ano.Items.Add(Year(VELTEVIK_Fecha) + 3)
        Combo1ano.Items.Add(Year(VELTEVIK_Fecha) + 4)
        Combo1ano.Items.Add(Year(VELTEVIK_Fecha) + 5)
        Combo1ano.SelectedIndex = 2

        ' The Integer 0 is converted to the text "0" on assignment.
        txtDiasPagar.Text = 0
        ' A new ficha has no finiquito: not the contract, causal and box of the ficha shown before.
        TxtidContratof.Text = ""
        TxtCausal.Text = ""
        Cheqfiniquito.Checked = False
        TxtNficha.Text = "" 'variables texto
        TxtIdPer.Text = ""
        TxtRut.Text = ""
        TxtNombre.Text = ""
        ' The year is stored as text here, while the year lists hold Integer items.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtApellido1.Text = ""
        TxtApellido2.Text = ""
        TxtNombres.Text = ""
        TxtTipoSucursal.Text = ""
        TxtDireccion.Text = ""
        TxtComuna.Text = ""
        TxtProvincia.Text = ""
        txtTallaRopa.Text = ""
        txtTallaCalzado.Text = ""
        txtPais.Text = ""
        TxtEstudios.Text = ""
        TxtEstadoCivil.Text = ""
        TxtTelefono.Text = ""
        TxtTelefono2.Text = ""
        TxtEmail.Text = ""
        TxtCelular.Text = ""

        ' The birth date starts at VELTEVIK_Fecha rather than at an empty value.
        DTPFNacimiento.Value = VELTEVIK_Fecha

        TxtEstudios.Text = ""
        TxtValeVista.Text = ""
        TxtBanco.Text = ""
        TxtSucursal.Text = ""
        TxtNCuenta.Text = ""
        TxtAFP.Text = ""
        TxtPorcFondoAFP.Text = "0"
        TxtPorcAdicAFP.Text = "0"
        CheckBoxCCotVolAFP.Checked = False
        TxtPorcCotVolAFP.Text = "0"
        TxtPorcCotINP.Text = "0"
        TxtCodExCaja.Text = ""
        TxtCodRegImpo.Text = ""
        CheckBoxCIsapre.Checked = False
        TxtIsapre.Text = ""
        TxtPorcIsapre.Text = "0"
        TxtPesosIsapre.Text = "0"
        TxtUFIsapre.Text = "0"
        CheckBoxCLey18566.Checked = False
        TxtPorcLey18566.Text = "0"
        TxtPesosLey18566.Text = "0"
        CheckBoxCCajaComp.Checked = False
        TxtCajaComp.Text = ""

        ' The cost center defaults come from the session values rather than being blanked like the
        ' personal fields.
        TxtObra.Text = VELTEVIK_Obra
        TxtCresultado.Text = VELTEVIK_CResultado

        TxtLabor.Text = ""
        TxtCargo1.Text = ""
        TxtArea.Text = ""
        TxtPartida.Text = ""
        TxtRecurso.Text = ""
        txtunidadrec.Text = ""
        ' The factor starts at "1" while the other numeric boxes start at "0".
        txtfactor.Text = "1"
        txtafpsc.Clear()
        txtcodafpsc.Clear()
        TxtTipoCuenta.Text = ""
        TxtTipoMO.Text = ""
        TxtNumTarjeta.Text = "" '20/06/2011

        ' The vacation, contract and contribution dates below all start on VELTEVIK_Fecha.
        DtpFIVaca.Text = VELTEVIK_Fecha
        TxtdiasOEmp.Text = 0
        DtpVacProg.Text = VELTEVIK_Fecha
        TxtDiasVacaCorre.Text = 0
        DTPFIngreso.Text = VELTEVIK_Fecha
        DTPFechaFin.Text = VELTEVIK_Fecha
        DTPFTermContrato.Text = VELTEVIK_Fecha
        DTPFContratoVig.Text = VELTEVIK_Fecha
        DTPFInicioContra.Value = VELTEVIK_Fecha
        DTPFecha1Cot.Value = VELTEVIK_Fecha

        ' These certificate boxes are set for every country, and outside Chile they are then
        ' hidden further down.
        txtCertSueldo.Checked = True
        TxtCertHono.Checked = False
        TxtCerHonSA.Checked = False

        TxtNombreAreaAct.Text = ""
        TxtNombrePartidaAct.Text = ""

        TxtIdRec.Text = ""
        TxtCodAfp.Text = ""
        TxtCodAfpPrevired.Text = ""
        TxtCodIsapre.Text = ""
        TxtCodIsaprePrev.Text = ""
        ' CheckBoxCAFP is cleared here, after the Peru block has already used its earlier state to
        ' enable or disable CheckBoxCINP.
        CheckBoxCAFP.Checked = False
        TxtCodCaja.Text = ""
        TxtCodCajaPrev.Text = ""

        txtNombrePTP.Text = ""
        txtPorcenPTP.Text = "0"
        txtNumFun.Text = ""

        TxtRutPagadorSub.Text = ""
        TxtCotVolInp.Text = "0"
        TxtAporSustTasa.Text = "0"
        TxtAporSustNumPer.Text = "0"
        ' The substitute-contribution period starts and ends on the same date, so its span is zero
        ' days.
        DtpAporSustDesde.Text = VELTEVIK_Fecha
        DtpAporSustHasta.Text = VELTEVIK_Fecha


        TxtPorcCotVol.Text = "0"
        TxtPesosCotVol.Text = "0"
        TxtUFCotVol.Text = "0"

        DtpIngresoVacaciones.Text = VELTEVIK_Fecha
        DtpFhastaVacaciones.Text = VELTEVIK_Fecha
        TxtDiasCorridoVaca.Text = "0"
        TxtDiasVacaTomados.Text = "0"
        TxtSaldoDiasVaca.Text = "0"
        TxtTotalCargas.Text = "0"
        TxtdiasOEmpF.Text = "0"

        ' This institution box is set to a single space, whereas the collective and agreed-deposit
        ' institution boxes below are set to empty.
        TxtInstitucionAPVIndiv.Text = " "
        TxtCodIntsAPVIndiv.Text = ""
        TxtNumContratoAPVIndiv.Text = "0"
        TxtMontoAPVIndiv.Text = "0"
        TxtMontoAPVPorcIndiv.Text = "0"
        TxtMontoAPVUFIndiv.Text = "0"

        TxtInstitucionAPVIndiv2.Text = " "
        TxtCodIntsAPVIndiv2.Text = ""
        TxtNumContratoAPVIndiv2.Text = "0"
        TxtMontoAPVIndiv2.Text = "0"
        TxtMontoAPVPorcIndiv2.Text = "0"
        TxtMontoAPVUFIndiv2.Text = "0"

        TxtInstitucionAPVColecTraba.Text = ""
        TxtCodIntsAPVColecTraba.Text = ""
        ' Each APV group resets its institution, code, contract number and amount boxes. Amounts
        ' are reset in pesos, percentage and UF to "0".
        TxtNumContratoAPVColecTraba.Text = "0"
        txtMontoAPVUFColecTraba.Text = "0"
        TxtMontoAPVPorcColecTraba.Text = "0"
        TxtMontoAPVColecTraba.Text = "0"
        TxtMontoAPVColecTraba.Text = "0"
        txtMontoAPVUFColecTraba.Text = "0"
        TxtMontoAPVPorcColecTraba.Text = "0"

        TxtInstitucionAPVColecEmp.Text = ""
        TxtCodIntsAPVColecEmp.Text = ""
        TxtNumContratoAPVColecEmp.Text = "0"
        TxtMontoAPVColecEmp.Text = "0"
        txtMontoAPVUFColecEmp.Text = "0"
        TxtMontoAPVPorcColecEmp.Text = "0"

        TxtInstitucionAPVDepConv.Text = ""
        TxtCodIntsAPVDepConv.Text = ""
        TxtNumContratoAPVDepConv.Text = "0"
        TxtMontoAPVDepConv.Text = "0"
        TxtMontoAPVUFDepConv.Text = "0"
        TxtMontoAPVPorcDepConv.Text = "0"

        Llena_Formatos()
        ' This line runs after Llena_Formatos and copies whatever DTPFInicioContra holds at that
        ' point. That is VELTEVIK_Fecha from above, unless Llena_Formatos changes it.
        DTPFecha1Cont.Value = DTPFInicioContra.Value
        ' The indemnity and vacation result boxes start at "0", so a new record shows no computed
        ' settlement amounts.
        txtAnosIndem.Text = "0"

        TxtHabImpoSGrat.Text = "0"
        TxtHabImpo.Text = "0"
        TxtDiasVacCorriF.Text = "0"
        txtDiasVacHabf.Text = "0"
        txt_vactomada.Text = "0"
        TXT1.Text = "0"
        TXT1S.Text = "0"
        TXT2.Text = "0"
        TXT2S.Text = "0"
        TXT3.Text = "0"
        TXT3S.Text = "0"
        TxtValorIndemnizacion.Text = "0"
        TxtValorVacaciones.Text = "0"
        TxtAnosServ.Text = "0"
        txtAnos1Cot.Text = "0"
        'licencias medicas
        cmbLicMes.Items.Clear()
        cmbLicMes.Items.Add("1")
        cmbLicMes.Items.Add("2")
        cmbLicMes.Items.Add("3")
        cmbLicMes.Items.Add("4")
        cmbLicMes.Items.Add("5")
        cmbLicMes.Items.Add("6")
        cmbLicMes.Items.Add("7")
        cmbLicMes.Items.Add("8")
        cmbLicMes.Items.Add("9")
        cmbLicMes.Items.Add("10")
        cmbLicMes.Items.Add("11")
        cmbLicMes.Items.Add("12")
        cmbLicMes.Text = CStr(Month(VELTEVIK_Fecha))
        cmbLicAno.Items.Clear()
        cmbLicAno.Items.Add(Year(VELTEVIK_Fecha) - 2)
        cmbLicAno.Items.Add(Year(VELTEVIK_Fecha) - 1)
        cmbLicAno.Items.Add(Year(VELTEVIK_Fecha))
        cmbLicAno.Items.Add(Year(VELTEVIK_Fecha) + 1)
        cmbLicAno.Items.Add(Year(VELTEVIK_Fecha) + 2)
        cmbLicAno.Items.Add(Year(VELTEVIK_Fecha) + 3)
        cmbLicAno.Items.Add(Year(VELTEVIK_Fecha) + 4)
        cmbLicAno.Items.Add(Year(VELTEVIK_Fecha) + 5)
        cmbLicAno.SelectedIndex = 2

        ' This later assignment wins, so txtNumFun ends with "0" rather than the empty text set
        ' earlier.
        txtNumFun.Text = 0
        ' The INE code list is disabled before Cargar_CodINE runs, and nothing in this method
        ' enables it again.
        ComboCodINE.Enabled = False
        Cargar_CodINE()


        'SOLO PARA CHILE F28 CERTIFICADOS
        If VELTEVIK_Pais <> "Chile" Then
            txtCertSueldo.Visible = False
            TxtCertHono.Visible = False
            Label23.Visible = False
            TxtCerHonSA.Visible = False
            Label64.Visible = False
        End If

        ' Trim removes surrounding spaces from the cost-center name before it is shown.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        ' The checkbox caption carries VELTEVIK_NombreCR, trimmed the same way as LabelObra above.
        chk_tratero.Text = "Es Tratero o No es Personal de " + VELTEVIK_NombreCR.Trim

        ' Ajustes del formulario para Mexico

        If VELTEVIK_Pais = "Mexico" Then
            Label133.Visible = False
            Label5.Visible = False

            Label90.Text = "Subsidio primer empleo"
            Label58.Text = "AFORE"
            Label35.Text = "Cod. AFORE"
            Label39.Text = "Nº IMSS"
            Me.lblRut.Text = VELTEVIK_NombreID

            Label114.Visible = False
            Label116.Visible = False
            Label115.Visible = False
            Label19.Visible = False
            Label36.Visible = False
            Label31.Visible = False
            Label51.Visible = False
            Label37.Visible = False
            Label97.Visible = False
            Label38.Visible = False
            Label49.Visible = False
            Label91.Visible = False
            Label50.Visible = False
            Label52.Visible = False
            Label86.Visible = False
            Label54.Visible = False
            Label105.Visible = False
            Label68.Visible = False
            ' Mexico shows the salary-type label, CURP label and help buttons, while the
            ' Chile-specific combos below are hidden.
            lblTipoSueldo.Visible = True
            lblCURP.Visible = True
            ButtonAyudaFormaPago.Visible = True
            ButtonAyudaEstadoCivil.Visible = True
            ButtonAyudaIsapre.Visible = False

            ComboBoxEsContratoAdicional.Visible = False
            ComboSmilitar.Visible = False
            ComboFormapagorem.Visible = False
            ComboEcivil.Visible = False
            ComboGrati.Visible = False

            ComboTipoSueldo.Visible = True

            ' The salary-type list is only filled in the Mexico branch, offering three aTipoSueldo
            ' entries with the first selected.
            ComboTipoSueldo.Items.Add(aTipoSueldo(0))
            ComboTipoSueldo.Items.Add(aTipoSueldo(1))
            ComboTipoSueldo.Items.Add(aTipoSueldo(2))
            ComboTipoSueldo.SelectedIndex = 0

            ' The generic term entries are discarded, and Mexico offers only entries 5 and 6, with
            ' the first selected.
            ComboTipoPlazoContrato.Items.Clear()
            ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(5))
            ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(6))
            ComboTipoPlazoContrato.SelectedIndex = 0

            '           Visibles en el Panel Datos Previsionales
            ComboAfiliadoVoluntario.Visible = False
            ComboDerechoSegCesantia.Visible = False

            'Formularios
            TabControlFicha.TabPages.Remove(TabPage8)
            TabControlFicha.TabPages.Remove(tabFiniquito)
            TabControlFicha.TabPages.Remove(TabPage9)
            TabControlFicha.TabPages.Remove(TabPage7)
            TabControlFicha.TabPages.Remove(TabPage10)
            TabControlFicha.TabPages.Remove(TabPage11)
            ' Item with a string looks the page up by its Name key. A page with that key must
            ' still be in the collection, or Item returns Nothing and setting Text fails.
            TabControlFicha.TabPages.Item("TabPage15").Text = "Incapacidades"

            txtFormaPago.Visible = True
            TxtEstadoCivil.Visible = True

            ' Textbox
            TxtPorcCotVolAFP.Visible = False
            TxtPorcCotVol.Visible = False
            TxtPesosCotVol.Visible = False
            TxtUFCotVol.Visible = False
            TxtPorcAdicAFP.Visible = False
            TxtCodAfpPrevired.Visible = False   ' No necesita datos de Previred
            TxtUFIsapre.Visible = False
            TxtPesosIsapre.Visible = False
            txtNumFun.Visible = False
            TxtPorcIsapre.Visible = False
            TxtCodIsaprePrev.Visible = False ' datos para Previred
            ' With TxtIsapre and TxtCodIsaprePrev hidden, the code box is widened to 150 pixels
            ' and made editable so the IMSS code can be typed directly.
            TxtCodIsapre.Width = 150
            TxtCodIsapre.Enabled = True
            TxtIsapre.Visible = False
            txtCURP.Visible = True

            ' CheckBox
            CheckBoxCAFP.Text = "AFORE"
            CheckBoxCIsapre.Text = "IMSS"
            CheckBoxCCajaComp.Visible = False
            CheckBoxCINP.Visible = False

            ' These four panels are hidden in Mexico, including the O.N.P. panel that the Peru
            ' branch shows.
            pnlvolafpnafp.Visible = False
            PanelINP.Visible = False
            Panel1.Visible = False
            PanelCaja.Visible = False

        End If

    End Sub
#End Region
End Class
