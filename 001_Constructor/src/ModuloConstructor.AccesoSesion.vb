' Handles login checks and session records against an administration database, plus two helpers
' that toggle Visible or Enabled on late-bound controls and grid columns. Control_Acceso resolves
' the client's connection through BUSCA_BDCLIENTE, checks that the client is not blocked, and
' loads its settings into shared VELTEVIK_ module variables. It then validates the user and its
' session flag, and on a switch from a previously logged pair it calls cerrar_Sesion for the old
' pair. Graba_Sesion and cerrar_Sesion each open the admin connection, run one stored procedure
' with client and user, and close the shared Conn. Option Compare Text makes every string
' comparison here case-insensitive.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Microsoft.Office
Imports System.Web.UI.WebControls
Imports System.Web.UI

Imports Infragistics.Win.UltraWinGrid

Imports Error_en_Datos
Imports Windows
Imports System.Data.SqlClient
Partial Module ModuloConstructor

    '############################################################
    '##                  Procedimiento / Funciones             ##
    '############################################################

    '-- Visualizar propiedades de los Controles en los formularios
    Public Sub VisualisarControl(ByVal oControl As Object, ByVal bValor As Boolean, ByVal sTipo As String)
        ' The property is set through late binding on Object; any sTipo other than Visible or
        ' Enabled (in any letter case) changes nothing.
        If sTipo = "Visible" Then
            oControl.visible = bValor
        ElseIf sTipo = "Enabled" Then
            oControl.Enabled = bValor
        Else

        End If
    End Sub

    '-- Visualizar propiedades de los Controles en los formularios
    Public Sub VisualisarControlGrilla(ByVal oGrilla As Object, ByVal bValor As Boolean, ByVal sTipo As String, ByVal sNomColuman As String)
        ' The Enabled branch is chosen by the string "Enable"; any other value, including
        ' "Enabled", leaves the column untouched.
        If sTipo = "Visible" Then
            oGrilla.Columns(sNomColuman).Visible = bValor
        ElseIf sTipo = "Enable" Then
            oGrilla.Columns(sNomColuman).Enabled = bValor
        Else

        End If
    End Sub

    '-- Control de Acceso en login
    Public Function Control_Acceso(ByVal Cliente As String, ByVal Usuario As String, ByVal Clave As String) As Boolean

        Try
            Dim Cmd As SqlCommand
            Dim Rd As SqlDataReader
            Dim Activo As String
            Dim Sesion As String

            Dim ClienteSesionCerrar As String = ""
            Dim UsuarioSesionCerrar As String = ""

            If VELTEVIK_Cliente <> Nothing And VELTEVIK_Usuario <> Nothing Then
                ClienteSesionCerrar = VELTEVIK_Cliente
                UsuarioSesionCerrar = VELTEVIK_Usuario
                Dim bdCliente As String = VELTEVIK_Conn_bdatos

            End If

            ' Buscamos conexión con base TORVEREX_admin
            If BUSCA_BDCLIENTE(Cliente) = "OK" Then
                ' The connection string is built from the values that BUSCA_BDCLIENTE leaves in
                ' the shared connection variables.
                VELTEVIK_Coneccion = "Data Source=" & VELTEVIK_Conn_ftp & "; Initial Catalog=" & VELTEVIK_Conn_bdatos & "; Persist Security Info=True; User ID=" & VELTEVIK_Conn_usuario & "; Password=" & VELTEVIK_Conn_clave

            Else
                ' Execution continues to Abre_Coneccion after this message; the client lookup
                ' below decides the result.
                MsgBox("Nombre de Cliente, nombre de usuario o contraseña no existen. Verifique sus datos.")

            End If

            Abre_Coneccion(True)

            'Vemos si el Cliente esta Activo
            '-------------------------------
            Cmd = New SqlCommand()
            Cmd.CommandText = "TORVEREX_admin_cliente_Editar @Cliente"
            ' If(Cliente, "") sends an empty string instead of Nothing, so the parameter always
            ' has a value.
            Cmd.Parameters.AddWithValue("@Cliente", If(Cliente, ""))

            ' CommandTimeout is in seconds, so 15000 allows a little over four hours.
            Cmd.CommandTimeout = 15000
            Cmd.Connection = Conn

            Rd = Cmd.ExecuteReader()
            If Rd.Read Then
                ' A null flag becomes "" and denies access; only "No", in any letter case, grants
                ' it.
                If IIf(System.DBNull.Value.Equals(Rd("BloqueadoSistema")), "", Rd("BloqueadoSistema")) = "No" Then
                    Control_Acceso = True

                    VELTEVIK_Cliente = IIf(System.DBNull.Value.Equals(Rd("CodigoCliente")), "", Rd("CodigoCliente"))
                    VELTEVIK_RutaAdjuntos = IIf(System.DBNull.Value.Equals(Rd("FtpRuta")), "", Rd("FtpRuta"))
                    VELTEVIK_RutaAdjuntosNombre = IIf(System.DBNull.Value.Equals(Rd("FtpUsuario")), "", Rd("FtpUsuario"))
                    VELTEVIK_RutaAdjuntosClave = IIf(System.DBNull.Value.Equals(Rd("FtpClave")), "", Rd("FtpClave"))
                    VELTEVIK_VELTEVIKVersion = IIf(System.DBNull.Value.Equals(Rd("VELTEVIKVersion")), "", Rd("VELTEVIKVersion"))
                    ' Null limits default to 1, so a client with no stored limits gets one
                    ' company, one user and one project.
                    VELTEVIK_CantEmpresas = IIf(System.DBNull.Value.Equals(Rd("CantEmpresas")), 1, Rd("CantEmpresas"))
                    VELTEVIK_CantUsuarios = IIf(System.DBNull.Value.Equals(Rd("CantUsuarios")), 1, Rd("CantUsuarios"))
                    VELTEVIK_CantObras = IIf(System.DBNull.Value.Equals(Rd("CantObras")), 1, Rd("CantObras"))

                    ' These folders sit under the process's current directory, so they depend on
                    ' where the program was started.
                    VELTEVIK_RutaInformes = My.Computer.FileSystem.CurrentDirectory & "\Report"
                    VELTEVIK_RutaAuxiliares = My.Computer.FileSystem.CurrentDirectory & "\Auxiliares"
                    ' "Ayuda" is appended to FtpRuta with no separator, so a route ending in "/"
                    ' gives ".../Ayuda" and one without it joins the two directly.
                    VELTEVIK_RutaAyuda = IIf(System.DBNull.Value.Equals(Rd("FtpRuta")), "", Rd("FtpRuta")) & "Ayuda"
                    VELTEVIK_RutaTemporales = My.Computer.FileSystem.CurrentDirectory & "\Temporales"

                Else
                    ' A blocked client sees the message supplied by the database row.
                    MsgBox(IIf(System.DBNull.Value.Equals(Rd("Mensaje")), "", Rd("Mensaje")))

                    Control_Acceso = False

                End If

            Else
                Control_Acceso = False

            End If

            ' The reader is closed before the connection, so the connection can be reopened for
            ' the user query.
            Rd.Close()
            Cierra_Coneccion()

            ' The user is checked only when the client check succeeded.
            If Control_Acceso = True Then

                Abre_Coneccion(True)

                Cmd = New SqlCommand()
                Cmd.CommandText = "TORVEREX_admin_usuarios_Inicio @Cliente, @Usuario, @Clave"
                Cmd.Parameters.AddWithValue("@Cliente", If(Cliente, ""))
                Cmd.Parameters.AddWithValue("@Usuario", If(Usuario, ""))
                Cmd.Parameters.AddWithValue("@Clave", If(Clave, ""))

                Cmd.CommandTimeout = 15000
                Cmd.Connection = Conn

                Rd = Cmd.ExecuteReader()
                If Rd.Read Then
                    Activo = IIf(System.DBNull.Value.Equals(Rd("Activo")), "", Rd("Activo"))
                    Sesion = IIf(System.DBNull.Value.Equals(Rd("Sesion")), "", Rd("Sesion"))
                    ' "SI" matches "Si" or "si" as well because of Option Compare Text.
                    If Activo = "SI" Then

                        'Preguntamos si Tiene Sesion Activa con otro Cliente
                        '------------------------------------------------
                        If Sesion = "Si" Then
                            'Es el mismo Usuario ?
                            '-----------------------
                            If ClienteSesionCerrar = Cliente And UsuarioSesionCerrar = Usuario Then
                                ' Logging in again as the same client and user keeps the existing
                                ' session instead of rejecting it as a duplicate.
                                VELTEVIK_Usuario = IIf(System.DBNull.Value.Equals(Rd("Usuario")), "", Rd("Usuario"))
                                VELTEVIK_UsuarioNombre = IIf(System.DBNull.Value.Equals(Rd("Nombre")), "", Rd("Nombre"))
                            Else
                                ' An open session held by a different pair blocks this login, and
                                ' the shared user values keep their previous contents.
                                MsgBox("ATENCION. Usuario Ya se encuentra Conectado.")
                                Control_Acceso = False

                            End If

                        Else
                            ' Parametros de sesión
                            '---------------------
                            VELTEVIK_Usuario = IIf(System.DBNull.Value.Equals(Rd("Usuario")), "", Rd("Usuario"))
                            VELTEVIK_UsuarioNombre = IIf(System.DBNull.Value.Equals(Rd("Nombre")), "", Rd("Nombre"))

                            ' A new login closes the session of the pair that was logged before,
                            ' if there was one.
                            If ClienteSesionCerrar <> "" And UsuarioSesionCerrar <> "" Then
                                cerrar_Sesion(ClienteSesionCerrar, UsuarioSesionCerrar)
                            End If

                        End If

                    Else
                        MsgBox("Usuario No Activo.")

                        Control_Acceso = False

                    End If

                Else
                    Control_Acceso = False

                End If

                Rd.Close()
                Cierra_Coneccion()

            End If

        Catch ex As Exception
            ' The error is shown, the connection is closed and the function returns False.
            Control_Acceso = False
            ' Only an open connection is closed; the error text is then shown and the function
            ' returns False.
            If Conn IsNot Nothing AndAlso Conn.State <> ConnectionState.Closed Then Conn.Close()
            MsgBox(ex.ToString())
        Finally

        End Try

    End Function

    '-- Graba sesion de usuario en base de usuarios del sistema
    Public Sub Graba_Sesion(ByVal cliente As String, ByVal usuario As String)

        Try

            ' Graba_Sesion uses the admin connection rather than the one built by Control_Acceso.
            Abre_Coneccion_ADM()

            Dim prmCliente As SqlParameter
            Dim prmUsuario As SqlParameter
            Dim cmInsert As SqlCommand = New SqlCommand("TORVEREX_admin_sesion_iniciar", Conn)
            cmInsert.CommandType = CommandType.StoredProcedure

            ' With sizes 10 and 30, longer client or user values are cut to that length when sent.
            prmCliente = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmCliente.Value = cliente
            cmInsert.Parameters.Add(prmCliente)

            prmUsuario = New SqlParameter("@usuario", SqlDbType.VarChar, 30)
            prmUsuario.Value = usuario
            cmInsert.Parameters.Add(prmUsuario)

            ' ExecuteReader only runs the procedure; the reader is never read, and closing the
            ' connection ends it.
            cmInsert.ExecuteReader()

            Cierra_Coneccion()

        Catch ex As Exception
            ' On failure, an open connection is closed so later calls can open it again.
            If Conn IsNot Nothing AndAlso Conn.State <> ConnectionState.Closed Then Conn.Close()
            MsgBox("Error al registrar sesion de usuario: " & ex.ToString)
        Finally

        End Try

    End Sub

    '-- Cerrar sesion de usuario
    Public Sub cerrar_Sesion(ByVal cliente As String, ByVal usuario As String)

        ' Under VB string rules, Nothing equals "", so an empty client or user also returns
        ' without touching the database.
        If cliente = Nothing Or usuario = Nothing Then
            Return
        End If

        Try

            Abre_Coneccion_ADM()

            Dim prmCliente As SqlParameter
            Dim prmUsuario As SqlParameter
            Dim cmCerrar As SqlCommand = New SqlCommand("TORVEREX_admin_sesion_cerrar", Conn)
            cmCerrar.CommandType = CommandType.StoredProcedure

            prmCliente = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmCliente.Value = cliente
            cmCerrar.Parameters.Add(prmCliente)

            prmUsuario = New SqlParameter("@usuario", SqlDbType.VarChar, 30)
            prmUsuario.Value = usuario
            cmCerrar.Parameters.Add(prmUsuario)

            ' As in Graba_Sesion, the reader is discarded and Cierra_Coneccion releases it with
            ' the connection.
            cmCerrar.ExecuteReader()

            Cierra_Coneccion()

        Catch ex As Exception
            If Conn IsNot Nothing AndAlso Conn.State <> ConnectionState.Closed Then Conn.Close()
            ' Errors are shown to the user and not rethrown, so a caller such as Control_Acceso
            ' carries on with the login.
            MsgBox(ex.ToString())
        Finally

        End Try

    End Sub

End Module
