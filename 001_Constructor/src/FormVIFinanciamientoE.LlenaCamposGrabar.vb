' Edits one financing header tied to an admin record: the form reads the globals the caller set,
' resets the fields, fills the bank and financing-type lists, loads any saved header, then picks a
' button mode through Activa_Campos. Grabar sends the header to a stored procedure, takes back its
' id and number through output parameters, and reloads the form from the database. Sending checks
' the balance, records approvers and state changes, and then saves. XGrabaOk is set by Grabar and
' read by both button handlers, and MOD_AccionActual decides the mode after a save. Option Compare
' Text makes every string comparison here case-insensitive, including the "Nuevo" and
' "Financiamiento" checks and the state comparisons.
Option Compare Text

Partial Public Class FormVIFinanciamientoE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' False from the start of each Grabar call; it becomes True only after the save, the reload
    ''' and the mode switch have all finished, so any exception leaves it False.
    ''' </summary>
    Private XGrabaOk As Boolean

    ''' <summary>
    ''' Reads the VELTEVIK_ globals the caller set before opening the form. Inicia_campos must run before
    ''' Llena_Campos, because the loaded header overwrites the defaults.
    ''' </summary>
    Private Sub FormVIFinanciamientoE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Activa_Campos and Grabar read this later to decide whether the detail panel stays open
        ' and which mode follows a save.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdAdmin.Text = VELTEVIK_LlaveActual8
        XIdTipodesde = VELTEVIK_LlaveActual2
        TxtNombre.Text = VELTEVIK_LlaveActual3
        TxtIdPer.Text = VELTEVIK_LlaveActual4
        TxtRut.Text = VELTEVIK_LlaveActual5
        TxtNroAdmin.Text = VELTEVIK_LlaveActual9
        ' A non-numeric VELTEVIK_varnum1 becomes 0. The send check at ButtonEnviar is then skipped.
        txttotalNegocio.Text = CDbl(IIf(IsNumeric(VELTEVIK_varnum1), VELTEVIK_varnum1, 0))
        KeyBuscar = 0
        KeyBuscar1 = 0

        Inicia_campos()
        Llena_TipoFinanciamiento()
        Llena_Campos()
        Llena_Detalle()
        totalPagado()
        xidfinanciamiento = 0
        xIddetFinanciamiento = 0
        ' Llena_Campos leaves this id at Inicia_campos' 0 unless a saved header was found, so a
        ' nonzero id opens the form in view mode and 0 opens it in create mode.
        If Val(TxtIdFinanciamiento.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    Private Sub Inicia_campos()
        TxtIdTesoreria.Text = 0
        TxtIdFinanciamiento.Text = 0
        TxtNombreProy.Text = VELTEVIK_Proyecto
        txtCodProy.Text = VELTEVIK_Proyecto
        TxtIdDocumento.Text = 0
        txtNotas.Text = ""
        TxtIdContacto.Text = 0
        TxtEstado.Text = aEstadoDoc(1)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtTotalufs.Text = 0
        totalUF.Text = 0
        txtTotalPesos.Text = 0
        TxtSaldoNegocio.Text = 0
        TxtMontoPagado.Text = 0


        ' With Option Compare Text this also matches "FINANCIAMIENTO" or "financiamiento".
        If XIdTipodesde = "Financiamiento" Then ButtonNuevo.Visible = False

        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False

        PanelGenerarCuotas.Visible = False
        XMonedaProyecto = ""

        Llena_Banco()

        If VELTEVIK_Pais.ToUpper = "PERU" Then
            Label25.Text = "Monto Adelanto"
        End If

    End Sub


    ''' <summary>
    ''' Sets which panels and buttons are usable: 1 is create, 2 is edit and 3 is view. Any other
    ''' value changes nothing.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then ' Busqueda sin Valor en Campo Clave

            ' With no saved header there is no financing id yet, so the detail panel and every
            ' id-dependent button stay off and only saving is allowed.
            PanelDetalle.Enabled = False
            PanelCabeza.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonEnviar.Enabled = False
            ButtonNotas.Enabled = False
            btnGenerarCuotas.Enabled = False
            ButtonDetalleTesoeria.Enabled = False
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then ' Modifica o Inserta

            PanelCabeza.Enabled = True
            PanelDetalle.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = True
            ButtonEnviar.Enabled = True
            ButtonNotas.Enabled = True
            btnGenerarCuotas.Enabled = True
            ButtonDetalleTesoeria.Enabled = True
            LblAccion.Text = "Editando..."


        ElseIf n = 3 Then ' Posicionado en Registro

            PanelCabeza.Enabled = False
            ' In view mode the header is locked, but detail lines can still be entered while the
            ' caller's action is "Nuevo".
            PanelDetalle.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False) - 1
            ButtonEliminar.Enabled = True
            ButtonEnviar.Enabled = True
            ButtonNotas.Enabled = True
            btnGenerarCuotas.Enabled = True
            ButtonDetalleTesoeria.Enabled = True
            LblAccion.Text = "Vista"

        End If


    End Sub

    ''' <summary>
    ''' Loads the bank list for the current client and company into ComboBanco, opening and closing
    ''' the shared connection around the query.
    ''' </summary>
    Private Sub Llena_Banco()

        Dim dsEntBanco As New DataSet
        Dim daEntBanco As SqlClient.SqlDataAdapter
        Dim selectEntBanco As String

        selectEntBanco = "exec TORVEREX_Glosa_Bancos @cliente, @empresa"
        Abre_Coneccion(False)
        daEntBanco = New SqlClient.SqlDataAdapter(selectEntBanco, Conn)
        daEntBanco.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        daEntBanco.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        daEntBanco.Fill(dsEntBanco, "personal")
        ' The binding is removed before Items.Clear, because WinForms rejects changes to Items
        ' while a DataSource is set.
        ComboBanco.DataSource = Nothing
        ComboBanco.Items.Clear()
        ComboBanco.DataSource = dsEntBanco.Tables("personal")
        ComboBanco.DisplayMember = "Nombre"
        ' Display and value are both the name column, so SelectedValue holds the bank name, not an
        ' id.
        ComboBanco.ValueMember = "Nombre"
        Cierra_Coneccion()


    End Sub

    ''' <summary>
    ''' Loads the saved header for the admin id; an empty or non-numeric id gives Val 0, and then no
    ''' query runs.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim ds As New DataSet
        If Val(TxtIdAdmin.Text) <> 0 Then
            Abre_Coneccion(False)

            Dim cmdcabeza As New SqlClient.SqlCommand
            cmdcabeza.CommandText = "exec TORVEREX_VIFinanciamientoCab_Editar @cliente, @empresa, @idadmin"
            cmdcabeza.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            cmdcabeza.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            cmdcabeza.Parameters.AddWithValue("@idadmin", CStr(Val(TxtIdAdmin.Text)))
            cmdcabeza.Connection = Conn
            Dim drcabeza As SqlClient.SqlDataReader = cmdcabeza.ExecuteReader()

            ' If no row comes back, every field keeps the defaults set by Inicia_campos.
            If drcabeza.Read() Then
                TxtIdFinanciamiento.Text = IIf(IsDBNull(drcabeza("IdFinanciamiento")), 0, drcabeza("IdFinanciamiento"))
                TxtIdAdmin.Text = IIf(IsDBNull(drcabeza("IdAdmin")), 0, drcabeza("IdAdmin"))
                txtNotas.Text = IIf(IsDBNull(drcabeza("Notas")), 0, drcabeza("Notas"))
                DTPFEmision.Text = IIf(IsDBNull(drcabeza("FEmision")), 0, drcabeza("FEmision"))
                TxtNombreProy.Text = IIf(IsDBNull(drcabeza("NombreProy")), 0, drcabeza("CodProy"))
                txtCodProy.Text = IIf(IsDBNull(drcabeza("CodProy")), 0, drcabeza("CodProy"))
                TxtIdPer.Text = IIf(IsDBNull(drcabeza("IdPer")), 0, drcabeza("IdPer"))
                TxtNroFinanciamiento.Text = IIf(IsDBNull(drcabeza("NroFinanciamiento")), 0, drcabeza("NroFinanciamiento"))
                TxtEstado.Text = IIf(IsDBNull(drcabeza("Estado")), "", drcabeza("Estado"))
                TxtEstadoAprobado.Text = IIf(IsDBNull(drcabeza("EstadoAprobado")), "", drcabeza("EstadoAprobado"))
                TxtTotalufs.Text = IIf(IsDBNull(drcabeza("totalContrato")), 0, drcabeza("totalContrato"))
                ' The balance is the business total minus the contract total, and it uses the raw
                ' contract value before the N2 formatting below. For example, 1500 − 1200 gives
                ' 300, which is then shown as 300.00 with the current culture's separators.
                TxtSaldoNegocio.Text = (txttotalNegocio.Text) - TxtTotalufs.Text
                txtTotalPesos.Text = IIf(IsDBNull(drcabeza("totalsaldo")), 0, drcabeza("totalsaldo"))
                XMonedaProyecto = IIf(IsDBNull(drcabeza("moneda")), "", drcabeza("moneda"))
                TxtTotalufs.Text = CDbl(TxtTotalufs.Text).ToString("N2")
                ' On a second load after a save, the business total is already N2 text, and CDbl
                ' parses it back under the same culture before it is formatted again.
                txttotalNegocio.Text = CDbl(txttotalNegocio.Text).ToString("N2")
                TxtSaldoNegocio.Text = CDbl(TxtSaldoNegocio.Text).ToString("N2")
                txtTotalPesos.Text = CDbl(txtTotalPesos.Text).ToString("N2")

            End If
            drcabeza.Close()

            Cierra_Coneccion()
        Else
            DGVParametros.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Saves the header through TORVEREX_VIFinanciamientoCab_Grabar, with every value taken from
    ''' the form's fields and globals.
    ''' </summary>
    Private Sub Grabar()

        XGrabaOk = False
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_VIFinanciamientoCab_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim paramIdFinanciamiento As New SqlClient.SqlParameter("@IdFinanciamiento", SqlDbType.BigInt)
            paramIdFinanciamiento.Value = Val(TxtIdFinanciamiento.Text)
            cmd.Parameters.Add(paramIdFinanciamiento)

            Dim paramCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            paramCliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(paramCliente)

            Dim paramEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            paramEmpresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(paramEmpresa)

            Dim paramCodProy As New SqlClient.SqlParameter("@CodProy", SqlDbType.VarChar, 10)
            paramCodProy.Value = VELTEVIK_Proyecto
            cmd.Parameters.Add(paramCodProy)

            Dim paramFEmision As New SqlClient.SqlParameter("@FEmision", SqlDbType.VarChar, 10)
            paramFEmision.Value = DTPFEmision.Value
            cmd.Parameters.Add(paramFEmision)

            Dim paramNotas As New SqlClient.SqlParameter("@Notas", SqlDbType.VarChar, 100)
            paramNotas.Value = txtNotas.Text
            cmd.Parameters.Add(paramNotas)

            Dim paramEstado As New SqlClient.SqlParameter("@Estado", SqlDbType.VarChar, 20)
            paramEstado.Value = TxtEstado.Text
            cmd.Parameters.Add(paramEstado)

            Dim paramEstadoAprobado As New SqlClient.SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            paramEstadoAprobado.Value = TxtEstadoAprobado.Text
            cmd.Parameters.Add(paramEstadoAprobado)

            Dim paramtotalContrato As New SqlClient.SqlParameter("@totalContrato", SqlDbType.BigInt)
            paramtotalContrato.Value = CDbl(TxtTotalufs.Text)
            cmd.Parameters.Add(paramtotalContrato)

            Dim paramtotalAbonado As New SqlClient.SqlParameter("@totalAbonado", SqlDbType.BigInt)
            paramtotalAbonado.Value = CDbl(Txt_totalpagado.Text)
            cmd.Parameters.Add(paramtotalAbonado)

            Dim paramtotalsaldo As New SqlClient.SqlParameter("@TotalSaldo", SqlDbType.BigInt)
            paramtotalsaldo.Value = CDbl(txtTotalPesos.Text)
            cmd.Parameters.Add(paramtotalsaldo)

            Dim paramIdadmin As New SqlClient.SqlParameter("@idadmin", SqlDbType.BigInt)
            paramIdadmin.Value = Val(TxtIdAdmin.Text)
            cmd.Parameters.Add(paramIdadmin)

            Dim paramIdPer As New SqlClient.SqlParameter("@IdPer", SqlDbType.BigInt)
            paramIdPer.Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add(paramIdPer)

            Dim paramNroFinanciamiento As New SqlClient.SqlParameter("@NroFinanciamiento", SqlDbType.BigInt)
            paramNroFinanciamiento.Value = Val(TxtNroFinanciamiento.Text)
            cmd.Parameters.Add(paramNroFinanciamiento)

            ' The procedure returns the id and number through these two output parameters, and
            ' they are written back into the text boxes after it runs.
            Dim paramIdFinanciamientoAct As New SqlClient.SqlParameter("@IdFinanciamientoAct", SqlDbType.BigInt)
            paramIdFinanciamientoAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(paramIdFinanciamientoAct)

            Dim paramNroFinanciamientoAct As New SqlClient.SqlParameter("@NroFinanciamientoAct", SqlDbType.BigInt)
            paramNroFinanciamientoAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(paramNroFinanciamientoAct)

            cmd.ExecuteReader()
            Cierra_Coneccion()

            TxtIdFinanciamiento.Text = paramIdFinanciamientoAct.Value
            TxtNroFinanciamiento.Text = paramNroFinanciamientoAct.Value
            ' The reload runs by TxtIdAdmin and refreshes the balance, the totals and the
            ' formatting from what the database now holds.
            Llena_Campos()
            totalPagado()

            ' A new document stays editable after its first save so detail lines can be added; an
            ' existing one goes back to view mode.
            If MOD_AccionActual = "Nuevo" Then
                Activa_Campos(2)
            Else
                Activa_Campos(3)
            End If
            XGrabaOk = True

        Catch ex As Exception
            ' Errors are shown but not rethrown. Callers check XGrabaOk to stop after a
            ' failed save.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sending has a fixed order: recompute the paid total, check the balance, record the
    ''' approvers, move the document state, save, and then add a note.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        totalPagado()

        ' Both conditions are always evaluated, because And does not short-circuit. For example, a
        ' business total of 1000 with a contract of 800 leaves a balance of 200, and the send is
        ' refused.
        If (CDbl(txttotalNegocio.Text) > 0 And CDbl(TxtSaldoNegocio.Text) <> 0) Then
            MsgBox("Aún existe Saldo por financiar. No se puede enviar.")
            Return
        End If

        ' Index 2 of aEstadoAprobado is the approved state; an approved document must be
        ' unapproved before it is sent again, and the same index blocks ButtonEditar.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            Lee_Aprobadores_Mail(txtCodProy.Text, XIdTipodesde, XIdTipodesde, TxtNroFinanciamiento.Text, 0)
            Graba_Aprobadores(txtCodProy.Text, XIdTipodesde, Val(TxtIdFinanciamiento.Text), 0)
            TxtEstadoAprobado.Text = aEstadoAprobado(1)
            If Llena_EstadoAprobado(txtCodProy.Text, XIdTipodesde) <> aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If

            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If
        ' Only a document in aEstadoDoc(0) moves to aEstadoDoc(1) and has that change recorded;
        ' Inicia_campos already starts new headers at index 1.
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados(XIdTipodesde, Val(TxtIdFinanciamiento.Text), "Estado", TxtEstado.Text)
        End If

        ' The save runs after both state fields change, so the new states are written with the
        ' header.
        Grabar()
        ' A failed save ends the send here, so no "Enviar" note is recorded and no completion
        ' message is shown.
        If Not XGrabaOk Then Exit Sub
        Graba_Notas(XIdTipodesde, Val(TxtIdFinanciamiento.Text), "Enviar", "Envia Mail Aprobadores Reserva Nº" & TxtIdFinanciamiento.Text)
        MsgBox("Proceso terminado.")
    End Sub

    ''' <summary>
    ''' Fills the financing-type combo for the current project, which is passed as both project
    ''' parameters.
    ''' </summary>
    Private Sub Llena_TipoFinanciamiento()

        Abre_Coneccion(False)
        Dim dt As New DataTable
        ' The display column is declared as String before the fill, and the data from the query
        ' goes into it.
        dt.Columns.Add("NombreFinanciamiento", GetType(String))
        Dim select0 As String = "exec TORVEREX_VIFinanciamiento_Buscar @cliente, @empresa, @proyecto1, @proyecto2"

        Dim da0 As New SqlClient.SqlDataAdapter(select0, Conn)
        da0.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        da0.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        da0.SelectCommand.Parameters.AddWithValue("@proyecto1", If(VELTEVIK_Proyecto, ""))
        da0.SelectCommand.Parameters.AddWithValue("@proyecto2", If(VELTEVIK_Proyecto, ""))
        da0.Fill(dt)
        ' An empty result leaves the combo with its earlier binding; otherwise the first type is
        ' selected.
        If dt.Rows.Count > 0 Then
            comboTipoFinanciamiento.DataSource = dt
            comboTipoFinanciamiento.DisplayMember = "NombreFinanciamiento"
            comboTipoFinanciamiento.ValueMember = "NombreFinanciamiento"
            comboTipoFinanciamiento.SelectedIndex = 0
        End If

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Both checks run before anything is saved, so a missing project and a missing client each
    ''' show their own message.
    ''' </summary>
    Private Sub ButtonGrabar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim xVerifica As Boolean = True

        If TxtNombreProy.Text = "" Then
            xVerifica = False
            MsgBox("Debe agregar Proyecto.")
        End If

        If Val(TxtIdPer.Text) = 0 Then
            xVerifica = False
            MsgBox("Debe agregar Cliente.")
        End If

        If xVerifica Then

            Grabar()
            ' The note and the switch to view mode happen only after a successful save.
            If XGrabaOk Then
                Graba_Notas(XIdTipodesde, Val(TxtIdFinanciamiento.Text), "Graba", "Graba Financiamiento Nº" & TxtIdFinanciamiento.Text)
                ' View mode here replaces the edit mode that Grabar sets for "Nuevo", so after
                ' this button the header is always locked.
                Activa_Campos(3)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inicia_campos does not clear TxtIdAdmin, so Llena_Campos reloads the header for that admin
    ''' id if it is nonzero, and the form is then set to create mode anyway.
    ''' </summary>
    Private Sub ButtonNuevo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click

        TxtIdFinanciamiento.Text = 0
        TxtIdTesoreria.Text = 0
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)

    End Sub

    Private Sub ButtonEditar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' An approved document cannot be edited until it is unapproved; any other state opens both
        ' panels through mode 2.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If


        Activa_Campos(2)
    End Sub

End Class
