' Shows, read-only, the statistics returned for the company's budgets between two dates,
' optionally narrowed by description text. A search runs on load and on each click of the search
' button, each time with the current pickers and text box.
Option Compare Text
''' <summary>
''' Figures per budget of the company (areas, items, resources and totals) for the budgets dated in
''' the range given.
''' </summary>
Public Class FormBPresupuestoEstadistica

    Private Sub FormBPresupuestoEstadistica_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormBPresupuestoEstadistica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The literal is parsed with the current culture. Day and month are both 01, so it gives
        ' the same date in either order.
        DTPDesde.Value = CDate("01/01/2000")
        DTPHasta.Value = VELTEVIK_Fecha
        TxtDescripcion.Text = ""
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Call Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_obrapresup_Estadistica @Cliente,@Empresa,@Desde,@Hasta,@Descripcion", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' .Date drops any time of day from the pickers, so both ends of the range are sent at
        ' midnight.
        da.SelectCommand.Parameters.AddWithValue("@Desde", DTPDesde.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Hasta", DTPHasta.Value.Date)
        ' The description is trimmed, so a box holding only spaces is sent as an empty string.
        da.SelectCommand.Parameters.AddWithValue("@Descripcion", TxtDescripcion.Text.Trim)
        Dim Dt As New DataTable
        Try
            da.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' If the fill fails, the error is shown and the grid is bound to an empty table.
        Cierra_Coneccion()
        DGVBuscar.DataSource = Dt
    End Sub
End Class
