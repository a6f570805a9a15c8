Imports System.Data.SqlClient
Imports Constructor

' Approval notices: NotificarAprobacion (ModuloConstructor.NotificacionCorreo) mails each recipient set up for the
' document type through the options' SMTP server (the mail stand-in that test.sh starts, which writes
' each message to the folder in CARPETA_CORREO).
Public Class CorreoTests

    <Fact>
    Public Sub AprobacionConcluida_EnviaElAvisoConElNumero()
        Iniciar()
        Using c As New SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlCommand("insert into mnotificaaprobaciones (Cliente, Empresa, Obra, TipoDoc, Usuario1, Nombre1, EMail1) values (@c, @e, @o, @t, @u, @n, @m)", c)
            cmd.Parameters.AddWithValue("@c", "DEMO")
            cmd.Parameters.AddWithValue("@e", "EMP1")
            cmd.Parameters.AddWithValue("@o", "OBRA1")
            cmd.Parameters.AddWithValue("@t", "Orden de Compra")
            cmd.Parameters.AddWithValue("@u", "ADMIN")
            cmd.Parameters.AddWithValue("@n", "Administrador")
            cmd.Parameters.AddWithValue("@m", "aprobador@demo.cl")
            cmd.ExecuteNonQuery()
        End Using
        Dim carpeta As String = Environment.GetEnvironmentVariable("CARPETA_CORREO")
        Dim antes = IO.Directory.GetFiles(carpeta).Length

        Using d As New Dialogos
            NotificarAprobacion("DEMO", "EMP1", "OBRA1", "Orden de Compra", "4711", "aprobada", 0)
            Assert.Empty(d.Vistos)
        End Using

        Dim nuevos = IO.Directory.GetFiles(carpeta).OrderBy(Function(f) f).Skip(antes).ToList()
        Assert.Single(nuevos)
        Dim texto As String = IO.File.ReadAllText(nuevos(0))
        Assert.Contains("aprobador@demo.cl", texto)
        Assert.Contains("Nº4711", Decodificado(texto))
    End Sub

    ' The body travels in base64 (UTF-8): the lines after the blank line that ends the part's headers.
    Friend Shared Function Decodificado(ByVal eml As String) As String
        Dim partes = eml.Replace(vbCrLf, vbLf).Split(New String() {vbLf & vbLf}, StringSplitOptions.None)
        Dim salida As New Text.StringBuilder
        For Each p In partes
            Try
                salida.Append(Text.Encoding.UTF8.GetString(Convert.FromBase64String(p.Split(New String() {vbLf & "--", vbLf & "."}, StringSplitOptions.None)(0).Replace(vbLf, ""))))
            Catch ex As FormatException
            End Try
        Next
        Return salida.ToString()
    End Function

End Class
