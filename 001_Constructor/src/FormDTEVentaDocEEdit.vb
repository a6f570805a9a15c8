' Declares one half of a partial Windows Forms class: designer-managed controls (labels, text
' boxes, combo boxes, a check box, panels, a flow layout panel and grid text columns) together
' with public fields that outside code can read or set on the form instance. There are no methods
' here, so nothing in this file sets any field. Public strings and objects start as Nothing, the
' Long fields and the Decimal start at 0. Because the controls are declared WithEvents, handler
' methods in the class can attach to them with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormDTEVentaDocEEdit
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecioMoneda As System.Windows.Forms.TextBox
    Friend WithEvents LabelMoneda As System.Windows.Forms.Label
    Friend WithEvents IdRecurso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TarifaNeta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vigente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboTipoUso As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaCResultado As System.Windows.Forms.Button
    Friend WithEvents ChkRetencion As System.Windows.Forms.CheckBox
    Friend WithEvents PanelRetencion As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtRetencionNoFacturada As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtRetencionFacturada As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtAvance As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents CBBTipoRetencion As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtPorcRetencion As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtEstPagoRet As System.Windows.Forms.TextBox
    Friend WithEvents ComboObra1 As System.Windows.Forms.ComboBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LblImp1 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecioImp As System.Windows.Forms.TextBox

    ''' <summary>
    ''' MOD_AccionActual and both keys start as Nothing, so code that reads them must handle
    ''' Nothing. The keys are Object, so each use needs a cast to the expected type.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object

    ''' <summary>
    ''' Both Long fields start at 0, which is also what a reader sees when no caller has assigned
    ''' them.
    ''' </summary>
    Public widper As Long
    Public widlibrocabeza As Long
    Public wclasedoc As String
    Public wtipodoc As String
    Public wmoneda As String
    Public westadoaprobado As String
    Public westadodte As String
    Public wdidguia As String

    Public XdesdeRecursos As String

    ''' <summary>
    ''' wcambio starts at 0, so any amount multiplied by it before it is set gives 0, for example
    ''' 100 * 0 = 0.
    ''' </summary>
    Public wcambio As Decimal

    ''' <summary>
    ''' These four strings are set and read independently, and each starts as Nothing.
    ''' </summary>
    Public WTIPODOCREF1 As String
    Public WFOLIOREF1 As String
    Public WCODREF1 As String
    Public WRAZONREF1 As String

    ''' <summary>
    ''' This second action and key pair is separate from MOD_AccionActual and MOD_LlaveActual, so
    ''' writing one pair never changes the other.
    ''' </summary>
    Public MOD_AccionActualB As String
    Public KeyBuscarB As String
End Class
