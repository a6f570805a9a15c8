' Validation, lookup and recalculation helpers for purchase, sales, stock, budget and licence
' checks, all run against SQL Server stored procedures. Nearly every method follows the same
' cycle: Abre_Coneccion opens the shared Conn, a fresh SqlCommand is bound to Conn, at most the
' first result row is read, and then the reader is closed before Cierra_Coneccion. The session
' globals VELTEVIK_Cliente, VELTEVIK_Empresa and VELTEVIK_Usuario scope most queries; Nothing
' values are sent as empty strings. The Boolean checks show their own MsgBox and let the caller
' decide whether to stop. Option Compare Text makes string tests such as "Si", "No" and "Permitir"
' case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Friend Module ModuloConstructor

    ''' <summary>
    ''' Decides whether the current user may open budget wppto. It first finds the work the budget
    ''' belongs to and whether it is that work's working budget ("T") or another one ("O"). It then
    ''' reads the user's general AccesoPpto flag. A user whose flag is "No" gets into a work's
    ''' budget only when it is the working budget and a user-company-work row exists. Without a
    ''' work, "Si" alone grants access.
    ''' </summary>
    Function Valida_UsuarioObra(ByVal wppto As Long) As Boolean
        Dim wobra As String
        Dim comm As SqlCommand
        Dim dr As SqlDataReader
        Dim wresp As String
        Dim wopcion As String
        wobra = ""
        Abre_Coneccion(False)
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_mobras_BuscarPptoAsignado " & wppto)
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        dr = comm.ExecuteReader
        If dr.Read Then
            wobra = IIf(DBNull.Value.Equals(dr("Obra")), "", dr("Obra"))
            ' The nested IIf turns a null IdPptoTrabajo into "0" and then compares it late-bound
            ' with wppto. For example, wppto 120 with IdPptoTrabajo 120 gives "T", while 95 or
            ' null gives "O".
            wopcion = IIf(IIf(DBNull.Value.Equals(dr("IdPptoTrabajo")), "0", dr("IdPptoTrabajo")) = wppto, "T", "O")
        Else
            wobra = ""
            wopcion = ""
        End If
        dr.Close()
        Call Cierra_Coneccion()
        ' The connection is closed after each reader and reopened for the next query, so each
        ' command runs on a freshly opened Conn.
        Abre_Coneccion(False)
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_admin_usuarios_Editar @Cliente, @Usuario")
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        dr = comm.ExecuteReader
        If dr.Read Then
            wresp = IIf(DBNull.Value.Equals(dr("AccesoPpto")), "", dr("AccesoPpto"))
        Else
            ' With no user row, access is treated as "No" and wopcion is cleared, so the
            ' working-budget branch below cannot grant access.
            wresp = "No"
            wopcion = ""
        End If
        dr.Close()
        Call Cierra_Coneccion()
        ' This branch covers a budget tied to a work for a user without general access. Only a "T"
        ' budget goes on to the per-work assignment lookup.
        If wobra <> "" And wresp = "No" Then
            If wopcion = "T" Then
                Abre_Coneccion(False)
                comm = New SqlCommand
                comm.CommandText = String.Format("exec TORVEREX_admin_usuariosempobras_Editar @Cliente, @Empresa, @Obra, @Usuario")
                comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                comm.Parameters.AddWithValue("@Obra", If(wobra, ""))
                comm.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
                comm.CommandTimeout = 15000
                comm.Connection = Conn
                dr = comm.ExecuteReader
                ' Any row returned for the client, company, work and user counts as an explicit
                ' assignment.
                If dr.Read Then
                    Valida_UsuarioObra = True
                Else
                    Valida_UsuarioObra = False
                End If
                dr.Close()
                Call Cierra_Coneccion()
            Else
                Valida_UsuarioObra = False
            End If

        ElseIf wobra = "" Then
            If wresp = "Si" Then
                Valida_UsuarioObra = True
            Else
                Valida_UsuarioObra = False
            End If
        ElseIf wresp = "Si" Then
            Valida_UsuarioObra = True
        End If
        ' The return variable starts as False, so every path that did not assign True ends here
        ' with the message.
        If Valida_UsuarioObra = False Then
            MsgBox("Usuario no tiene permiso.")
        End If
    End Function
    ''' <summary>
    ''' Returns the NroDoc the procedure yields for the session client and company. If there is no
    ''' row or NroDoc is null, it returns 1.
    ''' </summary>
    Function BuscaNumeroOtrasCompras() As Long
        Dim comm As SqlCommand
        Dim dr As SqlDataReader
        Call Abre_Coneccion(False)
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_compdoccabeza_BuscarNumeroOCompra @Cliente, @Empresa")
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        dr = comm.ExecuteReader
        If dr.Read Then
            BuscaNumeroOtrasCompras = IIf(DBNull.Value.Equals(dr("NroDoc")), 1, dr("NroDoc"))
        Else
            BuscaNumeroOtrasCompras = 1
        End If
        dr.Close()
        Call Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Sales counterpart of BuscaNumeroOtrasCompras, with the same fallback to 1.
    ''' </summary>
    Function BuscaNumeroOtrasVentas() As Long
        Dim comm As SqlCommand
        Dim dr As SqlDataReader
        Call Abre_Coneccion(False)
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_compdoccabeza_BuscarNumeroOVenta @Cliente, @Empresa")
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        dr = comm.ExecuteReader
        If dr.Read Then
            BuscaNumeroOtrasVentas = IIf(DBNull.Value.Equals(dr("NroDoc")), 1, dr("NroDoc"))
        Else
            BuscaNumeroOtrasVentas = 1
        End If
        dr.Close()
        Call Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Runs two rebuild procedures in sequence on one open connection: first the per-budget rebuild
    ''' for wppto, then the class-wide rebuild for the client and company. The budget number is
    ''' placed directly into the command text as the third argument.
    ''' </summary>
    Sub Actualiza_Recursos_Presupuesto(ByVal wppto As Long)

        Abre_Coneccion(False)
        Dim comm As SqlCommand = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_Rehace_RecursoPresupuestoTodos @Cliente, @Empresa, " & wppto)
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comm.Connection = Conn
        comm.CommandTimeout = 15000
        comm.ExecuteNonQuery()
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_Rehace_RecursosClase @Cliente, @Empresa")
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        comm.ExecuteNonQuery()
        Call Cierra_Coneccion()
    End Sub
    Sub Actualiza_Recursos_PresupuestoSolo(ByVal wppto As Long)

        Abre_Coneccion(False)
        Dim comm As SqlCommand = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_Rehace_RecursoPresupuestoTodos1 @Cliente, @Empresa, " & wppto)
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comm.Connection = Conn
        comm.CommandTimeout = 15000
        comm.ExecuteNonQuery()
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_Rehace_RecursosClase @Cliente, @Empresa")
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        comm.ExecuteNonQuery()
        Call Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Calling SetProcessWorkingSetSize with -1 for both sizes asks Windows to trim the current
    ''' process's working set. Any exception is swallowed, so a failure here never interrupts the
    ''' caller.
    ''' </summary>
    Sub ClearMemory()
        Try
            Dim currentProcess As Process
            currentProcess = Process.GetCurrentProcess
            SetProcessWorkingSetSize(currentProcess.Handle, -1, -1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Always returns True, whatever the database holds.
    ''' </summary>
    Function Chequea_Existencia_Cuentas() As Boolean

        Return True

    End Function
    ''' <summary>
    ''' Any row from the purchase-detail account check makes the result False. An empty result set
    ''' means the document with id wid passes.
    ''' </summary>
    Function Chequea_Cuentas_Centralizacion(ByVal wid As Long) As Boolean
        Dim comm As SqlCommand
        Dim dr As SqlDataReader
        Call Abre_Coneccion(False)
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_compdocdetallecta_ChequeaCuentas " & wid)
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        dr = comm.ExecuteReader
        If dr.Read Then
            Chequea_Cuentas_Centralizacion = False
        Else
            Chequea_Cuentas_Centralizacion = True
        End If
        dr.Close()
        Call Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Sales-document version of the account check: False when the procedure returns any row.
    ''' </summary>
    Function Chequea_Cuentas_CentralizacionV(ByVal wid As Long) As Boolean
        Dim comm As SqlCommand
        Dim dr As SqlDataReader
        Call Abre_Coneccion(False)
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_ventadocdetallecta_ChequeaCuentas " & wid)
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        dr = comm.ExecuteReader
        If dr.Read Then
            Chequea_Cuentas_CentralizacionV = False
        Else
            Chequea_Cuentas_CentralizacionV = True
        End If
        dr.Close()
        Call Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' The key goes into the global VELTEVIK_LlaveActual before the non-modal help form is shown,
    ''' so that value is already set when the form appears.
    ''' </summary>
    Public Sub Llama_Ayuda(ByVal xnombre As String)

        Dim Frm As New FormAAyuda
        VELTEVIK_LlaveActual = xnombre
        Frm.Show()

    End Sub
    ''' <summary>
    ''' Projects the stock balance after this movement as warehouse balance − new quantity +
    ''' quantity already stored for the detail line, with signs flipped for types 4, 6, 8 and 10. A
    ''' negative result is then handled through the StockNegativo option.
    ''' </summary>
    Function Chequea_Stock(ByVal xtipobod As String, ByVal xidbdetalle As Long, ByVal xobra As String, ByVal xbodega As String, ByVal xidrec As String, ByVal xcantidad As Double) As Boolean
        Dim comm As SqlCommand
        Dim dr As SqlDataReader
        Dim vcantbdega As Double
        Dim vcantstockbod As Double
        Dim wresc As String
        Call Abre_Coneccion(False)
        ' Types 3 to 10 read the stored quantity from the general outgoing-detail table. Type 0
        ' and type 1 each use their own detail table, and any other type leaves the stored
        ' quantity at 0.
        If xtipobod = aTipoBod(3) _
        Or xtipobod = aTipoBod(4) _
        Or xtipobod = aTipoBod(5) _
        Or xtipobod = aTipoBod(6) _
         Or xtipobod = aTipoBod(7) Or xtipobod = aTipoBod(8) _
         Or xtipobod = aTipoBod(9) Or xtipobod = aTipoBod(10) Then
            comm = New SqlCommand
            comm.CommandText = String.Format("exec TORVEREX_bodsalidadetalle_editar " & Val(xidbdetalle))
            comm.CommandTimeout = 15000
            comm.Connection = Conn
            dr = comm.ExecuteReader
            If dr.Read Then
                ' For example, a stored quantity of 3 on a type-4 line becomes −3, so it offsets
                ' the sign flip applied to xcantidad further down.
                vcantstockbod = IIf(DBNull.Value.Equals(dr("Cantidad")), 0, dr("Cantidad")) * IIf(xtipobod = aTipoBod(4) Or xtipobod = aTipoBod(6) Or xtipobod = aTipoBod(8) Or xtipobod = aTipoBod(10), -1, 1)
            Else
                vcantstockbod = 0
            End If
            dr.Close()


        ElseIf xtipobod = aTipoBod(0) Then
            comm = New SqlCommand
            comm.CommandText = String.Format("exec TORVEREX_bodsalidapcompdetalle_editar " & Val(xidbdetalle))
            comm.CommandTimeout = 15000
            comm.Connection = Conn
            dr = comm.ExecuteReader
            If dr.Read Then
                vcantstockbod = IIf(DBNull.Value.Equals(dr("Cantidad")), 0, dr("Cantidad"))
            Else
                vcantstockbod = 0
            End If
            dr.Close()
        ElseIf xtipobod = aTipoBod(1) Then
            comm = New SqlCommand
            comm.CommandText = String.Format("exec TORVEREX_bodsalidavubicdetalle_editar " & Val(xidbdetalle))
            comm.CommandTimeout = 15000
            comm.Connection = Conn
            dr = comm.ExecuteReader
            If dr.Read Then
                vcantstockbod = IIf(DBNull.Value.Equals(dr("Cantidad")), 0, dr("Cantidad"))
            Else
                vcantstockbod = 0
            End If
            dr.Close()
        End If


        ' The balance query gets its own open/close cycle after the detail lookup has finished.
        Call Cierra_Coneccion()
        Call Abre_Coneccion(False)
        Dim comm1 As SqlCommand = New SqlCommand
        ' The procedure returns Saldo for the given work, warehouse and resource. A missing row or
        ' a null value is treated as a balance of 0.
        comm1.CommandText = String.Format("exec TORVEREX_Rehace_RecursosBodegaUno @Cliente, @Empresa, @Obra, @Bodega, @IdRec")
        comm1.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm1.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comm1.Parameters.AddWithValue("@Obra", If(xobra, ""))
        comm1.Parameters.AddWithValue("@Bodega", If(xbodega, ""))
        comm1.Parameters.AddWithValue("@IdRec", If(xidrec, ""))
        comm1.CommandTimeout = 15000
        comm1.Connection = Conn
        Dim dr1 As SqlDataReader = comm1.ExecuteReader
        If dr1.Read Then
            vcantbdega = IIf(DBNull.Value.Equals(dr1("Saldo")), 0, dr1("Saldo"))
        Else
            vcantbdega = 0
        End If
        dr1.Close()
        Call Cierra_Coneccion()
        ' Uses the same sign rule as the stored quantity, so both amounts enter the balance
        ' consistently.
        xcantidad = xcantidad * IIf(xtipobod = aTipoBod(4) Or xtipobod = aTipoBod(6) Or xtipobod = aTipoBod(8) Or xtipobod = aTipoBod(10), -1, 1)
        ' For example, Saldo 10, stored 3 and new 5 on type 3 give 10 − 5 + 3 = 8, which passes.
        ' On type 4 the same figures give 10 − (−5) + (−3) = 12.
        vcantbdega = vcantbdega - xcantidad + vcantstockbod
        If vcantbdega >= 0 Then
            Chequea_Stock = True
        Else
            ' "Permitir" accepts the negative balance silently and "Avisar" warns but accepts it.
            ' "No Permitir" warns and rejects. Any other option value leaves the result False with
            ' no message.
            wresc = Lee_Opciones("StockNegativo")
            If wresc = "Permitir" Then
                Chequea_Stock = True
            ElseIf wresc = "Avisar" Then
                MsgBox("Atencion. Stock Negativo. Cantidad :" & Str(vcantbdega))
                Chequea_Stock = True
            ElseIf wresc = "No Permitir" Then
                MsgBox("Atencion. Stock Negativo. Cantidad :" & Str(vcantbdega) & "  No puede continuar.")
                Chequea_Stock = False
            End If
        End If

    End Function
    ''' <summary>
    ''' Returns False when the licensed limit VELTEVIK_CantEmpresas is at most the count returned
    ''' for the client and company. For example, a limit of 3 with a count of 3 fails, and a count
    ''' of 2 passes. With no row the result is True.
    ''' </summary>
    Function Verif_CantEmpresas(ByVal xempresa As String) As Boolean
        Dim comm As SqlCommand
        Dim dr As SqlDataReader
        Call Abre_Coneccion(False)
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_mempresas_ChequeaCant @Cliente, @Empresa")
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Empresa", If(xempresa, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        dr = comm.ExecuteReader
        If dr.Read Then
            If VELTEVIK_CantEmpresas <= IIf(DBNull.Value.Equals(dr("CantEmpresas")), 0, dr("CantEmpresas")) Then
                Verif_CantEmpresas = False
            Else
                Verif_CantEmpresas = True
            End If
        Else
            Verif_CantEmpresas = True
        End If
        dr.Close()
        Call Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Same limit test against VELTEVIK_CantUsuarios. Unlike the company check, a missing row here
    ''' gives False.
    ''' </summary>
    Function Verif_CantUsuarios(ByVal xusuario As String) As Boolean
        Dim comm As SqlCommand
        Dim dr As SqlDataReader
        Call Abre_Coneccion(False)
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_admin_usuarios_ChequeaCant @Cliente, @Usuario")
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Usuario", If(xusuario, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        dr = comm.ExecuteReader
        If dr.Read Then
            If VELTEVIK_CantUsuarios <= IIf(DBNull.Value.Equals(dr("CantUsuarios")), 0, dr("CantUsuarios")) Then
                Verif_CantUsuarios = False
            Else
                Verif_CantUsuarios = True
            End If
        Else
            Verif_CantUsuarios = False
        End If
        dr.Close()
        Call Cierra_Coneccion()

    End Function
    ''' <summary>
    ''' Returns False once the client already has 2 or more supervisors. With no row it returns
    ''' True.
    ''' </summary>
    Public Function Verif_CantUsuariosSuper(ByVal Supervisor As String)
        Dim comm As SqlCommand
        Dim dr As SqlDataReader
        Call Abre_Coneccion(False)
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_UsuarioSuper_ChequeaCant @Cliente")
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        dr = comm.ExecuteReader
        If dr.Read Then
            If IIf(DBNull.Value.Equals(dr("Cantsupervisores")), 0, dr("Cantsupervisores")) >= 2 Then
                Verif_CantUsuariosSuper = False
            Else
                Verif_CantUsuariosSuper = True
            End If
        Else
            Verif_CantUsuariosSuper = True
        End If
        dr.Close()
        Call Cierra_Coneccion()

    End Function
    ''' <summary>
    ''' Always returns True.
    ''' </summary>
    Function Verif_CantObras(ByVal xobra As String) As Boolean
        Verif_CantObras = True
    End Function
    ''' <summary>
    ''' Looks up an agreed price for the resource. When Precio is non-zero and the user confirms, it
    ''' returns Precio if Cantidad is 0, otherwise SubTot / Cantidad; for example, 1500 / 3 gives
    ''' 500. A result of 0 means no price was recovered, whether there was no row, the price was
    ''' zero or the user declined.
    ''' </summary>
    Function Verif_RecConvenio(ByVal xIdRec As String) As Double
        Dim comm As SqlCommand
        Dim dr As SqlDataReader
        Call Abre_Coneccion(False)
        comm = New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_compccdetalle_BuscaRecurso @Cliente, @Empresa, @IdRec")
        comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comm.Parameters.AddWithValue("@IdRec", If(xIdRec, ""))
        comm.CommandTimeout = 15000
        comm.Connection = Conn
        dr = comm.ExecuteReader
        If dr.Read Then
            If IIf(DBNull.Value.Equals(dr("Precio")), 0, dr("Precio")) <> 0 Then
                If MsgBox("Recurso con Convenio. ¿ Recuperar Precio ?", vbYesNo) = MsgBoxResult.Yes Then
                    If IIf(DBNull.Value.Equals(dr("Cantidad")), 0, dr("Cantidad")) = 0 Then
                        Verif_RecConvenio = IIf(DBNull.Value.Equals(dr("Precio")), 0, dr("Precio"))
                    Else
                        Verif_RecConvenio = IIf(DBNull.Value.Equals(dr("SubTot")), 0, dr("SubTot")) / IIf(DBNull.Value.Equals(dr("Cantidad")), 0, dr("Cantidad"))
                    End If
                Else
                    Verif_RecConvenio = 0
                End If
            Else
                Verif_RecConvenio = 0
            End If
        Else
            Verif_RecConvenio = 0
        End If
        dr.Close()
        Call Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Both encript and decrypt build Encriptacion with the same two constructor arguments, so text
    ''' produced here is meant to go back through decrypt.
    ''' </summary>
    Function encript(ByVal value As String) As String

        Dim enc As New Encriptacion("PPP", "-"c)
        Return enc.Encriptar(value)

    End Function
    Function decrypt(ByVal value As String) As String

        Dim enc As New Encriptacion("PPP", "-"c)
        Return enc.DesEncriptar(value)

    End Function
    ''' <summary>
    ''' Runs the purchase-document account procedure as a CommandType.StoredProcedure with typed
    ''' parameters. Any exception is shown in full in a MsgBox rather than passed to the caller.
    ''' </summary>
    Sub Graba_DocumentoCuentas(ByVal xidcabeza As Long)

        Try
            Abre_Coneccion(False)
            Dim lc_comm As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_compdoccabeza_GrabarCuentas", Conn)
            lc_comm.CommandType = CommandType.StoredProcedure
            lc_comm.CommandTimeout = 15000
            ' Client and company are sent as VarChar with Size 10, which limits the length of the
            ' value sent to 10 characters.
            Dim cliente As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            cliente.Value = VELTEVIK_Cliente
            lc_comm.Parameters.Add(cliente)

            Dim empresa As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            empresa.Value = VELTEVIK_Empresa
            lc_comm.Parameters.Add(empresa)

            Dim idcabeza As New SqlClient.SqlParameter("@idcabeza", SqlDbType.BigInt)
            idcabeza.Value = xidcabeza
            lc_comm.Parameters.Add(idcabeza)
            lc_comm.ExecuteReader()
            Call Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sales-document counterpart of Graba_DocumentoCuentas, with the same parameters and the same
    ''' error display.
    ''' </summary>
    Sub Graba_DocumentoCuentasV(ByVal xidcabeza As Long)

        Try
            Abre_Coneccion(False)
            Dim lc_comm As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_ventadoccabeza_GrabarCuentas", Conn)
            lc_comm.CommandType = CommandType.StoredProcedure
            lc_comm.CommandTimeout = 15000
            Dim cliente As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            cliente.Value = VELTEVIK_Cliente
            lc_comm.Parameters.Add(cliente)

            Dim empresa As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            empresa.Value = VELTEVIK_Empresa
            lc_comm.Parameters.Add(empresa)

            Dim idcabeza As New SqlClient.SqlParameter("@idcabeza", SqlDbType.BigInt)
            idcabeza.Value = xidcabeza
            lc_comm.Parameters.Add(idcabeza)
            lc_comm.ExecuteReader()
            Call Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the purchase-document total-squaring procedure for document xidcabeza, scoped by the
    ''' session client and company. Errors are shown in a MsgBox.
    ''' </summary>
    Public Sub Cuadrar_Totales_DT(ByVal xidcabeza As Long)

        Try
            Abre_Coneccion(False)
            Dim comm As New SqlClient.SqlCommand("TORVEREX_compdoccabeza_CuadrarTotales", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.CommandTimeout = 15000
            Dim cliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            cliente.Value = VELTEVIK_Cliente
            comm.Parameters.Add(cliente)
            Dim empresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            empresa.Value = VELTEVIK_Empresa
            comm.Parameters.Add(empresa)
            Dim idcabeza As New SqlClient.SqlParameter("@IdCabeza", SqlDbType.BigInt)
            idcabeza.Value = xidcabeza
            comm.Parameters.Add(idcabeza)
            comm.ExecuteReader()
            Call Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sales counterpart of Cuadrar_Totales_DT, which calls the sales total-squaring procedure with
    ''' the same three parameters.
    ''' </summary>
    Public Sub Cuadrar_Totales_DTVenta(ByVal xidcabeza As Long)

        Try
            Abre_Coneccion(False)
            Dim comm As New SqlClient.SqlCommand("TORVEREX_Ventadoccabeza_CuadrarTotales", Conn)
            comm.CommandType = CommandType.StoredProcedure
            Dim cliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            cliente.Value = VELTEVIK_Cliente
            comm.Parameters.Add(cliente)
            Dim empresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            empresa.Value = VELTEVIK_Empresa
            comm.Parameters.Add(empresa)
            Dim idcabeza As New SqlClient.SqlParameter("@IdCabeza", SqlDbType.BigInt)
            idcabeza.Value = xidcabeza
            comm.Parameters.Add(idcabeza)
            comm.ExecuteReader()
            Call Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Module
