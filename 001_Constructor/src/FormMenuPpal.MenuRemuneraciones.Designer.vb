Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    Friend WithEvents CódigosCajasExRégDesahucioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PagadoresSubsidioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambioCentroResultadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblCr As System.Windows.Forms.Label
    Friend WithEvents IngresoDeMaquinariaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonSoportePriririx As System.Windows.Forms.Button
    Friend WithEvents ConfiguracionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaIngresoVariablesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AtribucionesUsuariosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IngresoDatosAFichaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosDelPersonalToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcesoCálculoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CierreMesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbrirMesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubirAPreviredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NóminaDePagoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CentralizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmisiónDeLiquidacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmisiónDeEstadosDePagoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContratosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VariablesObligadasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PeríodoRemuneracionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CrearNuevoPeríodoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarPeríodoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentaInmobiliaríaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TablasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClasesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguracionesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosRecursosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosProyectosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecursosToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProyectoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevisiónCalculoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CotizacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosReservaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosPromesaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosToolStripMenuItemEscritura As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosCotizaciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
