' Manages a form's treasury records and the instalments of a financing record, passing keys to
' child dialogs through shared VELTEVIK_ variables and KeyBuscar and reading results back from
' them after the dialog closes. Each database step opens the shared Conn with Abre_Coneccion, runs
' one stored procedure and closes it with Cierra_Coneccion before the next step. After any change
' the grids are reloaded with Llena_Detalle or BuscarTesoreria, and totals with iniciarDatosLin
' and totalPagado. Option Compare Text makes every string test here case-insensitive, so "editar"
' matches "Editar" and "Chile" matches "CHILE".
Option Compare Text
Imports System.Data.sqlclient 'libreria de acceso a base de datos sqlserver
Imports System
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class FormVIFinanciamientoE
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The selected row's keys are handed over through the shared VELTEVIK_ variables, which are set
    ''' before the dialog opens.
    ''' </summary>
    Private Sub EditarTesoreria(ByVal Param As String)
        ' One dialog instance serves both branches, so at most one of the two ShowDialog calls
        ' runs per call.
        Dim f3 As New FormVITesoreriaE
        ' With no current cell, or one that is not selected, no keys are copied and "Editar" shows
        ' nothing.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdFinanciamiento1", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVBuscar.Item("IdDetFinanciamiento1", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = DGVBuscar.Item("IdPer", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual5 = DGVBuscar.Item("Nombre1", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual6 = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual7 = "Tesoreria"
                VELTEVIK_LlaveActual9 = DGVBuscar.Item("NroAdmin", DGVBuscar.CurrentCell.RowIndex).Value

                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' Key 8 holds the treasury id of the row being edited, and KeyBuscar mirrors
                    ' it for the dialog.
                    VELTEVIK_LlaveActual8 = DGVBuscar.Item("IdTesoreria", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = VELTEVIK_LlaveActual8
                    f3.ShowDialog()
                End If
            End If

        End If


        ' "Nuevo" runs whether or not a row is selected. Values copied from a selected row above
        ' stay in the VELTEVIK_ variables; only key 8 is reset to 0.
        If Param = "Nuevo" Then
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual8 = 0
            KeyBuscar = VELTEVIK_LlaveActual8
            f3.ShowDialog()
        End If

        ' The treasury grid is reloaded on every path, including when nothing was shown.
        BuscarTesoreria()

    End Sub

    Private Sub ButtonEditar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar2.Click
        EditarTesoreria("Editar")
    End Sub

    Private Sub buscapagos_UnaCta()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerPagos.Click


    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        buscapagos_UnaCta()
    End Sub


    ''' <summary>
    ''' Loads the financing types from the database into the combo, resets the inputs and opens the
    ''' instalment panel.
    ''' </summary>
    Private Sub btnGenerarCuotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerarCuotas.Click
        Abre_Coneccion(False)
        Dim grilla As New DataTable
        Dim qlFill As String
        Dim daGrilla As SqlDataAdapter
        grilla.Columns.Add("NombreFinanciamiento", GetType(String))
        qlFill = "EXEC TORVEREX_VIFinanciamiento_Buscar @p1, @p2, @p3, @p4"
        daGrilla = New SqlDataAdapter(qlFill, Conn)
        ' Prefixing "" turns a Nothing value into an empty string, so the parameter always carries
        ' a string.
        daGrilla.SelectCommand.Parameters.AddWithValue("@p1", "" & VELTEVIK_Cliente)
        daGrilla.SelectCommand.Parameters.AddWithValue("@p2", "" & VELTEVIK_Empresa)
        daGrilla.SelectCommand.Parameters.AddWithValue("@p3", "" & VELTEVIK_Proyecto)
        ' @p3 and @p4 both receive the project value.
        daGrilla.SelectCommand.Parameters.AddWithValue("@p4", "" & VELTEVIK_Proyecto)
        daGrilla.Fill(grilla)
        ' With no rows the combo keeps whatever data source it had before.
        If (grilla.Rows.Count > 0) Then
            cmbTipoFinanciamientoCuotas.DataSource = grilla
            cmbTipoFinanciamientoCuotas.DisplayMember = "NombreFinanciamiento"
            cmbTipoFinanciamientoCuotas.ValueMember = "NombreFinanciamiento"
            cmbTipoFinanciamientoCuotas.SelectedIndex = 0

        End If
        Cierra_Coneccion()
        txtNumeroCuotas.Clear()
        txtFormaPagoCuotas.Clear()
        TxtMontoTotalCuotas.Clear()
        ' The label follows the project currency when one is set; for example " USD " gives "Valor
        ' Cuota USD". Otherwise it falls back to the country.
        If XMonedaProyecto <> "" Then
            lblValorCuota.Text = "Valor Cuota " & XMonedaProyecto.Trim()
        Else
            If VELTEVIK_Pais = "CHILE" Then
                lblValorCuota.Text = "Valor Cuota UF"
            Else
                lblValorCuota.Text = "Valor Cuota"
            End If
        End If
        PanelGenerarCuotas.Visible = True
    End Sub

    Private Sub ButtonSalirCuotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirCuotas.Click
        PanelGenerarCuotas.Visible = False
    End Sub

    ''' <summary>
    ''' VELTEVIK_varstr1 is cleared first, so if the glosas dialog leaves it unset the payment
    ''' method box ends up empty. Key 11 and "Seleccionar" are set for that dialog.
    ''' </summary>
    Private Sub btnFormPagoCuotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFormPagoCuotas.Click
        Dim FF As New FormVIGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        FF.ShowDialog()
        txtFormaPagoCuotas.Text = VELTEVIK_varstr1
    End Sub

    Private Sub btnGrabarCuotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabarCuotas.Click
        Dim numero As Integer

        ' Amount and count must parse as numbers before anything is written; the payment method
        ' must also be non-blank.
        If Double.TryParse(TxtMontoTotalCuotas.Text, numero) = False Then
            MsgBox("Ingrese Total UF valido")
            Exit Sub
        End If
        If Double.TryParse(txtNumeroCuotas.Text, numero) = False Then
            MsgBox("Ingrese numero de cuotas valido")
            Exit Sub
        End If
        If txtFormaPagoCuotas.Text.Trim() = "" Then
            MsgBox("Ingrese Forma de Pago")
            Exit Sub
        End If
        Dim FechaVcto As Date
        Dim HayError As Boolean = False

        FechaVcto = dtpFechaCuotas.Value.Date
        ' One detail row is written per instalment; a count of zero or less runs no iterations and
        ' writes nothing.
        For i1 As Integer = 1 To Val(txtNumeroCuotas.Text)
            Try
                Abre_Coneccion(False)
                Dim cmd1 As New SqlCommand("TORVEREX_VIFinanciamientoDet_Grabar", Conn)
                cmd1.CommandType = CommandType.StoredProcedure

                Dim din1 As New SqlParameter("@IdFinanciamiento", SqlDbType.BigInt)
                ' Val gives 0 when the id box is empty or not numeric.
                din1.Value = Val(TxtIdFinanciamiento.Text)
                cmd1.Parameters.Add(din1)

                Dim din2 As New SqlParameter("@NombreFinanciamiento", SqlDbType.VarChar, 50)
                din2.Value = cmbTipoFinanciamientoCuotas.Text
                cmd1.Parameters.Add(din2)

                Dim din3 As New SqlParameter("@TipoMov", SqlDbType.VarChar, 10)
                din3.Value = cmbTipoFinanciamientoCuotas.Text
                cmd1.Parameters.Add(din3)

                Dim din4 As New SqlParameter("@Valor", SqlDbType.Money)
                ' Every instalment is written with the same amount from the amount box; the amount
                ' is not divided by the count.
                din4.Value = CDbl(TxtMontoTotalCuotas.Text)
                cmd1.Parameters.Add(din4)

                Dim din5 As New SqlParameter("@FechaVcto", SqlDbType.DateTime)
                din5.Value = FechaVcto
                cmd1.Parameters.Add(din5)

                Dim din6 As New SqlParameter("@FormaPago", SqlDbType.VarChar, 20)
                din6.Value = txtFormaPagoCuotas.Text
                cmd1.Parameters.Add(din6)

                Dim din7 As New SqlParameter("@Valorpagado", SqlDbType.Money)
                ' New instalments start with nothing paid, which later allows ButtonElimSelec to
                ' delete them.
                din7.Value = Val(0)
                cmd1.Parameters.Add(din7)

                Dim din8 As New SqlParameter("@IdFinanciamientoDet", SqlDbType.BigInt)
                din8.Value = 0
                cmd1.Parameters.Add(din8)

                Dim din9 As New SqlParameter("@IdFinanciamientoDetAct", SqlDbType.Int)
                din9.Direction = ParameterDirection.Output
                cmd1.Parameters.Add(din9)
                cmd1.ExecuteReader()
                Cierra_Coneccion()


                ' The next due date is computed only after the insert, so the first instalment
                ' uses the picker date. Index 0 steps 15 days from the previous date, e.g. 1 Mar,
                ' 16 Mar, 31 Mar; any other index leaves the date unchanged, so every instalment
                ' gets the same date.
                Select Case ComboPeriocidad.SelectedIndex

                    Case 0
                        FechaVcto = DateAdd(DateInterval.Day, 15, FechaVcto)
                    Case 1
                        ' Months are counted from the first date, so a start on the 31st
                        ' returns to month end after February.
                        FechaVcto = DateAdd(DateInterval.Month, i1, dtpFechaCuotas.Value.Date)

                End Select

            Catch ex As Exception
                ' A failed instalment is reported and the loop continues; the closing success
                ' message is then not shown.
                MsgBox(ex.ToString)
                HayError = True
                ' The close inside the Try is skipped when the command fails, so the connection is
                ' closed here instead.
                Cierra_Coneccion()
            End Try
        Next

        ' The detail grid and totals are refreshed even when some instalments failed.
        Llena_Detalle()

        iniciarDatosLin()
        totalPagado()
        If Not HayError Then
            MsgBox("Cuotas Generadas correctamente")
        End If
        txtNumeroCuotas.Clear()
        txtFormaPagoCuotas.Clear()
        TxtMontoTotalCuotas.Clear()
        PanelGenerarCuotas.Visible = False

    End Sub

    ''' <summary>
    ''' Deletes the selected treasury record after a confirmation and a usage check, then writes an
    ''' audit note.
    ''' </summary>
    Private Sub btmEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btmEliminar.Click
        ''verificar si esta presente en un proyecto
        Dim xIdTesoreria As String
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                xIdTesoreria = DGVBuscar.Item("IdTesoreria", DGVBuscar.CurrentCell.RowIndex).Value.ToString()
                ' The user confirms before the usage check runs.
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
                ' A "No" answer from Control_Eliminacion blocks the delete.
                If Control_Eliminacion("Tesoreria", Val(xIdTesoreria)) = "No" Then
                    MsgBox("El registro esta en uso. No se puede eliminar. Está presente en un proyecto.")
                    Exit Sub
                End If

                Try

                    Abre_Coneccion(False)
                    Dim cmd1 As New SqlCommand("TORVEREX_VITesoreria_Eliminar", Conn)
                    cmd1.CommandType = CommandType.StoredProcedure

                    Dim din1 As New SqlParameter("@IdTesoreria", SqlDbType.BigInt)
                    din1.Value = Val(xIdTesoreria)
                    cmd1.Parameters.Add(din1)
                    cmd1.ExecuteReader()
                    Cierra_Coneccion()

                    'Registro en bitácora de auditoria
                    Graba_Notas("Tesoreria", xIdTesoreria, "Eliminar", "Eliminar Tesoreria Nº" & xIdTesoreria)

                    BuscarTesoreria()

                    MsgBox("El se elimino correctamente.")

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the recalculation dialog with the current header values and the selected instalment's
    ''' financing id, then reloads everything.
    ''' </summary>
    Private Sub ButtonRecalculo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecalculo.Click
        Dim f31 As New FormVIRecalculo()

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtIdTesoreria.Text
        ' Key 2 stays 0 when no instalment row is selected.
        VELTEVIK_LlaveActual2 = 0

        If Not IsNothing(DGVParametros.CurrentCell) Then
            If DGVParametros.CurrentCell.Selected = True Then
                VELTEVIK_LlaveActual2 = DGVParametros.Item("IdFinanciamiento", DGVParametros.CurrentCell.RowIndex).Value
            End If
        End If

        ' txttotalNegocio must hold a number, because CDbl raises an exception otherwise and the
        ' dialog never opens.
        VELTEVIK_LlaveActual3 = CDbl(txttotalNegocio.Text)
        VELTEVIK_LlaveActual4 = TxtIdPer.Text
        VELTEVIK_LlaveActual5 = TxtNombre.Text
        VELTEVIK_LlaveActual6 = TxtRut.Text
        VELTEVIK_LlaveActual7 = "Tesoreria"
        VELTEVIK_LlaveActual8 = Val(TxtIdAdmin.Text)
        VELTEVIK_LlaveActual9 = Val(TxtNroAdmin.Text)

        f31.ShowDialog()

        ' The treasury id is read back from VELTEVIK_LlaveActual10 after the dialog closes.
        TxtIdTesoreria.Text = VELTEVIK_LlaveActual10

        Llena_Detalle()
        BuscarTesoreria()

        iniciarDatosLin()
        totalPagado()
    End Sub

    ''' <summary>
    ''' Marks every instalment row and shades it so the marks are visible.
    ''' </summary>
    Private Sub ButtonSelCuotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelCuotas.Click
        For i1 = 0 To DGVParametros.RowCount - 1
            DGVParametros.Item("Sel", i1).Value = True
            DGVParametros.Rows(i1).DefaultCellStyle.BackColor = Color.LightYellow
        Next
    End Sub

    ''' <summary>
    ''' Clears every mark and restores the default row colour.
    ''' </summary>
    Private Sub ButonBorrarSelCuotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButonBorrarSelCuotas.Click
        For i1 = 0 To DGVParametros.RowCount - 1
            DGVParametros.Item("Sel", i1).Value = False
            DGVParametros.Rows(i1).DefaultCellStyle.BackColor = Color.Empty
        Next
    End Sub

    ''' <summary>
    ''' The first pass only checks that at least one row is marked, so the confirmation appears only
    ''' when there is something to delete.
    ''' </summary>
    Private Sub ButtonElimSelec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimSelec.Click
        ''verificar si hay filas Seleccionadas
        If DGVParametros.Rows.Count = 0 Then
            MsgBox("No existen Filas a Eliminar")
            Exit Sub
        End If

        Dim HaySeleccion As Boolean = False
        For Each Row As DataGridViewRow In DGVParametros.Rows
            Dim isChecked As Boolean = False
            Try
                ' A Sel value that cannot be converted, such as DBNull, is treated as unmarked.
                isChecked = Convert.ToBoolean(Row.Cells("Sel").Value)
            Catch ex As Exception
                isChecked = False
            End Try
            If isChecked = True Then
                HaySeleccion = True
                Exit For
            End If
        Next

        If HaySeleccion = False Then

            MsgBox("Debe Marcar las Filas a Eliminar")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar las filas seleccionas?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        For Each Row As DataGridViewRow In DGVParametros.Rows
            Dim isChecked As Boolean = False
            Try
                isChecked = Convert.ToBoolean(Row.Cells("Sel").Value)
            Catch ex As Exception
                isChecked = False
            End Try
            If isChecked = True Then

                Try

                    ' The detail id goes through the text box, and the delete parameter below is
                    ' read back from it; KeyBuscar also receives the id.
                    txtIdDetFinanciamiento.Text = Row.Cells("iddetfinanciamiento").Value.ToString()
                    KeyBuscar = Val(Row.Cells("iddetfinanciamiento").Value)

                    ' Failing to convert the paid value, for example a DBNull, is caught by the
                    ' outer Catch, and the loop moves on to the next row.
                    Dim xValorPagado As Double = Row.Cells("valorpagado").Value
                    If xValorPagado > 0 Then
                        MsgBox("No es posible eliminar registros con Montos Pagados ")
                        ' A paid row ends the whole run. Marked rows before it are already
                        ' deleted, and Llena_Detalle below still runs.
                        Exit For
                    End If

                    Abre_Coneccion(False)
                    Dim cmd1 As New SqlCommand("TORVEREX_VIFinanciamientoDet_Eliminar", Conn)
                    cmd1.CommandType = CommandType.StoredProcedure
                    Dim din1 As New SqlParameter("@iddetfinanciamiento", SqlDbType.BigInt)
                    din1.Value = Val(txtIdDetFinanciamiento.Text)
                    cmd1.Parameters.Add(din1)
                    ' The inner Try lets the connection close even when the delete fails.
                    Try
                        cmd1.ExecuteReader()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    Cierra_Coneccion()
                    ' The fields are refilled after each deleted row, before the next marked row
                    ' is handled.
                    Llena_Campos()


                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
        Next
        ' The grid is reloaded once, after the whole run, even when it stopped early.
        Llena_Detalle()

    End Sub

End Class
