Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    Friend WithEvents OrdenesDeCompraToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OCompraMaquinariaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceGeneralXCRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GastosPorAreaPartidaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalisisPrevisionalDetalladoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalancePorCResultadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TesoreriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambioAutomaticoDeClavesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformeDeControlEPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblBDatos As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ProvisiónDeFiniquitoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosDocumentacionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VacacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibroBoletasDeVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonCobranzaTorverex As System.Windows.Forms.Button
    Friend WithEvents TerminoDeContratoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnPermisoYSusUsuariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VouchersMasivosTorverexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditoClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentosPendientesClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibNEDocObraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Informes2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocNEContabilidadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentosSegúnOCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsiliacionSIIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TodosLosDocumentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmisiónDTEGuásDespachoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecepcionDeGuiasDeDespachoElectroniacasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GastosPorObraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActividadesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents BtnNoMastrarNunca As System.Windows.Forms.Button
    Friend WithEvents BtnEncueResMaTarde As System.Windows.Forms.Button
    Friend WithEvents BtnEncueSinEnviar As System.Windows.Forms.Button
End Class
