Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    Friend WithEvents LibroDiarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstadoResultadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VouchersToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibrosAuxiliaresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HonorariosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OtrasComprasToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportacionDeObraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConciliacionBancariaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PeriodosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosAnualesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AprobacionLibrosAuxiliaresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VouchersDeAperturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurarEResultadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceGeneralToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceEResultadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiborMayorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalisisDeCuentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VouchersMasivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceGeneralToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibroMayorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibroDiarioToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibrosAuxiliaresToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalisisDeCuentaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CorrelativoDeChequesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestiónDeComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonSoporte As System.Windows.Forms.Button
    Friend WithEvents AprobadoresConveniosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AprobadoresDocumTribuContabilidadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonNovedades As System.Windows.Forms.Button
    Friend WithEvents ButtonCambioClave As System.Windows.Forms.Button
    Friend WithEvents GestiónDeCostosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConstantesDelMesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosDelPersonalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstitucionesAPVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CódigosCajasExRégimenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
