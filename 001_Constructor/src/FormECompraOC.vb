' Declares the fields of a Windows Forms form: control references held WithEvents, a block of
' DataGridView text column references, and public and private state fields. Because the class is
' Partial, these members join any other Partial declaration of FormECompraOC into one type, so all
' of its code shares these fields. The Imports are file-scoped, bringing JSON, Infragistics grid
' and Excel export, and SQL client names into scope for this file alone.
Imports Newtonsoft.Json
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid.ExcelExport

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraOC
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so a method in the class can attach to a control's events through a
    ''' Handles clause, and assigning a new instance to the field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents btnEliminaDetalle As System.Windows.Forms.Button
    Friend WithEvents btnNuevoDetalle As System.Windows.Forms.Button
    Friend WithEvents btnDetalleMaq As System.Windows.Forms.Button
    Friend WithEvents txtHExtra As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents PanelParidadDoc As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtParidad As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents BotonAceptarParidadDoc As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtCambioAMonedaEmp As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ButtonDesdeNV As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Column objects for a DataGridView, kept as fields so code can reach a column by reference
    ''' rather than by its name string.
    ''' </summary>
    Friend WithEvents IdODetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniEmbalaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModoOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantCompra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCompra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroSRObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdNVDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboProveedor As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PnCCostos As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaNotaVenta As System.Windows.Forms.Button
    Friend WithEvents TxtNumNV As System.Windows.Forms.TextBox
    Friend WithEvents chkDetalleRecurso As CheckBox
    Friend WithEvents Label35 As Label
    Friend WithEvents TxtDescripcionOC As TextBox
    Friend WithEvents txtIdNV As TextBox
    Friend WithEvents PnDetalleRec As System.Windows.Forms.Panel
    Friend WithEvents btnBuscarProveedorPriririx As Button

    ''' <summary>
    ''' Public fields start at the language defaults (Nothing for String and Object, 0 for Long,
    ''' False for Boolean) until code assigns them, and any caller holding the form can change them
    ''' without checks.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed as Object, so it can hold a key of any type and readers must convert it before use.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean
    Public xcomprafp As String
    Public XMAILPROVEE As String
    Public FlagInvitacion As Boolean
    Public activaNV As String
    Public Token As String

    ''' <summary>
    ''' The field has the same name as the SqlClient type, so inside this class the bare name in an
    ''' expression means this field, which stays Nothing until assigned.
    ''' </summary>
    Private SqlDataAdapter As SqlDataAdapter
    Private EL_Ente_Invitado As String
End Class
