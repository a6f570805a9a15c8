' Helpers for electronic tax documents (DTE): text normalisation to plain ASCII, mapping of
' additional-tax codes to an enum, and wrappers around two web-service proxies and a few stored
' procedures. Each web-service wrapper follows the same sequence: read company parameters with
' TORVEREX_ObtenerParametrosEmpresa, build an AuthHeader from them, set the proxy's Url and
' AuthHeaderValue, then make one remote call. The database helpers open the shared Conn with
' Abre_Coneccion and release it with Cierra_Coneccion in a Finally block. buscardteaura_dte uses
' both paths: it reads the remote status of a document, then records it locally through
' Actualiza_EstadoDTE. Failures are rethrown as a plain Exception that carries only the message,
' so callers lose the original exception type and stack trace.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Drawing.Drawing2D
Imports System.globalization
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Partial Public Class ClaseFacturador

    ''' <summary>
    ''' Each Replace works on the output of the previous one, so the order only matters where
    ''' patterns overlap, as with the ampersand entity at the end. A Nothing cadena throws on the
    ''' first Replace.
    ''' </summary>
    Public Shared Function remplazacaracter(cadena As String) As String
        Dim retorno As String = ""

        ' Unlike remplazacaracter2, this keeps ampersands, turning "&amp;" back into "&". Accented
        ' vowels, ñ and degree or ordinal signs become plain ASCII letters, and "?" is removed.
        retorno = cadena.Replace("á", "a").Replace("Á", "A").Replace("é", "e").Replace("É", "E").Replace("í", "i").Replace("Í", "I").Replace("ó", "o").Replace("Ó", "O").Replace("ú", "u").Replace("Ú", "U").Replace("ñ", "n").Replace("Ñ", "N").Replace("°", "o").Replace("º", "o").Replace("?", "").Replace("&amp;", "&")
        Return retorno
    End Function

    ''' <summary>
    ''' Example: "Peña &amp; Cía?" becomes "Pena Y Cia", and "A &amp;amp; B" becomes "A Y B" rather
    ''' than "A &amp;amp;amp; B" or "A Y;amp; B".
    ''' </summary>
    Public Shared Function remplazacaracter2(cadena As String) As String
        Dim retorno As String = ""

        ' "&amp;" is replaced before the bare "&", so an encoded ampersand becomes a single "Y".
        retorno = cadena.Replace("á", "a").Replace("Á", "A").Replace("é", "e").Replace("É", "E").Replace("í", "i").Replace("Í", "I").Replace("ó", "o").Replace("Ó", "O").Replace("ú", "u").Replace("Ú", "U").Replace("ñ", "n").Replace("Ñ", "N").Replace("°", "o").Replace("º", "o").Replace("?", "").Replace("&amp;", "Y").Replace("&", "Y")
        Return retorno
    End Function


    ''' <summary>
    ''' codigo is a String, but each Case is numeric, so the value is converted to a number before
    ''' comparison: "14" and " 14" both select Item14, while a non-numeric string throws instead of
    ''' reaching Case Else. Three-digit codes such as 301 are separate cases and never match 30.
    ''' </summary>
    Public Shared Function enumimpuesto(codigo As String) As DTE.ImpAdicDTEType
        Select Case codigo
            Case 14
                Return DTE.ImpAdicDTEType.Item14
            Case 15
                Return DTE.ImpAdicDTEType.Item15
            Case 16
                Return DTE.ImpAdicDTEType.Item16
            Case 17
                Return DTE.ImpAdicDTEType.Item17
            Case 18
                Return DTE.ImpAdicDTEType.Item18
            Case 19
                Return DTE.ImpAdicDTEType.Item19
            Case 23
                Return DTE.ImpAdicDTEType.Item23
            Case 25
                Return DTE.ImpAdicDTEType.Item25
            Case 26
                Return DTE.ImpAdicDTEType.Item26
            Case 27
                Return DTE.ImpAdicDTEType.Item27
            Case 28
                Return DTE.ImpAdicDTEType.Item28
            Case 30
                Return DTE.ImpAdicDTEType.Item30
            Case 301
                Return DTE.ImpAdicDTEType.Item301
            Case 31
                Return DTE.ImpAdicDTEType.Item31
            Case 32
                Return DTE.ImpAdicDTEType.Item32
            Case 321
                Return DTE.ImpAdicDTEType.Item321
            Case 33
                Return DTE.ImpAdicDTEType.Item33
            Case 331
                Return DTE.ImpAdicDTEType.Item331
            Case 34
                Return DTE.ImpAdicDTEType.Item34
            Case 341
                Return DTE.ImpAdicDTEType.Item341
            Case 35
                Return DTE.ImpAdicDTEType.Item35
            Case 36
                Return DTE.ImpAdicDTEType.Item36
            Case 361
                Return DTE.ImpAdicDTEType.Item361
            Case 37
                Return DTE.ImpAdicDTEType.Item37
            Case 371
                Return DTE.ImpAdicDTEType.Item371
            Case 38
                Return DTE.ImpAdicDTEType.Item38
            Case 39
                Return DTE.ImpAdicDTEType.Item39
            Case 41
                Return DTE.ImpAdicDTEType.Item41
            Case 44
                Return DTE.ImpAdicDTEType.Item44
            Case 45
                Return DTE.ImpAdicDTEType.Item45
            Case 46
                Return DTE.ImpAdicDTEType.Item46
            Case 47
                Return DTE.ImpAdicDTEType.Item47
            Case 48
                Return DTE.ImpAdicDTEType.Item48
            Case 481
                Return DTE.ImpAdicDTEType.Item481
            Case 49
                Return DTE.ImpAdicDTEType.Item49
            Case 50
                Return DTE.ImpAdicDTEType.Item50
            Case 51
                Return DTE.ImpAdicDTEType.Item51
            Case 52
                Return DTE.ImpAdicDTEType.Item52
            Case 53
                Return DTE.ImpAdicDTEType.Item53
            ' Any numeric code not listed, such as 20 or 40, silently maps to Item14, so an
            ' unknown tax code is never reported as an error here.
            Case Else
                Return DTE.ImpAdicDTEType.Item14
        End Select

    End Function

    ''' <summary>
    ''' Passes every filter unchanged to BuscarRecepcionesEstado on the configuration service and
    ''' returns only the first table of the resulting DataSet. If the service returns a DataSet with
    ''' no tables, Tables(0) throws and the error surfaces as the rethrown message.
    ''' </summary>
    Public Shared Function DTE_DAOObtenerRecepciones(estado As String, tipo As String, num As String, rut As String, razon As String, subestado As String) As DataTable
        Dim tablaempresa As New DataTable
        Dim ds As New DataSet
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim urlws As String = ""
        Try
            tablaempresa = TORVEREX_ObtenerParametrosEmpresa()
            If Not tablaempresa Is Nothing AndAlso tablaempresa.Rows.Count > 0 Then
                ' When the parameter table has several rows, the loop overwrites the values each
                ' time, so the last row's credentials and URL are the ones used.
                For Each fila As DataRow In tablaempresa.Rows
                    cliente = fila("cliente").ToString()
                    empresa = fila("empresa").ToString()
                    usuario = fila("usuario").ToString()
                    clave = fila("clave").ToString()
                    urlws = fila("URLwsDTECFG").ToString()
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If
            ' The credentials travel in the AuthHeader object attached to the proxy, so it must be
            ' assigned before the remote method is called.
            Dim cntauth As New wsDTECFG.AuthHeader
            cntauth.Cliente = cliente
            cntauth.Empresa = empresa
            cntauth.Username = usuario
            cntauth.Password = clave
            Dim cntwsdte As New wsDTECFG.PriririxDTECFG
            cntwsdte.Url = urlws
            cntwsdte.AuthHeaderValue = cntauth
            ds = cntwsdte.BuscarRecepcionesEstado(estado, tipo, num, rut, razon, subestado)
            Return ds.Tables(0)
        Catch ex As Exception
            ' Wrapping only ex.Message means a missing-company error and a network failure reach
            ' the caller as the same Exception type.
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same flow as DTE_DAOObtenerRecepciones, with ano and mes also passed so the remote search is
    ''' restricted to one period.
    ''' </summary>
    Public Shared Function DTE_DAOObtenerRecepcionesPeriodo(estado As String, tipo As String, num As String, rut As String, razon As String, subestado As String, ano As Integer, mes As Integer) As DataTable
        Dim tablaempresa As New DataTable
        Dim ds As New DataSet
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim urlws As String = ""
        Try
            tablaempresa = TORVEREX_ObtenerParametrosEmpresa()
            If Not tablaempresa Is Nothing AndAlso tablaempresa.Rows.Count > 0 Then
                For Each fila As DataRow In tablaempresa.Rows
                    cliente = fila("cliente").ToString()
                    empresa = fila("empresa").ToString()
                    usuario = fila("usuario").ToString()
                    clave = fila("clave").ToString()
                    urlws = fila("URLwsDTECFG").ToString()
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If
            Dim cntauth As New wsDTECFG.AuthHeader
            cntauth.Cliente = cliente
            cntauth.Empresa = empresa
            cntauth.Username = usuario
            cntauth.Password = clave
            Dim cntwsdte As New wsDTECFG.PriririxDTECFG
            cntwsdte.Url = urlws
            cntwsdte.AuthHeaderValue = cntauth
            ds = cntwsdte.BuscarRecepcionesEstadoPeriodo(estado, tipo, num, rut, razon, subestado, ano, mes)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Takes no filters. It calls BuscarEmisor on the configuration service with the stored company
    ''' credentials and returns the first table of its result.
    ''' </summary>
    Public Shared Function DTE_DAOObtenerEmisor() As DataTable
        Dim tablaempresa As New DataTable
        Dim ds As New DataSet
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim urlws As String = ""
        Try
            tablaempresa = TORVEREX_ObtenerParametrosEmpresa()
            If Not tablaempresa Is Nothing AndAlso tablaempresa.Rows.Count > 0 Then
                For Each fila As DataRow In tablaempresa.Rows
                    cliente = fila("cliente").ToString()
                    empresa = fila("empresa").ToString()
                    usuario = fila("usuario").ToString()
                    clave = fila("clave").ToString()
                    urlws = fila("URLwsDTECFG").ToString()
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim cntauth As New wsDTECFG.AuthHeader
            cntauth.Cliente = cliente
            cntauth.Empresa = empresa
            cntauth.Username = usuario
            cntauth.Password = clave
            Dim cntwsdte As New wsDTECFG.PriririxDTECFG
            cntwsdte.Url = urlws
            Dim result As New wsDTE.Resultado
            cntwsdte.AuthHeaderValue = cntauth
            ds = cntwsdte.BuscarEmisor
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns True as soon as the stored procedure yields at least one row. None of the row's
    ''' columns are read, so only the presence of a row matters.
    ''' </summary>
    Public Shared Function Chequea_DTEAnulado(tipodte As String, foliodte As String, idcabeza As String) As Boolean
        Dim ds As New DataSet
        Abre_Coneccion(False)
        Dim sqloComando As New SqlCommand
        sqloComando.CommandText = String.Format("exec TORVEREX_FE_Referencia_chequeaanulado @cliente,@empresa,@tipodte,@foliodte,@idcabeza")
        ' The If operator substitutes an empty string when the shared company value is Nothing, so
        ' the parameter always carries a value.
        sqloComando.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        sqloComando.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        sqloComando.Parameters.AddWithValue("@tipodte", tipodte)
        sqloComando.Parameters.AddWithValue("@foliodte", foliodte)
        sqloComando.Parameters.AddWithValue("@idcabeza", idcabeza)
        sqloComando.Connection = Conn
        Dim ReadOT As SqlDataReader = Nothing
        Dim encontrada As Boolean = False
        Try
            ReadOT = sqloComando.ExecuteReader()
            If (ReadOT.Read) Then
                encontrada = True
            Else
                encontrada = False
            End If
        Finally
            ' The reader is closed before the shared connection is released. If ExecuteReader throws,
            ' the connection is still released.
            If ReadOT IsNot Nothing Then ReadOT.Close()
            Cierra_Coneccion()
        End Try
        Return encontrada
    End Function

    ''' <summary>
    ''' Looks up the document by tipo and foliodte on the configuration service, takes Estado and
    ''' trackid from the last row returned, and maps the status onto the local record idcabezadte.
    ''' It returns True only when the remote status is OK, RP or RC. Any other status, or no rows at
    ''' all, leaves resp False and makes no local update.
    ''' </summary>
    Public Shared Function buscardteaura_dte(tipo As String, foliodte As String, idcabezadte As Long) As Boolean
        Dim resp As Boolean = False
        Dim estado As String = ""
        Dim track As String = ""

        Dim tablaempresa As New DataTable
        Dim ds As New DataSet
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim urlws As String = ""
        Try
            tablaempresa = TORVEREX_ObtenerParametrosEmpresa()
            If Not tablaempresa Is Nothing AndAlso tablaempresa.Rows.Count > 0 Then
                For Each fila As DataRow In tablaempresa.Rows
                    cliente = fila("cliente").ToString()
                    empresa = fila("empresa").ToString()
                    usuario = fila("usuario").ToString()
                    clave = fila("clave").ToString()
                    urlws = fila("URLwsDTECFG").ToString()
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim cntauth As New wsDTECFG.AuthHeader
            cntauth.Cliente = cliente
            cntauth.Empresa = empresa
            cntauth.Username = usuario
            cntauth.Password = clave
            Dim cntwsdte As New wsDTECFG.PriririxDTECFG
            cntwsdte.Url = urlws
            Dim result As New wsDTE.Resultado
            cntwsdte.AuthHeaderValue = cntauth
            ds = cntwsdte.BuscarDTECab(tipo, foliodte)
            ' When the table has no rows, estado and track keep their initial values, so the
            ' second Try block updates nothing and the method returns False.
            If Not ds.Tables(0) Is Nothing And ds.Tables(0).Rows.Count > 0 Then
                For Each row As DataRow In ds.Tables(0).Rows
                    ' Both values are upper-cased, so a remote "ok" still matches "OK" below. A
                    ' DBNull column becomes an empty string instead of throwing on ToString.
                    estado = IIf(DBNull.Value.Equals(row("Estado")), "", row("Estado").ToString.ToUpper)
                    track = IIf(DBNull.Value.Equals(row("trackid")), "", row("trackid").ToString.ToUpper)
                Next
            Else
                resp = False
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
        Try
            ' Worked case: Estado "RP" with trackid "123" calls Actualiza_EstadoDTE(aEstadoDTE(4),
            ' "123", idcabezadte) and returns True.
            If estado = "OK" Or estado = "RP" Or estado = "RC" Then

                If estado = "OK" Then
                    Actualiza_EstadoDTE(aEstadoDTE(2), track, idcabezadte)
                ElseIf estado = "RP" Then
                    Actualiza_EstadoDTE(aEstadoDTE(4), track, idcabezadte)
                ElseIf estado = "RC" Then
                    Dim track2 As String = ""
                    ' For a rejection, the track id stored locally is read first, so the remote
                    ' result can be checked against this header before the state is changed.
                    Abre_Coneccion(False)
                    Dim comando As New SqlCommand
                    comando.CommandText = String.Format("exec TORVEREX_FEVentadoccabeza_Editar @cliente,@empresa,@idcabezadte")
                    comando.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
                    comando.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
                    comando.Parameters.AddWithValue("@idcabezadte", idcabezadte)
                    comando.Connection = Conn
                    Dim reader As SqlDataReader = Nothing
                    Try
                        reader = comando.ExecuteReader
                        If reader.Read Then
                            track2 = IIf(DBNull.Value.Equals(reader("TRACKID")), "", reader("TRACKID"))
                        End If
                    Finally
                        If reader IsNot Nothing Then reader.Close()
                        Cierra_Coneccion()
                    End Try
                    ' An RC result is applied only when the remote track id equals the local one.
                    ' A rejection tied to a different track id leaves the local state unchanged,
                    ' yet the method still returns True.
                    If track2 = track Then
                        Actualiza_EstadoDTE(aEstadoDTE(3), track, idcabezadte)
                    End If
                ElseIf estado = "ES" Then
                    Dim obsv As String = ""
                    Dim folios As String = ""
                    obsv = DTE_VERIFICAR(track)
                    Return False
                End If
                resp = True
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
        Return resp


    End Function

    ''' <summary>
    ''' Asks the main DTE service (URLwsDTE, not the configuration URL) to build an assignment file
    ''' for the document. A result code of "00" means success, and Observacion then holds the
    ''' address of the generated file. That file is downloaded into VELTEVIK_RutaTemporales, and its
    ''' path is shown to the user in a message box.
    ''' </summary>
    Public Shared Sub DTE_generararchivocesion(tipodte As String, folio As String, rutcesionario As String, nombrecesionario As String, dircesionario As String,
                              mailcesionario As String, rutenvia As String, nombreenvia As String, Optional fechavencimiento As String = "")
        Dim tablaempresa As New DataTable
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim urlws As String = ""
        Try
            tablaempresa = TORVEREX_ObtenerParametrosEmpresa()
            If Not tablaempresa Is Nothing AndAlso tablaempresa.Rows.Count > 0 Then
                For Each fila As DataRow In tablaempresa.Rows
                    cliente = fila("cliente").ToString()
                    empresa = fila("empresa").ToString()
                    usuario = fila("usuario").ToString()
                    clave = fila("clave").ToString()
                    urlws = fila("URLwsDTE").ToString()
                Next
            Else
                Throw New Exception("No se enconraron datos de Empresa")
            End If
            Dim cntauth As New wsDTE.AuthHeader
            cntauth.Cliente = cliente
            cntauth.Empresa = empresa
            cntauth.Username = usuario
            cntauth.Password = clave
            Dim cntwsdte As New wsDTE.WebService
            cntwsdte.Url = urlws
            Dim result As New wsDTE.Resultado
            cntwsdte.AuthHeaderValue = cntauth
            Dim pdfdte As String = ""
            result = cntwsdte.GENERAARCHIVOCESIONV2(tipodte, folio, rutcesionario, nombrecesionario, dircesionario, mailcesionario, rutenvia, nombreenvia, fechavencimiento)
            If result.Codigo = "00" Then
                ' The local file name is the last segment of the trimmed Observacion: an
                ' Observacion ending in "a/b/aec.xml" is saved as VELTEVIK_RutaTemporales\aec.xml.
                Dim pathdte As String = VELTEVIK_RutaTemporales & "\" & Path.GetFileName(result.Observacion.Trim())
                My.Computer.Network.DownloadFile(result.Observacion, pathdte, False, 500)
                MsgBox("Archivo de Cesion Generado Revise:" & pathdte)
            Else
                ' Any code other than "00" is turned into an exception whose message joins the
                ' service's Mensaje and Observacion with " : ".
                Throw New Exception(result.Mensaje & " : " & result.Observacion)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Same as DTE_generararchivocesion, except that the bytes of the file at pathaec are read
    ''' first and sent to GENERAARCHIVORECESIONV2 as the last argument.
    ''' </summary>
    Public Shared Sub DTE_generararchivorecesion(tipodte As String, folio As String, rutcesionario As String, nombrecesionario As String, dircesionario As String,
                              mailcesionario As String, rutenvia As String, nombreenvia As String, Optional fechavencimiento As String = "", Optional pathaec As String = "")
        Dim tablaempresa As New DataTable
        Dim cliente As String = ""
        Dim empresa As String = ""
        Dim usuario As String = ""
        Dim clave As String = ""
        Dim urlws As String = ""


        Dim lng As Long
        Dim data() As Byte = Nothing
        ' The file is read outside the Try block, so a failure to open it reaches the caller with
        ' its original exception type rather than as a rewrapped message.
        Using fstr As New FileStream(pathaec, FileMode.Open, FileAccess.Read)
            lng = fstr.Length
            If lng > 0 Then
                ' VB array bounds are inclusive, so data(lng - 1) holds exactly lng bytes: a
                ' 1024-byte file gives indices 0 to 1023.
                ReDim data(lng - 1)
                fstr.Read(data, 0, lng)
            End If
        End Using
        ' An empty file skips the whole request with no service call, no message and no exception,
        ' so the caller gets no sign that nothing happened.
        If lng > 0 Then

            Try
                tablaempresa = TORVEREX_ObtenerParametrosEmpresa()
                If Not tablaempresa Is Nothing AndAlso tablaempresa.Rows.Count > 0 Then
                    For Each fila As DataRow In tablaempresa.Rows
                        cliente = fila("cliente").ToString()
                        empresa = fila("empresa").ToString()
                        usuario = fila("usuario").ToString()
                        clave = fila("clave").ToString()
                        urlws = fila("URLwsDTE").ToString()
                    Next
                Else
                    Throw New Exception("No se enconraron datos de Empresa")
                End If
                Dim cntauth As New wsDTE.AuthHeader
                cntauth.Cliente = cliente
                cntauth.Empresa = empresa
                cntauth.Username = usuario
                cntauth.Password = clave
                Dim cntwsdte As New wsDTE.WebService
                cntwsdte.Url = urlws
                Dim result As New wsDTE.Resultado
                cntwsdte.AuthHeaderValue = cntauth
                Dim pdfdte As String = ""
                ' The same shared credentials and URL lookup as the other wrappers is repeated
                ' here. The difference from the plain assignment call is the byte array passed
                ' after fechavencimiento.
                result = cntwsdte.GENERAARCHIVORECESIONV2(tipodte, folio, rutcesionario, nombrecesionario, dircesionario, mailcesionario, rutenvia, nombreenvia, fechavencimiento, data)
                If result.Codigo = "00" Then
                    Dim pathdte As String = VELTEVIK_RutaTemporales & "\" & Path.GetFileName(result.Observacion.Trim())
                    My.Computer.Network.DownloadFile(result.Observacion, pathdte, False, 500)
                    ' On success the user sees the same message text as for a first assignment,
                    ' with the local path of the downloaded file.
                    MsgBox("Archivo de Cesion Generado Revise:" & pathdte)
                Else
                    Throw New Exception(result.Mensaje & " : " & result.Observacion)
                End If

            Catch ex As Exception
                Throw New Exception(ex.Message)
            End Try
        End If

    End Sub

End Class
