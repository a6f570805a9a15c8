<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormERecursosM
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnCodigo As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelMexico As System.Windows.Forms.Panel

    ''' <summary>
    ''' Public so the calling code can set it before the form is shown. It starts as Nothing, and
    ''' VB's "=" string comparison treats Nothing as equal to "", so an unset action matches an
    ''' empty one.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed Object so it can hold a key of any type; readers must convert it back to the type that
    ''' was stored, and it is Nothing until assigned.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public KeyBuscar As String
    ''' <summary>
    ''' Being a Long, this starts at 0 rather than Nothing, so a zero here cannot be told apart from
    ''' a value that was never set.
    ''' </summary>
    Public KeyBuscar1 As Long
End Class
