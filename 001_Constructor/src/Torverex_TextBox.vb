''' <summary>
''' The project's text box: a TextBox that the machinery screens place in their designers.
''' </summary>
Public Class Torverex_TextBox
    Inherits System.Windows.Forms.TextBox

End Class
