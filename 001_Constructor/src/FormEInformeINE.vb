' Runs a stored procedure that returns the month's INE report for the current client and company,
' shows it in the grid, and exports that grid to a ";"-separated file. A report has to be
' generated first: the export button stays disabled until a generate returns rows, and the export
' reads its table back from the grid's DataSource.
Option Compare Text

Imports System.Data.SqlClient
Imports System.IO

Public Class FormEInformeINE

    Private Sub FormEInformeINE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEInformeINE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Year and month start from the session date in VELTEVIK_Fecha, and the combo lists the
        ' months as the texts "1" to "12".
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ComboMes.Items.Clear()
        For i As Integer = 1 To 12
            ComboMes.Items.Add(i.ToString)
        Next
        ComboMes.Text = Month(VELTEVIK_Fecha).ToString
        ButtonExportar.Enabled = False
    End Sub

    ''' <summary>
    ''' Payroll of the month summed by INE occupation code (the code each position carries in
    ''' glosas list 34).
    ''' </summary>
    Private Sub ButtonGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerar.Click
        If Not IsNumeric(TxtAno.Text) Or Not IsNumeric(ComboMes.Text) Then
            MsgBox("Debe indicar año y mes.")
            Exit Sub
        End If
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Abre_Coneccion(False)
        da = New SqlDataAdapter("exec TORVEREX_RemInformeINE @Cliente,@Empresa,@Ano,@Mes", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Ano", CInt(TxtAno.Text))
        da.SelectCommand.Parameters.AddWithValue("@Mes", CInt(ComboMes.Text))
        ' The timeout is in seconds, so the report can run for a little over four hours before the
        ' call gives up.
        da.SelectCommand.CommandTimeout = 15000
        Try
            da.Fill(dt)
        Catch ex As Exception
            ' After a failure dt is still empty, so the grid is cleared, export stays disabled,
            ' and the no-data message follows this one.
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVDetalle.DataSource = dt
        ButtonExportar.Enabled = (dt.Rows.Count > 0)
        If dt.Rows.Count = 0 Then MsgBox("No hay datos para el periodo indicado.")
    End Sub

    ''' <summary>
    ''' Writes the grid to a text file separated by ";", titles on the first line.
    ''' </summary>
    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        Dim dt As DataTable = CType(DGVDetalle.DataSource, DataTable)
        SaveFileDialog1.Filter = "Archivo CSV (*.csv)|*.csv"
        ' The suggested name uses the texts as typed; for example, year 2024 and month 3 give
        ' INE_2024_3.csv.
        SaveFileDialog1.FileName = "INE_" & TxtAno.Text & "_" & ComboMes.Text & ".csv"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            ' False overwrites an existing file, and Encoding.Default writes in the system's ANSI
            ' code page.
            Using sw As New StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.Default)
                Dim Titulos As New List(Of String)
                For Each col As DataColumn In dt.Columns
                    Titulos.Add(col.ColumnName)
                Next
                sw.WriteLine(String.Join(";", Titulos))
                For Each Fila As DataRow In dt.Rows
                    Dim Valores As New List(Of String)
                    For Each col As DataColumn In dt.Columns
                        ' Appending "" turns a DBNull cell into an empty field instead of raising
                        ' an error.
                        Valores.Add(Fila(col) & "")
                    Next
                    sw.WriteLine(String.Join(";", Valores))
                Next
            End Using
            MsgBox("Archivo generado: " & SaveFileDialog1.FileName)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
