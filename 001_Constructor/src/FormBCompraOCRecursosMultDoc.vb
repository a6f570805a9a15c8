' Declares, for a Windows Forms form class, the fields that hold its designer-managed pieces and
' its public working state, with no methods of its own. Text-box columns for a DataGridView, then
' labels, panels, combo boxes, text boxes and buttons are typed as Friend WithEvents, so any code
' in the same assembly can reach them and handlers can attach through Handles clauses. Public
' fields at the end take values from outside the form, and two private fields keep a TipoDoc
' object and a DataTable. None of the fields is initialized here, so each starts as Nothing, or
' zero for the Double.
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormBCompraOCRecursosMultDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer-style IContainer for non-control components owned by the form; it is only declared
    ''' here, so it stays Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Grid columns from here to ConStock are all DataGridViewTextBoxColumn, so each of their cells
    ''' is shown and edited through a text box.
    ''' </summary>
    Friend WithEvents UniEmbalaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Moneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModoOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' WithEvents on each control lets a method handle its events with a Handles clause naming the
    ''' field, such as ButtonGrabar.Click.
    ''' </summary>
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaClaseB As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelBienServ As System.Windows.Forms.Panel
    Friend WithEvents ComboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBienServ As System.Windows.Forms.ComboBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboConStock As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PnCCostos As System.Windows.Forms.Panel
    Friend WithEvents txtIdNV As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcionOC As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaNotaVenta As System.Windows.Forms.Button
    Friend WithEvents TxtNumNV As System.Windows.Forms.TextBox
    Friend WithEvents PnAreaPartida As System.Windows.Forms.Panel
    Friend WithEvents TxtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaAreaPartida As System.Windows.Forms.Button
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents PnBodega As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtBodega As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaBodega As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotalImp As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioMonedaImp As System.Windows.Forms.TextBox
    Friend WithEvents LblImp3 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LblImp2 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LblImp1 As System.Windows.Forms.Label

    ''' <summary>
    ''' These public fields can be written by any caller; the Strings start as Nothing rather than
    ''' holding text, so code that reads them must allow for Nothing.
    ''' </summary>
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    Public zTipoDoc As String
    Public zClaseDoc As String
    Public zCResultado As String
    Public ztipo As String
    Public zmoneda As String
    ''' <summary>
    ''' ziva is a Double, so it reads as 0 until a value is assigned.
    ''' </summary>
    Public ziva As Double
    ''' <summary>
    ''' Dim at class level makes these two fields Private to the form; both hold Nothing until code
    ''' in the class assigns them.
    ''' </summary>
    Dim objTipoDoc As TipoDoc
    Dim dtParDoc As DataTable

End Class
