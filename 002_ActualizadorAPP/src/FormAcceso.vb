''' <summary>
''' Modal login dialog. OK checks the client, user and password through Control_Acceso; on success
''' it keeps the version string that call stored and closes with OK, and on failure the dialog stays
''' open. Iniciar shows the dialog and returns that string, or an empty one if the dialog closed any
''' other way.
''' </summary>
Public Class FormAcceso

    Dim veces As Integer = 0
    Private Const NumeroIntentos As Integer = 3
    Dim p As String = ""
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        'Ahora hay que comprobar si es correcto
        If Control_Acceso(TxtCliente.Text, TxtUsuario.Text, TxtClave.Text) = True Then
            p = VELTEVIK_VELTEVIKVersion
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            MsgBox("Usuario o Clave incorrecta")
        End If
    End Sub
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        p = ""
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()

    End Sub
    Public Function Iniciar() As String
        Me.ShowDialog()
        Return p
    End Function

End Class
