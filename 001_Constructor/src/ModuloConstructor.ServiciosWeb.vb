' Connects the program to its back ends and provides a few helpers. autenticarsistema unpacks the
' access list returned by a token service into the shared connection strings, and this is where
' this code assigns VELTEVIK_Coneccion and VELTEVIK_ConexionAdm. GetWsData and InsertWsData build
' the same request: a client-and-procedure description and a key header are each serialized,
' passed through EncryptAES and posted together, and any failure becomes one exception text. The
' three PlanOK methods read their URL and API credentials from the admin database on every call,
' then send an HTTP request with Basic authentication. The remaining methods run database checks,
' export a grid to Excel, apply tax to amounts and give default date bounds.
Option Compare Text

Imports System.Data.SqlClient
Imports ConstructorSii
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Security.Cryptography
Imports System.Reflection
Imports System.Net
Imports true_course

Partial Module ModuloConstructor



#Region "BDC"
    'Sistema de seguridad BD

    Public Function Desencriptar(ByVal message As String) As String
        ' Decrypts Base64 text with TripleDES in ECB mode. The key bytes come from Key3Des encoded
        ' as UTF-16, so each character gives two bytes, and TripleDES accepts only 16- or 24-byte
        ' keys, so the key text needs 8 or 12 characters. Bad Base64, a wrong key size or bad
        ' padding all end in the Catch, which returns "".
        Try
            Dim key As String = Key3Des
            Dim sdes As New TripleDESCryptoServiceProvider
            Dim deskey() As Byte = System.Text.Encoding.Unicode.GetBytes(key)

            sdes.Key = deskey
            sdes.Mode = CipherMode.ECB

            Dim encryptor As ICryptoTransform = sdes.CreateDecryptor()
            Dim desvalor() As Byte = Convert.FromBase64String(message)
            Dim desdes() As Byte = encryptor.TransformFinalBlock(desvalor, 0, desvalor.Length)

            Return System.Text.Encoding.Unicode.GetString(desdes)
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region
    'Se asigna valores a las configuraciones de conexión al sistema.
    Public Function autenticarsistema(ByVal cliente As String, ByVal usuario As String, ByVal clave As String) As Boolean
        Try

            ' The token is taken from the trimmed credentials and must be obtained first, since
            ' ObtenAcceso takes it as its input.
            Dim Tolkeng As String = ObtenToken(cliente.Trim, usuario.Trim, clave.Trim)
            Dim acce As String = ObtenAcceso(Tolkeng)

            ' Positions in the list are fixed: 0 to 3 give the main server, database, user and
            ' password, 4 to 7 give the support connection, and 8 and 9 pass through Desencriptar
            ' before decrypt. A list with fewer than ten entries raises an index error, which the
            ' Catch handles.
            Dim abc As List(Of Respuesta) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of Respuesta))(acce)

            VELTEVIK_Torverex_ftp = decrypt(abc(0).Observacion.ToString)
            VELTEVIK_Torverex_bdatos = decrypt(abc(1).Observacion.ToString)
            VELTEVIK_Torverex_usuario = decrypt(abc(2).Observacion.ToString)
            VELTEVIK_Torverex_clave = decrypt(abc(3).Observacion.ToString)

            VELTEVIK_RSSU = decrypt(Desencriptar(abc(8).Observacion.ToString))
            VELTEVIK_RSSC = decrypt(Desencriptar(abc(9).Observacion.ToString))

            VELTEVIK_Conn_ftp = VELTEVIK_Torverex_ftp
            VELTEVIK_Conn_bdatos = VELTEVIK_Torverex_bdatos
            VELTEVIK_Conn_usuario = VELTEVIK_Torverex_usuario
            VELTEVIK_Conn_clave = VELTEVIK_Torverex_clave

            VELTEVIK_Coneccion = "Data Source=" & VELTEVIK_Conn_ftp & "; Initial Catalog=" & VELTEVIK_Conn_bdatos & "; Persist Security Info=True; User ID=" & VELTEVIK_Conn_usuario & "; Password=" & VELTEVIK_Conn_clave
            ' The admin connection uses the same server and login as the main one, with the
            ' catalog fixed to Administracion.
            VELTEVIK_ConexionAdm = "Data Source=" & VELTEVIK_Conn_ftp & "; Initial Catalog=Administracion; Persist Security Info=True; User ID=" & VELTEVIK_Conn_usuario & "; Password=" & VELTEVIK_Conn_clave

            VELTEVIK_ConexionSOPORTE = "Data Source=" & decrypt(abc(4).Observacion.ToString) & "; Initial Catalog=" & decrypt(abc(5).Observacion.ToString) & "; Persist Security Info=True; User ID=" & decrypt(abc(6).Observacion.ToString) & "; Password=" & decrypt(abc(7).Observacion.ToString)

            Return True

        Catch ex As Exception
            ' Globals assigned before the failing step keep their new values, because nothing here
            ' restores them.
            MsgBox("No es posible Autenticar su Sistema")
            Return False
        End Try
    End Function

    Public Function TORVEREX_ValidaCuentasCentralizacion(ByVal IdLibroCabeza As Integer, ByVal anio As Short) As Boolean

        Abre_Coneccion(False)
        Dim datos As SqlDataReader
        Dim comando As New SqlCommand
        comando.CommandText = String.Format("exec TORVEREX_ValidaCuentasCentralizacion @Cliente,@Empresa,@IdLibroCabeza,@Anio")
        comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comando.Parameters.AddWithValue("@IdLibroCabeza", IdLibroCabeza)
        comando.Parameters.AddWithValue("@Anio", CInt(anio))
        comando.Connection = Conn
        datos = comando.ExecuteReader
        If datos.Read Then
            ' A null Lineas counts as 0, so only a positive count returns True. When no row is
            ' read, control leaves the function without a Return, and a Boolean function then
            ' yields its default, False.
            If IIf(System.DBNull.Value.Equals(datos("Lineas")), 0, datos("Lineas")) > 0 Then
                datos.Close()
                Return True
            Else
                datos.Close()
                Return False
            End If
        Else
            datos.Close()
        End If
    End Function


    Public Function ValidaNVFacturaAnticipadaEstefacturada(ByVal iddtecabeza As Integer, ByVal IdocDetalle As Integer) As Boolean
        Abre_Coneccion(False)
        Dim resultado As Boolean
        Dim datos As SqlDataReader
        Dim comando As New SqlCommand
        comando.CommandText = String.Format("exec Torverex_VentaOCCabeza_ValidaFA @IdocDetalle,@IdDteCabeza")
        comando.Parameters.AddWithValue("@IdocDetalle", IdocDetalle)
        comando.Parameters.AddWithValue("@IdDteCabeza", iddtecabeza)
        comando.CommandTimeout = 15000
        comando.Connection = Conn

        datos = comando.ExecuteReader
        If datos.Read Then
            ' A null Idguia becomes 0 and then the text "0", which never equals "Si", so it
            ' returns False. Option Compare Text lets "SI" or "si" match as well.
            Dim idoc As String = IIf(System.DBNull.Value.Equals(datos("Idguia")), 0, datos("Idguia"))
            If idoc = "Si" Then
                resultado = True
            Else
                resultado = False
            End If
        Else
            resultado = False
        End If
        datos.Close()
        Cierra_Coneccion()
        Return resultado
    End Function

    ''' <summary>
    ''' The function has no As clause, so it returns an Object that holds the DataTable Newtonsoft
    ''' builds from the JSON.
    ''' </summary>
    Public Function Convert2DataTable(Json As String)
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of DataTable)(Json)
    End Function

    Public Function GetWsData(SP As String, Paramaters As List(Of Param), Optional Cliente As String = "") As String
        Dim msg As String
        Dim AuthDictionay As New Dictionary(Of String, Object)
        Dim PayL As New PayloadRequest
        Dim MH As New ModelHead
        Dim keyHead As New keyHead
        keyHead.cliente = Cliente
        keyHead.empresa = VELTEVIK_Empresa
        keyHead.usuario = VELTEVIK_Usuario
        keyHead.password = ""
        keyHead.origen = "ERP"

        MH.Cliente = Cliente
        MH.nameProcedure = SP
        MH.parametersList = Paramaters

        ' The dictionary carries the client and the procedure model. The key header carries
        ' company, user, an empty password and the origin "ERP".
        AuthDictionay.Add("Cliente", Cliente)
        AuthDictionay.Add("StoredProcedure", MH)

        Try

            ' This reassigns urlbase itself, which is not declared in this method, so the
            ' development address can outlast this call.
            If Cliente = "auraclte" Then
                urlbase = urlbaseDes
            End If


            Dim req As WebRequest
            req = WebRequest.Create(urlbase & "/Data/GetData")
            req.ContentType = "application/json"
            req.Method = "POST"
            Dim res As WebResponse

            ' The payload and the key header are encrypted separately with the same AES key and
            ' IV, then wrapped in a plain JSON object.
            Dim str As String = EncryptAES(Newtonsoft.Json.JsonConvert.SerializeObject(AuthDictionay))
            Dim Keya As String = EncryptAES(Newtonsoft.Json.JsonConvert.SerializeObject(keyHead))
            PayL.payload = str
            PayL.key = Keya

            Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(PayL)

            ' The body has to be written and its stream closed before GetResponse sends the
            ' request.
            Using strWr As New StreamWriter(req.GetRequestStream)
                strWr.Write(json)
                strWr.Flush()
                strWr.Close()
            End Using

            res = req.GetResponse()
            Dim strean As IO.Stream = res.GetResponseStream
            Dim reader As StreamReader = New StreamReader(strean, System.Text.Encoding.GetEncoding("utf-8"))

            msg = reader.ReadToEnd
            reader.Close()
            res.Close()

            Dim value As Respuesta = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Respuesta)(msg)

            ' Only Codigo 0 returns Dato. Any other code throws, and the Catch wraps it again, so
            ' Codigo 5 with Observacion "x" reaches the caller as "Servidor Remoto No Disponible,
            ' Reintente :Error : 5, x".
            If value.Codigo = 0 Then
                msg = value.Dato
            Else
                Throw New System.Exception("Error : " & value.Codigo & ", " & value.Observacion)
            End If
        Catch ex As Exception
            Throw New System.Exception("Servidor Remoto No Disponible, Reintente :" & ex.Message.ToString)
        End Try


        Return msg
    End Function

    ''' <summary>
    ''' Fetches the deed list from the payment API whose address, key and login are stored per
    ''' client and company in the admin database.
    ''' </summary>
    Public Function GetWsDataPlanOK_ListaEscrituras(sCliente As String, sEmpresa As String) As String
        Dim Msj As String = String.Empty


        Abre_Coneccion_ADM()
        Dim req As WebRequest
        Dim datos As SqlDataReader
        Dim comando As New SqlCommand
        comando.CommandText = String.Format("exec Torverex_Admin_PlanOK_Editar @Cliente,@Empresa")
        comando.Parameters.AddWithValue("@Cliente", If(sCliente, ""))
        comando.Parameters.AddWithValue("@Empresa", If(sEmpresa, ""))
        comando.Connection = Conn
        datos = comando.ExecuteReader
        Dim sKey, sURLaPIa, sUsernameApi, sPasswordApi As String
        ' A null setting becomes "No", and a missing row leaves every setting "".
        If datos.Read Then
            sKey = IIf(System.DBNull.Value.Equals(datos("POKApiKey")), "No", datos("POKApiKey"))
            sURLaPIa = IIf(System.DBNull.Value.Equals(datos("POKuRLaPIaURA")), "No", datos("POKuRLaPIaURA"))
            sUsernameApi = IIf(System.DBNull.Value.Equals(datos("POKUsernameApi")), "No", datos("POKUsernameApi"))
            sPasswordApi = IIf(System.DBNull.Value.Equals(datos("POKPasswordApi")), "No", datos("POKPasswordApi"))
        Else
            sKey = ""
            sURLaPIa = ""
            sUsernameApi = ""
            sPasswordApi = ""
        End If
        datos.Close()
        Cierra_Coneccion()


        ' The URL is plain concatenation of the stored base and the arguments. It is built outside
        ' the Try, so an unusable base such as "" or "No" yields relative text, and New Uri throws
        ' a UriFormatException that is not wrapped.
        Dim Ruri As New Uri((sURLaPIa & "ListaEscrituras?Cliente=" & sCliente & "&Empresa=" & sEmpresa & "&Key=" & sKey) & "")
        req = DirectCast(HttpWebRequest.Create(Ruri), HttpWebRequest)
        Dim toEncodeAsBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(sUsernameApi & ":" & sPasswordApi)
        ' The header holds Base64 of "user:password" in UTF-8, so user "a" with password "b" gives
        ' "Basic YTpi".
        Dim base As String = "Basic " & Convert.ToBase64String(toEncodeAsBytes)
        Try
            req.Credentials = CredentialCache.DefaultCredentials
            req.Headers.Add("Authorization", base)
            Using resp As WebResponse = req.GetResponse()
                ' ContentLength is -1 when the server sends no length, so such a body is skipped
                ' and "" is returned.
                If resp.ContentLength > 0 Then
                    Dim sr As New StreamReader(resp.GetResponseStream())
                    ' Visual Basic strings have no escapes, so "\n" here is a backslash followed
                    ' by n. The calls remove those sequences together with their indentation, runs
                    ' of four spaces, an XML declaration written with backslash-escaped quotes,
                    ' and then every double quote. For example, \n    "ok" becomes ok.
                    Msj = sr.ReadToEnd().Replace("\n    ", "").Replace("\n  ", "").Replace("    ", "").Replace("<?xml version=\""1.0\"" encoding=\""UTF-8\""?>", "").Replace("\n", "").Replace("""", "")
                    sr.Close()
                End If
            End Using
        Catch ex As Exception
            Throw New System.Exception("Servidor Remoto No Disponible, Reintente :" & ex.Message.ToString)
        End Try

        Return Msj
    End Function

    ''' <summary>
    ''' Same settings lookup as ListaEscrituras, but it asks the Pagos endpoint for one business id.
    ''' </summary>
    Public Function GetWsDataPlanOK_ListaPagos(sCliente As String, sEmpresa As String, sIdNegocio As String) As String
        Dim Msj As String = String.Empty

        Abre_Coneccion_ADM()
        Dim req As WebRequest
        Dim datos As SqlDataReader
        Dim comando As New SqlCommand
        comando.CommandText = String.Format("exec Torverex_Admin_PlanOK_Editar @Cliente,@Empresa")
        comando.Parameters.AddWithValue("@Cliente", If(sCliente, ""))
        comando.Parameters.AddWithValue("@Empresa", If(sEmpresa, ""))
        comando.Connection = Conn
        datos = comando.ExecuteReader
        Dim sKey, sURLaPIa, sUsernameApi, sPasswordApi As String
        If datos.Read Then
            sKey = IIf(System.DBNull.Value.Equals(datos("POKApiKey")), "No", datos("POKApiKey"))
            sURLaPIa = IIf(System.DBNull.Value.Equals(datos("POKuRLaPIaURA")), "No", datos("POKuRLaPIaURA"))
            sUsernameApi = IIf(System.DBNull.Value.Equals(datos("POKUsernameApi")), "No", datos("POKUsernameApi"))
            sPasswordApi = IIf(System.DBNull.Value.Equals(datos("POKPasswordApi")), "No", datos("POKPasswordApi"))
        Else
            sKey = ""
            sURLaPIa = ""
            sUsernameApi = ""
            sPasswordApi = ""
        End If
        datos.Close()
        Cierra_Coneccion()


        ' Only the key and the business id go in the query here, and the client and company are
        ' used just for the settings lookup.
        Dim Ruri As New Uri((sURLaPIa & "Pagos?Key=" & sKey & "&IdNegocio=" & sIdNegocio) & "")
        req = DirectCast(HttpWebRequest.Create(Ruri), HttpWebRequest)
        Dim toEncodeAsBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(sUsernameApi & ":" & sPasswordApi)
        Dim base As String = "Basic " & Convert.ToBase64String(toEncodeAsBytes)
        Try
            req.Credentials = CredentialCache.DefaultCredentials
            req.Headers.Add("Authorization", base)
            Using resp As WebResponse = req.GetResponse()
                If resp.ContentLength > 0 Then
                    Dim sr As New StreamReader(resp.GetResponseStream())
                    Msj = sr.ReadToEnd().Replace("\n    ", "").Replace("\n  ", "").Replace("    ", "").Replace("<?xml version=\""1.0\"" encoding=\""UTF-8\""?>", "").Replace("\n", "").Replace("""", "")
                    sr.Close()
                End If
            End Using
        Catch ex As Exception
            Throw New System.Exception("Servidor Remoto No Disponible, Reintente :" & ex.Message.ToString)
        End Try

        Return Msj
    End Function

    ''' <summary>
    ''' Same settings lookup and response cleanup, sent to MarcaPagos with a payment id and an
    ''' action type passed as given.
    ''' </summary>
    Public Function GetWsDataPlanOK_MarcaPagos(sCliente As String, sEmpresa As String, sIdPago As String, sTipoAccion As String) As String
        Dim Msj As String = String.Empty

        Abre_Coneccion_ADM()
        Dim req As WebRequest
        Dim datos As SqlDataReader
        Dim comando As New SqlCommand
        comando.CommandText = String.Format("exec Torverex_Admin_PlanOK_Editar @Cliente,@Empresa")
        comando.Parameters.AddWithValue("@Cliente", If(sCliente, ""))
        comando.Parameters.AddWithValue("@Empresa", If(sEmpresa, ""))
        comando.Connection = Conn
        datos = comando.ExecuteReader
        Dim sKey, sURLaPIa, sUsernameApi, sPasswordApi As String
        If datos.Read Then
            sKey = IIf(System.DBNull.Value.Equals(datos("POKApiKey")), "No", datos("POKApiKey"))
            sURLaPIa = IIf(System.DBNull.Value.Equals(datos("POKuRLaPIaURA")), "No", datos("POKuRLaPIaURA"))
            sUsernameApi = IIf(System.DBNull.Value.Equals(datos("POKUsernameApi")), "No", datos("POKUsernameApi"))
            sPasswordApi = IIf(System.DBNull.Value.Equals(datos("POKPasswordApi")), "No", datos("POKPasswordApi"))
        Else
            sKey = ""
            sURLaPIa = ""
            sUsernameApi = ""
            sPasswordApi = ""
        End If
        datos.Close()
        Cierra_Coneccion()


        Dim Ruri As New Uri((sURLaPIa & "MarcaPagos?Key=" & sKey & "&IdPago=" & sIdPago & "&TipoAccion=" & sTipoAccion) & "")
        req = DirectCast(HttpWebRequest.Create(Ruri), HttpWebRequest)
        Dim toEncodeAsBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(sUsernameApi & ":" & sPasswordApi)
        Dim base As String = "Basic " & Convert.ToBase64String(toEncodeAsBytes)
        Try
            req.Credentials = CredentialCache.DefaultCredentials
            req.Headers.Add("Authorization", base)
            Using resp As WebResponse = req.GetResponse()
                If resp.ContentLength > 0 Then
                    Dim sr As New StreamReader(resp.GetResponseStream())
                    Msj = sr.ReadToEnd().Replace("\n    ", "").Replace("\n  ", "").Replace("    ", "").Replace("<?xml version=\""1.0\"" encoding=\""UTF-8\""?>", "").Replace("\n", "").Replace("""", "")
                    sr.Close()
                End If
            End Using
        Catch ex As Exception
            Throw New System.Exception("Servidor Remoto No Disponible, Reintente :" & ex.Message.ToString)
        End Try

        Return Msj
    End Function

    ''' <summary>
    ''' Works like GetWsData against /Data/RegData. It either returns True or throws, since a
    ''' nonzero Codigo throws before False can be returned.
    ''' </summary>
    Public Function InsertWsData(SP As String, Paramaters As List(Of Param), ByRef Msj As String, Optional Cliente As String = "") As Boolean
        Dim resp As String
        Dim Resultado As Boolean
        Dim AuthDictionay As New Dictionary(Of String, Object)
        Dim PayL As New PayloadRequest
        Dim MH As New ModelHead
        Dim keyHead As New keyHead
        keyHead.cliente = Cliente
        keyHead.empresa = VELTEVIK_Empresa
        keyHead.usuario = VELTEVIK_Usuario
        keyHead.password = ""
        keyHead.origen = "ERP"


        MH.Cliente = Cliente
        MH.nameProcedure = SP
        MH.parametersList = Paramaters

        AuthDictionay.Add("Cliente", Cliente)
        AuthDictionay.Add("StoredProcedure", MH)

        Try

            If Cliente = "auraclte" Then
                urlbase = urlbaseDes
            End If

            Dim req As WebRequest
            req = WebRequest.Create(urlbase & "/Data/RegData")
            req.ContentType = "application/json"
            req.Method = "POST"
            Dim res As WebResponse

            Dim str As String = EncryptAES(Newtonsoft.Json.JsonConvert.SerializeObject(AuthDictionay))
            Dim Keya As String = EncryptAES(Newtonsoft.Json.JsonConvert.SerializeObject(keyHead))
            PayL.payload = str
            PayL.key = Keya

            Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(PayL)
            Dim value As Respuesta
            Using strWr As New StreamWriter(req.GetRequestStream)
                strWr.Write(json)
                strWr.Flush()
                strWr.Close()
            End Using

            res = req.GetResponse()
            Dim strean As IO.Stream = res.GetResponseStream
            Dim reader As StreamReader = New StreamReader(strean, System.Text.Encoding.GetEncoding("utf-8"))

            resp = reader.ReadToEnd
            reader.Close()
            res.Close()
            value = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Respuesta)(resp)


            If value.Codigo = 0 Then
                Resultado = True
            Else
                Resultado = False
                Throw New System.Exception("Error : " & value.Codigo & ", " & value.Observacion)
            End If
        Catch ex As Exception
            Throw New System.Exception("Servidor Remoto No Disponible, Reintente :" & ex.Message.ToString)
        End Try
        ' Msj receives the whole raw response JSON, not only its Dato field.
        Msj = resp
        Return Resultado
    End Function

    ''' <summary>
    ''' The key and the IV are the same UTF-8 bytes of KeyAes. RijndaelManaged has a default 16-byte
    ''' block, so the IV must be 16 bytes, and a key must be 16, 24 or 32 bytes, so KeyAes must
    ''' encode to exactly 16 bytes.
    ''' </summary>
    Public Function EncryptAES(valor As String) As String
        Dim key As Byte() = System.Text.UTF8Encoding.UTF8.GetBytes(KeyAes)
        Dim iv As Byte() = System.Text.UTF8Encoding.UTF8.GetBytes(KeyAes)
        Dim encryptStr() As Byte = EncryptStringToBytes_Aes(valor, key, iv)
        Return Convert.ToBase64String(encryptStr)
    End Function

    Public Function EncryptStringToBytes_Aes(plainText As String, Key As Byte(), IV As Byte()) As Byte()
        ' Check arguments.
        If plainText Is Nothing OrElse plainText.Length <= 0 Then
            Throw New ArgumentNullException("plainText")
        End If
        If Key Is Nothing OrElse Key.Length <= 0 Then
            Throw New ArgumentNullException("Key")
        End If
        If IV Is Nothing OrElse IV.Length <= 0 Then
            Throw New ArgumentNullException("IV")
        End If
        Dim encrypted() As Byte
        ' Create an RijndaelManaged object
        ' with the specified key and IV.
        Using rijAlg = New System.Security.Cryptography.RijndaelManaged()
            ' CBC with PKCS7 always adds at least one padding byte and fills whole 16-byte blocks,
            ' so 20 bytes of text give 32 bytes, and 16 bytes also give 32.
            rijAlg.Mode = CipherMode.CBC
            rijAlg.Padding = PaddingMode.PKCS7
            rijAlg.Key = Key
            rijAlg.IV = IV

            ' Create an encryptor to perform the stream transform.
            Dim encryptor As ICryptoTransform = rijAlg.CreateEncryptor(rijAlg.Key, rijAlg.IV)

            ' Create the streams used for encryption.
            Using msEncrypt = New MemoryStream()
                Using csEncrypt = New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
                    Using swEncrypt = New StreamWriter(csEncrypt)
                        'Write all data to the stream.
                        swEncrypt.Write(plainText)
                    End Using
                    ' ToArray runs after the writer's Using ends. Disposing the writer closes the
                    ' CryptoStream, which writes the final padded block first, and a MemoryStream
                    ' can still be read with ToArray after it is closed.
                    encrypted = msEncrypt.ToArray()
                End Using
            End Using
        End Using
        ' Return the encrypted bytes from the memory stream.
        Return encrypted
    End Function


    ''' <summary>
    ''' Copies a DataGridView into a new worksheet of a new Excel instance, one cell at a time, and
    ''' leaves the workbook open for the user.
    ''' </summary>
    Public Function GridAExcel(DGV As DataGridView) As Boolean
        ' Creating the instance of the Excel 
        Dim oExcel As Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet

        ' Excel is started before the Try, so a failure to start it is not caught here.
        oExcel = New Excel.ApplicationClass

        Try
            ' Adding new workbook 
            oBook = oExcel.Workbooks.Add
            ' Adding new workksheet
            oSheet = DirectCast(oBook.Worksheets.Add(), Excel.Worksheet)
            Dim i As Integer
            Dim j As Integer
            '*******GET THE TOTAL NO OF COLUMN & ROWS
            Dim ColsCount As Integer = DGV.ColumnCount
            Dim RowsCount As Integer = DGV.RowCount
            ' SET THE FIRST ROW AS THE COLUMN NAME 
            For j = 1 To ColsCount
                ' Headers come from each column's Name, not from the caption shown in the grid.
                oSheet.Cells.Item(1, j) = DGV.Columns(j - 1).Name.ToString()
            Next
            ' EXPORT THE DATA 
            For i = 0 To RowsCount - 1
                For j = 0 To ColsCount - 1
                    ' Excel counts from 1 and row 1 holds the headers, so grid row 0, column 0
                    ' goes to cell (2, 1).
                    oSheet.Cells.Item(i + 2, j + 1) = DGV.Rows(i).Cells(j).Value
                Next
            Next
            ' MAKE THE EXCEL APP VISIBLE AND SET THE HEADER CSS 
            oSheet.Rows.Item(1).Font.Bold = 1
            oSheet.Rows.Item(1).HorizontalAlignment = 3
            oSheet.Columns.AutoFit()
            ' Clearing the references does not close Excel, and the visible instance stays open
            ' for the user.
            oExcel.Visible = True
            oSheet = Nothing
            oBook = Nothing
            oExcel = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar a Excel")
            Return False
        End Try
        Return True
    End Function


    Public Function obtenerPaisCliente(ByVal rut As String, ByVal cliente As String, ByVal empresa As String) As Integer
        ' Country 1 is the result returned whenever the query fails.
        Dim paisCliente As Integer = 1
        Try
            Abre_Coneccion(True)
            Dim cmd As New SqlCommand("TORVEREX_PaisCliente_Consultar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@rut", rut)
            cmd.Parameters.AddWithValue("@cliente1", cliente)
            cmd.Parameters.AddWithValue("@empresa", empresa)
            ' A query with no rows returns Nothing, which converts to 0. A DBNull fails the
            ' conversion and goes to the Catch, which returns 1, since the assignment never took
            ' place.
            paisCliente = cmd.ExecuteScalar
            Return paisCliente
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Constructor")
            Return paisCliente
        Finally
            ' The Finally closes the connection after either Return.
            Cierra_Coneccion()
        End Try
    End Function
    Public Function MontoConIGV(Monto As String, Impuesto As String, flag As String, Optional dec As Integer = 0) As Double
        ' The arguments are strings converted on use. A tax of 0 is replaced by the IVA option.
        If Impuesto = 0 Then Impuesto = Lee_Opciones("IVA")
        Dim decimales As Integer
        If VELTEVIK_Pais = "Guatemala" Then
            decimales = "5"
        ElseIf VELTEVIK_Pais = "Chile" Then
            decimales = "2"
        Else
            decimales = VELTEVIK_DecimalesMoneda
        End If

        ' A positive dec overrides the country's number of decimals.
        If dec > 0 Then
            decimales = dec
        End If
        ' A flag of 1 adds the tax, and any other value removes it.
        If flag = 1 Then
            ' Rounding happens through the "N" text, which is then converted back to Double. For
            ' Chile, 100 with 19 gives 119 and the text "119.00".
            Return (Monto * (1 + (Impuesto / 100))).ToString("N" & decimales)
        Else
            ' For Guatemala, 100 with 18 gives 84.7457627..., which five decimals round to
            ' 84.74576.
            Return (Monto / (1 + (Impuesto / 100))).ToString("N" & decimales)
        End If

    End Function
    ''' <summary>
    ''' The lower bound is today minus five years, as a short date in the current culture.
    ''' </summary>
    Public Function Fechas_Retornar_Desde() As String
        Dim rango As Integer
        rango = 5
        Dim desdee As Date = DateTime.Now.AddYears(-rango)
        Dim desde As String = desdee.ToShortDateString()
        Return desde

    End Function

    ''' <summary>
    ''' The upper bound is today plus three years, formatted the same way.
    ''' </summary>
    Public Function Fechas_Retornar_Hasta() As String
        Dim rango As Integer
        rango = 3
        Dim hastaa As Date = DateTime.Now.AddYears(rango)
        Dim hasta As String = hastaa.ToShortDateString()

        Return hasta

    End Function


End Module
