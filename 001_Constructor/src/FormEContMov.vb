Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel.Application
Imports Microsoft.Office.Interop.Excel.XlBorderWeight
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEContMov
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only managed components are disposed, and only on an explicit Dispose. The container is
        ' Nothing when nothing was added to it, so the check also prevents a
        ' NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call sits outside the If so it runs even when disposing is False, so the form's
        ' own handle and resources are released on every path.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonInfProveedor As System.Windows.Forms.Button
    Friend WithEvents ButtonInfAnalisis As System.Windows.Forms.Button
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents Grilla As Grilla
    ''' <summary>
    ''' The grid columns are held as fields, so code can reach them directly instead of looking them
    ''' up by their name strings.
    ''' </summary>
    Friend WithEvents IdMovtoDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clasificador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArchivoImp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cconciliacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboIFRS As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

    ''' <summary>
    ''' These fields are Public with no property checks, so any caller can set them to any value at
    ''' any time. Until assigned, the String and Object ones are Nothing, the Long ones are 0 and
    ''' the Booleans are False, so a zero key or a False flag cannot tell "not set" from a real
    ''' value.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed Object, these accept a key of any type. Code that compares or converts them must allow
    ''' for Nothing and for whatever type was stored.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean
    Public xidmovtodet As Long
    Public booPeriodoVoucher As Boolean

    ''' <summary>
    ''' InitializeComponent must run before anything touches a control field. Until then every
    ''' WithEvents field below is Nothing, so new setup code belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
