' Shows the company's resources in a read-only grid, filled at load through the resource search
' procedure. The export button writes the grid's underlying DataTable to a file the user picks.
' Campo cleans each value first, so no value can split a field or a line. The header and every row
' follow the table's column order, which keeps the columns aligned.
Option Compare Text
''' <summary>
''' Exports the company's resource master (VELTEVIK_AccionActual "Recursos") to a text file
''' separated by semicolons, one resource a line after a header line.
''' </summary>
Public Class FormERecursosExport
    Public MOD_AccionActual As String

    Private Sub FormERecursosExport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERecursosExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        DGVBuscar.ReadOnly = True
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' Conn is the shared connection opened by Abre_Coneccion. If Fill fails, the message is
        ' shown and the grid still gets the empty table, so a later export reports there is
        ' nothing to export.
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_mrecursos_buscar @Cliente,@Empresa", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
    End Sub

    ''' <summary>
    ''' Nothing and DBNull both give "". For example, "A;B" followed by a CR LF and "C" becomes "A B
    ''' C", with two spaces where the line break was.
    ''' </summary>
    Private Function Campo(ByVal v As Object) As String
        ' Separators and line breaks inside a value would break the line, so they become spaces.
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return CStr(v).Replace(";", " ").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ' TryCast yields Nothing instead of throwing when the grid is bound to something other
        ' than a DataTable.
        Dim dt As DataTable = TryCast(DGVBuscar.DataSource, DataTable)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then MsgBox("No hay recursos para exportar.") : Exit Sub
        Dim dlg As New SaveFileDialog
        dlg.Filter = "Archivos CSV (*.csv)|*.csv"
        dlg.FileName = "Recursos_" & VELTEVIK_Empresa & ".csv"
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            ' False overwrites any existing file of that name. The Using block closes the file
            ' even when a write throws.
            Using sw As New System.IO.StreamWriter(dlg.FileName, False, System.Text.Encoding.UTF8)
                Dim cab As New List(Of String)
                ' Columns come from the table, not the grid, so columns hidden in the grid are
                ' exported too.
                For Each col As DataColumn In dt.Columns
                    cab.Add(col.ColumnName)
                Next
                sw.WriteLine(String.Join(";", cab))
                For Each fila As DataRow In dt.Rows
                    Dim valores As New List(Of String)
                    For Each col As DataColumn In dt.Columns
                        valores.Add(Campo(fila(col)))
                    Next
                    sw.WriteLine(String.Join(";", valores))
                Next
            End Using
            ' The count is the table's row count; the header line is not included in it.
            MsgBox("Proceso Terminado. " & dt.Rows.Count & " recursos exportados.")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
