' Supplier-portal and lookup helpers for the current client and company, which come from
' module-level VELTEVIK_ globals rather than from arguments. Many methods open the shared Conn
' through Abre_Coneccion or Abre_Coneccion_ADM, run one command and turn its first row into a
' Boolean, number or string. The document-type loaders, the second query of Busca_ClaveUsuario and
' IniciarSessionSQL build their own SqlConnection instead. ENVIAR_INVITACIONES_OC hands a purchase
' order's supplier to INVITACIONPORTAL, while INVITA_PORTAL checks portal membership, may ask the
' user, and then registers the invitation. Option Compare Text makes every = string comparison
' here case-insensitive, so results such as "EXISTE", "No" or "Abierta" match in any letter case.
Option Compare Text

Imports System
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient


Imports System.Security.Cryptography
Imports System.Net.Mail
Imports Excel = Microsoft.Office.Interop.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.ToolStripRenderer
Imports System.Web


Partial Module ModuloConstructor

    ''' <summary>
    ''' Reads the purchase order header for the current client and company and takes the supplier's
    ''' IdPer, Rut, Nombre, Atencion and email. It forwards them to INVITACIONPORTAL with 1,
    ''' "Empresa" and "EmpDesdeOC" and returns that call's result. An empty IdOCCabeza or a caught
    ''' exception returns False.
    ''' </summary>
    Function ENVIAR_INVITACIONES_OC(ByVal IdOCCabeza As String) As Boolean

        Dim miexpreso0 As String
        Dim miexpreso As String
        Dim miexpreso2 As String
        Dim miexpreso3 As String
        Dim wprov As String

        Dim wvalida As Boolean = False

        If IdOCCabeza <> "" Then
            Try
                Abre_Coneccion(False)
                Dim comm As SqlCommand = New SqlCommand()
                comm.CommandText = String.Format("exec TORVEREX_compoccabeza_editar @Cliente,@Empresa,@IdOCCabeza")
                comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                comm.Parameters.AddWithValue("@IdOCCabeza", IdOCCabeza)
                comm.Connection = Conn
                Dim dread As SqlDataReader = comm.ExecuteReader()
                If dread.Read() Then
                    ' A NULL IdPer becomes 0, held as the text "0" because wprov is a String.
                    wprov = IIf(DBNull.Value.Equals(dread.Item("IdPer")), 0, dread.Item("IdPer"))
                    miexpreso3 = IIf(DBNull.Value.Equals(dread.Item("Rut")), "", dread.Item("Rut"))
                    miexpreso2 = IIf(DBNull.Value.Equals(dread.Item("Nombre")), "", dread.Item("Nombre"))
                    miexpreso = IIf(DBNull.Value.Equals(dread.Item("Atencion")), "", dread.Item("Atencion"))
                    miexpreso0 = IIf(DBNull.Value.Equals(dread.Item("email")), "", dread.Item("email"))

                End If
                ' If the header query returned no row, miexpreso0 is still Nothing, which VB
                ' treats as equal to "". A missing order therefore also ends here with the
                ' no-email message.
                If miexpreso0 = "" Then
                    MsgBox("El Contacto de Atencion no tiene correo asociado")
                    dread.Close()
                    Cierra_Coneccion()
                    ' ETI1 sits after the Return, so the function ends without one and yields its
                    ' default value False.
                    GoTo ETI1
                End If

                Dim mirazonsocial As String
                ' A blank Atencion gives just the upper-cased Nombre; otherwise the contact comes
                ' first. For example, Atencion " ventas " and Nombre "Comercial Sur" give
                ' "VENTAS", a carriage return, then " de COMERCIAL SUR".
                mirazonsocial = IIf(miexpreso.Trim = "", miexpreso2.Trim.ToUpper, miexpreso.Trim.ToUpper & vbCr & " de " & miexpreso2.Trim.ToUpper)
                wvalida = INVITACIONPORTAL(miexpreso3, wprov, 1, "Empresa", "EmpDesdeOC", mirazonsocial)

                dread.Close()
                Cierra_Coneccion()
            Catch ex As Exception
                ' The full exception text is shown, and wvalida keeps the value it had: False
                ' unless INVITACIONPORTAL had already returned.
                MsgBox(ex.ToString)
                Cierra_Coneccion()
            End Try
        End If

        Return wvalida

ETI1:

    End Function


    ''' <summary>
    ''' Runs PP_CompOC_Obtiene for one purchase order header under the current client and company
    ''' and discards any rows it returns. It returns nothing and the empty Catch drops every error,
    ''' so callers cannot tell whether the procedure ran. An empty IdOCCabeza does nothing.
    ''' </summary>
    Sub GRABAR_PORTALPROVEEDORES_OC(ByVal IdOCCabeza As String)
        If IdOCCabeza <> "" Then
            Try
                Abre_Coneccion(False)
                Dim comm As SqlCommand = New SqlCommand("PP_CompOC_Obtiene", Conn)
                comm.CommandType = CommandType.StoredProcedure
                Dim param1 As SqlParameter = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                param1.Value = VELTEVIK_Cliente
                comm.Parameters.Add(param1)
                Dim param2 As SqlParameter = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
                param2.Value = VELTEVIK_Empresa
                comm.Parameters.Add(param2)
                Dim param3 As SqlParameter = New SqlParameter("@IdOCCabeza", SqlDbType.BigInt)
                ' Val reads the leading number of the text, so "125" gives 125 and text without
                ' leading digits gives 0, which is then sent as the BigInt id.
                param3.Value = Val(IdOCCabeza)
                comm.Parameters.Add(param3)
                comm.ExecuteReader()
                Cierra_Coneccion()
            Catch ex As Exception

            End Try

        End If

    End Sub

    Sub GRABAR_PORTALPROVEEDORES_SC(ByVal IdCotCabeza As String)
        If IdCotCabeza <> "" Then
            Try
                Abre_Coneccion(False)
                Dim comm As SqlCommand = New SqlCommand("PP_CompSC_Obtiene", Conn)
                comm.CommandType = CommandType.StoredProcedure
                Dim param1 As SqlParameter = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                param1.Value = VELTEVIK_Cliente
                comm.Parameters.Add(param1)
                Dim param2 As SqlParameter = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
                param2.Value = VELTEVIK_Empresa
                comm.Parameters.Add(param2)
                Dim param3 As SqlParameter = New SqlParameter("@IdSCotCabeza", SqlDbType.BigInt)
                ' Val turns the text id into a number the same way, with 0 for text that does not
                ' start with digits.
                param3.Value = Val(IdCotCabeza)
                comm.Parameters.Add(param3)
                comm.ExecuteReader()
                Cierra_Coneccion()
            Catch ex As Exception

            End Try

        End If

    End Sub


    ''' <summary>
    ''' Checks with PORTAL_PPproveedores_InvitaSiExiste whether vrut is already known to the portal
    ''' and returns True when it is. Otherwise the invitation is confirmed automatically or through
    ''' FormPPInvitacion. A confirmed invitation is registered with
    ''' PORTAL_PPproveedores_InvitaNoExiste using vidper, vtiporut and the invitation globals, and
    ''' True then means that procedure ran without an exception. Any other Resultado, a declined
    ''' dialog or a failed registration returns False.
    ''' </summary>
    Function INVITA_PORTAL(ByVal vrut As String, ByVal vidper As Long, ByVal vTipoInvitacion As Long, ByVal vtiporut As String, ByVal clicontrol As String) As Boolean

        Abre_Coneccion(False)
        Dim miexpreso As String
        Dim miexpreso2 As String

        Dim comm0 As SqlCommand = New SqlCommand()
        comm0.CommandText = String.Format("exec PORTAL_PPproveedores_InvitaSiExiste @Rut,@OrigenTipoTexto,@NombreInvitador")
        comm0.Parameters.AddWithValue("@Rut", If(vrut, ""))
        ' The existence check receives the origin text trimmed and prefixed with "A".
        ' PORTAL_PPproveedores_InvitaNoExiste below receives VELTEVIK_OrigenTipoTexto unchanged.
        comm0.Parameters.AddWithValue("@OrigenTipoTexto", "A" & Trim(VELTEVIK_OrigenTipoTexto))
        comm0.Parameters.AddWithValue("@NombreInvitador", Trim(VELTEVIK_NombreInvitador))
        ' CommandTimeout is in seconds, so 15000 allows about 250 minutes.
        comm0.CommandTimeout = 15000
        comm0.Connection = Conn
        Dim dread0 As SqlDataReader = comm0.ExecuteReader()
        If dread0.Read() Then
            miexpreso = IIf(DBNull.Value.Equals(dread0.Item("Resultado")), "", dread0.Item("Resultado"))
            miexpreso2 = IIf(DBNull.Value.Equals(dread0.Item("Inscrito")), "", dread0.Item("Inscrito"))
        Else
            ' No row from the check is handled as a RUT that is not in the portal.
            miexpreso = "NO EXISTE"
            miexpreso2 = "INCOMPLETO"
        End If

        dread0.Close()
        Cierra_Coneccion()

        Dim wvalida As Boolean
        If miexpreso = "EXISTE" Then
            wvalida = True
        End If

        ' Under Option Compare Text, "No Existe" or "no existe" also take this branch. A Resultado
        ' that matches neither text leaves wvalida False.
        If miexpreso = "NO EXISTE" Then
            ' Types 3 and 41, or clicontrol "EO", skip the dialog. For example, type 41 with
            ' clicontrol "" sets "SI" and registers directly, while type 1 with "" shows the form.
            If vTipoInvitacion = 3 Or vTipoInvitacion = 41 Or clicontrol = "EO" Then
                VELTEVIK_ConfirmaEnvioInvitacion = "SI"
            Else
                ' The modal form runs after VELTEVIK_TipoInvitacion is set. The decision is then
                ' read back from VELTEVIK_ConfirmaEnvioInvitacion, the same global the automatic
                ' branch writes.
                VELTEVIK_TipoInvitacion = vTipoInvitacion
                Dim frmInvitacion As New FormPPInvitacion
                frmInvitacion.ShowDialog()
            End If

            If VELTEVIK_ConfirmaEnvioInvitacion = "SI" Then
                Try
                    Abre_Coneccion(False)
                    Dim comm2 As SqlCommand = New SqlCommand("PORTAL_PPproveedores_InvitaNoExiste", Conn)
                    comm2.CommandType = CommandType.StoredProcedure
                    ' Unlike the existence check, this call uses typed parameters with fixed
                    ' sizes.
                    Dim param1 As SqlParameter = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                    param1.Value = VELTEVIK_Cliente
                    comm2.Parameters.Add(param1)
                    Dim param2 As SqlParameter = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
                    param2.Value = VELTEVIK_Empresa
                    comm2.Parameters.Add(param2)
                    Dim param3 As SqlParameter = New SqlParameter("@IdPer", SqlDbType.BigInt)
                    param3.Value = vidper
                    comm2.Parameters.Add(param3)
                    Dim param4 As SqlParameter = New SqlParameter("@Tipo", SqlDbType.VarChar, 10)
                    param4.Value = vtiporut
                    comm2.Parameters.Add(param4)
                    Dim param5 As SqlParameter = New SqlParameter("@nombreValidador", SqlDbType.VarChar, 100)
                    param5.Value = VELTEVIK_NombreInvitador
                    comm2.Parameters.Add(param5)
                    Dim param6 As SqlParameter = New SqlParameter("@RazonSocialValidador", SqlDbType.VarChar, 100)
                    param6.Value = VELTEVIK_RazonSocialInvitador
                    comm2.Parameters.Add(param6)
                    Dim param7 As SqlParameter = New SqlParameter("@origenTipoTexto", SqlDbType.VarChar, 20)
                    param7.Value = VELTEVIK_OrigenTipoTexto
                    comm2.Parameters.Add(param7)
                    Dim param8 As SqlParameter = New SqlParameter("@Pais", SqlDbType.VarChar, 50)
                    param8.Value = VELTEVIK_Pais
                    comm2.Parameters.Add(param8)
                    ' Only the execution matters and the reader is never read. wvalida becomes
                    ' True only if this line does not throw.
                    comm2.ExecuteReader()
                    wvalida = True
                Catch ex As SqlException
                    ' A SqlException shows only its message and any other exception shows its full
                    ' text. Both leave wvalida False, and the connection is still closed below.
                    MsgBox(ex.Message.ToString)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()
            End If
        End If


        Return wvalida

    End Function

    ''' <summary>
    ''' Returns the CLAVE stored for vusuario under client vcliente. It first reads the client's
    ''' server address, database name and database login from admin_Cliente on the admin connection.
    ''' It then builds a connection string from those values and queries admin_usuarios on that
    ''' database. A missing user row, a NULL CLAVE or any error while opening or reading returns "".
    ''' </summary>
    Function Busca_ClaveUsuario(ByVal vcliente As String, ByVal vusuario As String) As String
        Abre_Coneccion_ADM()

        Dim unclave As String
        Dim midireccionip As String
        Dim mibasedatos As String
        Dim miusuariobd As String
        Dim miclavebd As String

        Dim comm As SqlCommand = New SqlCommand()
        comm.CommandText = String.Format("Select * from admin_Cliente (nolock) where Codigocliente=@cliente")
        comm.Parameters.AddWithValue("@cliente", If(vcliente, ""))
        comm.Connection = Conn
        Dim dread As SqlDataReader = comm.ExecuteReader()
        If dread.Read() Then
            ' NULL columns become the text "No", and a missing client row leaves all four values
            ' as "". Either way they go straight into the connection string, and a connection that
            ' then fails to open lands in the Catch below.
            midireccionip = IIf(DBNull.Value.Equals(dread.Item("DireccionIP")), "No", dread.Item("DireccionIP"))
            mibasedatos = IIf(DBNull.Value.Equals(dread.Item("NombreBD")), "No", dread.Item("NombreBD"))
            miusuariobd = IIf(DBNull.Value.Equals(dread.Item("UsuarioBD")), "No", dread.Item("UsuarioBD"))
            miclavebd = IIf(DBNull.Value.Equals(dread.Item("ClaveBD")), "No", dread.Item("ClaveBD"))
        Else
            midireccionip = ""
            mibasedatos = ""
            miusuariobd = ""
            miclavebd = ""
        End If
        dread.Close()
        Cierra_Coneccion()

        Dim miCadenaConexion As String = "Data Source=" & midireccionip & "; Initial Catalog=" & mibasedatos & "; Persist Security Info=True; User ID=" + miusuariobd + "; Password=" + miclavebd
        Using con1 As New SqlConnection(miCadenaConexion)
            Using cmd As New SqlCommand("Select CLAVE from admin_usuarios where codigocliente=@cliente and Usuario=@usuario")
                cmd.Parameters.AddWithValue("@cliente", If(vcliente, ""))
                cmd.Parameters.AddWithValue("@usuario", If(vusuario, ""))
                cmd.CommandType = CommandType.Text
                cmd.Connection = con1
                Try
                    cmd.Connection.Open()
                    Dim reader As SqlDataReader = cmd.ExecuteReader()

                    If reader.Read() Then
                        unclave = IIf(DBNull.Value.Equals(reader("CLAVE")), "", reader("CLAVE"))
                    Else
                        unclave = ""
                    End If

                    reader.Close()

                Catch
                    ' The bare Catch turns every failure, including a failed Open, into an empty
                    ' result, and the Finally still closes the connection.
                    unclave = ""
                Finally
                    cmd.Connection.Close()
                End Try
            End Using
        End Using

        Return unclave


    End Function

    ''' <summary>
    ''' Runs TORVEREX_contlibrocabeza_ControlCuadratura for one ledger header in 'Total' mode. It
    ''' returns False only when respuesta is "No" in any case or when no row comes back. Any other
    ''' value returns True, including NULL, which becomes "".
    ''' </summary>
    Function CONTROL_CUADRATURA_LIBRO(ByVal wIdLibroCabeza As Long) As Boolean

        Dim retorno As Boolean

        Abre_Coneccion(False)
        Dim comm As SqlCommand = New SqlCommand()
        ' The id is inlined with Str, which adds a leading space to non-negative values. For
        ' example, Str(812) gives " 812" and the statement ends with "812,'Total'".
        comm.CommandText = String.Format("exec TORVEREX_contlibrocabeza_ControlCuadratura " & Str(wIdLibroCabeza) & ",'Total'")
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        Dim dread As SqlDataReader = comm.ExecuteReader()
        If dread.Read() Then
            If IIf(DBNull.Value.Equals(dread.Item("respuesta")), "", dread.Item("respuesta")) = "No" Then
                retorno = False
            Else
                retorno = True
            End If
        Else
            retorno = False
        End If

        dread.Close()

        Return retorno
    End Function


    ''' <summary>
    ''' Reads budget item vpartida of budget vidppto for the current client and company. It returns
    ''' True only when AsignaCosto is "Abierta" in any case; any other value, NULL or no row returns
    ''' False.
    ''' </summary>
    Function CHEQUEA_ASIGNA_PARTIDAS(ByVal vidppto As Long, ByVal vpartida As String) As Boolean

        Dim retorno As Boolean

        Abre_Coneccion(False)
        Dim comm As SqlCommand = New SqlCommand()
        ' vidppto is inlined as text between the named parameters. For example, CStr(250) gives
        ' "exec TORVEREX_MPartidas_Editar @Cliente,@Empresa,250,@Partida".
        comm.CommandText = String.Format("exec TORVEREX_MPartidas_Editar @Cliente,@Empresa," & CStr(vidppto) & ",@Partida")
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comm.Parameters.AddWithValue("@Partida", If(vpartida, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        Dim dread As SqlDataReader = comm.ExecuteReader()
        If dread.Read() Then
            If IIf(DBNull.Value.Equals(dread.Item("AsignaCosto")), "", dread.Item("AsignaCosto")) = "Abierta" Then
                retorno = True
            Else
                retorno = False
            End If
        Else
            retorno = False
        End If

        dread.Close()

        Return retorno
    End Function


    ''' <summary>
    ''' Asks TORVEREX_ObraPresupPar_ChequeaEstado about one budget item of a work, identified by all
    ''' six arguments. An empty or NULL Respuesta means the item passes and returns True. Any text
    ''' is shown to the user and returns False, and so does a missing row.
    ''' </summary>
    Function CHEQUEA_ESTADO_PARTIDAS(ByVal vcliente As String, ByVal vempresa As String, ByVal vobra As String, ByVal vcodigoarea As String, ByVal vpartida As String, ByVal vubicacion As String) As Boolean

        Dim retorno As Boolean

        Abre_Coneccion(False)
        Dim comm As SqlCommand = New SqlCommand()
        comm.CommandText = String.Format("exec TORVEREX_ObraPresupPar_ChequeaEstado @Cliente,@Empresa,@Obra,@CodigoArea,@Partida,@Ubicacion")
        comm.Parameters.AddWithValue("@Cliente", If(vcliente, ""))
        comm.Parameters.AddWithValue("@Empresa", If(vempresa, ""))
        comm.Parameters.AddWithValue("@Obra", If(vobra, ""))
        comm.Parameters.AddWithValue("@CodigoArea", If(vcodigoarea, ""))
        comm.Parameters.AddWithValue("@Partida", If(vpartida, ""))
        comm.Parameters.AddWithValue("@Ubicacion", If(vubicacion, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        Dim dread As SqlDataReader = comm.ExecuteReader()
        If dread.Read() Then
            If IIf(DBNull.Value.Equals(dread.Item("Respuesta")), "", dread.Item("Respuesta")) = "" Then
                retorno = True
            Else
                retorno = False
                ' The raw Respuesta value is displayed as the reason.
                MsgBox(dread.Item("Respuesta"))
            End If
        Else
            retorno = False
        End If

        dread.Close()

        Return retorno
    End Function


    ''' <summary>
    ''' Returns the indicator value for wmoneda on wfecha from Admin_Indicador on the admin
    ''' connection, or 0 when there is no row or the value is NULL. "UF", "Dolar", "Euro" and "UTM"
    ''' pick their column in any letter case, and any other name falls back to the UF column.
    ''' </summary>
    Function ObtieneValorMoneda(ByVal wfecha As Date, ByVal wmoneda As String) As Double

        Dim comm As SqlCommand = New SqlCommand()
        Dim dread As SqlDataReader
        Dim sql As String = ""
        Dim wfechatxt As String = wfecha.ToString("yyyyMMdd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        If wmoneda = "UF" Then
            ' The date becomes text in a fixed format that SQL Server reads as the same day under
            ' any language setting.
            sql = "select IndValorUF as cambio from Admin_Indicador where IndFecha = '" & wfechatxt & "'"
        ElseIf wmoneda = "Dolar" Then
            sql = "select IndValorDOLAR as cambio from Admin_Indicador where IndFecha = '" & wfechatxt & "'"
        ElseIf wmoneda = "Euro" Then
            sql = "select IndValorEURO as cambio from Admin_Indicador where IndFecha = '" & wfechatxt & "'"
        ElseIf wmoneda = "UTM" Then
            sql = "select IndValorUTM as cambio from Admin_Indicador where IndFecha = '" & wfechatxt & "'"
        Else
            sql = "select IndValorUF as cambio from Admin_Indicador where IndFecha = '" & wfechatxt & "'"
        End If

        Abre_Coneccion_ADM()
        comm.CommandText = sql
        comm.Connection = Conn
        dread = comm.ExecuteReader()
        If dread.Read() Then
            ' The function name doubles as the result variable, and the Object returned by IIf is
            ' converted to Double on assignment.
            ObtieneValorMoneda = IIf(DBNull.Value.Equals(dread.Item("cambio")), 0, dread.Item("cambio"))
        Else
            ObtieneValorMoneda = 0
        End If
        dread.Close()
        Cierra_Coneccion()

        Return ObtieneValorMoneda

    End Function

    ''' <summary>
    ''' Returns through ByRef the latest indicator date in Admin_Indicador and that date's value for
    ''' wmoneda. It uses the same currency-to-column mapping as ObtieneValorMoneda and reads only
    ''' the first row at that date.
    ''' </summary>
    Sub ObtieneMaxValorMoneda(ByRef wfecha As Date, ByRef IndValor As Double, ByVal wmoneda As String)

        Dim comm As SqlCommand = New SqlCommand()
        Dim dread As SqlDataReader
        Dim sql As String = ""
        ' max(indfecha) ignores NULLs, so a matched row never has a NULL indfecha. When the table
        ' is empty, or all its dates are NULL, the subquery is NULL, nothing matches and control
        ' goes to the Else branch.
        If wmoneda = "UF" Then
            sql = "select indValorUf as cambio, indfecha from Admin_Indicador where indfecha= (select max(indfecha) from admin_indicador)"
        ElseIf wmoneda = "Dolar" Then
            sql = "select IndValorDOLAR as cambio, indfecha from Admin_Indicador where indfecha= (select max(indfecha) from admin_indicador)"
        ElseIf wmoneda = "Euro" Then
            sql = "select IndValorEURO as cambio, indfecha from Admin_Indicador where indfecha= (select max(indfecha) from admin_indicador)"
        ElseIf wmoneda = "UTM" Then
            sql = "select IndValorUTM as cambio, indfecha from Admin_Indicador where indfecha= (select max(indfecha) from admin_indicador)"
        Else
            sql = "select IndValorUF as cambio, indfecha from Admin_Indicador where indfecha= (select max(indfecha) from admin_indicador)"
        End If

        Abre_Coneccion_ADM()
        comm.CommandText = sql
        comm.Connection = Conn
        dread = comm.ExecuteReader()
        If dread.Read() Then
            IndValor = IIf(DBNull.Value.Equals(dread.Item("cambio")), 0, dread.Item("cambio"))
            wfecha = IIf(DBNull.Value.Equals(dread.Item("indfecha")), 0, dread.Item("indfecha"))
        Else
            IndValor = 0
            ' With no indicator rows, the rate is 0 and the date falls back to VELTEVIK_Fecha.
            wfecha = VELTEVIK_Fecha
        End If
        dread.Close()
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Loads every admin_TipoDoc row for VELTEVIK_Pais whose Libro is 'LV' into a new DataTable,
    ''' using its own connection built from VELTEVIK_Coneccion. No match gives a table with no rows.
    ''' Any exception is rethrown to the caller, and the Finally closes the connection first.
    ''' </summary>
    Function ParamObtenerDocumentosDTE() As DataTable

        Dim retorno As DataTable = New DataTable

        Dim cnString As String = VELTEVIK_Coneccion
        Dim sqlSentence As String = "select * from admin_TipoDoc (nolock) where pais = @pais and Libro = 'LV' order by Libro, TipoDoc"

        Using conection As New SqlConnection(cnString)
            Using cmdRootGroup As New SqlCommand(sqlSentence)

                cmdRootGroup.CommandType = CommandType.Text
                cmdRootGroup.Connection = conection
                cmdRootGroup.Parameters.AddWithValue("@pais", If(VELTEVIK_Pais, ""))

                Try
                    cmdRootGroup.Connection.Open()
                    Dim reader As SqlDataReader = cmdRootGroup.ExecuteReader()

                    retorno = New DataTable
                    retorno.Load(reader)

                    reader.Close()
                Catch ex As Exception
                    Throw ex
                Finally
                    cmdRootGroup.Connection.Close()
                End Try
            End Using
        End Using

        Return retorno
    End Function

    Function ParamObtenerDocumentos() As DataTable

        Dim retorno As DataTable = New DataTable

        Dim cnString As String = VELTEVIK_Coneccion
        Dim sqlSentence As String = "select * from admin_TipoDoc (nolock) where pais = @pais union select * from admin_TipoDoc (nolock) where pais ='todos' order by Libro, TipoDoc"

        Using conection As New SqlConnection(cnString)
            Using cmdRootGroup As New SqlCommand(sqlSentence)

                cmdRootGroup.CommandType = CommandType.Text
                cmdRootGroup.Connection = conection
                cmdRootGroup.Parameters.AddWithValue("@pais", If(VELTEVIK_Pais, ""))

                Try
                    cmdRootGroup.Connection.Open()
                    Dim reader As SqlDataReader = cmdRootGroup.ExecuteReader()

                    retorno = New DataTable
                    retorno.Load(reader)

                    reader.Close()
                Catch ex As Exception
                    Throw ex
                Finally
                    cmdRootGroup.Connection.Close()
                End Try
            End Using
        End Using

        Return retorno
    End Function

    ''' <summary>
    ''' Returns the admin_TipoDoc rows whose TipoDoc matches the header with id IdLibroCabeza, in a
    ''' fresh DataTable. It uses the same connection and error handling as the other loaders.
    ''' </summary>
    Function ParamObtenerDocumentosDTEPE(ByVal IdLibroCabeza As String, modulo As String) As DataTable

        Dim retorno As DataTable = New DataTable


        Dim cnString As String = VELTEVIK_Coneccion
        ' For modulo "DTE" in any case, the type comes from the electronic-document header in
        ' FE_DocCabeza through TipoDocTorverex. Any other modulo uses the ledger header in
        ' contlibrocabeza. " = @IdCabeza" is then appended to whichever text was chosen, giving
        ' for example "...Where F.IdDTECabeza = @IdCabeza".
        Dim sqlSentence As String = If(modulo = "DTE",
            "Select A.* From dbo.Admin_TipoDoc A INNER Join dbo.FE_DocCabeza F ON f.TipoDocTorverex = A.TipoDoc Where F.IdDTECabeza",
            "Select A.* From dbo.Admin_TipoDoc A INNER Join dbo.contlibrocabeza f ON f.TipoDoc = A.TipoDoc Where F.IdLibroCabeza") & " = @IdCabeza"
        Using conection As New SqlConnection(cnString)
            Using cmdRootGroup As New SqlCommand(sqlSentence)

                cmdRootGroup.CommandType = CommandType.Text
                cmdRootGroup.Connection = conection
                ' The id is sent as text, and a Nothing id becomes "".
                cmdRootGroup.Parameters.AddWithValue("@IdCabeza", If(IdLibroCabeza, ""))

                Try
                    cmdRootGroup.Connection.Open()
                    Dim reader As SqlDataReader = cmdRootGroup.ExecuteReader()

                    retorno = New DataTable
                    retorno.Load(reader)

                    reader.Close()
                Catch ex As Exception
                    Throw ex
                Finally
                    cmdRootGroup.Connection.Close()
                End Try
            End Using
        End Using

        Return retorno
    End Function

    ''' <summary>
    ''' Counts the characters after the first comma in inputNumber's ToString text, so "12,345"
    ''' gives 3 and "7" gives 0. The parameter is untyped and ToString follows the current culture.
    ''' Where the decimal separator is ".", a value like 1.5 becomes "1.5" and the count is 0.
    ''' </summary>
    Function ContadorDecimales(ByVal inputNumber) As Integer

        Dim textNumber As String
        textNumber = inputNumber.ToString

        Dim commaIndex As Integer
        Dim decimalCount As Integer

        commaIndex = textNumber.IndexOf(",")
        If commaIndex < 0 Then
            decimalCount = 0
        Else
            decimalCount = textNumber.Substring(commaIndex + 1).Length
        End If

        Return decimalCount

    End Function

    ''' <summary>
    ''' Records the login session for VELTEVIK_Cliente and VELTEVIK_Usuario on the admin connection. Any
    ''' error, or a missing result row, returns False.
    ''' </summary>
    Function IniciarSessionSQL() As Boolean
        Dim retorno = False
        ' The connection is created here and closed in the Finally, so the check before Open
        ' always finds it closed.
        Dim conection As New SqlConnection(VELTEVIK_ConexionAdm)
        Dim cmdRootGroup As New SqlCommand("Admin_sesion_guardar", conection)

        cmdRootGroup.CommandType = CommandType.StoredProcedure
        cmdRootGroup.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmdRootGroup.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        cmdRootGroup.Parameters.AddWithValue("@NombreMaquina", Environment.MachineName)
        cmdRootGroup.Parameters.AddWithValue("@ipHost", "")
        ' Every call is sent as a first-time session, with an empty ipHost and the local machine
        ' name.
        cmdRootGroup.Parameters.AddWithValue("@PrimeraVez", True)

        Try

            If cmdRootGroup.Connection.State = ConnectionState.Closed Then cmdRootGroup.Connection.Open()
            Dim reader As SqlDataReader = cmdRootGroup.ExecuteReader()

            If reader.Read() Then
                ' Only the OK column of the first row decides the result.
                retorno = reader("OK")
            End If

        Catch ex As Exception

        Finally
            ' Closing the connection also ends the reader that is still open.
            If cmdRootGroup.Connection.State = ConnectionState.Open Then cmdRootGroup.Connection.Close()
        End Try

        Return retorno

    End Function

End Module
