' Declares a partial Windows Forms class with labels and text boxes for currency and exchange
' rate, plus public state fields for the current action, search keys, detail-modified flags and a
' Double rate. No methods appear here, so these fields only hold state for the class's other
' parts.
Imports System.Math
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEtrato2
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label

    Public MOD_AccionActual As String         'Agregar, Editar, Borrar
    ''' <summary>
    ''' Declared without a type, so it is Object and can hold a key of any type.
    ''' </summary>
    Public MOD_LlaveActual                    'Mantener el ultimo codigo ingresado para mostrararlo
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    Public WModif_Detalle As Boolean
    Public WModif_Detalle1 As Boolean
    Public wppto As Long
    Public wprecio As Double
    ''' <summary>
    ''' These three fields also have no type, so they are Object, and they are private to the class.
    ''' </summary>
    Dim parEmpresa
    Dim parDoc
    Dim CambioAMonedaEmp
    Public XInversoCambioAMonedaEmp As Double


End Class
