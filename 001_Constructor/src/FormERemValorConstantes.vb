' Shows, in a grid, the rows a stored procedure returns for the current client, company, month,
' year and an optional name filter, and writes edits back cell by cell. Load copies the period and
' action from shared globals, fills the month list and runs Buscar, which is also the reload after
' every save. CellValueChanged saves column 6 through one procedure and columns 0 and 21 through
' another, and refuses both when the shared period state equals aEstadoPeriodo(1). The Recargando
' flag is raised only inside Buscar so that changes caused by a reload are never saved, and
' KeyBuscar carries the edited row's CodVar so the reload can scroll back to it. Option Compare
' Text makes this file's string comparisons, including that period check, case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormERemValorConstantes
    Public MOD_AccionActual As String
    ''' <summary>
    ''' CodVar of the last row whose Valor was saved; while it is empty, Buscar leaves the grid at
    ''' its default position.
    ''' </summary>
    Public KeyBuscar As String
    ' While the list is reloaded: Mono commits the cell being edited into the new list, which is no change to save.
    Private Recargando As Boolean

    Private Sub FormERemValorConstantes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemValorConstantes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ComboMes.Text = VELTEVIK_LlaveActual3
        TxtAno.Text = VELTEVIK_LlaveActual2
        KeyBuscar = ""
        ' Inicia_campos runs before Buscar, so the first search goes out with an empty name
        ' filter.
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub Buscar()
        ' Raised before the grid is rebound, because rebinding can fire CellValueChanged; it is
        ' lowered only after the repositioning at the end.
        Recargando = True
        Abre_Coneccion(False)

        Dim Sbql As String
        Sbql = "EXEC [TORVEREX_RemVaraiable_BuscarConstantes] @cliente,@empresa,@nombre,@mes,@ano"

        Dim da As SqlDataAdapter
        Dim dt As DataTable

        da = New SqlDataAdapter(Sbql, Conn)
        ' A Nothing client or company becomes an empty string rather than a missing parameter.
        da.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        ' Val reads the leading number of the text, so "3" sends 3, while "" or "abc" sends 0 for
        ' an unset month or year.
        da.SelectCommand.Parameters.AddWithValue("@mes", IIf(Val(ComboMes.Text) <> 0, Val(ComboMes.Text), 0))
        da.SelectCommand.Parameters.AddWithValue("@ano", IIf(Val(TxtAno.Text) <> 0, Val(TxtAno.Text), 0))
        Dim bs As New BindingSource()
        dt = New DataTable
        ' If Fill fails, the error is shown and bs never gets a DataSource, so the grid ends up
        ' unbound and empty.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch exc As System.Exception
            MsgBox(exc.ToString)
        End Try

        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        ' After a Valor save, Find looks up the saved CodVar, and the grid is rebound to bs so the
        ' position takes effect. Find gives -1 for a missing row, and then no scrolling is done.
        If KeyBuscar <> "" Then
            Dim index As Integer = 0
            index = bs.Find("CodVar", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            If index >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = index
        End If
        Recargando = False

    End Sub

    Private Sub Inicia_campos()

        TxtNombre.Text = ""

        ComboMes.Items.Clear()
        ' Months are stored as the text "1" to "12". Buscar and the Valor save read them through
        ' Val; the other save sends the raw text.
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")

        ' Only one cell is selected at a time, and the save handler acts only while the current
        ' cell is selected.
        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub Inicia_Usuario()


    End Sub

    Private Sub DGVBuscar_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellClick

    End Sub

    Private Sub DGVBuscar_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged
        ' Ignores the changes made while Buscar rebinds the grid.
        If Recargando Then Exit Sub

        ' The trigger is the column index, while the value saved is always read from the column
        ' named Valor.
        If e.ColumnIndex = 6 Then


            If Not IsNothing(DGVBuscar.CurrentCell) Then
                ' Saving needs a current cell that is selected, so changes made elsewhere in the
                ' grid are not written.
                If DGVBuscar.CurrentCell.Selected Then

                    ' In a closed period the edit is refused, and Buscar reloads the list, which
                    ' replaces the typed value with the stored one.
                    If VELTEVIK_EstadoPeriodoRem = aEstadoPeriodo(1) Then
                        MsgBox("Periodo Cerrado. No se puede Editar")
                        Buscar()
                        Exit Sub
                    End If


                    ' Remembered before the save so that the deferred Buscar returns to this row.
                    KeyBuscar = DGVBuscar.Item("CodVar", DGVBuscar.CurrentCell.RowIndex).Value


                    Try
                        Abre_Coneccion(False)

                        Dim cmd = New SqlCommand("TORVEREX_remVariables_GrabaValorConstantes", Conn)
                        cmd.CommandType = CommandType.StoredProcedure

                        Dim param1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                        param1.Value = VELTEVIK_Cliente
                        cmd.Parameters.Add(param1)


                        Dim param2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                        param2.Value = VELTEVIK_Empresa
                        cmd.Parameters.Add(param2)


                        Dim param3 As New SqlParameter("@CodVar", SqlDbType.VarChar, 5)
                        param3.Value = DGVBuscar.Item("CodVar", DGVBuscar.CurrentCell.RowIndex).Value
                        cmd.Parameters.Add(param3)


                        Dim param4 As New SqlParameter("@Ano", SqlDbType.BigInt)
                        param4.Value = Val(TxtAno.Text)
                        cmd.Parameters.Add(param4)

                        Dim param5 As New SqlParameter("@Mes", SqlDbType.BigInt)
                        param5.Value = Val(ComboMes.Text)
                        cmd.Parameters.Add(param5)


                        Dim param6 As New SqlParameter("@Valor", SqlDbType.Decimal)
                        param6.Precision = 20
                        param6.Scale = 6
                        ' Sent as decimal(20,6), so a cell holding 12.5 goes as 12.500000. CDec
                        ' throws on an empty DBNull cell; the general Catch then shows the error
                        ' and nothing is saved.
                        param6.Value = CDec(DGVBuscar.Item("Valor", DGVBuscar.CurrentCell.RowIndex).Value)

                        cmd.Parameters.Add(param6)


                        cmd.ExecuteReader()

                        Cierra_Coneccion()

                    Catch ex As System.Exception
                        ' The connection is closed on the failure path too, before the message box
                        ' blocks.
                        Cierra_Coneccion()
                        MsgBox(ex.ToString)
                    End Try
                    ' Reloaded once the grid has finished the edit (the Enter's move to the next row, under Mono).
                    BeginInvoke(New MethodInvoker(AddressOf Buscar))

                End If
            End If
        ElseIf e.ColumnIndex = 0 Then

            ' Columns 0 and 21 run the same save, which always sends the row's largo, orden and
            ' NAlias together, whichever of them changed.
            If Not IsNothing(DGVBuscar.CurrentCell) Then
                If DGVBuscar.CurrentCell.Selected Then

                    ' Same closed-period rule as for the Valor column: refuse, reload and stop.
                    If VELTEVIK_EstadoPeriodoRem = aEstadoPeriodo(1) Then
                        MsgBox("Periodo Cerrado. No se puede Editar")
                        Buscar()
                        Exit Sub
                    End If

                    Try
                    Abre_Coneccion(False)

                    Dim Cmd As New SqlCommand
                    Cmd.CommandText = "EXEC TORVEREX_remVariables_GrabaLorgoOrden @cliente,@empresa,@CodVar,@Ano,@Mes,@largo,@orden,@NAlias"
                    Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
                    Cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
                    Cmd.Parameters.AddWithValue("@CodVar", If(DGVBuscar.Item("CodVar", DGVBuscar.CurrentCell.RowIndex).Value, ""))
                    ' Year and month go as the raw text of their boxes here, unlike the Valor
                    ' save, which sends them through Val.
                    Cmd.Parameters.AddWithValue("@Ano", TxtAno.Text)
                    Cmd.Parameters.AddWithValue("@Mes", ComboMes.Text)
                    Cmd.Parameters.AddWithValue("@largo", If(DGVBuscar.Item("largo", DGVBuscar.CurrentCell.RowIndex).Value, ""))
                    Cmd.Parameters.AddWithValue("@orden", If(DGVBuscar.Item("orden", DGVBuscar.CurrentCell.RowIndex).Value, ""))
                    Cmd.Parameters.AddWithValue("@NAlias", If(DGVBuscar.Item("NAlias", DGVBuscar.CurrentCell.RowIndex).Value, ""))
                    Cmd.Connection = Conn
                    Cmd.ExecuteNonQuery()
                    Catch ex As SqlException
                        MsgBox(ex.ToString)
                    Finally
                        Cierra_Coneccion()
                    End Try

                    ' Reloads at once; KeyBuscar still holds the CodVar of the last Valor save, if
                    ' there was one, so the grid scrolls back to that row rather than this one.
                    Buscar()

                End If
            End If

        ElseIf e.ColumnIndex = 21 Then

            ' Column 21 repeats the column 0 save step for step.
            If Not IsNothing(DGVBuscar.CurrentCell) Then
                If DGVBuscar.CurrentCell.Selected Then

                    If VELTEVIK_EstadoPeriodoRem = aEstadoPeriodo(1) Then
                        MsgBox("Periodo Cerrado. No se puede Editar")
                        Buscar()
                        Exit Sub
                    End If

                    Try
                    Abre_Coneccion(False)

                    Dim Cmd As New SqlCommand
                    Cmd.CommandText = "EXEC TORVEREX_remVariables_GrabaLorgoOrden @cliente,@empresa,@CodVar,@Ano,@Mes,@largo,@orden,@NAlias"
                    Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
                    Cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
                    Cmd.Parameters.AddWithValue("@CodVar", If(DGVBuscar.Item("CodVar", DGVBuscar.CurrentCell.RowIndex).Value, ""))
                    Cmd.Parameters.AddWithValue("@Ano", TxtAno.Text)
                    Cmd.Parameters.AddWithValue("@Mes", ComboMes.Text)
                    Cmd.Parameters.AddWithValue("@largo", If(DGVBuscar.Item("largo", DGVBuscar.CurrentCell.RowIndex).Value, ""))
                    Cmd.Parameters.AddWithValue("@orden", If(DGVBuscar.Item("orden", DGVBuscar.CurrentCell.RowIndex).Value, ""))
                    Cmd.Parameters.AddWithValue("@NAlias", If(DGVBuscar.Item("NAlias", DGVBuscar.CurrentCell.RowIndex).Value, ""))
                    Cmd.Connection = Conn
                    Cmd.ExecuteNonQuery()
                    Catch ex As SqlException
                        MsgBox(ex.ToString)
                    Finally
                        Cierra_Coneccion()
                    End Try

                    Buscar()

                End If
            End If

        End If

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The shared key is set to this form's name before the help form is shown.
        VELTEVIK_LlaveActual = "FormERemValorConstantes"
        f.Show()

    End Sub
End Class
