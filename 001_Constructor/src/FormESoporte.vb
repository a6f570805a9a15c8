Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.Odbc
Imports ConstructorConsultas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormESoporte
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Fecha_Cierre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SumaA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoMensaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaEstadoMensaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents De As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Para As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaEsperada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaCierre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Interno_Externo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoLectura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These members are plain Public fields, so any code holding the form can set them at any time
    ''' with no validation or change notification. Until assigned, the String fields and
    ''' MOD_LlaveActual hold Nothing, so reading them before they are set needs a Nothing check.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared As Object, so member access on it is resolved at run time when Option Strict is
    ''' off, and a wrong runtime type shows up as an exception there rather than as a compile error.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public xTipoDoc As String
    Public Xdesde As String
    ''' <summary>
    ''' A Long defaults to 0 until assigned, so code using it as a lookup value cannot tell "not
    ''' set" apart from a real 0 by this field alone.
    ''' </summary>
    Public keybuscar As Long
    ''' <summary>
    ''' Because this field is WithEvents, assigning a new instance moves any Handles-bound handlers
    ''' from the old object to the new one, and setting it to Nothing stops them firing. While it is
    ''' Nothing, no ClassServidor events reach the form.
    ''' </summary>
    Friend WithEvents WinSockServer As ClassServidor
End Class
