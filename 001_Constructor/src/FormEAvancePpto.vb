Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEAvancePpto
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents CantEjecArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantEjecPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantDif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValDif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoEsperado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonVerPptoW As System.Windows.Forms.Button
    Friend WithEvents ButtonVerPptoO As System.Windows.Forms.Button
    Friend WithEvents ButtonCargarAvance As System.Windows.Forms.Button
    Friend WithEvents ButtonDuplicar As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker always holds a date. An empty date can only be expressed through its
    ''' Checked state, and only when ShowCheckBox is enabled.
    ''' </summary>
    Friend WithEvents DTPFDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckGastoGen As System.Windows.Forms.CheckBox
    Friend WithEvents btnExportarExcel As System.Windows.Forms.Button
    ''' <summary>
    ''' This field has the same name as the type Constructor.Grilla. Inside this class the bare name
    ''' Grilla resolves to the field, so the type has to be written qualified, as it is here.
    ''' </summary>
    Friend WithEvents Grilla As Constructor.Grilla
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' UltraGridExcelExporter exports Infragistics UltraGrid controls. DGVRecursos is a standard
    ''' DataGridView and cannot be passed to it.
    ''' </summary>
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

#Region "Declaraciones generales"
    ''' <summary>
    ''' This field is public and has no initializer, so it starts as Nothing. Any code holding a
    ''' reference to the form can overwrite it, so code that reads it must allow for Nothing.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Because it is typed Object, any value can be stored here. Comparing or converting it is
    ''' checked only at run time, and a value of the wrong type fails there rather than at compile
    ''' time.
    ''' </summary>
    Public MOD_LlaveActual As Object

    ''' <summary>
    ''' This field also starts as Nothing. In VB, comparing it with = treats Nothing as an empty
    ''' string, but calling a String method on it while it is Nothing throws.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' It is held as a String, so any numeric use needs a conversion, and that conversion throws on
    ''' non-numeric text.
    ''' </summary>
    Public nnivel As String
#End Region

End Class
