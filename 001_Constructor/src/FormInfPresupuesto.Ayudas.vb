' Help buttons of the budget report screen. Each sets shared VELTEVIK_ values, opens a help or
' picker form, and picker results are read back from those values once the modal form closes. The
' area picker receives the budget id already in TxtIdPpto.
Imports Constructor.ModuloConstructor

Partial Public Class FormInfPresupuesto
    Inherits System.Windows.Forms.Form

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Ayuda As New FormAAyuda
        ' Set before Show, which does not block, so the value is in place when the help form
        ' opens.
        VELTEVIK_LlaveActual = "FormInfPresupuesto"
        Ayuda.Show()
    End Sub

    ' The budget, its area and the resources' class are picked as the other screens' help buttons of those lists
    ' pick them; a budget chosen enables the prints.
    Private Sub ButtonAyudaPpto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPpto.Click
        Dim FormB As New FormBPresupuesto
        ' Cleared first, so the boxes get 0 and empty text, not an earlier pick, unless the picker
        ' sets them.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks, so the values below are read only after the picker closes.
        FormB.ShowDialog()
        TxtIdPpto.Text = VELTEVIK_varnum1
        TxtNroPpto.Text = VELTEVIK_varnum2
        TxtNombrePpto.Text = VELTEVIK_varstr1
        Lee_Presupuesto()
        ' Val of an empty or non-numeric id gives 0, which keeps both print buttons off; an id of
        ' "12" enables them.
        ButtonImprimir.Enabled = (Val(TxtIdPpto.Text) <> 0)
        ButtonImprimir1.Enabled = (Val(TxtIdPpto.Text) <> 0)
    End Sub

    Private Sub ButtonAyudaArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaArea.Click
        Dim fr As New FormBPresupuestoAreaPartida
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' The area picker over the budget chosen.
        fr.widpptoO = Val(TxtIdPpto.Text)
        fr.MOD_desde = "InfPresupuesto"
        fr.ShowDialog()
        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtNombreArea.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        Dim FForm As New FormERecursosClase
        ' Same reset-then-read order as the budget picker, with two strings for class code and
        ' name.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FForm.ShowDialog()
        TxtClase.Text = VELTEVIK_varstr1
        TxtNombreClase.Text = VELTEVIK_varstr2
    End Sub

End Class
