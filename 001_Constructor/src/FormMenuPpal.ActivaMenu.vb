' Configures the main form's menu strip and a few buttons each time Activa_Menu runs, reading
' shared session values (VELTEVIK_Pais, VELTEVIK_Cliente, VELTEVIK_Usuario and the alias strings)
' and the results of antiguo_Valida_Menu and Valida_Usuario_menu. Option Compare Text applies to
' the whole file, so every string "=" and "<>" here ignores case, while String.Equals calls do
' not. Top-level sections take their Enabled flag from a section name, and the entries beneath
' them from a table keyed by short codes, so each entry's flag is set without regard to its
' parent. Menu texts are then rewritten from aliases, and country-specific entries are removed
' from their dropdowns; nothing in this method adds them back.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets visibility, Enabled state and text of the main-menu entries from the country
    ''' (VELTEVIK_Pais), the client (VELTEVIK_Cliente), the signed-in user and the permission table. Order
    ''' matters: country and client visibility come first, then section and per-code Enabled flags,
    ''' then alias texts, and last the removal of country-specific items. Visible and Enabled are
    ''' set separately, so a permission code cannot show an entry that the visibility rules hide.
    ''' </summary>
    Private Sub Activa_Menu()
        ' Comparing a Nothing string with "<>" treats it as empty, so an unset country counts as
        ' not Mexico and hides both income-tax entries. Under Option Compare Text, "MEXICO" or
        ' "mexico" also counts as Mexico.
        If VELTEVIK_Pais <> "Mexico" Then
            Me.ImpuestoRentToolStripMenuItem.Visible = False
            Me.ImpuestoALaRentaToolStripMenuItem.Visible = False
        Else
            ' Only visibility is decided here. ImpuestoALaRentaToolStripMenuItem still needs code
            ' H39 further down to be enabled, so a Mexican user without H39 sees the entry greyed
            ' out.
            Me.ImpuestoRentToolStripMenuItem.Visible = True
            Me.ImpuestoALaRentaToolStripMenuItem.Visible = True
        End If

        ' Both client tests are evaluated because Or does not short-circuit, and either name
        ' matches in any casing. The five e-invoicing entries share this one visibility rule, and
        ' FacturarGuíasElectronicasToolStripMenuItem is also gated by code N5 later.
        If VELTEVIK_Cliente = "MIROTOR" Or VELTEVIK_Cliente = "PRISARIX" Then

            FacturacionAnticipadaToolStripMenuItem.Visible = True
            InformesToolStripMenuItemDTE.Visible = True
            FacturarGuíasElectronicasToolStripMenuItem.Visible = True
            VentasDTEToolStripMenuItem.Visible = True
            FacturasToolStripMenuItem.Visible = True
        Else
            ' Every other client, including a Nothing client (compared as empty), has the five
            ' entries hidden, whatever permissions are granted below.
            FacturacionAnticipadaToolStripMenuItem.Visible = False
            InformesToolStripMenuItemDTE.Visible = False
            FacturarGuíasElectronicasToolStripMenuItem.Visible = False
            VentasDTEToolStripMenuItem.Visible = False
            FacturasToolStripMenuItem.Visible = False
        End If

        ' Portal invitation, mass mail and quotation entries are shown only for this client. Under
        ' Option Compare Text this also matches the uppercase "TORVEREX" tested further down.
        If VELTEVIK_Cliente = "Torverex" Then
            EnviarInvitacionesPortalToolStripMenuItem.Visible = True
            EnviarMailMasivoToolStripMenuItem.Visible = True
            CotizacionToolStripMenuItem1.Visible = True
        Else
            EnviarInvitacionesPortalToolStripMenuItem.Visible = False
            EnviarMailMasivoToolStripMenuItem.Visible = False
            CotizacionToolStripMenuItem1.Visible = False
        End If

        ' Unlike the test at the top, ToUpper throws NullReferenceException when VELTEVIK_Pais is
        ' Nothing, so VELTEVIK_Pais must be set before this method runs. Option Compare Text already
        ' makes "=" ignore case.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            ' Peru shows its local tax and book entries and hides the upload entry that other
            ' countries keep visible. SubirAPreviredToolStripMenuItem is still gated by L28 and is
            ' removed from its dropdown for Mexico at the end.
            LibroCajaBancosToolStripMenuItem.Visible = True
            Impuesto5taCategoríaToolStripMenuItem.Visible = True
            DetraccionesToolStripMenuItem.Visible = True
            ComprobanteDetraccionesToolStripMenuItem.Visible = True
            SubirAPreviredToolStripMenuItem.Visible = False

            ' These renames and the hiding of the two Tratos entries happen only in this branch.
            ' The Else branch neither resets these texts nor restores Tratos visibility, so
            ' outside Peru they keep whatever values they already had.
            IsapresToolStripMenuItem1.Text = "Seguro Privado"
            ' The alias assignment a few lines below runs after this one for every country, so
            ' VELTEVIK_Alias_Estado_Pago decides the final text of this entry.
            EPagoToolStripMenuItem.Text = "Valorización"
            BalanceGeneralToolStripMenuItem1.Text = "Balance de Comprobación"
            TratosToolStripMenuItem.Visible = False
            TratoCuadToolStripMenuItem.Visible = False

        Else
            ' Outside Peru, including an unset country, the Peru-only entries are hidden and the
            ' upload entry is shown. Mexico later takes that upload entry out of its dropdown
            ' entirely.
            LibroCajaBancosToolStripMenuItem.Visible = False
            Impuesto5taCategoríaToolStripMenuItem.Visible = False
            DetraccionesToolStripMenuItem.Visible = False
            ComprobanteDetraccionesToolStripMenuItem.Visible = False
            SubirAPreviredToolStripMenuItem.Visible = True

        End If

        ' The alias replaces any text set earlier. This item's own Enabled flag is not set in this
        ' method, because code F1 gates SalidaEnPartidaCompletaToolStripMenuItem1, which is a
        ' different item.
        SalidaEnPartidaCompletaToolStripMenuItem.Text = VELTEVIK_AliasBodega
        EPagoToolStripMenuItem.Text = VELTEVIK_Alias_Estado_Pago

        ' Top-level sections are gated by section name through antiguo_Valida_Menu, whose result
        ' is assigned directly to Enabled. The per-code flags set later for entries inside these
        ' sections are assigned independently, so an entry can hold Enabled = True inside a
        ' section whose Enabled is False.
        Me.AdministracionToolStripMenuItem.Enabled = antiguo_Valida_Menu("Administracion")
        Me.TablasToolStripMenuItem.Enabled = antiguo_Valida_Menu("Tablas")
        Me.PresupuestoToolStripMenuItem.Enabled = antiguo_Valida_Menu("Presupuesto")
        Me.IntranetToolStripMenuItem.Enabled = antiguo_Valida_Menu("Intranet")
        Me.ObrasToolStripMenuItem2.Enabled = antiguo_Valida_Menu("Obras")
        Me.ComprasToolStripMenuItem.Enabled = antiguo_Valida_Menu("Compras")
        Me.DocumentosToolStripMenuItem.Enabled = antiguo_Valida_Menu("Documentos")
        Me.CostosObraToolStripMenuItem.Enabled = antiguo_Valida_Menu("Costos Obra")
        Me.AvanceToolStripMenuItem.Enabled = antiguo_Valida_Menu("Avance")
        Me.ContabilidadToolStripMenuItem.Enabled = antiguo_Valida_Menu("Contabilidad")
        Me.RemuneracionesToolStripMenuItem1.Enabled = antiguo_Valida_Menu("Remuneraciones")
        Me.VentaInmobiliaríaToolStripMenuItem.Enabled = antiguo_Valida_Menu("Venta Inmob.")
        Me.DTEToolStripMenuItem.Enabled = antiguo_Valida_Menu("Fact.Electronica")
        Me.AyudaToolStripMenuItem1.Enabled = antiguo_Valida_Menu("Ayuda")

        ' ToolStripMenuItem9 is gated by the section name "Ventas", while the entries for codes V1
        ' to V19 below use the per-code table.
        Me.ToolStripMenuItem9.Enabled = antiguo_Valida_Menu("Ventas")
        ' GeneradorDeInformesToolStripMenuItem is assigned Enabled again from code O1 further
        ' down. That later assignment overwrites this one, so O1 decides its final state.
        Me.GeneradorDeInformesToolStripMenuItem.Enabled = antiguo_Valida_Menu("G.Informes")

        ' M holds the per-code permission table. As used below, its keys are a section letter
        ' followed by a number, such as "A4" or "H8".
        Dim M As System.Collections.Hashtable

        M = Valida_Menu()
        M.Clear()
        ' Every per-code flag after this point reads the table returned by Valida_Usuario_menu,
        ' not the one returned by Valida_Menu above.
        M = Valida_Usuario_menu()
        ' IIf evaluates both branches, and a Hashtable returns Nothing for a missing key, so this
        ' lookup never throws. If "A4" is absent, the result is 0, which converts to False and
        ' disables the button. If M maps "A4" to True, the button is enabled.
        ButtonCambioClave.Enabled = IIf(M.ContainsKey("A4"), M.Item("A4"), 0)
        ' ButtonPeriodosCont shares code H8 with PeriodoContableToolStripMenuItem and
        ' PeriodosToolStripMenuItem, so H8 switches all three together. Likewise, A4 above also
        ' gates CambioDeClaveToolStripMenuItem1.
        ButtonPeriodosCont.Enabled = IIf(M.ContainsKey("H8"), M.Item("H8"), 0)

        ' IIf with True and False just returns the result of the test. Under Option Compare Text
        ' the comparison ignores case, so any casing of that client name shows the button.
        Me.btnadmtipodoc.Visible = IIf(VELTEVIK_Cliente = "TORVEREX", True, False)

        ' Each administration entry uses its own A code, except UsuariosToolStripMenuItem1 and
        ' UnPermisoYSusUsuariosToolStripMenuItem, which share A3.
        Me.EmpresasToolStripMenuItem.Enabled = IIf(M.ContainsKey("A1"), M.Item("A1"), 0)
        Me.OpcionesToolStripMenuItem.Enabled = IIf(M.ContainsKey("A2"), M.Item("A2"), 0)
        Me.UsuariosToolStripMenuItem1.Enabled = IIf(M.ContainsKey("A3"), M.Item("A3"), 0)
        Me.UnPermisoYSusUsuariosToolStripMenuItem.Enabled = IIf(M.ContainsKey("A3"), M.Item("A3"), 0)
        Me.CambioDeClaveToolStripMenuItem1.Enabled = IIf(M.ContainsKey("A4"), M.Item("A4"), 0)
        Me.PerfilesToolStripMenuItem.Enabled = IIf(M.ContainsKey("A5"), M.Item("A5"), 0)
        Me.AprobadoresConveniosToolStripMenuItem.Enabled = IIf(M.ContainsKey("A6"), M.Item("A6"), 0)
        Me.AprobadoresDocumTribuContabilidadToolStripMenuItem.Enabled = IIf(M.ContainsKey("A7"), M.Item("A7"), 0)
        Me.CambioAutomaticoDeClavesToolStripMenuItem.Enabled = IIf(M.ContainsKey("A8"), M.Item("A8"), 0)

        ' This entry sits among the A codes but is gated by H8, the same code used for the
        ' accounting-period button and PeriodosToolStripMenuItem.
        Me.PeriodoContableToolStripMenuItem.Enabled = IIf(M.ContainsKey("H8"), M.Item("H8"), 0)
        Me.DecimalesToolStripMenuItem.Enabled = IIf(M.ContainsKey("A9"), M.Item("A9"), 0)
        Me.SoporteSupervisorToolStripMenuItem.Enabled = IIf(M.ContainsKey("A10"), M.Item("A10"), 0)

        ' Codes are matched to entries one by one, not by position. Gaps and out-of-order numbers,
        ' such as B36 next to B1 and B7, are expected.
        Me.PersonasToolStripMenuItem1.Enabled = IIf(M.ContainsKey("B1"), M.Item("B1"), 0)
        Me.TipoDeSucursalToolStripMenuItem.Enabled = IIf(M.ContainsKey("B7"), M.Item("B7"), 0)
        ' MutualesToolStripMenuItem (B36) and MutualesToolStripMenuItem1 (B54) are separate items
        ' with separate codes. Only the key with suffix 1 is removed for Mexico at the end.
        Me.MutualesToolStripMenuItem.Enabled = IIf(M.ContainsKey("B36"), M.Item("B36"), 0)


        Me.RecursosToolStripMenuItem1.Enabled = IIf(M.ContainsKey("B9"), M.Item("B9"), 0)
        Me.ClasesDeRecursoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B10"), M.Item("B10"), 0)
        Me.TiposDeCostoRecursoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B11"), M.Item("B11"), 0)
        Me.UnidadesDeEmbalajeToolStripMenuItem.Enabled = IIf(M.ContainsKey("B12"), M.Item("B12"), 0)
        Me.UrgenciaToolStripMenuItem.Enabled = IIf(M.ContainsKey("B13"), M.Item("B13"), 0)


        Me.GruposPartidasToolStripMenuItem1.Enabled = IIf(M.ContainsKey("B14"), M.Item("B14"), 0)
        Me.PorcentajesDePartidaToolStripMenuItem.Enabled = IIf(M.ContainsKey("B15"), M.Item("B15"), 0)
        Me.UnidadesDePartidaToolStripMenuItem.Enabled = IIf(M.ContainsKey("B16"), M.Item("B16"), 0)
        Me.UnidadDeAreaPresupuestoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B39"), M.Item("B39"), 0)

        Me.MonedasToolStripMenuItem.Enabled = IIf(M.ContainsKey("B20"), M.Item("B20"), 0)
        Me.FormasDePagoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B21"), M.Item("B21"), 0)
        Me.OpcionesDePagoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B38"), M.Item("B38"), 0)
        Me.BancosToolStripMenuItem.Enabled = IIf(M.ContainsKey("B22"), M.Item("B22"), 0)
        Me.TargetasDeCreditoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B23"), M.Item("B23"), 0)
        Me.UbicacionDocumentosToolStripMenuItem.Enabled = IIf(M.ContainsKey("B24"), M.Item("B24"), 0)
        Me.ParidadesToolStripMenuItem.Enabled = IIf(M.ContainsKey("B25"), M.Item("B25"), 0)
        Me.PlanDeCuentasToolStripMenuItem.Enabled = IIf(M.ContainsKey("B27"), M.Item("B27"), 0)
        Me.ImpuestosToolStripMenuItem.Enabled = IIf(M.ContainsKey("B28"), M.Item("B28"), 0)
        Me.CentrosDeResultadoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B29"), M.Item("B29"), 0)
        Me.TipodDeDocumentoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B37"), M.Item("B37"), 0)
        Me.TiposParaBalanceClasToolStripMenuItem.Enabled = IIf(M.ContainsKey("B55"), M.Item("B55"), 0)


        Me.PlanDeCuentasDeIFRSToolStripMenuItem.Enabled = IIf(M.ContainsKey("B30"), M.Item("B30"), 0)
        Me.UtilidadesToolStripMenuItem.Enabled = IIf(M.ContainsKey("B40"), M.Item("B40"), 0)
        ' CodINEToolStripMenuItem is removed from its dropdown for Mexico at the end, so B46 only
        ' has a visible effect in other countries.
        Me.CodINEToolStripMenuItem.Enabled = IIf(M.ContainsKey("B46"), M.Item("B46"), 0)
        Me.IPCToolStripMenuItem.Enabled = IIf(M.ContainsKey("B59"), M.Item("B59"), 0)
        Me.CargosToolStripMenuItem.Enabled = IIf(M.ContainsKey("B44"), M.Item("B44"), 0)
        Me.AtributosToolStripMenuItem.Enabled = IIf(M.ContainsKey("B45"), M.Item("B45"), 0)
        Me.EstudiosToolStripMenuItem.Enabled = IIf(M.ContainsKey("B42"), M.Item("B42"), 0)
        Me.DetalleBilletesYMonedasToolStripMenuItem.Enabled = IIf(M.ContainsKey("B47"), M.Item("B47"), 0)
        Me.MutualesToolStripMenuItem1.Enabled = IIf(M.ContainsKey("B54"), M.Item("B54"), 0)
        Me.CausalesFiniquitoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B43"), M.Item("B43"), 0)


        Me.TipoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B48"), M.Item("B48"), 0)
        Me.TipoEntragaValeVistaToolStripMenuItem.Enabled = IIf(M.ContainsKey("B50"), M.Item("B50"), 0)
        Me.AreaDeTrabajoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B51"), M.Item("B51"), 0)
        Me.TipoEfectivoToolStripMenuItem.Enabled = IIf(M.ContainsKey("B49"), M.Item("B49"), 0)
        ' This is the B57 entry. MovimientosDelPersonalToolStripMenuItem2, gated by L22, is a
        ' different item. The keys for this line and the next five lines (B57, B60, B61, B62, B58,
        ' B41) are all removed for Mexico at the end, where their flags then show nothing.
        Me.MovimientosDelPersonalToolStripMenuItem.Enabled = IIf(M.ContainsKey("B57"), M.Item("B57"), 0)
        Me.InstitucionesAPVToolStripMenuItem.Enabled = IIf(M.ContainsKey("B60"), M.Item("B60"), 0)
        Me.CódigosCajasExRégimenToolStripMenuItem.Enabled = IIf(M.ContainsKey("B61"), M.Item("B61"), 0)
        Me.CódigosCajasExRégDesahucioToolStripMenuItem.Enabled = IIf(M.ContainsKey("B62"), M.Item("B62"), 0)
        Me.PagadoresSubsidioToolStripMenuItem.Enabled = IIf(M.ContainsKey("B58"), M.Item("B58"), 0)
        Me.ToolStripMenuItem2.Enabled = IIf(M.ContainsKey("B41"), M.Item("B41"), 0)

        ' Each C code gates one budget entry, except C6, which gates two.
        Me.PresupuestoToolStripMenuItem1.Enabled = IIf(M.ContainsKey("C1"), M.Item("C1"), 0)
        Me.PartidasToolStripMenuItem2.Enabled = IIf(M.ContainsKey("C2"), M.Item("C2"), 0)
        Me.EditarIPArtidaToolStripMenuItem.Enabled = IIf(M.ContainsKey("C3"), M.Item("C3"), 0)
        ' This entry is enabled for every user with no permission lookup, so no entry in the table
        ' can disable it.
        Me.AbrirCerrarIPartidaToolStripMenuItem.Enabled = True
        Me.EstadosIniciosDePartidaToolStripMenuItem.Enabled = IIf(M.ContainsKey("C8"), M.Item("C8"), 0)

        Me.EspecificacionesTecnicasToolStripMenuItem.Enabled = IIf(M.ContainsKey("C4"), M.Item("C4"), 0)
        Me.AprobacionDeInicPartidaToolStripMenuItem1.Enabled = IIf(M.ContainsKey("C7"), M.Item("C7"), 0)
        Me.UbicacionesToolStripMenuItem.Enabled = IIf(M.ContainsKey("C5"), M.Item("C5"), 0)
        ' PresupuestosToolStripMenuItem and PartidasToolStripMenuItem1 share C6 and are always
        ' enabled or disabled together.
        Me.PresupuestosToolStripMenuItem.Enabled = IIf(M.ContainsKey("C6"), M.Item("C6"), 0)
        Me.PartidasToolStripMenuItem1.Enabled = IIf(M.ContainsKey("C6"), M.Item("C6"), 0)
        Me.EstadisticasDePresupuestosToolStripMenuItem.Enabled = IIf(M.ContainsKey("C9"), M.Item("C9"), 0)

        Me.SolicitudDeRecursosToolStripMenuItem.Enabled = IIf(M.ContainsKey("D1"), M.Item("D1"), 0)
        Me.SolicitudDeCotizacionToolStripMenuItem.Enabled = IIf(M.ContainsKey("D2"), M.Item("D2"), 0)
        Me.OrdenDeCompraToolStripMenuItem.Enabled = IIf(M.ContainsKey("D4"), M.Item("D4"), 0)
        Me.ConvenioDeCompraToolStripMenuItem.Enabled = IIf(M.ContainsKey("D5"), M.Item("D5"), 0)
        Me.PptoPedidoCompradoRecibidoToolStripMenuItem.Enabled = IIf(M.ContainsKey("D6"), M.Item("D6"), 0)
        Me.GestiónDeComprasToolStripMenuItem.Enabled = IIf(M.ContainsKey("D10"), M.Item("D10"), 0)

        ' Code D7 gates four report entries at once. OrdenesDeCompraToolStripMenuItem1 below is a
        ' different item, gated by D12.
        Me.GeneralesDeCompraToolStripMenuItem.Enabled = IIf(M.ContainsKey("D7"), M.Item("D7"), 0)
        Me.SolicitudesDeRecursoToolStripMenuItem.Enabled = IIf(M.ContainsKey("D7"), M.Item("D7"), 0)
        Me.SolicitudesDeCotizacionToolStripMenuItem.Enabled = IIf(M.ContainsKey("D7"), M.Item("D7"), 0)
        Me.OrdenesDeCompraToolStripMenuItem.Enabled = IIf(M.ContainsKey("D7"), M.Item("D7"), 0)
        Me.OrdenesDeCompraToolStripMenuItem1.Enabled = IIf(M.ContainsKey("D12"), M.Item("D12"), 0)
        Me.OCompraMaquinariaToolStripMenuItem.Enabled = IIf(M.ContainsKey("D13"), M.Item("D13"), 0)
        Me.UtilidadesToolStripMenuItem2.Enabled = IIf(M.ContainsKey("D9"), M.Item("D9"), 0)
        Me.BuscadorUniversalToolStripMenuItem.Enabled = IIf(M.ContainsKey("D14"), M.Item("D14"), 0)

        Me.DocumentosDeCompraToolStripMenuItem.Enabled = IIf(M.ContainsKey("E3"), M.Item("E3"), 0)
        Me.DespachoDeToolStripMenuItem.Enabled = IIf(M.ContainsKey("E6"), M.Item("E6"), 0)
        Me.Informes2ToolStripMenuItem.Enabled = IIf(M.ContainsKey("E5"), M.Item("E5"), 0)
        Me.UtilidadesToolStripMenuItem3.Enabled = IIf(M.ContainsKey("E8"), M.Item("E8"), 0)
        Me.DocumentosDeCompraEmpresaToolStripMenuItem.Enabled = IIf(M.ContainsKey("E9"), M.Item("E9"), 0)

        ' F40 comes before F1 here, so the order follows the menu layout, not the code numbers.
        Me.AnalisisDeRecursosDeBodegaToolStripMenuItem.Enabled = IIf(M.ContainsKey("F40"), M.Item("F40"), 0)
        Me.SalidaEnPartidaCompletaToolStripMenuItem1.Enabled = IIf(M.ContainsKey("F1"), M.Item("F1"), 0)
        Me.SalidaEnVariasUbicacionesToolStripMenuItem1.Enabled = IIf(M.ContainsKey("F2"), M.Item("F2"), 0)
        ' F5 gates three entries: this one, DevolucionABodegaToolStripMenuItem and
        ' SAlidaBodegaPetroleoToolStripMenuItem further down. F4 and F6 likewise pair each
        ' outgoing entry with its matching return entry.
        Me.SalidasABodegaToolStripMenuItem1.Enabled = IIf(M.ContainsKey("F5"), M.Item("F5"), 0)
        Me.DevolucionABodegaToolStripMenuItem.Enabled = IIf(M.ContainsKey("F5"), M.Item("F5"), 0)
        Me.SalidasADescuentoToolStripMenuItem1.Enabled = IIf(M.ContainsKey("F4"), M.Item("F4"), 0)
        Me.DevolucionDescuentoToolStripMenuItem1.Enabled = IIf(M.ContainsKey("F4"), M.Item("F4"), 0)
        Me.PrestamosAPersonasToolStripMenuItem1.Enabled = IIf(M.ContainsKey("F6"), M.Item("F6"), 0)
        Me.DevolucionPrestamosAPersonasToolStripMenuItem1.Enabled = IIf(M.ContainsKey("F6"), M.Item("F6"), 0)

        Me.TransferenciaAOtrasObrasToolStripMenuItem.Enabled = IIf(M.ContainsKey("F7"), M.Item("F7"), 0)
        Me.RecepcionDeOtrasObrasToolStripMenuItem1.Enabled = IIf(M.ContainsKey("F8"), M.Item("F8"), 0)
        Me.InformesToolStripMenuItem3.Enabled = IIf(M.ContainsKey("F9"), M.Item("F9"), 0)

        Me.UtilidadesToolStripMenuItem1.Enabled = IIf(M.ContainsKey("F31"), M.Item("F31"), 0)
        Me.SAlidaBodegaPetroleoToolStripMenuItem.Enabled = IIf(M.ContainsKey("F5"), M.Item("F5"), 0)

        ' F11 gates both this entry and TCtratoToolStripMenuItem below. TratosToolStripMenuItem,
        ' which is hidden in Peru, is a different item with no Enabled flag in this method.
        Me.TratosToolStripMenuItem1.Enabled = IIf(M.ContainsKey("F11"), M.Item("F11"), 0)
        Me.ResumenToolStripMenuItem.Enabled = IIf(M.ContainsKey("F12"), M.Item("F12"), 0)
        Me.TraterosEnObraToolStripMenuItem.Enabled = IIf(M.ContainsKey("F27"), M.Item("F27"), 0)
        Me.InformesToolStripMenuItem5.Enabled = IIf(M.ContainsKey("F13"), M.Item("F13"), 0)
        Me.UtilidadesToolStripMenuItem4.Enabled = IIf(M.ContainsKey("F32"), M.Item("F32"), 0)
        Me.TCCuadrillaToolStripMenuItem.Enabled = IIf(M.ContainsKey("F36"), M.Item("F36"), 0)
        Me.TCtratoToolStripMenuItem.Enabled = IIf(M.ContainsKey("F11"), M.Item("F11"), 0)
        Me.DescuentoSueldosBaseToolStripMenuItem.Enabled = IIf(M.ContainsKey("F37"), M.Item("F37"), 0)

        Me.AdministracionEPToolStripMenuItem.Enabled = IIf(M.ContainsKey("F18"), M.Item("F18"), 0)
        Me.InformesToolStripMenuItem6.Enabled = IIf(M.ContainsKey("F38"), M.Item("F38"), 0)
        Me.InformeDeControlEPToolStripMenuItem.Enabled = IIf(M.ContainsKey("F50"), M.Item("F50"), 0)

        Me.UtilidadesToolStripMenuItem5.Enabled = IIf(M.ContainsKey("F33"), M.Item("F33"), 0)
        Me.ConfiguraContratoToolStripMenuItem.Enabled = IIf(M.ContainsKey("F44"), M.Item("F44"), 0)
        Me.IngresoDeMaquinariaToolStripMenuItem.Enabled = IIf(M.ContainsKey("F21"), M.Item("F21"), 0)
        Me.InformesToolStripMenuItem12.Enabled = IIf(M.ContainsKey("F25"), M.Item("F25"), 0)
        Me.AnticiposProveedoresToolStripMenuItem.Enabled = IIf(M.ContainsKey("F26"), M.Item("F26"), 0)

        Me.EmpleadosEnObraToolStripMenuItem.Enabled = IIf(M.ContainsKey("F28"), M.Item("F28"), 0)
        Me.DescargaRemuneracionesToolStripMenuItem.Enabled = IIf(M.ContainsKey("F29"), M.Item("F29"), 0)
        Me.UtilidadesToolStripMenuItem6.Enabled = IIf(M.ContainsKey("F34"), M.Item("F34"), 0)
        Me.CentralizacionACostoToolStripMenuItem.Enabled = IIf(M.ContainsKey("F30"), M.Item("F30"), 0)

        Me.InformesToolStripMenuItem8.Enabled = IIf(M.ContainsKey("F35"), M.Item("F35"), 0)

        ' F39 gates both this entry and the one on the next line.
        Me.ConsumosPorUbicacionToolStripMenuItem.Enabled = IIf(M.ContainsKey("F39"), M.Item("F39"), 0)
        Me.GastosPorAreaPartidaToolStripMenuItem.Enabled = IIf(M.ContainsKey("F39"), M.Item("F39"), 0)
        Me.GastosPorObraToolStripMenuItem.Enabled = IIf(M.ContainsKey("F51"), M.Item("F51"), 0)

        ' AvanceToolStripMenuItem1 and AvanceConPorGastarToolStripMenuItem share G1. The Visible
        ' flag of AvanceToolStripMenuItem1 is set by country at the end, so G1 has no visible
        ' effect on it in Mexico.
        Me.AvanceToolStripMenuItem1.Enabled = IIf(M.ContainsKey("G1"), M.Item("G1"), 0)
        Me.AvanceConPorGastarToolStripMenuItem.Enabled = IIf(M.ContainsKey("G1"), M.Item("G1"), 0)
        Me.GestiónDeCostosToolStripMenuItem1.Enabled = IIf(M.ContainsKey("G5"), M.Item("G5"), 0)
        Me.UtilidadesDeAvanceToolStripMenuItem.Enabled = IIf(M.ContainsKey("G4"), M.Item("G4"), 0)
        Me.DashBoardPBIToolStripMenuItem.Enabled = IIf(M.ContainsKey("G6"), M.Item("G6"), 0)
        Me.DashGestionComprasToolStripMenuItem.Enabled = IIf(M.ContainsKey("G7"), M.Item("G7"), 0)
        Me.DashGestionCostosToolStripMenuItem.Enabled = IIf(M.ContainsKey("G8"), M.Item("G8"), 0)

        ' H1 gates all three voucher entries, including the mass-voucher entry, which has no
        ' visibility rule of its own in this method.
        Me.VouchersToolStripMenuItem1.Enabled = IIf(M.ContainsKey("H1"), M.Item("H1"), 0)
        Me.VouchersMasivosToolStripMenuItem.Enabled = IIf(M.ContainsKey("H1"), M.Item("H1"), 0)
        Me.VouchersMasivosTorverexToolStripMenuItem.Enabled = IIf(M.ContainsKey("H1"), M.Item("H1"), 0)

        Me.ComprasToolStripMenuItem2.Enabled = IIf(M.ContainsKey("H2"), M.Item("H2"), 0)
        Me.VentasToolStripMenuItem.Enabled = IIf(M.ContainsKey("H3"), M.Item("H3"), 0)
        Me.HonorariosToolStripMenuItem1.Enabled = IIf(M.ContainsKey("H4"), M.Item("H4"), 0)
        Me.OtrasComprasToolStripMenuItem2.Enabled = IIf(M.ContainsKey("H5"), M.Item("H5"), 0)

        Me.LibroBoletasDeVentaToolStripMenuItem.Enabled = IIf(M.ContainsKey("H26"), M.Item("H26"), 0)

        Me.AprobacionLibrosAuxiliaresToolStripMenuItem.Enabled = IIf(M.ContainsKey("H11"), M.Item("H11"), 0)
        Me.ImportacionDeObraToolStripMenuItem.Enabled = IIf(M.ContainsKey("H6"), M.Item("H6"), 0)
        Me.ConciliacionBancariaToolStripMenuItem.Enabled = IIf(M.ContainsKey("H7"), M.Item("H7"), 0)
        ' H14 gates both balance entries, this one and BalanceGeneralToolStripMenuItem2. This one
        ' is also renamed in Peru.
        Me.BalanceGeneralToolStripMenuItem1.Enabled = IIf(M.ContainsKey("H14"), M.Item("H14"), 0)
        Me.BalancePorCResultadoToolStripMenuItem.Enabled = IIf(M.ContainsKey("H16"), M.Item("H16"), 0)
        Me.BalanceEResultadosToolStripMenuItem.Enabled = IIf(M.ContainsKey("H23"), M.Item("H23"), 0)
        ' H18 (this entry and LibroMayorToolStripMenuItem1), H17 (the two account-analysis
        ' entries) and H19 (the two book entries below) each gate a pair of items.
        Me.LiborMayorToolStripMenuItem.Enabled = IIf(M.ContainsKey("H18"), M.Item("H18"), 0)
        Me.AnalisisDeCuentasToolStripMenuItem.Enabled = IIf(M.ContainsKey("H17"), M.Item("H17"), 0)
        Me.AnálisisDeCuentasConCRToolStripMenuItem.Enabled = IIf(M.ContainsKey("H17"), M.Item("H17"), 0)

        Me.NóminaDePagosToolStripMenuItem1.Enabled = IIf(M.ContainsKey("H24"), M.Item("H24"), 0)

        Me.BalanceGeneralToolStripMenuItem2.Enabled = IIf(M.ContainsKey("H14"), M.Item("H14"), 0)
        Me.LibroMayorToolStripMenuItem1.Enabled = IIf(M.ContainsKey("H18"), M.Item("H18"), 0)
        Me.LibroDiarioToolStripMenuItem2.Enabled = IIf(M.ContainsKey("H19"), M.Item("H19"), 0)
        Me.LibrosAuxiliaresToolStripMenuItem1.Enabled = IIf(M.ContainsKey("H19"), M.Item("H19"), 0)

        ' This is the third use of H8, after the accounting-period button and
        ' PeriodoContableToolStripMenuItem.
        Me.PeriodosToolStripMenuItem.Enabled = IIf(M.ContainsKey("H8"), M.Item("H8"), 0)
        Me.VouchersDeAperturaToolStripMenuItem.Enabled = IIf(M.ContainsKey("H12"), M.Item("H12"), 0)
        Me.ParametrosAnualesToolStripMenuItem.Enabled = IIf(M.ContainsKey("H9"), M.Item("H9"), 0)
        Me.ConfigurarEResultadosToolStripMenuItem.Enabled = IIf(M.ContainsKey("H15"), M.Item("H15"), 0)
        Me.ReasignacionCResultadosToolStripMenuItem.Enabled = IIf(M.ContainsKey("H20"), M.Item("H20"), 0)

        Me.CalendarioDePagosToolStripMenuItem.Enabled = IIf(M.ContainsKey("H21"), M.Item("H21"), 0)
        Me.CreditoClientesToolStripMenuItem.Enabled = IIf(M.ContainsKey("H27"), M.Item("H27"), 0)
        Me.DocumentosPendientesClientesToolStripMenuItem.Enabled = IIf(M.ContainsKey("H28"), M.Item("H28"), 0)
        Me.LibNEDocObraToolStripMenuItem.Enabled = IIf(M.ContainsKey("H29"), M.Item("H29"), 0)
        Me.AnalisisDeCuentaToolStripMenuItem1.Enabled = IIf(M.ContainsKey("H30"), M.Item("H30"), 0)

        Me.CorrelativoDeChequesToolStripMenuItem.Enabled = IIf(M.ContainsKey("H31"), M.Item("H31"), 0)

        Me.DeclaracionesYCertificadosToolStripMenuItem.Enabled = IIf(M.ContainsKey("H32"), M.Item("H32"), 0)
        Me.SaldoBancosXCRToolStripMenuItem.Enabled = IIf(M.ContainsKey("H33"), M.Item("H33"), 0)
        Me.ImpresiónDeFoliosToolStripMenuItem.Enabled = IIf(M.ContainsKey("H34"), M.Item("H34"), 0)
        Me.ImportaLibroComprasToolStripMenuItem.Enabled = IIf(M.ContainsKey("H35"), M.Item("H35"), 0)
        Me.ImportaLibroVentasToolStripMenuItem.Enabled = IIf(M.ContainsKey("H36"), M.Item("H36"), 0)
        Me.ConciliaciónSIIComprasToolStripMenuItem.Enabled = IIf(M.ContainsKey("H37"), M.Item("H37"), 0)
        Me.ConciliaciónSIIVentasToolStripMenuItem.Enabled = IIf(M.ContainsKey("H38"), M.Item("H38"), 0)
        ' This flag only matters in Mexico, because the country test at the top hides the entry
        ' everywhere else. ImpuestoRentToolStripMenuItem gets a Visible flag but no Enabled flag
        ' in this method.
        Me.ImpuestoALaRentaToolStripMenuItem.Enabled = IIf(M.ContainsKey("H39"), M.Item("H39"), 0)
        Me.RevisiónDeRegistrosContablesToolStripMenuItem.Enabled = IIf(M.ContainsKey("H40"), M.Item("H40"), 0)
        Me.ComparaContabilidadToolStripMenuItem.Enabled = IIf(M.ContainsKey("H41"), M.Item("H41"), 0)
        Me.DocumentosCobrarToolStripMenuItem.Enabled = IIf(M.ContainsKey("H42"), M.Item("H42"), 0)

        ' Both detracción entries are visible only in Peru, from the country block, so H43 and H44
        ' have a visible effect only there.
        Me.DetraccionesToolStripMenuItem.Enabled = IIf(M.ContainsKey("H43"), M.Item("H43"), 0)
        Me.ComprobanteDetraccionesToolStripMenuItem.Enabled = IIf(M.ContainsKey("H44"), M.Item("H44"), 0)
        Me.RegistroBoletaDeGarantíaToolStripMenuItem.Enabled = IIf(M.ContainsKey("H45"), M.Item("H45"), 0)

        ' ObrasToolStripMenuItem1 is gated by I1 and later renamed with the alias.
        Me.ObrasToolStripMenuItem1.Enabled = IIf(M.ContainsKey("I1"), M.Item("I1"), 0)
        Me.DocumentosDeObraToolStripMenuItem.Enabled = IIf(M.ContainsKey("I2"), M.Item("I2"), 0)
        Me.ActividadesToolStripMenuItem1.Enabled = IIf(M.ContainsKey("I3"), M.Item("I3"), 0)

        ' K1 gates IntranetToolStripMenuItem1, which is separate from the top-level
        ' IntranetToolStripMenuItem gated by the section name "Intranet".
        Me.IntranetToolStripMenuItem1.Enabled = IIf(M.ContainsKey("K1"), M.Item("K1"), 0)
        Me.VariablesToolStripMenuItem.Enabled = IIf(M.ContainsKey("L2"), M.Item("L2"), 0)
        Me.VariablesObligadasToolStripMenuItem.Enabled = IIf(M.ContainsKey("L3"), M.Item("L3"), 0)
        Me.VistaIngresoVariablesToolStripMenuItem.Enabled = IIf(M.ContainsKey("L5"), M.Item("L5"), 0)
        Me.AtribucionesUsuariosToolStripMenuItem1.Enabled = IIf(M.ContainsKey("L6"), M.Item("L6"), 0)
        Me.InformesToolStripMenuItem10.Enabled = IIf(M.ContainsKey("L7"), M.Item("L7"), 0)
        Me.ContratosToolStripMenuItem1.Enabled = IIf(M.ContainsKey("L8"), M.Item("L8"), 0)
        Me.LiquidacionesToolStripMenuItem.Enabled = IIf(M.ContainsKey("L9"), M.Item("L9"), 0)

        Me.FiniquitoToolStripMenuItem.Enabled = IIf(M.ContainsKey("L45"), M.Item("L45"), 0)
        Me.CalendarioLabroralToolStripMenuItem.Enabled = IIf(M.ContainsKey("L46"), M.Item("L46"), 0)

        ' This L35 entry is removed from RemuneracionesToolStripMenuItem1 for Mexico at the end.
        Me.IngresoPrefichaToolStripMenuItem.Enabled = IIf(M.ContainsKey("L35"), M.Item("L35"), 0)

        Me.INGRESOToolStripMenuItem.Enabled = IIf(M.ContainsKey("L10"), M.Item("L10"), 0)
        Me.CrearNuevoPeríodoToolStripMenuItem.Enabled = IIf(M.ContainsKey("L12"), M.Item("L12"), 0)
        Me.EditarPeríodoToolStripMenuItem.Enabled = IIf(M.ContainsKey("L13"), M.Item("L13"), 0)
        Me.ConstantesDelMesToolStripMenuItem.Enabled = IIf(M.ContainsKey("L15"), M.Item("L15"), 0)

        Me.ImpuestoUnicoToolStripMenuItem.Enabled = IIf(M.ContainsKey("L16"), M.Item("L16"), 0)
        ' AFPToolStripMenuItem2 and IsapresToolStripMenuItem1 are removed from
        ' ValoresDelMesToolStripMenuItem for Mexico. IsapresToolStripMenuItem1 is also renamed in
        ' Peru.
        Me.AFPToolStripMenuItem2.Enabled = IIf(M.ContainsKey("L17"), M.Item("L17"), 0)
        Me.IsapresToolStripMenuItem1.Enabled = IIf(M.ContainsKey("L18"), M.Item("L18"), 0)

        Me.NóminasToolStripMenuItem.Enabled = IIf(M.ContainsKey("L20"), M.Item("L20"), 0)
        Me.IngresoDatosAFichaToolStripMenuItem.Enabled = IIf(M.ContainsKey("L21"), M.Item("L21"), 0)
        Me.MovimientosDelPersonalToolStripMenuItem2.Enabled = IIf(M.ContainsKey("L22"), M.Item("L22"), 0)

        Me.ProcesoCálculoToolStripMenuItem1.Enabled = IIf(M.ContainsKey("L23"), M.Item("L23"), 0)
        Me.EmisiónDeLiquidacionesToolStripMenuItem.Enabled = IIf(M.ContainsKey("L24"), M.Item("L24"), 0)
        Me.EmisiónDeEstadosDePagoToolStripMenuItem.Enabled = IIf(M.ContainsKey("L25"), M.Item("L25"), 0)
        Me.NóminaDePagoToolStripMenuItem.Enabled = IIf(M.ContainsKey("L26"), M.Item("L26"), 0)
        Me.CentralizarToolStripMenuItem.Enabled = IIf(M.ContainsKey("L27"), M.Item("L27"), 0)

        ' Peru hides this entry and Mexico removes it, so L28 can show an enabled entry only in
        ' the remaining countries.
        Me.SubirAPreviredToolStripMenuItem.Enabled = IIf(M.ContainsKey("L28"), M.Item("L28"), 0)

        Me.CierreMesToolStripMenuItem1.Enabled = IIf(M.ContainsKey("L29"), M.Item("L29"), 0)

        Me.InformesToolStripMenuItem11.Enabled = IIf(M.ContainsKey("L30"), M.Item("L30"), 0)
        Me.AnalisisPrevisionalToolStripMenuItem.Enabled = IIf(M.ContainsKey("L38"), M.Item("L38"), 0)
        Me.AnalisisPrevisionalDetalladoToolStripMenuItem.Enabled = IIf(M.ContainsKey("L39"), M.Item("L39"), 0)
        Me.ListadoGeneralDeFichasToolStripMenuItem.Enabled = IIf(M.ContainsKey("L40"), M.Item("L40"), 0)

        Me.ProvisiónDeFiniquitoToolStripMenuItem.Enabled = IIf(M.ContainsKey("L41"), M.Item("L41"), 0)
        Me.VacacionesToolStripMenuItem.Enabled = IIf(M.ContainsKey("L47"), M.Item("L47"), 0)

        Me.CambioCentroResultadoToolStripMenuItem.Enabled = IIf(M.ContainsKey("L31"), M.Item("L31"), 0)
        Me.PeríodoRemuneracionesToolStripMenuItem.Enabled = IIf(M.ContainsKey("L32"), M.Item("L32"), 0)
        Me.RevisiónCalculoToolStripMenuItem.Enabled = IIf(M.ContainsKey("L33"), M.Item("L33"), 0)
        Me.BusquedaXRutToolStripMenuItem.Enabled = IIf(M.ContainsKey("L36"), M.Item("L36"), 0)

        Me.EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem.Enabled = IIf(M.ContainsKey("L48"), M.Item("L48"), 0)
        Me.InformeINEToolStripMenuItem.Enabled = IIf(M.ContainsKey("L49"), M.Item("L49"), 0)
        ' String.Equals compares ordinally and ignores Option Compare Text, so ToUpper is what
        ' makes "Chile" or "chile" match. For example, "chile" becomes "CHILE" and the entry is
        ' shown.
        Me.InformeINEToolStripMenuItem.Visible = IIf(VELTEVIK_Pais.ToUpper.Equals("CHILE"), True, False)

        ' The codes M1 to M31, except M22, each gate exactly one entry, and none is shared.
        Me.ClasesToolStripMenuItem.Enabled = IIf(M.ContainsKey("M1"), M.Item("M1"), 0)
        Me.ParametrosRecursosToolStripMenuItem.Enabled = IIf(M.ContainsKey("M2"), M.Item("M2"), 0)
        Me.ParametrosProyectosToolStripMenuItem.Enabled = IIf(M.ContainsKey("M3"), M.Item("M3"), 0)
        Me.ParametrosCotizaciónToolStripMenuItem.Enabled = IIf(M.ContainsKey("M4"), M.Item("M4"), 0)
        Me.ParametrosReservaToolStripMenuItem.Enabled = IIf(M.ContainsKey("M5"), M.Item("M5"), 0)
        Me.ParametrosPromesaToolStripMenuItem.Enabled = IIf(M.ContainsKey("M6"), M.Item("M6"), 0)
        Me.ParametrosToolStripMenuItemEscritura.Enabled = IIf(M.ContainsKey("M7"), M.Item("M7"), 0)
        Me.ParametrosDocumentacionToolStripMenuItem.Enabled = IIf(M.ContainsKey("M8"), M.Item("M8"), 0)
        Me.RecursosToolStripMenuItem3.Enabled = IIf(M.ContainsKey("M9"), M.Item("M9"), 0)
        Me.ProyectoToolStripMenuItem.Enabled = IIf(M.ContainsKey("M10"), M.Item("M10"), 0)
        Me.ProyectoToolStripMenuItem1.Enabled = IIf(M.ContainsKey("M11"), M.Item("M11"), 0)

        Me.ProductosToolStripMenuItem1.Enabled = IIf(M.ContainsKey("M12"), M.Item("M12"), 0)
        Me.SeguimientoProductosToolStripMenuItem.Enabled = IIf(M.ContainsKey("M13"), M.Item("M13"), 0)

        Me.ActividadesToolStripMenuItem.Enabled = IIf(M.ContainsKey("M14"), M.Item("M14"), 0)
        Me.CotizacionesToolStripMenuItem.Enabled = IIf(M.ContainsKey("M15"), M.Item("M15"), 0)
        Me.ClientesToolStripMenuItem.Enabled = IIf(M.ContainsKey("M16"), M.Item("M16"), 0)
        Me.AgendaClientesToolStripMenuItem.Enabled = IIf(M.ContainsKey("M17"), M.Item("M17"), 0)
        Me.TesoreríaToolStripMenuItem.Enabled = IIf(M.ContainsKey("M18"), M.Item("M18"), 0)
        Me.ReservasToolStripMenuItem1.Enabled = IIf(M.ContainsKey("M19"), M.Item("M19"), 0)
        Me.PromesasToolStripMenuItem1.Enabled = IIf(M.ContainsKey("M20"), M.Item("M20"), 0)
        Me.EscriturasToolStripMenuItem1.Enabled = IIf(M.ContainsKey("M21"), M.Item("M21"), 0)

        Me.VentaToolStripMenuItem2.Enabled = IIf(M.ContainsKey("M23"), M.Item("M23"), 0)
        Me.TesoreriaToolStripMenuItem.Enabled = IIf(M.ContainsKey("M24"), M.Item("M24"), 0)
        Me.CuentasContablesToolStripMenuItem.Enabled = IIf(M.ContainsKey("M25"), M.Item("M25"), 0)

        Me.SeguimientoDocumentacionToolStripMenuItem.Enabled = IIf(M.ContainsKey("M26"), M.Item("M26"), 0)
        Me.RecalculoToolStripMenuItem.Enabled = IIf(M.ContainsKey("M27"), M.Item("M27"), 0)

        Me.ProyectoDatosProductosToolStripMenuItem.Enabled = IIf(M.ContainsKey("M28"), M.Item("M28"), 0)
        Me.FacturacionToolStripMenuItem.Enabled = IIf(M.ContainsKey("M29"), M.Item("M29"), 0)
        Me.DireccionYRolesToolStripMenuItem.Enabled = IIf(M.ContainsKey("M30"), M.Item("M30"), 0)
        Me.TipoDeDesistimientoToolStripMenuItem.Enabled = IIf(M.ContainsKey("M31"), M.Item("M31"), 0)

        ' FacturarGuíasElectronicasToolStripMenuItem needs code N5 and also one of the two
        ' e-invoicing clients from the visibility test at the top.
        Me.AceptacionYRechazoToolStripMenuItem.Enabled = IIf(M.ContainsKey("N1"), M.Item("N1"), 0)
        Me.VentaToolStripMenuItem1.Enabled = IIf(M.ContainsKey("N2"), M.Item("N2"), 0)
        Me.FacturarGuíasElectronicasToolStripMenuItem.Enabled = IIf(M.ContainsKey("N5"), M.Item("N5"), 0)

        Me.LibrosDTEToolStripMenuItem.Enabled = IIf(M.ContainsKey("N3"), M.Item("N3"), 0)
        ' N4 gates both this folio entry and ParametrosToolStripMenuItem.
        Me.AdministracionDeFoliosToolStripMenuItem.Enabled = IIf(M.ContainsKey("N4"), M.Item("N4"), 0)
        Me.ParametrosToolStripMenuItem.Enabled = IIf(M.ContainsKey("N4"), M.Item("N4"), 0)
        Me.RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem.Enabled = IIf(M.ContainsKey("N6"), M.Item("N6"), 0)
        Me.ConsiliacionSIIToolStripMenuItem.Enabled = IIf(M.ContainsKey("N7"), M.Item("N7"), 0)
        Me.EmisiónDTEGuásDespachoToolStripMenuItem.Enabled = IIf(M.ContainsKey("N8"), M.Item("N8"), 0)
        Me.CuentasVariasToolStripMenuItem.Enabled = IIf(M.ContainsKey("N9"), M.Item("N9"), 0)

        ' This overwrites the value assigned earlier from antiguo_Valida_Menu("G.Informes"), so
        ' for this entry the section-name check has no lasting effect.
        Me.GeneradorDeInformesToolStripMenuItem.Enabled = IIf(M.ContainsKey("O1"), M.Item("O1"), 0)

        ' Nested IIf: in Chile the entry is visible only for the client TORVEREX, and in any other
        ' country it is visible. For example, Peru gives True, Chile with Torverex gives True, and
        ' Chile with another client gives False. IIf evaluates the inner IIf even outside Chile,
        ' so both VELTEVIK_Pais and VELTEVIK_Cliente must be non-Nothing or ToUpper throws.
        Me.ParametrosDeContabilizacionToolStripMenuItem.Visible = IIf(VELTEVIK_Pais.ToUpper.ToString = "CHILE", IIf(VELTEVIK_Cliente.ToUpper.ToString = "TORVEREX", True, False), True)

        ' V1 to V13 each gate one sales entry from the per-code table, while ToolStripMenuItem9
        ' above uses the section name.
        Me.NotasVentaToolStripMenuItem.Enabled = IIf(M.ContainsKey("V1"), M.Item("V1"), 0)
        Me.VentaToolStripMenuItem.Enabled = IIf(M.ContainsKey("V2"), M.Item("V2"), 0)
        Me.CalendarioToolStripMenuItem.Enabled = IIf(M.ContainsKey("V3"), M.Item("V3"), 0)
        Me.PorFacturarToolStripMenuItem1.Enabled = IIf(M.ContainsKey("V4"), M.Item("V4"), 0)
        Me.PorFacturarToolStripMenuItem.Enabled = IIf(M.ContainsKey("V5"), M.Item("V5"), 0)
        Me.SeguimientoToolStripMenuItem.Enabled = IIf(M.ContainsKey("V6"), M.Item("V6"), 0)
        Me.AgendaToolStripMenuItem.Enabled = IIf(M.ContainsKey("V7"), M.Item("V7"), 0)
        Me.EstadosToolStripMenuItem.Enabled = IIf(M.ContainsKey("V8"), M.Item("V8"), 0)
        Me.MediosInformaciónToolStripMenuItem.Enabled = IIf(M.ContainsKey("V9"), M.Item("V9"), 0)
        Me.OtrasGlosasToolStripMenuItem.Enabled = IIf(M.ContainsKey("V10"), M.Item("V10"), 0)
        Me.ListadoActividadesToolStripMenuItem.Enabled = IIf(M.ContainsKey("V11"), M.Item("V11"), 0)
        Me.ConfigurarToolStripMenuItem.Enabled = IIf(M.ContainsKey("V12"), M.Item("V12"), 0)
        Me.InformesToolStripMenuItem7.Enabled = IIf(M.ContainsKey("V13"), M.Item("V13"), 0)

        ' V14 to V19 each gate one company-level sales entry.
        Me.NotasVentaEmpresaToolStripMenuItem.Enabled = IIf(M.ContainsKey("V14"), M.Item("V14"), 0)
        Me.EmisiónDTEEmpresaToolStripMenuItem.Enabled = IIf(M.ContainsKey("V15"), M.Item("V15"), 0)
        Me.EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem.Enabled = IIf(M.ContainsKey("V16"), M.Item("V16"), 0)
        Me.NotasDeVentaPorFacturarEmpresaToolStripMenuItem.Enabled = IIf(M.ContainsKey("V17"), M.Item("V17"), 0)
        Me.DocumentosPorCobrarEmpresaToolStripMenuItem.Enabled = IIf(M.ContainsKey("V18"), M.Item("V18"), 0)
        Me.SeguimientoEmpresaToolStripMenuItem.Enabled = IIf(M.ContainsKey("V19"), M.Item("V19"), 0)

        ' The parentheses are required because And binds tighter than Or in Visual Basic; without
        ' them, a matching user name alone could pass the test. Both buttons need one of the two
        ' user names and one of the two client names, all compared without case, so a listed user
        ' under any other client sees neither button.
        If (VELTEVIK_Usuario = "Mateo" Or VELTEVIK_Usuario = "Lucas") And (VELTEVIK_Cliente = "jalririx" Or VELTEVIK_Cliente = "Belnodex") Then
            ButtonSoportePriririx.Visible = True
            ButtonMantenedorPartidas.Visible = True
        Else
            ' Everyone else sees neither button, including a session with an unset user or client.
            ButtonSoportePriririx.Visible = False
            ButtonMantenedorPartidas.Visible = False
        End If

        'Reemplazar las obras por el alias:
        Me.LabelObra.Text = VELTEVIK_NombreCR.Trim
        ' Trim throws NullReferenceException if VELTEVIK_NombreCR is Nothing. These texts overwrite the
        ' existing text of each entry every time the method runs.
        Me.ObrasToolStripMenuItem2.Text = VELTEVIK_NombreCR.Trim
        ' ObrasToolStripMenuItem1 and ObrasToolStripMenuItem2 get the same alias text, but their
        ' Enabled flags come from I1 and from the "Obras" section name respectively.
        Me.ObrasToolStripMenuItem1.Text = VELTEVIK_NombreCR.Trim
        ' With VELTEVIK_NombreCR = "Proyecto  ", this becomes "Archivos de Proyecto". Trim removes the
        ' trailing spaces, so only the single space after the prefix remains.
        Me.DocumentosDeObraToolStripMenuItem.Text = "Archivos de " + VELTEVIK_NombreCR.Trim
        Me.CostosObraToolStripMenuItem.Text = "Costos " + VELTEVIK_NombreCR.Trim
        Me.EmpleadosEnObraToolStripMenuItem.Text = "Empleados en " + VELTEVIK_NombreCR.Trim
        Me.GastosPorObraToolStripMenuItem.Text = "Gastos por " + VELTEVIK_NombreCR.Trim
        ' AvanceDePtosEnObraToolStripMenuItem and CambiaEmpresaObraToolStripMenuItem only get text
        ' in this method, not an Enabled flag.
        Me.AvanceDePtosEnObraToolStripMenuItem.Text = "Avance de Ptos en " + VELTEVIK_NombreCR.Trim
        Me.ImportacionDeObraToolStripMenuItem.Text = "Importacion de " + VELTEVIK_NombreCR.Trim
        ' This prefix has no trailing space, so the alias "Obra" gives "Cambia Empresa/Obra".
        Me.CambiaEmpresaObraToolStripMenuItem.Text = "Cambia Empresa/" + VELTEVIK_NombreCR.Trim
        Me.TraterosEnObraToolStripMenuItem.Text = "Trateros en " + VELTEVIK_NombreCR.Trim


        ' This runs after every flag and text above is set and before the country removals below,
        ' so every entry is still in its dropdown when it runs.
        Call encuesta()

        ' Option Compare Text makes this match any casing of Mexico, the same rule as the test at
        ' the top, so both blocks agree on which country counts as Mexico.
        If VELTEVIK_Pais = "Mexico" Then
            ' RemoveByKey looks up an item by its Name among the direct children of this dropdown
            ' only, so each key must name an item placed directly under
            ' RemuneracionesToolStripMenuItem. A key that is not found removes nothing, so a
            ' second call in a later run does nothing.
            Me.RemuneracionesToolStripMenuItem.DropDownItems.RemoveByKey("CodINEToolStripMenuItem")
            Me.RemuneracionesToolStripMenuItem.DropDownItems.RemoveByKey("MutualesToolStripMenuItem1")
            Me.RemuneracionesToolStripMenuItem.DropDownItems.RemoveByKey("MovimientosDelPersonalToolStripMenuItem")
            Me.RemuneracionesToolStripMenuItem.DropDownItems.RemoveByKey("InstitucionesAPVToolStripMenuItem")
            Me.RemuneracionesToolStripMenuItem.DropDownItems.RemoveByKey("CódigosCajasExRégDesahucioToolStripMenuItem")
            Me.RemuneracionesToolStripMenuItem.DropDownItems.RemoveByKey("CódigosCajasExRégimenToolStripMenuItem")
            Me.RemuneracionesToolStripMenuItem.DropDownItems.RemoveByKey("PagadoresSubsidioToolStripMenuItem")
            Me.RemuneracionesToolStripMenuItem.DropDownItems.RemoveByKey("ToolStripMenuItem2")

            ' Two entries leave ValoresDelMesToolStripMenuItem, and two leave
            ' RemuneracionesToolStripMenuItem1, which is a different menu from the one above
            ' despite the similar name.
            Me.ValoresDelMesToolStripMenuItem.DropDownItems.RemoveByKey("IsapresToolStripMenuItem1")
            Me.ValoresDelMesToolStripMenuItem.DropDownItems.RemoveByKey("AFPToolStripMenuItem2")
            Me.RemuneracionesToolStripMenuItem1.DropDownItems.RemoveByKey("SubirAPreviredToolStripMenuItem")
            Me.RemuneracionesToolStripMenuItem1.DropDownItems.RemoveByKey("IngresoPrefichaToolStripMenuItem")
            ' Unlike the removals, this only hides the entry, which stays in its menu. The G1 flag
            ' set earlier is left as it was.
            Me.AvanceToolStripMenuItem1.Visible = False

        Else
            ' Every country other than Mexico, including Peru and an unset country, loses the
            ' entries keyed TablaISR, TablaISRSubsidio, ToolStripMenuItem12, TablaFactoresVaca and
            ' IMSS from ValoresDelMesToolStripMenuItem.
            Me.ValoresDelMesToolStripMenuItem.DropDownItems.RemoveByKey("TablaISRToolStripMenuItem")
            Me.ValoresDelMesToolStripMenuItem.DropDownItems.RemoveByKey("TablaISRSubsidioToolStripMenuItem")
            Me.ValoresDelMesToolStripMenuItem.DropDownItems.RemoveByKey("ToolStripMenuItem12")
            Me.ValoresDelMesToolStripMenuItem.DropDownItems.RemoveByKey("TablaFactoresVacaToolStripMenuItem12")
            Me.ValoresDelMesToolStripMenuItem.DropDownItems.RemoveByKey("IMSSToolStripMenuItem")
            ' This sets the entry visible on every non-Mexico run, so a value left by an earlier
            ' run is replaced. The removals in either branch are not reversed.
            AvanceToolStripMenuItem1.Visible = True

        End If


    End Sub

End Class
