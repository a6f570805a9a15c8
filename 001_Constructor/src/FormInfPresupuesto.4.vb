Imports Constructor.ModuloConstructor

Partial Public Class FormInfPresupuesto
    Inherits System.Windows.Forms.Form

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Ayuda As New FormAAyuda
        ' Topic key is set before Show so help opens on this report.
        VELTEVIK_LlaveActual = "FormInfPresupuesto"
        Ayuda.Show()
    End Sub

End Class
