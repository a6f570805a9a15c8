' Keeps the application's session state in module-wide fields and handles login against a REST API
' in two POSTs: ObtenToken gets a token with Basic credentials, ObtenAccesoActualizador sends it
' as a Bearer token, and Control_Acceso parses the reply and stores its Observacion as the
' version. Inicia_Variables should run first, since it reads urlbase and the admin connection
' settings from the config file and decodes them with the digit-code scheme in Encriptacion.
' Credentials sent to the API are instead TripleDES-encrypted by Encriptar. Option Compare Text
' makes the module's = and <> string tests case-insensitive.
Option Compare Text
Imports ActualizadorAPP.WS_Actualizador
Imports System
Imports System.Text
Imports System.Collections.Generic
Imports System.Net
Imports System.IO
Imports Newtonsoft.Json
Imports System.Security.Cryptography

Module ModuloConstructor
    Private ConnADM As SqlClient.SqlConnection
    ' Variables Publicas 

    Public urlbase As String = "http://203.0.113.17/APIPRIRIRIX/api"
    ''' <summary>
    ''' Text of the TripleDES key for Encriptar and Desencriptar; its UTF-16 bytes, two per
    ''' character, become the key, so its length sets the key size the provider must accept.
    ''' </summary>
    Private Key3Des As String = "CHANGEME"

    Public VELTEVIK_AccionActual As String

    Public VELTEVIK_LlaveActual

    Public VELTEVIK_LlaveActual2

    Public VELTEVIK_LlaveActual3

    Public VELTEVIK_LlaveActual4

    Public VELTEVIK_LlaveActual5

    Public VELTEVIK_LlaveActual6

    Public VELTEVIK_LlaveActual7

    Public VELTEVIK_LlaveActual8

    Public VELTEVIK_LlaveActual9

    Public VELTEVIK_LlaveActual10

    Public VELTEVIK_varnum1 As Double
    Public VELTEVIK_varnum2 As Double
    Public VELTEVIK_varnum3 As Double
    Public VELTEVIK_varnum4 As Double
    Public VELTEVIK_varnum5 As Double
    Public VELTEVIK_varnum6 As Double

    Public VELTEVIK_varstr1 As String
    Public VELTEVIK_varstr2 As String
    Public VELTEVIK_varstr3 As String
    Public VELTEVIK_varstr4 As String
    Public VELTEVIK_varstr5 As String
    Public VELTEVIK_varstr6 As String

    Public VELTEVIK_Cliente As String
    Public VELTEVIK_Empresa As String
    Public VELTEVIK_Usuario As String
    Public VELTEVIK_UsuarioNombre As String
    Public VELTEVIK_Periodo As String
    Public VELTEVIK_EstadoPeriodo As String
    Public VELTEVIK_Fecha As DateTime
    Public VELTEVIK_Obra As String
    ''' <summary>
    ''' Set to "1.1.3" by Inicia_Variables, then overwritten with the server's Observacion when
    ''' Control_Acceso succeeds; FormAcceso.Iniciar returns it.
    ''' </summary>
    Public VELTEVIK_VELTEVIKVersion As String
    Public VELTEVIK_CantEmpresas As Integer

    Public VELTEVIK_Coneccion As String
    ''' <summary>
    ''' Full SQL Server connection string that Inicia_Variables assembles from the four
    ''' VELTEVIK_ConnADM_* values below.
    ''' </summary>
    Public VELTEVIK_ConeccionADM As String
    Public VELTEVIK_Conn_ftp As String
    Public VELTEVIK_Conn_bdatos As String
    Public VELTEVIK_Conn_usuario As String
    Public VELTEVIK_Conn_clave As String
    Public VELTEVIK_ConnADM_ftp As String
    Public VELTEVIK_ConnADM_bdatos As String
    Public VELTEVIK_ConnADM_usuario As String
    Public VELTEVIK_ConnADM_clave As String

    Public Conn As SqlClient.SqlConnection
    Public ConnADM2 As SqlClient.SqlConnection

    Public VELTEVIK_RutaInformes As String
    Public VELTEVIK_RutaAuxiliares As String
    Public VELTEVIK_RutaAyuda As String
    Public VELTEVIK_RutaTemporales As String
    Public VELTEVIK_RutaAdjuntos As String
    Public VELTEVIK_RutaAdjuntosNombre As String
    Public VELTEVIK_RutaAdjuntosClave As String

    Private Declare Auto Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal procHandle As IntPtr, ByVal min As Integer, ByVal max As Integer) As Boolean


    ''' <summary>
    ''' Returns the raw response body of POST /Login/Token, which is later used verbatim as the
    ''' Bearer token, or "" on any exception such as a network error or a non-success HTTP status.
    ''' Each credential is trimmed, upper-cased and TripleDES-encrypted before it is sent as key1,
    ''' key2 and key3.
    ''' </summary>
    Function ObtenToken(ByVal cliente As String, ByVal usuario As String, ByVal pass As String) As String
        ObtenToken = ""
        Dim c As String = Encriptar(cliente.Trim.ToUpper)
        Dim u As String = Encriptar(usuario.Trim.ToUpper)
        Dim p As String = Encriptar(pass.Trim.ToUpper)
        Dim key As String = c & ":" & u
        Dim App As String = "<APP_ID>"
        Dim PP As String = "<APP_SECRET>"

        '***************Codigo para Pasar los datos al WebMethod en un JSon con 3 Variables y obtener su respuesta
        Dim Accessos As New Dictionary(Of String, Object)()
        Accessos.Add("key1", c)
        Accessos.Add("key2", u)
        Accessos.Add("key3", p)
        Dim jsonString As String = JsonConvert.SerializeObject(Accessos, Newtonsoft.Json.Formatting.Indented)

        ' String que obtiene el JSon Construido para el envio 
        Dim requestToServerAsBytes As Byte() = Encoding.UTF8.GetBytes(jsonString)

        ' Basic authentication: the App:PP pair is Base64-encoded from its bytes in the system
        ' default code page.
        Dim AuthorizationToken As String = App & ":" & PP
        AuthorizationToken = Convert.ToBase64String(Encoding.Default.GetBytes(AuthorizationToken))
        Try
            'Preparacion de la Peticion
            Dim request As WebRequest = WebRequest.Create(urlbase & "/Login/Token")
            request.ContentType = "application/json"
            request.Method = "POST"
            request.Headers.Add("Authorization", "Basic " & AuthorizationToken)

            'Escritura del JSON a Enviar
            Using sw As New StreamWriter(request.GetRequestStream())
                sw.Write(jsonString)
                sw.Flush()
                sw.Close()
            End Using
            Using response As WebResponse = request.GetResponse()
                Using dataStream As Stream = response.GetResponseStream()

                    ' Open the stream using a StreamReader for easy access.
                    Using reader As New StreamReader(dataStream, System.Text.Encoding.GetEncoding("utf-8"))

                        ' Read the content.
                        Dim responseFromServer As String = reader.ReadToEnd()
                        ObtenToken = responseFromServer
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ObtenToken = ""
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Second login step: sends the same three credentials with the token as Bearer authorization
    ''' to /Login/GetAccesosActualizador and returns the body. The credentials are
    ''' TripleDES-encrypted but, unlike in ObtenToken, not upper-cased here. Failures come back as a
    ''' "Servidor Remoto No Disponible: " message rather than as an empty string.
    ''' </summary>
    Function ObtenAccesoActualizador(ByVal Token As String, ByVal cliente As String, ByVal usuario As String, ByVal pass As String) As String
        ObtenAccesoActualizador = ""
        Dim AuthorizationToken As String = ""
        '***************Codigo para Pasar los datos al WebMethod en un JSon con 3 Variables y obtener su respuesta
        Dim Accessos As New Dictionary(Of String, Object)()
        Accessos.Add("key1", Encriptar(cliente))
        Accessos.Add("key2", Encriptar(usuario))
        Accessos.Add("key3", Encriptar(pass))
        Dim jsonString As String = JsonConvert.SerializeObject(Accessos, Newtonsoft.Json.Formatting.Indented)

        ' String que obtiene el JSon Construido para el envio 
        Dim requestToServerAsBytes As Byte() = Encoding.UTF8.GetBytes(jsonString)

        AuthorizationToken = Convert.ToBase64String(Encoding.Default.GetBytes(Token))
        Try
            'Preparacion de la Peticion
            Dim request As WebRequest = WebRequest.Create(urlbase & "/Login/GetAccesosActualizador")
            request.ContentType = "application/json"
            request.Method = "POST"
            request.Headers.Add("Authorization", "Bearer " & Token)

            'Escritura del JSON a Enviar
            Using sw As New StreamWriter(request.GetRequestStream())
                sw.Write(jsonString)
                sw.Flush()
                sw.Close()
            End Using
            Using response As WebResponse = request.GetResponse()
                Using dataStream As Stream = response.GetResponseStream()

                    ' Open the stream using a StreamReader for easy access.
                    Using reader As New StreamReader(dataStream, System.Text.Encoding.GetEncoding("utf-8"))

                        ' Read the content.
                        Dim responseFromServer As String = reader.ReadToEnd()
                        ObtenAccesoActualizador = responseFromServer
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' This text is not JSON, so Control_Acceso's deserialization throws and the login is
            ' reported as failed.
            ObtenAccesoActualizador = "Servidor Remoto No Disponible: " & ex.Message.ToString
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Runs the two requests in order and treats the login as accepted when the reply deserializes
    ''' to a Respuesta with a non-null Observacion, which becomes VELTEVIK_VELTEVIKVersion. Any
    ''' exception shows a message and returns False.
    ''' </summary>
    Function Control_Acceso(ByVal Cliente As String, ByVal Usuario As String, ByVal Clave As String) As Boolean
        Try
            Dim Token As String = ObtenToken(Cliente.Trim, Usuario.Trim, Clave.Trim)
            Dim json = ObtenAccesoActualizador(Token, Cliente.Trim, Usuario.Trim, Clave.Trim)
            ' If json is empty, Newtonsoft returns Nothing here and the next line throws into the
            ' Catch; the error text from ObtenAccesoActualizador fails to parse and throws here
            ' directly.
            Dim resp = JsonConvert.DeserializeObject(Of Respuesta)(json)
            VELTEVIK_VELTEVIKVersion = resp.Observacion.ToString
            Control_Acceso = True
        Catch ex As Exception
            MsgBox("No es posible Autenticar su Sistema")
            Control_Acceso = False
        End Try
    End Function

    ''' <summary>
    ''' Must run before login. Each of the four VELTEVIK_ConnADM_* keys must exist in appSettings,
    ''' because decrypt calls Replace on the value and a missing key would throw.
    ''' </summary>
    Public Sub Inicia_Variables()
        VELTEVIK_ConnADM_ftp = decrypt(System.Configuration.ConfigurationManager.AppSettings.Item("VELTEVIK_ConnADM_ftp"))
        VELTEVIK_ConnADM_bdatos = decrypt(System.Configuration.ConfigurationManager.AppSettings.Item("VELTEVIK_ConnADM_bdatos"))
        VELTEVIK_ConnADM_usuario = decrypt(System.Configuration.ConfigurationManager.AppSettings.Item("VELTEVIK_ConnADM_usuario"))
        VELTEVIK_ConnADM_clave = decrypt(System.Configuration.ConfigurationManager.AppSettings.Item("VELTEVIK_ConnADM_clave"))
        ' urlbase keeps its built-in default when the setting is empty; in VB a missing key
        ' (Nothing) also compares equal to "".
        If System.Configuration.ConfigurationManager.AppSettings.Item("urlbase") <> "" Then urlbase = System.Configuration.ConfigurationManager.AppSettings.Item("urlbase")


        ' Example: server S, database D, user U and password W give "Data Source=S; Initial
        ' Catalog=D; Persist Security Info=True; User ID=U; Password=W".
        VELTEVIK_ConeccionADM = "Data Source=" & VELTEVIK_ConnADM_ftp & "; Initial Catalog=" & VELTEVIK_ConnADM_bdatos & "; Persist Security Info=True; User ID=" & VELTEVIK_ConnADM_usuario & "; Password=" & VELTEVIK_ConnADM_clave

        VELTEVIK_VELTEVIKVersion = "1.1.3"

    End Sub


    ''' <summary>
    ''' encript and decrypt must pass the same key and separator to Encriptacion, or values will not
    ''' round-trip.
    ''' </summary>
    Public Function encript(ByVal value As String) As String
        Dim cp As New Encriptacion("PPP", "-"c)
        Return cp.Encriptar(value)
    End Function

    Public Function decrypt(ByVal value As String) As String
        Dim cp As New Encriptacion("PPP", "-"c)
        Return cp.DesEncriptar(value)
    End Function

    ''' <summary>
    ''' Reversible text coding: each character becomes the character codes of its decimal code's
    ''' digits, written in reverse order and each followed by the separator, with the key string
    ''' placed after every character and once at the start.
    ''' </summary>
    Public Class Encriptacion

        Private miLlave As String
        Private miSeparador As String

        Public Sub New(ByVal Llave As String, ByVal Separador As Char)
            miLlave = Llave
            miSeparador = Separador
        End Sub

        ''' <summary>
        ''' Worked example with key PPP: "A" has code 65, whose reversed digits are "56"; their
        ''' character codes 53 and 54 give "PPP53-54-PPP". An empty Value returns just the key.
        ''' </summary>
        Public Function Encriptar(ByVal Value As String) As String
            Dim strCrypted As String = miLlave
            Dim iChar As Integer
            Dim ch As Char
            Dim cCaracter As String

            For Each ch In Value.ToCharArray
                iChar = Asc(ch)
                cCaracter = ""
                Dim c As String
                ' Prepends each digit, which reverses the decimal string; 123 becomes "321".
                For Each c In iChar.ToString.ToCharArray
                    cCaracter = c & cCaracter
                Next

                For Each s As String In cCaracter.ToCharArray
                    strCrypted &= Asc(s) & "-"
                Next

                strCrypted &= miLlave

            Next ch

            Return strCrypted
        End Function

        ''' <summary>
        ''' Inverts Encriptar: the key is swapped for ´ and used to split the text per character,
        ''' with empty pieces dropped. For "53-54-", Chr(53)="5" and then Chr(54)&amp;"5"="65"
        ''' rebuild the digits in their original order, and Chr(65) yields "A". A piece that is not
        ''' a number makes CInt throw.
        ''' </summary>
        Public Function DesEncriptar(ByVal value As String) As String

            Dim strDesEncriptado As String = ""

            Dim chars As New ArrayList
            Dim acumular As String = ""
            ' ´ serves as the split mark, so it must not occur in encoded input; Encriptar only
            ' emits digits, the separator and the key.
            value = value.Replace(miLlave, "´")

            For Each s As String In value.Split("´"c)
                If s = "" Then
                Else
                    chars.Add(s)
                End If
            Next

            For Each s As String In chars
                acumular = ""
                For Each p As String In s.Split(CChar(miSeparador))
                    If p = "" Then
                    Else
                        acumular = Chr(CInt(p)) & acumular
                    End If

                Next
                strDesEncriptado &= Chr(CInt(acumular))
            Next

            Return strDesEncriptado
        End Function

    End Class

    ''' <summary>
    ''' TripleDES in ECB mode with the provider's default padding: the message's UTF-16 bytes are
    ''' encrypted and returned as Base64. With no IV, equal input gives equal output.
    ''' </summary>
    Function Encriptar(ByVal message As String)

        Dim key As String = Key3Des
        Dim tdes As New TripleDESCryptoServiceProvider()
        Dim byteKey As Byte() = Encoding.Unicode.GetBytes(key)
        tdes.Key = byteKey
        tdes.Mode = CipherMode.ECB
        Dim ct As ICryptoTransform = tdes.CreateEncryptor()
        Dim byteStr As Byte() = Encoding.Unicode.GetBytes(message)
        Dim byteEncrypted As Byte() = ct.TransformFinalBlock(byteStr, 0, byteStr.Length)
        Encriptar = Convert.ToBase64String(byteEncrypted)

    End Function

    ''' <summary>
    ''' Reverses Encriptar with the same key and mode; bad Base64, a wrong key or bad padding make
    ''' it return "" instead of throwing.
    ''' </summary>
    Function Desencriptar(ByVal message As String) As String

        Try
            Dim key As String = Key3Des
            Dim tdes As New TripleDESCryptoServiceProvider()
            Dim byteKey As Byte() = Encoding.Unicode.GetBytes(key)
            tdes.Key = byteKey
            tdes.Mode = CipherMode.ECB
            Dim ct As ICryptoTransform = tdes.CreateDecryptor()
            Dim byteEncrypted As Byte() = Convert.FromBase64String(message)
            Dim byteStr As Byte() = ct.TransformFinalBlock(byteEncrypted, 0, byteEncrypted.Length)
            Desencriptar = Encoding.Unicode.GetString(byteStr)
        Catch ex As Exception
            Desencriptar = ""
        End Try

    End Function

End Module
