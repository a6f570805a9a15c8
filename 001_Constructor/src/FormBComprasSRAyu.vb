' Loads a read-only, per-line summary into the grid when the form opens, using the request key
' held in VELTEVIK_LlaveActual2 and a stored procedure.
Option Compare Text
''' <summary>
''' Summary of a resource request (VELTEVIK_LlaveActual2 = IdSCabeza): per line, the quantity requested, quoted, ordered and received, and what is still pending.
''' </summary>
Public Class FormBComprasSRAyu
    Public MOD_AccionActual As String
    Dim wid As Long

    Private Sub FormBComprasSRAyu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBComprasSRAyu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Appending "" turns a Nothing key into text, so Val gives 0 instead of failing. Text that
        ' is not a number also gives 0.
        wid = Val(VELTEVIK_LlaveActual2 & "")
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_CompSRCabeza_Cuadro @Cliente,@Empresa,@IdSCabeza", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@IdSCabeza", wid)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
