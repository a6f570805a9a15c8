' Shows, read-only, the per-line summary that TORVEREX_CompOCCabeza_Cuadro returns for one
' purchase order, loaded once at Load with no filters.
Option Compare Text
''' <summary>
''' Summary of a purchase order (VELTEVIK_LlaveActual2 = IdOCabeza): per line, the quantity ordered, received and invoiced, and what is still pending.
''' </summary>
Public Class FormBComprasOCAyu
    Public MOD_AccionActual As String
    Dim wid As Long

    Private Sub FormBComprasOCAyu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBComprasOCAyu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The order id comes in LlaveActual2, not LlaveActual. Val turns a blank or non-number
        ' into 0.
        wid = Val(VELTEVIK_LlaveActual2 & "")
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_CompOCCabeza_Cuadro @Cliente,@Empresa,@IdOCabeza", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@IdOCabeza", wid)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' After a failed Fill the message has been shown and the grid shows the empty table.
        DGVBuscar.DataSource = dt
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
