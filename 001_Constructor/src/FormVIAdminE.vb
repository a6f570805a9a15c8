' Declares the designer-side half of a Windows Forms form: buttons, text boxes, labels, panels,
' picture boxes, a tab control with two pages, two data grids and their text-box column objects,
' plus a handful of public and private state fields. Nothing here runs; the fields only hold
' references and values that other parts of this partial class create, wire up and read. Because
' the class is Partial, these declarations merge with the rest of the class at compile time, so
' every member is visible to all of its parts.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVIAdminE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets Handles clauses anywhere in the partial class attach to
    ''' their events; assigning a new control to one of these fields moves those handlers to the new
    ''' instance. Friend makes them reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents ButtonAprobado As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEnviar As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtMontoPie As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtMontoReserva As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtGlosaPie As System.Windows.Forms.TextBox
    Friend WithEvents txtGlosaReserva As System.Windows.Forms.TextBox
    Friend WithEvents txtVendedor As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtIdVendedor As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaVendedor As System.Windows.Forms.Button
    Friend WithEvents ButtonAnular As System.Windows.Forms.Button
    Friend WithEvents ButtonDesistimiento As System.Windows.Forms.Button
    Friend WithEvents TxtIdReservaB As System.Windows.Forms.TextBox
    Friend WithEvents TabAdmin As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DGVProductos As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Grid columns are kept as named fields so code can refer to a column by object rather than by
    ''' index or header text; their order here does not set their display order.
    ''' </summary>
    Friend WithEvents IdAdminDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MtTerreno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MtConstruido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DGVDatosAd As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdDocumento As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These generically named columns are ordinary text-box columns like the ones above and behave
    ''' the same way.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreProd2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorExento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Val1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Val2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Totales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Declaraciones"
    ''' <summary>
    ''' Public String that starts as Nothing until assigned; any code that can reach the form
    ''' instance may set or read it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Having no As clause, this field is typed Object, which compiles only with Option Strict Off,
    ''' and it starts as Nothing, so it can carry a value of any type.
    ''' </summary>
    Public MOD_LlaveActual
    ''' <summary>
    ''' Long fields default to 0, so until something assigns them, reads see 0 rather than an empty
    ''' value.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    ''' <summary>
    ''' Public String fields like this one start as Nothing, not as an empty string, so a check
    ''' against "" fails until a value is assigned.
    ''' </summary>
    Public XIdTipodesde As String
    Public importCotizacion As String
    ''' <summary>
    ''' Private Integer starting at 0; only code inside this class, across its partial parts, can
    ''' change it.
    ''' </summary>
    Private ErrorM As Integer

#End Region


End Class
