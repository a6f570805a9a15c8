' Declares the controls and state fields of a Windows Forms form as one part of a partial class.
' The DesignerGenerated attribute marks it for the Windows Forms designer, and each control field
' uses WithEvents so handlers in other parts of the class can attach through Handles clauses. The
' layout nests flow-layout panels and panels around a data grid whose typed columns are each
' declared as their own field. The fields at the end hold state, and the Public ones can be read
' or set by any code holding the form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVNotaVentaE
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to this control's events with a Handles clause; reassigning the
    ''' field moves those bindings to the new instance.
    ''' </summary>
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnNotaVenta As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents pnTipoNV As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnpagowp As System.Windows.Forms.Panel
    Friend WithEvents pnflete As System.Windows.Forms.Panel
    Friend WithEvents ButtonDSel As System.Windows.Forms.Button
    Friend WithEvents ButtonSel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCostoEsperado As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each column field below belongs to this grid, so cells can be reached by column name instead
    ''' of by a fixed index.
    ''' </summary>
    Friend WithEvents DGVRecursos As System.Windows.Forms.DataGridView
    Friend WithEvents IdODetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check-box column gives every grid row its own tick box.
    ''' </summary>
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniEmbalaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Habitacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ffacturacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FleteUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorFlete As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantCompra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCompra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModoOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroSRObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaldoCant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PnCostoEsperado As System.Windows.Forms.Panel
    Friend WithEvents btndesdecotiza As Button

    ''' <summary>
    ''' Public fields default to Nothing, 0 or False until some caller assigns them.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' With no As clause this field is typed Object and accepts any value; such declarations
    ''' compile only with Option Strict Off.
    ''' </summary>
    Public MOD_LlaveActual
    Public MOD_LlaveActual2
    Public MOD_LlaveActual3
    ''' <summary>
    ''' Long is a 64-bit integer, so it holds keys beyond the Integer range.
    ''' </summary>
    Public KeyBuscar As Long
    Public WModif_Detalle As Boolean
    Public xcomprafp As String
    ''' <summary>
    ''' Dim at class level is Private, so unlike the Public fields above this is visible only inside
    ''' the class's own parts.
    ''' </summary>
    Dim parDoc

    ''' <summary>
    ''' Also untyped, so it is Object and starts as Nothing.
    ''' </summary>
    Dim CambioAMonedaEmp
    Public nFlete As Integer

End Class
