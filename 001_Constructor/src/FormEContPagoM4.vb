' Declares the controls and form-level state of a designer-generated Windows Forms partial class.
' The visible controls are a DataGridView with five text columns, buttons, picture boxes, a label
' and a text box. The public fields hold account, document, amount and date values at form level,
' so any code holding the form instance can read or set them between calls.
Imports Constructor.ToolSQL
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Constructor.Conexion
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses, and it re-binds
    ''' those handlers whenever the control field is reassigned.
    ''' </summary>
    Friend WithEvents uttonExportarCtasDeuda As Button
    Friend WithEvents DGVCuentasC As DataGridView
    Friend WithEvents CuentaC As DataGridViewTextBoxColumn
    Friend WithEvents NombreCta As DataGridViewTextBoxColumn
    Friend WithEvents DebeC As DataGridViewTextBoxColumn
    Friend WithEvents HaberC As DataGridViewTextBoxColumn
    Friend WithEvents DiferenciaC As DataGridViewTextBoxColumn
    Friend WithEvents Button7 As Button
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents PictureBox10 As PictureBox
    Friend WithEvents TxtCodProy As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents btnExportarNomina As Button
    Friend WithEvents btnNotificarProveedor As Button

    ''' <summary>
    ''' These String fields are Nothing, not an empty string, until assigned, so code that compares
    ''' or concatenates them must allow for that.
    ''' </summary>
    Public MOD_AccionActual As String
    Public XCuentaHaber As String
    Public XCuentadEBE As String
    Public XTipoDocDeposito As String
    Public xTipoDocAntCliente As String
    Public xClasificador As String
    Public XglosaDeposito As String
    Public xGlosaAntCliente As String
    Public xrut As String
    Public Xcresultado As String
    Public yCuentadEBE As String
    Public yClasificadorDebe As String
    Public YTipoDocBebe As String
    Public YrutDebe As String
    Public YcresultadoDebe As String
    Public YglosaDebe As String
    Public yCuentah As String
    Public yClasificadorh As String
    Public YTipoDoch As String
    Public Yruth As String
    Public Ycresultadoh As String
    Public Yglosah As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' The Long fields here and the Double fields below start at 0, so a zero cannot be told apart
    ''' from a value that was never set.
    ''' </summary>
    Public widctacont As Long
    Public xNroDocDeposito As Long
    Public xNroDocAntCliente As Long
    Public XidTesoeria As Long
    Public XIdper As Long
    Public YNroDocDebe As Long
    Public YIdLibroCabezaDebe As Long
    Public YIdperDebe As Long
    Public YNroDoch As Long
    Public YIdLibroCabezah As Long
    Public YIdperh As Long
    Public YIdLibroRefDebe As Long
    Public YIdLibroRefh As Long
    Public Xmontodebe As Double
    Public Xmontohaber As Double
    Public Ymontodebe As Double
    Public Ymontoh As Double
    Public Xmonto As Double
    ''' <summary>
    ''' Date fields start at Date.MinValue until assigned.
    ''' </summary>
    Public Xfecha As Date
    Public xfechaVcto As Date
    Public YfechaDocDebe As Date
    Public YfechaVctoDebe As Date
    Public YfechaDoch As Date
    Public YfechaVctoh As Date
    ''' <summary>
    ''' Dim at class level makes this field private to the form, unlike the Public fields around it.
    ''' </summary>
    Dim dtexpCtas As DataTable
    Public widctacont1 As Long
    Public KeyBuscar As String
    ''' <summary>
    ''' Boolean flags start as False.
    ''' </summary>
    Public WModif_Detalle As Boolean
    Public xidmovtodet As Long
    Public xidmovto As Long
    Public CuentaVIHaberConDatos As Boolean
    Public CuentaDTEHaberConDatos As Boolean
    Public CuentaVIDebeConDatos As Boolean
    Public CuentaDTEDebeConDatos As Boolean
    Public xIdDetPago As Long
    Public xIdDetalle As Long
    Public booPeriodoLVoucher As Boolean
    Private dtUsuarios As DataTable
    ''' <summary>
    ''' The array stays Nothing until it is assigned or sized with ReDim, so reading its Length
    ''' before then fails.
    ''' </summary>
    Public ArrayPago() As String
    ''' <summary>
    ''' The payments of the last PlanOK listing, emptied and refilled by GetPagosPlanOK.
    ''' </summary>
    Private _ClassPago As New List(Of ClassPago)
End Class
