Imports ActualizadorAPP

' The updater's start: signed in, it asks the update server (TraerArchivos, the stand-in that
' test.sh starts, holding stubs/ServiciosWeb/archivos/) for the files of the client's version
' and shows them.
Public Class InicioTests

    <Fact>
    Public Sub Inicio_MuestraLosArchivosDeLaVersion()
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim a = TryCast(f, FormAcceso)
                          If a Is Nothing Then Return
                          a.TxtCliente.Text = "DEMO"
                          a.TxtUsuario.Text = "ADMIN"
                          a.TxtClave.Text = "demo123"
                          a.OK.PerformClick()
                      End Sub
            Inicio.Main()
            Assert.Equal(2, d.Vistos.Count)
            Dim lineas As String() = d.Vistos(1).Split({vbCrLf, vbLf}, StringSplitOptions.None)
            Assert.EndsWith("Archivos de la versión 1.1.4:", lineas(0))
            Assert.Equal({"LEAME.txt", "NOVEDADES.txt"}, lineas.Skip(1))
        End Using
    End Sub

End Class
