<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEComprasgestion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The DesignerGenerated attribute marks this class as owned by the Windows Forms designer,
    ''' which rewrites these declarations when the form is edited there, so hand changes to these
    ''' fields can be lost.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid columns are also WithEvents fields, so code can reach them by name and handle their
    ''' events directly. Renaming one breaks every Handles clause or reference to it at compile
    ''' time.
    ''' </summary>
    Friend WithEvents EditClase As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAvance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAvanceDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PptoCant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PptoPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PptoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompradoCant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompradoPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompradoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorComprarCant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorComprarPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorComprarValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proyectado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonInfRecxActiv As System.Windows.Forms.Button
    Friend WithEvents ButtonVerPptoO As System.Windows.Forms.Button
    Friend WithEvents ButtonVerPptoW As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaPpto As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumaComprado As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaTotPorComprar As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaCostoEsperadoE As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaDiferenciaEx As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckOtros As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These public String fields start as Nothing and nothing here checks them, so code that reads
    ''' them must allow for Nothing until they are assigned.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' This is typed Object so the key can be of any type. Readers must convert it to the key's
    ''' real type, and it is Nothing until set.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public KeyBuscar As String
    ''' <summary>
    ''' In VB.NET one As clause applies to every name in the list, so both nnivel and xclase are
    ''' String, not Object.
    ''' </summary>
    Public nnivel, xclase As String

    ''' <summary>
    ''' This view is Nothing until it is assigned, so filtering or reading through it before then
    ''' raises NullReferenceException.
    ''' </summary>
    Private miVista As DataView
End Class
