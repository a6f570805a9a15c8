' Manages the settlement contract of the current record (Xidficha). busca_finiquitos finds the
' contract id and puts it in TxtidContratof, which every later step reads as shared state; a value
' of 0 makes the loaders, the editability check and the delete skip their work. Each write calls a
' stored procedure, then Cierra_Coneccion, then reloads DGVParam and DGVBuscarV in that order, and
' reloading the variables also recomputes the totals. KeyBuscar and KeyBuscar2 are set before a
' reload so that the grids return to the edited row. Option Compare Text makes string comparisons
' here case-insensitive, so for example a Formula of "no" counts as "No".
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

    Private Sub eliminar_Finiquito()

        ' Val gives 0 for empty or non-numeric text, so when busca_finiquitos found no contract
        ' the message is shown and nothing is deleted.
        If Val(TxtidContratof.Text) <> 0 Then
            If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
                Abre_Coneccion(False)

                Dim CMD As SqlClient.SqlCommand
                CMD = New SqlClient.SqlCommand("TORVEREX_RemContratoCabeza_Eliminar", Conn)
                CMD.CommandType = CommandType.StoredProcedure

                Dim IParam As New SqlClient.SqlParameter("@idcontrato", SqlDbType.BigInt)
                ' The id sent for deletion comes from the current row of DGVContrato, not from
                ' TxtidContratof, so DGVContrato must have a current cell at this point.
                IParam.Value = DGVContrato.Item("IdContrato", DGVContrato.CurrentCell.RowIndex).Value
                CMD.Parameters.Add(IParam)

                Dim IParam2 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                IParam2.Value = VELTEVIK_cliente
                CMD.Parameters.Add(IParam2)

                Dim IParam3 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                IParam3.Value = VELTEVIK_empresa
                CMD.Parameters.Add(IParam3)

                Dim IParam4 As New SqlClient.SqlParameter("@idficha", SqlDbType.BigInt)
                IParam4.Value = Xidficha
                CMD.Parameters.Add(IParam4)

                Try
                    ' A failure in the procedure is only shown as a message and the method carries
                    ' on, so the connection is still closed and the grids are reloaded.
                    CMD.ExecuteReader()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()
                ' After a deletion the header is reloaded, then the parameters, and then
                ' actualizarparam runs the parameter update again and reloads both grids.
                llenaCabezaFiniquito()
                BuscarParamFiniquito()
                actualizarparam()
            End If
        Else
            MsgBox("No hay finiquito que eliminar.")
        End If

    End Sub

    Private Sub busca_finiquitos()
        Abre_Coneccion(False)
        Dim Gcmd2 As New SqlClient.SqlCommand()
        Dim Gdr2 As SqlClient.SqlDataReader

        ' The tag 'FiniquitoDesdeSistema' is passed to every procedure in this file, so lookup,
        ' load, update and print all work on the same set of data; VELTEVIK_Cresultado is sent as
        ' the currency.
        Gcmd2.CommandText = String.Format("exec TORVEREX_Remcontrato_Buscar @Contrato,@Cliente,@Empresa,@Moneda,'FiniquitoDesdeSistema'")
        Gcmd2.Parameters.AddWithValue("@Contrato", TxtNficha.Text)
        Gcmd2.Parameters.AddWithValue("@Cliente", VELTEVIK_cliente)
        Gcmd2.Parameters.AddWithValue("@Empresa", VELTEVIK_empresa)
        Gcmd2.Parameters.AddWithValue("@Moneda", VELTEVIK_Cresultado)
        Gcmd2.Connection = Conn
        Gdr2 = Gcmd2.ExecuteReader()

        If Gdr2.Read Then
            ' Only the first returned row is used. A null id becomes 0, which makes every method
            ' guarded by Val(TxtidContratof.Text) <> 0 skip its work. With no row, the id also
            ' becomes 0.
            TxtidContratof.Text = IIf(DBNull.Value.Equals(Gdr2("IdContrato")), 0, Gdr2("IdContrato"))
        Else
            TxtidContratof.Text = "0"
        End If
        ' The reader is closed before Cierra_Coneccion, so the connection is not left with an open
        ' reader.
        Gdr2.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub BuscarParamFiniquito()
        If Val(TxtidContratof.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim Consulta As String
            ' The id goes into the SQL text as the number returned by Val, while client and
            ' company are parameters; an id of 12 gives "exec ...
            ' @Cliente,@Empresa,12,'Si','FiniquitoDesdeSistema'".
            Consulta = "exec TORVEREX_RemContratoDetalleParam_Buscar @Cliente,@Empresa," & Val(TxtidContratof.Text)
            Consulta = Consulta + ",'Si'"
            Consulta = Consulta + ",'FiniquitoDesdeSistema'"
            Dim da As New SqlClient.SqlDataAdapter(Consulta, Conn)
            da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_cliente)
            da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_empresa)
            Dim bs As New BindingSource()
            Dim dt As New DataTable()
            da.Fill(dt)
            bs.DataSource = dt
            ' The grid is first bound straight to the DataTable; the BindingSource is bound only
            ' when a row has to be found again.
            DGVParam.DataSource = bs.DataSource
            Cierra_Coneccion()

            ' A KeyBuscar of 0 means there is no row to return to; Editar_Grilla and the clear
            ' handler set it from the IdContdet of the row they touch.
            If KeyBuscar <> 0 Then
                Dim FilaEncontrar As Integer
                ' Find returns -1 when no row has this Idcontdet, for example after that row was
                ' removed, and the scroll below is then skipped.
                FilaEncontrar = bs.Find("Idcontdet", KeyBuscar)
                bs.Position = FilaEncontrar
                ' Binding the grid to bs makes it follow bs.Position, so the row that was found
                ' becomes the current row.
                DGVParam.DataSource = bs
                If FilaEncontrar >= 0 Then DGVParam.FirstDisplayedScrollingRowIndex = FilaEncontrar
            End If
        End If
    End Sub

    Private Sub buscar_variableFiniquito()
        If Val(TxtidContratof.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim Consulta As String
            Consulta = "exec TORVEREX_RemContratoDetalleValorVar_Buscar @Cliente,@Empresa," & Val(TxtidContratof.Text)
            Consulta = Consulta + ",'Si'"
            Consulta = Consulta + ",'FiniquitoDesdeSistema'"
            Dim da As New SqlClient.SqlDataAdapter(Consulta, Conn)
            da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_cliente)
            da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_empresa)
            Dim bs As New BindingSource()
            Dim dt As New DataTable()
            da.Fill(dt)
            bs.DataSource = dt
            DGVBuscarV.DataSource = bs.DataSource
            Cierra_Coneccion()

            ' KeyBuscar2 holds the CodVar set in DGVBuscarV_CellValueChanged; while it is empty
            ' the grid is not repositioned.
            If KeyBuscar2 <> "" Then

                Dim FilaEncontrar As String

                FilaEncontrar = bs.Find("CodVar", KeyBuscar2)
                bs.Position = FilaEncontrar
                DGVBuscarV.DataSource = bs
                If FilaEncontrar >= 0 Then DGVBuscarV.FirstDisplayedScrollingRowIndex = FilaEncontrar

            End If
            ' The totals are recalculated after every variable reload, so each path that saves,
            ' clears or updates ends with fresh totals.
            calcula_totalfiniquito()
        End If


    End Sub

    Private Sub ButtonActualizar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        actualizarparam()
    End Sub
    ''' <summary>
    ''' Runs TORVEREX_RemContratoDetalleParam_Actualizar for the current contract, then
    ''' Activa_Campos(3), then reloads parameters and variables; on an error the connection is
    ''' closed in the Catch instead.
    ''' </summary>
    Private Sub actualizarparam()
        Try

            Abre_Coneccion(False)
            Dim CMD As SqlClient.SqlCommand
            CMD = New SqlClient.SqlCommand("TORVEREX_RemContratoDetalleParam_Actualizar", Conn)
            CMD.CommandType = CommandType.StoredProcedure

            Dim IParam2 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            IParam2.Value = VELTEVIK_cliente
            CMD.Parameters.Add(IParam2)

            Dim IParam21 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            IParam21.Value = VELTEVIK_empresa
            CMD.Parameters.Add(IParam21)

            Dim IParam23 As New SqlClient.SqlParameter("@idContrato", SqlDbType.BigInt)
            IParam23.Value = Val(TxtidContratof.Text)
            CMD.Parameters.Add(IParam23)

            Dim IParam22 As New SqlClient.SqlParameter("@uso", SqlDbType.VarChar, 50)
            IParam22.Value = "FiniquitoDesdeSistema"
            CMD.Parameters.Add(IParam22)

            CMD.ExecuteReader()
            Cierra_Coneccion()

            Activa_Campos(3)
            BuscarParamFiniquito()
            buscar_variableFiniquito()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Same procedure and parameters as actualizarparam, but without the Activa_Campos(3) step
    ''' before the reloads.
    ''' </summary>
    Private Sub actualizarfiniquito()
        Try

            Abre_Coneccion(False)
            Dim CMD As SqlClient.SqlCommand
            CMD = New SqlClient.SqlCommand("TORVEREX_RemContratoDetalleParam_Actualizar", Conn)
            CMD.CommandType = CommandType.StoredProcedure

            Dim IParam2 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            IParam2.Value = VELTEVIK_cliente
            CMD.Parameters.Add(IParam2)

            Dim IParam21 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            IParam21.Value = VELTEVIK_empresa
            CMD.Parameters.Add(IParam21)

            Dim IParam23 As New SqlClient.SqlParameter("@idContrato", SqlDbType.BigInt)
            IParam23.Value = Val(TxtidContratof.Text)
            CMD.Parameters.Add(IParam23)

            Dim IParam22 As New SqlClient.SqlParameter("@uso", SqlDbType.VarChar, 50)
            IParam22.Value = "FiniquitoDesdeSistema"
            CMD.Parameters.Add(IParam22)

            CMD.ExecuteReader()
            Cierra_Coneccion()

            BuscarParamFiniquito()
            buscar_variableFiniquito()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ButtonEditFini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditFini.Click
        Editar_Grilla()
    End Sub

    ''' <summary>
    ''' Opens FormERemContratoEdit for the chosen parameter row, passing its values through the
    ''' VELTEVIK_ globals. A current cell that is not selected counts as no selection.
    ''' </summary>
    Private Sub Editar_Grilla()

        Dim FormDetalle As New FormERemContratoEdit

        If IsNothing(DGVParam.CurrentCell) = False Then
            If DGVParam.CurrentCell.Selected Then

                ' Setting KeyBuscar here lets BuscarParamFiniquito select this row again after the
                ' dialog closes.
                KeyBuscar = DGVParam.Item("IdContdet", DGVParam.CurrentCell.RowIndex).Value

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVParam.Item("IdContdet", DGVParam.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVParam.Item("Nombre3", DGVParam.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVParam.Item("TipoDato", DGVParam.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = DGVParam.Item("IdParametro", DGVParam.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual5 = DGVParam.Item("IdContrato3", DGVParam.CurrentCell.RowIndex).Value

                ' The VELTEVIK_ globals are set before ShowDialog, which blocks until the dialog
                ' closes. The reload afterwards shows the new value, and KeyBuscar brings the grid
                ' back to the same row.
                FormDetalle.ShowDialog()
                ' Forms shown with ShowDialog are not disposed when they close, so Dispose is
                ' called explicitly.
                FormDetalle.Dispose()
                BuscarParamFiniquito()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Bound to ButtonLimpiar: calls TORVEREX_RemContratoDetalleParam_Limpiar with the IdContdet of
    ''' the selected parameter row, after asking for confirmation.
    ''' </summary>
    Private Sub ButtonElim_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLimpiar.Click

        If IsNothing(DGVParam.CurrentCell) = False Then
            If DGVParam.CurrentCell.Selected Then

                ' KeyBuscar is set before the question, so even after answering No the next
                ' parameter reload returns to this row.
                KeyBuscar = DGVParam.Item("IdContdet", DGVParam.CurrentCell.RowIndex).Value

                If MsgBox("¿ Esta seguro de Limpiar el Valor ?", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
                    Abre_Coneccion(False)
                    Dim CMD As SqlClient.SqlCommand
                    CMD = New SqlClient.SqlCommand("TORVEREX_RemContratoDetalleParam_Limpiar", Conn)
                    CMD.CommandType = CommandType.StoredProcedure
                    Dim IParam As New SqlClient.SqlParameter("@idContDet", SqlDbType.BigInt)
                    IParam.Value = DGVParam.Item("IdContdet", DGVParam.CurrentCell.RowIndex).Value
                    CMD.Parameters.Add(IParam)


                    Try
                        CMD.ExecuteReader()

                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    Cierra_Coneccion()

                    ' Both grids are reloaded, and with the variable reload the totals are
                    ' recalculated as well.
                    BuscarParamFiniquito()
                    buscar_variableFiniquito()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' This handler is the one bound to ButtonActualizar2 through Handles; ButtonActualizar2_Click
    ''' has no Handles clause.
    ''' </summary>
    Private Sub ButtonActualizar2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar2.Click
        actualizarfiniquito()
    End Sub

    ' While a value is saved and the list reloaded: the reload commits the cell again (Mono), which is not saved twice.
    Private Grabando As Boolean

    Private Sub DGVBuscarV_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscarV.CellValueChanged

        ' A save starts only for changes in the column at index 8; the value saved is read from
        ' the Valor2 column of the current row.
        If e.ColumnIndex = 8 Then
            If IsNothing(DGVBuscarV.CurrentCell) = False Then
                If DGVBuscarV.CurrentCell.Selected And Not Grabando Then
                    Grabando = True

                    ' KeyBuscar2 is set first, so the reload returns to this variable's row
                    ' whether or not the value is saved.
                    KeyBuscar2 = DGVBuscarV.Item("CodVar", DGVBuscarV.CurrentCell.RowIndex).Value

                    ' When the variable is not editable nothing is saved, but the grid is still
                    ' reloaded from the database, which puts the stored value back over what was
                    ' typed.
                    If variableeseditable(KeyBuscar2) Then

                        Try
                            Abre_Coneccion(False)
                            Dim CMD As SqlClient.SqlCommand
                            CMD = New SqlClient.SqlCommand("TORVEREX_RemContratoDetalleValorVar_Grabar", Conn)
                            CMD.CommandType = CommandType.StoredProcedure

                            Dim IParam As New SqlClient.SqlParameter("@IdContDet", SqlDbType.BigInt)
                            ' Val turns an empty or non-numeric id cell into 0 before it is sent.
                            IParam.Value = Val(DGVBuscarV.Item("IdCondet", DGVBuscarV.CurrentCell.RowIndex).Value)
                            CMD.Parameters.Add(IParam)

                            Dim IParam2 As New SqlClient.SqlParameter("@IdContrato", SqlDbType.BigInt)
                            IParam2.Value = Val(DGVBuscarV.Item("idcontrato2", DGVBuscarV.CurrentCell.RowIndex).Value)
                            CMD.Parameters.Add(IParam2)

                            Dim IParam3 As New SqlClient.SqlParameter("@Codvar", SqlDbType.VarChar, 5)
                            IParam3.Value = DGVBuscarV.Item("CodVar", DGVBuscarV.CurrentCell.RowIndex).Value
                            CMD.Parameters.Add(IParam3)

                            Dim IParam21 As New SqlClient.SqlParameter("@Valor", SqlDbType.Money)
                            ' CDbl throws on an empty or non-numeric value; the Catch shows the
                            ' message and closes the connection, and nothing is saved.
                            IParam21.Value = CDbl(DGVBuscarV.Item("Valor2", DGVBuscarV.CurrentCell.RowIndex).Value)
                            CMD.Parameters.Add(IParam21)

                            Dim IParam22 As New SqlClient.SqlParameter("@Fecha", SqlDbType.VarChar, 10)
                            ' The period date is sent as text of at most 10 characters.
                            IParam22.Value = VELTEVIK_Fecha
                            CMD.Parameters.Add(IParam22)

                            CMD.ExecuteReader()
                            Cierra_Coneccion()


                        Catch ex As Exception
                            MsgBox(ex.ToString)
                            Cierra_Coneccion()
                        End Try
                    End If
                    buscar_variableFiniquito()
                    Grabando = False

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks TORVEREX_RemVaraibles_Editar about the variable for the year and month of
    ''' VELTEVIK_Fecha. The result is True only when the first row's Formula is "No"; it is False
    ''' with no contract, no row, a null Formula or any other value.
    ''' </summary>
    Private Function variableeseditable(variable As String) As Boolean
        Dim AGcmd As New SqlClient.SqlCommand()
        Dim Agdr As SqlClient.SqlDataReader

        variableeseditable = False
        If Val(TxtidContratof.Text) <> 0 Then
            Abre_Coneccion(False)
            ' Year and month are added to the SQL text as integer literals, after the three
            ' parameters.
            AGcmd.CommandText = String.Format("exec TORVEREX_RemVaraibles_Editar @Cliente,@Empresa,@Variable," & Year(VELTEVIK_Fecha) & "," & Month(VELTEVIK_Fecha))
            AGcmd.Parameters.AddWithValue("@Cliente", VELTEVIK_cliente)
            AGcmd.Parameters.AddWithValue("@Empresa", VELTEVIK_empresa)
            ' If(variable, "") turns Nothing into an empty string, so the parameter always has a
            ' value to send.
            AGcmd.Parameters.AddWithValue("@Variable", If(variable, ""))
            AGcmd.Connection = Conn
            Agdr = AGcmd.ExecuteReader()

            If Agdr.Read Then
                If IIf(DBNull.Value.Equals(Agdr("Formula")), "", Agdr("Formula")) = "No" Then
                    variableeseditable = True
                Else
                    variableeseditable = False
                End If
            End If
            Agdr.Close()
            Cierra_Coneccion()
        End If
    End Function


    ''' <summary>
    ''' Opens FormBGlosas in "Seleccionar" mode with VELTEVIK_LlaveActual set to 26 and copies back
    ''' whatever the dialog leaves in VELTEVIK_varstr1; clearing it first means TxtCausal becomes
    ''' empty if the dialog leaves it untouched.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim FormBuscar As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 26
        VELTEVIK_AccionActual = "Seleccionar"
        FormBuscar.ShowDialog()
        TxtCausal.Text = VELTEVIK_varstr1
    End Sub

    Private Sub DGVParam_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVParam.CellDoubleClick
        Editar_Grilla()
    End Sub

    ''' <summary>
    ''' The order matters: Generar runs first, then the chosen template is downloaded, and the usage
    ''' tag is put in VELTEVIK_LlaveActual before DocWord builds the document for the contract,
    ''' template, period and record.
    ''' </summary>
    Private Sub ButtonImprFini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprFini.Click
        Generar()
        DescargarAchivo()
        VELTEVIK_LlaveActual = "FiniquitoDesdeSistema"

        Dim Doc As New DocWord(VELTEVIK_Coneccion, VELTEVIK_empresa, VELTEVIK_Cliente)
        Doc.GenerarDocWord(Val(TxtidContratof.Text), ComboBoxFormato.SelectedValue, Month(VELTEVIK_Fecha), Year(VELTEVIK_Fecha), Xidficha)

    End Sub

    Private Sub DescargarAchivo()
        ' With no template chosen in the combo, nothing is downloaded.
        If ComboBoxFormato.Text <> "" Then
            Bajar_Archivo(ComboBoxFormato.Text, DirectorioTrabajo + "/Plantillas/" + ComboBoxFormato.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBoxFormato with the template file names stored for this client and company under
    ''' the usage tag.
    ''' </summary>
    Private Sub Llena_Formatos()
        Dim adapter As SqlClient.SqlDataAdapter
        Dim selectCommand As String
        Dim ds As DataSet
        Dim Usado As String

        ds = New DataSet
        Abre_Coneccion(False)

        Usado = "Liquidacion"

        selectCommand = "Select NombreArchivo from RemContratoArchivos where Cliente=@Cliente and Empresa=@Empresa and uso='FiniquitoDesdeSistema'"
        adapter = New SqlClient.SqlDataAdapter(selectCommand, Conn)
        adapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_cliente)
        adapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_empresa)

        adapter.Fill(ds, "Archivo")
        Cierra_Coneccion()
        ComboBoxFormato.DataSource = ds.Tables("Archivo")
        ComboBoxFormato.DisplayMember = "NombreArchivo"
        ' The file name is both the text shown and the value, so the SelectedValue passed to
        ' GenerarDocWord is the template file name.
        ComboBoxFormato.ValueMember = "NombreArchivo"
    End Sub

    Private Sub ButtonCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalcular.Click

        ' When the fixed-term type equals aComboTipoPlazoFijo(1), the indemnity for work or job is
        ' computed first; after that both branches run the same three steps in the same order.
        If ComboTipoPlazoFijo.Text = aComboTipoPlazoFijo(1) Then

            calcula_IndemPorObraoFaena()
            calcula_Imponibles()
            actualizavariablesfiniquito()
            SumaVacaciones()
        Else

            calcula_Imponibles()
            actualizavariablesfiniquito()
            SumaVacaciones()
        End If

    End Sub

    ''' <summary>
    ''' Splits the span from DTPFecha1Cont to DTPFechaFin into 365-day years and 30-day months, with
    ''' the leftover days taken from the calendar, and accrues 15 days per year, 1.25 per month and
    ''' 1.25/30 (0.041666667) per day. For example, 800 days gives 2 years (800 Mod 365 = 70), 2
    ''' months (70 Mod 30 = 10) and about 10 leftover days, so 30 + 2.5 + 0.42 ≈ 32.92 days.
    ''' </summary>
    Private Sub CalculoDiasVacaciones()
        Dim dtr As SqlDataReader
        Dim CMD As SqlCommand

        Dim dias As Integer
        Dim fechaInicio As Date
        Dim fechafin As Date
        Dim feriado As Integer
        Dim fechaintAnios As Date
        Dim totaldias As Decimal
        Dim DiasEnteros, anios, meses As Decimal
        Dim DiasIng As Decimal
        Try
            fechaInicio = Me.DTPFecha1Cont.Value 'Fecha inicio del rango
            fechafin = Me.DTPFechaFin.Value 'Fecha fin del rango

            ' diferencia de fechas en dias
            dias = DateDiff(DateInterval.Day, fechaInicio, fechafin)
            DiasEnteros = CDec(dias)

            ' Under 365 days anios keeps its default of 0, and under 30 leftover days meses stays
            ' 0.
            If DiasEnteros >= 365 Then ' calcula parte entera
                anios = Int(DiasEnteros / 365)
                dias = CInt(Int(DiasEnteros Mod 365))
            Else
                dias = CInt(DiasEnteros) ' si es menor a 365 dias se le pasa los dias
            End If

            If dias >= 30 Then ' se calculan los meses
                meses = CInt(Int(dias / 30))
                dias = dias Mod 30
            End If

            ' The leftover days are counted from start plus whole months and years up to the end
            ' date, so they follow real month and year lengths rather than the remainder of the
            ' 30-day split.
            fechaintAnios = CDate(fechaInicio.AddMonths(CInt(Int(meses))).AddYears(CInt(Int(anios)))) 'fin de los clculos de las fechas capturadas de anos meses y dias
            ' Abs keeps the leftover days positive; with an end date before the start, both splits
            ' give 0 and the whole gap is accrued as days.
            DiasIng = CDec(Math.Abs(DateDiff(DateInterval.Day, fechaintAnios, fechafin)))

            '************Calculo de dias feriados
            feriado = calcula_feriados()
            '****************CALCULO DE DIAS DE VACACIONES UTILIZANDO EL TIPO DECIMAL****************
            anios = anios * CDec(15)
            meses = CDec(meses * 1.25)
            DiasIng = CDec(DiasIng * 0.041666667)

            totaldias = anios + meses + DiasIng

            Abre_Coneccion(False)

            ' The result fields are filled only when this procedure returns a row; none of its
            ' columns are read here.
            CMD = New SqlCommand With {.Connection = Conn, .CommandText = String.Format("TORVEREX_RemFiniquito_CalculaFechas @Idficha,@Ingreso,@Hasta,@DiasOEmp")
                    }
            CMD.Parameters.AddWithValue("@Idficha", Xidficha)
            ' CStr formats the dates with the current culture before they are sent.
            CMD.Parameters.AddWithValue("@Ingreso", CStr(Me.DtpIngresoVacaciones.Value))
            CMD.Parameters.AddWithValue("@Hasta", CStr(Me.DtpFhastaVacaciones.Value))
            CMD.Parameters.AddWithValue("@DiasOEmp", Me.TxtdiasOEmpF.Text)
            dtr = CMD.ExecuteReader

            If dtr.Read Then
                ' Running days = accrued + days with other employers (Val, 0 when blank) − days
                ' taken + holidays; for example 32.92 + 0 − 5 + 2 = 29.92. CDbl on a blank
                ' taken-days field throws, and the Catch shows the error.
                Me.TxtDiasVacCorriF.Text = CStr(CDbl(totaldias) + Val(Me.TxtdiasOEmpF.Text) - CDbl(txt_vactomada.Text) + feriado)
                Me.txtDiasVacHabf.Text = CStr(totaldias)

                Me.TxtDiasVacaCorre.Text = CStr(totaldias)

                ' The holiday count is fetched again, and TxtDiasVacCorriF is computed again with
                ' it, replacing the earlier value.
                feriado = calcula_feriados()
                Me.TxtDiasVacCorriF.Text = CStr(CDbl(totaldias) + Val(Me.TxtdiasOEmpF.Text) - CDbl(txt_vactomada.Text) + feriado)

                ' N0 shows whole numbers with group separators and N2 two decimals; text that is
                ' not numeric is left as it is.
                If IsNumeric(Me.TxtHabImpo.Text) Then Me.TxtHabImpo.Text = CDbl(Me.TxtHabImpo.Text).ToString("N0")
                If IsNumeric(Me.TxtHabImpoSGrat.Text) Then Me.TxtHabImpoSGrat.Text = CDbl(Me.TxtHabImpoSGrat.Text).ToString("N0")
                If IsNumeric(Me.TxtDiasVacCorriF.Text) Then Me.TxtDiasVacCorriF.Text = CDbl(Me.TxtDiasVacCorriF.Text).ToString("N2")
                If IsNumeric(Me.txtDiasVacHabf.Text) Then Me.txtDiasVacHabf.Text = CDbl(Me.txtDiasVacHabf.Text).ToString("N2")
                If IsNumeric(Me.TxtDiasVacaCorre.Text) Then Me.TxtDiasVacaCorre.Text = CDbl(Me.TxtDiasVacaCorre.Text).ToString("N2")

                ' When the days taken exceed the accrued days nothing is paid; otherwise the
                ' running days are paid.
                If Val(Me.txt_vactomada.Text) > Val(Me.txtDiasVacHabf.Text) Then
                    Me.txtDiasPagar.Text = CStr(0)
                Else
                    Me.txtDiasPagar.Text = CStr(CDbl(Me.TxtDiasVacCorriF.Text))
                End If

            End If

            ' txtNL is filled even when the procedure returned no row.
            txtNL.Text = CStr(feriado)

            If dtr.IsClosed Then
            Else
                dtr.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Finally closes the connection on every path, including after an error shown by the
            ' Catch.
            Cierra_Coneccion()
        End Try
    End Sub

End Class
