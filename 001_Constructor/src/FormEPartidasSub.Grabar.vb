' Edits one budget item (partida) and its list of analysis lines through SQL Server stored
' procedures. Each call is keyed by the shared client and company values, the budget id in
' TxtIdPpto and the item code in TxtPartida. Llena_Campos loads the header and always ends by
' calling Llena_Detalle to rebind the grid, and every action that changes server data finishes by
' reloading through it. Line changes run Suma first, so the reloaded header shows the new totals.
' Child dialogs get their keys and return their picks through shared VELTEVIK_ variables set just
' before ShowDialog, and KeyBuscar carries the analysis id the grid should return to. Option
' Compare Text makes string comparisons here case-insensitive, so the "No" check in
' ButtonEliminar_Click also matches "no".
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormEPartidasSub
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads the header only when an item code is present; with an empty code the text boxes keep
    ''' their current values, but the grid is still reloaded.
    ''' </summary>
    Private Sub Llena_Campos()
        If (TxtPartida.Text <> "") Then
            Abre_Coneccion(False)
            Dim Cmm As New SqlCommand
            Dim dtr As SqlDataReader
            ' The procedure is run as command text with named parameters, so the reader gives one
            ' row whose columns are read by name; no row leaves the fields untouched.
            Cmm.CommandText = "exec TORVEREX_mpartidas_editar @cliente,@empresa,@idppto,@partida"
            Cmm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            Cmm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            Cmm.Parameters.AddWithValue("@idppto", Val(TxtIdPpto.Text))
            Cmm.Parameters.AddWithValue("@partida", TxtPartida.Text)
            Cmm.Connection = Conn
            dtr = Cmm.ExecuteReader

            If dtr.Read() Then
                ' A database NULL becomes an empty string for text fields, "0" for NroPpto and 0
                ' for the amounts below, so no DBNull reaches a TextBox or CDec.
                TxtNombre.Text = IIf(DBNull.Value.Equals(dtr.Item("Nombre")), "", dtr.Item("Nombre"))
                TxtGrupo.Text = IIf(DBNull.Value.Equals(dtr.Item("Grupo")), "", dtr.Item("Grupo"))
                TxtNombreGrupo.Text = IIf(DBNull.Value.Equals(dtr.Item("NombreGrupo")), "", dtr.Item("NombreGrupo"))
                TxtUnidad.Text = IIf(DBNull.Value.Equals(dtr.Item("Unidad")), "", dtr.Item("Unidad"))
                TxtFechaActualizacion.Text = IIf(DBNull.Value.Equals(dtr.Item("FechaActualizacion")), "", dtr.Item("FechaActualizacion"))
                TxtNroPpto.Text = IIf(DBNull.Value.Equals(dtr.Item("NroPpto")), "0", dtr.Item("NroPpto"))
                TxtCodigoETec.Text = IIf(DBNull.Value.Equals(dtr.Item("CodigoETec")), "", dtr.Item("CodigoETec"))
                ComboVigente.Text = IIf(DBNull.Value.Equals(dtr.Item("Vigente")), "", dtr.Item("Vigente"))
                ' The decimal count comes from a parameter row found by key in dsN. For example,
                ' if NParammBuscar returns 2, the format is "N2" and 1234.5 shows as "1,234.50"
                ' under an English culture, with group separators that CDec must parse back in
                ' Grabar.
                TxtSumaVU.Text = CDec(IIf(DBNull.Value.Equals(dtr.Item("SumaVU")), 0, dtr.Item("SumaVU"))).ToString("N" & NParammBuscar("Can_ObraPresupPar_SumaVU", dsN).ToString)
                TxtSumaPorc.Text = CDec(IIf(DBNull.Value.Equals(dtr.Item("SumaPorc")), 0, dtr.Item("SumaPorc"))).ToString("N" & NParammBuscar("Can_ObraPresupPar_SumaPorc", dsN).ToString)
                TxtImprevistos.Text = CDec(IIf(DBNull.Value.Equals(dtr.Item("Imprevistos")), 0, dtr.Item("Imprevistos"))).ToString("N" & NParammBuscar("Can_ObraPresupPar_Imprevistos", dsN).ToString)
                TxtGastosGenerales.Text = CDec(IIf(DBNull.Value.Equals(dtr.Item("GastosGenerales")), 0, dtr.Item("GastosGenerales"))).ToString("N" & NParammBuscar("Can_ObraPresupPar_GastosGenerales", dsN).ToString)
                TxtUtilidad.Text = CDec(IIf(DBNull.Value.Equals(dtr.Item("Utilidad")), 0, dtr.Item("Utilidad"))).ToString("N" & NParammBuscar("Can_ObraPresupPar_Utilidad", dsN).ToString)
                TxtPUnitario.Text = CDec(IIf(DBNull.Value.Equals(dtr.Item("PUnitario")), 0, dtr.Item("PUnitario"))).ToString("N" & NParammBuscar("Can_ObraPresupPar_PUnitario", dsN).ToString)
            End If

            dtr.Close()
            Cierra_Coneccion()
        End If
        ' Runs on both paths, so ButtonNuevo_Click, which clears the code first, still rebinds the
        ' grid.
        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' Fills a fresh DataTable with the analysis lines of the current budget and item, then binds
    ''' it to DGVRecursos.
    ''' </summary>
    Private Sub Llena_Detalle()
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim bs As BindingSource
        Abre_Coneccion(False)
        da = New SqlDataAdapter("exec TORVEREX_obrapresupanalisis_buscar1 @cliente,@empresa,@idppto,@partida", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@idppto", Val(TxtIdPpto.Text))
        da.SelectCommand.Parameters.AddWithValue("@partida", TxtPartida.Text)
        bs = New BindingSource
        dt = New DataTable
        da.Fill(dt)
        bs.DataSource = dt
        ' The grid is first bound to the bare DataTable; it is bound to the BindingSource only
        ' when a row must be repositioned.
        DGVRecursos.DataSource = bs.DataSource
        Cierra_Coneccion()


        ' KeyBuscar is set by the line edit, delete and detail buttons before they reload, so that
        ' the grid comes back on the row the user worked on. When it is 0 the grid stays at its
        ' first row.
        If KeyBuscar <> 0 Then
            Dim I As Integer
            ' Find returns -1 when no row has that IdAnalisis, as after a delete. The scroll below
            ' is guarded so that an invalid row index is never used.
            I = bs.Find("IdAnalisis", KeyBuscar)
            bs.Position = I
            DGVRecursos.DataSource = bs
            If I >= 0 Then DGVRecursos.FirstDisplayedScrollingRowIndex = I
        End If


    End Sub

    Private Sub Grabar()
        Try

            Abre_Coneccion(False)

            Dim Cmm As New SqlClient.SqlCommand("TORVEREX_mpartidas_Grabar", Conn)
            Dim ParamProv As SqlParameter
            Cmm.CommandType = Data.CommandType.StoredProcedure

            ' Declared sizes truncate longer values on the way in; for example, @Partida holds 15
            ' characters and @nombre holds 100.
            ParamProv = New SqlClient.SqlParameter("@cliente", Data.SqlDbType.VarChar, 10)
            ParamProv.Value = VELTEVIK_Cliente
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@empresa", Data.SqlDbType.VarChar, 10)
            ParamProv.Value = VELTEVIK_Empresa
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@idppto", Data.SqlDbType.BigInt)
            ParamProv.Value = Val(TxtIdPpto.Text)
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@Partida", Data.SqlDbType.VarChar, 15)
            ParamProv.Value = TxtPartida.Text
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@Grupo", Data.SqlDbType.VarChar, 10)
            ParamProv.Value = TxtGrupo.Text
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@nombre", Data.SqlDbType.VarChar, 100)
            ParamProv.Value = TxtNombre.Text
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@unidad", Data.SqlDbType.VarChar, 10)
            ParamProv.Value = TxtUnidad.Text
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@FechaActualizacion", Data.SqlDbType.VarChar, 10)
            ' The date sent is VELTEVIK_Fecha, not the date shown in TxtFechaActualizacion.
            ParamProv.Value = VELTEVIK_Fecha
            Cmm.Parameters.Add(ParamProv)
            ' Precision 18 and scale 5 let amounts keep up to five decimals even when the screen
            ' shows fewer. CDec parses the formatted text under the current culture.
            ParamProv = New SqlClient.SqlParameter("@SumaVU", Data.SqlDbType.Decimal)
            ParamProv.Precision = 18
            ParamProv.Scale = 5
            ParamProv.Value = CDec(TxtSumaVU.Text)
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@SumaPorc", Data.SqlDbType.Decimal)
            ParamProv.Precision = 18
            ParamProv.Scale = 5
            ParamProv.Value = CDec(TxtSumaPorc.Text)
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@Imprevistos", Data.SqlDbType.Decimal)
            ParamProv.Precision = 18
            ParamProv.Scale = 5
            ParamProv.Value = CDec(TxtImprevistos.Text)
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@GastosGenerales", Data.SqlDbType.Decimal)
            ParamProv.Precision = 18
            ParamProv.Scale = 5
            ParamProv.Value = CDec(TxtGastosGenerales.Text)
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@Utilidad", Data.SqlDbType.Decimal)
            ParamProv.Precision = 18
            ParamProv.Scale = 5
            ParamProv.Value = CDec(TxtUtilidad.Text)
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@PUnitario", Data.SqlDbType.Decimal)
            ParamProv.Precision = 18
            ParamProv.Scale = 5
            ParamProv.Value = CDec(TxtPUnitario.Text)
            Cmm.Parameters.Add(ParamProv)

            ParamProv = New SqlClient.SqlParameter("@CodigoETec", Data.SqlDbType.VarChar, 20)
            ParamProv.Value = TxtCodigoETec.Text
            Cmm.Parameters.Add(ParamProv)

            ParamProv = New SqlClient.SqlParameter("@Vigente", Data.SqlDbType.VarChar, 2)
            ParamProv.Value = ComboVigente.Text
            Cmm.Parameters.Add(ParamProv)

            ' @PartidaAct is output only and gets no value. After the call it holds the item code
            ' the server kept, which lets a new item pick up its assigned code.
            ParamProv = New SqlClient.SqlParameter("@PartidaAct", Data.SqlDbType.VarChar, 15)
            ParamProv.Direction = Data.ParameterDirection.Output
            Cmm.Parameters.Add(ParamProv)

            Dim Reader As SqlClient.SqlDataReader
            Reader = Cmm.ExecuteReader

            Cierra_Coneccion()

            TxtPartida.Text = ParamProv.Value

            ' Mode 3 is applied only after a save that raised no error, because an exception jumps
            ' straight to the Catch.
            Activa_Campos(3)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only Unidad and Grupo are checked here. Amounts that cannot be parsed are caught later by
    ''' the Try inside Grabar.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        If TxtUnidad.Text = "" Then
            MsgBox("Debe especificar Unidad.")
            Exit Sub
        End If
        If TxtGrupo.Text = "" Then
            MsgBox("Debe especificar Grupo.")
            Exit Sub
        End If
        Grabar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        TxtPartida.Text = ""
        ' Budget id 0 and an empty code are the new-item key that Grabar sends. The code then
        ' comes back through @PartidaAct.
        TxtIdPpto.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        ' With TxtPartida empty, this only reloads the grid for the blank key and leaves the
        ' fields as Inicia_campos set them.
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Edit mode (2) is entered only when Valida_UsuarioObra accepts the budget id. Otherwise
        ' the form stays as it is, with no message from this handler.
        If Valida_UsuarioObra(Val(TxtIdPpto.Text)) Then Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Control_Eliminacion answering "No" means the code is in use, and deletion stops before
        ' any connection is opened.
        If Control_Eliminacion("Partida", TxtPartida.Text) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)

            Dim Cmm As New SqlClient.SqlCommand("TORVEREX_mpartidas_Eliminar", Conn)
            Dim ParamProv As SqlParameter
            Cmm.CommandType = Data.CommandType.StoredProcedure

            ParamProv = New SqlClient.SqlParameter("@cliente", Data.SqlDbType.VarChar, 10)
            ParamProv.Value = VELTEVIK_Cliente
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@empresa", Data.SqlDbType.VarChar, 10)
            ParamProv.Value = VELTEVIK_Empresa
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@idppto", Data.SqlDbType.BigInt)
            ParamProv.Value = TxtIdPpto.Text
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@Partida", Data.SqlDbType.VarChar, 15)
            ParamProv.Value = TxtPartida.Text
            Cmm.Parameters.Add(ParamProv)

            Dim Reader As SqlClient.SqlDataReader
            Reader = Cmm.ExecuteReader

            Cierra_Coneccion()
            ' VELTEVIK_LlaveActual is cleared on success and again after the Try, so no stale key stays
            ' behind for the next form.
            VELTEVIK_LlaveActual = ""
            ' The form closes only when the delete raised no error. On failure it stays open on
            ' the same record after the message.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        VELTEVIK_LlaveActual = ""
    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub

    ''' <summary>
    ''' The child form receives its keys through the shared VELTEVIK_ variables. VELTEVIK_LlaveActual 0 marks
    ''' a new line, and item code and budget id go in LlaveActual2 and LlaveActual3.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim Forma As New FormEPresupuestoRecursosEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        Forma.ShowDialog()
        ' Suma and Llena_Campos run after the dialog closes whether or not the child saved
        ' anything, in this order, so that the reload picks up the recalculated totals.
        Suma()
        Llena_Campos()
    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim Forma As New FormEPresupuestoRecursosEdit

        ' A line action needs a current cell that is also selected. Otherwise the same prompt is
        ' shown and no shared variable is changed.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If (DGVRecursos.CurrentCell.Selected) Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
                ' KeyBuscar gets the same IdAnalisis, so Llena_Detalle can reposition to and
                ' scroll to the edited line after the reload.
                KeyBuscar = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtPartida.Text
                VELTEVIK_LlaveActual3 = TxtIdPpto.Text
                Forma.ShowDialog()
                Suma()
                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        Dim IAnalisis As Long
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If (DGVRecursos.CurrentCell.Selected) Then
                IAnalisis = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                ' A negative id is sent as 0. KeyBuscar takes the same value, and since that row
                ' is gone after the reload, Find returns -1 and no scroll happens.
                If IAnalisis < 0 Then IAnalisis = 0
                KeyBuscar = IAnalisis
                Try


                    Abre_Coneccion(False)
                    Dim Cmm As New SqlClient.SqlCommand("TORVEREX_obrapresupanalisis_Eliminar", Conn)
                    Dim ParamProv As SqlParameter
                    Cmm.CommandType = Data.CommandType.StoredProcedure
                    ' The timeout is given in seconds, here 2000, which allows a long-running
                    ' delete procedure.
                    Cmm.CommandTimeout = 2000
                    ParamProv = New SqlClient.SqlParameter("@cliente", Data.SqlDbType.VarChar, 10)
                    ParamProv.Value = VELTEVIK_Cliente
                    Cmm.Parameters.Add(ParamProv)
                    ParamProv = New SqlClient.SqlParameter("@empresa", Data.SqlDbType.VarChar, 10)
                    ParamProv.Value = VELTEVIK_Empresa
                    Cmm.Parameters.Add(ParamProv)
                    ParamProv = New SqlClient.SqlParameter("@IdPpto", Data.SqlDbType.BigInt)
                    ParamProv.Value = Val(TxtIdPpto.Text)
                    Cmm.Parameters.Add(ParamProv)
                    ParamProv = New SqlParameter("@Partida", Data.SqlDbType.VarChar, 15)
                    ParamProv.Value = TxtPartida.Text
                    Cmm.Parameters.Add(ParamProv)
                    ParamProv = New SqlParameter("@IdAnalisis", Data.SqlDbType.BigInt)
                    ParamProv.Value = IAnalisis
                    Cmm.Parameters.Add(ParamProv)
                    Dim Reader As SqlClient.SqlDataReader
                    Reader = Cmm.ExecuteReader
                    Cierra_Coneccion()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                ' The totals are recalculated and the form reloaded even when the delete failed,
                ' so the screen shows what the server holds either way.
                Suma()
                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonDetalleRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDetalleRec.Click

        ' The detail form reads the same keys as the edit form, plus the resource id set below.
        Dim Forma As New FormEPresupuestoRecursosDet
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If (DGVRecursos.CurrentCell.Selected) Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtPartida.Text
                VELTEVIK_LlaveActual3 = TxtIdPpto.Text
                ' The detail form also receives the row's IdRec in VELTEVIK_LlaveActual4.
                VELTEVIK_LlaveActual4 = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                Forma.ShowDialog()
                Suma()
                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub

    Private Sub ButtonAyudaGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaGrupo.Click
        Dim Forma As New FormEPartidasGrupo

        ' Both return slots are cleared before the picker opens and copied back without a check.
        ' If the picker sets nothing, Grupo ends up empty and ButtonGrabar_Click will refuse to
        ' save until another group is picked.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        TxtGrupo.Text = VELTEVIK_varstr1
        TxtNombreGrupo.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonAyudaUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidad.Click
        Dim Forma As New FormBGlosas

        VELTEVIK_varstr1 = ""
        ' The picker receives the value 11 through VELTEVIK_LlaveActual along with the
        ' "Seleccionar" action, and the chosen text comes back in VELTEVIK_varstr1.
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        TxtUnidad.Text = VELTEVIK_varstr1
    End Sub


    ''' <summary>
    ''' Runs TORVEREX_mpartidas_Suma for the current item. Nothing is read from its result; the new
    ''' totals appear only when Llena_Campos reloads the header.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion(False)
            Dim Cmm As New SqlCommand
            Dim dtr As SqlDataReader
            ' The procedure recalculates the stored totals on the server. Its errors are shown
            ' here, and callers still go on to Llena_Campos.
            Cmm.CommandText = "exec TORVEREX_mpartidas_Suma @cliente,@empresa,@idppto,@partida"
            Cmm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            Cmm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            Cmm.Parameters.AddWithValue("@idppto", Val(TxtIdPpto.Text))
            Cmm.Parameters.AddWithValue("@partida", TxtPartida.Text)
            Cmm.Connection = Conn
            dtr = Cmm.ExecuteReader

            Cierra_Coneccion()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The copy starts immediately, with no confirmation prompt.
    ''' </summary>
    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        duplicar()
    End Sub

    ''' <summary>
    ''' Copies the current item through TORVEREX_mpartidas1_Duplicar and then switches the form to the
    ''' new copy.
    ''' </summary>
    Private Sub duplicar()
        Dim Pa As String
        Dim Pr As Long
        ' The source code and budget id are saved before the fields are cleared, because @partida
        ' and @idpptoFrom must name the original, while @idppto sends the cleared 0.
        Pa = TxtPartida.Text
        Pr = Val(TxtIdPpto.Text)
        TxtPartida.Text = ""
        TxtIdPpto.Text = 0
        TxtImprevistos.Text = 0
        TxtGastosGenerales.Text = 0
        TxtUtilidad.Text = 0
        ' The unit price is set to the sum of the two subtotals. For example, "1,200.50" and
        ' "30.00" give 1230.5. None of these cleared amounts is passed to the procedure; if the
        ' reload finds the copy, Llena_Campos replaces them with its stored values.
        TxtPUnitario.Text = CDbl(TxtSumaVU.Text) + CDbl(TxtSumaPorc.Text)
        Try
            Abre_Coneccion(False)
            Dim Cmm As New SqlClient.SqlCommand("TORVEREX_mpartidas1_Duplicar", Conn)
            Dim ParamProv As SqlParameter
            Cmm.CommandType = Data.CommandType.StoredProcedure

            ParamProv = New SqlClient.SqlParameter("@cliente", Data.SqlDbType.VarChar, 10)
            ParamProv.Value = VELTEVIK_Cliente
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@empresa", Data.SqlDbType.VarChar, 10)
            ParamProv.Value = VELTEVIK_Empresa
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@idppto", Data.SqlDbType.BigInt)
            ParamProv.Value = Val(TxtIdPpto.Text)
            Cmm.Parameters.Add(ParamProv)

            ParamProv = New SqlClient.SqlParameter("@partida", Data.SqlDbType.VarChar, 15)
            ParamProv.Value = Pa
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@idpptoFrom", Data.SqlDbType.BigInt)
            ParamProv.Value = Pr
            Cmm.Parameters.Add(ParamProv)
            ParamProv = New SqlClient.SqlParameter("@TipoAct", Data.SqlDbType.VarChar, 20)
            ' @TipoAct "Nuevo" is sent together with budget id 0, and @PartidaAct returns the code
            ' of the copy, which is written into TxtPartida.
            ParamProv.Value = "Nuevo"
            Cmm.Parameters.Add(ParamProv)

            ParamProv = New SqlClient.SqlParameter("@PartidaAct", Data.SqlDbType.VarChar, 15)
            ParamProv.Direction = Data.ParameterDirection.Output
            Cmm.Parameters.Add(ParamProv)
            ' Duplicating gets a timeout of 5000 seconds, longer than the delete above.
            Cmm.CommandTimeout = 5000
            Dim Reader As SqlClient.SqlDataReader
            Reader = Cmm.ExecuteReader

            Cierra_Coneccion()

            ' On error this line is skipped, so TxtPartida stays empty and TxtIdPpto stays 0, with
            ' the amounts already cleared.
            TxtPartida.Text = ParamProv.Value

            Llena_Campos()
            MsgBox("La Partida ha sido duplicada.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Printing is handed entirely to Imprimir, which reads no parameters from this handler.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub


End Class
