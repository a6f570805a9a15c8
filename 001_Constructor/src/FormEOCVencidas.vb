' Lists overdue purchase orders for the cutoff date in DTPFecha, which starts at VELTEVIK_Fecha,
' and opens the selected order for editing. Buscar reruns the query on load, from the search
' button and after each edit, so changes made in FormECompraOC show at once.
Option Compare Text
''' <summary>
''' Purchase orders of the current site that are past their due date (FechaVence) and still have
''' lines pending; the chosen one opens in FormECompraOC.
''' </summary>
Public Class FormEOCVencidas

    Private Sub FormEOCVencidas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEOCVencidas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Ordenes de Compra Vencidas " & VELTEVIK_NombreCR.Trim & " " & VELTEVIK_Obra
        DTPFecha.Value = VELTEVIK_Fecha
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_CompOCCabeza_Vencidas @Cliente,@Empresa,@Obra,@Fecha", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        ' Only the date part is sent, so the time of day held by the picker does not shift the
        ' cutoff.
        da.SelectCommand.Parameters.AddWithValue("@Fecha", DTPFecha.Value.Date)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' If Fill fails, the error is shown and the grid is bound to an empty table.
        DGVBuscar.DataSource = dt
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    Private Sub Editar()
        If IsNothing(DGVBuscar.CurrentRow) Then Exit Sub
        Dim f As New FormECompraOC
        VELTEVIK_AccionActual = "Editar"
        ' The order key reaches FormECompraOC through the shared VELTEVIK_LlaveActual, so it must
        ' be set before ShowDialog.
        VELTEVIK_LlaveActual = DGVBuscar.CurrentRow.Cells("IdOCabeza").Value
        f.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
