' On load, the form reads the current key from a shared value and, if it is not empty, runs a
' stored procedure that fills the grid with that record's history from five years ago through
' today.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormBCompraOCVerHist
  Public xidrec As String
  Private Sub FormBCompraOCVerHist_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' xidrec must be set before buscar runs, since buscar sends it as @IdRec and skips the query
    ' when it is empty.
    xidrec = VELTEVIK_LlaveActual
    buscar()
  End Sub
  Private Sub buscar()
    ' An empty key leaves the grid unbound and opens no connection.
    If xidrec <> "" Then
      Abre_Coneccion(False)
      Dim sentt As String
      ' Arguments are positional, so the fixed '' and 0 slots must stay in the procedure's
      ' parameter order.
      sentt = "exec TORVEREX_compdocdetalle_historial @Cliente,@Empresa,''"
      sentt = sentt & ",@Desde"
      sentt = sentt & ",@Hasta"
      sentt = sentt & ",''"
      sentt = sentt & ",0"
      sentt = sentt & ",0"
      sentt = sentt & ",''"
      sentt = sentt & ",''"
      sentt = sentt & ",@IdRec"
      sentt = sentt & ",0"
      Dim cmd As New SqlCommand(sentt, Conn)
      cmd.Parameters.AddWithValue("@Cliente", CStr(VELTEVIK_Cliente))
      cmd.Parameters.AddWithValue("@Empresa", CStr(VELTEVIK_Empresa))
      ' Dates are sent as strings in the unambiguous yyyyMMdd format, covering five years back
      ' through today.
      cmd.Parameters.AddWithValue("@Desde", DateAdd(DateInterval.Year, -5, Date.Today).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture))
      cmd.Parameters.AddWithValue("@Hasta", Date.Today.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture))
      cmd.Parameters.AddWithValue("@IdRec", xidrec)
      Dim da As New SqlDataAdapter(cmd)
      Dim dt As New DataTable
      Try
        ' Columns are not generated from the result, so only grid columns already defined on the
        ' form show data.
        DGVRecursos.AutoGenerateColumns = False
        da.Fill(dt)
        DGVRecursos.DataSource = dt
        DGVRecursos.Refresh()
      Catch ex As Exception
        MsgBox(ex.ToString)
      End Try
      Cierra_Coneccion()
    End If
  End Sub
End Class
