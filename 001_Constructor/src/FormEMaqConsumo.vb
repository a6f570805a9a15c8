' Holds the designer-side declarations of a Windows Forms form: buttons, combo boxes, text boxes,
' labels, picture boxes, a panel and a set of grid text columns, plus public and private fields
' that carry document state. Each control field is declared WithEvents, so event handlers in other
' parts of this partial class can attach to it with Handles clauses. The public fields can be read
' or set by any code that holds a reference to the form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEMaqConsumo
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one of them detaches
    ''' Handles-bound handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents ButtonNuevaLinea As System.Windows.Forms.Button
    Friend WithEvents ComboTipoMaquina As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPUHE As System.Windows.Forms.TextBox
    Friend WithEvents TxtPUSinOp As System.Windows.Forms.TextBox
    Friend WithEvents txtPUnitarios As System.Windows.Forms.TextBox
    Friend WithEvents txtPUnitariosIni As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TxtCambioAMonedaEmp As System.Windows.Forms.TextBox
    Friend WithEvents TxtCambio As System.Windows.Forms.TextBox
    Friend WithEvents TxtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents PanelParidadDoc As System.Windows.Forms.Panel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtParidad As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents BotonAceptarParidadDoc As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' These columns are declared Friend, so any code in the same assembly can change their
    ''' properties directly.
    ''' </summary>
    Friend WithEvents IdMConsumoDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMConsumoCab As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idnotaVenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroOCObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantFact As System.Windows.Forms.DataGridViewTextBoxColumn

    Public MOD_AccionActual As String
    ''' <summary>
    ''' One As clause covers both names, so each is typed Object and can hold any key value,
    ''' including a boxed number or Nothing.
    ''' </summary>
    Public MOD_LlaveActual, MOD_LlaveActual2 As Object

    Public wcambio As Long
    Public widper As Long
    Public widlibrocabeza As Long

    Public wclasedoc As String
    Public wtipodoc As String
    Public wmoneda As String

    Public westadoaprobado As String

    ''' <summary>
    ''' Long is a 64-bit integer, so this key reads as 0 until it is assigned.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' All three names are typed Object and are Private, so only code within this class, including
    ''' its other partial parts, can reach them.
    ''' </summary>
    Private parEmpresa, parDoc, CambioAMonedaEmp As Object

End Class
