' Declares the fields for a Windows Forms form's controls, plus three public values that describe
' a selected budget record. The DesignerGenerated attribute marks the class as maintained by the
' Windows Forms Designer, which rewrites it when the form is edited visually. Because the class is
' Partial, it merges with every other FormUtilPresupuesto declaration in the same namespace and
' assembly, so the code that creates, lays out and handles these controls lives in those other
' parts. Each control field is Friend WithEvents, so methods with Handles clauses stay wired to
' whatever control the field holds, while the public fields pass state to any code that holds the
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormUtilPresupuesto
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form. Because the field is WithEvents, assigning it a different control moves every
    ''' Handles-clause handler from the old instance to the new one, and assigning Nothing detaches
    ''' them all.
    ''' </summary>
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyudaPartida5 As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePartida5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida5 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar5 As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePpto5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroPpto5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPpto5 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The order of these declarations has no effect on layout, tab order or which tab page shows a
    ''' control; those come from the properties and parent collections set when the controls are
    ''' built.
    ''' </summary>
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TxtNroPpto6 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoAreaNuevo6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoAreaActual6 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LabelCambioCArea As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar7 As System.Windows.Forms.Button
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonAyudaRecurso8 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreRec8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRec8 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaPpto8 As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePpto8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroPpto8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPpto8 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtPorcLlss8 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar8 As System.Windows.Forms.Button
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboVariaCant8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ComboTipo4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPpto6 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPpto6 As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePpto6 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These are plain public fields with no property logic, so any code holding the form can
    ''' overwrite them at any time. Until something assigns them, the two Long fields hold 0 and the
    ''' String holds Nothing. Code that reads them cannot tell an unset value from a real zero.
    ''' </summary>
    Public xIdPpto As Long
    Public xNroPpto As Long
    ''' <summary>
    ''' Calling an instance method such as Trim on this field before anything assigns it throws
    ''' NullReferenceException, whereas the Visual Basic Len function treats Nothing as length zero.
    ''' </summary>
    Public xNombrePpto As String
End Class
