Imports System.Data.SqlClient

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports CrystalDecisions.CrystalReports.Engine

Imports Microsoft.Office.Interop
Imports Word = Microsoft.Office.Interop.Word

Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVITesoreriaE2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NumDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents BtnRecalcular As System.Windows.Forms.Button
    Friend WithEvents IdDetTesoreria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdTesoreria1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDetFinan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVctoFin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaParidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Paridad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorCuotaMProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorCuotaMPais As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaParidadInicial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorCambioInicial As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a grid column. The text box with the similar name is TxtIdFinanciamiento, and code
    ''' that reads one is not reading the other.
    ''' </summary>
    Friend WithEvents IdFinanciamiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDetFinanciamiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVcto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valorpagado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipomov As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' This is Public, so a caller can set the action before the form is shown. Until then it is
    ''' Nothing. With VB's = operator, Nothing compares equal to "", so MOD_AccionActual = "" is
    ''' True both when unset and when empty. Only Is Nothing tells the unset case apart.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' It is typed as Object so it can carry a key of any type. Code that reads it has to convert
    ''' it, and it stays Nothing until assigned.
    ''' </summary>
    Public MOD_LlaveActual As Object

    ''' <summary>
    ''' Both search keys are Long and hold 0 until assigned. By value alone, a stored key of 0 looks
    ''' the same as one never set.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long

    ''' <summary>
    ''' Both flags start as False, so nothing counts as modified until code sets them.
    ''' </summary>
    Public WModif_Detalle As Boolean
    Public WModif_Detalle1 As Boolean

    ''' <summary>
    ''' These two are declared on one line but have different types: wppto is a 64-bit Long and
    ''' wprecio is a Double.
    ''' </summary>
    Public wppto As Long, wprecio As Double ' variable para saber si el item tiene presupesto asociado y el precio

    ''' <summary>
    ''' This string is Nothing until assigned, and the rule about = and "" given above applies to it
    ''' too.
    ''' </summary>
    Public XIdTipodesde As String

    ''' <summary>
    ''' This starts as False. Being Public, it can be changed from outside this form as well as from
    ''' inside it.
    ''' </summary>
    Public editandoDetTesoreria As Boolean

    ''' <summary>
    ''' This starts as False, so any reader sees "no detail" until code sets it.
    ''' </summary>
    Public tieneDetalle As Boolean

End Class
