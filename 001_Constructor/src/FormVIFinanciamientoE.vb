' Designer-generated part of a form class that declares its controls (a button, a label, a combo
' box and grid columns including a checkbox column) and public fields that any code can set.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVIFinanciamientoE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class attach to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents ButtonElimSelec As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboBanco As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each grid row gets its own checkbox in this column.
    ''' </summary>
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IdFinanciamiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDetFinanciamiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVcto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valorpagado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipomov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntidadFinanciera As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' None of these fields is initialized here, so Strings and the Object start as Nothing and
    ''' Longs as 0.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    Public xidfinanciamiento As Long
    Public xIddetFinanciamiento As Long
    Public XIdTipodesde As String
    Public MOD_AccionActual2 As String
    Public KeyBuscar2 As Long
    Public XMonedaProyecto As String
End Class
