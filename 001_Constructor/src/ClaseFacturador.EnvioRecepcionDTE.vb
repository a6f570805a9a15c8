' Wraps one company's electronic document (DTE) work: sending and approving its own documents,
' checking submission status, fetching and answering received documents, and a few lookups and
' updates in the local database. Every web-service method follows the same path: it reads the
' company row from TORVEREX_ObtenerParametrosEmpresa, copies cliente, empresa, usuario and clave
' into an AuthHeader, points a wsDTE or wsDTECFG proxy at the stored URL, makes one call and turns
' the returned Codigo into either a result or an exception. The database methods share the Conn
' field: Abre_Coneccion opens it, and Cierra_Coneccion must run after the reader is closed, with
' VELTEVIK_Cliente and VELTEVIK_Empresa scoping each query. Received documents are read in two
' steps: DTE_ObtenerXmlRecepcion fetches the whole envelope, then DTE_LeerDTERecepcion picks out
' one DTE by type, folio and issuer RUT.
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml

Partial Public Class ClaseFacturador

    ''Verificar estado del Maestro
    Public Shared Function DTE_VistoBueno(ByVal TIPODTE As String, ByVal FOLIO As String) As String
        ' Asks the web service for vistoBuenoDTE on one document identified by type and folio, and
        ' returns the Observacion text when the service reports success.
        Dim resultado As String = ""

        Dim dtmaster As New DataTable

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try
            ' When the parameter table has several rows, the loop leaves the last row's values in
            ' place; an empty table raises "No se encontraron datos de Empresa" before any service
            ' call is made.
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            ''' rescatando parametros
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()
                Next
            Else : Throw New Exception("No se encontraron datos de Empresa")
            End If
            ' The header travels with every call on this proxy through AuthHeaderValue, so it must
            ' be assigned before the call below.
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave
            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE
            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion
            ' No Timeout is set here, so this call runs with the proxy's default timeout, unlike
            ' the send and status calls.
            rdte = tws.vistoBuenoDTE(TIPODTE, FOLIO)

            ' This operation treats "00" as success, while enviaDTE and estadoEnvio treat "0" as
            ' success; a success code that is read wrong surfaces as an exception carrying
            ' Mensaje.
            If rdte.Codigo = "00" Then
                resultado = rdte.Observacion
            Else : Throw New Exception(rdte.Mensaje.ToString())
            End If

        Catch ex As Exception
            ' Every failure, local or remote, reaches the caller as a plain Exception holding only
            ' the message text, so callers can't tell the failure kinds apart by type.
            Throw New Exception(ex.Message)
        End Try


        Return resultado

    End Function

    ''Enviar DTE
    Public Shared Function DTE_ENVIAR(ByVal TIPODTE As String, ByVal FOLIO As String) As String

        ' Submits one document, identified by type and folio, through enviaDTE and returns
        ' Observacion on success.
        Dim resultado As String = ""

        Dim dtmaster As New DataTable

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            ''' rescatando parametros
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()
                Next
            Else : Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave
            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE
            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion
            ' The proxy Timeout is in milliseconds, so sending may wait up to 90 seconds, longer
            ' than the 50 seconds the status checks allow.
            tws.Timeout = 90000
            rdte = tws.enviaDTE(TIPODTE, FOLIO)

            ' Only the exact string "0" is success here; any other code, "00" included, raises
            ' Mensaje as the error.
            If rdte.Codigo = "0" Then
                resultado = rdte.Observacion
            Else
                Throw New Exception(rdte.Mensaje.ToString())
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try


        Return resultado

    End Function

    ''Verificar estado del DTE
    Public Shared Function DTE_VERIFICAR(ByVal TRACKID As String) As String
        ' Looks up the processing state of a submission by its track id and returns Observacion.
        Dim resultado As String = ""

        Dim dtmaster As New DataTable

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            ''' rescatando parametros
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()
                Next
            Else : Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave
            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE
            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion
            tws.Timeout = 50000

            ' The second argument 1 selects document status; LIBRO_VERIFICAR makes the same call
            ' with 0 for a book submission.
            rdte = tws.estadoEnvio(TRACKID, 1)

            If rdte.Codigo = "0" Then
                resultado = rdte.Observacion
            Else
                Throw New Exception(rdte.Mensaje.ToString())
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try


        Return resultado

    End Function

    ''Verificar estado del LIBRO
    Public Shared Function LIBRO_VERIFICAR(ByVal TRACKID As String) As String
        ' Same flow as DTE_VERIFICAR, but checks a book submission's track id.
        Dim resultado As String = ""

        Dim dtmaster As New DataTable

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            ''' rescatando parametros
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()
                Next
            Else : Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave
            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE
            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion
            tws.Timeout = 50000
            ' Passing 0 instead of 1 is the only difference from DTE_VERIFICAR.
            rdte = tws.estadoEnvio(TRACKID, 0)

            If rdte.Codigo = "0" Then
                resultado = rdte.Observacion
            Else
                Throw New Exception(rdte.Mensaje.ToString())
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        Return resultado

    End Function

    ''Obtener Codigo del documento según autentificador
    Public Shared Function AURAobtener_TipoDocto(ByVal tipodoc As String) As String
        ' Maps a local document type to its CodSII code with a stored procedure, returning "" when
        ' no row comes back or the column is DBNull.
        Call Abre_Coneccion(False)
        Dim resultado As String

        Dim consultaSQL As New SqlClient.SqlCommand
        ' The three values go in as named parameters, and a Nothing client, company or tipodoc is
        ' sent as "".
        consultaSQL.CommandText = String.Format("exec TORVEREX_mtipodoccont_buscar @cliente, @empresa, @tipodoc")
        consultaSQL.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        consultaSQL.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        consultaSQL.Parameters.AddWithValue("@tipodoc", If(tipodoc, ""))
        consultaSQL.CommandTimeout = 15000
        consultaSQL.Connection = Conn

        Dim lectorSQL As SqlClient.SqlDataReader
        lectorSQL = consultaSQL.ExecuteReader
        ' Only the first returned row is read; any later rows are ignored.
        If lectorSQL.Read Then
            ' IIf evaluates both branches, but DBNull.ToString gives "", so reading a DBNull
            ' column doesn't throw here.
            resultado = IIf(System.DBNull.Value.Equals(lectorSQL.Item("CodSII")), "", lectorSQL.Item("CodSII").ToString)
        Else
            resultado = ""
        End If
        ' The reader must be closed before Cierra_Coneccion so the shared connection is free for
        ' the next command.
        lectorSQL.Close()
        Call Cierra_Coneccion()

        Return resultado

    End Function

    ''' <summary>
    ''' Reverse of AURAobtener_TipoDocto: takes a numeric code and returns the local TipoDoc, or ""
    ''' when nothing matches.
    ''' </summary>
    Public Shared Function AURAobtener_TipoDocTORVEREX(ByVal codigoSII As Integer) As String
        Call Abre_Coneccion(False)
        Dim resultado As String

        Dim consultaSQL As New SqlClient.SqlCommand
        ' The integer is written straight into the command text, so a code of 5 gives "exec
        ' TORVEREX_mtipodoccont_buscar2 5"; client and company aren't passed.
        consultaSQL.CommandText = String.Format("exec TORVEREX_mtipodoccont_buscar2 " & codigoSII.ToString)
        consultaSQL.CommandTimeout = 15000
        consultaSQL.Connection = Conn

        Dim lectorSQL As SqlClient.SqlDataReader
        lectorSQL = consultaSQL.ExecuteReader
        If lectorSQL.Read Then
            resultado = IIf(System.DBNull.Value.Equals(lectorSQL.Item("TipoDoc")), "", lectorSQL.Item("TipoDoc").ToString)
        Else
            resultado = ""
        End If
        lectorSQL.Close()
        Call Cierra_Coneccion()

        Return resultado

    End Function

    ''Obtener Recepciones por estado
    Public Shared Function DTE_ObtenerRecepciones(ByVal estado As String) As DataTable

        ' Fetches the received documents in a given state as a DataTable.
        Dim resultado As String = ""

        Dim dtmaster As New DataTable
        Dim dtdetalle As New DataTable
        Dim dtset As New DataSet

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()
                Next
            Else : Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave
            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE

            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion

            ' The service returns a DataSet, and only its first table is handed back; a DataSet
            ' with no tables fails here and is rethrown as a plain Exception.
            dtset = tws.RecuperarRecepciones(estado)

            Return dtset.Tables.Item(0)

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Function

    ''Obtener XML de Recepcion
    Public Shared Function DTE_ObtenerXmlRecepcion(ByVal id As Integer) As XmlDocument

        ' Fetches the full XML of one received envelope by its numeric id.
        Dim resultado As String = ""

        Dim dtmaster As New DataTable
        Dim dtdetalle As New DataTable
        Dim xmldoc As New XmlDocument

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()
                Next
            Else : Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave
            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE

            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion

            ' The returned node is serialized and parsed again into a new XmlDocument, so the
            ' caller gets a standalone document that doesn't depend on the proxy's document.
            xmldoc.LoadXml(tws.RecuperarXMLRecepcion(id).OuterXml())

            Return xmldoc

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Searches a received envelope for the DTE whose TipoDTE, Folio and RUTEmisor all match the
    ''' arguments, and returns a copy of it as its own document.
    ''' </summary>
    Public Shared Function DTE_LeerDTERecepcion(ByVal xml As XmlDocument, ByVal tipo As Integer, ByVal folio As String, ByVal rut As String) As XmlDocument
        Dim xmlDTE As New XmlDocument
        Try

            Dim cantidadDocto As XmlNodeList
            Dim folioSii As String
            Dim tipodocsii As String
            Dim rutemisor As String

            ' GetElementsByTagName matches DTE elements at any depth, in document order, so the
            ' first matching one wins.
            cantidadDocto = xml.GetElementsByTagName("DTE")

            For index = 0 To cantidadDocto.Count - 1


                ' Each ! step is XmlNode's default Item lookup of the first child element with
                ' that name; if any element on the path is missing the lookup yields Nothing, and
                ' InnerText then throws, ending in the "Error Comprobar DTE:" exception.
                folioSii = cantidadDocto(index)!Documento!Encabezado!IdDoc!Folio.InnerText
                tipodocsii = cantidadDocto(index)!Documento!Encabezado!IdDoc!TipoDTE.InnerText
                rutemisor = cantidadDocto(index)!Documento!Encabezado!Emisor!RUTEmisor.InnerText

                ' The check is an exact string match, so a type of 33 matches "33" but not " 33"
                ' or "033", and the RUT must match character for character, dash and check digit
                ' included.
                If tipo.ToString = tipodocsii And folio.ToString = folioSii And rut.ToString = rutemisor Then


                    ' LoadXml on the node's OuterXml gives an independent copy, and Exit For stops
                    ' at the first match.
                    xmlDTE.LoadXml(cantidadDocto(index).OuterXml)
                    Exit For
                End If

            Next

            ' With no match the returned XmlDocument is empty, with no DocumentElement, rather
            ' than Nothing, so callers must check for that themselves.
            Return xmlDTE

        Catch ex As Exception
            Throw New Exception("Error Comprobar DTE:" & ex.Message)

        End Try

    End Function

    Public Shared Function DTE_ObtenerXmlAcuse(ByVal id As Integer) As XmlDocument
        ' Fetches the XML of a goods receipt acknowledgment by its id, in the same way
        ' DTE_ObtenerXmlRecepcion fetches a reception.
        Dim resultado As String = ""

        Dim dtmaster As New DataTable
        Dim dtdetalle As New DataTable
        Dim xmldoc As New XmlDocument

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()
                Next
            Else : Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave
            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE

            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion

            ' As with receptions, the node is reparsed into a fresh XmlDocument for the caller.
            xmldoc.LoadXml(tws.RecuperarXMLAcuseMercaderia(id).OuterXml())

            Return xmldoc

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    Public Shared Sub DTE_generarAcuseMerc(ByVal rutRecibe As String, ByVal rutResponde As String, ByVal contacto As String, ByVal fono As String, ByVal Mail As String, ByVal tipodte As String, ByVal folio As String, ByVal fecEmision As String, ByVal rutemisor As String, ByVal rutRecep As String, ByVal total As String, ByVal recinto As String)

        ' Asks the service to build a goods receipt acknowledgment from the given receiver,
        ' contact and document fields; nothing is returned on success.
        Dim dtmaster As New DataTable

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()

                Next
            Else : Throw New Exception("No se enconraron datos de Empresa")
            End If
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave
            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE

            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion

            Dim cadena As String = ""

            ' VELTEVIK_Usuario goes last, after the twelve receipt fields in this exact order.
            rdte = tws.generaRepcionMercaderias(rutRecibe, rutResponde, contacto, fono, Mail, tipodte, folio, fecEmision, rutemisor, rutRecep, total, recinto, VELTEVIK_Usuario)

            ' The empty Then branch means success on "0"; every other code throws.
            If rdte.Codigo = "0" Then
            Else
                ' The error joins Mensaje and Observacion with " : " so the service's detail isn't
                ' lost.
                Throw New Exception(rdte.Mensaje & " : " & rdte.Observacion)
            End If




        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub

    Public Shared Sub DTE_EnviaAcuseMerc(ByVal idmaster As String, ByVal copia As String, ByVal correocopia As String)

        ' Asks the service to send an acknowledgment that was already generated, identified by
        ' idmaster, passing copia and correocopia through unchanged.
        Dim dtmaster As New DataTable

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()

                Next
            Else : Throw New Exception("No se enconraron datos de Empresa")
            End If
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave
            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE
            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion

            Dim cadena As String = ""

            ' Success and failure are handled as in DTE_generarAcuseMerc: "0" returns quietly, and
            ' any other code throws Mensaje and Observacion.
            rdte = tws.EnviaRecepcionMercaderias(idmaster, copia, correocopia)

            If rdte.Codigo = "0" Then
            Else
                Throw New Exception(rdte.Mensaje & " : " & rdte.Observacion)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub


    Public Shared Sub DTE_Aprobacioncomercial(ByVal rutemisor As String, ByVal rutreceptor As String, ByVal fechaemis As String, ByVal tipodte As String, ByVal folio As String, ByVal aprobacion As Integer, ByVal glosaaprobacion As String, ByVal mnttotal As String, ByVal idenvio As String, ByVal idregistro As String)

        ' Builds a commercial approval answer for one received document as a comma-separated
        ' string and sends it with the record id and the current VELTEVIK_Usuario.
        Dim dtmaster As New DataTable

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try

            ' Val returns 0 for "", "0" or text that doesn't begin with a number, so each of these
            ' is refused before company data is read; "12x" gives 12 and passes.
            If Val(idregistro) = 0 Then
                Throw New Exception("Identificador de Registro no Especificado")

            End If


            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()

                Next
            Else : Throw New Exception("No se enconraron datos de Empresa")
            End If
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave

            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE

            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion

            Dim cadena As String = ""

            ' Fields are joined with commas and closed with ",;"; commas in a glosa are turned
            ' into spaces so the fields after it keep their place. Example: A,B,T,N,F,M with aprobacion 0 and idenvio
            ' E gives "A,B,T,N,F,M,0,DTE Recibido OK,E,;". Any aprobacion other than 0, 1 or 2
            ' leaves cadena empty, and it is still sent.
            If aprobacion = 0 Then
                cadena = rutemisor & "," & rutreceptor & "," & tipodte & "," & folio & "," & fechaemis & "," & mnttotal & ",0," & "DTE Recibido OK" & "," & idenvio & ",;"
            ElseIf aprobacion = 1 Then
                ' An empty glosa falls back to "DTE Reparado"; otherwise commas in it become
                ' spaces, so "falta, item" is sent as "falta  item".
                cadena = rutemisor & "," & rutreceptor & "," & tipodte & "," & folio & "," & fechaemis & "," & mnttotal & ",1," & IIf(glosaaprobacion = "", "DTE Reparado", Replace(glosaaprobacion, ",", " ")) & "," & idenvio & ",;"
            ElseIf aprobacion = 2 Then
                ' A rejection uses the same layout with code 2 and the default text "DTE
                ' rechazado".
                cadena = rutemisor & "," & rutreceptor & "," & tipodte & "," & folio & "," & fechaemis & "," & mnttotal & ",2," & IIf(glosaaprobacion = "", "DTE rechazado", Replace(glosaaprobacion, ",", " ")) & "," & idenvio & ",;"
            End If

            ' The receiver RUT and the record id travel as separate arguments as well as inside
            ' cadena.
            rdte = tws.generaRespuestaAprobComercial(rutreceptor, cadena, idregistro, VELTEVIK_Usuario)

            ' This operation, unlike the receipt calls, treats "00" as success and throws only
            ' Mensaje on failure.
            If rdte.Codigo = "00" Then
            Else
                Throw New Exception(rdte.Mensaje)
            End If


        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub

    ''Obtener Historial DTE
    Public Shared Function DTE_Historial(ByVal tipo As String, ByVal tipodteolibro As String, ByVal foliooperiodo As String) As DataTable

        ' Returns the history rows for a document or book from RecuperarHistorialDTE, passing the
        ' three arguments through unchanged.
        Dim resultado As String = ""

        Dim dtmaster As New DataTable
        Dim dtdetalle As New DataTable
        Dim dtset As New DataSet
        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTE As String = ""

        Try
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    miURLwsDTE = dtr.Item("URLwsDTE").ToString()
                Next
            Else : Throw New Exception("No se encontraron datos de Empresa")
            End If
            Dim _autentificacion As New wsDTE.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave
            Dim tws As New wsDTE.WebService
            tws.Url = miURLwsDTE

            Dim rdte As New wsDTE.Resultado
            tws.AuthHeaderValue = _autentificacion

            dtset = tws.RecuperarHistorialDTE(tipo, tipodteolibro, foliooperiodo)

            ' As in DTE_ObtenerRecepciones, only the first table of the returned DataSet is used.
            Return dtset.Tables.Item(0)

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Function

    'obtiene los folios disponibles para el tipo de documento que se consulta
    Public Shared Function obtenerfolio(ByVal tipodoc As Integer) As String
        ' Asks the database for the next available folio for a document type and returns it as
        ' text.
        Dim consultaSQL As SqlClient.SqlCommand
        Dim lectorSQL As SqlClient.SqlDataReader

        ' The function name doubles as the result variable, starting at "0"; it keeps that value
        ' if the row's FolioCreado is DBNull.
        obtenerfolio = "0"

        Call Abre_Coneccion(False)

        Try
            consultaSQL = New SqlClient.SqlCommand
            ' tipodoc is appended to the text after the named parameters, so 7 gives "exec
            ' TORVEREX_FE_mfoliosdte_folio @cliente, @empresa,7".
            consultaSQL.CommandText = String.Format("exec TORVEREX_FE_mfoliosdte_folio @cliente, @empresa," & tipodoc)
            consultaSQL.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            consultaSQL.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            consultaSQL.CommandTimeout = 15000
            consultaSQL.Connection = Conn

            lectorSQL = consultaSQL.ExecuteReader
            If lectorSQL.Read Then
                obtenerfolio = IIf(System.DBNull.Value.Equals(lectorSQL.Item("FolioCreado")), "0", lectorSQL.Item("FolioCreado").ToString)
            Else
                ' When no row comes back the reader and connection are closed before throwing, and
                ' the catch below rethrows the "No se encontro Folios Disponibles" message
                ' unchanged.
                lectorSQL.Close()
                Call Cierra_Coneccion()
                Throw New Exception("No se encontro Folios Disponibles")
            End If
            lectorSQL.Close()
            Call Cierra_Coneccion()
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try


        Return obtenerfolio

    End Function

    ''' <summary>
    ''' Writes a new estadoSII, and a track id when one is given, into one FE_DocCabeza row scoped
    ''' to the current client and company.
    ''' </summary>
    Public Shared Sub Actualiza_EstadoDTE(ByVal estado As String, ByVal trakid As String, ByVal iddtecabeza As Long)
        Dim existe As Boolean = False

        Try

            Call Abre_Coneccion(False)
            Dim updatemaster As New SqlClient.SqlCommand

            ' Val picks the statement: "12345" also stores the track id, while "", "0" or
            ' non-numeric text updates only estadoSII and leaves trackid as it was.
            If Val(trakid) <> 0 Then
                ' iddtecabeza is a Long and is written into the text as a number, while the other
                ' values go in as parameters.
                updatemaster.CommandText = String.Format("update " & _
                                                     "FE_DocCabeza " & _
                                                     "set " & _
                                                     "estadoSII = @estado, " & _
                                                     "trackid = @trakid " & _
                                                     "where " & _
                                                     "cliente = @cliente and  empresa = @empresa and " & _
                                                     "iddtecabeza = " & iddtecabeza)
            Else
                updatemaster.CommandText = String.Format("update " & _
                                                     "FE_DocCabeza " & _
                                                     "set " & _
                                                     "estadoSII = @estado " & _
                                                     "where " & _
                                                     "cliente = @cliente and  empresa = @empresa and " & _
                                                     "iddtecabeza = " & iddtecabeza)
            End If
            ' @trakid is added in both cases, and the estadoSII-only statement simply doesn't
            ' refer to it.
            updatemaster.Parameters.AddWithValue("@estado", If(estado, ""))
            updatemaster.Parameters.AddWithValue("@trakid", If(trakid, ""))
            updatemaster.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            updatemaster.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))

            updatemaster.Connection = Conn
            updatemaster.ExecuteNonQuery()
            ' The connection is closed only on the success path; the catch below doesn't call
            ' Cierra_Coneccion.
            Cierra_Coneccion()

        Catch ex As Exception
            ' Errors here are shown in a message box and then rethrown, so the caller learns the
            ' update did not run.
            MsgBox(ex.ToString)
            Throw New Exception(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Asks the configuration service to discard one received document, passing VELTEVIK_Usuario with
    ''' it.
    ''' </summary>
    Public Shared Sub Descartar_DTERECIBIDO(ByVal iddocmasestro As String)

        ' Unlike the other service methods, this one uses the configuration service and its own
        ' URL column.
        Dim dtmaster As New DataTable

        Dim miCliente As String = ""
        Dim miempresa As String = ""
        Dim miusuario As String = ""
        Dim miclave As String = ""
        Dim miURLwsDTECFG As String = ""

        Try
            dtmaster = TORVEREX_ObtenerParametrosEmpresa()
            If Not dtmaster Is Nothing And dtmaster.Rows.Count > 0 Then
                For Each dtr As DataRow In dtmaster.Rows
                    miCliente = dtr.Item("cliente").ToString()
                    miempresa = dtr.Item("empresa").ToString()
                    miusuario = dtr.Item("usuario").ToString()
                    miclave = dtr.Item("clave").ToString()
                    ' URLwsDTECFG is read instead of URLwsDTE, so the company row must hold both
                    ' addresses for all methods here to work.
                    miURLwsDTECFG = dtr.Item("URLwsDTECFG").ToString()
                Next
            Else
                Throw New Exception("No se encontraron datos de Empresa")
            End If

            ' The header type comes from wsDTECFG, not wsDTE, because each proxy expects its own
            ' AuthHeader class even though the fields match.
            Dim _autentificacion As New wsDTECFG.AuthHeader
            _autentificacion.Cliente = miCliente
            _autentificacion.Empresa = miempresa
            _autentificacion.Username = miusuario
            _autentificacion.Password = miclave

            Dim dte As New wsDTECFG.PriririxDTECFG
            dte.Url = miURLwsDTECFG

            Dim resp As New wsDTECFG.Resultado

            dte.AuthHeaderValue = _autentificacion

            ' The document id is passed as text together with the logged-in VELTEVIK_Usuario, and
            ' no value is returned to the caller on success.
            resp = dte.DescartarRecepcion(iddocmasestro, VELTEVIK_Usuario)
            ' Only Codigo "00" counts as a discard; any other code raises Mensaje as the error.
            If resp.Codigo <> "00" Then
                Throw New Exception(resp.Mensaje)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub
End Class
