Imports Newtonsoft.Json

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.IO.Path
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Net.Mail
Imports System.Drawing.Imaging
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormDTEVentaDocEM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents qtyref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unmdref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prcref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qtyitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unmditem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prcitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuentopct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuentomonto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargopct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargomonto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codimpadic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents montoitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dscitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idrec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoPorc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndAgente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnEnviarSUNAT As System.Windows.Forms.Button
    Friend WithEvents lblIdSerie As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoDTESunat As System.Windows.Forms.TextBox
    Friend WithEvents lblValidarSerie As System.Windows.Forms.Label

    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string. Calling Trim, Length or ToUpper on
    ''' it before it is assigned throws NullReferenceException.
    ''' </summary>
    Public MOD_AccionActual As String

    ''' <summary>
    ''' Declared without As, so this field is Object and can hold any value. Every use of it is late
    ''' bound and checked only at run time. It starts as Nothing, and the file compiles only with
    ''' Option Strict Off.
    ''' </summary>
    Public MOD_LlaveActual
    ''' <summary>
    ''' Starts at 0 until assigned. Being Public, other forms can set it before this form runs its
    ''' own code.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Boolean fields start as False. A freshly created form therefore reports no pending detail
    ''' changes until code sets this to True.
    ''' </summary>
    Public WModif_Detalle As Boolean
    ''' <summary>
    ''' Starts as False like the field above. It is tracked separately, so setting one flag never
    ''' changes the other.
    ''' </summary>
    Public WModif_ref As Boolean
    ''' <summary>
    ''' Starts as Nothing. Being Public, it can be assigned from outside before the form is shown,
    ''' so code here cannot assume it was set locally.
    ''' </summary>
    Public wtdoc As String
    ''' <summary>
    ''' Also Object, because it has no As clause. Arithmetic or comparisons on it convert the stored
    ''' value at run time. A value that cannot convert to a number throws InvalidCastException
    ''' there, not at compile time.
    ''' </summary>
    Public xRangoTolerancia
    ''' <summary>
    ''' Long keeps only whole numbers. With Option Strict Off, a fractional value assigned here is
    ''' rounded silently, half to even: 18.5 becomes 18, 19.5 becomes 20 and 19.4 becomes 19. Any
    ''' fraction is lost before later calculations use it.
    ''' </summary>
    Public xiva As Long
    ''' <summary>
    ''' Declared As String, so a numeric value assigned to it is stored as its text. Comparing it
    ''' with a number converts the text again at run time. It starts as Nothing until something
    ''' assigns it.
    ''' </summary>
    Public VELTEVIK_IdLibroCabeza As String
    ''' <summary>
    ''' Dim at class level makes this field Private to the form. It starts as Nothing, so reading
    ''' its Rows or Columns before a table is assigned throws NullReferenceException.
    ''' </summary>
    Dim DTparDoc As DataTable


End Class
