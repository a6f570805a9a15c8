' Event handlers for the accounting voucher form. They duplicate the whole voucher or one detail
' line, open the book document or supplier linked to the selected line, print an account analysis
' report, export debt accounts to a file, and show or hide the account analysis panel. Most
' handlers read the selected row of DGVCuentas through CurrentCell.RowIndex. Database work opens
' the shared Conn with Abre_Coneccion, runs a stored procedure, closes it with Cierra_Coneccion,
' then calls Llena_Campos to reload the form. Keys for child forms travel in shared variables such
' as VELTEVIK_LlaveActual and KeyBuscar, which are set before each ShowDialog.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Object
Imports System.Runtime.InteropServices.Marshal
Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form


    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        ' A voucher in a closed period is rejected before anything on the form is changed.
        If booPeriodoLVoucher = True Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If
        ' Only vouchers whose typing mode is not aTipoDigitacion(1) may be duplicated.
        If TxtTipoDigitacion.Text = aTipoDigitacion(1) Then
            MsgBox("Digitacion Automatica. No se puede Duplicar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Duplicar Registro ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim lIdMovtoAnt As Long
        ' The source id must be captured here, because the next line overwrites TxtIdMovto and the
        ' old value would otherwise be lost before the stored procedure needs it.
        lIdMovtoAnt = Val(TxtIdMovto.Text)
        ' Zeroing the id and number, and resetting the state and typing mode to the first entries
        ' of their arrays, makes the form describe a new unposted, manually typed voucher before
        ' Grabar runs.
        TxtIdMovto.Text = 0
        TxtNroMovto.Text = 0
        TxtEstadoCont.Text = aEstadoCont(0)
        TxtTipoDigitacion.Text = aTipoDigitacion(0)
        ' Grabar is called outside the Try, so an exception raised while saving the new header is
        ' not caught by this handler's Catch.
        Grabar()
        Try
            Abre_Coneccion(False)
            Dim cm As New SqlClient.SqlCommand("TORVEREX_contmovtocabeza_Duplicar", Conn)
            cm.CommandType = CommandType.StoredProcedure

            Dim prmLibros As New SqlClient.SqlParameter("@IdMovto", SqlDbType.BigInt)
            prmLibros.Value = Val(TxtIdMovto.Text)
            cm.Parameters.Add(prmLibros)

            Dim prmLibros2 As New SqlClient.SqlParameter("@IdMovtoant", SqlDbType.BigInt)
            prmLibros2.Value = lIdMovtoAnt
            cm.Parameters.Add(prmLibros2)

            ' The procedure is run through ExecuteReader, but no rows are read from the result.
            cm.ExecuteReader()
            Cierra_Coneccion()
            ' The totals are rechecked and a "Crea" note is logged for the new id. For example,
            ' with ComboTipoMovto showing "Traspaso" and TxtNroMovto holding 15, the note text is
            ' "Crea Traspaso Nº15". Llena_Campos then reloads the form.
            Chequea_Total()
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Crea", "Crea " + ComboTipoMovto.Text + " Nº" + TxtNroMovto.Text)
            Llena_Campos()

        Catch ex As Exception
            ' On failure the full exception text is shown, and the form keeps the reset id,
            ' number, state and typing values.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the selected line's TipoDoc to a book category by comparing it with entries of
    ''' aTipoDoc. Indexes 0–11, 39 and 40 give "Compras"; 41, 12 and 13 give "Otras compras"; 14–16
    ''' give "Honorarios"; 19–27, 32–37, 42, 44 and 45 give "Ventas". Any other value, for example
    ''' the one at index 17, ends with a message. If the same text sits at two indexes, the earlier
    ''' branch wins.
    ''' </summary>
    Private Sub ButtonVerDoctos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerDoctos.Click
        ' Unlike the other handlers, this one does nothing and shows no message when no cell is
        ' current or selected.
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected = True Then
                Dim TipoDocto As String = ""
                If DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(0) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(1) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(2) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(3) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(4) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(5) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(6) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(7) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(8) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(9) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(10) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(11) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(39) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(40) Then
                    TipoDocto = "Compras"
                ElseIf DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(41) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(12) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(13) Then
                    TipoDocto = "Otras compras"
                ElseIf DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(14) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(15) Or _
                    DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(16) Then
                    TipoDocto = "Honorarios"
                ElseIf DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(19) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(20) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(21) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(22) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(23) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(24) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(25) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(26) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(27) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(32) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(33) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(34) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(35) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(36) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(37) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(42) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(44) Or _
                        DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(45) Then
                    TipoDocto = "Ventas"
                Else
                    MsgBox("Documento no tiene registro en Libros Auxiliares.")
                    Exit Sub
                End If
                ' The action is set to "Editar" before the IdLibroCabeza check, so it stays set
                ' even when the handler exits without opening a form.
                VELTEVIK_AccionActual = "Editar"
                ' A DBNull cell turns into "" through ToString and Val gives 0, so a line with no
                ' book link is rejected the same way as one with IdLibroCabeza 0.
                If Val(DGVCuentas.Item("IdLibroCabeza", DGVCuentas.CurrentCell.RowIndex).Value.ToString) = 0 Then
                    MsgBox("Documento No Disponible")
                    Exit Sub
                End If
                ' The book id, detail id and category are handed over in shared variables, all set
                ' before ShowDialog. The dialog is disposed once it closes.
                VELTEVIK_LlaveActual = DGVCuentas.Item("IdLibroCabeza", DGVCuentas.CurrentCell.RowIndex).Value.ToString
                KeyBuscar = DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
                Dim dg As New FormEContDoc2
                VELTEVIK_LlaveActual2 = TipoDocto
                dg.ShowDialog()
                dg.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the account analysis report for the selected line's account and rut, and shows it
    ''' modally in FormInformes.
    ''' </summary>
    Private Sub ButtonInfAnalisis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfAnalisis.Click
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected = True Then
                Dim crInforme As New ReportDocument
                Dim f As New FormInformes
                ' The picker dates are only checked for order here. The report itself receives a
                ' fixed range further down, from "01/01/2000" to "01/01/2050".
                If DTPFechaInicioVou.Value > DTPFechaFinVou.Value Then
                    MessageBox.Show("La Fecha de Inicio no puede ser mayor a la Fecha de Fin", "Analisis de Cuentas", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    f.Dispose()
                    crInforme.Dispose()
                    Exit Sub
                End If

                Dim vInforme As String
                ' "Peru" with or without the accent selects the _PE layout and "Mexico" selects
                ' the _MX layout. Any other country, including "México" with an accent, gets the
                ' base layout.
                Select Case VELTEVIK_Pais
                    Case "Peru", "Perú"
                        vInforme = "\Inf_AnalisisCuenta_PE.rpt"
                    Case "Mexico"
                        vInforme = "\Inf_AnalisisCuenta_MX.rpt"
                    Case Else
                        vInforme = "\Inf_AnalisisCuenta.rpt"
                End Select
                ' The file name starts with a backslash, so VELTEVIK_RutaInformes is expected to have
                ' no trailing separator.
                crInforme.Load(VELTEVIK_RutaInformes + vInforme)
                crInforme.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                Dim conInfo As New ConnectionInfo
                Dim myTableLogOnInfo As TableLogOnInfo
                Dim myTables As CrystalDecisions.CrystalReports.Engine.Table
                ' Every table gets the same ConnectionInfo, with the server taken from
                ' VELTEVIK_Conn_ftp. Its Location is rewritten to the configured database, so a
                ' table named Movtos in database Conta points to "Conta.dbo.Movtos".
                For Each myTables In crInforme.Database.Tables
                    conInfo.ServerName = VELTEVIK_Conn_ftp
                    conInfo.DatabaseName = VELTEVIK_Conn_bdatos
                    conInfo.UserID = VELTEVIK_Conn_usuario
                    conInfo.Password = VELTEVIK_Conn_clave
                    ' The table's logon info is read, given the new connection, and applied back.
                    ' The password is then set once more on the table's own LogOnInfo.
                    myTableLogOnInfo = myTables.LogOnInfo
                    myTableLogOnInfo.ConnectionInfo = conInfo
                    myTables.ApplyLogOnInfo(myTableLogOnInfo)
                    myTables.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    myTables.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTables.Name
                Next
                ' Only @Cuenta and @Rut come from the selected row, trimmed. The rest are fixed:
                ' pending items only, ordered by issue date, @Mes 0, empty classifier, result
                ' centre and second account, and @NroDoc 0.
                crInforme.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                crInforme.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                ' The year comes from VELTEVIK_Fecha, not from the voucher's period pickers.
                crInforme.SetParameterValue("@Ano", Year(VELTEVIK_Fecha))
                crInforme.SetParameterValue("@Cuenta", DGVCuentas.Item("Cuenta", DGVCuentas.CurrentCell.RowIndex).Value.ToString.Trim)
                crInforme.SetParameterValue("@Tipo", "Solo pendientes")
                crInforme.SetParameterValue("@Clasificador", "")
                crInforme.SetParameterValue("@Rut", DGVCuentas.Item("rut", DGVCuentas.CurrentCell.RowIndex).Value.ToString.Trim)
                crInforme.SetParameterValue("@Orden", "Fecha Emision")
                crInforme.SetParameterValue("@Mes", 0)
                crInforme.SetParameterValue("@Cuenta1", "")
                crInforme.SetParameterValue("@FechaInicio", "01/01/2000")
                crInforme.SetParameterValue("@FechaFin", "01/01/2050")
                crInforme.SetParameterValue("@CResultado", "")
                crInforme.SetParameterValue("@NroDoc", 0)
                ' The viewer form is shown modally. The form is disposed and the report closed and
                ' disposed only after the user closes it.
                f.CrystalReportViewer1.ReportSource = crInforme
                f.ShowDialog()
                f.Dispose()
                crInforme.Close()
                crInforme.Dispose()
            Else
                ' Both failed guards, no selected cell and no current cell, give the same message.
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Exports dtexpCtas through Grilla to a file picked by the user. A cancelled dialog leaves
    ''' FileName as "", which skips the export because it was cleared first.
    ''' </summary>
    Private Sub uttonExportarCtasDeuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uttonExportarCtasDeuda.Click
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Grilla's data source is replaced on each export, so the grid keeps showing
                ' dtexpCtas afterwards. Any failure gives only a generic message, and the Finally
                ' restores the cursor in both cases.
                Me.Grilla.DataSource = dtexpCtas
                Exportador.Export(Me.Grilla, SaveFile.FileName)
                MsgBox("Exportacion completa")
            Catch ex As Exception
                MsgBox("No es posible exportar registros , contacte Soporte.")
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub
    
    ''' <summary>
    ''' The analysis panel opens only when DGVCuentasC has at least one row; Button7 hides it again.
    ''' </summary>
    Private Sub ButtonVerCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerCC.Click
        If DGVCuentasC.Rows.Count <> 0 Then
            PanelCuentaAnalisis.Visible = True
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        PanelCuentaAnalisis.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the supplier form for the selected line. An IdPer of 0 or DBNull (Val of "" is 0)
    ''' gives a message instead.
    ''' </summary>
    Private Sub ButtonInfProveedor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInfProveedor.Click
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected = True Then
                If Val(DGVCuentas.Item("IdPer", DGVCuentas.CurrentCell.RowIndex).Value.ToString) = 0 Then
                    MsgBox("No existen datos de Proveedor")
                Else
                    Dim ev As New FormEPersonasProv
                    ' The raw cell value, not the Val result, is stored in the shared key before
                    ' the modal supplier form opens.
                    VELTEVIK_LlaveActual = DGVCuentas.Item("IdPer", DGVCuentas.CurrentCell.RowIndex).Value
                    ev.ShowDialog()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Adds a copy of the selected detail line to the current voucher through
    ''' TORVEREX_contmovtodetalle_Grabar. Account, classifier, TipoDoc, IdPer, rut, result centre
    ''' and glosa come from the row.
    ''' </summary>
    Private Sub ButtonRecDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecDuplicar.Click
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected = True Then
                Try
                    Abre_Coneccion(False)
                    Dim cm As New SqlClient.SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
                    cm.CommandType = CommandType.StoredProcedure

                    ' @IdMovtoDet is sent as 0 rather than the selected line's id. The id read
                    ' back afterwards comes from the output parameter @IdMovtoDetAct.
                    Dim prmLibros As New SqlClient.SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
                    prmLibros.Value = 0
                    cm.Parameters.Add(prmLibros)
                    Dim prmLibros2 As New SqlClient.SqlParameter("@idmovto", SqlDbType.BigInt)
                    prmLibros2.Value = Val(TxtIdMovto.Text)
                    cm.Parameters.Add(prmLibros2)
                    ' Row values are passed as raw cell objects into VarChar parameters of fixed
                    ' size. SqlClient sends at most that many characters, so a glosa longer than
                    ' 50 characters would be cut.
                    Dim prmLibros4 As New SqlClient.SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
                    prmLibros4.Value = DGVCuentas.Item("Cuenta", DGVCuentas.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(prmLibros4)
                    Dim prmLibros5 As New SqlClient.SqlParameter("@clasificador", SqlDbType.VarChar, 20)
                    prmLibros5.Value = DGVCuentas.Item("Clasificador", DGVCuentas.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(prmLibros5)
                    Dim prmLibros6 As New SqlClient.SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
                    prmLibros6.Value = DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(prmLibros6)
                    Dim prmLibros7 As New SqlClient.SqlParameter("@nrodoc", SqlDbType.BigInt)
                    prmLibros7.Value = 0
                    cm.Parameters.Add(prmLibros7)
                    Dim prmLibros8 As New SqlClient.SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
                    prmLibros8.Value = VELTEVIK_Fecha
                    cm.Parameters.Add(prmLibros8)
                    Dim prmLibros9 As New SqlClient.SqlParameter("@fechavence", SqlDbType.VarChar, 10)
                    prmLibros9.Value = VELTEVIK_Fecha
                    cm.Parameters.Add(prmLibros9)
                    Dim prmLibros10 As New SqlClient.SqlParameter("@idlibrocabeza", SqlDbType.BigInt)
                    prmLibros10.Value = 0
                    cm.Parameters.Add(prmLibros10)
                    Dim prmLibros11 As New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
                    prmLibros11.Value = DGVCuentas.Item("IdPer", DGVCuentas.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(prmLibros11)
                    Dim prmLibros12 As New SqlClient.SqlParameter("@rut", SqlDbType.VarChar, 30)
                    prmLibros12.Value = DGVCuentas.Item("rut", DGVCuentas.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(prmLibros12)
                    Dim prmLibros13 As New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
                    prmLibros13.Value = DGVCuentas.Item("CResultado", DGVCuentas.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(prmLibros13)
                    Dim prmLibros14 As New SqlClient.SqlParameter("@glosa", SqlDbType.VarChar, 50)
                    prmLibros14.Value = DGVCuentas.Item("Glosa", DGVCuentas.CurrentCell.RowIndex).Value
                    cm.Parameters.Add(prmLibros14)
                    ' Debe, Haber, NroDoc, IdLibroCabeza and IdLibroRef are all sent as 0, so the
                    ' copied line has no amounts and no book link. The dates are set to VELTEVIK_Fecha.
                    ' Because IdLibroCabeza is 0, ButtonVerDoctos shows "Documento No Disponible"
                    ' for this line.
                    Dim prmLibros15 As New SqlClient.SqlParameter("@debe", SqlDbType.Money)
                    prmLibros15.Value = 0
                    cm.Parameters.Add(prmLibros15)
                    Dim prmLibros16 As New SqlClient.SqlParameter("@haber", SqlDbType.Money)
                    prmLibros16.Value = 0
                    cm.Parameters.Add(prmLibros16)
                    Dim prmLibros17 As New SqlClient.SqlParameter("@IdLibroRef", SqlDbType.BigInt)
                    prmLibros17.Value = 0
                    cm.Parameters.Add(prmLibros17)
                    Dim prmLibros18 As New SqlClient.SqlParameter("@IdMovtoDetAct", SqlDbType.BigInt)
                    prmLibros18.Direction = ParameterDirection.Output
                    cm.Parameters.Add(prmLibros18)

                    ' The output value is read into KeyBuscar only after Cierra_Coneccion.
                    ' Llena_Campos and then EditarLinea run afterwards, in that order.
                    cm.ExecuteReader()
                    Cierra_Coneccion()
                    KeyBuscar = prmLibros18.Value
                    Llena_Campos()
                    EditarLinea()
                Catch ex As Exception
                    ' Any error from the command, the reload or EditarLinea is shown as full
                    ' exception text.
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
    End Sub
End Class
