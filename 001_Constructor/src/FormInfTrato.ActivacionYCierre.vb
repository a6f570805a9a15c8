Partial Public Class FormInfTrato
    Inherits System.Windows.Forms.Form

    Private Sub FormInfBodega_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub

    ''' <summary>
    ''' FormClosing fires before the form closes, and another handler can still cancel the close
    ''' through e.Cancel, so the form may stay open after ClearMemory has run.
    ''' </summary>
    Private Sub FormInfTrato_FormClosing(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Nothing here sets e.Cancel, so this step never holds the close back.
        Call ClearMemory()
    End Sub
End Class
