' Stand-in for the sign-in and data REST API (see Programa.vb): users from usuarios.txt, tokens
' kept in memory for an hour.

Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Module Acceso

    Public Class Usuario
        Public Cliente As String
        Public Usuario As String
        Public Clave As String
        Public Version As String
    End Class

    Private ReadOnly Tokens As New Dictionary(Of String, Usuario)
    Private ReadOnly Vence As New Dictionary(Of String, DateTime)

    Public Function ArchivoUsuarios() As String
        Dim archivo As String = System.Configuration.ConfigurationManager.AppSettings("usuarios")
        If String.IsNullOrEmpty(archivo) Then archivo = "usuarios.txt"
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, archivo)
    End Function

    Private Function LeerUsuarios() As List(Of Usuario)
        Dim lista As New List(Of Usuario)
        If Not File.Exists(ArchivoUsuarios()) Then Return lista
        For Each linea As String In File.ReadAllLines(ArchivoUsuarios())
            If linea.Trim() = "" OrElse linea.TrimStart().StartsWith("#") Then Continue For
            Dim c As String() = linea.Split(";"c)
            If c.Length < 4 Then Continue For
            lista.Add(New Usuario With {.Cliente = c(0).Trim(), .Usuario = c(1).Trim(), .Clave = c(2).Trim(), .Version = c(3).Trim()})
        Next
        Return lista
    End Function

    ' The programs' encryption of one value: 3DES, ECB, key and text as Unicode bytes, Base64.
    Private Function Cifrar(ByVal texto As String, ByVal clave As String) As String
        Dim tdes As New TripleDESCryptoServiceProvider()
        tdes.Key = Encoding.Unicode.GetBytes(clave)
        tdes.Mode = CipherMode.ECB
        Dim bytes As Byte() = Encoding.Unicode.GetBytes(texto)
        Return Convert.ToBase64String(tdes.CreateEncryptor().TransformFinalBlock(bytes, 0, bytes.Length))
    End Function

    Private Function Autorizacion(ByVal ctx As HttpListenerContext, ByVal esquema As String) As String
        Dim h As String = ctx.Request.Headers("Authorization")
        If h Is Nothing OrElse Not h.StartsWith(esquema & " ", StringComparison.OrdinalIgnoreCase) Then Return Nothing
        Return h.Substring(esquema.Length + 1).Trim()
    End Function

    Private Function UsuarioDelToken(ByVal ctx As HttpListenerContext) As Usuario
        Dim token As String = Autorizacion(ctx, "Bearer")
        If token Is Nothing Then Return Nothing
        SyncLock Tokens
            If Not Tokens.ContainsKey(token) Then Return Nothing
            If Vence(token) < DateTime.Now Then
                Tokens.Remove(token)
                Vence.Remove(token)
                Return Nothing
            End If
            Return Tokens(token)
        End SyncLock
    End Function

    ''' <summary>Login/Semilla: a fresh seed for the caller named in the Basic header.</summary>
    Public Sub Semilla(ByVal ctx As HttpListenerContext)
        Dim basic As String = Autorizacion(ctx, "Basic")
        If String.IsNullOrEmpty(basic) Then
            Responder(ctx, HttpStatusCode.Unauthorized, "text/plain", "Falta Authorization Basic")
            Return
        End If
        Responder(ctx, HttpStatusCode.OK, "text/plain", Guid.NewGuid().ToString("N"))
    End Sub

    ''' <summary>
    ''' Login/Token: body {"key1","key2","key3"} = cliente, usuario and clave, upper-cased and
    ''' encrypted. Answers a new token for a user of the file, 401 for anyone else.
    ''' </summary>
    Public Sub Token(ByVal ctx As HttpListenerContext, ByVal cuerpo As String)
        If Autorizacion(ctx, "Basic") Is Nothing Then
            Responder(ctx, HttpStatusCode.Unauthorized, "text/plain", "Falta Authorization Basic")
            Return
        End If
        Dim claveCifrado As String = System.Configuration.ConfigurationManager.AppSettings("Key3Des")
        Dim j As JObject
        Try
            j = JObject.Parse(cuerpo)
        Catch ex As Exception
            Responder(ctx, HttpStatusCode.BadRequest, "text/plain", "JSON incorrecto: " & ex.Message)
            Return
        End Try
        Dim k1 As String = CStr(j("key1")), k2 As String = CStr(j("key2")), k3 As String = CStr(j("key3"))
        If Not String.IsNullOrEmpty(claveCifrado) Then
            For Each u As Usuario In LeerUsuarios()
                If Cifrar(u.Cliente.ToUpper(), claveCifrado) = k1 AndAlso Cifrar(u.Usuario.ToUpper(), claveCifrado) = k2 AndAlso Cifrar(u.Clave.ToUpper(), claveCifrado) = k3 Then
                    Dim t As String = Guid.NewGuid().ToString("N")
                    SyncLock Tokens
                        Tokens(t) = u
                        Vence(t) = DateTime.Now.AddHours(1)
                    End SyncLock
                    Console.WriteLine("  token para " & u.Cliente & "/" & u.Usuario)
                    Responder(ctx, HttpStatusCode.OK, "text/plain", t)
                    Return
                End If
            Next
        End If
        Responder(ctx, HttpStatusCode.Unauthorized, "text/plain", "Usuario no autorizado")
    End Sub

    ''' <summary>
    ''' Login/GetAccesosActualizador: for the user of the Bearer token, a Respuesta whose
    ''' Observacion is the version the file gives that user.
    ''' </summary>
    Public Sub GetAccesosActualizador(ByVal ctx As HttpListenerContext, ByVal cuerpo As String)
        Dim u As Usuario = UsuarioDelToken(ctx)
        If u Is Nothing Then
            Responder(ctx, HttpStatusCode.Unauthorized, "text/plain", "Token no valido")
            Return
        End If
        Responder(ctx, HttpStatusCode.OK, "application/json", JsonConvert.SerializeObject(New With {.Codigo = 0, .Dato = u.Cliente, .Observacion = u.Version}))
    End Sub

    ''' <summary>Login/GetAccesos: the accesses of the Bearer token's user, as a list of Respuesta.</summary>
    Public Sub GetAccesos(ByVal ctx As HttpListenerContext)
        Dim u As Usuario = UsuarioDelToken(ctx)
        If u Is Nothing Then
            Responder(ctx, HttpStatusCode.Unauthorized, "text/plain", "Token no valido")
            Return
        End If
        Responder(ctx, HttpStatusCode.OK, "application/json", JsonConvert.SerializeObject({New With {.Codigo = 0, .Dato = u.Cliente, .Observacion = u.Version}}))
    End Sub

    ''' <summary>
    ''' Data/GetData and Data/RegData: body {"payload","key"}, both AES-encrypted with the program's
    ''' KeyAes, which this stand-in does not hold: it answers a Respuesta saying so.
    ''' </summary>
    Public Sub Datos(ByVal ctx As HttpListenerContext, ByVal cuerpo As String)
        Dim j As JObject = Nothing
        Try
            j = JObject.Parse(cuerpo)
        Catch
        End Try
        If j Is Nothing OrElse j("payload") Is Nothing OrElse j("key") Is Nothing Then
            Responder(ctx, HttpStatusCode.OK, "application/json", JsonConvert.SerializeObject(New With {.Codigo = 2, .Dato = "", .Observacion = "Falta payload o key"}))
        Else
            Responder(ctx, HttpStatusCode.OK, "application/json", JsonConvert.SerializeObject(New With {.Codigo = 1, .Dato = "", .Observacion = "El payload viene cifrado con una clave que este servidor no tiene"}))
        End If
    End Sub

End Module
