' Maintains one supplier advance document: its header record, the list of documents it applies to,
' its approval workflow, notes, attachments and two printed reports, all through stored procedures
' on the shared connection Conn. Loading copies the caller's action and key, resets the fields
' with Inicia_campos, reads the header and grid with Llena_Campos and Llena_Detalle, then sets the
' mode with Activa_Campos. Saves go through Grabar, which writes every header field and reads back
' the id and number the database assigns. Keys move to and from the dialogs this form opens
' through the public VELTEVIK_ globals, which each handler sets just before ShowDialog and reads
' just after it returns. Each detail change is followed by the same steps: recompute totals with
' Suma, reload, and drop a pending approval back to its initial state.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormEDocAnticipo
    ''' <summary>
    ''' Holds "Nuevo" or "Editar". It is copied from VELTEVIK_AccionActual at load and set here by
    ''' the buttons. It decides whether a save logs a creation or a modification, and whether the
    ''' detail panel opens in view mode.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' IdAnticipoDet of the detail line last edited or deleted. When it is nonzero, Llena_Detalle
    ''' moves the grid back to that row after each reload. Load sets it to 0, so the first fill
    ''' selects nothing.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Flag checked after each detail add, edit or delete. While it is True, a "Modif.Doc." note is
    ''' written and the flag is cleared. A successful line delete sets it.
    ''' </summary>
    Public WModif_Detalle As Boolean
#Region "Procedimientos y funciones"
    '--------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '-------------------------------------------------------------- Inicio rutinas varias ---------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Inicia_campos()
        ' Resets the header to the defaults for a new document. The obra and both dates come from
        ' the global selection, ids and amounts become 0, and both state boxes take the first
        ' entry of their arrays. The blank set on ComboTipo.Text is replaced when SelectedIndex is
        ' set to 0 further down.
        TxtNroAnticipo.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFecha.Value = VELTEVIK_Fecha
        DTPFechaPago.Value = VELTEVIK_Fecha
        TxtRutResponsable.Text = ""
        TxtIdResponsable.Text = 0
        TxtResponsable.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtDescripcion.Text = ""
        ComboTipo.Text = ""
        TxtIdNumero.Text = 0
        TxtNumero.Text = 0
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtMontoPendiente.Text = 0
        TxtMontoAnticipo.Text = 0
        TxtMontoPagado.Text = 0
        ' The items are cleared before adding, because this runs on load and again on each Nuevo.
        ' Without the clear, the two type entries would pile up as duplicates.
        ComboTipo.Items.Clear()
        ComboTipo.Items.Add(aTipoDocAnticipo(0))
        ComboTipo.Items.Add(aTipoDocAnticipo(1))
        ComboTipo.SelectedIndex = 0
        '
        DGVAplicar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Single full-row selection lets CurrentCell.RowIndex identify exactly one detail line for
        ' the edit and delete buttons.
        DGVAplicar.MultiSelect = False
        '
        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub
    ''' <summary>
    ''' n picks the mode: 1 creates, 2 edits, 3 views. Rights come from Valida_Usuario("F26",
    ''' level): level 2 gates Nuevo, 3 gates Editar and Enviar, and 4 gates Eliminar. Create mode
    ''' disables the detail panel, printing, notes and attachments, because the record has no id
    ''' until the first save. Any other n changes only ButtonAprobado.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then 'Nuevo
            ComboTipo.Enabled = True
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonImprimir1.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then 'Edit
            ComboTipo.Enabled = False
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("F26", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("F26", 4)
            ButtonImprimir.Enabled = True
            ButtonImprimir1.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then 'Visualizacion
            ComboTipo.Enabled = False
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' Trace: a first save from create mode calls Grabar, which calls Activa_Campos(3)
            ' while MOD_AccionActual is still "Nuevo", so the detail panel opens.
            ' ButtonGrabar_Click then switches to "Editar". After that, a view entered from a
            ' later save keeps the panel closed.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("F26", 2)
            ButtonEditar.Enabled = Valida_Usuario("F26", 3)
            ButtonEliminar.Enabled = Valida_Usuario("F26", 4)
            ButtonImprimir.Enabled = True
            ButtonImprimir1.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario("F26", 3)
            LblAccion.Text = "Vista"
        End If
        ' The approval button is usable once the approval state has left its initial value, for
        ' example after Enviar.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = True
        Else
            ButtonAprobado.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Reads the header row for the id in TxtIdAnticipo through docanticipo_editar. If no row comes
    ''' back, the fields keep the values Inicia_campos set. It then calls Llena_Detalle, so one call
    ''' refreshes both header and grid.
    ''' </summary>
    Private Sub Llena_Campos()
        '
        Abre_Coneccion(False)
        Dim command As SqlClient.SqlCommand
        command = New SqlClient.SqlCommand
        command.CommandText = "exec TORVEREX_docanticipo_editar @cliente,@empresa,@idanticipo"
        command.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        command.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        ' Val turns empty or non-numeric text into 0, so a blank id box queries id 0.
        command.Parameters.AddWithValue("@idanticipo", Val(TxtIdAnticipo.Text))
        command.Connection = Conn
        '
        Dim ResultadoEdicion As SqlClient.SqlDataReader
        ResultadoEdicion = command.ExecuteReader
        If ResultadoEdicion.Read Then
            ' Each column maps DBNull to a default before it reaches the control. IIf evaluates
            ' both branches, which is harmless here because both are plain reads from the same
            ' row.
            TxtObra.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Obra")) = True, "", ResultadoEdicion.Item("Obra"))
            TxtNroAnticipo.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("NroAnticipo")) = True, "0", ResultadoEdicion.Item("NroAnticipo"))
            ' A null date is replaced by the text "01/01/1900", which is converted to a Date when
            ' assigned to the picker's Value.
            DTPFecha.Value = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Fecha")) = True, "01/01/1900", ResultadoEdicion.Item("Fecha"))
            DTPFechaPago.Value = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("FechaPago")) = True, "01/01/1900", ResultadoEdicion.Item("FechaPago"))
            TxtRutResponsable.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("RutResponsable")) = True, "", ResultadoEdicion.Item("RutResponsable"))
            TxtDescripcion.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Descripcion")) = True, "", ResultadoEdicion.Item("Descripcion"))
            TxtIdPer.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("IdPer")) = True, "", ResultadoEdicion.Item("IdPer"))
            TxtRut.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Rut")) = True, "", ResultadoEdicion.Item("Rut"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Nombre")) = True, "", ResultadoEdicion.Item("Nombre"))
            TxtIdResponsable.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("IdResponsable")) = True, "", ResultadoEdicion.Item("IdResponsable"))
            TxtResponsable.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Responsable")) = True, "", ResultadoEdicion.Item("Responsable"))
            TxtIdNumero.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("IdNumero")) = True, "", ResultadoEdicion.Item("IdNumero"))
            TxtNumero.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Numero")) = True, "", ResultadoEdicion.Item("Numero"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Estado")) = True, "", ResultadoEdicion.Item("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("EstadoAprobado")) = True, "", ResultadoEdicion.Item("EstadoAprobado"))
            TxtMontoPendiente.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("MontoPendiente")) = True, "", ResultadoEdicion.Item("MontoPendiente"))
            TxtMontoAnticipo.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("MontoAnticipo")) = True, "", ResultadoEdicion.Item("MontoAnticipo"))
            TxtMontoPagado.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("MontoPagado")) = True, "", ResultadoEdicion.Item("MontoPagado"))
            ComboTipo.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Tipo")) = True, "", ResultadoEdicion.Item("Tipo"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Notas")) = True, "", ResultadoEdicion.Item("Notas"))
            '
            TxtMontoPendiente.Text = CDbl(TxtMontoPendiente.Text).ToString("N2")
            TxtMontoAnticipo.Text = CDbl(TxtMontoAnticipo.Text).ToString("N2")
            TxtMontoPagado.Text = CDbl(TxtMontoPagado.Text).ToString("N2")
        End If
        ' The reader is closed before the connection is released and before Llena_Detalle opens it
        ' again for the grid query.
        ResultadoEdicion.Close()
        Cierra_Coneccion()
        '
        Llena_Detalle()
        '
    End Sub
    ''' <summary>
    ''' Fills a DataTable from docanticipodet_buscar for the current advance id. With KeyBuscar at
    ''' 0, the grid is bound straight to the table. Otherwise it is bound through the BindingSource,
    ''' positioned on the row whose IdAnticipoDet equals KeyBuscar, and scrolled there.
    ''' </summary>
    Private Sub Llena_Detalle()
        '
        Abre_Coneccion(False)
        Dim sqlDa1 As New SqlClient.SqlDataAdapter("exec TORVEREX_docanticipodet_buscar @cliente,@empresa,@idanticipo", Conn)
        sqlDa1.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        sqlDa1.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        sqlDa1.SelectCommand.Parameters.AddWithValue("@idanticipo", Val(TxtIdAnticipo.Text))
        Dim sqlDt1 As New DataTable
        Dim sqlBs1 As New BindingSource
        sqlDa1.Fill(sqlDt1)
        sqlBs1.DataSource = sqlDt1
        ' Passing the BindingSource's DataSource gives the grid the DataTable itself, not the
        ' BindingSource.
        DGVAplicar.DataSource = sqlBs1.DataSource
        Cierra_Coneccion()
        '
        If KeyBuscar <> 0 Then
            Dim i As Integer
            ' Find returns -1 when no row has that key, for example after that line was deleted.
            ' The scroll below is then skipped.
            i = sqlBs1.Find("IdAnticipoDet", KeyBuscar)
            sqlBs1.Position = i
            DGVAplicar.DataSource = sqlBs1
            If i >= 0 Then
                DGVAplicar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '-------------------------------------------------------------- Fin rutinas varias ------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Grabar()
        ' Calls docanticipo_Grabar with every header field. @IdAnticipo is 0 for a document not
        ' yet stored. The two output parameters carry back the stored id and number, which replace
        ' the text box values so later calls use the real key. On an exception, a message box
        ' shows it and the mode stays as it was. Callers go on with their next steps either way.
        Try
            Abre_Coneccion(False)
            Dim command As SqlClient.SqlCommand
            command = New SqlClient.SqlCommand("TORVEREX_docanticipo_Grabar", Conn)
            command.CommandType = CommandType.StoredProcedure
            '
            Dim Parametro1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Parametro1.Value = VELTEVIK_Cliente
            command.Parameters.Add(Parametro1)
            '
            Dim Parametro2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Parametro2.Value = VELTEVIK_Empresa
            command.Parameters.Add(Parametro2)
            '
            Dim Parametro3 As New SqlClient.SqlParameter("@IdAnticipo", SqlDbType.BigInt)
            ' Dates are passed from the pickers' Value into VarChar parameters, and the amounts
            ' are parsed from their N2 text.
            Parametro3.Value = Val(TxtIdAnticipo.Text)
            command.Parameters.Add(Parametro3)
            '
            Dim Parametro4 As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            Parametro4.Value = TxtObra.Text
            command.Parameters.Add(Parametro4)
            '
            Dim Parametro5 As New SqlClient.SqlParameter("@NroAnticipo", SqlDbType.BigInt)
            Parametro5.Value = Val(TxtNroAnticipo.Text)
            command.Parameters.Add(Parametro5)
            '
            Dim Parametro6 As New SqlClient.SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            Parametro6.Value = DTPFecha.Value
            command.Parameters.Add(Parametro6)
            '
            Dim Parametro7 As New SqlClient.SqlParameter("@FechaPago", SqlDbType.VarChar, 10)
            Parametro7.Value = DTPFechaPago.Value
            command.Parameters.Add(Parametro7)
            '
            Dim Parametro8 As New SqlClient.SqlParameter("@IdResponsable", SqlDbType.BigInt)
            Parametro8.Value = Val(TxtIdResponsable.Text)
            command.Parameters.Add(Parametro8)
            '
            Dim Parametro9 As New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
            Parametro9.Value = Val(TxtIdPer.Text)
            command.Parameters.Add(Parametro9)
            '
            Dim Parametro10 As New SqlClient.SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            Parametro10.Value = TxtDescripcion.Text
            command.Parameters.Add(Parametro10)
            '
            Dim Parametro11 As New SqlClient.SqlParameter("@Tipo", SqlDbType.VarChar, 20)
            Parametro11.Value = ComboTipo.Text
            command.Parameters.Add(Parametro11)
            '
            Dim Parametro12 As New SqlClient.SqlParameter("@IdNumero", SqlDbType.BigInt)
            Parametro12.Value = Val(TxtIdNumero.Text)
            command.Parameters.Add(Parametro12)
            '
            Dim Parametro13 As New SqlClient.SqlParameter("@Numero", SqlDbType.BigInt)
            Parametro13.Value = Val(TxtNumero.Text)
            command.Parameters.Add(Parametro13)
            '
            Dim Parametro14 As New SqlClient.SqlParameter("@Estado", SqlDbType.VarChar, 20)
            Parametro14.Value = TxtEstado.Text
            command.Parameters.Add(Parametro14)
            '
            Dim Parametro15 As New SqlClient.SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            Parametro15.Value = TxtEstadoAprobado.Text
            command.Parameters.Add(Parametro15)
            '
            Dim Parametro16 As New SqlClient.SqlParameter("@MontoPendiente", SqlDbType.Money)
            ' CDbl reads the grouped N2 text under the current culture, for example "1,500.00"
            ' gives 1500.
            Parametro16.Value = CDbl(TxtMontoPendiente.Text)
            command.Parameters.Add(Parametro16)
            '
            Dim Parametro17 As New SqlClient.SqlParameter("@MontoAnticipo", SqlDbType.Money)
            Parametro17.Value = CDbl(TxtMontoAnticipo.Text)
            command.Parameters.Add(Parametro17)
            '
            Dim Parametro18 As New SqlClient.SqlParameter("@MontoPagado", SqlDbType.Money)
            Parametro18.Value = CDbl(TxtMontoPagado.Text)
            command.Parameters.Add(Parametro18)
            '
            Dim Parametro19 As New SqlClient.SqlParameter("@Notas", SqlDbType.VarChar, 250)
            Parametro19.Value = TxtNotas.Text
            command.Parameters.Add(Parametro19)
            '
            Dim Parametro20 As New SqlClient.SqlParameter("@IdAnticipoAct", SqlDbType.BigInt)
            ' No value is set on the output parameters. The procedure fills them, and they are
            ' read after the reader closes.
            Parametro20.Direction = ParameterDirection.Output
            command.Parameters.Add(Parametro20)
            '
            Dim Parametro21 As New SqlClient.SqlParameter("@NroAnticipoAct", SqlDbType.BigInt)
            Parametro21.Direction = ParameterDirection.Output
            command.Parameters.Add(Parametro21)
            '
            Dim Resultado As SqlClient.SqlDataReader
            ' The reader is used only to run the procedure. No rows are read from it.
            Resultado = command.ExecuteReader
            Resultado.Close()
            Cierra_Coneccion()
            ' SqlClient fills output parameters only once the reader has been closed, so these
            ' reads must stay after Resultado.Close.
            TxtIdAnticipo.Text = Parametro20.Value
            TxtNroAnticipo.Text = Parametro21.Value
            ' Returns to view mode after every successful save. It is not reached when the call
            ' throws.
            Activa_Campos(3)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Blocks saving an approved document. Each of the four checks shows its own message, so
    ''' missing both Responsable and Proveedor produces two boxes before the save is refused. Only
    ''' when all pass does the save go ahead.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        '
        Dim W_Ok As Boolean = True
        If Val(TxtIdResponsable.Text) = 0 Then
            MsgBox("Debe agregar Responsable.")
            W_Ok = False
        End If
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Proveedor.")
            W_Ok = False
        End If
        ' VB And evaluates both comparisons. Under Option Compare Text, the match against the two
        ' type entries ignores case.
        If ComboTipo.Text <> aTipoDocAnticipo(0) And ComboTipo.Text <> aTipoDocAnticipo(1) Then
            MsgBox("Debe agregar Tipo Valido.")
            W_Ok = False
        End If
        If Val(TxtNumero.Text) = 0 Then
            MsgBox("Debe agregar Numero valido.")
            W_Ok = False
        End If
        '
        If W_Ok = True Then
            ' A document waiting for approval (state 1, set by Enviar) is reset to state 0 and its
            ' approvers are removed, so a changed document must be sent again.
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                Borra_Aprobadores(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text))
            End If
            Grabar()
            If MOD_AccionActual = "Nuevo" Then
                ' These calls read TxtIdAnticipo after Grabar has replaced it with the stored id.
                ' Placed before Grabar, they would log against id 0.
                Graba_Estados(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), "Estado", TxtEstado.Text)
                Graba_Notas(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), "Crea", "Crea Anticipo Prov. Nº" & TxtNroAnticipo.Text & " Obra:" & TxtObra.Text)
                ' Switching to "Editar" makes later saves log "Modifica" instead of a second
                ' creation.
                MOD_AccionActual = "Editar"
            Else
                Graba_Notas(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), "Modifica", "Modifica Anticipo Prov. Nº" & TxtNroAnticipo.Text & " Obra:" & TxtObra.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A new advance takes its obra from VELTEVIK_Obra, so one must be selected. Setting the id to 0
    ''' before Llena_Campos leaves a blank header and an empty grid.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        TxtIdAnticipo.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        ' Create mode leaves the detail panel closed until the first save gives the document an
        ' id.
        Activa_Campos(1)
    End Sub
    ''' <summary>
    ''' Edit mode only unlocks the fields. Nothing is stored until ButtonGrabar is pressed.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Activa_Campos(2)
    End Sub
    ''' <summary>
    ''' Deletion is refused for an approved document and needs confirmation. If docanticipo_Eliminar
    ''' throws, the message is shown and the form stays open. Otherwise a note is logged and the
    ''' form closes.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim command As SqlClient.SqlCommand
            command = New SqlClient.SqlCommand("TORVEREX_docanticipo_Eliminar", Conn)
            command.CommandType = CommandType.StoredProcedure
            '
            Dim Parametro1 As New SqlClient.SqlParameter("@IdAnticipo", SqlDbType.BigInt)
            Parametro1.Value = Val(TxtIdAnticipo.Text)
            command.Parameters.Add(Parametro1)
            '
            Dim Resultado As SqlClient.SqlDataReader
            Resultado = command.ExecuteReader
            Cierra_Coneccion()
            ' The note uses the id, number and obra still shown in the text boxes, because the
            ' form has not reloaded since the delete.
            Graba_Notas(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), "Elimina", "Elimina Anticipo Prov. Nº" & TxtNroAnticipo.Text & " Obra:" & TxtObra.Text)
            '
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#Region "Detalle"
    ''' <summary>
    ''' Keys go to the detail form through globals: VELTEVIK_LlaveActual 0 marks a new line,
    ''' VELTEVIK_LlaveActual2 the advance id, VELTEVIK_LlaveActual3 the supplier id.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim FormE As New FormEDocAnticipoDet
        '
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdAnticipo.Text
        VELTEVIK_LlaveActual3 = TxtIdPer.Text
        ' ShowDialog blocks until the detail form closes. Suma then recomputes the totals on the
        ' server, and Llena_Campos rereads the header, so the amounts shown include the change.
        ' Suma has to run first, or the reread header would show the old totals.
        FormE.ShowDialog()
        If WModif_Detalle = True Then
            Graba_Notas(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), "Modif.Doc.", "Modifica Doct.a aplicar Anticipo Prov. Nº" & TxtNroAnticipo.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If
        '
        Suma()
        Llena_Detalle()
        Llena_Campos()
        '
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            Borra_Aprobadores(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text))
            Grabar()
        End If
        '
    End Sub
    Private Sub ButtonRecNueva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub
    ''' <summary>
    ''' Edits the line under the current cell. Its id goes both to the detail form and to KeyBuscar,
    ''' so the grid reselects the same line after the reload. The follow-up sequence matches
    ''' Nueva_Linea.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim FormE As New FormEDocAnticipoDet
        ' CurrentCell is Nothing when the grid has no rows, and the cell may be current without
        ' being selected. Both cases show the same message.
        If IsNothing(DGVAplicar.CurrentCell) = False Then
            If DGVAplicar.CurrentCell.Selected = True Then
                '
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVAplicar.Item("IdAnticipoDet", DGVAplicar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVAplicar.Item("IdAnticipoDet", DGVAplicar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdAnticipo.Text
                VELTEVIK_LlaveActual3 = TxtIdPer.Text
                '
                FormE.ShowDialog()
                If WModif_Detalle = True Then
                    Graba_Notas(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), "Modif.Doc.", "Modifica Doct.a aplicar Anticipo Prov. Nº" & TxtNroAnticipo.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                '
                Suma()
                Llena_Detalle()
                Llena_Campos()
                '
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    Borra_Aprobadores(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text))
                    Grabar()
                End If
                '
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected detail line through docanticipodet_Eliminar. WModif_Detalle turns True
    ''' only when the call does not throw, so the note is written only after a successful delete.
    ''' Totals, reload and approval reset follow as for a new line.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If IsNothing(DGVAplicar.CurrentCell) = False Then
            If DGVAplicar.CurrentCell.Selected = True Then
                '
                KeyBuscar = DGVAplicar.Item("IdAnticipoDet", DGVAplicar.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
                '
                Abre_Coneccion(False)
                Dim command As SqlClient.SqlCommand
                command = New SqlClient.SqlCommand("TORVEREX_docanticipodet_Eliminar", Conn)
                command.CommandType = CommandType.StoredProcedure
                '
                Dim Parametro1 As New SqlClient.SqlParameter("@IdAnticipoDet", SqlDbType.BigInt)
                Parametro1.Value = DGVAplicar.Item("IdAnticipoDet", DGVAplicar.CurrentCell.RowIndex).Value
                command.Parameters.Add(Parametro1)
                '
                Try
                    Dim Resultado As SqlClient.SqlDataReader
                    Resultado = command.ExecuteReader
                    WModif_Detalle = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()
                '
                If WModif_Detalle = True Then
                    Graba_Notas(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), "Modif.Doc.", "Modifica Doct.a aplicar Anticipo Prov. Nº" & TxtNroAnticipo.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                '
                Suma()
                Llena_Detalle()
                Llena_Campos()
                '
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    Borra_Aprobadores(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text))
                    Grabar()
                End If
                '
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
#End Region
    Private Sub ButtonNotas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim FormNuevo As New FormEAuditoria
        ' Opens the notes dialog for this document. Each note this form writes uses the type
        ' aTipoDocAprobadores(14) and the advance id. Keys 3 and 4 are blanked so values left by
        ' earlier dialogs do not carry over.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = aTipoDocAprobadores(14)
        VELTEVIK_LlaveActual2 = Val(TxtIdAnticipo.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        FormNuevo.ShowDialog()
    End Sub
    Private Sub ButtonAdjuntos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim FormE As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = aTipoDocAprobadores(14)
        VELTEVIK_LlaveActual2 = Val(TxtIdAnticipo.Text)
        ' The attachments dialog receives the edit and delete rights as "Si" or "No" text, from
        ' levels 3 and 4 of the same permission code.
        FormE.MOD_EDITA = IIf(Valida_Usuario("F26", 3), "Si", "No")
        FormE.MOD_ELIMINA = IIf(Valida_Usuario("F26", 4), "Si", "No")
        FormE.ShowDialog()
    End Sub
    ''' <summary>
    ''' Sending is refused once the document is approved. Otherwise it registers approvers for the
    ''' obra, type and advance amount, emails them, and marks the approval pending. A document still
    ''' in its first state moves to the second, and one save writes both changes. Trace: approval 0
    ''' and state 0 become approval 1, or 2 if Llena_EstadoAprobado reports 2, and state 1.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            Graba_Aprobadores(TxtObra.Text, aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), CDbl(TxtMontoAnticipo.Text))
            Envia_Email_Aprobadores(TxtObra.Text, "Anticipo Prov.", "Anticipo Prov.", TxtNroAnticipo.Text, Val(TxtIdAnticipo.Text))
            TxtEstadoAprobado.Text = aEstadoAprobado(1)
            '
            If Llena_EstadoAprobado(VELTEVIK_Obra, aTipoDocAprobadores(14)) = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If
            '
            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If
        '
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), "Estado", TxtEstado.Text)
        End If
        ' Grabar runs after both state changes, so a single save stores them together.
        Grabar()
        '
        Graba_Notas(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), "Enviar", "Envia Mail Aprobadores Anticipo Prov. Nº" & TxtNroAnticipo.Text & " Obra:" & TxtObra.Text)
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")
        '
    End Sub
    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim FormE As New FormBPersonas
        ' The globals are cleared before the search opens. If the dialog closes without writing
        ' them, the supplier fields become 0 and empty, which ButtonGrabar_Click later rejects.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Proveedor"
        ' The current rut is handed to the search dialog.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        FormE.ShowDialog()
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
    End Sub
    ''' <summary>
    ''' Same exchange through VELTEVIK_varnum1, VELTEVIK_varstr1 and VELTEVIK_varstr2, filled into the responsible
    ''' fields.
    ''' </summary>
    Private Sub ButtonAyudaResponsable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaResponsable.Click
        Dim FormE As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Proveedor"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        FormE.ShowDialog()
        ' Whatever the dialog left in the globals replaces the responsible person's id, rut and
        ' name, including 0 and empty text when nothing was written.
        TxtIdResponsable.Text = VELTEVIK_varnum1
        TxtRutResponsable.Text = VELTEVIK_varstr1
        TxtResponsable.Text = VELTEVIK_varstr2
    End Sub
    ''' <summary>
    ''' Normalises the typed rut with ChequeaRut, then looks the person up with mpersonas_editar,
    ''' passing an empty second key. A match fills the id and name. No match shows a message and
    ''' clears both. An empty box skips the lookup, so the previous TxtIdPer is kept.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text <> "" Then
            TxtRut.Text = ChequeaRut(TxtRut.Text)
            Abre_Coneccion(False)
            Dim command As SqlClient.SqlCommand
            command = New SqlClient.SqlCommand
            command.CommandText = "exec TORVEREX_mpersonas_editar @cliente,@empresa,'',@rut"
            command.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            command.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            command.Parameters.AddWithValue("@rut", TxtRut.Text)
            command.Connection = Conn
            Dim ResultadoEdicion As SqlClient.SqlDataReader
            ResultadoEdicion = command.ExecuteReader
            If ResultadoEdicion.Read Then
                TxtIdPer.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("IdPer")) = True, "", ResultadoEdicion.Item("IdPer"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Nombre")) = True, "", ResultadoEdicion.Item("Nombre"))
            Else
                MsgBox("Proveedor No existe.")
                TxtIdPer.Text = 0
                TxtNombre.Text = ""
            End If
            ResultadoEdicion.Close()
            Cierra_Coneccion()
        End If
    End Sub
    Private Sub TxtRutResponsable_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRutResponsable.LostFocus
        If TxtRutResponsable.Text <> "" Then
            ' Left-pads the rut with zeros from an eight-zero string toward ten characters. For
            ' example, "12345678" gets "00" and becomes "0012345678". Text of ten or more
            ' characters is left as is, because Math.Max stops the length going negative.
            TxtRutResponsable.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRutResponsable.Text))) & TxtRutResponsable.Text
            Abre_Coneccion(False)
            Dim command As SqlClient.SqlCommand
            command = New SqlClient.SqlCommand
            command.CommandText = "exec TORVEREX_mpersonas_editar @cliente,@empresa,'',@rut"
            command.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            command.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            command.Parameters.AddWithValue("@rut", TxtRutResponsable.Text)
            command.Connection = Conn
            Dim ResultadoEdicion As SqlClient.SqlDataReader
            ResultadoEdicion = command.ExecuteReader
            ' Same lookup as for the supplier, but the result fills the responsible person's id
            ' and name.
            If ResultadoEdicion.Read Then
                TxtIdResponsable.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("IdPer")) = True, "", ResultadoEdicion.Item("IdPer"))
                TxtResponsable.Text = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Nombre")) = True, "", ResultadoEdicion.Item("Nombre"))
            Else
                MsgBox("Responsable No existe.")
                TxtIdResponsable.Text = 0
                TxtResponsable.Text = ""
            End If
            ResultadoEdicion.Close()
            Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' Runs docanticipo_suma for the current id so the server recalculates the totals. No result is
    ''' read here. The new amounts reach the form only when Llena_Campos runs afterwards.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion(False)
            Dim command As SqlClient.SqlCommand
            command = New SqlClient.SqlCommand
            command.CommandText = "exec TORVEREX_docanticipo_suma @cliente,@empresa,@idanticipo"
            command.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            command.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            command.Parameters.AddWithValue("@idanticipo", Val(TxtIdAnticipo.Text))
            command.Connection = Conn
            Dim resultado As SqlClient.SqlDataReader
            resultado = command.ExecuteReader
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Printing needs the approval text to equal "Aprobado" exactly. The report file is loaded from
    ''' the report folder, and each of its tables gets the configured server, database and login.
    ''' Its location is set to database.dbo.table, so the report reads from the configured database.
    ''' The client, company and advance id are passed as parameters.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim ReportDocument As New ReportDocument
        Dim FormE As New FormInformes
        If TxtEstadoAprobado.Text <> "Aprobado" Then
            MsgBox("Anticipo NO esta aprobado. No se puede imprimir.")
            Exit Sub
        End If
        ReportDocument.Load(VELTEVIK_RutaInformes & "\Imp_DocAnticipoSolicitud.rpt")
        ReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim ConnectionInfo As New ConnectionInfo
        Dim table As Table
        '
        For Each table In ReportDocument.Database.Tables
            With ConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Dim TableLogOnInfo As TableLogOnInfo = table.LogOnInfo
            TableLogOnInfo.ConnectionInfo = ConnectionInfo
            table.ApplyLogOnInfo(TableLogOnInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Builds the location from the database name and the table's own name, for example a
            ' table "X" in database "D" becomes "D.dbo.X".
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." + table.Name
        Next
        '
        ReportDocument.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        ReportDocument.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        ReportDocument.SetParameterValue("@IdAnticipo", TxtIdAnticipo.Text)
        '
        FormE.CrystalReportViewer1.ReportSource = ReportDocument
        FormE.ShowDialog()
        ' The report is closed and disposed only after the modal viewer returns, because the
        ' viewer uses it until then.
        ReportDocument.Close()
        ReportDocument.Dispose()
        '
    End Sub
    ''' <summary>
    ''' Same steps as the first print button, with the application report.
    ''' </summary>
    Private Sub ButtonImprimir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click
        Dim ReportDocument As New ReportDocument
        Dim FormE As New FormInformes
        If TxtEstadoAprobado.Text <> "Aprobado" Then
            MsgBox("Anticipo NO esta aprobado. No se puede imprimir.")
            Exit Sub
        End If
        ReportDocument.Load(VELTEVIK_RutaInformes & "\Imp_DocAnticipoAplicacion.rpt")
        ReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim ConnectionInfo As New ConnectionInfo
        Dim table As Table
        '
        For Each table In ReportDocument.Database.Tables
            With ConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Dim TableLogOnInfo As TableLogOnInfo = table.LogOnInfo
            TableLogOnInfo.ConnectionInfo = ConnectionInfo
            table.ApplyLogOnInfo(TableLogOnInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." + table.Name
        Next
        '
        ReportDocument.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        ReportDocument.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        ReportDocument.SetParameterValue("@IdAnticipo", TxtIdAnticipo.Text)
        '
        FormE.CrystalReportViewer1.ReportSource = ReportDocument
        FormE.ShowDialog()
        ReportDocument.Close()
        ReportDocument.Dispose()
        '
    End Sub
    ''' <summary>
    ''' Opens the document-state history dialog, keyed by document type, advance id and advance
    ''' number.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim FormE As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = aTipoDocAprobadores(14)
        VELTEVIK_LlaveActual2 = Val(TxtIdAnticipo.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroAnticipo.Text)
        FormE.ShowDialog()
    End Sub
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim FormE As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = aTipoDocAprobadores(14)
        VELTEVIK_LlaveActual2 = Val(TxtIdAnticipo.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroAnticipo.Text)
        ' The approval dialog gets "No" when the document state is "Terminado". VELTEVIK_varstr1
        ' returns the chosen state, and empty means no choice. The state is saved and logged only
        ' when it changed.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""
        FormE.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                ' Saving comes before the note, so the stored row already carries the new approval
                ' state when the change is logged.
                Grabar()
                Graba_Notas(aTipoDocAprobadores(14), Val(TxtIdAnticipo.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". Anticipo Prov. Nº" & TxtNroAnticipo.Text & " Obra:" & TxtObra.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The type picks the source: index 0 searches payment statements, index 1 purchase orders. The
    ''' id and number return in VELTEVIK_varnum1 and VELTEVIK_varnum2, reset to 0 first. The pending amount is
    ''' the Total of the chosen document.
    ''' </summary>
    Private Sub ButtonAyudaNumero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaNumero.Click
        If ComboTipo.Text = aTipoDocAnticipo(0) Then 'Estados de pago
            Dim FormE As New FormBEPAdmin
            VELTEVIK_varnum1 = 0
            VELTEVIK_varnum2 = 0
            VELTEVIK_AccionActual = "Seleccionar"
            ' The payment-statement search receives the supplier name, while the purchase-order
            ' search receives empty keys.
            VELTEVIK_LlaveActual3 = TxtNombre.Text
            FormE.ShowDialog()
            TxtIdNumero.Text = VELTEVIK_varnum1
            TxtNumero.Text = VELTEVIK_varnum2
            ' The pending amount is fetched with the id the dialog just returned. If the dialog
            ' left 0, that id 0 is looked up.
            TxtMontoPendiente.Text = Llena_MontoPendiente()
            '
        ElseIf ComboTipo.Text = aTipoDocAnticipo(1) Then  'Orden Compra
            Dim FormE As New FormBCompraOC
            VELTEVIK_varnum1 = 0
            VELTEVIK_varnum2 = 0
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual = ""
            VELTEVIK_LlaveActual2 = ""
            FormE.ShowDialog()
            TxtIdNumero.Text = VELTEVIK_varnum1
            TxtNumero.Text = VELTEVIK_varnum2
            TxtMontoPendiente.Text = Llena_MontoPendiente()
        End If
        '
        TxtMontoPendiente.Text = CDbl(TxtMontoPendiente.Text).ToString("N2")
        '
    End Sub
    ''' <summary>
    ''' Looks up the Total of the chosen source document. Payment statements are read by id alone
    ''' through epadmincabeza_Editar. Purchase orders also pass client and company to
    ''' compoccabeza_editar. A missing row gives 0. A type that matches neither entry ends the
    ''' function without Return, so the Double default 0 is returned.
    ''' </summary>
    Private Function Llena_MontoPendiente() As Double
        '
        If ComboTipo.Text = aTipoDocAnticipo(0) Then 'Estados de pago
            '
            Dim W_Tot As Double
            Abre_Coneccion(False)
            Dim command As SqlClient.SqlCommand
            command = New SqlClient.SqlCommand
            command.CommandText = "exec TORVEREX_epadmincabeza_Editar @idnumero"
            command.Parameters.AddWithValue("@idnumero", Val(TxtIdNumero.Text))
            command.Connection = Conn
            Dim ResultadoEdicion As SqlClient.SqlDataReader
            ResultadoEdicion = command.ExecuteReader
            If ResultadoEdicion.Read Then
                W_Tot = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Total")) = True, "", ResultadoEdicion.Item("Total"))
            Else
                W_Tot = 0
            End If
            ResultadoEdicion.Close()
            Cierra_Coneccion()
            Return W_Tot
            '
        ElseIf ComboTipo.Text = aTipoDocAnticipo(1) Then  'Orden Compra
            '
            Dim W_Tot As Double
            Abre_Coneccion(False)
            Dim command As SqlClient.SqlCommand
            command = New SqlClient.SqlCommand
            command.CommandText = "exec TORVEREX_compoccabeza_editar @cliente,@empresa,@idnumero"
            command.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            command.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            command.Parameters.AddWithValue("@idnumero", Val(TxtIdNumero.Text))
            command.Connection = Conn
            Dim ResultadoEdicion As SqlClient.SqlDataReader
            ResultadoEdicion = command.ExecuteReader
            If ResultadoEdicion.Read Then
                W_Tot = IIf(DBNull.Value.Equals(ResultadoEdicion.Item("Total")) = True, "", ResultadoEdicion.Item("Total"))
            Else
                W_Tot = 0
            End If
            ResultadoEdicion.Close()
            Cierra_Coneccion()
            Return W_Tot
            '
        End If
        '
    End Function
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormE As New FormAAyuda
        ' The help form opens without blocking and is told which screen asked for help through
        ' VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = "FormEDocAnticipo"
        FormE.Show()
    End Sub
    Private Sub FormEDocAnticipo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on each activation, including when a modal dialog this form opened closes. The grid
        ' is refetched and, with KeyBuscar set, the same line is reselected.
        Llena_Detalle()
    End Sub
    Private Sub FormEDocAnticipo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' ClearMemory runs whenever the form closes, including after a document delete.
        ClearMemory()
    End Sub
    ''' <summary>
    ''' The action and key are copied from the VELTEVIK_ globals first, because the dialogs this form
    ''' opens overwrite those same globals. A nonzero id opens in view mode, zero in create mode.
    ''' </summary>
    Private Sub FormEDocAnticipo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdAnticipo.Text = VELTEVIK_LlaveActual
        ' Starting KeyBuscar at 0 means the first grid fill selects no particular line.
        KeyBuscar = 0
        ' Because the flag starts True, a "Modif.Doc." note is written after the first detail
        ' dialog closes. Each note then clears it.
        WModif_Detalle = True
        Inicia_campos()
        Llena_Campos()
        If Val(TxtIdAnticipo.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
        '
    End Sub
End Class
