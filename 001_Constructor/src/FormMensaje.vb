Public Class FormMensaje

    Private Sub FormMensaje_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set VELTEVIK_varstr10 before showing; the label reads it only at load.
        Label1.Text = VELTEVIK_varstr10
    End Sub

End Class
