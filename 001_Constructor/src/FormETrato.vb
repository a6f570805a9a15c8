Imports Word = Microsoft.Office.Interop.Word
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormETrato
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BotonAceptarParidadDoc As System.Windows.Forms.Button
    Friend WithEvents LblTipoTrato As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaMoneda As System.Windows.Forms.Button

#Region "Variables"
    ''' <summary>
    ''' These fields are Public, so any code holding this form instance can read or change them, not
    ''' just the form itself.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed Object, so it can hold a key of any type, and comparisons made with it are late-bound.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' In a comma list each name takes its own As clause, so both keys are Long and stay 0 until
    ''' assigned.
    ''' </summary>
    Public KeyBuscar As Long, KeyBuscar1 As Long
    ''' <summary>
    ''' Both flags start as False when the form is created.
    ''' </summary>
    Public WModif_Detalle As Boolean, WModif_Detalle1 As Boolean
    ''' <summary>
    ''' wppto holds whole numbers only. wprecio is binary floating point, so 0.1 + 0.2 does not
    ''' compare equal to 0.3 exactly.
    ''' </summary>
    Public wppto As Long, wprecio As Double
#End Region
#Region "Variables Parametros"
    ''' <summary>
    ''' The inverse of the company rate, with its fraction: a rate of 4 gives 0.25.
    ''' </summary>
    Private XInversoCambioAMonedaEmp As Double
#End Region


    ''' <summary>
    ''' Starts as False and, being Public, can be set from outside the form.
    ''' </summary>
    Public wValidaIniPartida As Boolean

End Class
