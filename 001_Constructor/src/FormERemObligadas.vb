' Lists one client and company's rows for a year and month in a grid, and lets the user edit, save
' or delete them, or fill a row's variable from a picker dialog. Load sets the period from global
' keys, fills the month list, locks the edit buttons for a closed month, then queries. Grabar and
' Eliminar run stored procedures on the shared connection and then call Buscar again, so the grid
' shows what the database holds. Queries read the period from TxtAno and ComboMes when they run.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormERemObligadas

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    ''' <summary>
    ''' Set once at load and never updated, so the variables dialog always gets the load-time period
    ''' even after the user searches another one.
    ''' </summary>
    Private xano, xmes As String


    Private Sub FormERemObligadas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemObligadas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Slots 2 and 3 bring the year and month; without them the working month is used.
        xano = IIf(Val(VELTEVIK_LlaveActual2 & "") <> 0, VELTEVIK_LlaveActual2 & "", Year(VELTEVIK_Fecha))
        xmes = IIf(Val(VELTEVIK_LlaveActual3 & "") <> 0, VELTEVIK_LlaveActual3 & "", Month(VELTEVIK_Fecha))
        ' Empty on first load, so Buscar does not move to any row.
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        ' Only the designer columns appear, so the grid must define IdObligada, Id, Descripcion,
        ' CodVar and Nombre for the save and picker code to reach them.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' Cleared first so running this again never duplicates items; the month list has no
        ' leading zeros, matching what Month returns.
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
        TxtAno.Text = xano
        ComboMes.Text = xmes
        ' A closed month keeps its settings.
        If Estado_PeriodoR(Val(xano), Val(xmes)) = aEstadoPeriodo(1) Then
            ButtonGrabar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonVariable.Enabled = False
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemObligadas_Buscar @Cliente,@Empresa,@Ano,@Mes", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        Dim SBuscar As New BindingSource
        Dim DTBuscar As New DataTable
        Try
            DataAdapter.Fill(DTBuscar)
            SBuscar.DataSource = DTBuscar
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The DataTable stays usable after closing, so the connection is released before binding.
        Cierra_Coneccion()
        DGVBuscar.DataSource = SBuscar
        LineaEnBlanco(DGVBuscar)
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("IdObligada") Then
            ' Find returns -1 when the key is not in the list, and then the position is left as it
            ' is.
            Dim i As Integer = SBuscar.Find("IdObligada", KeyBuscar)
            If i >= 0 Then
                SBuscar.Position = i
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Saves every row of the grid typed into (blank rows are left out); a row without IdObligada is a new one and gets its number on save.
    ''' </summary>
    Private Sub Grabar()
        ' Commits the cell still being typed in so its value is included in the save.
        DGVBuscar.EndEdit()
        Try
            Abre_Coneccion(False)
            ' Each row is one call with no transaction, so an error partway keeps the rows already
            ' saved and skips the rest.
            For Each Fila As DataGridViewRow In DGVBuscar.Rows
                If Not FilaEnBlanco(Fila) Then
                    Dim CMD As New SqlCommand("TORVEREX_RemObligadas_Grabar", Conn)
                    CMD.CommandType = CommandType.StoredProcedure
                    CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                    CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                    CMD.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
                    CMD.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
                    ' An empty IdObligada gives Val 0, which is what marks the row as new.
                    CMD.Parameters.AddWithValue("@IdObligada", Val(Celda(Fila, "IdObligada")))
                    CMD.Parameters.AddWithValue("@Id", Val(Celda(Fila, "Id")))
                    CMD.Parameters.AddWithValue("@Descripcion", Celda(Fila, "Descripcion"))
                    CMD.Parameters.AddWithValue("@CodVar", Celda(Fila, "CodVar"))
                    CMD.Parameters.AddWithValue("@Nombre", Celda(Fila, "Nombre"))
                    CMD.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub Eliminar()
        If Not HayFila(DGVBuscar) Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemObligadas_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' The delete is keyed by client, company and IdObligada only, not by year or month.
            CMD.Parameters.AddWithValue("@IdObligada", Val(Valor(DGVBuscar, "IdObligada")))
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub DGVBuscar_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellEndEdit
        ' Runs again after every cell commit, not only after a search.
        LineaEnBlanco(DGVBuscar)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

    ''' <summary>
    ''' Puts a variable of the month, chosen in the variables screen, in the current row.
    ''' </summary>
    Private Sub ButtonVariable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVariable.Click
        ' CurrentCell is Nothing when the grid has no rows or no selection.
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' The row is read before the modal dialog so the chosen values go to the row that was
        ' selected.
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim f As New FormBRemVariables
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual2 = xano
        VELTEVIK_LlaveActual3 = xmes
        ' Both return slots are cleared so that closing the dialog without a choice leaves varstr2
        ' empty and the exit below applies.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        f.ShowDialog()
        If VELTEVIK_varstr2 = "" Then Exit Sub
        DGVBuscar.Item("CodVar", Fila).Value = VELTEVIK_varstr2
        DGVBuscar.Item("Nombre", Fila).Value = VELTEVIK_varstr1
        ' The values are only placed in the grid; they reach the database on the next Grabar.
        DGVBuscar.EndEdit()
        LineaEnBlanco(DGVBuscar)
    End Sub

End Class
