' Edits one client administration record on a form. Activa_Campos switches panels and buttons
' between create, edit and view modes. Llena_Campos loads the record whose id is in TxtIdAdmin,
' and Grabar sends every field to a stored procedure and reads back the assigned id and number.
' The button handlers drive these steps: Nuevo clears the ids and enters create mode, and Grabar
' validates before saving, then reloads and changes mode. Lookup dialogs exchange values through
' shared module variables (VELTEVIK_AccionActual, VELTEVIK_LlaveActual*, VELTEVIK_var*), which are
' set before ShowDialog and read after it returns. Each database step opens the shared Conn with
' Abre_Coneccion and closes it with Cierra_Coneccion.
Imports Constructor.ModuloConstructor
Imports System.Data.SqlClient


Partial Public Class FormVIAdminE
    Inherits Form

#Region "Procedimientos_Locales"

    ''' <summary>
    ''' Mode selector: 1 is create, 2 is edit and 3 is view, and any other value leaves the controls
    ''' unchanged. The Valida_Usuario checks use module "M16" with action 2 for Nuevo and Notas, 3
    ''' for Editar and 4 for Eliminar.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ' In create mode the products panel stays locked, because the product editor is keyed on
        ' Val(TxtIdAdmin.Text), which is still 0 until the first save.
        If n = 1 Then   'Activa campos para Nuevo
            Me.PanelCabeza.Enabled = True
            Me.PanelEstados.Enabled = False
            Me.PanelProductos.Enabled = False
            Me.ButtonGrabar.Enabled = True
            Me.ButtonNuevo.Enabled = False
            Me.ButtonEditar.Enabled = False
            Me.ButtonEliminar.Enabled = False
            Me.ButtonEnviar.Enabled = False
            Me.ButtonNotas.Enabled = False
            Me.LblAccion.Text = "Creando..."
            Me.ButtonImportar.Enabled = True
        ElseIf n = 2 Then 'Activa campos para Editar
            Me.PanelCabeza.Enabled = True
            Me.PanelEstados.Enabled = False
            Me.PanelProductos.Enabled = True
            Me.ButtonGrabar.Enabled = True
            Me.ButtonNuevo.Enabled = Valida_Usuario("M16", 2)
            Me.ButtonEditar.Enabled = False
            Me.ButtonEliminar.Enabled = Valida_Usuario("M16", 4)
            Me.ButtonEnviar.Enabled = True
            Me.ButtonNotas.Enabled = True
            Me.LblAccion.Text = "Editando..."
            ButtonImportar.Enabled = False
        ElseIf n = 3 Then 'Activa campos para Ver
            Me.PanelCabeza.Enabled = False
            Me.PanelEstados.Enabled = False
            ' Products stay usable in view mode only when the form's current action is "Nuevo".
            Me.PanelProductos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            Me.ButtonGrabar.Enabled = False
            Me.ButtonNuevo.Enabled = Valida_Usuario("M16", 2)
            Me.ButtonEditar.Enabled = Valida_Usuario("M16", 3)
            Me.ButtonEliminar.Enabled = Valida_Usuario("M16", 4)
            Me.ButtonImportar.Enabled = False
            Me.ButtonEnviar.Enabled = False
            Me.ButtonNotas.Enabled = Valida_Usuario("M16", 2)
            Me.LblAccion.Text = "Vista"
        End If
    End Sub

    ''' <summary>
    ''' Nothing is queried when the id is 0 or not numeric (Val("abc") is 0), so ButtonNuevo can
    ''' call this safely after clearing the ids. Only the first row returned is used, and NULL
    ''' columns map to defaults: 0 for ids, "" for text, 01/01/1900 for the date.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim dts As New DataSet
        If Val(TxtIdAdmin.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = "exec TORVEREX_VIAdmin_Editar @cliente, @empresa, @IdAdmin"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        ' Val followed by CStr normalizes the id text, so " 0012" is sent as "12".
        cmd.Parameters.AddWithValue("@IdAdmin", CStr(Val(TxtIdAdmin.Text)))
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read() Then
            TxtCodProy.Text = IIf(DBNull.Value.Equals(dr("CodProy")), 0, dr("CodProy"))
            TxtNroAdmin.Text = IIf(DBNull.Value.Equals(dr("NroAdmin")), 0, dr("NroAdmin"))
            DTPFEmision.Value = IIf(DBNull.Value.Equals(dr("FEmision")), "01/01/1900", dr("FEmision"))
            TxtIdPer.Text = IIf(DBNull.Value.Equals(dr("IdPer")), 0, dr("IdPer"))
            TxtRut.Text = IIf(DBNull.Value.Equals(dr("Rut")), "", dr("Rut"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
            TxtIdContacto.Text = IIf(DBNull.Value.Equals(dr("IdContacto")), 0, dr("IdContacto"))
            TxtNombreContacto.Text = IIf(DBNull.Value.Equals(dr("NombreContacto")), "", dr("NombreContacto"))
            txtDescripcion.Text = IIf(DBNull.Value.Equals(dr("Descripcion")), "", dr("Descripcion"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(dr("Estado")), "", dr("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(dr("EstadoAprobado")), "", dr("EstadoAprobado"))
            TxtDireccion.Text = IIf(DBNull.Value.Equals(dr("Direccion")), "", dr("Direccion"))
            TxtComuna.Text = IIf(DBNull.Value.Equals(dr("Comuna")), "", dr("Comuna"))
            TxtProvincia.Text = IIf(DBNull.Value.Equals(dr("Provincia")), "", dr("Provincia"))
            TxtCelular.Text = IIf(DBNull.Value.Equals(dr("Celular")), "", dr("Celular"))
            TxtTelefono.Text = IIf(DBNull.Value.Equals(dr("Telefono")), "", dr("Telefono"))
            TxtTelefono2.Text = IIf(DBNull.Value.Equals(dr("Telefono2")), "", dr("Telefono2"))
            txtIdSucursal.Text = IIf(DBNull.Value.Equals(dr("Sucursal")), "0", dr("Sucursal"))
            TxtTipoSucursal.Text = IIf(DBNull.Value.Equals(dr("TipoSucursal")), "", dr("TipoSucursal"))
            ' Uses If rather than IIf so CDbl runs only on a non-null value. N2 formats to two
            ' decimals, so 1234.5 becomes "1,234.50" under a culture that uses comma grouping.
            ' Grabar later parses this text back with CDbl.
            TxtTotal.Text = If(DBNull.Value.Equals(dr("Total")), "0", CDbl(dr("total")).ToString("N2"))
            txtEmail.Text = IIf(DBNull.Value.Equals(dr("Email")), "", dr("Email"))
            txtGlosaPie.Text = IIf(DBNull.Value.Equals(dr("glosaPie")), "", dr("glosaPie"))
            txtMontoPie.Text = IIf(DBNull.Value.Equals(dr("montoPie")), "", dr("montoPie"))
            txtGlosaReserva.Text = IIf(DBNull.Value.Equals(dr("glosaReserva")), "", dr("glosaReserva"))
            txtMontoReserva.Text = IIf(DBNull.Value.Equals(dr("montoReserva")), "", dr("montoReserva"))
            txtIdVendedor.Text = IIf(DBNull.Value.Equals(dr("IdVendedor")), "", dr("IdVendedor"))
            txtVendedor.Text = IIf(DBNull.Value.Equals(dr("Vendedor")), "", dr("Vendedor"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Runs the same query as Llena_Campos but copies back only Estado, so every other field keeps
    ''' what the user has typed.
    ''' </summary>
    Private Sub Llena_Estados()
        Dim dts As New DataSet
        If Val(TxtIdAdmin.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = "exec TORVEREX_VIAdmin_Editar @cliente, @empresa, @IdAdmin"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@IdAdmin", CStr(Val(TxtIdAdmin.Text)))
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read() Then
            TxtEstado.Text = IIf(DBNull.Value.Equals(dr("Estado")), "", dr("Estado"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Cleared at the start of Grabar and set True only after the procedure ran and the returned id
    ''' and number were copied. ButtonGrabar_Click reads it to decide whether to run the follow-up
    ''' steps.
    ''' </summary>
    Private grabadoOk As Boolean

    Private Sub Grabar()

        grabadoOk = False
        Try
            Abre_Coneccion(False)
            ' Parameters are bound by name to the stored procedure, so the order of the Add calls
            ' below does not matter.
            Dim cmd As New SqlCommand("TORVEREX_VIAdmin_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim Idadmin As New SqlParameter("@IdAdmin", SqlDbType.BigInt)
            ' A new record is sent with id 0, and the stored id comes back through @IdAdminAct.
            Idadmin.Value = Val(TxtIdAdmin.Text)
            cmd.Parameters.Add(Idadmin)
            Dim clien As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            clien.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(clien)
            Dim empr As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            empr.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(empr)
            Dim CodProy As New SqlParameter("@CodProy", SqlDbType.VarChar, 10)
            CodProy.Value = TxtCodProy.Text
            cmd.Parameters.Add(CodProy)
            Dim NroAdmin As New SqlParameter("@NroAdmin", SqlDbType.BigInt)
            NroAdmin.Value = Val(TxtNroAdmin.Text)
            cmd.Parameters.Add(NroAdmin)
            Dim FEmision As New SqlParameter("@FEmision", SqlDbType.VarChar, 10)
            FEmision.Value = DTPFEmision.Value
            cmd.Parameters.Add(FEmision)
            Dim IdPer As New SqlParameter("@IdPer", SqlDbType.BigInt)
            IdPer.Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add(IdPer)
            Dim Rut As New SqlParameter("@Rut", SqlDbType.VarChar, 10)
            Rut.Value = TxtRut.Text
            cmd.Parameters.Add(Rut)
            Dim IdContacto As New SqlParameter("@IdContacto", SqlDbType.BigInt)
            IdContacto.Value = Val(TxtIdContacto.Text)
            cmd.Parameters.Add(IdContacto)
            Dim IdSucursal As New SqlParameter("@IdSucursal", SqlDbType.BigInt)
            IdSucursal.Value = Val(txtIdSucursal.Text)
            cmd.Parameters.Add(IdSucursal)
            Dim Glosa As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            Glosa.Value = txtDescripcion.Text
            cmd.Parameters.Add(Glosa)
            Dim Estado As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            Estado.Value = TxtEstado.Text
            cmd.Parameters.Add(Estado)
            Dim EstadoAprobado As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            EstadoAprobado.Value = TxtEstadoAprobado.Text
            cmd.Parameters.Add(EstadoAprobado)
            Dim total As New SqlParameter("@total", SqlDbType.Money)
            ' Parses the N2 text shown by Llena_Campos. A blank total raises an exception that the
            ' Catch below reports.
            total.Value = CDbl(TxtTotal.Text)
            cmd.Parameters.Add(total)
            Dim totalPie As New SqlParameter("@totalPie", SqlDbType.Money)
            ' A blank down-payment or reservation amount is sent as 0. Non-numeric text throws
            ' into the Catch.
            totalPie.Value = If(txtMontoPie.Text = "", 0, CDbl(txtMontoPie.Text))
            cmd.Parameters.Add(totalPie)
            Dim totalReserva As New SqlParameter("@totalReserva", SqlDbType.Money)
            totalReserva.Value = If(txtMontoReserva.Text = "", 0, CDbl(txtMontoReserva.Text))
            cmd.Parameters.Add(totalReserva)
            Dim meson As New SqlParameter("@IdVendedor", SqlDbType.BigInt)
            meson.Value = Val(txtIdVendedor.Text)
            cmd.Parameters.Add(meson)
            Dim IdAdminAct As New SqlParameter("@IdAdminAct", SqlDbType.BigInt)
            ' Filled by the procedure with the record's id and number, which are copied to the
            ' text boxes after execution.
            IdAdminAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(IdAdminAct)
            Dim NroAdminAct As New SqlParameter("@NroAdminAct", SqlDbType.BigInt)
            NroAdminAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(NroAdminAct)
            Dim usu As New SqlParameter("@usuario", SqlDbType.VarChar, 20)
            usu.Value = VELTEVIK_Usuario
            cmd.Parameters.Add(usu)
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            Cierra_Coneccion()

            ' Once this id is non-zero, the next Grabar sends it instead of 0 for the same record.
            TxtIdAdmin.Text = IdAdminAct.Value
            TxtNroAdmin.Text = NroAdminAct.Value
            grabadoOk = True
            ' Reloads from the database so the form shows stored values, including the formatted
            ' total. A new record then moves to edit mode so products can be added, and an edited
            ' one returns to view mode.
            Llena_Campos()
            If MOD_AccionActual = "Nuevo" Then
                Activa_Campos(2)
            Else
                Activa_Campos(3)
            End If
        Catch ex As Exception
            ' Any failure shows the full exception text. grabadoOk stays False, so the caller
            ' skips the product total and the audit note.
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Botones"

    ''' <summary>
    ''' Both checks always run, so a user missing both a project and a client sees two messages
    ''' before anything is saved.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim ok As Boolean = True
        If TxtCodProy.Text = "" Then
            ok = False
            MsgBox("Debe agregar Proyecto.")
        End If
        If Val(TxtIdPer.Text) = 0 Then
            ok = False
            MsgBox("Debe agregar Cliente.")
        End If
        If ok Then
            Grabar()
            If grabadoOk Then
                ' Runs only after a successful save, so the product total and the audit note use
                ' the id that Grabar returned.
                totalproductos()
                Graba_Notas("AdminCliente", Val(TxtIdAdmin.Text), "Graba", "Graba Administración Clientes Nº" & TxtNroAdmin.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ids are zeroed first, so Llena_Campos returns without querying and BuscarGrillaProductos
    ''' runs against id 0.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        TxtIdAdmin.Text = 0
        TxtNroAdmin.Text = 0
        Inicia_campos()
        Llena_Campos()
        BuscarGrillaProductos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' A document whose approval state equals aEstadoAprobado(2) cannot enter edit mode until
        ' that state changes.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
        Else
            Activa_Campos(2)
            ' "Desistido" records can still be edited in the header, but product add and edit
            ' buttons are turned off after Activa_Campos has set up the mode.
            If TxtEstado.Text = "Desistido" Then
                ButtonProdNueva.Enabled = False
                ButtonProdEditar.Enabled = False
            End If
        End If
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        Else
            ' Control_Eliminacion returning "No" blocks the delete. Any other value lets it
            ' proceed.
            If Control_Eliminacion(XIdTipodesde, Val(TxtIdAdmin.Text)) = "No" Then
                MsgBox("El registro esta en uso. No se puede eliminar. Está presente en un proyecto.")
            Else
                Try
                    Abre_Coneccion(False)
                    Dim cmd As New SqlCommand("TORVEREX_VIAdmin_Eliminar", Conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    Dim Idadmin As New SqlParameter("@IdAdmin", SqlDbType.BigInt)
                    Idadmin.Value = Val(TxtIdAdmin.Text)
                    cmd.Parameters.Add(Idadmin)
                    Dim dr As SqlDataReader = cmd.ExecuteReader()
                    Cierra_Coneccion()
                    ' The note uses the id and number still shown in the text boxes, which are
                    ' read before the form closes.
                    Graba_Notas("AdminCliente", Val(TxtIdAdmin.Text), "Eliminar", "Eliminar AdminCliente Nº" & TxtNroAdmin.Text)
                    Me.Close()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' The audit dialog receives the key "AdminCliente" and the record id, the same key Graba_Notas
    ''' uses when saving or deleting.
    ''' </summary>
    Private Sub ButtonNotas_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        'Llena la ventana de  notas y auditoria
        Dim f As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "AdminCliente"
        VELTEVIK_LlaveActual2 = Val(TxtIdAdmin.Text)
        VELTEVIK_LlaveActual3 = "" : VELTEVIK_LlaveActual4 = ""
        f.ShowDialog()
    End Sub

    Private Sub ButtonAyudaProy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaProy.Click
        Dim f As New FormVIProyectoB
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = 0
        f.ShowDialog()
        ' The chosen project code is read from VELTEVIK_varstr2 after the modal dialog closes.
        TxtCodProy.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' The current Rut is passed in VELTEVIK_LlaveActual3 so the person search can start from it.
    ''' </summary>
    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim f As New FormBPersonas
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        f.ShowDialog()
        ' The person dialog returns its choice in VELTEVIK_varnum1, VELTEVIK_varstr1 and VELTEVIK_varstr2.
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' The product editor gets the client name, the record id, XIdTipodesde and VELTEVIK_Proyecto
    ''' through shared variables before opening in "Nuevo" mode.
    ''' </summary>
    Private Sub ButtonProdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        VELTEVIK_varstr10 = TxtNombre.Text
        Dim f As New FormVIProductosEEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = Val(TxtIdAdmin.Text)
        VELTEVIK_LlaveActual3 = XIdTipodesde
        VELTEVIK_LlaveActual4 = VELTEVIK_Proyecto
        f.ShowDialog()
    End Sub

    Private Sub ButtonAyudaAtencion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAtencion.Click
        Dim f As New FormBContactos
        ' VELTEVIK_varnum1 and VELTEVIK_varstr1 are cleared first. If the dialog is closed without a choice,
        ' the contact name comes back empty and the check below fires, instead of reusing an
        ' earlier dialog's result.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        ' The contact search is scoped by the selected person's id and name, so a client should be
        ' chosen before opening it.
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtIdContacto.Text = VELTEVIK_varnum1
        TxtNombreContacto.Text = VELTEVIK_varstr1
        TxtTelefono.Text = VELTEVIK_varstr2
        TxtTelefono2.Text = VELTEVIK_varstr3
        txtEmail.Text = VELTEVIK_varstr4
        TxtCelular.Text = VELTEVIK_varstr5
        ' With no contact chosen, the contact phone and address fields are emptied and the contact
        ' id is reset to 0. The email field keeps what the dialog returned.
        If TxtNombreContacto.Text = "" Then
            MsgBox("Debe Seleccionar un Contacto")
            TxtNombreContacto.Text = ""
            TxtTelefono.Text = ""
            TxtTelefono2.Text = ""
            TxtCelular.Text = ""
            TxtDireccion.Text = ""
            TxtComuna.Text = ""
            TxtProvincia.Text = ""
            TxtIdContacto.Text = 0
        End If
    End Sub

    Private Sub ButtonModifCliente_Click(sender As System.Object, e As System.EventArgs) Handles ButtonModifCliente.Click
        Editar("Editar")
    End Sub

    ''' <summary>
    ''' Acts only when Param is "Editar" and a Rut is present. The person id is passed both as
    ''' VELTEVIK_LlaveActual and as KeyBuscar.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim f As New FormEPersonas
        If TxtRut.Text <> "" Then
            If Param = "Editar" Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = TxtIdPer.Text
                VELTEVIK_LlaveActual2 = ""
                KeyBuscar = TxtIdPer.Text
                f.ShowDialog()
            End If
        Else
            MsgBox("Debe Seleccionar un Cliente")
        End If
    End Sub

#End Region

End Class
