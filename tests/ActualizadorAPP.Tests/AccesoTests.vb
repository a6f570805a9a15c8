Imports ActualizadorAPP

' The updater's job: FormAcceso signs in through Control_Acceso against the sign-in service
' (the stand-in on 127.0.0.1 that test.sh starts) and hands back the version it was given.
Public Class AccesoTests

    Private Shared Function Ingresar(ByVal cliente As String, ByVal usuario As String, ByVal clave As String) As FormAcceso
        Inicia_Variables()
        Dim f As New FormAcceso
        f.Show()
        f.TxtCliente.Text = cliente
        f.TxtUsuario.Text = usuario
        f.TxtClave.Text = clave
        f.OK.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub UsuarioConocido_RecibeLaVersion()
        Using d As New Dialogos
            Dim f = Ingresar("DEMO", "ADMIN", "demo123")
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal("1.1.4", VELTEVIK_VELTEVIKVersion)
            Assert.Empty(d.Vistos)
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub ClaveErronea_EsRechazada()
        Using d As New Dialogos
            Dim f = Ingresar("DEMO", "ADMIN", "otra")
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
            Assert.Contains(d.Vistos, Function(v) v.Contains("Usuario o Clave incorrecta"))
            f.Dispose()
        End Using
    End Sub

End Class
