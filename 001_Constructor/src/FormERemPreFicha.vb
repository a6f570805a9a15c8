<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemPreFicha
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label106 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents DTPFecha1Cot As DateTimePicker
    Friend WithEvents Label27 As Label
    Friend WithEvents txtPais As TextBox
    ''' <summary>
    ''' Pais is a Label. The editable text box next to it is txtPais.
    ''' </summary>
    Friend WithEvents Pais As Label

    ''' <summary>
    ''' MOD_AccionActual has no initializer, so it holds Nothing until some code assigns it.
    ''' Anything that reads it has to handle that case before comparing it to an action value.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Declared As Object so it can carry a key of any type. Readers must cast it back to the type
    ''' that was stored, and it is Nothing until assigned.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public KeyBuscar As String
    ''' <summary>
    ''' KeyBuscarApv is a Long, while KeyBuscar and KeyBuscar2 are Strings, so the two kinds of
    ''' lookup key cannot be swapped without conversion. An unset KeyBuscarApv reads as 0.
    ''' </summary>
    Public KeyBuscarApv As Long
    ''' <summary>
    ''' XNficha is a Long and Xidficha is a String, so comparing or copying one into the other needs
    ''' an explicit conversion. Until assigned, they read as 0 and Nothing.
    ''' </summary>
    Public XNficha As Long
    Public Xidficha As String
    ''' <summary>
    ''' Xtipotrabajador starts at 0, so a 0 here cannot be told apart from a value that was never
    ''' set by looking at this field alone.
    ''' </summary>
    Public Xtipotrabajador As Integer
    Public KeyBuscar2 As String

End Class
