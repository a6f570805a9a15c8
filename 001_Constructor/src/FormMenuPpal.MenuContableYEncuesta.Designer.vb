Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnEncueEnviar As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents DgImportacab As DataGridView
    Friend WithEvents idsoporte As DataGridViewTextBoxColumn
    Friend WithEvents TextoOriginal As DataGridViewTextBoxColumn
    Friend WithEvents Respuesta1 As DataGridViewCheckBoxColumn
    Friend WithEvents Respuesta2 As DataGridViewCheckBoxColumn
    Friend WithEvents Respuesta3 As DataGridViewCheckBoxColumn
    Friend WithEvents Respuesta4 As DataGridViewCheckBoxColumn
    Friend WithEvents Respuesta5 As DataGridViewCheckBoxColumn
    Friend WithEvents ComentarioEncuesta As DataGridViewTextBoxColumn
    Friend WithEvents Label18 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents SeguimientoDocumentacionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecalculoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportaLibroComprasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportaLibroVentasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlanDeCuentasDeIFRSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConciliaciónSIIComprasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConciliaciónSIIVentasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BusquedaDeDocumentosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CuentasContablesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProyectoDatosProductosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CuentasVariasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DashBoardPBIToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ButtonVerUsuario As System.Windows.Forms.Button
    Friend WithEvents Button1 As Button
    Friend WithEvents ComparaContabilidadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem13 As ToolStripMenuItem
    Friend WithEvents VistaDeAprobacionesPendientesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImpuestoRentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DecimalesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SoporteSupervisorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImpuestoALaRentaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PorFacturarToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents EditarIPArtidaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AbrirCerrarIPartidaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RevisiónDeRegistrosContablesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EnviarInvitacionesPortalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AgendaUnificadaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ParametrosDeContabilizacionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ActivoFijoToolStripMenuItem As ToolStripMenuItem
End Class
