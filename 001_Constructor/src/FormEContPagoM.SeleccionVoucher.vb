' Builds the detail lines of an accounting movement from a grid of candidate documents (DGVBuscar)
' and removes detail lines from the grid of the movement's current lines (DGVCuentas), all through
' stored procedures. Insertion goes through TORVEREX_contmovtodetalle_Grabar, either for the
' current DGVBuscar row (Graba_Linea) or for every checked row after Valida_Pago approves it
' (ButtonInseSel_Click). Deletion runs per checked DGVCuentas row and records a note for each one.
' Both paths finish with Suma and Llena_Campos. The form, its lookup dialogs and these methods
' pass data through shared globals such as Conn, xidmovto, xidmovtodet and the VELTEVIK_ values.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormEContPagoM
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the DGVBuscar row under the current cell as a new detail line of the movement in
    ''' TxtIdMovto. The database key of the new line is left in xidmovtodet, which is 0 when
    ''' anything fails. It needs a current cell, because every value is read through
    ''' DGVBuscar.CurrentCell.RowIndex. Without one, the exception goes to the catch block and is
    ''' shown in a message box.
    ''' </summary>
    Private Sub Graba_Linea()

        Try
            Abre_Coneccion(False)


            Dim MiCommand As SqlCommand = _
               New SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
            MiCommand.CommandType = System.Data.CommandType.StoredProcedure


            Dim PmIdMovtoDet As SqlParameter = _
               New SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
            ' An @IdMovtoDet of 0 goes with the output @IdMovtoDetAct that the procedure returns.
            ' The returned value is the id of the line this call writes.
            PmIdMovtoDet.Value = 0
            MiCommand.Parameters.Add(PmIdMovtoDet)

            Dim Pmidmovto As SqlParameter = _
               New SqlParameter("@idmovto", SqlDbType.BigInt)
            ' Val takes the leading number of the text, so "15" and "15abc" both give 15. Blank or
            ' non-numeric text gives 0.
            Pmidmovto.Value = Val(TxtIdMovto.Text)
            MiCommand.Parameters.Add(Pmidmovto)

            Dim PmCuenta As SqlParameter = _
               New SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
            PmCuenta.Value = DGVBuscar.Item("Cuenta1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(PmCuenta)

            Dim Pmclasificador As SqlParameter = _
               New SqlParameter("@clasificador", SqlDbType.VarChar, 20)
            Pmclasificador.Value = DGVBuscar.Item("Clasificador1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(Pmclasificador)

            Dim PmTipoDoc As SqlParameter = _
                New SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
            PmTipoDoc.Value = DGVBuscar.Item("TipoDoc1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(PmTipoDoc)

            Dim Pmnrodoc As SqlParameter = _
               New SqlParameter("@nrodoc", SqlDbType.BigInt)
            Pmnrodoc.Value = DGVBuscar.Item("NroDoc1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(Pmnrodoc)

            Dim Pmfechadoc As SqlParameter = _
                New SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
            Pmfechadoc.Value = DGVBuscar.Item("FechaDoc1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(Pmfechadoc)

            Dim Pmfechavence As SqlParameter = _
                New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            Pmfechavence.Value = DGVBuscar.Item("FechaVence1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(Pmfechavence)

            Dim Pmidlibrocabeza As SqlParameter = _
               New SqlParameter("@idlibrocabeza", SqlDbType.BigInt)
            Pmidlibrocabeza.Value = DGVBuscar.Item("IdLibroCabeza1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(Pmidlibrocabeza)

            Dim PmIdPer As SqlParameter = _
              New SqlParameter("@idper", SqlDbType.BigInt)
            PmIdPer.Value = DGVBuscar.Item("IdPer1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(PmIdPer)


            Dim Pmrut As SqlParameter = _
                    New SqlParameter("@rut", SqlDbType.VarChar, 30)
            Pmrut.Value = DGVBuscar.Item("Rut1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(Pmrut)

            Dim Pmcresultado As SqlParameter = _
                    New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            Pmcresultado.Value = DGVBuscar.Item("CResultado1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(Pmcresultado)

            Dim Pmglosa As SqlParameter = _
                    New SqlParameter("@glosa", SqlDbType.VarChar, 50)
            Pmglosa.Value = DGVBuscar.Item("Glosa1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(Pmglosa)

            Dim Pmdebe As SqlParameter = _
                    New SqlParameter("@debe", SqlDbType.Money)
            ' The cross is deliberate: the row's Haber1 value goes to @debe and Debe1 goes to
            ' @haber. The detail line is therefore posted on the opposite side from the grid
            ' column it came from. ButtonInseSel_Click does the same.
            Pmdebe.Value = DGVBuscar.Item("Haber1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(Pmdebe)

            Dim Pmhaber As SqlParameter = _
                   New SqlParameter("@haber", SqlDbType.Money)
            Pmhaber.Value = DGVBuscar.Item("Debe1", DGVBuscar.CurrentCell.RowIndex).Value
            MiCommand.Parameters.Add(Pmhaber)


            Dim PmIdLibroRef As SqlParameter = _
             New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
            PmIdLibroRef.Value = 0
            MiCommand.Parameters.Add(PmIdLibroRef)

            Dim PmIdMovtoDetAct As SqlParameter = _
              New SqlParameter("@IdMovtoDetAct", SqlDbType.BigInt)
            PmIdMovtoDetAct.Direction = ParameterDirection.Output
            MiCommand.Parameters.Add(PmIdMovtoDetAct)

            MiCommand.ExecuteNonQuery()
            ' The connection can be closed before the output parameter is read because its value
            ' is already filled in once ExecuteNonQuery returns.
            Cierra_Coneccion()

            xidmovtodet = PmIdMovtoDetAct.Value

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            xidmovtodet = 0
        End Try

    End Sub

    ''' <summary>
    ''' Loads the header and detail rows of movement xidmovto for the current client, company, year
    ''' and month of VELTEVIK_Fecha. DGVCuentas and Grilla both get the same DataTable, so they
    ''' always show one result set. DGVBuscar is rebound to it only when KeyBuscar is set.
    ''' </summary>
    Private Sub BuscarVoucherContables()

        Try
            Dim MsgL As String

            Try
                Abre_Coneccion(False)

                ' The trailing literal 0 is sent as the procedure's sixth argument. The other five
                ' values are bound as parameters below.
                Dim sql As String = "exec TORVEREX_contmovto_cabecera_detalle_buscar @Cliente,@Empresa,@Ano,@Mes,@IdMovto,0"


                Dim da As New SqlDataAdapter(sql, Conn)
                da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                da.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
                da.SelectCommand.Parameters.AddWithValue("@Mes", VELTEVIK_Fecha.Month)
                da.SelectCommand.Parameters.AddWithValue("@IdMovto", xidmovto)

                Dim bs As New BindingSource
                Dim dt As New DataTable
                da.Fill(dt)
                bs.DataSource = dt

                DGVCuentas.DataSource = bs.DataSource
                Grilla.DataSource = bs.DataSource
                DGVCuentas.Refresh()

                ' BindingSource.Find returns -1 when no row has IdMovto = KeyBuscar. That is why
                ' the scroll below is guarded by Q >= 0: a negative
                ' FirstDisplayedScrollingRowIndex would throw.
                If KeyBuscar <> 0 Then
                    Dim Q As Integer = bs.Find("IdMovto", KeyBuscar)
                    bs.Position = Q
                    DGVBuscar.DataSource = bs
                    If Q >= 0 Then
                        DGVBuscar.FirstDisplayedScrollingRowIndex = Q
                    End If
                End If

                ' Column 23 is read by position, not by name, so it depends on the column order
                ' the procedure returns. With an empty result, CurrentRow is Nothing and the error
                ' reaches the general handler below.
                Dim I As Integer = DGVCuentas.CurrentRow.Index
                TxtNroMovto.Text = DGVCuentas.Item(23, I).Value.ToString

            Catch EX1 As InvalidOperationException
                MsgL = "Error. Operacion no valida"
                MessageBox.Show(MsgL, "Voucher Masivo", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Catch ex As Exception
                MsgL = ex.Message
                MessageBox.Show(MsgL, "Voucher Masivo", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Finally
            ' Runs whether or not the load worked, so the connection is closed and the Rut1 header
            ' gets its VELTEVIK_NombreID label on every call.
            Cierra_Coneccion()
            DGVBuscar.Columns("Rut1").HeaderText = VELTEVIK_NombreID
        End Try

    End Sub

    Private Sub ButtonAyudaCuenta1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta1.Click
        ' The picked account comes back through VELTEVIK_varstr1 and VELTEVIK_varstr2. They are
        ' cleared first, so closing the dialog without a choice leaves both text boxes empty
        ' instead of holding an earlier pick.
        Dim AForm As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        AForm.ShowDialog()
        TxtCuenta1.Text = VELTEVIK_varstr1
        TxtNombreCuenta1.Text = VELTEVIK_varstr2
        ' Carga_Cuenta1 runs after the text boxes are set, so it works from the account that was
        ' just chosen.
        Carga_Cuenta1()

    End Sub

    ''' <summary>
    ''' Same pick-and-load sequence as ButtonAyudaCuenta1_Click, but the choice is made in
    ''' FormBCuentasContables.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA1.Click
        Dim AForm As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        AForm.ShowDialog()
        TxtCuenta1.Text = VELTEVIK_varstr1
        TxtNombreCuenta1.Text = VELTEVIK_varstr2
        Carga_Cuenta1()
    End Sub

    Private Sub TxtCuenta1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuenta1.LostFocus

        ' Runs the same Carga_Cuenta1 load for an account typed by hand as for one picked in a
        ' dialog.
        Carga_Cuenta1()

    End Sub

    ''' <summary>
    ''' Only VELTEVIK_varstr1 is returned here; cancelling the dialog empties TxtCResultado.
    ''' </summary>
    Private Sub ButtonAyudaCResultado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim BForm As New FormBGlosas2
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        BForm.ShowDialog()
        TxtCResultado.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' Enables Button2 only for a row whose cconciliacion value is "Si". Under Option Compare Text,
    ''' "si" and "SI" also match. Any other value also hides PanelEditarNro.
    ''' </summary>
    Private Sub DGVCuentas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCuentas.CellClick
        Try

            Dim Cconcilia As String = DGVCuentas.Item("cconciliacion", DGVCuentas.CurrentCell.RowIndex).Value.ToString

            If Cconcilia = "Si" Then
                Button2.Enabled = True
            Else
                Button2.Enabled = False
                PanelEditarNro.Visible = False
            End If

            ' IdMovto and NroMovto are read from DGVBuscar's current row, not from the DGVCuentas
            ' row that was clicked. The empty catch block silently ignores a missing current cell
            ' or a null value.
            TxtIdMovto.Text = DGVBuscar.Item("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value
            TxtNroMovto.Text = DGVBuscar.Item("NroMovto", DGVBuscar.CurrentCell.RowIndex).Value

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' A double click on the search grid runs the INSERTAR routine.
        INSERTAR()
    End Sub

    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        ' Tints the row light yellow when the Sel box is checked and white when it is cleared.
        ' ch.Value already holds the new state because DGVBuscar_CurrentCellDirtyStateChanged
        ' commits the edit as soon as the box changes.
        If e.ColumnIndex = Me.DGVBuscar.Columns("Sel").Index Then
            Dim ch As DataGridViewCheckBoxCell = _
                DirectCast(Me.DGVBuscar.Rows(e.RowIndex).Cells("Sel"), DataGridViewCheckBoxCell)
            Dim marcado As Boolean = _
                Convert.ToBoolean(ch.Value)
            If marcado Then
                Me.DGVBuscar.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightYellow
            Else
                Me.DGVBuscar.Rows(e.RowIndex).DefaultCellStyle.BackColor =
                Color.White
            End If

        End If
    End Sub

    Private Sub DGVCuentas_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCuentas.CellContentClick
        ' Same highlighting for the Sel1 check box of DGVCuentas, which ButtomEliminarSelec_Click
        ' uses to choose the rows to delete.
        If e.ColumnIndex = Me.DGVCuentas.Columns("Sel1").Index Then
            Dim ch As DataGridViewCheckBoxCell = _
                DirectCast(Me.DGVCuentas.Rows(e.RowIndex).Cells("Sel1"), DataGridViewCheckBoxCell)
            Dim marcado As Boolean = _
                Convert.ToBoolean(ch.Value)
            If marcado Then
                Me.DGVCuentas.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightYellow
            Else
                Me.DGVCuentas.Rows(e.RowIndex).DefaultCellStyle.BackColor =
                Color.White
            End If

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Option Compare Text makes this test case-insensitive. Any value other than "Seleccionar"
        ' opens the edit in "Editar" mode.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If

    End Sub


    Private Sub TxtCorrelativo1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCorrelativo1.LostFocus

        ' Blank, non-numeric and zero entries skip the lookup, so the account fields keep their
        ' current values.
        If Val(TxtCorrelativo1.Text) = 0 Then Exit Sub

        Dim reader As SqlDataReader = Nothing
        Try
            Abre_Coneccion(False)

            Dim Cmd As New SqlCommand
            Cmd.CommandText = "exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente,@Empresa,@Ano,@Correlativo"
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cmd.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            ' The raw text is sent, not the Val result. Text such as "12abc" passes the check
            ' above and is still sent as "12abc".
            Cmd.Parameters.AddWithValue("@Correlativo", TxtCorrelativo1.Text)
            Cmd.Connection = Conn

            reader = Cmd.ExecuteReader

            If reader.Read() Then

                ' A DBNull column becomes an empty string so that assigning it to a text box does
                ' not fail.
                TxtNombreCuenta1.Text = IIf(DBNull.Value.Equals(reader.Item("Nombre")), "", reader.Item("Nombre"))
                TxtCuenta1.Text = IIf(DBNull.Value.Equals(reader.Item("Cuenta")), "", reader.Item("Cuenta"))
                widctacont1 = IIf(DBNull.Value.Equals(reader.Item("idctacont")), "", reader.Item("idctacont"))
            Else
                TxtNombreCuenta1.Text = ""
                TxtCuenta1.Text = ""
                widctacont1 = 0
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' The reader is closed before the connection and is only closed if ExecuteReader got
            ' as far as creating it.
            If reader IsNot Nothing Then reader.Close()
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a detail line for each checked Sel row of DGVBuscar. A first pass only confirms that
    ''' at least one row is checked, and the second pass writes the lines. Rows rejected by
    ''' Valida_Pago are skipped, and one message at the end reports them.
    ''' </summary>
    Private Sub ButtonInseSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInseSel.Click
        Dim WingresoNo As Boolean = False
        If DGVBuscar.Rows.Count = 0 Then
            MsgBox("No existen Filas Seleccionadas")
            Exit Sub
        End If
        Dim Pasa As Boolean = False
        For Each row As DataGridViewRow In DGVBuscar.Rows
            Dim marcado As Boolean = Convert.ToBoolean(row.Cells("Sel").Value)
            If marcado Then
                Pasa = True
                Exit For
            End If
        Next
        If Not Pasa Then
            MsgBox("Debe Marcar las Filas a Seleccionar")
            Exit Sub
        End If

        For Each row As DataGridViewRow In DGVBuscar.Rows

            Dim marcado As Boolean = Convert.ToBoolean(row.Cells("Sel").Value)

            If marcado Then

                ' Valida_Pago gets the row's document type, number, RUT, a literal 0 and Fecha1. A
                ' False result skips only this row, and the loop continues with the next checked
                ' row.
                If Not Valida_Pago(row.Cells("TipoDoc1").Value, row.Cells("NroDoc1").Value, row.Cells("Rut1").Value, 0, row.Cells("Fecha1").Value) Then
                    WingresoNo = True
                    Continue For
                End If

                ' This header check runs inside the loop and after Valida_Pago. Exit Sub leaves
                ' without Suma and Llena_Campos and without the blocked-documents message.
                If Val(TxtIdMovto.Text) = 0 Then
                    MsgBox("Debe crear y grabar encabezado del movimiento. Luego crear detalle")
                    Exit Sub
                End If

                Try
                    ' A connection is opened and closed for every row. An error on one row,
                    ' including a Nothing cell value reaching ToString, is shown and sets
                    ' xidmovtodet to 0, and the loop goes on to the next row.
                    Abre_Coneccion(False)

                    Dim MiCommand As SqlCommand = _
                       New SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
                    MiCommand.CommandType = System.Data.CommandType.StoredProcedure


                    Dim PmIdMovtoDet As SqlParameter = _
                       New SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
                    PmIdMovtoDet.Value = 0
                    MiCommand.Parameters.Add(PmIdMovtoDet)

                    Dim Pmidmovto As SqlParameter = _
                       New SqlParameter("@idmovto", SqlDbType.BigInt)
                    Pmidmovto.Value = Val(TxtIdMovto.Text)
                    MiCommand.Parameters.Add(Pmidmovto)

                    Dim PmCuenta As SqlParameter = _
                       New SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
                    PmCuenta.Value = row.Cells("Cuenta1").Value.ToString
                    MiCommand.Parameters.Add(PmCuenta)


                    Dim Pmclasificador As SqlParameter = _
                       New SqlParameter("@clasificador", SqlDbType.VarChar, 20)
                    Pmclasificador.Value = row.Cells("Clasificador1").Value.ToString
                    MiCommand.Parameters.Add(Pmclasificador)

                    Dim PmTipoDoc As SqlParameter = _
                        New SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
                    PmTipoDoc.Value = row.Cells("TipoDoc1").Value.ToString
                    MiCommand.Parameters.Add(PmTipoDoc)

                    Dim Pmnrodoc As SqlParameter = _
                       New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    ' Values are sent as strings, including those for BigInt and Money parameters.
                    ' SqlClient converts them when the command runs, so non-numeric text fails
                    ' there and is reported by the catch block.
                    Pmnrodoc.Value = row.Cells("NroDoc1").Value.ToString
                    MiCommand.Parameters.Add(Pmnrodoc)

                    Dim Pmfechadoc As SqlParameter = _
                        New SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
                    Pmfechadoc.Value = row.Cells("FechaDoc1").Value.ToString
                    MiCommand.Parameters.Add(Pmfechadoc)

                    Dim Pmfechavence As SqlParameter = _
                        New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
                    Pmfechavence.Value = row.Cells("FechaVence1").Value.ToString
                    MiCommand.Parameters.Add(Pmfechavence)

                    Dim Pmidlibrocabeza As SqlParameter = _
                       New SqlParameter("@idlibrocabeza", SqlDbType.BigInt)
                    Pmidlibrocabeza.Value = row.Cells("idLibroCabeza1").Value.ToString
                    MiCommand.Parameters.Add(Pmidlibrocabeza)

                    Dim PmIdPer As SqlParameter = _
                     New SqlParameter("@idper", SqlDbType.BigInt)
                    PmIdPer.Value = row.Cells("IdPer1").Value.ToString
                    MiCommand.Parameters.Add(PmIdPer)

                    Dim Pmrut As SqlParameter = _
                            New SqlParameter("@rut", SqlDbType.VarChar, 30)
                    Pmrut.Value = row.Cells("Rut1").Value.ToString
                    MiCommand.Parameters.Add(Pmrut)

                    Dim Pmcresultado As SqlParameter = _
                            New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
                    Pmcresultado.Value = row.Cells("CResultado1").Value.ToString
                    MiCommand.Parameters.Add(Pmcresultado)

                    Dim Pmglosa As SqlParameter = _
                            New SqlParameter("@glosa", SqlDbType.VarChar, 50)
                    Pmglosa.Value = row.Cells("Glosa1").Value.ToString
                    MiCommand.Parameters.Add(Pmglosa)

                    Dim Pmdebe As SqlParameter = _
                            New SqlParameter("@debe", SqlDbType.Money)
                    Pmdebe.Value = row.Cells("Haber1").Value.ToString
                    MiCommand.Parameters.Add(Pmdebe)

                    Dim Pmhaber As SqlParameter = _
                           New SqlParameter("@haber", SqlDbType.Money)
                    Pmhaber.Value = row.Cells("Debe1").Value.ToString
                    MiCommand.Parameters.Add(Pmhaber)

                    Dim PmIdLibroRef As SqlParameter = _
                     New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
                    PmIdLibroRef.Value = 0
                    MiCommand.Parameters.Add(PmIdLibroRef)

                    Dim PmIdMovtoDetAct As SqlParameter = _
                      New SqlParameter("@IdMovtoDetAct", SqlDbType.BigInt)
                    PmIdMovtoDetAct.Direction = ParameterDirection.Output
                    MiCommand.Parameters.Add(PmIdMovtoDetAct)

                    MiCommand.ExecuteNonQuery()
                    Cierra_Coneccion()

                    xidmovtodet = PmIdMovtoDetAct.Value

                Catch ex As Exception
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                    xidmovtodet = 0
                End Try
            End If
        Next
        If WingresoNo Then
            MsgBox("No se insertaron documentos bloqueados para pago")
        End If

        ' Totals and fields are refreshed once, after every checked row has been tried.
        Suma()
        Llena_Campos()

    End Sub

    ''' <summary>
    ''' Deletes every checked Sel1 line of DGVCuentas after a yes/no confirmation. A note is
    ''' recorded for each line that is deleted. Totals and fields are refreshed at the end, once.
    ''' </summary>
    Private Sub ButtomEliminarSelec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtomEliminarSelec.Click

        If DGVCuentas.Rows.Count = 0 Then
            MsgBox("No existen Filas a Eliminar")
            Exit Sub
        End If
        Dim Pasa As Boolean = False
        For Each row As DataGridViewRow In DGVCuentas.Rows
            Dim marcado As Boolean = Convert.ToBoolean(row.Cells("Sel1").Value)
            If marcado Then
                Pasa = True
                Exit For
            End If
        Next
        If Not Pasa Then
            MsgBox("Debe Marcar las Filas a Eliminar")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar las filas seleccionas?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        For Each row As DataGridViewRow In DGVCuentas.Rows

            Dim marcado As Boolean = Convert.ToBoolean(row.Cells("Sel1").Value)

            If marcado Then
                ' An exception from opening the connection is not caught here. Only the procedure
                ' call below is inside a Try.
                Abre_Coneccion(False)
                Dim Cmd As SqlCommand = New SqlCommand("TORVEREX_contmovtodetalle_Eliminar", Conn)
                Cmd.CommandType = System.Data.CommandType.StoredProcedure

                Dim PmIdMovtoDet As SqlParameter = _
                    New SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
                ' The line is identified by its IdMovtoDet cell. A failed delete is shown and
                ' leaves WModif_Detalle unset, so no note is written for that row.
                PmIdMovtoDet.Value = row.Cells("IdMovtoDet").Value.ToString
                Cmd.Parameters.Add(PmIdMovtoDet)

                Try
                    Cmd.ExecuteReader()
                    WModif_Detalle = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                ' A deleted row sets WModif_Detalle, so it gets its note; the flag is reset after
                ' the note.
                If WModif_Detalle Then
                    ' The note records the movement id as a Long, from Val of TxtIdMovto, with the
                    ' movement type and number taken from ComboTipoMovto and TxtNroMovto.
                    Graba_Notas("Movto Cont.", CLng(Val(TxtIdMovto.Text)), "Modif.Cta.", "Modifica Cuentas de " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
                    WModif_Detalle = False
                End If

            End If
        Next
        Suma()
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Paints every row whose Sel box is checked in tomato red. Rows that are not checked keep
    ''' their current color.
    ''' </summary>
    Private Sub aplicarcolor()

        If DGVBuscar.RowCount > 0 Then
            For Each row As DataGridViewRow In DGVBuscar.Rows
                If Convert.ToBoolean(row.Cells("Sel").Value) = True Then
                    row.DefaultCellStyle.BackColor = System.Drawing.Color.Tomato
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' A checkbox edit is normally not committed until the cell loses focus. Committing at once
    ''' lets Sel handlers and loops read the new checked state immediately, as
    ''' DGVBuscar_CellContentClick does.
    ''' </summary>
    Private Sub DGVBuscar_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.CurrentCellDirtyStateChanged

        If Me.DGVBuscar.IsCurrentCellDirty Then
            Me.DGVBuscar.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub
End Class
