' Wraps the program's client, company, period, supplier and record-sheet lookups around a single
' shared connection. Each lookup opens the connection with an Abre_Coneccion variant, runs one
' parameterized query or stored procedure on Conn, reads at most one row, closes the reader and
' then calls Cierra_Coneccion. Filters come from the module globals VELTEVIK_Cliente,
' VELTEVIK_Empresa and VELTEVIK_Usuario. Some results are written back into other VELTEVIK_
' globals. The invitation path reads flag CONTROL1, fills the inviter globals through
' VerificaInvitador and then calls INVITA_PORTAL. Option Compare Text makes every = and <> string
' comparison in the module case-insensitive.
Option Compare Text

Imports Constructor.ModuloSeguridad
Imports Constructor.ModuloConstructor
Imports Constructor.ModuloReportes
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic.FileIO

Partial Module ModuloConstructor
#Region "Variables de Seguridad"
#End Region

#Region "Variables de configuracion Constructor"

#End Region


    ''' <summary>
    ''' Accepts only a 10-character string that Long.TryParse can read, whose first two digits
    ''' form a code from 01 to 23, whose third digit is below 6 and whose tenth digit is the
    ''' weighted mod-10 check digit of the first nine; anything else returns False.
    ''' </summary>
    Function VerificacionCedula(ByVal Cedula As String) As Boolean
        ' DigNum holds the running sum of the weighted digits. Multi weights the first nine
        ' positions alternately by 2 and 1.
        Dim DigNum = 0
        Dim Multi = {2, 1, 2, 1, 2, 1, 2, 1, 2}
        Dim NDigi As Long = 0
        ' The checks after this one index the original string rather than NDigi, so a leading zero
        ' in the two-digit code still counts as a digit.
        If Long.TryParse(Cedula, NDigi) = True And Cedula.Length = 10 Then
            ' Appending String.Empty turns each Char into a String. Convert.ToInt32 then parses
            ' the digit text instead of returning the character's code.
            Dim CodProvincia = Convert.ToInt32(Cedula.Chars(0) & Cedula.Chars(1) & String.Empty)
            Dim TercerDigito = Convert.ToInt32(Cedula.Chars(2) & String.Empty)
            ' Codes 01 to 23 pass. Code 00, codes of 24 and above, and a third digit of 6 to 9 all
            ' fall through to False.
            If CodProvincia > 0 And CodProvincia < 24 And TercerDigito < 6 Then
                Dim UDig = Convert.ToInt32(Cedula.Chars(9) & String.Empty)
                For i As Integer = 0 To Multi.Length - 1
                    ' Each product is a single digit times 1 or 2, so it lies between 0 and 18.
                    Dim p = Convert.ToInt32(Multi(i) & String.Empty) * Convert.ToInt32(Cedula.Chars(i) & String.Empty)
                    ' Subtracting 9 from a two-digit product gives the sum of its digits. For
                    ' example, 2 × 6 = 12 becomes 3.
                    DigNum += IIf(p >= 10, p - 9, p)
                Next

                ' The outer Mod 10 maps a sum that is already a multiple of 10 to 0 rather than
                ' 10. Example "0912345675": the weighted products sum to 35, so the check digit is
                ' (10 − 5) Mod 10 = 5, which matches the tenth digit.
                Dim DigDec As Integer = (10 - (DigNum Mod 10)) Mod 10
                If DigDec = UDig Then
                    Return True
                Else
                    Return False
                End If
            End If
            Return False
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns the client's BLOQUEADOSOPORTE value as text. A missing client row and a NULL value
    ''' both give "No".
    ''' </summary>
    Public Function CLIENTE_BLOQUEADOSOPORTE() As String
        Dim Bloqueado As String
        ' This query goes through the administrative connection, not the one opened by
        ' Abre_Coneccion(False).
        Abre_Coneccion_ADM()
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("Select BLOQUEADOSOPORTE from Admin_Cliente (nolock) where Codigocliente=@cliente")
        cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmd.Connection = Conn
        Dim dat As SqlClient.SqlDataReader = cmd.ExecuteReader
        If dat.Read Then
            ' IIf evaluates both branches, so dat.Item runs even when the value is DBNull. The
            ' Object result is converted to String on assignment.
            Bloqueado = IIf(System.DBNull.Value.Equals(dat.Item("BLOQUEADOSOPORTE")), "No", dat.Item("BLOQUEADOSOPORTE"))
        Else
            Bloqueado = "No"
        End If
        dat.Close()
        Cierra_Coneccion()
        Return Bloqueado
    End Function

    ''' <summary>
    ''' Reads the current user's SoporteAcepta flag for the current client. No matching user, or a
    ''' NULL value, gives "No".
    ''' </summary>
    Public Function chequeaaceptasoporte() As String
        Dim Aceptasoporte As String
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("Select SoporteAcepta from admin_Usuarios where Codigocliente=@cliente and Usuario=@usuario")
        cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@usuario", If(VELTEVIK_Usuario, ""))
        cmd.Connection = Conn
        Dim dat As SqlClient.SqlDataReader = cmd.ExecuteReader
        If dat.Read Then
            Aceptasoporte = IIf(System.DBNull.Value.Equals(dat.Item("SoporteAcepta")), "No", dat.Item("SoporteAcepta"))
        Else
            Aceptasoporte = "No"
        End If
        dat.Close()
        Cierra_Coneccion()
        Return Aceptasoporte
    End Function

    ''' <summary>
    ''' Returns the value of column "CONTROL" &amp; N for the current client, so N must name an
    ''' existing CONTROLn column of admin_Client. This file passes 1, which becomes "CONTROL1".
    ''' </summary>
    Public Function CLIENTE_CHEQUEACONTROL(ByVal N As String) As String
        Dim Bloqueado As String
        Abre_Coneccion_ADM()
        Dim cmd As New SqlClient.SqlCommand
        ' Select * is used because the column to read is only known at run time from N.
        cmd.CommandText = String.Format("Select * from admin_Cliente (nolock) where Codigocliente=@cliente")
        cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmd.Connection = Conn
        Dim dat As SqlClient.SqlDataReader = cmd.ExecuteReader
        If dat.Read Then
            Bloqueado = IIf(System.DBNull.Value.Equals(dat.Item("CONTROL" & N)), "No", dat.Item("CONTROL" & N))
        Else
            Bloqueado = "No"
        End If
        dat.Close()
        Cierra_Coneccion()
        Return Bloqueado
    End Function

    ''' <summary>
    ''' Fills the four VELTEVIK_Conn_ globals for the given client and returns "OK", or returns "" when
    ''' the client is unknown. A NULL column leaves the literal "No" in its global, while an unknown
    ''' client leaves all four empty. Callers should test the return value, not the globals.
    ''' </summary>
    Public Function BUSCA_BDCLIENTE(ByVal wcliente As String) As String
        Abre_Coneccion_ADM()
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("Select * from admin_Cliente (nolock) where Codigocliente=@cliente")
        cmd.Parameters.AddWithValue("@cliente", If(wcliente, ""))
        cmd.Connection = Conn
        Dim dat As SqlClient.SqlDataReader = cmd.ExecuteReader
        Dim wconn As String
        If dat.Read Then
            ' NULL columns become the literal "No", which later code would receive as a server,
            ' database, user or password value.
            VELTEVIK_Conn_ftp = IIf(System.DBNull.Value.Equals(dat.Item("DireccionIP")), "No", dat.Item("DireccionIP"))
            VELTEVIK_Conn_bdatos = IIf(System.DBNull.Value.Equals(dat.Item("NombreBD")), "No", dat.Item("NombreBD"))
            VELTEVIK_Conn_usuario = IIf(System.DBNull.Value.Equals(dat.Item("UsuarioBD")), "No", dat.Item("UsuarioBD"))
            VELTEVIK_Conn_clave = IIf(System.DBNull.Value.Equals(dat.Item("ClaveBD")), "No", dat.Item("ClaveBD"))
            wconn = "OK"
        Else
            ' Clearing the globals here keeps values from a previously looked-up client from
            ' surviving a failed lookup.
            VELTEVIK_Conn_ftp = ""
            VELTEVIK_Conn_bdatos = ""
            VELTEVIK_Conn_usuario = ""
            VELTEVIK_Conn_clave = ""
            wconn = ""
        End If
        dat.Close()
        Cierra_Coneccion()
        Return wconn
    End Function

    ''' <summary>
    ''' Loads optional URL settings and makes sure four working folders exist beside the executable.
    ''' </summary>
    Public Sub ConfiguracionInicial()
        Try
            ' A missing key returns Nothing, and VB treats Nothing <> "" as False. So absent or
            ' empty settings leave urlbase, urlbaseDes and urlRSS at their existing values.
            If System.Configuration.ConfigurationManager.AppSettings("urlbase") <> "" Then urlbase = System.Configuration.ConfigurationManager.AppSettings("urlbase")
            If System.Configuration.ConfigurationManager.AppSettings("urlbaseDes") <> "" Then urlbaseDes = System.Configuration.ConfigurationManager.AppSettings("urlbaseDes")
            If System.Configuration.ConfigurationManager.AppSettings("urlRSS") <> "" Then urlRSS = System.Configuration.ConfigurationManager.AppSettings("urlRSS")
            Dim SubdirectorioAuxilares As String
            Dim SubdirectorioAyuda As String
            Dim SubdirectorioPlantillas As String
            Dim SubdirectorioTemporales As String

            ' Directory.Exists is tested before CreateDirectory for each folder, so repeated
            ' startups leave existing folders and their contents alone.
            SubdirectorioAuxilares = Application.StartupPath & "\Auxiliares"
            If Not System.IO.Directory.Exists(SubdirectorioAuxilares) Then
                System.IO.Directory.CreateDirectory(SubdirectorioAuxilares)
            End If

            SubdirectorioAyuda = Application.StartupPath & "\Ayuda"
            If Not System.IO.Directory.Exists(SubdirectorioAyuda) Then
                System.IO.Directory.CreateDirectory(SubdirectorioAyuda)
            End If

            SubdirectorioPlantillas = Application.StartupPath & "\Plantillas"
            If Not System.IO.Directory.Exists(SubdirectorioPlantillas) Then
                System.IO.Directory.CreateDirectory(SubdirectorioPlantillas)
            End If

            SubdirectorioTemporales = Application.StartupPath & "\Temporales"
            If Not System.IO.Directory.Exists(SubdirectorioTemporales) Then
                System.IO.Directory.CreateDirectory(SubdirectorioTemporales)
            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns True when wusuario matches any of the three approver columns of the work's first
    ''' returned row. The match is case-insensitive because of Option Compare Text. No row gives
    ''' False.
    ''' </summary>
    Public Function Chequea_AprobMaestro(ByVal wusuario As String, ByVal wobra As String) As Boolean
        '**** PERMITE VER LA OBRA SI LE CORRESPONDE SER APROBADOR
        Abre_Coneccion(False)
        Dim resultado As Boolean
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mobras_Editar @cliente,@empresa,@obra")
        cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@obra", If(wobra, ""))
        cmd.Connection = Conn
        Dim dat As SqlClient.SqlDataReader = cmd.ExecuteReader
        If dat.Read Then
            ' The approvers are tested in order Aprob1, Aprob2, Aprob3, and the first match
            ' decides. A NULL approver is compared as "No".
            If IIf(System.DBNull.Value.Equals(dat.Item("Aprob1")), "No", dat.Item("Aprob1")) = wusuario Then
                resultado = True
            ElseIf IIf(System.DBNull.Value.Equals(dat.Item("Aprob2")), "No", dat.Item("Aprob2")) = wusuario Then
                resultado = True
            ElseIf IIf(System.DBNull.Value.Equals(dat.Item("Aprob3")), "No", dat.Item("Aprob3")) = wusuario Then
                resultado = True
            Else
                resultado = False
            End If
        Else
            resultado = False
        End If
        dat.Close()
        Cierra_Coneccion()
        Return resultado
    End Function

    ''' <summary>
    ''' Returns True only when a period row exists and its state is not "Cerrado". A NULL state
    ''' counts as closed, so an unknown or unset period is never open.
    ''' </summary>
    Public Function CHEQUEA_PERIODO(ByVal VMES As Integer, ByVal VANO As Integer) As Boolean
        Dim wdato As Boolean
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand
        ' The procedure takes year before month, which is the reverse of this function's parameter
        ' order. The named parameters keep the values in the right place.
        cmd.CommandText = String.Format("exec TORVEREX_mperiodos_chequeaperiodo @cliente,@empresa,@ano,@mes")
        cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@ano", VANO)
        cmd.Parameters.AddWithValue("@mes", VMES)
        cmd.Connection = Conn
        Dim dat As SqlClient.SqlDataReader = cmd.ExecuteReader
        If dat.Read Then
            If IIf(System.DBNull.Value.Equals(dat.Item("ESTADOPERIODO")), "Cerrado", dat.Item("ESTADOPERIODO")) = "Cerrado" Then
                wdato = False
            Else
                wdato = True
            End If
        Else
            wdato = False
        End If
        dat.Close()
        Cierra_Coneccion()
        Return wdato
    End Function

    ''' <summary>
    ''' Asks the procedure about a document by type, number and RUT for the current client and
    ''' company. It returns the procedure's RESULTADO text, or "" when there is no row or the value
    ''' is NULL.
    ''' </summary>
    Public Function Busca_DocTributario(ByVal vtipo As String, ByVal vnro As Long, ByVal rut As String, ByVal obra As String) As String
        Dim wdato As String = ""

        Abre_Coneccion(False)
        '*** DE OBRA Y TORVEREX
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_OBRACONTABILIDAD_BuscarNroDoc @cliente,@empresa,@tipo,@nro,@rut")
        cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@tipo", If(vtipo, ""))
        cmd.Parameters.AddWithValue("@nro", vnro)
        cmd.Parameters.AddWithValue("@rut", If(rut, ""))
        cmd.Connection = Conn
        Dim dat As SqlClient.SqlDataReader = cmd.ExecuteReader
        If dat.Read Then
            wdato = IIf(System.DBNull.Value.Equals(dat.Item("RESULTADO")), "", dat.Item("RESULTADO"))
        Else
            wdato = ""
        End If
        dat.Close()
        Cierra_Coneccion()
        Return wdato
    End Function

    ''' <summary>
    ''' Returns an 11-element array, indices 0 to 10. When the action exists, index 0 is "1" and
    ''' indices 1 to 3 hold id, description and expected time, with NULLs shown as "No". When it
    ''' doesn't exist, index 0 stays Nothing and index 1 is "0". Indices 4 to 10 are never set.
    ''' </summary>
    Public Function BUSCA_ACCION(ByVal cadena As Integer) As String()
        Dim accion(10) As String

        ' Actions are read through the support connection, separate from the company connection
        ' used elsewhere.
        Abre_Coneccion_Soporte()
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("Select * from acciones where idaccion =@idaccion")
        cmd.Parameters.AddWithValue("@idaccion", cadena)
        cmd.Connection = Conn
        Dim drg As SqlClient.SqlDataReader = cmd.ExecuteReader
        If drg.Read Then
            accion(0) = "1"
            accion(1) = IIf(System.DBNull.Value.Equals(drg.Item("idaccion")), "No", drg.Item("idaccion"))
            accion(2) = IIf(System.DBNull.Value.Equals(drg.Item("accion")), "No", drg.Item("accion"))
            accion(3) = IIf(System.DBNull.Value.Equals(drg.Item("tesperado")), "No", drg.Item("Tesperado"))
        Else
            accion(1) = "0"
        End If
        drg.Close()
        Cierra_Coneccion()
        Return accion

    End Function

    ''' <summary>
    ''' Returns the first obra linked to the given cresultado for the current client and company, or
    ''' "" if none.
    ''' </summary>
    Public Function Llena_Obra2(ByVal cresultado As String) As String
        Abre_Coneccion(False)
        Dim x As String
        Dim data As SqlClient.SqlDataReader
        Dim cmd2 As New SqlClient.SqlCommand
        cmd2.CommandText = String.Format("Select obra from mobras where Cliente=@cliente and Empresa=@empresa and cresultado=@cresultado")
        cmd2.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmd2.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmd2.Parameters.AddWithValue("@cresultado", If(cresultado, ""))
        ' CommandTimeout is in seconds, so 15000 allows a little over four hours before the query
        ' is abandoned.
        cmd2.CommandTimeout = 15000
        cmd2.Connection = Conn
        data = cmd2.ExecuteReader
        If data.Read Then
            x = IIf(System.DBNull.Value.Equals(data.Item("obra")), "", data.Item("obra"))
        Else
            x = ""
        End If
        data.Close()
        data.Close()
        Cierra_Coneccion()
        Return x
    End Function


    ''' <summary>
    ''' Finds a non-empty CRESULTADO among the detail lines of one book header. With TOP 1 and no
    ''' ORDER BY, the server chooses which line is returned when several qualify.
    ''' </summary>
    Public Function Llena_CRESULTADO1(ByVal VIDLIBROCABEZA As Long) As String
        Dim wresultado As String
        Abre_Coneccion(False)
        Dim data As SqlClient.SqlDataReader
        Dim cmd2 As New SqlClient.SqlCommand
        cmd2.CommandText = String.Format("Select TOP 1 CRESULTADO from CONTLIBRODETALLE where IdLibroCabeza=@idlibrocabeza and CRESULTADO<>''")
        cmd2.Parameters.AddWithValue("@idlibrocabeza", VIDLIBROCABEZA)
        cmd2.CommandTimeout = 15000
        cmd2.Connection = Conn
        data = cmd2.ExecuteReader
        If data.Read Then
            wresultado = IIf(System.DBNull.Value.Equals(data.Item("CRESULTADO")), "", data.Item("CRESULTADO"))
        Else
            wresultado = ""
        End If
        data.Close()
        Cierra_Coneccion()
        Return wresultado
    End Function

    ''' <summary>
    ''' Runs TORVEREX_Remficha_CambiarCresultado with the sheet id, obra, cresultado and sheet
    ''' number. True means the call returned without an exception. The reader it opens is never
    ''' read, so any rows the procedure returns are ignored.
    ''' </summary>
    Public Function CAMBIARCRESULTADOFICHA(ByVal idficha As Long, ByVal cresultado As String, ByVal obra As String, ByVal nficha As String) As Boolean
        Dim resultado As Boolean = False
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_Remficha_CambiarCresultado", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param As New SqlClient.SqlParameter("@Idficha", SqlDbType.BigInt)
            param.Value = idficha
            cmd.Parameters.Add(param)

            ' The declared VarChar sizes (10, 20, 10) cap the text sent for obra, cresultado and
            ' nficha.
            Dim param1 As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            param1.Value = obra
            cmd.Parameters.Add(param1)

            Dim param2 As New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            param2.Value = cresultado
            cmd.Parameters.Add(param2)

            Dim param3 As New SqlClient.SqlParameter("@nficha2", SqlDbType.VarChar, 10)
            param3.Value = nficha
            cmd.Parameters.Add(param3)

            Dim data As SqlClient.SqlDataReader
            data = cmd.ExecuteReader()
            resultado = True
        Catch wex As SqlClient.SqlException
            resultado = False
            MsgBox(wex.Message.ToString)
        Catch ex As Exception
            resultado = False
            MsgBox(ex.ToString)
        End Try
        ' This call sits outside the Try, so the connection is closed on both success and failure.
        Cierra_Coneccion()
        Return resultado
    End Function


    ''' <summary>
    ''' Sends every argument to TORVEREX_Remficha_ImportarTipo. Strings longer than the declared sizes
    ''' (10, 20, 20, 20, 30, 20) are cut to those lengths. Success and failure are reported the same
    ''' way as in CAMBIARCRESULTADOFICHA.
    ''' </summary>
    Public Function IMPORTARDATOSFICHAS(ByVal idfichaD As Long, ByVal nfichaD As String, ByVal cresultadoD As String, ByVal cliente As String, ByVal empresa As String, ByVal idfichaO As Long, ByVal Tipo As String, _
    ByVal TipoCopia As String) As Boolean
        Dim resultado As Boolean = False
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_Remficha_ImportarTipo", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param As New SqlClient.SqlParameter("@IdfichaD", SqlDbType.BigInt)
            param.Value = idfichaD
            cmd.Parameters.Add(param)

            Dim paramnficha As New SqlClient.SqlParameter("@nfichaD", SqlDbType.VarChar, 10)
            paramnficha.Value = nfichaD
            cmd.Parameters.Add(paramnficha)

            Dim paramcresultado As New SqlClient.SqlParameter("@cresultadoD", SqlDbType.VarChar, 20)
            paramcresultado.Value = cresultadoD
            cmd.Parameters.Add(paramcresultado)

            Dim paramcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 20)
            paramcliente.Value = cliente
            cmd.Parameters.Add(paramcliente)

            Dim paramempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 20)
            paramempresa.Value = empresa
            cmd.Parameters.Add(paramempresa)

            Dim paramIdficha As New SqlClient.SqlParameter("@IdfichaO", SqlDbType.BigInt)
            paramIdficha.Value = idfichaO
            cmd.Parameters.Add(paramIdficha)

            Dim paramtipo As New SqlClient.SqlParameter("@Tipo", SqlDbType.VarChar, 30)
            paramtipo.Value = Tipo
            cmd.Parameters.Add(paramtipo)

            Dim paramtipocopia As New SqlClient.SqlParameter("@TipoCopia", SqlDbType.VarChar, 20)
            paramtipocopia.Value = TipoCopia
            cmd.Parameters.Add(paramtipocopia)

            Dim data As SqlClient.SqlDataReader
            data = cmd.ExecuteReader()
            resultado = True
        Catch wex As SqlClient.SqlException
            resultado = False
            MsgBox(wex.Message.ToString)
        Catch ex As Exception
            resultado = False
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Return resultado
    End Function

    '====================================================================================================================
    ' Envia por Mail Invitacion para Inscripcion en Portal Proveedor
    '====================================================================================================================
    Public Function INVITACIONPORTAL(ByVal IpRut As String, ByVal IpIdper As Long, ByVal IpTipoInvitacion As Long, ByVal IpTiporut As String, ByVal IpOrigenTipoTexto As String, ByVal IpEnteInvitado As String) As Boolean
        ' Stays False when the client's CONTROL1 flag doesn't allow invitations.
        Dim Retorno As Boolean = False
        Dim ControlInv As String
        ' The Integer 1 is converted to the String "1", so this reads column CONTROL1.
        ControlInv = CLIENTE_CHEQUEACONTROL(1)
        ' Because of Option Compare Text, "Si" here also matches "SI". That is the same value
        ' ENVIAR_INVITACIONES_SC tests for.
        If ControlInv = "Si" Or ControlInv = "EO" Then
            VelteVik_DesdeParametros = IpEnteInvitado
            ' The inviter fields are blanked first because VerificaInvitador only assigns them
            ' when its query finds a row. Without the reset, a previous inviter's name could be
            ' sent.
            VELTEVIK_NombreInvitador = ""
            VELTEVIK_RazonSocialInvitador = ""
            VELTEVIK_OrigenTipoTexto = IpOrigenTipoTexto
            VerificaInvitador()
            ' The confirmation flag is reset to "NO" before every INVITA_PORTAL call.
            VELTEVIK_ConfirmaEnvioInvitacion = "NO"
            Retorno = INVITA_PORTAL(IpRut, IpIdper, IpTipoInvitacion, IpTiporut, ControlInv)
        End If
        Return Retorno
    End Function

    ''' <summary>
    ''' The function has no Return, so it always yields False. Its results are the
    ''' VELTEVIK_NombreInvitador and VELTEVIK_RazonSocialInvitador globals.
    ''' </summary>
    Public Function VerificaInvitador() As Boolean
        Try
            Dim NombreInvitador As String
            Dim RazonSocialInvitador As String

            Abre_Coneccion(False)

            ' Two queries run one after the other on the same connection. Each reader is closed
            ' before the next command executes, because a SqlConnection normally allows only one
            ' open reader.
            Dim cmdNombreInvitador As New SqlClient.SqlCommand
            cmdNombreInvitador.CommandText = String.Format("select rtrim(Nombre) as Nombre from admin_usuarios  where codigocliente=@cliente and usuario=@usuario")
            cmdNombreInvitador.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            cmdNombreInvitador.Parameters.AddWithValue("@usuario", If(VELTEVIK_Usuario, ""))
            cmdNombreInvitador.Connection = Conn
            Dim dataNombreInvitador As SqlClient.SqlDataReader = cmdNombreInvitador.ExecuteReader
            If dataNombreInvitador.Read Then
                NombreInvitador = IIf(System.DBNull.Value.Equals(dataNombreInvitador.Item("Nombre")), "", dataNombreInvitador.Item("Nombre"))
                VELTEVIK_NombreInvitador = NombreInvitador
            End If
            dataNombreInvitador.Close()

            Dim cmdRazonSocialInvitador As New SqlClient.SqlCommand
            cmdRazonSocialInvitador.CommandText = String.Format("select rtrim(RazonSocial) as RazonSocial from mempresas  where cliente=@cliente and Empresa=@empresa")
            cmdRazonSocialInvitador.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            cmdRazonSocialInvitador.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            cmdRazonSocialInvitador.Connection = Conn
            Dim datRazonSocialInvitador As SqlClient.SqlDataReader = cmdRazonSocialInvitador.ExecuteReader
            If datRazonSocialInvitador.Read Then
                RazonSocialInvitador = IIf(System.DBNull.Value.Equals(datRazonSocialInvitador.Item("RazonSocial")), "", datRazonSocialInvitador.Item("RazonSocial"))
                VELTEVIK_RazonSocialInvitador = RazonSocialInvitador
            End If
            datRazonSocialInvitador.Close()

        Catch ex As Exception
            ' Any failure is shown to the user, and the globals keep whatever the earlier query
            ' already set.
            MsgBox(ex.ToString)
        Finally
            ' Finally closes the connection on both paths, including when the first reader throws.
            Cierra_Coneccion()
        End Try
    End Function

    ''' <summary>
    ''' Returns False only when the procedure returns no row or its Resultado reads "NO EXISTE". Any
    ''' other answer, including an empty or NULL Resultado, counts as an existing supplier. The
    ''' Inscrito value doesn't change the result.
    ''' </summary>
    Public Function VERIFICA_PROVEEDORES_SC(ByVal vrut As String) As Boolean
        Dim resultado As String
        Dim inscrito As String

        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("exec PORTAL_PPproveedores_VerificaCotizaciones @rut,@nombreinvitador")
        cmd.Parameters.AddWithValue("@rut", If(vrut, ""))
        ' Uses the inviter name left by VerificaInvitador, so that call must run first. Trim turns
        ' Nothing into "".
        cmd.Parameters.AddWithValue("@nombreinvitador", Trim(VELTEVIK_NombreInvitador))
        cmd.Connection = Conn
        Dim dat As SqlClient.SqlDataReader = cmd.ExecuteReader
        If dat.Read Then
            resultado = IIf(System.DBNull.Value.Equals(dat.Item("Resultado")), "", dat.Item("Resultado"))
            inscrito = IIf(System.DBNull.Value.Equals(dat.Item("Inscrito")), "", dat.Item("Inscrito"))
        Else
            resultado = "NO EXISTE"
            inscrito = "INCOMPLETO"
        End If
        dat.Close()
        Cierra_Coneccion()
        If resultado = "NO EXISTE" Then
            Return False
        Else
            Return True
        End If
    End Function

    '====================================================================================================================
    ' Envia por Mail Invitacion para Inscripcion en Portal Proveedor
    '====================================================================================================================
    Public Function ENVIAR_INVITACIONES_SC(ByVal IdSCotCabeza As String) As Boolean
        Dim ControlInv As String
        Dim resultado As Boolean
        ' Same CONTROL1 flag as in INVITACIONPORTAL. "SI" and "EO" enable sending, and only "SI"
        ' can open the invitation form.
        ControlInv = CLIENTE_CHEQUEACONTROL(1)
        resultado = False
        If ControlInv = "SI" Or ControlInv = "EO" Then
            Try
                Dim sqlAdapt As SqlClient.SqlDataAdapter
                Dim ds As New DataTable
                Dim Rut As String
                Dim Idper As Long
                Dim Existe As Boolean
                Abre_Coneccion(False)
                ' The supplier list is loaded into a DataTable so the connection can be closed
                ' before VerificaInvitador and VERIFICA_PROVEEDORES_SC open their own.
                sqlAdapt = New SqlClient.SqlDataAdapter("exec TORVEREX_compsccabezaprov_buscar @cliente,@empresa,@idscotcabeza", Conn)
                sqlAdapt.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
                sqlAdapt.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
                sqlAdapt.SelectCommand.Parameters.AddWithValue("@idscotcabeza", If(IdSCotCabeza, ""))
                sqlAdapt.Fill(ds)
                Cierra_Coneccion()
                If ds.Rows.Count > 0 Then
                    ' ifil is the last row index. The Rows.Count > 0 test above guarantees that
                    ' both loops run at least once.
                    Dim ifil As Integer = ds.Rows.Count - 1
                    VELTEVIK_NombreInvitador = ""
                    VELTEVIK_RazonSocialInvitador = ""
                    VELTEVIK_OrigenTipoTexto = "EmpDesdeOC"
                    VerificaInvitador()
                    For x As Integer = 0 To ifil
                        Rut = ds.Rows(x).Item("Rut").ToString
                        ' The inviter globals are refilled above, so each check uses the current
                        ' user's inviter name.
                        Existe = VERIFICA_PROVEEDORES_SC(Rut)
                        If Existe = False Then
                            ' Setting x to Rows.Count ends the loop at the first unknown supplier.
                            ' With 3 rows and row 1 unknown, x becomes 3, Next raises it to 4, and
                            ' row 2 is never checked. Existe stays False.
                            x = ds.Rows.Count
                        End If
                    Next
                    VELTEVIK_ConfirmaEnvioInvitacion = "NO"
                    ' VELTEVIK_TipoInvitacion is a String, so this stores "41".
                    VELTEVIK_TipoInvitacion = 41
                    VelteVik_DesdeParametros = "Los Proveedores de la Cotización"

                    ' The modal invitation form appears only for the "SI" setting and only when at
                    ' least one supplier isn't registered. It shows before any invitation is sent.
                    If Existe = False And ControlInv = "SI" Then
                        Dim Formulario As New FormPPInvitacion()
                        Formulario.ShowDialog()
                    End If
                    For x As Integer = 0 To ifil
                        Rut = ds.Rows(x).Item("Rut").ToString
                        ' IdPer is read as text and converted to Long on assignment.
                        Idper = ds.Rows(x).Item("IdPer").ToString
                        ' resultado stays True only while every supplier's invitation
                        ' succeeds.
                        resultado = INVITA_PORTAL(Rut, Idper, 41, "Empresa", ControlInv) And (x = 0 OrElse resultado)
                    Next
                End If

            Catch ex As Exception
                ' Errors are shown and the connection closed. The function then returns whatever
                ' resultado held when the exception occurred.
                MsgBox(ex.ToString)
                Cierra_Coneccion()
            End Try
        End If
        Return resultado
    End Function
End Module
