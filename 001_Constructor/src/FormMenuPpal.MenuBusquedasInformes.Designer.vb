Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    Friend WithEvents ConfiguraciónDeReportesContableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BùsquedaOCEmpresaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BusquedaOCRecursoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarGuiasParaFacturarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistroBoletaDeGarantíaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResumenDeComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformeINEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
