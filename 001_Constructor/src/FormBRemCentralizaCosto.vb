' Lists the cost centralisation runs of one year and month, runs
' TORVEREX_RemCentralizaCosto_Procesar for that period, and deletes a chosen run. Load takes the
' period from the session date, fills the month list and searches. Process and delete both end by
' searching again, whether they succeeded or not. The period boxes are read anew on each call, so
' a changed year or month affects the next search and the next process.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBRemCentralizaCosto

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Matched against IdCentraliza after each search to reselect a row; Load clears it.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Period text, set once at load and copied into the boxes by Inicia_campos.
    ''' </summary>
    Private xano, xmes As String


    Private Sub FormBRemCentralizaCosto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRemCentralizaCosto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Year and Month return integers that become text here, e.g. month 3 becomes "3".
        xano = Year(VELTEVIK_Fecha)
        xmes = Month(VELTEVIK_Fecha)
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        ' Columns are not generated from the data, so only the columns defined on the grid are
        ' shown.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ComboMes.Items.Clear()
        ' Months are written without leading zeros, so the value from Month matches an item. Val
        ' turns the chosen text back into a number.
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
    End Sub

    Private Sub Buscar()
        ' Each call builds a new table and binding source, so a failed fill leaves the grid empty
        ' rather than showing the old rows.
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemCentralizaCosto_Buscar @Cliente,@Empresa,@Ano,@Mes", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Val turns an empty or non-numeric year into 0.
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
        Cierra_Coneccion()
        DGVBuscar.DataSource = SBuscar
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("IdCentraliza") Then
            Dim i As Integer = SBuscar.Find("IdCentraliza", KeyBuscar)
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
    ''' Spreads the month's payroll cost over the result centres and items of each worker's site.
    ''' </summary>
    Private Sub ButtonCentralizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCentralizar.Click
        ' The prompt shows the period as month/year, e.g. month 3 shows "3/" followed by the year.
        If MsgBox("¿ Centraliza a costo el periodo " & ComboMes.Text & "/" & TxtAno.Text & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemCentralizaCosto_Procesar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds, so 15000 allows a little over four hours.
            CMD.CommandTimeout = 15000
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
            CMD.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
            ' The session user is sent along with the run.
            CMD.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            CMD.ExecuteNonQuery()
            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The list is refreshed after the process, whether it finished or failed.
        Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' Nothing happens unless HayFila reports a row.
        If Not HayFila(DGVBuscar) Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemCentralizaCosto_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' The selected row's IdCentraliza goes through Val, so non-numeric text gives 0.
            CMD.Parameters.AddWithValue("@IdCentraliza", Val(Valor(DGVBuscar, "IdCentraliza")))
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

End Class
