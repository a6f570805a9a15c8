' Declares the designer-generated half of this form: a currency group with two radio buttons, five
' text columns for a data grid, a summary panel with three text boxes and labels, public fields
' other code can set on the form, and private numeric and text fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVICotizacionE
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GbMoneda As System.Windows.Forms.GroupBox
    Friend WithEvents RbDolares As System.Windows.Forms.RadioButton
    Friend WithEvents RbSoles As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' These grid columns are text columns, so values shown in them are held as text rather than
    ''' numbers.
    ''' </summary>
    Friend WithEvents idSimulacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Plazo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dividendoUF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dividendoPeso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RentaExigida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelResumenCotiz As System.Windows.Forms.Panel
    Friend WithEvents TxtMontoCotiz As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtResCotiz As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtPieCotiz As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Public fields can be set by any code that holds the form instance, for example before it is
    ''' shown.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Both are 64-bit Long values that start at 0 until assigned.
    ''' </summary>
    Public KeyBuscar As Long, KeyBuscar1 As Long
    Public XIdTipodesde As String

    ''' <summary>
    ''' A class-level Dim is Private, so only this class reads these Double values; each starts at
    ''' 0.0.
    ''' </summary>
    Dim sim_valPres As Double
    Dim sim_tasa As Double
    Dim sim_cuotas As Double
    Dim ZESTERRENO As String

End Class
