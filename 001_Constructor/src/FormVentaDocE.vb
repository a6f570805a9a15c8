Option Strict Off
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVentaDocE
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents IdDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdGuia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniEmbalaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioMoneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotaCIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineaExenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CuentaContable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoRecupera As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoPorc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bodega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnTerminar As System.Windows.Forms.Button
    Friend WithEvents LabelCom3 As System.Windows.Forms.Label
    Friend WithEvents LabelCom2 As System.Windows.Forms.Label
    Friend WithEvents LabelCom1 As System.Windows.Forms.Label
    Friend WithEvents LabelCom As System.Windows.Forms.Label
    Friend WithEvents TxtIvaCom As System.Windows.Forms.TextBox
    Friend WithEvents TxtExentoCom As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetoCom As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Public String that stays Nothing until assigned, and any code with the form can set it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed Object, so it can hold a key of any type. It stays Nothing until assigned, and
    ''' comparisons on it are late bound.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Public Long with a default of 0 until a caller assigns it.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Public Boolean with a default of False. Any code holding a reference to the form can change
    ''' it.
    ''' </summary>
    Public WModif_Detalle As Boolean
    Public wtdoc As String
    ''' <summary>
    ''' No type is given, so under Option Strict Off this field is Object. Arithmetic or comparisons
    ''' on it are resolved at run time, and a value that cannot convert fails only where it is used,
    ''' not when it is compiled.
    ''' </summary>
    Public xRangoTolerancia

    ''' <summary>
    ''' With Option Strict Off, a Double or Decimal assigned to this Long is converted silently with
    ''' round-half-to-even: 2.5 becomes 2 and 3.5 becomes 4. A rate with decimals stored here loses
    ''' them.
    ''' </summary>
    Public xiva As Long

End Class
