' Declares, in a Partial form class, the form's designer-placed controls and a set of public
' fields that hold state for the form. The DesignerGenerated attribute marks the class as Windows
' Forms designer output. The control fields are declared WithEvents, so any Handles clause naming
' one of them binds to whatever control that field currently holds. No member has an initializer,
' so every field starts at its type's default value until some code assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVNotaVentaRECR
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope makes each control field reachable from any code in the same assembly, not only
    ''' from the form itself. Because the fields are WithEvents, assigning a different control to
    ''' one of them detaches Handles-bound handlers from the old control and attaches them to the
    ''' new one.
    ''' </summary>
    Friend WithEvents TxtPrecMinimo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonDetalleMaq As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtIdSDetalle As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtIdSCotDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantMinima As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TxtTotalCompra As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantCompra As System.Windows.Forms.TextBox
    Friend WithEvents ComboEstadoLinea As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecioPesos As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecurso3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DTPFFVcto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxHabitacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTot As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecurso As System.Windows.Forms.Button
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaUniEmbalaje As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtIdODetalle As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaRecurso2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaRecurso1 As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre2 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaClase As System.Windows.Forms.Button
    Friend WithEvents TxtIdRec2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreClase As System.Windows.Forms.TextBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents LblMoneda As System.Windows.Forms.Label
    Friend WithEvents TxtDescDet As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents LblImp2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecioImp As System.Windows.Forms.TextBox
    Friend WithEvents LblImp3 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotalImp As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Every field from here on is Public, so any code holding a reference to the form can read or
    ''' write it, including before the form is shown.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed As Object, so it can hold any value, such as a boxed number or a string. Using it in
    ''' arithmetic or comparisons needs late binding or an explicit conversion to a concrete type.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public MOD_AccionActualB As String
    ''' <summary>
    ''' The Long fields are signed 64-bit integers that start at 0. An unassigned field therefore
    ''' looks the same as one that was explicitly set to zero.
    ''' </summary>
    Public wcambio As Long
    Public widocabeza As Long
    Public widper As Long
    Public wmoneda As String
    Public wrut As String
    ''' <summary>
    ''' The Double fields use binary floating point, so decimal fractions are stored only
    ''' approximately. For example, 0.1 + 0.2 yields 0.30000000000000004, and totals built from such
    ''' values can differ in the last digits from exact decimal arithmetic.
    ''' </summary>
    Public xcantmax As Double
    Public xfletecab As Double
    Public xcomprafp As String
    Public xmodoOC As String
    ''' <summary>
    ''' The String fields start as Nothing. In Visual Basic, comparing Nothing with an empty string
    ''' using = gives True, so a test written that way treats an unset field and an empty one alike.
    ''' </summary>
    Public KeyBuscarB As String
    Public XdesdeRecursos As String
    Public KeyBuscarS As String
    Public XdesdeUso As String
    Public Xdesde As String
End Class
