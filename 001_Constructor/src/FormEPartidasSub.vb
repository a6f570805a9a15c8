' Declares the designer side of a partial Windows Forms class: the buttons, combo box, labels,
' text box, tooltip and grid columns the form shows, plus public fields that hold working state.
' Every control and column field is declared WithEvents, so handlers in other parts of the partial
' class can attach to their events with Handles clauses. None of the fields has an initializer, so
' each starts as 0 or Nothing until some code assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEPartidasSub
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonNuevoMultiple As System.Windows.Forms.Button

    Friend WithEvents btncalc As System.Windows.Forms.Button
    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach these controls directly, not just the
    ''' form itself.
    ''' </summary>
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ButtonElimSelec As System.Windows.Forms.Button
    Friend WithEvents ButtonDuplicaRec As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtCantPart As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Partida1 here and Partida further down are two separate column fields, so code must pick the
    ''' intended one by name.
    ''' </summary>
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoPU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrupoUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartidaPertenece As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Sel is the only check-box column; its cells hold a checked state rather than text like every
    ''' other column.
    ''' </summary>
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Porcent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comentario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These public fields can be read or written by any code holding a reference to the form.
    ''' MOD_LlaveActual is typed Object, so it accepts a key of any type, and value types are boxed.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' The Int64 fields start at 0, so a value of 0 cannot be told apart from one that was never
    ''' set.
    ''' </summary>
    Public KeyBuscar As Int64
    Public wIdPptoOrigen As Int64

    Public XidAnalisis As Int64
    Public xPartida As String
    Public xDescripcion As String
    Public xUnidad As String
    ''' <summary>
    ''' dtm and dsN start as Nothing, so reading their rows before assignment throws a
    ''' NullReferenceException.
    ''' </summary>
    Public dtm As DataTable
    ''' <summary>
    ''' widrecnuevo and wdesde are strings, unlike the Int64 key fields above, so any numeric use
    ''' needs a conversion.
    ''' </summary>
    Public widrecnuevo As String
    Public wdesde As String
    Public dsN As DataTable

End Class
