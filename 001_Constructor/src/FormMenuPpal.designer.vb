Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AdministracionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpresasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnPermisoYSusUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambioDeClaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambioAutomaticoDeClavesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerfilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AprobadoresConveniosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AprobadoresDocumTribuContabilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AprobadoresNotaDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotificadoresNotaDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiaUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiaEmpresaObraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeriodoContableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DecimalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoporteSupervisorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersonasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersonasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoDeSucursalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MutualesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecursosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecursosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasesDeRecursoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeCostoRecursoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnidadesDeEmbalajeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UrgenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartidasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GruposPartidasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorcentajesDePartidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnidadesDePartidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnidadDeAreaPresupuestoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CiudadesYComunasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonedasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormasDePagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesDePagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BancosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TargetasDeCreditoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UbicacionDocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParidadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablasContabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlanDeCuentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlanDeCuentasDeIFRSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlanDeCuentasFavoritasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpuestosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentrosDeResultadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipodDeDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposParaBalanceClasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SustentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemuneracionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CodINEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IPCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtributosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstudiosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetalleBilletesYMonedasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MutualesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CausalesFiniquitoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoEntragaValeVistaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AreaDeTrabajoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoEfectivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosDelPersonalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstitucionesAPVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CódigosCajasExRégimenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CódigosCajasExRégDesahucioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagadoresSubsidioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresupuestoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresupuestoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartidasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InicioDePartidasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarIPArtidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirCerrarIPartidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadosIniciosDePartidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EspecificacionesTecnicasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AprobacionDeInicPartidaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UbicacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresupuestosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartidasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadisticasDePresupuestosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntranetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntranetToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObrasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObrasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosDeObraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActividadesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaDeAprobacionesPendientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadisticasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MetasDeAvanceFisicoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngresoAvanceFisicoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MetaDeAvanceFinancieroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngresoAvanceFinancieroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadisticasPrevencionDeRiesgoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitudDeRecursosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitudDeCotizacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdenDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvenioDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PptoPedidoCompradoRecibidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestiónDeComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneralesDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitudesDeRecursoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitudesDeCotizacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdenesDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdenesDeCompraToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OCompraMaquinariaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuscadorUniversalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BùsquedaOCEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BusquedaOCRecursoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DespachoDeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Informes2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocNEContabilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosDeCompraEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosSegúnOCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodosLosDocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BusquedaDeDocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CostosObraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidaEnPartidaCompletaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisisDeRecursosDeBodegaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidaEnPartidaCompletaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidaEnVariasUbicacionesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidasABodegaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevolucionABodegaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidasADescuentoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevolucionDescuentoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrestamosAPersonasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevolucionPrestamosAPersonasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferenciaAOtrasObrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecepcionDeOtrasObrasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SAlidaBodegaPetroleoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TratosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TratosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraterosEnObraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TratoCuadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCCuadrillaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCtratoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescuentoSueldosBaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EPagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministracionEPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformeDeControlEPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguraContratoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaquinariaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngresoDeMaquinariaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguraContratoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnticiposProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SueldosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpleadosEnObraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescargaRemuneracionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentralizacionACostoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsumosPorUbicacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GastosPorAreaPartidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GastosPorObraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvanceDePtosEnObraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvanceToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvanceConPorGastarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestiónDeCostosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesDeAvanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DashBoardPBIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DashGestionComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DashGestionCostosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContabilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VouchersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VouchersMasivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VouchersMasivosTorverexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibrosAuxiliaresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HonorariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtrasComprasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibroBoletasDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaLibroComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaLibroVentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConciliaciónSIIComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConciliaciónSIIVentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetraccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprobanteDetraccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AprobacionLibrosAuxiliaresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportacionDeObraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConciliacionBancariaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroBoletaDeGarantíaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceGeneralToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalancePorCResultadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceEResultadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiborMayorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisisDeCuentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnálisisDeCuentasConCRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NóminaDePagosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreditoClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosPendientesClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibNEDocObraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevisiónDeRegistrosContablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceGeneralToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibroMayorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibroCajaBancosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibroDiarioToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibrosAuxiliaresToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisisDeCuentaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosCobrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CorrelativoDeChequesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeclaracionesYCertificadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaldoBancosXCRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpresiónDeFoliosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeriodosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VouchersDeAperturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosAnualesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosDeContabilizacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurarEResultadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguraciónDeReportesContableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReasignacionCResultadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarioDePagosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComparaContabilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpuestoALaRentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivoFijoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BloqueoDocumentoDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LimitaciónDeTipoMovimientoEnVoucherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AceptacionYRechazoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsiliacionSIIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmisiónDTEGuásDespachoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarGuiasParaFacturarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturarGuíasElectronicasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturacionAnticipadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItemDTE = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasDTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibrosDTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguracionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministracionDeFoliosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuentasVariasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemuneracionesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeloDeCálculoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VariablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VariablesObligadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguracionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaIngresoVariablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtribucionesUsuariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContratosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiquidacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiniquitoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarioLabroralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngresoPrefichaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.INGRESOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirMesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearNuevoPeríodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarPeríodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValoresDelMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConstantesDelMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpuestoUnicoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AFPToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IsapresToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NóminasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpuestoRentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Impuesto5taCategoríaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablaISRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablaISRSubsidioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablaFactoresVacaToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IMSSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngresoDatosAFichaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosDelPersonalToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcesoCálculoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmisiónDeLiquidacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmisiónDeEstadosDePagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NóminaDePagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentralizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentralizarACostoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentralizaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParámetrosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubirAPreviredToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CierreMesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisisPrevisionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisisPrevisionalDetalladoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoGeneralDeFichasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProvisiónDeFiniquitoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VacacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminoDeContratoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlameRemuneracionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambioCentroResultadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeríodoRemuneracionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevisiónCalculoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BusquedaXRutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentaInmobiliaríaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguracionesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosRecursosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosProyectosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosCotizaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosReservaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosPromesaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosToolStripMenuItemEscritura = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosDocumentacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuentasContablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoDeDesistimientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecursosToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProyectoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerCaracterísticasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProyectoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProyectoDatosProductosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguimientoProductosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActividadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CotizacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgendaClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgendaUnificadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TesoreríaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DireccionYRolesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BusquedasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PromesasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EscriturasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TesoreriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumenDeComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguimientoDocumentacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecalculoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadisticasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MetasDeVentaProyectadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneradorDeInformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CotizacionToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductosToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotasVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotasVentaEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmisiónDTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmisiónDTEEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmisiónDTEEmpresaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorFacturarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotasDeVentaPorFacturarEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorFacturarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosPorCobrarEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguimientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgendaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CotizacionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MediosInformaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtrasGlosasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TratamientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EspesorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArmadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoSeñalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CategoríaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoCotizacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CondicionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendedorSeguimientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarMailMasivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoActividadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CotizacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarInvitacionesPortalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResporteGestionNvToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescargaDeRemuneracionesNotaVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaIntroducciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguimientoEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceGeneralXCRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisisPrevisionalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VouchersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagosMasivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibrosContablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HonorariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtrasComprasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportacionYCentralizacionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConciliacionBancariaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeriodosContablesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AprobacionDeLibrosAuxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibroMayorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibroDiarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadoResultadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceGeneralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnálisisDeCuentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibrosContablesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisisDeCuentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalancesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasificadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EResultadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheqToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParamContToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearVouchersDeAperturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguraBalancesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mov2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblEmpresa = New System.Windows.Forms.Label()
        Me.LblUsuario = New System.Windows.Forms.Label()
        Me.LblPeriodo = New System.Windows.Forms.Label()
        Me.LblFecha = New System.Windows.Forms.Label()
        Me.LblObra = New System.Windows.Forms.Label()
        Me.ButtonEmpresaObra = New System.Windows.Forms.Button()
        Me.ButtonPeriodosCont = New System.Windows.Forms.Button()
        Me.ButtonUsuario = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.RTxtTextoTorverex = New System.Windows.Forms.RichTextBox()
        Me.TxtTituloTorverex = New System.Windows.Forms.TextBox()
        Me.TxtTituloEmpresa = New System.Windows.Forms.TextBox()
        Me.Rtxttextoempresa = New System.Windows.Forms.RichTextBox()
        Me.ButtonSoporte = New System.Windows.Forms.Button()
        Me.ButtonNovedades = New System.Windows.Forms.Button()
        Me.ButtonCambioClave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblCr = New System.Windows.Forms.Label()
        Me.ButtonSoportePriririx = New System.Windows.Forms.Button()
        Me.ButtonAprobadores = New System.Windows.Forms.Button()
        Me.ButtonMantenedorPartidas = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LblProyecto = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblCliente = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menu1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Version = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblBDatos = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonCobranzaTorverex = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.BtnNoMastrarNunca = New System.Windows.Forms.Button()
        Me.BtnEncueResMaTarde = New System.Windows.Forms.Button()
        Me.BtnEncueSinEnviar = New System.Windows.Forms.Button()
        Me.BtnEncueEnviar = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.DgImportacab = New System.Windows.Forms.DataGridView()
        Me.idsoporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextoOriginal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Respuesta1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Respuesta2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Respuesta3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Respuesta4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Respuesta5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ComentarioEncuesta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonVerUsuario = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LKLBLVERSION = New System.Windows.Forms.LinkLabel()
        Me.btnadmtipodoc = New System.Windows.Forms.Button()
        Me.LblServidor = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.lblHorario = New System.Windows.Forms.Label()
        Me.lnkWeb = New System.Windows.Forms.LinkLabel()
        Me.PanelNovedades = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtNovedades = New System.Windows.Forms.TextBox()
        Me.TimerNovedades = New System.Windows.Forms.Timer(Me.components)
        Me.PanelNotSoporte = New System.Windows.Forms.Panel()
        Me.ButtonOmitirTodo = New System.Windows.Forms.Button()
        Me.DGVNotSoporte = New System.Windows.Forms.DataGridView()
        Me.Soporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdSoporteDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ver = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Omitir = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.PictureEmpresa = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureSuperior = New System.Windows.Forms.PictureBox()
        Me.InformeINEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.DgImportacab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNovedades.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelNotSoporte.SuspendLayout()
        CType(Me.DGVNotSoporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureSuperior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdministracionToolStripMenuItem, Me.TablasToolStripMenuItem, Me.PresupuestoToolStripMenuItem, Me.IntranetToolStripMenuItem, Me.ObrasToolStripMenuItem2, Me.ComprasToolStripMenuItem, Me.DocumentosToolStripMenuItem, Me.CostosObraToolStripMenuItem, Me.AvanceToolStripMenuItem, Me.ContabilidadToolStripMenuItem, Me.DTEToolStripMenuItem, Me.RemuneracionesToolStripMenuItem1, Me.VentaInmobiliaríaToolStripMenuItem, Me.GeneradorDeInformesToolStripMenuItem, Me.ToolStripMenuItem9, Me.AyudaToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1441, 30)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AdministracionToolStripMenuItem
        '
        Me.AdministracionToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.AdministracionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmpresasToolStripMenuItem, Me.OpcionesToolStripMenuItem, Me.UsuariosToolStripMenuItem, Me.CambiaUsuarioToolStripMenuItem, Me.CambiaEmpresaObraToolStripMenuItem, Me.PeriodoContableToolStripMenuItem, Me.DecimalesToolStripMenuItem, Me.SoporteSupervisorToolStripMenuItem})
        Me.AdministracionToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.AdministracionToolStripMenuItem.Name = "AdministracionToolStripMenuItem"
        Me.AdministracionToolStripMenuItem.Size = New System.Drawing.Size(100, 26)
        Me.AdministracionToolStripMenuItem.Text = "Administracion"
        '
        'EmpresasToolStripMenuItem
        '
        Me.EmpresasToolStripMenuItem.Name = "EmpresasToolStripMenuItem"
        Me.EmpresasToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.EmpresasToolStripMenuItem.Text = "Empresas"
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.Name = "OpcionesToolStripMenuItem"
        Me.OpcionesToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.OpcionesToolStripMenuItem.Text = "Opciones"
        '
        'UsuariosToolStripMenuItem
        '
        Me.UsuariosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsuariosToolStripMenuItem1, Me.UnPermisoYSusUsuariosToolStripMenuItem, Me.CambioDeClaveToolStripMenuItem1, Me.CambioAutomaticoDeClavesToolStripMenuItem, Me.PerfilesToolStripMenuItem, Me.AprobadoresConveniosToolStripMenuItem, Me.AprobadoresDocumTribuContabilidadToolStripMenuItem, Me.AprobadoresNotaDeVentaToolStripMenuItem, Me.NotificadoresNotaDeVentaToolStripMenuItem})
        Me.UsuariosToolStripMenuItem.Name = "UsuariosToolStripMenuItem"
        Me.UsuariosToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.UsuariosToolStripMenuItem.Text = "Usuarios"
        '
        'UsuariosToolStripMenuItem1
        '
        Me.UsuariosToolStripMenuItem1.Name = "UsuariosToolStripMenuItem1"
        Me.UsuariosToolStripMenuItem1.Size = New System.Drawing.Size(287, 22)
        Me.UsuariosToolStripMenuItem1.Text = "Usuarios"
        '
        'UnPermisoYSusUsuariosToolStripMenuItem
        '
        Me.UnPermisoYSusUsuariosToolStripMenuItem.Name = "UnPermisoYSusUsuariosToolStripMenuItem"
        Me.UnPermisoYSusUsuariosToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.UnPermisoYSusUsuariosToolStripMenuItem.Text = "Un Permiso y sus Usuarios"
        '
        'CambioDeClaveToolStripMenuItem1
        '
        Me.CambioDeClaveToolStripMenuItem1.Name = "CambioDeClaveToolStripMenuItem1"
        Me.CambioDeClaveToolStripMenuItem1.Size = New System.Drawing.Size(287, 22)
        Me.CambioDeClaveToolStripMenuItem1.Text = "Cambio de Clave"
        '
        'CambioAutomaticoDeClavesToolStripMenuItem
        '
        Me.CambioAutomaticoDeClavesToolStripMenuItem.Name = "CambioAutomaticoDeClavesToolStripMenuItem"
        Me.CambioAutomaticoDeClavesToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.CambioAutomaticoDeClavesToolStripMenuItem.Text = "Cambio Automatico de Claves"
        '
        'PerfilesToolStripMenuItem
        '
        Me.PerfilesToolStripMenuItem.Name = "PerfilesToolStripMenuItem"
        Me.PerfilesToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.PerfilesToolStripMenuItem.Text = "Perfiles"
        '
        'AprobadoresConveniosToolStripMenuItem
        '
        Me.AprobadoresConveniosToolStripMenuItem.Name = "AprobadoresConveniosToolStripMenuItem"
        Me.AprobadoresConveniosToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.AprobadoresConveniosToolStripMenuItem.Text = "Aprobadores Convenios de Compra"
        '
        'AprobadoresDocumTribuContabilidadToolStripMenuItem
        '
        Me.AprobadoresDocumTribuContabilidadToolStripMenuItem.Name = "AprobadoresDocumTribuContabilidadToolStripMenuItem"
        Me.AprobadoresDocumTribuContabilidadToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.AprobadoresDocumTribuContabilidadToolStripMenuItem.Text = "Aprobadores Docum.Tribu. Contabilidad"
        '
        'AprobadoresNotaDeVentaToolStripMenuItem
        '
        Me.AprobadoresNotaDeVentaToolStripMenuItem.Name = "AprobadoresNotaDeVentaToolStripMenuItem"
        Me.AprobadoresNotaDeVentaToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.AprobadoresNotaDeVentaToolStripMenuItem.Text = "Aprobadores Nota de Venta"
        '
        'NotificadoresNotaDeVentaToolStripMenuItem
        '
        Me.NotificadoresNotaDeVentaToolStripMenuItem.Name = "NotificadoresNotaDeVentaToolStripMenuItem"
        Me.NotificadoresNotaDeVentaToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.NotificadoresNotaDeVentaToolStripMenuItem.Text = "Notificadores Nota de Venta"
        '
        'CambiaUsuarioToolStripMenuItem
        '
        Me.CambiaUsuarioToolStripMenuItem.Name = "CambiaUsuarioToolStripMenuItem"
        Me.CambiaUsuarioToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.CambiaUsuarioToolStripMenuItem.Text = "Cambia Usuario"
        '
        'CambiaEmpresaObraToolStripMenuItem
        '
        Me.CambiaEmpresaObraToolStripMenuItem.Name = "CambiaEmpresaObraToolStripMenuItem"
        Me.CambiaEmpresaObraToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.CambiaEmpresaObraToolStripMenuItem.Text = "Cambia Empresa/Obra"
        '
        'PeriodoContableToolStripMenuItem
        '
        Me.PeriodoContableToolStripMenuItem.Name = "PeriodoContableToolStripMenuItem"
        Me.PeriodoContableToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.PeriodoContableToolStripMenuItem.Text = "Periodo Contable"
        '
        'DecimalesToolStripMenuItem
        '
        Me.DecimalesToolStripMenuItem.Name = "DecimalesToolStripMenuItem"
        Me.DecimalesToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DecimalesToolStripMenuItem.Text = "Decimales"
        '
        'SoporteSupervisorToolStripMenuItem
        '
        Me.SoporteSupervisorToolStripMenuItem.Name = "SoporteSupervisorToolStripMenuItem"
        Me.SoporteSupervisorToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.SoporteSupervisorToolStripMenuItem.Text = "Soporte Supervisor"
        '
        'TablasToolStripMenuItem
        '
        Me.TablasToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.TablasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PersonasToolStripMenuItem, Me.RecursosToolStripMenuItem, Me.PartidasToolStripMenuItem, Me.OtrosToolStripMenuItem, Me.TablasContabToolStripMenuItem, Me.UtilidadesToolStripMenuItem, Me.RemuneracionesToolStripMenuItem})
        Me.TablasToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.TablasToolStripMenuItem.Name = "TablasToolStripMenuItem"
        Me.TablasToolStripMenuItem.Size = New System.Drawing.Size(51, 26)
        Me.TablasToolStripMenuItem.Text = "Tablas"
        '
        'PersonasToolStripMenuItem
        '
        Me.PersonasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PersonasToolStripMenuItem1, Me.TipoDeSucursalToolStripMenuItem, Me.MutualesToolStripMenuItem})
        Me.PersonasToolStripMenuItem.Name = "PersonasToolStripMenuItem"
        Me.PersonasToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PersonasToolStripMenuItem.Text = "Personas"
        '
        'PersonasToolStripMenuItem1
        '
        Me.PersonasToolStripMenuItem1.Name = "PersonasToolStripMenuItem1"
        Me.PersonasToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.PersonasToolStripMenuItem1.Text = "Personas"
        '
        'TipoDeSucursalToolStripMenuItem
        '
        Me.TipoDeSucursalToolStripMenuItem.Name = "TipoDeSucursalToolStripMenuItem"
        Me.TipoDeSucursalToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TipoDeSucursalToolStripMenuItem.Text = "Tipo de Sucursal"
        '
        'MutualesToolStripMenuItem
        '
        Me.MutualesToolStripMenuItem.Name = "MutualesToolStripMenuItem"
        Me.MutualesToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.MutualesToolStripMenuItem.Text = "Mutuales"
        Me.MutualesToolStripMenuItem.Visible = False
        '
        'RecursosToolStripMenuItem
        '
        Me.RecursosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecursosToolStripMenuItem1, Me.ClasesDeRecursoToolStripMenuItem, Me.TiposDeCostoRecursoToolStripMenuItem, Me.UnidadesDeEmbalajeToolStripMenuItem, Me.UrgenciaToolStripMenuItem})
        Me.RecursosToolStripMenuItem.Name = "RecursosToolStripMenuItem"
        Me.RecursosToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.RecursosToolStripMenuItem.Text = "Recursos"
        '
        'RecursosToolStripMenuItem1
        '
        Me.RecursosToolStripMenuItem1.Name = "RecursosToolStripMenuItem1"
        Me.RecursosToolStripMenuItem1.Size = New System.Drawing.Size(197, 22)
        Me.RecursosToolStripMenuItem1.Text = "Recursos"
        '
        'ClasesDeRecursoToolStripMenuItem
        '
        Me.ClasesDeRecursoToolStripMenuItem.Name = "ClasesDeRecursoToolStripMenuItem"
        Me.ClasesDeRecursoToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ClasesDeRecursoToolStripMenuItem.Text = "Clases de Recurso"
        '
        'TiposDeCostoRecursoToolStripMenuItem
        '
        Me.TiposDeCostoRecursoToolStripMenuItem.Name = "TiposDeCostoRecursoToolStripMenuItem"
        Me.TiposDeCostoRecursoToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.TiposDeCostoRecursoToolStripMenuItem.Text = "Tipos de Costo Recurso"
        '
        'UnidadesDeEmbalajeToolStripMenuItem
        '
        Me.UnidadesDeEmbalajeToolStripMenuItem.Name = "UnidadesDeEmbalajeToolStripMenuItem"
        Me.UnidadesDeEmbalajeToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.UnidadesDeEmbalajeToolStripMenuItem.Text = "Unidades de Recurso"
        '
        'UrgenciaToolStripMenuItem
        '
        Me.UrgenciaToolStripMenuItem.Name = "UrgenciaToolStripMenuItem"
        Me.UrgenciaToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.UrgenciaToolStripMenuItem.Text = "Urgencia solicitud Rec."
        '
        'PartidasToolStripMenuItem
        '
        Me.PartidasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GruposPartidasToolStripMenuItem1, Me.PorcentajesDePartidaToolStripMenuItem, Me.UnidadesDePartidaToolStripMenuItem})
        Me.PartidasToolStripMenuItem.Name = "PartidasToolStripMenuItem"
        Me.PartidasToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PartidasToolStripMenuItem.Text = "Partidas"
        '
        'GruposPartidasToolStripMenuItem1
        '
        Me.GruposPartidasToolStripMenuItem1.Name = "GruposPartidasToolStripMenuItem1"
        Me.GruposPartidasToolStripMenuItem1.Size = New System.Drawing.Size(191, 22)
        Me.GruposPartidasToolStripMenuItem1.Text = "Grupos de Partida"
        '
        'PorcentajesDePartidaToolStripMenuItem
        '
        Me.PorcentajesDePartidaToolStripMenuItem.Name = "PorcentajesDePartidaToolStripMenuItem"
        Me.PorcentajesDePartidaToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.PorcentajesDePartidaToolStripMenuItem.Text = "Porcentajes de Partida"
        '
        'UnidadesDePartidaToolStripMenuItem
        '
        Me.UnidadesDePartidaToolStripMenuItem.Name = "UnidadesDePartidaToolStripMenuItem"
        Me.UnidadesDePartidaToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.UnidadesDePartidaToolStripMenuItem.Text = "Unidades de Partida"
        '
        'OtrosToolStripMenuItem
        '
        Me.OtrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UnidadDeAreaPresupuestoToolStripMenuItem, Me.CiudadesYComunasToolStripMenuItem, Me.MonedasToolStripMenuItem, Me.FormasDePagoToolStripMenuItem, Me.OpcionesDePagoToolStripMenuItem, Me.BancosToolStripMenuItem, Me.TargetasDeCreditoToolStripMenuItem, Me.UbicacionDocumentosToolStripMenuItem, Me.ParidadesToolStripMenuItem})
        Me.OtrosToolStripMenuItem.Name = "OtrosToolStripMenuItem"
        Me.OtrosToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.OtrosToolStripMenuItem.Text = "Otros"
        '
        'UnidadDeAreaPresupuestoToolStripMenuItem
        '
        Me.UnidadDeAreaPresupuestoToolStripMenuItem.Name = "UnidadDeAreaPresupuestoToolStripMenuItem"
        Me.UnidadDeAreaPresupuestoToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.UnidadDeAreaPresupuestoToolStripMenuItem.Text = "Unidad de Area Presupuesto"
        InicializaMenuObraContabilidad()
        InicializaMenuRemuneracionesVentas()
        InicializaControlesPantalla()
    End Sub

End Class
