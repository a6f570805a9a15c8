' Opens a payroll month by carrying records forward from the previous month. The upper grid lists
' the previous month's records and the lower grid lists those already in the chosen month; both
' are filled through Fichas. AbrirMes runs one procedure call per selected upper row and then
' reloads both grids. Editing hands the chosen record to FormERemFicha through shared globals.
' Because Buscar also runs on every activation, the grids refresh when the edit dialog closes.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormERemAbrirMes

    Public MOD_AccionActual As String
    ''' <summary>
    ''' True when the menu opened the form for one work site; the result centre is then fixed to
    ''' that site and locked.
    ''' </summary>
    Private xConObra As Boolean

    ''' <summary>
    ''' Activated fires on first showing and again after a modal child closes, so edits made in
    ''' FormERemFicha appear without pressing Buscar.
    ''' </summary>
    Private Sub FormERemAbrirMes_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormERemAbrirMes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemAbrirMes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The menu marks the action with a quote when a work site is chosen: only that site's
        ' result centre is shown.
        xConObra = (MOD_AccionActual = "Buscar" & Chr(34))
        ' The months are plain text "1" to "12", so Month() assigned to ComboMes.Text matches an
        ' item and Val reads the number back.
        ComboMes.Items.Clear()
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
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ComboMes.Text = Month(VELTEVIK_Fecha)
        ' Without a work site the centre starts empty and stays editable for the user to fill.
        TxtCResultado.Text = IIf(xConObra, VELTEVIK_CResultado & "", "")
        TxtCResultado.Enabled = Not xConObra
        ' With generation off, only the designer's columns are shown; those columns must include
        ' one named IdFicha, which AbrirMes and Editar read.
        DGVAnterior.AutoGenerateColumns = False
        DGVBuscar.AutoGenerateColumns = False
        DGVAnterior.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' The upper grid allows several full rows so many records can be carried in one pass. The
        ' lower grid selects a single record for editing.
        DGVAnterior.MultiSelect = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub

    ''' <summary>
    ''' Runs the search for any year and month with the current centre. If Fill throws, the message
    ''' is shown and an empty table is returned, so callers always receive a table.
    ''' </summary>
    Private Function Fichas(ByVal Ano As Integer, ByVal Mes As Integer) As DataTable
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemFicha_Buscar @Cliente,@Empresa,@Ano,@Mes,@CResultado", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Ano)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", Mes)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@CResultado", TxtCResultado.Text)
        Dim DTFichas As New DataTable
        Try
            DataAdapter.Fill(DTFichas)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Return DTFichas
    End Function

    ''' <summary>
    ''' Upper grid: the previous month's records; lower grid: the records already in the period.
    ''' </summary>
    Private Sub Buscar()
        ' Val gives 0 for blank or non-numeric text, which stops the search. Leading digits still
        ' count, so Val("2024x") is 2024.
        If Val(TxtAno.Text) = 0 OrElse Val(ComboMes.Text) = 0 Then Exit Sub
        ' Taking the first of the month and stepping back one month handles year rollover. For
        ' example, year 2024 and month 1 give 2023, month 12.
        Dim Anterior As Date = DateSerial(Val(TxtAno.Text), Val(ComboMes.Text), 1).AddMonths(-1)
        DGVAnterior.DataSource = Fichas(Anterior.Year, Anterior.Month)
        DGVBuscar.DataSource = Fichas(Val(TxtAno.Text), Val(ComboMes.Text))
        LblEstado.Text = "Periodo " & Estado_PeriodoR(Val(TxtAno.Text), Val(ComboMes.Text))
    End Sub

    ''' <summary>
    ''' Carries the selected records of the previous month into the period.
    ''' </summary>
    Private Sub AbrirMes()
        ' The state is read fresh rather than taken from the label, so it reflects the period as
        ' it is when the button is pressed.
        Dim Estado As String = Estado_PeriodoR(Val(TxtAno.Text), Val(ComboMes.Text))
        If Estado = "" Then
            MsgBox("No existe Periodo de Remuneraciones.")
            Exit Sub
        End If
        If Estado = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar")
            Exit Sub
        End If
        If DGVAnterior.SelectedRows.Count = 0 Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            ' Each selected row gets its own call on the shared connection. An exception ends the
            ' loop, so rows already processed stay carried and the rest are not.
            For Each Fila As DataGridViewRow In DGVAnterior.SelectedRows
                Dim CMD As New SqlCommand("TORVEREX_RemFicha_AbrirMes", Conn)
                CMD.CommandType = CommandType.StoredProcedure
                CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                ' Appending "" makes a NULL cell Val to 0 instead of throwing.
                CMD.Parameters.AddWithValue("@IdFicha", Val(Fila.Cells("IdFicha").Value & ""))
                CMD.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
                CMD.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
                CMD.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
                CMD.ExecuteNonQuery()
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Reloading shows the carried records in the lower grid.
        Buscar()
    End Sub

    Private Sub Editar()
        ' CurrentCell is Nothing when the grid is empty or nothing has been clicked.
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim f As New FormERemFicha
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(DGVBuscar.Item("IdFicha", DGVBuscar.CurrentCell.RowIndex).Value & "")
        ' The period state is passed along so the edit form receives the same state shown on this
        ' form.
        VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(Val(TxtAno.Text), Val(ComboMes.Text))
        f.ShowDialog()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbrir.Click
        AbrirMes()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

End Class
