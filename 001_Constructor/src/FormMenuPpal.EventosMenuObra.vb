' Routes the main menu's project, purchasing, warehouse, payroll, accounting and catalog items to
' their screens. Each handler builds a form, writes some of the shared VELTEVIK_ globals (an
' action word, up to four keys, period numbers), then shows the form, usually modally, so control
' returns here only after that screen closes. A handler sets only the globals it lists; any it
' skips keeps whatever value earlier code left there. Some handlers first check global state and
' show a message instead of opening the screen: a selected site in VELTEVIK_Obra, a result centre,
' or an existing accounting or payroll period for VELTEVIK_Fecha. Option Strict Off lets the same
' key globals take numbers in one handler and strings in another, and lets dialog results be
' compared across enum types.
Option Compare Text
Option Strict Off
Option Explicit On
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.EventArgs
Partial Public Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every handler follows the same pattern: create the screen, set the shared VELTEVIK_ globals, then
    ''' open it modally. The form object already exists when the globals are set, so only code that
    ''' runs once the dialog opens can see them. Keep the assignments ahead of ShowDialog.
    ''' </summary>
    Private Sub EspecificacionesTecnicasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EspecificacionesTecnicasToolStripMenuItem.Click
        Dim f As New FormEEspTecnicas
        ' "Buscar" is the action word most handlers pass. The period, budget-report and
        ' item-report screens get "Seleccionar" instead, and the movement screen gets "Nuevo".
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub

    Private Sub PresupuestoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresupuestoToolStripMenuItem1.Click
        Dim f As New FormBPresupuesto
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub

    Private Sub PartidasToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartidasToolStripMenuItem2.Click
        Dim f As New FormBPartida2
        VELTEVIK_AccionActual = "Buscar"
        ' Clearing the key stops the partidas search from receiving a value left by a previously
        ' opened screen.
        VELTEVIK_LlaveActual = ""
        f.ShowDialog()
    End Sub

    Private Sub CambiaEmpresaObraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiaEmpresaObraToolStripMenuItem.Click
        ' FormParametros is opened without setting any global. The same screen is reached from
        ' ButtonEmpresaObra and as the second step of both user-change handlers.
        Dim f As New FormParametros
        f.ShowDialog()
    End Sub

    Private Sub ParidadesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParidadesToolStripMenuItem.Click
        Dim f As New FormEConvercionesTorverex
        f.ShowDialog()
    End Sub

    Private Sub SolicitudDeRecursosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolicitudDeRecursosToolStripMenuItem.Click
        Dim f As New FormBCompraSR
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub

    Private Sub SolicitudDeCotizacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolicitudDeCotizacionToolStripMenuItem.Click
        Dim f As New FormBCompraSC
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub

    Private Sub OrdenDeCompraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdenDeCompraToolStripMenuItem.Click
        ' Purchase orders need a selected site. Without one, the screen is not created and the
        ' message names what is missing using VELTEVIK_NombreCR.
        If VELTEVIK_Obra <> "" Then
            Dim f As New FormBCompraOC
            ' The two keys and VELTEVIK_VariableOC are emptied together, so values from an order
            ' handled earlier are not passed to this screen.
            VELTEVIK_LlaveActual = ""
            VELTEVIK_LlaveActual2 = ""
            VELTEVIK_VariableOC = ""
            VELTEVIK_AccionActual = "Buscar"
            f.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub

    Private Sub ConvenioDeCompraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvenioDeCompraToolStripMenuItem.Click
        Dim f As New FormBCompraCC
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub

    Private Sub SalidaEnPartidaCompletaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalidaEnPartidaCompletaToolStripMenuItem1.Click
        Dim f As New FormBBodSalidaPComp
        VELTEVIK_AccionActual = "Buscar"
        ' aTipoBod indexes 0 and 1 go to their own dedicated screens. Indexes 3 to 10 all go to
        ' the shared FormBBodSalida further down.
        VELTEVIK_LlaveActual = aTipoBod(0)    '"Partida_Completa"
        ' Every warehouse handler resets the second key to the number 0, whereas the purchase
        ' handlers clear keys with "".
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()

    End Sub

    Private Sub SalidaEnVariasUbicacionesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalidaEnVariasUbicacionesToolStripMenuItem1.Click
        Dim f As New FormBBodSalidaVUbic
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = aTipoBod(1)    '"Partidas_Varios"
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()

    End Sub

    Private Sub SalidasABodegaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalidasABodegaToolStripMenuItem1.Click
        ' Eight menu items open this same FormBBodSalida. The aTipoBod value in VELTEVIK_LlaveActual is
        ' the only thing that separates outgoing, return, loan and transfer movements.
        Dim f As New FormBBodSalida
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = aTipoBod(3)    '"Salida_Bodega"
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
    End Sub

    Private Sub DevolucionABodegaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DevolucionABodegaToolStripMenuItem.Click
        Dim f As New FormBBodSalida
        VELTEVIK_AccionActual = "Buscar"
        ' Differs from the outgoing-to-warehouse handler only in the aTipoBod index: 4 here, 3
        ' there.
        VELTEVIK_LlaveActual = aTipoBod(4)    '"Devolucion_Bodega"
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
    End Sub

    Private Sub SalidasADescuentoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalidasADescuentoToolStripMenuItem1.Click
        Dim f As New FormBBodSalida
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = aTipoBod(5)    '"Salida_Descuento"
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
    End Sub

    Private Sub DevolucionDescuentoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DevolucionDescuentoToolStripMenuItem1.Click
        Dim f As New FormBBodSalida
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = aTipoBod(6)    '"Devolucion_Descuento"
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
    End Sub

    Private Sub PrestamosAPersonasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrestamosAPersonasToolStripMenuItem1.Click
        Dim f As New FormBBodSalida
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = aTipoBod(7)    '"Prestamo_Personas"
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
    End Sub

    Private Sub DevolucionPrestamosAPersonasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DevolucionPrestamosAPersonasToolStripMenuItem1.Click
        Dim f As New FormBBodSalida
        VELTEVIK_AccionActual = "Buscar"
        ' Loans (index 7) and loan returns (index 8) reach the same screen and are told apart only
        ' by this value.
        VELTEVIK_LlaveActual = aTipoBod(8)    '"Devolucion_Prestamos"
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
    End Sub

    Private Sub TransferenciaAOtrasObrasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferenciaAOtrasObrasToolStripMenuItem.Click
        Dim f As New FormBBodSalida
        VELTEVIK_AccionActual = "Buscar"
        ' Transfers out use index 9, and receptions from other sites use index 10 in the next
        ' handler.
        VELTEVIK_LlaveActual = aTipoBod(9)    '"Traslado_Bodegas"
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
    End Sub

    Private Sub RecepcionDeOtrasObrasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecepcionDeOtrasObrasToolStripMenuItem1.Click
        Dim f As New FormBBodSalida
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = aTipoBod(10)    '"Recepcion_Bodegas"
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
    End Sub

    Private Sub TipodDeDocumentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipodDeDocumentoToolStripMenuItem.Click
        Dim f As New FormBTipoDocCont
        VELTEVIK_AccionActual = "Buscar"
        ' The number 1 is the only key this screen gets, together with the "Buscar" action.
        VELTEVIK_LlaveActual = 1
        f.ShowDialog()

    End Sub

    Private Sub ButtonEmpresaObra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEmpresaObra.Click
        Dim f As New FormParametros
        f.ShowDialog()
    End Sub

    Private Sub ButtonPeriodosCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPeriodosCont.Click
        Dim f As New FormBPeriodos
        ' The period screen opens in "Seleccionar" mode. PeriodoContableToolStripMenuItem does
        ' exactly the same.
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
    End Sub

    Private Sub CambiaUsuarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiaUsuarioToolStripMenuItem.Click
        ' resp is typed MsgBoxResult but receives the DialogResult from ShowDialog. Under Option
        ' Strict Off the comparison with DialogResult.OK works on the numeric value, which is 1
        ' for OK in both enums. Unlike ButtonUsuario, nothing is saved first, so cancelling the
        ' company/site screen keeps the client and user values present after the login step.
        Dim resp As Microsoft.VisualBasic.MsgBoxResult
        Dim f As New FormAcceso
        Dim fparam As New FormParametros
        resp = f.ShowDialog() 'Carga formulario de Acceso
        ' The company/site screen is shown only after a login that returns OK. Otherwise the
        ' handler ends without touching the menu.
        If resp = Windows.Forms.DialogResult.OK Then 'Carga formulario de Empresa - Obra
            f.Close()
            resp = fparam.ShowDialog()
            If resp = Windows.Forms.DialogResult.OK Then 'Se activa el menu
                fparam.Close()
                ' Activa_Menu runs only when both dialogs returned OK, in that order.
                Activa_Menu()
            End If
        End If
    End Sub

    Private Sub InformesToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesToolStripMenuItem2.Click
        Dim f As New FormInfDocCompras
        f.ShowDialog()

    End Sub

    Private Sub UbicacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UbicacionesToolStripMenuItem.Click
        ' Keys 1 and 2 are reset to 0 and key 3 to "", so the screen starts without a selection.
        ' VELTEVIK_LlaveActual takes numbers in some handlers and strings in others.
        Dim f As New FormUtilPresupuesto
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = ""
        f.ShowDialog()
    End Sub

    Private Sub InformesToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesToolStripMenuItem3.Click
        Dim f As New FormInfBodega
        f.ShowDialog()
    End Sub

    Private Sub TratosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TratosToolStripMenuItem1.Click
        Dim f As New FormBTrato
        VELTEVIK_AccionActual = "Buscar"
        ' A plain string is the key here, where the warehouse handlers put an aTipoBod value into
        ' the same global.
        VELTEVIK_LlaveActual = "Trato"
        f.ShowDialog()
    End Sub

    Private Sub InformesToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesToolStripMenuItem5.Click
        Dim f As New FormInfTrato
        f.ShowDialog()
    End Sub

    Private Sub PresupuestosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresupuestosToolStripMenuItem.Click
        Dim f As New FormInfPresupuesto
        VELTEVIK_AccionActual = "Seleccionar"
        ' Gives the same three-key reset as the locations item, but with the "Seleccionar" action.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = ""
        f.ShowDialog()
    End Sub

    Private Sub PartidasToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartidasToolStripMenuItem1.Click
        Dim f As New FormInfPartida
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
    End Sub

    Private Sub AdministracionEPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdministracionEPToolStripMenuItem.Click
        Dim f As New FormBEPAdmin
        VELTEVIK_AccionActual = "Buscar"
        ' Only the third key is cleared. The first and second keep their earlier values.
        VELTEVIK_LlaveActual3 = ""
        f.ShowDialog()
    End Sub

    Private Sub InformesToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesToolStripMenuItem6.Click
        Dim f As New FormInfEPago
        ' The action is not set here, so this screen sees the action word left by the last handler
        ' that set one.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
    End Sub

    Private Sub AnticiposProveedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnticiposProveedoresToolStripMenuItem.Click
        Dim f As New FormBDocAnticipo
        VELTEVIK_AccionActual = "Buscar"
        ' Clears the key so the advances search starts without a carried-over value.
        VELTEVIK_LlaveActual = ""
        f.ShowDialog()
    End Sub

    Private Sub DespachoDeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DespachoDeToolStripMenuItem.Click
        Dim f As New FormECompraDocDespacho
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub

    Private Sub ResumenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResumenToolStripMenuItem.Click
        Dim f As New FormBTratoResumen
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub

    Private Sub PeriodoContableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodoContableToolStripMenuItem.Click
        Dim f As New FormBPeriodos
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
    End Sub

    Private Sub ButtonUsuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUsuario.Click
        Dim resp As Microsoft.VisualBasic.MsgBoxResult
        Dim f As New FormAcceso
        Dim fparam As New FormParametros
        Dim salvacliente As String
        Dim salvausuario As String
        ' Client and user are saved before the login screen runs, so a cancel on the company/site
        ' step can put them back.
        salvacliente = VELTEVIK_Cliente
        salvausuario = VELTEVIK_Usuario

        resp = f.ShowDialog() 'Carga formulario de Acceso
        If resp = Windows.Forms.DialogResult.OK Then 'Carga formulario de Empresa - Obra
            f.Close()
            resp = fparam.ShowDialog()
            If resp = Windows.Forms.DialogResult.OK Then 'Se activa el menu
                fparam.Close()
                Activa_Menu()
            Else
                ' Only a non-OK result from the second dialog restores the saved values. A login
                ' that does not return OK skips the whole block and leaves the globals as they are
                ' after FormAcceso.
                fparam.Close()
                VELTEVIK_Cliente = salvacliente ' Si se cancela deja como estaba
                VELTEVIK_Usuario = salvausuario
            End If
        End If
    End Sub

    Private Sub AyudaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaToolStripMenuItem.Click
        Dim f As New FormEAyuda
        VELTEVIK_AccionActual = "Buscar"
        ' Show is modeless, unlike every other handler here. The menu stays usable while help is
        ' open, and any later click can overwrite VELTEVIK_AccionActual.
        f.Show()
    End Sub

    Private Sub ObrasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObrasToolStripMenuItem1.Click
        Dim f As New FormBObras
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()

    End Sub

    Private Sub DocumentosDeObraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentosDeObraToolStripMenuItem.Click
        ' Uses the same site check as the purchase-order item. The document screen is created only
        ' when VELTEVIK_Obra is non-empty.
        If VELTEVIK_Obra <> "" Then
            Dim f As New FormEObraDocumentos
            VELTEVIK_AccionActual = "Buscar"
            f.ShowDialog()
        Else
            MsgBox("Debe seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub

    Private Sub IntranetToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntranetToolStripMenuItem1.Click
        Dim f As New FormEIntranet
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub


    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TraterosEnObraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraterosEnObraToolStripMenuItem.Click
        Dim f As New FormBTratoNomina
        VELTEVIK_AccionActual = "Buscar"
        ' Contract workers (aTipoContrato index 0) and employees (index 1) share FormBTratoNomina
        ' and are told apart only by this key.
        VELTEVIK_LlaveActual = aTipoContrato(0)  ' "Trateros"
        f.ShowDialog()
    End Sub

    Private Sub EmpleadosEnObraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpleadosEnObraToolStripMenuItem.Click
        Dim f As New FormBTratoNomina
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = aTipoContrato(1)  '"Empleados"
        f.ShowDialog()

    End Sub

    Private Sub GeneralesDeCompraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeneralesDeCompraToolStripMenuItem.Click
        Dim f As New FormInfCompras
        f.ShowDialog()
    End Sub

    Private Sub SolicitudesDeRecursoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolicitudesDeRecursoToolStripMenuItem.Click
        Dim f As New FormInfComprasSR
        f.ShowDialog()
    End Sub

    Private Sub SolicitudesDeCotizacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolicitudesDeCotizacionToolStripMenuItem.Click
        Dim f As New FormInfComprasSC
        f.ShowDialog()
    End Sub

    Private Sub OrdenesDeCompraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdenesDeCompraToolStripMenuItem.Click
        Dim f As New FormInfComprasOC
        f.ShowDialog()
    End Sub

    Private Sub DescargaRemuneracionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescargaRemuneracionesToolStripMenuItem.Click
        Dim f As New FormBRemunera
        VELTEVIK_AccionActual = "Buscar"
        ' Only the second key is set, to "Sueldos". VELTEVIK_LlaveActual keeps whatever value it
        ' had before the click.
        VELTEVIK_LlaveActual2 = "Sueldos"
        f.ShowDialog()
    End Sub

    Private Sub PptoPedidoCompradoRecibidoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PptoPedidoCompradoRecibidoToolStripMenuItem.Click
        Dim f As New FormGRecursosPpto
        f.ShowDialog()
    End Sub

    Private Sub AnalisisDeRecursosDeBodegaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisisDeRecursosDeBodegaToolStripMenuItem.Click
        Dim f As New FormGRecursosStock
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub

    Private Sub UtilidadesDeAvanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilidadesDeAvanceToolStripMenuItem.Click
        Dim f As New FormUtilAvancePpto
        f.ShowDialog()
    End Sub

    Private Sub UtilidadesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilidadesToolStripMenuItem.Click
        Dim f As New FormUtilGenerales
        f.ShowDialog()
    End Sub


    Private Sub UtilidadesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilidadesToolStripMenuItem1.Click
        Dim f As New FormUtilBodega
        f.ShowDialog()
    End Sub

    Private Sub UtilidadesToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilidadesToolStripMenuItem2.Click
        Dim f As New FormUtilCompras
        f.ShowDialog()
    End Sub

    Private Sub UtilidadesToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilidadesToolStripMenuItem3.Click
        Dim f As New FormUtilDocumentos
        f.ShowDialog()

    End Sub

    Private Sub UtilidadesToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilidadesToolStripMenuItem4.Click
        Dim f As New FormUtilTratos
        f.ShowDialog()

    End Sub

    Private Sub UtilidadesToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilidadesToolStripMenuItem5.Click
        Dim f As New FormUtilEPago
        f.ShowDialog()
    End Sub

    Private Sub UtilidadesToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilidadesToolStripMenuItem6.Click
        Dim f As New FormUtilRemun
        f.ShowDialog()
    End Sub

    Private Sub InformesToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesToolStripMenuItem8.Click
        Dim f As New FormInfConsumos
        f.ShowDialog()
    End Sub

    Private Sub AprobacionDeInicPartidaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AprobacionDeInicPartidaToolStripMenuItem1.Click
        Dim f As New FormAInicioPartida
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub

    Private Sub AvanceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvanceToolStripMenuItem1.Click
        Dim f As New FormBAvancePpto
        VELTEVIK_AccionActual = "Buscar"
        ' "Avance" and "AvanceA" in the next handler open the same FormBAvancePpto. This string is
        ' the only difference between the two items.
        VELTEVIK_LlaveActual = "Avance"
        f.ShowDialog()
    End Sub

    Private Sub AvanceConPorGastarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvanceConPorGastarToolStripMenuItem.Click
        Dim f As New FormBAvancePpto
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = "AvanceA"
        f.ShowDialog()
    End Sub


    Private Sub AyudaIntroducciónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaIntroducciónToolStripMenuItem.Click
        ' Passes this form's Name property, so the help lookup is keyed by the main menu form's
        ' name.
        Call Llama_Ayuda(Name)
    End Sub

    Private Sub CargosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CargosToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        ' Every catalog item opens the same FormBGlosas. The number in VELTEVIK_LlaveActual alone
        ' chooses the table, so each menu item must keep a distinct number.
        VELTEVIK_LlaveActual = 31    'Cargo
        f.ShowDialog()
    End Sub

    Private Sub AtributosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AtributosToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        ' Each of these catalog numbers must be unique among the FormBGlosas items, or two menu
        ' items would open the same table.
        VELTEVIK_LlaveActual = 33    'Atributo
        f.ShowDialog()
    End Sub

    Private Sub EstudiosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstudiosToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 24    ' EstudiosCV
        f.ShowDialog()
    End Sub

    Private Sub DetalleBilletesYMonedasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetalleBilletesYMonedasToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 35    ' DetalleBilletes
        f.ShowDialog()
    End Sub

    Private Sub CausalesFiniquitoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CausalesFiniquitoToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 26    'CausaFiniquito
        f.ShowDialog()
    End Sub

    Private Sub TipoEntragaValeVistaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoEntragaValeVistaToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 42    'TipoEtrega
        f.ShowDialog()
    End Sub

    Private Sub TipoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 40    'Tipo Trato
        f.ShowDialog()
    End Sub

    Private Sub AreaDeTrabajoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AreaDeTrabajoToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 43    'Area de Trabajo
        f.ShowDialog()

    End Sub

    Private Sub IPCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IPCToolStripMenuItem.Click
        Dim f As New FFormERemIPC
        f.ShowDialog()
    End Sub

    Private Sub CodINEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodINEToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 34    'INE
        f.ShowDialog()
    End Sub

    Private Sub TipoEfectivoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoEfectivoToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 41
        f.ShowDialog()
    End Sub

    Private Sub ConstantesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As New FormBGlosas1
    End Sub

    Private Sub MutualesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MutualesToolStripMenuItem1.Click
        Dim f As New FormBGlosasRut
        VELTEVIK_AccionActual = "Buscar"
        ' This item uses a different screen, FormBGlosasRut, so its number 5 is given to that
        ' screen rather than to FormBGlosas.
        VELTEVIK_LlaveActual = 5    'Mutual
        f.ShowDialog()

    End Sub

    Private Sub INGRESOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles INGRESOToolStripMenuItem.Click
        ' Payroll entry checks the remuneration period through Estado_PeriodoR, not the accounting
        ' Estado_Periodo used by the voucher and document items. An empty state means no
        ' remuneration period exists for the year and month of VELTEVIK_Fecha.
        VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha))
        If VELTEVIK_EstadoPeriodoRem = "" Then
            MsgBox("No existe Periodo de Remuneraciones.")
        Else

            ' The result centre is checked only after the payroll period exists. With neither
            ' present, the user sees only the period message.
            If VELTEVIK_CResultado = "" Then
                MsgBox("Debe Seleccionar un Centro de resultado.")
            Else
                If VELTEVIK_Obra <> "" Then
                    Dim f As New FormBRemFicha
                    VELTEVIK_AccionActual = "Buscar"
                    ' The string flags in the first and fourth keys are passed together with two
                    ' emptied middle keys, so no earlier key values reach the payroll record
                    ' screen.
                    VELTEVIK_LlaveActual = "Bloquea_Mes"
                    VELTEVIK_LlaveActual2 = ""
                    VELTEVIK_LlaveActual3 = ""
                    VELTEVIK_LlaveActual4 = "Bloquea_CentroResultado"
                    f.ShowDialog()
                Else
                    Dim f As New FormBRemFicha
                    VELTEVIK_AccionActual = "Buscar"
                    VELTEVIK_LlaveActual = "Bloquea_Mes"
                    VELTEVIK_LlaveActual2 = ""
                    VELTEVIK_LlaveActual3 = ""
                    VELTEVIK_LlaveActual4 = "Bloquea_CentroResultado"
                    f.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub TiposParaBalanceClasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposParaBalanceClasToolStripMenuItem.Click
        Dim f As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 44
        f.ShowDialog()
    End Sub

    Private Sub PagosMasivosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PagosMasivosToolStripMenuItem.Click
        Dim f As New FormEContPagoM
        VELTEVIK_AccionActual = "Buscar"
        ' Clears the key to 0 before the bulk-payment screen opens.
        VELTEVIK_LlaveActual = 0
        f.ShowDialog()
    End Sub

    Private Sub Mov2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mov2ToolStripMenuItem.Click
        Dim f As New FormEContMov
        VELTEVIK_AccionActual = "Nuevo"
        ' Opens the movement screen in "Nuevo" mode with key 0, and marks it with the string
        ' "Editable" in the second key.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Editable"
        f.ShowDialog()
    End Sub

    Private Sub VouchersToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VouchersToolStripMenuItem1.Click
        ' The year and month are left in VELTEVIK_varnum1 and VELTEVIK_varnum2, so the opened screen can
        ' read the same period that was just checked.
        VELTEVIK_varnum1 = Year(VELTEVIK_Fecha)
        VELTEVIK_varnum2 = Month(VELTEVIK_Fecha)
        VELTEVIK_EstadoPeriodo = Estado_Periodo(VELTEVIK_varnum1, VELTEVIK_varnum2)
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Periodo No encontrado. Debe crearlo")
        Else
            VELTEVIK_AccionActual = "Buscar"
            ' OpenSubForm receives the default FormBContMov instance, not a new object, so every
            ' click passes that same instance.
            OpenSubForm(FormBContMov)
        End If

    End Sub

    Private Sub ComprasToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprasToolStripMenuItem2.Click

        Dim aForm As New Form
        ' aForm ends up pointing at the default FormBContDoc instance. This differs from the
        ' sales, fees and other-purchases handlers, which each build a new FormBContDoc.
        aForm = FormBContDoc
        VELTEVIK_varnum1 = Year(VELTEVIK_Fecha)
        VELTEVIK_varnum2 = Month(VELTEVIK_Fecha)
        ' The period is looked up for the year and month of VELTEVIK_Fecha. For a date in March, the
        ' month passed is 3. An empty state means the period does not exist, and the screen is not
        ' opened.
        VELTEVIK_EstadoPeriodo = Estado_Periodo(VELTEVIK_varnum1, VELTEVIK_varnum2)
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("No existe Periodo Actual.")
        Else
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = "Compras"
            aForm.ShowDialog()
        End If
    End Sub

    Private Sub VentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentasToolStripMenuItem.Click
        Dim f As New FormBContDoc
        ' Follows the same period check as the purchases item. For a date in November,
        ' Estado_Periodo is called with the date's year and 11, and an empty result stops the
        ' screen from opening.
        VELTEVIK_varnum1 = Year(VELTEVIK_Fecha)
        VELTEVIK_varnum2 = Month(VELTEVIK_Fecha)
        VELTEVIK_EstadoPeriodo = Estado_Periodo(VELTEVIK_varnum1, VELTEVIK_varnum2)
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Estado No encontrado.")
        Else
            VELTEVIK_AccionActual = "Buscar"
            ' The key string alone picks the document type. "Compras", "Ventas", "Honorarios" and
            ' "Otras compras" all go to FormBContDoc.
            VELTEVIK_LlaveActual = "Ventas"
            f.ShowDialog()
        End If
    End Sub

    Private Sub HonorariosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HonorariosToolStripMenuItem1.Click
        Dim f As New FormBContDoc
        VELTEVIK_varnum1 = Year(VELTEVIK_Fecha)
        VELTEVIK_varnum2 = Month(VELTEVIK_Fecha)
        VELTEVIK_EstadoPeriodo = Estado_Periodo(VELTEVIK_varnum1, VELTEVIK_varnum2)
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Estado No encontrado.")
        Else
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = "Honorarios"
            f.ShowDialog()
        End If
    End Sub

    Private Sub OtrasComprasToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtrasComprasToolStripMenuItem2.Click
        Dim f As New FormBContDoc
        VELTEVIK_varnum1 = Year(VELTEVIK_Fecha)
        VELTEVIK_varnum2 = Month(VELTEVIK_Fecha)
        VELTEVIK_EstadoPeriodo = Estado_Periodo(VELTEVIK_varnum1, VELTEVIK_varnum2)
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Estado No encontrado.")
        Else
            VELTEVIK_AccionActual = "Buscar"
            ' The key here contains a space, unlike the other document-type strings.
            VELTEVIK_LlaveActual = "Otras compras"
            f.ShowDialog()
        End If
    End Sub

    Private Sub ImportacionDeObraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportacionDeObraToolStripMenuItem.Click

        Dim f As New FormEContTraslado
        ' Opens FormEContTraslado without setting any global or checking the period.
        f.ShowDialog()
    End Sub


End Class
