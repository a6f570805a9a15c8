' Manages the detail lines of a payment movement whose header id is in TxtIdMovto. Rows ticked in
' DGVBuscar are inserted as detail lines, and rows ticked in DGVCuentas are deleted. Each database
' call opens the shared Conn with Abre_Coneccion, runs a stored procedure and closes with
' Cierra_Coneccion, then Suma and Llena_Campos recompute the form. Other dialogs are driven
' through VELTEVIK_ globals set before ShowDialog and read after it, and KeyBuscar records the key
' of the last row acted on. The class also saves edits to document type and number cells, exports
' Grilla to a file, prints a Crystal account-analysis report and opens the system calculator.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Works in two passes: the first only confirms that something is ticked, and the second
    ''' validates and writes each ticked row. The grid is refreshed once at the end. Example: with
    ''' three ticked rows where the second fails Valida_Pago, two lines are inserted and one warning
    ''' follows the loop.
    ''' </summary>
    Private Sub ButtonInseSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInseSel.Click
        ' Collects failures across the whole loop, so the blocked-document warning is shown at
        ' most once, not once per row.
        Dim VIdPendiente As Boolean = False
        If DGVBuscar.Rows.Count = 0 Then
            MsgBox("No existen Filas Seleccionadas")
            Exit Sub
        End If

        Dim s As Boolean = False
        ' Convert.ToBoolean turns an empty checkbox cell (Nothing) into False, so rows that were
        ' never touched count as unticked.
        For Each Row As DataGridViewRow In DGVBuscar.Rows
            Dim Sel As Boolean = Convert.ToBoolean(Row.Cells("Sel").Value)
            If Sel = True Then
                s = True
                Exit For
            End If
        Next

        If s = False Then

            MsgBox("Debe Marcar las Filas a Seleccionar")
            Exit Sub
        End If

        For Each Row As DataGridViewRow In DGVBuscar.Rows

            Dim sel As Boolean = Convert.ToBoolean(Row.Cells("Sel").Value)

            If sel = True Then

                ' Passes the row's type, number, Rut and Fecha1 with a fixed 0. A False result
                ' leaves the row out and moves on to the next ticked row.
                If Valida_Pago(Row.Cells("TipoDoc1").Value, Row.Cells("NroDoc1").Value, Row.Cells("Rut1").Value, 0, Row.Cells("Fecha1").Value) = False Then
                    VIdPendiente = True
                    Continue For
                End If

                ' Checked inside the loop after validation, so with no header id the first valid
                ' row ends the handler before anything is written, and Suma, Llena_Campos and
                ' Buscar are skipped. Val of blank or non-numeric text gives 0.
                If Val(TxtIdMovto.Text) = 0 Then
                    MsgBox("Debe crear y grabar encabezado del movimiento. Luego crear detalle")
                    Exit Sub
                End If

                Try
                    ' Opens and closes a connection for every row, so each insert is a separate
                    ' call and earlier rows stay written if a later one fails.
                    Abre_Coneccion(False)
                    Dim ReadOCta As System.Data.SqlClient.SqlCommand
                    ReadOCta = New SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
                    ReadOCta.CommandType = System.Data.CommandType.StoredProcedure

                    Dim param5 As SqlParameter
                    param5 = ReadOCta.Parameters.Add("@IdMovtoDet", System.Data.SqlDbType.BigInt)
                    ' A zero id is sent for every new line, and the procedure hands the resulting
                    ' id back through @IdMovtoDetAct.
                    param5.Value = 0

                    Dim param33 As SqlParameter
                    param33 = ReadOCta.Parameters.Add("@idmovto", System.Data.SqlDbType.BigInt)
                    param33.Value = Val(TxtIdMovto.Text)

                    Dim param1 As SqlParameter
                    param1 = ReadOCta.Parameters.Add("@Cuenta", System.Data.SqlDbType.VarChar, 20)
                    param1.Value = Row.Cells("Cuenta1").Value.ToString

                    Dim param22 As SqlParameter
                    param22 = ReadOCta.Parameters.Add("@clasificador", System.Data.SqlDbType.VarChar, 20)
                    param22.Value = Row.Cells("Clasificador1").Value.ToString

                    Dim param6 As SqlParameter
                    param6 = ReadOCta.Parameters.Add("@TipoDoc", System.Data.SqlDbType.VarChar, 20)
                    param6.Value = Row.Cells("TipoDoc1").Value.ToString

                    Dim param7 As SqlParameter
                    param7 = ReadOCta.Parameters.Add("@nrodoc", System.Data.SqlDbType.BigInt)
                    param7.Value = Row.Cells("NroDoc1").Value.ToString

                    Dim param10 As SqlParameter
                    param10 = ReadOCta.Parameters.Add("@fechadoc", System.Data.SqlDbType.VarChar, 10)
                    param10.Value = Row.Cells("FechaDoc1").Value.ToString

                    Dim param11 As SqlParameter
                    param11 = ReadOCta.Parameters.Add("@fechavence", System.Data.SqlDbType.VarChar, 10)
                    param11.Value = Row.Cells("FechaVence1").Value.ToString

                    Dim param12 As SqlParameter
                    param12 = ReadOCta.Parameters.Add("@idlibrocabeza", System.Data.SqlDbType.BigInt)
                    param12.Value = Row.Cells("idLibroCabeza1").Value.ToString

                    Dim param13 As SqlParameter
                    param13 = ReadOCta.Parameters.Add("@idper", System.Data.SqlDbType.BigInt)
                    param13.Value = Row.Cells("IdPer1").Value.ToString

                    Dim param30 As SqlParameter
                    param30 = ReadOCta.Parameters.Add("@rut", System.Data.SqlDbType.VarChar, 30)
                    param30.Value = Row.Cells("Rut1").Value.ToString

                    Dim param14 As SqlParameter
                    param14 = ReadOCta.Parameters.Add("@cresultado", System.Data.SqlDbType.VarChar, 20)
                    param14.Value = Row.Cells("CResultado1").Value.ToString

                    Dim param15 As SqlParameter
                    param15 = ReadOCta.Parameters.Add("@glosa", System.Data.SqlDbType.VarChar, 50)
                    param15.Value = Row.Cells("Glosa1").Value.ToString

                    Dim param16 As SqlParameter
                    param16 = ReadOCta.Parameters.Add("@debe", System.Data.SqlDbType.Money)
                    ' The debit parameter is filled from Haber1 and the credit from Debe1, so each
                    ' inserted line carries the selected amount on the opposite side from the
                    ' source row.
                    param16.Value = Row.Cells("Haber1").Value.ToString

                    Dim param17 As SqlParameter
                    param17 = ReadOCta.Parameters.Add("@haber", System.Data.SqlDbType.Money)
                    param17.Value = Row.Cells("Debe1").Value.ToString

                    Dim param40 As SqlParameter
                    param40 = ReadOCta.Parameters.Add("@IdLibroRef", System.Data.SqlDbType.BigInt)
                    param40.Value = 0

                    Dim param18 As SqlParameter
                    param18 = ReadOCta.Parameters.Add("@IdMovtoDetAct", System.Data.SqlDbType.BigInt)
                    ' The output value is read into xidmovtodet only after the command has run and
                    ' the connection is closed.
                    param18.Direction = ParameterDirection.Output

                    ReadOCta.ExecuteReader()
                    Cierra_Coneccion()
                    xidmovtodet = param18.Value

                Catch ex As Exception
                    ' On failure the error text is shown, xidmovtodet is reset to 0 and the loop
                    ' continues with the next ticked row.
                    Cierra_Coneccion()
                    MsgBox(ex.ToString, MsgBoxStyle.OkOnly)
                    xidmovtodet = 0

                End Try
            End If
        Next


        If VIdPendiente = True Then
            MsgBox("No se insertaron documentos bloqueados para pago")
        End If

        ' Reached whenever the loop finishes, even when every ticked row failed validation, so
        ' btnPagoDetracciones is enabled in that case too.
        Suma()
        Llena_Campos()

        Buscar()

        btnPagoDetracciones.Enabled = True

    End Sub

    ''' <summary>
    ''' Deletes each ticked DGVCuentas line after a Yes/No confirmation. For each line it runs the
    ''' delete procedure, then a status-change command for the same detail id, then writes a note.
    ''' </summary>
    Private Sub ButtomEliminarSelec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtomEliminarSelec.Click

        If DGVCuentas.Rows.Count = 0 Then
            MsgBox("No existen Filas a Eliminar")
            Exit Sub
        End If

        Dim s As Boolean = False
        For Each Row As DataGridViewRow In DGVCuentas.Rows
            Dim Sel As Boolean = Convert.ToBoolean(Row.Cells("Sel1").Value)
            If Sel = True Then
                s = True
                Exit For
            End If
        Next

        If s = False Then

            MsgBox("Debe Marcar las Filas a Eliminar")
            Exit Sub
        End If

        ' Style 4 gives Yes/No buttons, and answering No ends the handler before any row is
        ' touched.
        If MsgBox("¿ Esta seguro de Eliminar las filas seleccionas?", 4) = vbNo Then Exit Sub

        For Each Row As DataGridViewRow In DGVCuentas.Rows

            Dim sel As Boolean = Convert.ToBoolean(Row.Cells("Sel1").Value)

            If sel = True Then

                Try
                    Abre_Coneccion(False)
                    Dim ReadOCta As System.Data.SqlClient.SqlCommand
                    ReadOCta = New SqlCommand("TORVEREX_contmovtodetalle_Eliminar", Conn)
                    ReadOCta.CommandType = System.Data.CommandType.StoredProcedure
                    Dim param1 As SqlParameter
                    param1 = ReadOCta.Parameters.Add("@IdMovtoDet", System.Data.SqlDbType.BigInt)
                    param1.Value = Row.Cells("IdMovtoDet").Value.ToString
                    ReadOCta.ExecuteReader()
                    ' The flag is set only after the delete call returns. If the delete throws, no
                    ' note is written for that row.
                    WModif_Detalle = True
                    Cierra_Coneccion()

                    ' Keeps the deleted id for the status-change command that follows on a new
                    ' connection.
                    xidmovtodet = CLng(Row.Cells("IdMovtoDet").Value.ToString)


                    Abre_Coneccion(False)
                    Dim ReadOCta3 As New SqlCommand
                    ' Sent as command text with named parameters: the client and company globals,
                    ' a literal empty third argument and the deleted detail id.
                    ReadOCta3.CommandText = "exec TORVEREX_VITesoreriaDetPago_CambiaEstado @Cliente, @Empresa, '', @IdMovtoDet"
                    ReadOCta3.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                    ReadOCta3.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                    ReadOCta3.Parameters.AddWithValue("@IdMovtoDet", xidmovtodet)
                    ReadOCta3.Connection = Conn
                    ReadOCta3.ExecuteNonQuery()
                    Cierra_Coneccion()


                Catch ex As Exception
                    ' An error in either call shows its message and the loop moves on. If the
                    ' delete itself throws, the status-change command is not run for that row.
                    MsgBox(ex.ToString, MsgBoxStyle.OkOnly)
                End Try

                ' A deleted row sets the flag, so its note is written after the Try. The flag is
                ' reset after the note.
                If WModif_Detalle = True Then
                    Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modif.Cta.", "Modifica Cuentas de " + ComboTipoMovto.Text + " Nº" + TxtNroMovto.Text)
                    WModif_Detalle = False
                End If

            End If
        Next

        ' Only the totals and fields are refreshed here. DGVBuscar is not searched again, unlike
        ' after an insert.
        Suma()
        Llena_Campos()

    End Sub

    ''' <summary>
    ''' Paints ticked rows Tomato. Unticked rows keep whatever color they already had.
    ''' </summary>
    Private Sub aplicarcolor()
        If DGVBuscar.RowCount > 0 Then
            For Each Row As Windows.Forms.DataGridViewRow In DGVBuscar.Rows
                If Convert.ToBoolean(Row.Cells("Sel").Value) = True Then
                    Row.DefaultCellStyle.BackColor = Color.Tomato
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Commits a checkbox edit as soon as the cell turns dirty. This lets the Sel value be read
    ''' straight away and makes CellValueChanged fire on the click instead of when the cell loses
    ''' focus.
    ''' </summary>
    Private Sub DGVBuscar_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.CurrentCellDirtyStateChanged
        If DGVBuscar.IsCurrentCellDirty Then
            DGVBuscar.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Ticks every row and paints it light yellow. Each assignment also raises CellValueChanged.
    ''' </summary>
    Private Sub ButtonSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSel.Click

        Dim i As Integer
        For i = 0 To DGVBuscar.RowCount - 1 Step 1
            DGVBuscar.Item("Sel", i).Value = True
            DGVBuscar.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
        Next i

    End Sub

    ''' <summary>
    ''' Unticks every row and resets it to white, which clears colors set here or by aplicarcolor.
    ''' </summary>
    Private Sub ButtonDSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDSel.Click

        Dim i As Integer
        For i = 0 To DGVBuscar.RowCount - 1 Step 1
            DGVBuscar.Item("Sel", i).Value = False
            DGVBuscar.Rows(i).DefaultCellStyle.BackColor = Color.White
        Next i


    End Sub

    ''' <summary>
    ''' Opens FormEContMov for a new entry by setting the shared action and key globals first. Once
    ''' the dialog closes, KeyBuscar takes the current row's detail id if that cell is selected.
    ''' </summary>
    Private Sub ButtonVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVoucher.Click
        Dim operat As New FormEContMov
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Editable"
        operat.ShowDialog()

        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                KeyBuscar = DGVBuscar.Item("IdMovtoDet1", DGVBuscar.CurrentCell.RowIndex).Value
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens FormEContMovEdit for the current row. It requires the current cell to be selected, and
    ''' passes the detail id, movement id and date through globals.
    ''' </summary>
    Private Sub ButtonAlinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAlinea.Click

        Dim operat As New FormEContMovEdit

        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdMovtoDet1", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar.Item("IdMovtoDet1", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdMovto1", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                ' These are cleared before the dialog so that a dialog which sets neither ("" and
                ' 0) leaves the grid row unchanged.
                VELTEVIK_varstr1 = ""
                VELTEVIK_varnum1 = 0
                operat.ShowDialog()


                If VELTEVIK_varstr1 <> "" Or VELTEVIK_varnum1 <> 0 Then
                    ' Writing these cells raises CellValueChanged, which saves to the database
                    ' only when the changed column index is 14 or 15.
                    DGVBuscar.Item("TipoDoc1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_varstr1
                    DGVBuscar.Item("NroDoc1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_varnum1
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Only checks that a current cell exists. Muestra_mov also requires it to be selected, so an
    ''' unselected cell opens nothing but still sets KeyBuscar.
    ''' </summary>
    Private Sub ButtonVerMovimiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerMovimiento.Click

        If IsNothing(DGVBuscar.CurrentCell) = False Then
            Muestra_mov()
            ' Runs after Muestra_mov, so it overwrites the IdMovto1 value stored there with the
            ' row's IdMovtoDet1.
            KeyBuscar = DGVBuscar.Item("IdMovtoDet1", DGVBuscar.CurrentCell.RowIndex).Value

        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Opens FormEContMov in edit mode on the movement header (IdMovto1) of the current row, not on
    ''' the detail line.
    ''' </summary>
    Private Sub Muestra_mov()
        Dim operat As New FormEContMov

        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdMovto1", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "Editable"
                KeyBuscar = DGVBuscar.Item("IdMovto1", DGVBuscar.CurrentCell.RowIndex).Value
                operat.ShowDialog()

            End If

        End If

    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub

    ''' <summary>
    ''' FileName is cleared first so a cancelled dialog leaves "" and nothing is exported. It
    ''' exports Grilla, not DGVBuscar. There is no Try here, so an export error propagates out of
    ''' the click handler.
    ''' </summary>
    Private Sub ExportarExcel()

        SaveFile.FileName = ""
        SaveFile.ShowDialog()

        If SaveFile.FileName <> "" Then

            Exportador.Export(Me.Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")

        End If
    End Sub

    ''' <summary>
    ''' CheckBoxFolio selects the "1" family of reports, and VELTEVIK_Pais selects the country variant.
    ''' Both spellings of Peru map to the same file.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim Informe As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim oDatosInfo As New FormInformes

        Dim ruta_Informe As String

        If CheckBoxFolio.Checked = False Then
            Select Case VELTEVIK_Pais
                Case "Peru", "Perú"
                    ' The leading backslash means VELTEVIK_RutaInformes must not end with a separator.
                    ruta_Informe = "\Inf_AnalisisCuenta_PE.rpt"
                Case "Mexico"
                    ruta_Informe = "\Inf_AnalisisCuenta_MX.rpt"
                Case Else
                    ruta_Informe = "\Inf_AnalisisCuenta.rpt"
            End Select
        Else
            Select Case VELTEVIK_Pais
                Case "Peru", "Perú"
                    ruta_Informe = "\Inf_AnalisisCuenta1_PE.rpt"
                Case "Mexico"
                    ruta_Informe = "\Inf_AnalisisCuenta1_MX.rpt"
                Case Else
                    ruta_Informe = "\Inf_AnalisisCuenta1.rpt"
            End Select
        End If


        ' The file name is appended directly to VELTEVIK_RutaInformes.
        Informe.Load(VELTEVIK_RutaInformes + ruta_Informe)

        ' Sets report-wide credentials, while the loop below also applies them to each table's own
        ' logon.
        Informe.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim connectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim logOnInfo As CrystalDecisions.Shared.TableLogOnInfo

        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        ' Each table gets the runtime logon, and its Location is pointed at VELTEVIK_Conn_bdatos.
        ' Without this, the report would query the server and database it was designed against.
        For Each table In Informe.Database.Tables
            connectionInfo.ServerName = VELTEVIK_Conn_ftp
            connectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            connectionInfo.UserID = VELTEVIK_Conn_usuario
            connectionInfo.Password = VELTEVIK_Conn_clave

            logOnInfo = table.LogOnInfo
            logOnInfo.ConnectionInfo = connectionInfo

            table.ApplyLogOnInfo(logOnInfo)

            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next



        ' These names must match the parameters defined in the loaded .rpt file, and every variant
        ' receives the same set.
        Informe.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Informe.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        ' The year comes from VELTEVIK_Fecha, not from the date pickers.
        Informe.SetParameterValue("@Ano", Year(VELTEVIK_Fecha))
        Informe.SetParameterValue("@Cuenta", TxtCuenta.Text.Trim)
        Informe.SetParameterValue("@Tipo", ComboTipo.Text.Trim)
        Informe.SetParameterValue("@Clasificador", TxtClasificador.Text.Trim)
        Informe.SetParameterValue("@Rut", TxtRut.Text.Trim)
        Informe.SetParameterValue("@Orden", ComboOrden.Text.Trim)
        ' Val makes a blank or non-numeric month 0.
        Informe.SetParameterValue("@Mes", Val(TxtMes.Text.Trim))
        Informe.SetParameterValue("@Cuenta1", TxtCuenta1.Text.Trim)
        ' The picker values are passed as full DateTime values, including their time part.
        Informe.SetParameterValue("@FechaInicio", DTPFechaInicio.Value)
        Informe.SetParameterValue("@FechaFin", DTPFechaFin.Value)
        Informe.SetParameterValue("@CResultado", TxtCResultado.Text.Trim)
        Informe.SetParameterValue("@NroDoc", 0)

        oDatosInfo.CrystalReportViewer1.ReportSource = Informe
        oDatosInfo.ShowDialog()
        ' The report is released only after the modal viewer closes, since the viewer still uses
        ' it while it is shown.
        Informe.Close()
        Informe.Dispose()

    End Sub

    ''' <summary>
    ''' Fires for any committed cell change, including Sel ticks, but writes to the database only
    ''' for column indexes 14 and 15.
    ''' </summary>
    Private Sub DGVBuscar_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged


        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' Uses the current cell's row rather than e.RowIndex, and GrabarCelda does the
                ' same.
                KeyBuscar = DGVBuscar.Item("IdMovtoDet1", DGVBuscar.CurrentCell.RowIndex).Value
                Dim Pos_Celda_Fila, Pos_Celda_columna As Integer
                ' The position is recorded before the save and restored after it, so the user's
                ' current cell is reselected once GrabarCelda runs.
                Pos_Celda_Fila = DGVBuscar.CurrentCell.RowIndex
                Pos_Celda_columna = DGVBuscar.CurrentCell.ColumnIndex
                If e.ColumnIndex = 14 Then
                    GrabarCelda()
                ElseIf e.ColumnIndex = 15 Then
                    GrabarCelda()
                End If
                'Posiciona en la CELDA que estaba anteriormente
                DGVBuscar.CurrentCell = DGVBuscar.Item(Pos_Celda_columna, Pos_Celda_Fila)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the current row's TipoDoc1 and NroDoc1 against its IdMovtoDet1. It relies on the
    ''' changed cell being in the current row.
    ''' </summary>
    Private Sub GrabarCelda()

        Try
            Abre_Coneccion(False)
            Dim ReadOCta As System.Data.SqlClient.SqlCommand
            ReadOCta = New SqlCommand("TORVEREX_contmovtodetalle_GrabarTipoDo", Conn)
            ReadOCta.CommandType = System.Data.CommandType.StoredProcedure

            Dim param5 As SqlParameter
            param5 = ReadOCta.Parameters.Add("@IdMovtoDet", System.Data.SqlDbType.BigInt)
            param5.Value = DGVBuscar.Item("IdMovtoDet1", DGVBuscar.CurrentCell.RowIndex).Value

            Dim param6 As SqlParameter
            param6 = ReadOCta.Parameters.Add("@TipoDoc", System.Data.SqlDbType.VarChar, 20)
            param6.Value = DGVBuscar.Item("TipoDoc1", DGVBuscar.CurrentCell.RowIndex).Value

            Dim param7 As SqlParameter
            param7 = ReadOCta.Parameters.Add("@nrodoc", System.Data.SqlDbType.BigInt)
            param7.Value = DGVBuscar.Item("NroDoc1", DGVBuscar.CurrentCell.RowIndex).Value




            ReadOCta.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            ' Shows the full exception text. The edited grid value stays as typed even though it
            ' was not saved.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly)

        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ExportarVaucherExcel()

    End Sub

    ''' <summary>
    ''' Same flow as ExportarExcel on Grilla, except an export error is caught and shown as a short
    ''' message.
    ''' </summary>
    Private Sub ExportarVaucherExcel()

        SaveFile.FileName = ""
        SaveFile.ShowDialog()

        If SaveFile.FileName <> "" Then

            Try

                Exportador.Export(Me.Grilla, SaveFile.FileName)
                MsgBox("Exportacion completa")

            Catch ex As Exception
                MsgBox("Error al Esportar : " & ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Starts calc.exe through Process with no arguments, leaving the operating system to locate
    ''' it. Any failure to start only shows a message.
    ''' </summary>
    Private Sub ButtonCalculadora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalculadora.Click

        Try
            Dim p As New Process

            p.StartInfo.FileName = "calc.exe"
            p.StartInfo.Arguments = ""
            p.Start()


        Catch ex As Exception
            MsgBox("No es Posible abrir Calculadora del Sistema Operativo")


        End Try
    End Sub

End Class
