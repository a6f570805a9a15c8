Public Class FFormERemIPC
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Formulario As New FormAAyuda
        ' Set before Show, because the help form's Load runs inside Show.
        VELTEVIK_LlaveActual = "FormERemIPC"
        Formulario.Show()
    End Sub
End Class
