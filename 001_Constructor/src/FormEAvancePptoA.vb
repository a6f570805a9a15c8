<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEAvancePptoA
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDetO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComentarioPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisisO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComentarioRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAreaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPartidaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantRecO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecAreaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecPartidaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecRecO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTAreaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTPartidaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTRecO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValorO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotRecO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantTotPptoO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecTotPptoO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValTotPptoO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantEjecArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantEjecPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PunitPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoEsperado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantDif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValDif As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a DateTimePicker like DTPFecha, so the same time-of-day rule applies to any range
    ''' built with it.
    ''' </summary>
    Friend WithEvents DTPFDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents CheckGastoGen As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnExportarExcel As System.Windows.Forms.Button
    Friend WithEvents Grilla As Grilla
    ''' <summary>
    ''' SaveFileDialog only returns a path. The file itself is written by whatever code uses
    ''' FileName after ShowDialog returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' UltraGridExcelExporter writes the rows and layout of an UltraGrid into an Excel workbook.
    ''' The grid it exports is the one passed to its Export call.
    ''' </summary>
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

    ''' <summary>
    ''' This field is public and can be written from outside the form. Nothing in this class limits
    ''' which values it may hold or when it is set.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared As Object, so any key type fits. Value types stored here are boxed, and comparing
    ''' two boxed keys with = needs matching underlying types.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public KeyBuscar As String
    Public nnivel As String
    ''' <summary>
    ''' A DataView shows the rows of its underlying DataTable without copying them. Edits made
    ''' through the view change that table, and changing RowFilter or Sort does not copy any rows.
    ''' </summary>
    Private miVista As DataView

    ''' <summary>
    ''' String fields start as Nothing until assigned. VB's = operator treats Nothing like an empty
    ''' string, but calling a member such as .Length or .Trim on Nothing throws.
    ''' </summary>
    Private XIdAvance As String
    Private xpartida As String
    ''' <summary>
    ''' Long fields start at 0 until assigned. A value of 0 here cannot be told apart from an
    ''' explicit 0 without a separate flag.
    ''' </summary>
    Private xiddetPartida As Long
    Private xidavancedet As Long
    Private xarea As String
    Private XtipoAvance As String
    Private Xtipo As String
    ''' <summary>
    ''' This is a public field, so code outside the form can replace the table or share the same
    ''' instance. Rows changed through any holder of the reference are the same rows seen here.
    ''' </summary>
    Public tabla As DataTable

    ''' <summary>
    ''' These Z fields are public and writable by other code. This class gives them no defaults
    ''' beyond Nothing for the strings and 0 for the numbers.
    ''' </summary>
    Public ZAREA As String
    Public ZPARTIDA As String
    Public ZCONSULTA As String
    Public ZIDREC As String
    Public ZTIPO As String
    ''' <summary>
    ''' Like the other Long fields, this defaults to 0 until something assigns it.
    ''' </summary>
    Public ZIDDET As Long
    Public ZIDANALISIS As Long
    ''' <summary>
    ''' Double, so quantities carried here are binary fractions and sums can drift. For example, 0.1
    ''' + 0.2 gives 0.30000000000000004 rather than 0.3, so compare with a tolerance, not with =.
    ''' </summary>
    Public ZcantAvance As Double

End Class
