' Writes audit notes through stored procedures, moves attachment files in a local folder or on an
' FTP server, and reads period status and single values from database tables. The storage mode
' comes from Lee_Opciones("TipoConexBD"). "Local", compared without regard to case, uses the
' folder from Lee_RutaAdjuntos; anything else builds an FTP URI from VELTEVIK_RutaAdjuntos plus
' the uppercased client and company. Database methods share the module connection Conn through
' Abre_Coneccion and Cierra_Coneccion. Errors mostly surface as a MsgBox with a False or empty
' result, but the FTP upload rethrows and the period and table readers let exceptions propagate.
Option Compare Text

Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid
Imports System.Data
Imports System
Imports System.IO
Imports System.Net
Imports Infragistics.Win.UltraWinEditors
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared


Partial Module ModuloConstructor

#Region "Declaraciones"
#End Region

#Region "Secci¢n de Funciones"


    Public Sub Graba_Notas(ByVal wtdoc As String, ByVal wndoc As Long, ByVal wact As String, ByVal wnot As String)

        Try
            Abre_Coneccion(False)

            Dim Comando3 As New SqlClient.SqlCommand("TORVEREX_mauditoria_Grabar", Conn)
            Dim parDato3 As SqlClient.SqlParameter
            Dim parPed4 As SqlClient.SqlParameter
            Dim parPed5 As SqlClient.SqlParameter
            Dim parPed6 As SqlClient.SqlParameter
            Dim parPed7 As SqlClient.SqlParameter
            Dim parPed8 As SqlClient.SqlParameter
            Dim parPed9 As SqlClient.SqlParameter
            Dim parPed10 As SqlClient.SqlParameter
            Dim parPed11 As SqlClient.SqlParameter
            Dim parPed12 As SqlClient.SqlParameter

            Comando3.CommandType = CommandType.StoredProcedure


            parDato3 = New SqlClient.SqlParameter("@idauditoria", SqlDbType.BigInt)
            parDato3.Value = 0
            Comando3.Parameters.Add(parDato3)

            ' Because each VarChar parameter has a fixed Size, SqlClient truncates longer values.
            ' For example, a 150-character note is sent as its first 100 characters.
            parPed4 = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parPed4.Value = VELTEVIK_Cliente
            Comando3.Parameters.Add(parPed4)

            parPed5 = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            parPed5.Value = VELTEVIK_Empresa
            Comando3.Parameters.Add(parPed5)

            parPed6 = New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 20)
            parPed6.Value = VELTEVIK_Usuario
            Comando3.Parameters.Add(parPed6)

            parPed7 = New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            parPed7.Value = wtdoc
            Comando3.Parameters.Add(parPed7)

            parPed8 = New SqlClient.SqlParameter("@numero", SqlDbType.BigInt)
            parPed8.Value = wndoc
            Comando3.Parameters.Add(parPed8)

            parPed9 = New SqlClient.SqlParameter("@accion", SqlDbType.VarChar, 10)
            parPed9.Value = wact
            Comando3.Parameters.Add(parPed9)

            parPed10 = New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
            parPed10.Value = FormatDateTime(Now, DateFormat.ShortDate)
            Comando3.Parameters.Add(parPed10)

            parPed11 = New SqlClient.SqlParameter("@Hora", SqlDbType.VarChar, 5)
            ' Short time follows the current culture. A format such as "2:05 PM" exceeds 5
            ' characters and is cut to "2:05 ".
            parPed11.Value = FormatDateTime(Now, DateFormat.ShortTime)
            Comando3.Parameters.Add(parPed11)

            parPed12 = New SqlClient.SqlParameter("@notas", SqlDbType.VarChar, 100)
            parPed12.Value = wnot
            Comando3.Parameters.Add(parPed12)

            ' The procedure runs through ExecuteReader, but no rows are read back from it.
            Comando3.ExecuteReader()

            Cierra_Coneccion()

        Catch Ex As System.Exception
            MsgBox(Ex.ToString)
        End Try

    End Sub

    Public Sub Graba_NotasText(ByVal wtdoc As String, ByVal wclavedoc As String, ByVal wact As String, ByVal wnot As String)

        Try
            Abre_Coneccion(False)

            Dim Comando3 As New SqlClient.SqlCommand("TORVEREX_mauditoriaTex_Grabar", Conn)
            Dim parDato3 As SqlClient.SqlParameter
            Dim parPed4 As SqlClient.SqlParameter
            Dim parPed5 As SqlClient.SqlParameter
            Dim parPed6 As SqlClient.SqlParameter
            Dim parPed7 As SqlClient.SqlParameter
            Dim parPed8 As SqlClient.SqlParameter
            Dim parPed9 As SqlClient.SqlParameter
            Dim parPed10 As SqlClient.SqlParameter
            Dim parPed11 As SqlClient.SqlParameter
            Dim parPed12 As SqlClient.SqlParameter

            Comando3.CommandType = CommandType.StoredProcedure


            parDato3 = New SqlClient.SqlParameter("@idauditoria", SqlDbType.BigInt)
            parDato3.Value = 0
            Comando3.Parameters.Add(parDato3)

            parPed4 = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parPed4.Value = VELTEVIK_Cliente
            Comando3.Parameters.Add(parPed4)

            parPed5 = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            parPed5.Value = VELTEVIK_Empresa
            Comando3.Parameters.Add(parPed5)

            parPed6 = New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 20)
            parPed6.Value = VELTEVIK_Usuario
            Comando3.Parameters.Add(parPed6)

            parPed7 = New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            parPed7.Value = wtdoc
            Comando3.Parameters.Add(parPed7)

            parPed8 = New SqlClient.SqlParameter("@IdTex", SqlDbType.VarChar, 50)
            parPed8.Value = wclavedoc
            Comando3.Parameters.Add(parPed8)

            parPed9 = New SqlClient.SqlParameter("@accion", SqlDbType.VarChar, 10)
            parPed9.Value = wact
            Comando3.Parameters.Add(parPed9)

            parPed10 = New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
            parPed10.Value = FormatDateTime(Now, DateFormat.ShortDate)
            Comando3.Parameters.Add(parPed10)

            parPed11 = New SqlClient.SqlParameter("@Hora", SqlDbType.VarChar, 5)
            parPed11.Value = FormatDateTime(Now, DateFormat.ShortTime)
            Comando3.Parameters.Add(parPed11)

            parPed12 = New SqlClient.SqlParameter("@notas", SqlDbType.VarChar, 100)
            parPed12.Value = wnot
            Comando3.Parameters.Add(parPed12)

            Comando3.ExecuteReader()

            Cierra_Coneccion()

        Catch Ex As System.Exception
            MsgBox(Ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' In Local mode the file is copied into the attachments folder under the name Url, without
    ''' overwriting, so an existing file causes an error shown in a MsgBox. In FTP mode the file is
    ''' uploaded and a success box is shown. Any FTP error is rethrown as a new Exception carrying
    ''' only the message.
    ''' </summary>
    Public Sub Subir_Archivo(ByVal Url As String, ByVal Path_Archivo As String)
        Dim Metodo_IO As String
        Dim RutaCompleta As String
        Dim Usuario As String
        Dim Clave As String

        Metodo_IO = Lee_Opciones("TipoConexBD")

        If Metodo_IO = "Local" Then
            Try
                RutaCompleta = Lee_RutaAdjuntos()
                My.Computer.FileSystem.CopyFile(Path_Archivo, RutaCompleta & "\" & Url)
            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try
        Else
            ' Ubicacion
            Try
                ' For example, client "abc", company "e1" and Url "f.pdf" give
                ' VELTEVIK_RutaAdjuntos followed by "ABC/E1/f.pdf", so the base must end with a
                ' slash.
                RutaCompleta = VELTEVIK_RutaAdjuntos & UCase(VELTEVIK_Cliente) & "/" & UCase(VELTEVIK_Empresa) & "/" & Url
                Usuario = VELTEVIK_RutaAdjuntosNombre
                Clave = VELTEVIK_RutaAdjuntosClave

                Dim demoRequest As System.Net.FtpWebRequest
                demoRequest = CType(System.Net.WebRequest.Create(RutaCompleta), System.Net.FtpWebRequest)
                ' Active mode: the server opens the data connection back to this machine.
                demoRequest.UsePassive = False
                demoRequest.Credentials = New System.Net.NetworkCredential(Usuario, Clave)
                demoRequest.KeepAlive = False
                demoRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile
                ' The timeout is in milliseconds, so 300000 is five minutes.
                demoRequest.Timeout = 300000
                ' The whole file is read into memory before sending, so the upload size is bounded
                ' by available memory.
                Dim fileContents() As Byte = System.IO.File.ReadAllBytes(Path_Archivo)
                Using requestStream As System.IO.Stream = demoRequest.GetRequestStream()
                    requestStream.Write(fileContents, 0, fileContents.Length)
                End Using
                MessageBox.Show("El archivo se ha enviado correctamente", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As System.Exception
                Throw New Exception(ex.Message.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the TORVEREX_DirectorioLocal setting, the root folder for every Local-mode
    ''' attachment operation in this module.
    ''' </summary>
    Private Function Lee_RutaAdjuntos() As String

        Return My.Settings.TORVEREX_DirectorioLocal

    End Function

    ''' <summary>
    ''' Creates the destination's directory first, then copies with overwrite in Local mode or
    ''' downloads over FTP in binary mode. Any error, including a bare file name whose directory
    ''' part is empty, shows a MsgBox and returns False.
    ''' </summary>
    Public Function Bajar_Archivo(ByVal Url As String, ByVal Path_Destino As String) As Boolean
        Dim Metodo_IO As String
        Dim RutaCompleta As String
        Dim Usuario As String
        Dim Clave As String

        Try
            RutaCompleta = VELTEVIK_RutaAdjuntos & UCase(VELTEVIK_Cliente) & "/" & UCase(VELTEVIK_Empresa) & "/" & Url
            Usuario = VELTEVIK_RutaAdjuntosNombre
            Clave = VELTEVIK_RutaAdjuntosClave

            Dim Directorio_Ori = Path.GetDirectoryName(Path_Destino)

            If Not System.IO.Directory.Exists(Directorio_Ori) Then
                System.IO.Directory.CreateDirectory(Directorio_Ori)
            End If

            Metodo_IO = Lee_Opciones("TipoConexBD")

            If Metodo_IO = "Local" Then
                RutaCompleta = Lee_RutaAdjuntos()
                My.Computer.FileSystem.CopyFile(RutaCompleta & "/" & Url, Path_Destino, True)
                Bajar_Archivo = True
            Else
                Dim demoRequest As System.Net.FtpWebRequest
                demoRequest = CType(System.Net.WebRequest.Create(RutaCompleta), System.Net.FtpWebRequest)
                demoRequest.Credentials = New System.Net.NetworkCredential(Usuario, Clave)
                demoRequest.KeepAlive = False
                demoRequest.UsePassive = False
                demoRequest.UseBinary = True
                demoRequest.Method = System.Net.WebRequestMethods.Ftp.DownloadFile
                demoRequest.Timeout = 300000
                Using demoResponse As FtpWebResponse = CType(demoRequest.GetResponse(), FtpWebResponse)

                    Using responseStream As IO.Stream = demoResponse.GetResponseStream()

                        ' Forward slashes in the destination are turned into backslashes, and
                        ' FileMode.Create replaces an existing file.
                        Using fs As New IO.FileStream(Path_Destino.Replace("/", "\"), IO.FileMode.Create)
                            Dim buffer(2047) As Byte
                            Dim read As Integer = 0
                            ' The loop writes each chunk before testing, so the final zero-length
                            ' Read writes nothing. For example, a 5000-byte file may arrive as
                            ' 2048, 2048 and 904 bytes, followed by 0.
                            Do
                                read = responseStream.Read(buffer, 0, buffer.Length)
                                fs.Write(buffer, 0, read)
                            Loop Until read = 0
                            responseStream.Close()
                            fs.Flush()
                            fs.Close()
                        End Using
                        responseStream.Close()
                    End Using
                    demoResponse.Close()
                End Using
                Bajar_Archivo = True
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Bajar_Archivo = False
        End Try
    End Function

    ''' <summary>
    ''' Deletes the attachment locally or over FTP and returns whether the deletion succeeded. The
    ''' FTP branch returns False without any message.
    ''' </summary>
    Public Function Borrar_Archivo(ByVal Url As String) As Boolean
        Dim Metodo_IO As String
        Dim RutaCompleta As String
        Dim Usuario As String
        Dim Clave As String

        Metodo_IO = Lee_Opciones("TipoConexBD")

        If Metodo_IO = "Local" Then
            Try
                RutaCompleta = Lee_RutaAdjuntos()
                My.Computer.FileSystem.DeleteFile(RutaCompleta & "\" & Url)
                Borrar_Archivo = True
            Catch ex As System.Exception
                MsgBox(ex.ToString)
                Borrar_Archivo = False
            End Try
        Else
            ' Ubicacion
            Try
                RutaCompleta = VELTEVIK_RutaAdjuntos & UCase(VELTEVIK_Cliente) & "/" & UCase(VELTEVIK_Empresa) & "/" & Url
                Usuario = VELTEVIK_RutaAdjuntosNombre
                Clave = VELTEVIK_RutaAdjuntosClave

                Dim demoRequest As System.Net.FtpWebRequest
                demoRequest = CType(Net.WebRequest.Create(RutaCompleta), System.Net.FtpWebRequest)
                demoRequest.Credentials = New System.Net.NetworkCredential(Usuario, Clave)
                demoRequest.KeepAlive = False
                demoRequest.UsePassive = False

                demoRequest.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
                ' A value of -1 means no timeout, so the call waits for as long as the server
                ' takes.
                demoRequest.Timeout = -1
                Dim demoResponse As FtpWebResponse
                demoResponse = demoRequest.GetResponse()
                demoResponse = demoRequest.GetResponse()

                demoResponse.Close()
                Borrar_Archivo = True
            Catch ex As System.Exception
                Borrar_Archivo = False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Acts only in Local mode, copying within the attachments folder without overwriting. In any
    ''' other mode nothing is done and the unassigned Boolean result returns False.
    ''' </summary>
    Public Function Copiar_Archivo(ByVal Url_Ori As String, ByVal Url_Des As String) As Boolean
        Dim Metodo_IO As String
        Dim RutaCompleta As String

        Metodo_IO = Lee_Opciones("TipoConexBD")

        If Metodo_IO = "Local" Then
            Try
                RutaCompleta = Lee_RutaAdjuntos()
                My.Computer.FileSystem.CopyFile(RutaCompleta & "\" & Url_Ori, RutaCompleta & "\" & Url_Des)
                Copiar_Archivo = True
            Catch ex As System.Exception
                MsgBox(ex.ToString)
                Copiar_Archivo = False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Returns the EstadoPeriodo of the first row for the given year and month, or "" when there is
    ''' no row or the value is DBNull. It has no Try, so database errors reach the caller.
    ''' </summary>
    Public Function Estado_Periodo(ByVal zano As Integer, ByVal zmes As Integer) As String
        Abre_Coneccion(False)

        Dim Comando4 As New SqlClient.SqlCommand
        ' Year and month are placed into the command text as literals, for example zmes 3 becomes
        ' ",3", while client and company go in as parameters. Since the text has no braces,
        ' String.Format leaves it unchanged.
        Comando4.CommandText = String.Format("exec TORVEREX_mperiodos_ChequeaPeriodo @cliente,@empresa," & zano & "," & zmes)
        Comando4.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        Comando4.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        ' CommandTimeout is in seconds, so 15000 allows a very long wait.
        Comando4.CommandTimeout = 15000
        Comando4.Connection = Conn
        Dim RegistroP As SqlClient.SqlDataReader = Comando4.ExecuteReader

        If RegistroP.Read Then
            Estado_Periodo = IIf(DBNull.Value.Equals(RegistroP!EstadoPeriodo), "", RegistroP!EstadoPeriodo)
        Else
            Estado_Periodo = ""
        End If

        RegistroP.Close()
        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Same lookup as Estado_Periodo but against TORVEREX_Remperiodos_ChequeaPeriodo.
    ''' </summary>
    Public Function Estado_PeriodoR(ByVal zano As Integer, ByVal zmes As Integer) As String
        Abre_Coneccion(False)

        Dim Comando4 As New SqlClient.SqlCommand
        Comando4.CommandText = String.Format("exec TORVEREX_Remperiodos_ChequeaPeriodo @cliente,@empresa," & zano & "," & zmes)
        Comando4.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        Comando4.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        Comando4.CommandTimeout = 15000
        Comando4.Connection = Conn
        Dim RegistroP As SqlClient.SqlDataReader = Comando4.ExecuteReader

        If RegistroP.Read Then
            Estado_PeriodoR = IIf(DBNull.Value.Equals(RegistroP!EstadoPeriodo), "", RegistroP!EstadoPeriodo)
        Else
            Estado_PeriodoR = ""
        End If

        RegistroP.Close()
        Cierra_Coneccion()

    End Function
    ''' <summary>
    ''' Same lookup as Estado_Periodo but against TORVEREX_RimPeriodos_ChequeaPeriodo.
    ''' </summary>
    Public Function Estado_PeriodoRim(ByVal zano As Integer, ByVal zmes As Integer) As String
        Abre_Coneccion(False)

        Dim Comando4 As New SqlClient.SqlCommand
        Comando4.CommandText = String.Format("exec TORVEREX_RimPeriodos_ChequeaPeriodo @cliente,@empresa," & zano & "," & zmes)
        Comando4.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        Comando4.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        Comando4.CommandTimeout = 15000
        Comando4.Connection = Conn
        Dim RegistroP As SqlClient.SqlDataReader = Comando4.ExecuteReader

        If RegistroP.Read Then
            Estado_PeriodoRim = IIf(DBNull.Value.Equals(RegistroP!EstadoPeriodo), "", RegistroP!EstadoPeriodo)
        Else
            Estado_PeriodoRim = ""
        End If

        RegistroP.Close()
        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Builds the query text verbatim from tabla and condicion and returns column var of the first
    ''' row as text, or "" when no row comes back, var is empty, or the value is DBNull. For
    ''' example, ("T", "Id = 1", "Nombre") runs "Select * from T where Id = 1". A var not in the
    ''' result throws.
    ''' </summary>
    Public Function Lee_Tabla(ByVal tabla As String, ByVal condicion As String, ByVal var As String) As String

        Dim SQL = "Select * from " & tabla & " where " & condicion

        Abre_Coneccion(False)

        Dim Comando4 As New SqlClient.SqlCommand
        ' String.Format with no arguments parses the text as a format string, so a condicion
        ' containing { or } throws a FormatException.
        Comando4.CommandText = String.Format(SQL)
        Comando4.CommandTimeout = 15000
        Comando4.Connection = Conn
        Dim Registro As SqlClient.SqlDataReader = Comando4.ExecuteReader

        If Registro.Read Then
            If var <> "" Then
                Lee_Tabla = IIf(DBNull.Value.Equals(Registro.Item(var)), "", Registro.Item(var))
            Else
                Lee_Tabla = ""
            End If
        Else
            Lee_Tabla = ""
        End If

        Registro.Close()
        Cierra_Coneccion()

    End Function

#End Region

End Module
