<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPartida2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaPorc As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtUtilidad As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtImprevistos As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtGastosGenerales As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each grid column is also held as its own WithEvents field. Code can reach a column directly,
    ''' without looking it up by index or name in the grid's Columns collection.
    ''' </summary>
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaActualizacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreGrupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The columns named DataGridViewTextBoxColumn1 to 10 carry no meaning in their names. Check
    ''' which grid and data property each one belongs to before reusing it.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Porcent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comentario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoPU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrupoUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartidaPertenece As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These fields are Public, so another form can set them before showing this one. Nothing here
    ''' gives them a value, so they start as Nothing until a caller or this class assigns them.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' The three keys are typed Object, so whatever value a caller stores is kept with its own
    ''' type. A reader must convert it before comparing or using it as a number.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    Public MOD_LlaveActual3 As Object
    ''' <summary>
    ''' This field is Long, a 64-bit integer, and starts at zero when not assigned. Zero may need to
    ''' be told apart from a real identifier where it is read.
    ''' </summary>
    Public wIdPptoOrigen As Long
    Public wtipoubicacion As String
    ''' <summary>
    ''' KeyBuscar is a String while KeyBuscar2 is a Long. A caller passing a search key must use the
    ''' field of the matching type.
    ''' </summary>
    Public KeyBuscar As String
    Public KeyBuscar2 As Long

    ''' <summary>
    ''' These string fields start as Nothing, not as an empty string. String methods called on them
    ''' before they are set will fail, while the = operator in VB treats Nothing as equal to "".
    ''' </summary>
    Public xPartida As String
    Public xDescripcion As String
    Public xUnidad As String
    ''' <summary>
    ''' wpartida is a separate field from xPartida. Setting one does not change the other.
    ''' </summary>
    Public wpartida As String
End Class
