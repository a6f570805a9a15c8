' Stand-in for the web servers the two programs call, which are the vendor's and can't be had:
' the sign-in and data REST API at urlbase/urlbaseDes (Login/Token, Login/Semilla,
' Login/GetAccesos, Login/GetAccesosActualizador, Data/GetData, Data/RegData), the electronic
' document SOAP services (wsDTE, wsDTECFG) and the updater's TraerArchivos. One HttpListener on
' 127.0.0.1 answers every operation from the request it gets.
'
' Start:  mono ServiciosWeb.exe [port [archivos]]     (port: else the setting "puerto", else 5080)
' Who it knows: usuarios.txt beside the exe (or the file the setting "usuarios" names), read on
' every sign-in, one user a line:  cliente;usuario;clave;version   ("#" starts a comment).
' A cliente/usuario/clave not in that file is refused (HTTP 401). The programs send those three
' values 3DES-encrypted (ECB, key = the Unicode bytes of their Key3Des); this server encrypts each
' user of the file the same way with the key of its setting "Key3Des" and compares, so that
' setting must hold the same value as the program's Key3Des.
' What it keeps, under the folder of the setting "datos" (default "datos" beside the exe), one
' folder per cliente_empresa of the SOAP AuthHeader: recibidos\ (every document received, as
' received), emitidos\ (generated documents, T<tipo>F<folio>.xml), libros\, envios\ (one file per
' track id), cesiones\, historial.txt, config.txt (name=value; the issuer's RUT, RUT_ENVIA,
' FECHA_RESOLUCION and NRO_RESOLUCION may be written there by hand, else emisores.txt beside the exe holds
' them per cliente and empresa), and recepciones\: suppliers'
' documents are the XML files put in recepciones\entrada\. TraerArchivos lists the files of
' ARCHIVOS\<version>\, where ARCHIVOS is the second argument (servidores.sh gives the folder
' archivos\ beside this file), else datos\archivos. A CAF loaded (ActualizaCAF) also has its folio
' range recorded in the client's database (Folios.vb, through the setting "bdAdministracion").

Imports System.IO
Imports System.Net
Imports System.Text

Module Programa

    Public CarpetaDatos As String
    Public CarpetaArchivos As String

    Public Sub Main(ByVal args As String())
        Dim puerto As String = If(args.Length > 0, args(0), System.Configuration.ConfigurationManager.AppSettings("puerto"))
        If String.IsNullOrEmpty(puerto) Then puerto = "5080"
        CarpetaDatos = System.Configuration.ConfigurationManager.AppSettings("datos")
        If String.IsNullOrEmpty(CarpetaDatos) Then CarpetaDatos = "datos"
        CarpetaDatos = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, CarpetaDatos)
        Directory.CreateDirectory(CarpetaDatos)
        CarpetaArchivos = If(args.Length > 1, args(1), Path.Combine(CarpetaDatos, "archivos"))

        Dim oyente As New HttpListener
        oyente.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
        oyente.Start()
        Console.WriteLine("ServiciosWeb en http://127.0.0.1:" & puerto & "/  datos: " & CarpetaDatos & "  usuarios: " & Acceso.ArchivoUsuarios())
        Do
            Dim ctx As HttpListenerContext = oyente.GetContext()
            Try
                Atender(ctx)
            Catch ex As Exception
                Console.WriteLine("  error: " & ex.Message)
                Try
                    Responder(ctx, HttpStatusCode.InternalServerError, "text/plain", ex.Message)
                Catch
                End Try
            End Try
        Loop
    End Sub

    Private Sub Atender(ByVal ctx As HttpListenerContext)
        Dim cuerpo As String
        Using r As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
            cuerpo = r.ReadToEnd()
        End Using
        Dim ruta As String = ctx.Request.Url.AbsolutePath.TrimEnd("/"c)
        Console.WriteLine(DateTime.Now.ToString("HH:mm:ss") & " " & ctx.Request.HttpMethod & " " & ruta & " " & ctx.Request.Headers("SOAPAction"))

        ' SOAP 1.1 requests (the asmx proxies and the WCF client) carry a SOAPAction header.
        If ctx.Request.Headers("SOAPAction") IsNot Nothing Then
            Soap.Atender(ctx, cuerpo)
            Return
        End If

        Dim partes As String() = ruta.Split("/"c)
        If ctx.Request.HttpMethod = "GET" AndAlso partes.Length = 4 AndAlso partes(1).Equals("pdf", StringComparison.OrdinalIgnoreCase) Then
            Soap.PdfRecibido(ctx, Uri.UnescapeDataString(partes(2)), partes(3))
            Return
        End If
        If ctx.Request.HttpMethod = "GET" AndAlso partes.Length = 4 AndAlso partes(1).Equals("cesiones", StringComparison.OrdinalIgnoreCase) Then
            Soap.ArchivoCesion(ctx, Uri.UnescapeDataString(partes(2)), Uri.UnescapeDataString(partes(3)))
            Return
        End If
        Dim operacion As String = ""
        If partes.Length >= 2 Then operacion = partes(partes.Length - 2) & "/" & partes(partes.Length - 1)
        Select Case operacion.ToUpperInvariant()
            Case "LOGIN/SEMILLA"
                Acceso.Semilla(ctx)
            Case "LOGIN/TOKEN"
                Acceso.Token(ctx, cuerpo)
            Case "LOGIN/GETACCESOS"
                Acceso.GetAccesos(ctx)
            Case "LOGIN/GETACCESOSACTUALIZADOR"
                Acceso.GetAccesosActualizador(ctx, cuerpo)
            Case "DATA/GETDATA", "DATA/REGDATA"
                Acceso.Datos(ctx, cuerpo)
            Case "PLANOK/PAGOS", "PLANOK/MARCAPAGOS"
                PlanOK.Atender(ctx, partes(partes.Length - 1))
            Case Else
                Responder(ctx, HttpStatusCode.NotFound, "text/plain", "No existe: " & ruta)
        End Select
    End Sub

    Public Sub Responder(ByVal ctx As HttpListenerContext, ByVal estado As Integer, ByVal tipo As String, ByVal texto As String)
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(texto)
        ctx.Response.StatusCode = estado
        ctx.Response.ContentType = tipo & "; charset=utf-8"
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.OutputStream.Close()
        Console.WriteLine("  -> " & estado)
    End Sub

End Module
