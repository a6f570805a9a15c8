<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVCotizacionaE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In the usual designer pattern, components that must be disposed together with the form are
    ''' added to this container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ButtonExportNV As System.Windows.Forms.Button
    ''' <summary>
    ''' A checkbox cell can hold Nothing until it is first set, so reading it as a Boolean needs a
    ''' check first.
    ''' </summary>
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idCondicion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCond As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotasCond As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The fields from here on hold form state rather than controls. Public ones can be set by
    ''' other code before or after the form is shown.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared As Object, so its type is only checked where the value is used, not where it is
    ''' assigned.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean
    ''' <summary>
    ''' There is no initializer here, so this stays Nothing until some code assigns a table.
    ''' </summary>
    Public TablaRecursoVenta As DataTable
    Private idNV As Long
    Private parDoc As Object
    Private CambioAMonedaEmp As Object

End Class
