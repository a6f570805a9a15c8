Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    Friend WithEvents GeneralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AprobacionDeLibrosAuxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiaUsuarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TratosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresupuestosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartidasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdministracionEPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpcionesDePagoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnticiposProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DespachoDeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnidadDeAreaPresupuestoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportacionYCentralizacionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConciliacionBancariaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClasificadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EResultadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvanceDePtosEnObraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResumenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheqToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CrearVouchersDeAperturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PeriodoContableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonUsuario As System.Windows.Forms.Button
    Friend WithEvents ObrasToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObrasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentosDeObraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents RTxtTextoTorverex As System.Windows.Forms.RichTextBox
    Friend WithEvents IntranetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntranetToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtTituloTorverex As System.Windows.Forms.TextBox
    Friend WithEvents TxtTituloEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Rtxttextoempresa As System.Windows.Forms.RichTextBox
    Friend WithEvents TraterosEnObraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SueldosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmpleadosEnObraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralesDeCompraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SolicitudesDeRecursoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SolicitudesDeCotizacionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdenesDeCompraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DescargaRemuneracionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalisisDeRecursosDeBodegaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
