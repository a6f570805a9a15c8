Option Compare Text

Partial Public Class FormERecursos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated fires every time this form gets focus back, not just the first time it is shown,
    ''' so the detail is rebuilt on each return, for example after another window closes.
    ''' </summary>
    Private Sub FormERecursos_Activated(ByVal sender As Object, ByVal e As System.EventArgs)
        Llena_Detalle()
    End Sub

    Private Sub FormERecursos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' The key is copied out before ClearMemory runs, so the text the box holds at closing is
        ' what stays in VELTEVIK_LlaveActual10.
        VELTEVIK_LlaveActual10 = TxtIdRec.Text
        ClearMemory()
    End Sub

    Private Sub FormERecursos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This keeps the form's own copy of VELTEVIK_AccionActual as it stood at load.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The caller must set VELTEVIK_LlaveActual before opening this form. An empty value leads to
        ' mode 1 below.
        TxtIdRec.Text = VELTEVIK_LlaveActual
        ' The search key is cleared so that no key left from an earlier use is picked up here.
        KeyBuscar = ""
        KeyBuscar1 = 0
        ' Inicia_campos runs first so that Llena_Campos fills fields that are already set up.
        Inicia_campos()
        Llena_Campos()
        ' This tests the text box after Llena_Campos has run, so the mode follows whatever key the
        ' fill leaves there, not only the key passed in. An empty key picks mode 1 and any other
        ' value picks mode 3.
        If TxtIdRec.Text <> "" Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub
End Class
