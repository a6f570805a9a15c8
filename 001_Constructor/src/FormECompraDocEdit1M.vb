<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormECompraDocEdit1M
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelBusqueda2 As System.Windows.Forms.Panel
    Friend WithEvents DGVBuscar1 As System.Windows.Forms.DataGridView
    Friend WithEvents IdCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents ComboExento As System.Windows.Forms.ComboBox
    Friend WithEvents LblImp3 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LblImp2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotalImp As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioMonedaImp As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Public fields, like the rest of this group, can be read and overwritten by any code holding
    ''' a reference to the form, both before and after it is shown.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' No As clause, so both fields are Object and any use of them is late-bound. A key of any type
    ''' can be stored, and type mismatches surface only at run time, not at compile time.
    ''' </summary>
    Public MOD_LlaveActual, MOD_LlaveActual2
    Public xclasedoc As String
    ''' <summary>
    ''' In VB.NET the As clause covers every name in the list, so both widper and widlibrocabeza are
    ''' Long. Both start at 0 until assigned.
    ''' </summary>
    Public widper, widlibrocabeza As Long
    ''' <summary>
    ''' All five are String and start as Nothing, not "". The VB = operator treats Nothing as equal
    ''' to "", but calling a member such as Length or Trim on an unassigned one throws.
    ''' </summary>
    Public wclasedoc, wtipodoc, wmoneda, westadoaprobado, westadodoc As String
    ''' <summary>
    ''' Decimal keeps exact base-10 fractions, so a rate such as 3.725 is stored without binary
    ''' rounding. It starts at 0 until set.
    ''' </summary>
    Public wcambio As Decimal
    ''' <summary>
    ''' Starts at 0 until assigned. A caller that never sets it leaves 0 here.
    ''' </summary>
    Public KeyBuscar As Long
    Public xtipodoc, xmoneda As String
    ''' <summary>
    ''' Both are Double, while wcambio is Decimal. Mixing a Double with a Decimal in one expression
    ''' gives a Double, so results lose Decimal's exact base-10 fractions.
    ''' </summary>
    Public xvalor_ini, xcant_ini As Double
End Class
