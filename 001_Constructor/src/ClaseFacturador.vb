' Wraps a database and two SOAP services used to issue, validate and fetch documents and to manage
' company configuration. A few functions run stored procedures on the shared Conn, opened by
' Abre_Coneccion, with VELTEVIK_Cliente and VELTEVIK_Empresa as parameters. Every service wrapper
' first reads the company row through TORVEREX_ObtenerParametrosEmpresa and copies cliente,
' empresa, usuario and clave into an AuthHeader. It points the proxy at a URL column from that
' row, calls one operation and treats Codigo "00" as success, otherwise throwing with Mensaje. PDF
' and XML payloads come back in Observacion and are written to timestamped files under
' VELTEVIK_RutaTemporales.
Imports Constructor.ClaseConstructor
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json
Imports System.Net.Mail
Imports System.IO
Imports Constructor.ClaseFacturador
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.X509Certificates

Partial Public Class ClaseFacturador

#Region "SII"

#Region "Facturador"
    ''' <summary>
    ''' Returns the rows the folio search procedure gives for the current client, company and tipo.
    ''' On any exception it shows a message box and returns Nothing instead of throwing, so callers
    ''' must test for Nothing before reading rows.
    ''' </summary>
    Public Shared Function TraeFolios(ByVal tipo As String) As DataTable
        Dim dt As New DataTable
        Abre_Coneccion(False)
        Try
            Dim cmd3 As New SqlClient.SqlCommand
            cmd3.CommandText = "exec [TORVEREX_mfoliosDTE_Buscar] @cliente,@empresa,@tipo"
            ' Concatenating with "" turns a Nothing value into an empty string, so AddWithValue
            ' always receives a String and never a null parameter value.
            cmd3.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            cmd3.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            cmd3.Parameters.AddWithValue("@tipo", tipo & "")
            cmd3.Connection = Conn
            cmd3.CommandType = CommandType.Text
            Dim ad3 As New SqlClient.SqlDataAdapter(cmd3)
            dt = New DataTable
            ad3.Fill(dt)
            Return dt
        Catch ex As Exception
            MsgBox("Error al Obtener Datos: " & ex.Message.ToString())
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True unless the procedure's first row has a FOLIO_ACTUAL other than "0". Example: no
    ''' rows gives True, "0" gives True, "15" gives False, and a DBNull value becomes "" through
    ''' ToString and also gives False.
    ''' </summary>
    Public Shared Function validacaf1(ByVal TIPO As Integer, ByVal D As String, ByVal h As String) As Boolean

        Dim valido As Boolean = True
        Abre_Coneccion(False)

        Dim miComando As New SqlClient.SqlCommand
        ' The trailing 1 is a literal fifth argument to the procedure, always sent with the desde
        ' and hasta range.
        miComando.CommandText = "EXEC TORVEREX_mfoliosDTE_Editar @cliente,@empresa,@desde,@hasta,1"
        miComando.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        miComando.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        miComando.Parameters.AddWithValue("@desde", D & "")
        miComando.Parameters.AddWithValue("@hasta", h & "")
        ' CommandTimeout is measured in seconds, so this waits far longer than the default before
        ' timing out.
        miComando.CommandTimeout = 15000
        miComando.Connection = Conn
        Dim lector As SqlClient.SqlDataReader = Nothing
        ' There is no Catch here, so database errors reach the caller. The Finally still closes
        ' the reader and the connection on both success and failure.
        Try
        lector = miComando.ExecuteReader

        ' Only the first row is read; any further rows returned by the procedure are ignored.
        If lector.HasRows Then
            If lector.Read = True Then
                If lector("FOLIO_ACTUAL").ToString <> "0" Then
                    valido = False
                End If
            End If
        End If
        Finally
            If lector IsNot Nothing Then lector.Close()
            Cierra_Coneccion()
        End Try

        Return valido
    End Function

    ''' <summary>
    ''' Results are assigned to the function name instead of using Return. This lets execution fall
    ''' through to Cierra_Coneccion after both the success path and the Catch path. On failure the
    ''' user sees a message box and the result is Nothing.
    ''' </summary>
    Public Shared Function DTE_obtenertipos() As DataTable
        Abre_Coneccion(False)

        Try
            Dim cmd3 As New SqlClient.SqlCommand
            ' The literal 14 is fixed as the procedure's third argument.
            cmd3.CommandText = "exec TORVEREX_mglosas1_Buscar @cliente,@empresa,14"
            cmd3.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            cmd3.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            cmd3.Connection = Conn
            cmd3.CommandType = CommandType.Text
            Dim ad3 As New SqlClient.SqlDataAdapter(cmd3)
            Dim dt = New DataTable
            ad3.Fill(dt)
            DTE_obtenertipos = dt
            ad3.Dispose()
            cmd3.Dispose()
        Catch ex As Exception
            MsgBox("Error al Obtener Datos: " & ex.Message.ToString())
            DTE_obtenertipos = Nothing
        End Try
        Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Same lookup as DTE_obtenertipos, with IndTipo appended to the SQL text as a fourth argument.
    ''' </summary>
    Public Shared Function DTE_obtenertiposDoc(ByVal IndTipo As Integer) As DataTable
        Abre_Coneccion(False)

        Try
            Dim cmd3 As New SqlClient.SqlCommand
            ' Str puts a leading space before non-negative numbers. For example, IndTipo 7 yields
            ' "...,14, 7", which SQL still reads as the number 7, and -2 yields "...,14,-2".
            cmd3.CommandText = "exec TORVEREX_mglosas1_Buscar_TipoDoc @cliente,@empresa,14," & Str(IndTipo)
            cmd3.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            cmd3.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            cmd3.Connection = Conn
            cmd3.CommandType = CommandType.Text
            Dim ad3 As New SqlClient.SqlDataAdapter(cmd3)
            Dim dt = New DataTable
            ad3.Fill(dt)
            DTE_obtenertiposDoc = dt
            ad3.Dispose()
            cmd3.Dispose()
        Catch ex As Exception
            MsgBox("Error al Obtener Datos: " & ex.Message.ToString())
            DTE_obtenertiposDoc = Nothing
        End Try
        Cierra_Coneccion()
    End Function

#End Region

#Region "Empresa"

    ''' <summary>
    ''' Returns the company parameter row(s) that every service wrapper below depends on. On error
    ''' it shows a message box and returns Nothing. The wrappers then throw "No se encontraron datos
    ''' de Empresa", so a database failure can show two messages.
    ''' </summary>
    Public Shared Function TORVEREX_ObtenerParametrosEmpresa() As DataTable
        Abre_Coneccion(False)

        Try
            Dim cmd3 As New SqlClient.SqlCommand
            cmd3.CommandText = "exec TORVEREX_mempresasDTE_Editar @cliente,@empresa"
            cmd3.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            cmd3.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            cmd3.Connection = Conn
            cmd3.CommandType = CommandType.Text
            Dim ad3 As New SqlClient.SqlDataAdapter(cmd3)
            Dim dt = New DataTable
            ad3.Fill(dt)
            Return dt
        Catch ex As Exception
            MsgBox("Error al Obtener Datos: " & ex.Message.ToString())
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' True only when the parameter query returned a non-Nothing table with at least one row. Both
    ''' an error result (Nothing) and an empty table give False.
    ''' </summary>
    Public Shared Function DTE_EmpresaValida() As Boolean
        Dim resp As Boolean = False
        Dim dt As New DataTable
        dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            resp = True
        End If
        Return resp
    End Function
#End Region

#Region "Configuracion"

    ''' <summary>
    ''' Builds a name-to-value Hashtable from the configuration XML that GetConfig returns. Reading
    ''' the keys needs the company row for credentials and the URLwsDTECFG address.
    ''' </summary>
    Public Shared Function DTE_ObtenerConfiguracion() As Hashtable
        Dim dt As New DataTable
        Dim dtconfig As New DataTable

        Dim dtsalida As New Hashtable
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim uri As String = ""
        Try
            dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                ' If several rows come back, each pass overwrites the variables, so the last row's
                ' values are the ones sent.
                For Each dr As DataRow In dt.Rows
                    cliente = dr.Item("cliente").ToString
                    empresa = dr.Item("empresa").ToString
                    usuario = dr.Item("usuario").ToString
                    clave = dr.Item("clave").ToString
                    uri = dr.Item("URLwsDTECFG").ToString
                Next
            Else
                ' An empty result and an error result from TORVEREX_ObtenerParametrosEmpresa both
                ' end here, before any service call.
                Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim authh As New Constructor.wsDTECFG.AuthHeader
            authh.Cliente = cliente
            authh.Empresa = empresa
            authh.Username = usuario
            authh.Password = clave
            Dim webs As New Constructor.wsDTECFG.PriririxDTECFG
            webs.Url = uri
            Dim res As New wsDTECFG.Resultado
            webs.AuthHeaderValue = authh
            ' GetConfig takes no arguments; the AuthHeader set just above is what identifies
            ' client, company and user to the service.
            res = webs.GetConfig
            If res.Codigo = "00" Then
                Dim xconfig As System.Xml.XmlDocument
                xconfig = New System.Xml.XmlDocument
                ' Observacion is parsed as XML, and only nodes matching configuracion/key are
                ' read. A document without that root yields an empty Hashtable rather than an
                ' error.
                xconfig.LoadXml(res.Observacion.ToString)
                Dim xNodoEmpresas As System.Xml.XmlNodeList = xconfig.SelectNodes("configuracion/key")
                dtconfig.Columns.Add("llave", GetType(String))
                dtconfig.Columns.Add("Valor", GetType(String))
                For Each selectEmp As System.Xml.XmlNode In xNodoEmpresas
                    ' Each key node must have name and value children. If one is missing,
                    ' SelectSingleNode returns Nothing and reading InnerText throws. A repeated
                    ' name makes Hashtable.Add throw, because keys must be unique.
                    dtsalida.Add(selectEmp.SelectSingleNode("name").InnerText, selectEmp.SelectSingleNode("value").InnerText)
                Next
            Else
                Throw New Exception(res.Mensaje)
            End If
            Return dtsalida
        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the original message; the original
            ' exception type and stack trace are not attached.
            Throw New Exception(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Same steps and XML shape as DTE_ObtenerConfiguracion; only the service operation differs
    ''' (GetConfigCert). Callers get the same name-to-value Hashtable.
    ''' </summary>
    Public Shared Function DTE_ObtenerCertFecha() As Hashtable
        Dim dt As New DataTable
        Dim dtconfig As New DataTable

        Dim dtsalida As New Hashtable
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim uri As String = ""
        Try
            dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    cliente = dr.Item("cliente").ToString
                    empresa = dr.Item("empresa").ToString
                    usuario = dr.Item("usuario").ToString
                    clave = dr.Item("clave").ToString
                    uri = dr.Item("URLwsDTECFG").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim authh As New Constructor.wsDTECFG.AuthHeader
            authh.Cliente = cliente
            authh.Empresa = empresa
            authh.Username = usuario
            authh.Password = clave
            Dim webs As New Constructor.wsDTECFG.PriririxDTECFG
            webs.Url = uri
            Dim res As New wsDTECFG.Resultado
            webs.AuthHeaderValue = authh
            res = webs.GetConfigCert
            If res.Codigo = "00" Then
                Dim xconfig As System.Xml.XmlDocument
                xconfig = New System.Xml.XmlDocument
                xconfig.LoadXml(res.Observacion.ToString)
                Dim xNodoEmpresas As System.Xml.XmlNodeList = xconfig.SelectNodes("configuracion/key")
                dtconfig.Columns.Add("llave", GetType(String))
                dtconfig.Columns.Add("Valor", GetType(String))
                For Each selectEmp As System.Xml.XmlNode In xNodoEmpresas
                    dtsalida.Add(selectEmp.SelectSingleNode("name").InnerText, selectEmp.SelectSingleNode("value").InnerText)
                Next
            Else
                Throw New Exception(res.Mensaje)
            End If
            Return dtsalida
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Sends the seven arguments unchanged, in the same order, to RegDatosIntercambio under the
    ''' company's credentials. Success only shows a confirmation box. A non-"00" code is thrown with
    ''' the service's Mensaje.
    ''' </summary>
    Public Shared Sub DTE_ActualizarConfiguracion(ByVal cuenta As String, ByVal saliente As String, ByVal puertosaliente As String, ByVal entrante As String, ByVal puertoentrante As String, ByVal ssl As String, ByVal clavcorreo As String)

        Dim dt As New DataTable

        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim uri As String = ""
        Try
            dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    cliente = dr.Item("cliente").ToString
                    empresa = dr.Item("empresa").ToString
                    usuario = dr.Item("usuario").ToString
                    clave = dr.Item("clave").ToString
                    uri = dr.Item("URLwsDTECFG").ToString
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If
            Dim authh As New Constructor.wsDTECFG.AuthHeader
            authh.Cliente = cliente
            authh.Empresa = empresa
            authh.Username = usuario
            authh.Password = clave
            Dim webs As New Constructor.wsDTECFG.PriririxDTECFG
            webs.Url = uri
            Dim res As New wsDTECFG.Resultado
            webs.AuthHeaderValue = authh
            res = webs.RegDatosIntercambio(cuenta, saliente, puertosaliente, entrante, puertoentrante, ssl, clavcorreo)
            If res.Codigo = "00" Then
                MsgBox("Datos Actualizados Correctamente")
            Else
                Throw New Exception(res.Mensaje)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the whole file at path into memory and uploads it with the clave and archivo
    ''' arguments. The company's own password stays in claveEmpresa so it does not clash with the
    ''' clave parameter, and goes into the AuthHeader.
    ''' </summary>
    Public Shared Sub DTE_actualizarcertificado(ByVal archivo As String, ByVal path As String, ByVal clave As String)

        Dim dt As New DataTable

        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim claveEmpresa As String = ""
        Dim uri As String = ""
        Try
            dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    cliente = dr.Item("cliente").ToString
                    empresa = dr.Item("empresa").ToString
                    usuario = dr.Item("usuario").ToString
                    claveEmpresa = dr.Item("clave").ToString
                    uri = dr.Item("URLwsDTECFG").ToString
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If
            ' A missing or unreadable file makes FileStream throw here; the outer Catch rethrows
            ' that as a plain Exception with the same message.
            Using stream As New FileStream(path, FileMode.Open, FileAccess.Read)
            Dim total As Long = stream.Length
            ' An empty file skips the upload entirely. Nothing is sent, no message is shown and
            ' the method returns normally.
            If total > 0 Then
                ' VB array bounds are upper indexes, so total - 1 gives exactly total elements; a
                ' 2048-byte file gives bytes(2047), which holds 2048 bytes. Files larger than
                ' Integer range make CInt throw an OverflowException.
                Dim bytes(CInt(total - 1)) As Byte
                stream.Read(bytes, 0, CInt(total))
                stream.Close()
                stream.Dispose()
                Dim authh As New Constructor.wsDTECFG.AuthHeader
                authh.Cliente = cliente
                authh.Empresa = empresa
                authh.Username = usuario
                authh.Password = claveEmpresa
                Dim webs As New Constructor.wsDTECFG.PriririxDTECFG
                webs.Url = uri
                Dim res As New wsDTECFG.Resultado
                webs.AuthHeaderValue = authh
                ' The clave argument goes to the service as an operation argument; the company
                ' password travels separately in the header.
                res = webs.UploadCert(clave, bytes, archivo)
                If res.Codigo = "00" Then
                    MsgBox("Datos Actualizados Correctamente")
                Else
                    Throw New Exception(res.Mensaje)
                End If
            End If
            End Using
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

#End Region

#Region "DTE"
    ''' <summary>
    ''' Uses the URLwsDTE column, not URLwsDTECFG, so the call goes to the document service. It
    ''' returns whatever string ValidarDTE puts in Observacion when Codigo is "00".
    ''' </summary>
    Public Shared Function DTE_validar(ByVal xml As String) As String
        Dim salida As String = ""
        Dim dt As New DataTable

        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clavE As String = ""
        Dim uri As String = ""
        Try
            dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    cliente = dr.Item("cliente").ToString
                    empresa = dr.Item("empresa").ToString
                    usuario = dr.Item("usuario").ToString
                    clavE = dr.Item("clave").ToString
                    uri = dr.Item("URLwsDTE").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim authh As New Constructor.wsDTE.AuthHeader
            authh.Cliente = cliente
            authh.Empresa = empresa
            authh.Username = usuario
            authh.Password = clavE
            Dim webs As New Constructor.wsDTE.WebService
            webs.Url = uri
            Dim res As New wsDTE.Resultado
            webs.AuthHeaderValue = authh
            res = webs.ValidarDTE(xml)
            If res.Codigo = "00" Then
                salida = res.Observacion
            Else
                Throw New Exception(res.Mensaje.ToString)
            End If
            Return salida
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Downloads the XML of the document given by tipo and folio into VELTEVIK_RutaTemporales and
    ''' returns the file path.
    ''' </summary>
    Public Shared Function ObtenerXmlDTE(ByVal tipo As Object, ByVal folio As Object) As String
        ' Same credential lookup as the other wsDTE wrappers. The document is requested in
        ' "STREAM" mode, and Observacion is expected to hold the file as base64.
        Dim dt As New DataTable

        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim uri As String = ""
        Try
            dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    cliente = dr.Item("cliente").ToString
                    empresa = dr.Item("empresa").ToString
                    usuario = dr.Item("usuario").ToString
                    clave = dr.Item("clave").ToString
                    uri = dr.Item("URLwsDTE").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim authh As New Constructor.wsDTE.AuthHeader
            authh.Cliente = cliente
            authh.Empresa = empresa
            authh.Username = usuario
            authh.Password = clave
            Dim webs As New Constructor.wsDTE.WebService
            webs.Url = uri
            Dim res As New wsDTE.Resultado
            webs.AuthHeaderValue = authh
            res = webs.getDocumentoXML(CStr(tipo), CStr(folio), "STREAM")
            If res.Codigo = "00" Then
                ' The name joins tipo and folio with a 14-digit timestamp running from two-digit
                ' year down to hundredths of a second. Example: tipo "5" and folio "120" give
                ' "DTE5F120_XML_" followed by those digits and ".xml". Two calls within the same
                ' hundredth would produce one name, and WriteAllBytes overwrites it.
                Dim fich As String = VELTEVIK_RutaTemporales + "\DTE" + tipo + "F" + folio + "_XML_" + DateTime.Now.ToString("yyMMddHHmmssff") + ".xml"
                Dim b64String As String = res.Observacion
                ' Invalid base64 makes FromBase64String throw a FormatException, which surfaces to
                ' the caller as a plain Exception with the same message.
                Dim binaryData() As Byte = Convert.FromBase64String(b64String)
                System.IO.File.WriteAllBytes(fich, binaryData)
                GC.Collect()
                Return fich
            Else
                Throw New Exception(res.Mensaje.ToString)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Requests a PDF from GeneraPDFV2 and writes it to a timestamped file in VELTEVIK_RutaTemporales.
    ''' Opens the file when ver is True and returns the path.
    ''' </summary>
    Public Shared Function GeneraPDF(ByVal tipoDTE As String, ByVal folioDTE As String, ByVal tipocopia As String, ByVal xml As String, ByVal local As Integer, ByVal ver As Boolean, ByVal obs As String) As String

        ' local chooses the mode sent to GeneraPDFV2: 1 sends "stream", and any other value sends
        ' an empty string.
        Dim salida As String = ""
        Dim dt As New DataTable

        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim uri As String = ""
        Dim mlocal As String = ""
        If local = 1 Then
            mlocal = "stream"
        End If
        Try
            dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    cliente = dr.Item("cliente").ToString
                    empresa = dr.Item("empresa").ToString
                    usuario = dr.Item("usuario").ToString
                    clave = dr.Item("clave").ToString
                    uri = dr.Item("URLwsDTE").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim authh As New Constructor.wsDTE.AuthHeader
            authh.Cliente = cliente
            authh.Empresa = empresa
            authh.Username = usuario
            authh.Password = clave
            Dim webs As New Constructor.wsDTE.WebService
            webs.Url = uri
            Dim res As New wsDTE.Resultado
            webs.AuthHeaderValue = authh
            ' tipocopia, xml and obs pass through unchanged; the result must be base64 PDF bytes
            ' in Observacion when Codigo is "00".
            res = webs.GeneraPDFV2(tipoDTE, folioDTE, tipocopia, xml, mlocal, obs)
            If res.Codigo = "00" Then
                ' The file name has only the timestamp and no tipo or folio. For example, two PDFs
                ' for different documents differ only in their 14 timestamp digits.
                Dim fich = VELTEVIK_RutaTemporales & "\DTE_PDF_" & DateTime.Now.ToString("yyMMddHHmmssff") & ".pdf"
                Dim b64String As String = res.Observacion
                Dim binaryData() As Byte = Convert.FromBase64String(b64String)
                System.IO.File.WriteAllBytes(fich, binaryData)
                GC.Collect()
                ' Process.Start on a file path opens it with the application the system associates
                ' with .pdf files. When ver is False the file is only written and its path
                ' returned.
                If ver = True Then
                    Process.Start(fich)
                End If
                Return fich
            Else
                Throw New Exception(res.Mensaje.ToString)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Generates a PDF straight from the given xml, always in "stream" mode. It saves the base64
    ''' result under a DTEPROV_ name and opens it only when abrirpdf is True.
    ''' </summary>
    Public Shared Function GeneraPDFGenerico(ByVal xml As String, ByVal abrirpdf As Boolean) As String
        Dim salida As String = ""
        Dim fich As String = ""
        Dim dt As New DataTable

        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim uri As String = ""
        Dim mlocal As String = ""
        mlocal = "stream"
        Try
            dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    cliente = dr.Item("cliente").ToString
                    empresa = dr.Item("empresa").ToString
                    usuario = dr.Item("usuario").ToString
                    clave = dr.Item("clave").ToString
                    uri = dr.Item("URLwsDTE").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim authh As New Constructor.wsDTE.AuthHeader
            authh.Cliente = cliente
            authh.Empresa = empresa
            authh.Username = usuario
            authh.Password = clave
            Dim webs As New Constructor.wsDTE.WebService
            webs.Url = uri
            Dim res As New wsDTE.Resultado
            webs.AuthHeaderValue = authh
            ' Unlike GeneraPDF, no tipo, folio, copy type or observation is sent; the xml alone
            ' drives the output.
            res = webs.GeneraPDFGenerico(xml, mlocal)
            If res.Codigo = "00" Then
                fich = VELTEVIK_RutaTemporales & "\DTEPROV_" & DateTime.Now.ToString("yyMMddHHmmssff") & ".pdf"
                Dim b64String As String = res.Observacion
                Dim binaryData() As Byte = Convert.FromBase64String(b64String)
                System.IO.File.WriteAllBytes(fich, binaryData)
                GC.Collect()
                If abrirpdf = True Then
                    Process.Start(fich)
                End If
            Else
                Throw New Exception(res.Mensaje.ToString)
            End If

            ' This line is reached only on the "00" path, because the other branch throws, so the
            ' returned path always points to a written file.
            Return fich
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Fetches a received document's PDF by id through the configuration service, saves it to
    ''' VELTEVIK_RutaTemporales, opens it and returns the path.
    ''' </summary>
    Public Shared Function DescargarPDFGenerico(ByVal id As String, ByVal metodo As String) As String
        ' Uses the configuration service address (URLwsDTECFG), not the document service, even
        ' though it returns a PDF.
        Dim salida As String = ""
        Dim fich As String = ""
        Dim dt As New DataTable

        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim uri As String = ""
        Try
            dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    cliente = dr.Item("cliente").ToString
                    empresa = dr.Item("empresa").ToString
                    usuario = dr.Item("usuario").ToString
                    clave = dr.Item("clave").ToString
                    uri = dr.Item("URLwsDTECFG").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim authh As New Constructor.wsDTECFG.AuthHeader
            authh.Cliente = cliente
            authh.Empresa = empresa
            authh.Username = usuario
            authh.Password = clave
            Dim webs As New Constructor.wsDTECFG.PriririxDTECFG
            webs.Url = uri
            Dim res As New wsDTECFG.Resultado
            webs.AuthHeaderValue = authh
            ' CInt converts id to Integer first, so an id like "abc" throws an
            ' InvalidCastException before any call, while "42" is sent as 42.
            res = webs.ObtenerPDFRecibido(CInt(id), metodo)
            If res.Codigo = "00" Then
                ' Shares the DTEPROV_ prefix and timestamp pattern with GeneraPDFGenerico, so both
                ' write into the same naming space under VELTEVIK_RutaTemporales.
                fich = VELTEVIK_RutaTemporales & "\DTEPROV_" & DateTime.Now.ToString("yyMMddHHmmssff") & ".pdf"
                Dim Client As New Net.WebClient
                ' Here Observacion is treated as an address to download from, not as base64
                ' content as in the PDF methods above. WebClient fetches it straight into fich,
                ' and download errors are rethrown as plain Exceptions.
                Client.DownloadFile(res.Observacion, fich)
                ' The file is always opened after download; there is no flag to skip this, unlike
                ' GeneraPDF and GeneraPDFGenerico.
                Process.Start(fich)
            Else
                Throw New Exception(res.Mensaje.ToString)
            End If

            Return fich
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same shape as DTE_validar but calls generaDTE. It returns the service's Observacion string
    ''' on code "00" and throws the Mensaje otherwise.
    ''' </summary>
    Public Shared Function DTE_Generar(ByVal xml As String) As String
        Dim salida As String = ""
        Dim dt As New DataTable

        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim uri As String = ""
        Try
            dt = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    cliente = dr.Item("cliente").ToString
                    empresa = dr.Item("empresa").ToString
                    usuario = dr.Item("usuario").ToString
                    clave = dr.Item("clave").ToString
                    uri = dr.Item("URLwsDTE").ToString
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim authh As New Constructor.wsDTE.AuthHeader
            authh.Cliente = cliente
            authh.Empresa = empresa
            authh.Username = usuario
            authh.Password = clave
            Dim webs As New Constructor.wsDTE.WebService
            webs.Url = uri
            Dim res As New wsDTE.Resultado
            webs.AuthHeaderValue = authh
            ' Whatever generaDTE returns in Observacion is passed back unparsed, so any decoding
            ' is left to the caller.
            res = webs.generaDTE(xml)
            If res.Codigo = "00" Then
                salida = res.Observacion
            Else
                Throw New Exception(res.Mensaje.ToString)
            End If
            Return salida
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function
#End Region

#End Region

End Class
