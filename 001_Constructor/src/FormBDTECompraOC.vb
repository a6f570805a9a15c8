' Searches purchase orders for the supplier name from VELTEVIK_LlaveActual, from the start of the
' previous year up to VELTEVIK_Fecha, and can narrow them by order number. Opening an order in
' FormECompraOC passes it through VELTEVIK_AccionActual and VELTEVIK_LlaveActual and restores the
' action afterwards. Buscar then reloads the list and scrolls back to that order using KeyBuscar.
Option Compare Text

''' <summary>
''' Purchase orders of every site for the supplier whose name arrives in VELTEVIK_LlaveActual, shown from a
''' received electronic document. Ver OC opens FormECompraOC on the chosen order.
''' </summary>
Public Class FormBDTECompraOC
    Public MOD_AccionActual As String
    Public KeyBuscar As Long

    Private Sub FormBDTECompraOC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBDTECompraOC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtProveedor.Text = VELTEVIK_LlaveActual & ""
        ' For any date in year Y the range starts on 1 January of Y-1, so it spans between one and
        ' two years.
        DtpDesde.Value = DateSerial(Year(VELTEVIK_Fecha) - 1, 1, 1)
        DtpHasta.Value = VELTEVIK_Fecha
        TxtNumero.Text = ""
        KeyBuscar = 0
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_CompOCCabeza_buscar @Cliente,@Empresa,@Obra,@Desde,@Hasta,@Solicita,@EstadoOC,@EstadoAprobado,@Descripcion,@Numero,@Proveedor", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The other filters are always sent as empty text, so only the dates, the order number and
        ' the supplier vary.
        da.SelectCommand.Parameters.AddWithValue("@Obra", "")
        da.SelectCommand.Parameters.AddWithValue("@Desde", DtpDesde.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Hasta", DtpHasta.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Solicita", "")
        da.SelectCommand.Parameters.AddWithValue("@EstadoOC", "")
        da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", "")
        da.SelectCommand.Parameters.AddWithValue("@Descripcion", "")
        ' Blank or non-numeric text becomes 0 through Val. AddWithValue infers the SQL type from
        ' the value, so CLng makes the parameter a bigint instead of a float.
        da.SelectCommand.Parameters.AddWithValue("@Numero", CLng(Val(TxtNumero.Text)))
        da.SelectCommand.Parameters.AddWithValue("@Proveedor", TxtProveedor.Text)
        Dim Bs As New BindingSource
        Dim Dt As New DataTable
        Try
            da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Bs
        If KeyBuscar <> 0 Then
            ' Find returns -1 when the order is not among the reloaded rows, and then the grid
            ' stays at its default row.
            Dim pos As Integer = Bs.Find("IdOCabeza", KeyBuscar)
            If pos >= 0 Then
                Bs.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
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
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim f As New FormECompraOC
        ' KeyBuscar is set before the editor opens so that the Buscar that follows can return to
        ' this order.
        KeyBuscar = DGVBuscar.Item("IdOCabeza", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = KeyBuscar
        f.ShowDialog()
        ' The shared action is set back to this form's own value, because the editor received
        ' Editar through the same variable.
        VELTEVIK_AccionActual = MOD_AccionActual
        Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
