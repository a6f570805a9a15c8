' Opens a FormBObras dialog in "Seleccionar" mode and copies the two shared VELTEVIK_ strings it
' leaves into the obra code and name boxes.
Partial Public Class FormInfBodega
    Inherits System.Windows.Forms.Form

#Region "Seleccionar Obras"
    Private Sub ButtonAyudaObra7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra7.Click
        Dim frApoyo As FormBObras
        frApoyo = New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        ' ShowDialog blocks, so both boxes are read only after the dialog closes; without a
        ' selection they stay empty.
        frApoyo.ShowDialog()
        TxtObra7.Text = VELTEVIK_varstr1
        TxtNombreObra7.Text = VELTEVIK_varstr2
    End Sub

#End Region
End Class
