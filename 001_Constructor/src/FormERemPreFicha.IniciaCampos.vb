' Sets up a personnel record form with pension, health, payment and vacation fields. On load it
' fills captions and grid headers from global VELTEVIK_ values and hides four tabs. Inicia_campos
' then resets every combo and field to a default, after which the loading and summing routines
' run. Xidficha, copied from VELTEVIK_LlaveActual, picks the mode: a nonzero key goes read-only
' through Activa_Campos(3), and zero goes to blank entry through Activa_Campos(1). Activa_Campos
' switches which panels, checkboxes and buttons take input, gating Nuevo, Editar and Eliminar by
' Valida_Usuario with code "L35". Closing the form calls ClearMemory.
Imports System.Data.SqlClient
Partial Public Class FormERemPreFicha
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters here: captions first, then tabs and state, then defaults before the
    ''' loaders, then the mode switch, and Suma and SumaVacaciones last so they run on the values
    ''' already in the fields.
    ''' </summary>
    Private Sub FormERemPreFicha_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions take their wording from the VELTEVIK_ globals, so with VELTEVIK_SignoMoneda "$"
        ' lblMonto reads "Monto $".
        lblRut.Text = VELTEVIK_NombreIdPersona
        lblComuna.Text = VELTEVIK_NombreNivel3
        lblProvincia.Text = VELTEVIK_NombreNivel2
        lblMonto.Text = "Monto " & VELTEVIK_SignoMoneda

        lblRutPagadores.Text = VELTEVIK_NombreIdPersona & " Pagadores de Subsidio"
        ' DGVApv must have columns with exactly these names, or setting the header fails. With
        ' VELTEVIK_SignoMoneda "$" this header reads "Monto $ APV Conv".
        DGVApv.Columns("MontoApvConv").HeaderText = "Monto " & VELTEVIK_SignoMoneda & " APV Conv"
        DGVApv.Columns("MontoApvEmpleador").HeaderText = "Monto " & VELTEVIK_SignoMoneda & " Empleador"

        ' Removing the pages from TabPages only takes them out of the tab strip; the page objects
        ' and their controls still exist, so code can still read and write those fields.
        TabControlFicha.TabPages.Remove(TabPage8)
        TabControlFicha.TabPages.Remove(TabPage5)
        TabControlFicha.TabPages.Remove(TabPage3)
        TabControlFicha.TabPages.Remove(TabPage12)
        ' Height 0 collapses Pnl_Asignar while leaving it Visible, so it takes no space but is
        ' still part of the form.
        Pnl_Asignar.Height = 0

        MOD_AccionActual = VELTEVIK_AccionActual
        ' Xidficha is set here, before the mode test below reads it.
        Xidficha = VELTEVIK_LlaveActual

        ' The Integer 0 becomes the text "0" through implicit conversion, as do the other numeric
        ' defaults in this file; Inicia_campos assigns it again.
        TxtAno.Text = 0

        ' Inicia_campos runs first, so every combo has its items and default selection and every
        ' field its default before Llena_Campos, Llena_GrillaAPV and Llena_Centroresultado run.
        Inicia_campos()
        Llena_Campos()
        Llena_GrillaAPV()
        Llena_Centroresultado()
        ' Val reads leading digits and returns 0 for empty or non-numeric text. An empty or "abc"
        ' key therefore takes the new-record branch, while "125" or "125x" gives 125 and goes to
        ' mode 3.
        If Val(Xidficha) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
        Suma()
        SumaVacaciones()
    End Sub
   
    Private Sub FormERemPreFicha_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every FormClosing, whatever mode the form was in and whether or not anything was
        ' saved.
        ClearMemory()
    End Sub
    ''' <summary>
    ''' Clears and refills each combo from its module array, then sets the default selections and
    ''' resets the text boxes and date pickers. Clearing before adding keeps a repeated call from
    ''' duplicating items. Each array must hold at least as many entries as the indices read here,
    ''' or the Add throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub Inicia_campos()

        ' ComboMes is not refilled here; only its text is set, to "0".
        ComboMes.Text = 0

        ComboEstado.Items.Clear()
        ComboEstado.Items.Add(aEstadoRem(0))
        ComboEstado.Items.Add(aEstadoRem(1))
        ComboEstado.Items.Add(aEstadoRem(2))


        ComboBoxEsContratoAdicional.Items.Clear()
        ComboBoxEsContratoAdicional.Items.Add("No")
        ComboBoxEsContratoAdicional.Items.Add("Si")
        ' Index 0 is "No", so the extra-contract flag defaults to No.
        ComboBoxEsContratoAdicional.SelectedIndex = 0

        ComboFPago.Items.Clear()
        ' ComboFPago reads indices 0 to 4 of aformapagorem, so that array needs at least five
        ' entries; ComboFormapagorem below reads only 0 to 3.
        ComboFPago.Items.Add(aformapagorem(0))
        ComboFPago.Items.Add(aformapagorem(1))
        ComboFPago.Items.Add(aformapagorem(2))
        ComboFPago.Items.Add(aformapagorem(3))
        ComboFPago.Items.Add(aformapagorem(4))
        ComboFPago.SelectedIndex = 0

        ComboMonedaCotVolAFP.Items.Clear()
        ComboMonedaCotVolAFP.Items.Add(aMonedaCotVolAFP(0))
        ComboMonedaCotVolAFP.Items.Add(aMonedaCotVolAFP(1))

        ComboEstado.SelectedIndex = 0
        ' This combo is set by text instead of by index, unlike the others here, so its starting
        ' state depends on the "$" text rather than on a position in aMonedaCotVolAFP.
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
        ComboTipoDeposito.Items.Add(aTipodeposito(2))
        ComboTipoDeposito.SelectedIndex = 0

        ComboFormapagorem.Items.Clear()
        ComboFormapagorem.Items.Add(aformapagorem(0))
        ComboFormapagorem.Items.Add(aformapagorem(1))
        ComboFormapagorem.Items.Add(aformapagorem(2))
        ComboFormapagorem.Items.Add(aformapagorem(3))
        ComboFormapagorem.SelectedIndex = 0


        ComboFichaPrivada.Items.Clear()
        ComboFichaPrivada.Items.Add(afichaPrivada(0))
        ComboFichaPrivada.Items.Add(afichaPrivada(1))
        ' Index 1 picks the second afichaPrivada entry, whereas most combos here default to index
        ' 0.
        ComboFichaPrivada.SelectedIndex = 1

        ComboValeVista1.Items.Clear()
        ComboValeVista1.Items.Add(aValevista(0))
        ComboValeVista1.Items.Add(aValevista(1))
        ComboValeVista1.Items.Add(aValevista(2))
        ComboValeVista1.SelectedIndex = 0

        ComboNacionalidad.Items.Clear()
        ComboNacionalidad.Items.Add(aComboNacionalidad(0))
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
        ' All five APV payment-form combos default to index 1, the second aComboFormaPagoApvC
        ' entry.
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
        ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(0))
        ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(1))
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
        ' Index 3 is the last of the four aComboTramoAsigFam entries.
        ComboTramoAsigFam.SelectedIndex = 3

        ComboTrabajadorJoven.Items.Clear()
        ComboTrabajadorJoven.Items.Add(aComboTrabajadorJoven(0))
        ComboTrabajadorJoven.Items.Add(aComboTrabajadorJoven(1))
        ComboTrabajadorJoven.SelectedIndex = 0

        cb_utiempo.Items.Clear()
        cb_utiempo.Items.Add("Hora")
        cb_utiempo.Items.Add("Dia")
        cb_utiempo.Items.Add("Mes")
        ' Index 2 selects "Mes", so the time unit defaults to month.
        cb_utiempo.SelectedIndex = 2

        ComboGrati.Items.Clear()
        ComboGrati.Items.Add("No")
        ComboGrati.Items.Add("Si")
        ' Index 1 selects "Si", so the grati flag defaults to yes.
        ComboGrati.SelectedIndex = 1

        ' cb_cr is emptied but not filled here, so it has no items until other code adds some.
        cb_cr.Items.Clear()

        TxtNficha.Text = "0"
        TxtIdPer.Text = ""
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtAno.Text = 0
        TxtApellido1.Text = ""
        TxtApellido2.Text = ""
        TxtNombres.Text = ""
        ' Two pickers, this one and DTPFInicioContra, take VELTEVIK_Fecha through Value; the rest
        ' take it through Text. A Text assignment parses the string form in the current culture. A
        ' value that does not parse, or falls outside the picker's MinDate to MaxDate, throws and
        ' stops the load.
        DTPFNacimiento.Value = VELTEVIK_Fecha
        TxtEstudios.Text = ""
        TxtValeVista.Text = ""
        TxtBanco.Text = ""
        TxtSucursal.Text = ""
        TxtNCuenta.Text = ""
        TxtAFP.Text = ""
        TxtPorcFondoAFP.Text = 0
        TxtPorcAdicAFP.Text = 0
        CheckBoxCCotVolAFP.Checked = False
        TxtPorcCotVolAFP.Text = 0
        CheckBoxCINP.Checked = False
        TxtPorcCotINP.Text = 0
        TxtCodExCaja.Text = ""
        TxtCodRegImpo.Text = ""
        CheckBoxCIsapre.Checked = False
        TxtIsapre.Text = ""
        TxtPorcIsapre.Text = 0
        TxtPesosIsapre.Text = 0
        TxtUFIsapre.Text = 0
        CheckBoxCLey18566.Checked = False
        TxtPorcLey18566.Text = 0
        TxtPesosLey18566.Text = 0
        CheckBoxCCajaComp.Checked = False
        TxtCajaComp.Text = ""
        TxtObra.Text = ""
        TxtCresultado.Text = ""
        TxtLabor.Text = ""
        TxtCargo1.Text = ""
        TxtArea.Text = ""
        TxtPartida.Text = ""
        TxtRecurso.Text = ""
        txtunidadrec.Text = ""
        ' The factor defaults to 1, not 0 like the other numeric fields.
        txtfactor.Text = 1
        txtafpsc.Clear()
        txtcodafpsc.Clear()
        TxtTipoCuenta.Text = ""
        TxtCodINE.Text = ""
        TxtTipoMO.Text = ""
        TxtNumTarjeta.Text = ""


        DtpFIVaca.Text = VELTEVIK_Fecha
        TxtAnoOEmp.Text = 0
        DtpVacProg.Text = VELTEVIK_Fecha
        ' 15 is assigned again below with the same value, and the later assignment is the one that
        ' remains.
        TxtDiasVacaCorre.Text = 15
        DTPFIngreso.Text = VELTEVIK_Fecha
        DTPFecha1Cot.Text = VELTEVIK_Fecha
        DTPFTermContrato.Text = VELTEVIK_Fecha
        DTPFContratoVig.Text = VELTEVIK_Fecha
        DTPFInicioContra.Value = VELTEVIK_Fecha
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
        CheckBoxCAFP.Checked = False
        TxtCodCaja.Text = ""
        TxtCodCajaPrev.Text = ""
        txtNombrePTP.Text = ""
        txtPorcenPTP.Text = 0
        txtNumFun.Text = ""
        TxtRutPagadorSub.Text = ""
        TxtCotVolInp.Text = 0
        TxtAporSustTasa.Text = 0
        TxtAporSustNumPer.Text = 0
        DtpAporSustDesde.Text = VELTEVIK_Fecha
        DtpAporSustHasta.Text = VELTEVIK_Fecha
        TxtPorcCotVol.Text = 0
        TxtPesosCotVol.Text = 0
        TxtUFCotVol.Text = 0
        DtpIngresoVacaciones.Text = VELTEVIK_Fecha
        DtpFhastaVacaciones.Text = VELTEVIK_Fecha
        TxtDiasCorridoVaca.Text = 0
        TxtDiasVacaCorre.Text = 15
        TxtDiasVacaTomados.Text = 0
        TxtSaldoDiasVaca.Text = 0
        TxtTotalCargas.Text = 0

        ' This field gets a single space, not an empty string, so a later check for empty text on
        ' it would not see it as blank; the second individual APV institution does the same.
        TxtInstitucionAPVIndiv.Text = " "
        TxtCodIntsAPVIndiv.Text = ""
        TxtNumContratoAPVIndiv.Text = 0
        TxtMontoAPVIndiv.Text = 0
        TxtMontoAPVPorcIndiv.Text = 0
        TxtMontoAPVUFIndiv.Text = 0

        TxtInstitucionAPVIndiv2.Text = " "
        TxtCodIntsAPVIndiv2.Text = ""
        TxtNumContratoAPVIndiv2.Text = 0
        TxtMontoAPVIndiv2.Text = 0
        TxtMontoAPVPorcIndiv2.Text = 0
        TxtMontoAPVUFIndiv2.Text = 0

        TxtInstitucionAPVColecTraba.Text = ""
        TxtCodIntsAPVColecTraba.Text = ""
        TxtNumContratoAPVColecTraba.Text = 0
        txtMontoAPVUFColecTraba.Text = 0
        TxtMontoAPVPorcColecTraba.Text = 0
        TxtMontoAPVColecTraba.Text = 0

        TxtMontoAPVColecTraba.Text = 0
        txtMontoAPVUFColecTraba.Text = 0
        TxtMontoAPVPorcColecTraba.Text = 0

        TxtInstitucionAPVColecEmp.Text = ""
        TxtCodIntsAPVColecEmp.Text = ""
        TxtNumContratoAPVColecEmp.Text = 0
        TxtMontoAPVColecEmp.Text = 0
        txtMontoAPVUFColecEmp.Text = 0
        TxtMontoAPVPorcColecEmp.Text = 0

        TxtInstitucionAPVDepConv.Text = ""
        TxtCodIntsAPVDepConv.Text = ""
        TxtNumContratoAPVDepConv.Text = 0
        TxtMontoAPVDepConv.Text = 0
        TxtMontoAPVUFDepConv.Text = 0
        TxtMontoAPVPorcDepConv.Text = 0

        ' VELTEVIK_NombreCR must be set before the form opens, because calling Trim on Nothing throws
        ' and stops the load.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelObra2.Text = VELTEVIK_NombreCR.Trim
    End Sub
    ''' <summary>
    ''' n selects the input mode: 1 opens the fields for a new record, 2 for editing, and 3 locks
    ''' them for viewing. Any other value matches no branch and leaves every control as it was.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then

            ' CheckBoxCAFP and chk_tratero are not set in this branch, so they keep whatever
            ' Enabled state they already had.
            CheckBoxCINP.Enabled = True
            CheckBoxCIsapre.Enabled = True
            CheckBoxCCajaComp.Enabled = True

            ' RUT and name are enabled only in this mode; modes 2 and 3 disable them.
            TxtRut.Enabled = True
            TxtNombre.Enabled = True
            PanelRut.Enabled = True
            PanelCabeza.Enabled = True
            Panelprevision.Enabled = True
            PanelPersonal.Enabled = True
            PanelAsignacionFam.Enabled = False
            PanelTramoAsigna.Enabled = True
            PanelPersonal2.Enabled = True
            PanelPersonal1.Enabled = True
            PanelAPVBotones.Enabled = True
            PanelFPago.Enabled = True
            PanelFPago2.Enabled = True
            PanelPago3.Enabled = True
            PanelPago4.Enabled = True
            ' In this mode the AFP, INP, Isapre and Caja detail panels start disabled whatever
            ' their checkboxes say; mode 2 instead follows the checkboxes.
            PanelAFP.Enabled = False
            PanelINP.Enabled = False
            PanelIsapre1.Enabled = False
            PanelCaja.Enabled = False
            PanelApv.Enabled = True
            PanelPuestoP.Enabled = True
            PanelApvc.Enabled = True
            PanelVacaBoton.Enabled = False
            PanelVacaCabeza.Enabled = True
            PanelCentraliza.Enabled = True
            PanelContrato.Enabled = False
            PanelSubsidio.Enabled = True
            PanelContratos.Enabled = True
            PanelRentas.Enabled = True
            ButtonGrabar.Enabled = True
            ' Only Grabar is usable; Nuevo, Editar and Eliminar stay off until Activa_Campos is
            ' called again with another mode.
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False

        ElseIf n = 2 Then

            ' Edit mode enables every checkbox, including CheckBoxCAFP and chk_tratero, which mode
            ' 1 leaves untouched.
            CheckBoxCINP.Enabled = True
            CheckBoxCAFP.Enabled = True
            CheckBoxCCajaComp.Enabled = True
            CheckBoxCIsapre.Enabled = True
            chk_tratero.Enabled = True
            TxtRut.Enabled = False
            TxtNombre.Enabled = False
            PanelCabeza.Enabled = True
            PanelRut.Enabled = True
            Panelprevision.Enabled = True
            PanelAsignacionFam.Enabled = True
            PanelTramoAsigna.Enabled = True
            PanelPersonal.Enabled = True
            PanelPersonal2.Enabled = True
            PanelPersonal1.Enabled = True
            PanelFPago.Enabled = True
            PanelFPago2.Enabled = True
            PanelPago3.Enabled = True
            PanelPago4.Enabled = True
            PanelAPVBotones.Enabled = True
            PanelApv.Enabled = True
            PanelPuestoP.Enabled = True
            PanelCentraliza.Enabled = True
            PanelApvc.Enabled = True
            PanelSubsidio.Enabled = True
            PanelContrato.Enabled = True
            PanelContratos.Enabled = True
            PanelRentas.Enabled = True
            ButtonGrabar.Enabled = True
            ' Nuevo is gated by Valida_Usuario("L35", 2) both here and in mode 3.
            ButtonNuevo.Enabled = Valida_Usuario("L35", 2)
            ' Editar stays off while already editing.
            ButtonEditar.Enabled = False
            ' Here Eliminar uses the same rights level as read-only mode checks for it (4).
            ButtonEliminar.Enabled = Valida_Usuario("L35", 4)
            PanelVacaBoton.Enabled = True
            PanelVacaCabeza.Enabled = True

            ' Each detail panel mirrors its checkbox only as it stands at this call. For example,
            ' with only CheckBoxCIsapre checked, PanelIsapre1 is the one of the four panels that
            ' opens.
            If CheckBoxCAFP.Checked Then
                PanelAFP.Enabled = True
            Else
                PanelAFP.Enabled = False
            End If
            If CheckBoxCINP.Checked Then
                PanelINP.Enabled = True
            Else
                PanelINP.Enabled = False
            End If
            If CheckBoxCIsapre.Checked Then
                PanelIsapre1.Enabled = True
            Else
                PanelIsapre1.Enabled = False
            End If
            If CheckBoxCCajaComp.Checked Then
                PanelCaja.Enabled = True
            Else
                PanelCaja.Enabled = False
            End If

            ' This overrides the PanelCentraliza = True set earlier in the branch, so its final
            ' state is the opposite of chk_tratero.Checked.
            If chk_tratero.Checked Then
                PanelCentraliza.Enabled = False
            Else
                PanelCentraliza.Enabled = True
            End If
        ElseIf n = 3 Then

            ' Read-only mode disables every checkbox, panel and Grabar, so nothing can be entered
            ' or saved until the mode changes.
            CheckBoxCINP.Enabled = False
            CheckBoxCAFP.Enabled = False
            CheckBoxCCajaComp.Enabled = False
            CheckBoxCIsapre.Enabled = False
            chk_tratero.Enabled = False
            TxtRut.Enabled = False
            TxtNombre.Enabled = False
            PanelCabeza.Enabled = False
            PanelRut.Enabled = False
            PanelTramoAsigna.Enabled = False
            PanelAsignacionFam.Enabled = False
            Panelprevision.Enabled = False
            PanelPersonal.Enabled = False
            PanelPuestoP.Enabled = False
            PanelPersonal2.Enabled = False
            PanelPersonal1.Enabled = False
            PanelApv.Enabled = False
            PanelApvc.Enabled = False
            PanelFPago.Enabled = False
            PanelFPago2.Enabled = False
            PanelPago3.Enabled = False
            PanelSubsidio.Enabled = False
            PanelPago4.Enabled = False
            PanelAFP.Enabled = False
            PanelINP.Enabled = False
            PanelIsapre1.Enabled = False
            PanelCaja.Enabled = False
            PanelAPVBotones.Enabled = False
            PanelContrato.Enabled = False
            PanelContratos.Enabled = False
            PanelCentraliza.Enabled = False
            ButtonGrabar.Enabled = False
            PanelRentas.Enabled = False
            PanelVacaBoton.Enabled = False
            PanelVacaCabeza.Enabled = False


            ' The three buttons follow Valida_Usuario levels 2, 3 and 4 in turn. For example, a
            ' user for whom only level 3 returns True sees Editar enabled and Nuevo and Eliminar
            ' disabled.
            ButtonNuevo.Enabled = Valida_Usuario("L35", 2)
            ButtonEditar.Enabled = Valida_Usuario("L35", 3)
            ButtonEliminar.Enabled = Valida_Usuario("L35", 4)
          
        End If
    End Sub

End Class
