' Stand-in for an SMTP server: takes the mail the program sends with SmtpClient (Envia_Correo,
' Envia_CorreoAdjuntos) on 127.0.0.1 and writes each message to a folder as a .eml file.
' Command line: Correo.exe [--puerto 2525] [--carpeta correo]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Programa

    Private Carpeta As String = "correo"
    Private Numero As Integer = 0

    Function Main(ByVal args() As String) As Integer
        Dim puerto As Integer = 2525
        For i As Integer = 0 To args.Length - 2
            Select Case args(i).ToLowerInvariant()
                Case "--puerto" : puerto = CInt(args(i + 1))
                Case "--carpeta" : Carpeta = args(i + 1)
            End Select
        Next
        Carpeta = Path.GetFullPath(Carpeta)
        Directory.CreateDirectory(Carpeta)

        Dim escucha As New TcpListener(IPAddress.Loopback, puerto)
        escucha.Start()
        Console.WriteLine("Correo escuchando en 127.0.0.1:" & puerto & "  carpeta: " & Carpeta)
        Do
            Dim cliente As TcpClient = escucha.AcceptTcpClient()
            Dim hilo As New Thread(Sub() Atiende(cliente))
            hilo.IsBackground = True
            hilo.Start()
        Loop
    End Function

    ' One SMTP session: the message text is kept byte for byte (Latin-1 maps each byte to one char).
    Private Sub Atiende(ByVal cliente As TcpClient)
        Dim latin As Encoding = Encoding.GetEncoding(28591)
        Try
            Using cliente
                Dim flujo As NetworkStream = cliente.GetStream()
                Dim lector As New StreamReader(flujo, latin)
                Dim escritor As New StreamWriter(flujo, latin)
                escritor.NewLine = vbCrLf
                escritor.AutoFlush = True
                Dim remitente As String = ""
                Dim destinos As New List(Of String)
                escritor.WriteLine("220 127.0.0.1 ESMTP Correo")
                Do
                    Dim linea As String = lector.ReadLine()
                    If linea Is Nothing Then Exit Do
                    Dim verbo As String = linea.Split(" "c)(0).ToUpperInvariant()
                    Select Case verbo
                        Case "EHLO"
                            escritor.WriteLine("250-127.0.0.1")
                            escritor.WriteLine("250-AUTH LOGIN PLAIN")
                            ' EHLO offers AUTH and 8BITMIME but no STARTTLS. An SmtpClient with
                            ' EnableSsl set therefore fails against this stub, while a server that
                            ' offers STARTTLS would let it send.
                            escritor.WriteLine("250 8BITMIME")
                        Case "HELO"
                            escritor.WriteLine("250 127.0.0.1")
                        Case "AUTH"
                            Dim partes() As String = linea.Split(" "c)
                            Dim usuario As String = ""
                            If partes.Length > 1 AndAlso partes(1).ToUpperInvariant() = "LOGIN" Then
                                If partes.Length > 2 Then
                                    usuario = Decodifica(partes(2))
                                Else
                                    escritor.WriteLine("334 VXNlcm5hbWU6")
                                    usuario = Decodifica(lector.ReadLine())
                                End If
                                escritor.WriteLine("334 UGFzc3dvcmQ6")
                                lector.ReadLine()
                            ElseIf partes.Length > 1 AndAlso partes(1).ToUpperInvariant() = "PLAIN" Then
                                Dim datos As String
                                If partes.Length > 2 Then
                                    datos = partes(2)
                                Else
                                    escritor.WriteLine("334 ")
                                    datos = lector.ReadLine()
                                End If
                                Dim campos() As String = Decodifica(datos).Split(ChrW(0))
                                If campos.Length > 1 Then usuario = campos(1)
                            Else
                                escritor.WriteLine("504 Unrecognized authentication type")
                                Continue Do
                            End If
                            Console.WriteLine("AUTH " & usuario)
                            ' Any user and password get 235. The password reply is read and
                            ' dropped, whereas a real SMTP server checks the credentials and
                            ' answers 535 on a failed login.
                            escritor.WriteLine("235 Authentication successful")
                        Case "MAIL"
                            remitente = Direccion(linea)
                            destinos.Clear()
                            escritor.WriteLine("250 OK")
                        Case "RCPT"
                            destinos.Add(Direccion(linea))
                            escritor.WriteLine("250 OK")
                        Case "DATA"
                            If destinos.Count = 0 Then
                                escritor.WriteLine("503 RCPT first")
                                Continue Do
                            End If
                            escritor.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                            Dim texto As New StringBuilder
                            Do
                                Dim renglon As String = lector.ReadLine()
                                If renglon Is Nothing OrElse renglon = "." Then Exit Do
                                If renglon.StartsWith(".") Then renglon = renglon.Substring(1)
                                texto.Append(renglon).Append(vbCrLf)
                            Loop
                            ' The message is only written to a file and never delivered to its
                            ' recipients, as a real server would relay it; the recipients appear
                            ' only in the console line.
                            Dim archivo As String = Guarda(texto.ToString(), latin)
                            Console.WriteLine("De " & remitente & " a " & String.Join(", ", destinos) & ": " & archivo)
                            destinos.Clear()
                            escritor.WriteLine("250 OK")
                        Case "RSET"
                            remitente = ""
                            destinos.Clear()
                            escritor.WriteLine("250 OK")
                        Case "NOOP"
                            escritor.WriteLine("250 OK")
                        Case "QUIT"
                            escritor.WriteLine("221 Bye")
                            Exit Do
                        Case Else
                            escritor.WriteLine("502 Command not implemented")
                    End Select
                Loop
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ' The address between < and > of MAIL FROM:<a> / RCPT TO:<a>.
    Private Function Direccion(ByVal linea As String) As String
        Dim desde As Integer = linea.IndexOf("<"c)
        Dim hasta As Integer = linea.IndexOf(">"c, desde + 1)
        If desde < 0 OrElse hasta < 0 Then Return linea.Substring(linea.IndexOf(":"c) + 1).Trim()
        Return linea.Substring(desde + 1, hasta - desde - 1)
    End Function

    Private Function Decodifica(ByVal base64 As String) As String
        Return Encoding.UTF8.GetString(Convert.FromBase64String(base64))
    End Function

    ' Each message gets its own file: date and time, then a running number.
    Private Function Guarda(ByVal texto As String, ByVal latin As Encoding) As String
        Dim n As Integer = Interlocked.Increment(Numero)
        Dim archivo As String = Path.Combine(Carpeta, Date.Now.ToString("yyyyMMdd-HHmmss") & "-" & n.ToString("0000") & ".eml")
        File.WriteAllText(archivo, texto, latin)
        Return archivo
    End Function

End Module
