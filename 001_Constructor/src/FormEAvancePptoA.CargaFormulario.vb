Partial Public Class FormEAvancePptoA
    Inherits System.Windows.Forms.Form

    Private Sub FormEAvancePptoA_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormEAvancePptoA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
    End Sub

    ''' <summary>
    ''' ClearMemory runs in FormClosing, before the form has closed, so it runs while the controls
    ''' still exist.
    ''' </summary>
    Private Sub FormEAvancePptoA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEAvancePptoA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both captions are built once, at load, from VELTEVIK_AliasBodega, so a later change to the
        ' alias leaves these buttons showing the old text.
        ButtonSalBodega.Text = "Nueva S." & VELTEVIK_AliasBodega
        Button2.Text = "Corrige PU S." & VELTEVIK_AliasBodega
        ' The action, progress id and site id are read from the shared VELTEVIK_ values only at load,
        ' so callers must set them before the form is shown; changing them afterwards doesn't
        ' reach this form.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The branch below tests this text box, not VELTEVIK_LlaveActual itself, so it sees the value
        ' after CStr has turned it into text.
        TxtIdAvance.Text = CStr(VELTEVIK_LlaveActual)
        TxtObra.Text = CStr(VELTEVIK_LlaveActual2)
        KeyBuscar = "0"
        ' Inicia_campos runs before Llena_Campos(0), and both run before Activa_Campos, so keep
        ' this order when adding steps.
        Inicia_campos()
        Llena_Campos(0)
        ' Val reads only the leading numeric part of the text, so "12" gives 12 and
        ' Activa_Campos(3), while text that doesn't start with a number gives 0 and
        ' Activa_Campos(1), the same as an id of 0.
        If Val(TxtIdAvance.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

End Class
