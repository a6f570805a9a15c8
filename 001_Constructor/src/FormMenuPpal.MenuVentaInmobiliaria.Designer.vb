Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    Friend WithEvents LiquidacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneradorDeInformesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeguimientoProductosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActividadesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TesoreríaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BusquedasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReservasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PromesasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EscriturasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgendaClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstadosIniciosDePartidaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TratoCuadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TCCuadrillaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TCtratoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AFPToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IsapresToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NóminasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguraContratoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParámetrosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CentralizaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CentralizarACostoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonAprobadores As System.Windows.Forms.Button
    Friend WithEvents DescuentoSueldosBaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendarioLabroralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotasVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalisisPrevisionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalisisPrevisionalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiniquitoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeclaracionesYCertificadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaldoBancosXCRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsumosPorUbicacionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorFacturarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerCaracterísticasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProyectoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
