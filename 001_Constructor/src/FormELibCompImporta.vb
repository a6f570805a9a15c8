' Imports purchase documents from a ";"-separated text file into the purchase book, with one
' stored procedure call per document. ButtonArchivo reads the file into the shared Tabla and shows
' it in the grid. ButtonImportar is enabled only when Tabla has rows, and it checks the period and
' every row before it writes any of them. Each call carries the client, company, user, chosen year
' and month, and the book code in MOD_Libro.
Option Compare Text

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO

Public Class FormELibCompImporta

    ' Book the documents are imported into (purchase book).
    Private Const MOD_Libro As String = "LC"
    ''' <summary>
    ''' Every column is String, so the file's text is kept as read and is converted only at import
    ''' time.
    ''' </summary>
    Private Tabla As DataTable

    Private Sub FormELibCompImporta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormELibCompImporta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ComboMes.Items.Clear()
        For i As Integer = 1 To 12
            ComboMes.Items.Add(i.ToString)
        Next
        ComboMes.Text = Month(VELTEVIK_Fecha).ToString
        ButtonImportar.Enabled = False
    End Sub

    ''' <summary>
    ''' Reads a file separated by ";" whose first line holds the titles. Each following line is one
    ''' document: type, RUT, name, number, date, exempt, net, VAT, total.
    ''' </summary>
    Private Sub ButtonArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonArchivo.Click
        OpenFileDialog1.Filter = "Archivos de texto (*.csv;*.txt)|*.csv;*.txt|Todos (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        TxtArchivo.Text = OpenFileDialog1.FileName
        Tabla = New DataTable
        ' Each chosen file gets a new table, and the column order matches the field order of each
        ' line.
        For Each col As String In New String() {"TipoDoc", "Rut", "RazonSocial", "NroDoc", "Fecha", "Exento", "Neto", "IVA", "Total"}
            Tabla.Columns.Add(col, GetType(String))
        Next
        Try
            Using Parser As New TextFieldParser(TxtArchivo.Text, System.Text.Encoding.Default)
                Parser.TextFieldType = FieldType.Delimited
                Parser.SetDelimiters(";")
                ' The first record is the title line and is discarded. An empty file leaves the
                ' table with no rows.
                If Not Parser.EndOfData Then Parser.ReadFields()
                While Not Parser.EndOfData
                    Dim Campos As String() = Parser.ReadFields()
                    ' Lines with fewer than nine fields are skipped without notice, and any field
                    ' past the ninth is ignored.
                    If Campos.Length < 9 Then Continue While
                    Tabla.Rows.Add(Campos(0).Trim, Campos(1).Trim, Campos(2).Trim, Campos(3).Trim, Campos(4).Trim, _
                                   Campos(5).Trim, Campos(6).Trim, Campos(7).Trim, Campos(8).Trim)
                End While
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        DGVDetalle.DataSource = Tabla
        ButtonImportar.Enabled = (Tabla.Rows.Count > 0)
    End Sub

    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        If Not IsNumeric(TxtAno.Text) Or Not IsNumeric(ComboMes.Text) Then
            MsgBox("Debe indicar año y mes.")
            Exit Sub
        End If
        ' When CHEQUEA_PERIODO returns False for the chosen month and year, the import stops
        ' before anything is written.
        If CHEQUEA_PERIODO(Val(ComboMes.Text), Val(TxtAno.Text)) = False Then
            MsgBox("Periodo cerrado.")
            Exit Sub
        End If
        ' Every line is checked before anything is written.
        For Each Fila As DataRow In Tabla.Rows
            ' Only the date, number and total are checked here. For example, "12.6" passes
            ' IsNumeric, and CLng later rounds it to 13.
            If Not IsDate(Fila("Fecha")) Or Not IsNumeric(Fila("NroDoc")) Or Not IsNumeric(Fila("Total")) Then
                MsgBox("Línea con datos no válidos: documento " & Fila("NroDoc") & " " & Fila("Rut"))
                Exit Sub
            End If
        Next
        Dim Cantidad As Integer = 0
        Try
            For Each Fila As DataRow In Tabla.Rows
                Dim Cmd As New SqlCommand
                Cmd.CommandText = "exec TORVEREX_contlibrocabeza_Importar @Cliente,@Empresa,@Libro,@Ano,@Mes,@TipoDoc,@Rut,@RazonSocial,@NroDoc,@Fecha,@Exento,@Neto,@IVA,@Total,@Usuario"
                Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                Cmd.Parameters.AddWithValue("@Libro", MOD_Libro)
                Cmd.Parameters.AddWithValue("@Ano", CInt(TxtAno.Text))
                Cmd.Parameters.AddWithValue("@Mes", CInt(ComboMes.Text))
                Cmd.Parameters.AddWithValue("@TipoDoc", Fila("TipoDoc") & "")
                Cmd.Parameters.AddWithValue("@Rut", ChequeaRut(Fila("Rut") & ""))
                Cmd.Parameters.AddWithValue("@RazonSocial", Fila("RazonSocial") & "")
                Cmd.Parameters.AddWithValue("@NroDoc", CLng(Fila("NroDoc")))
                Cmd.Parameters.AddWithValue("@Fecha", CDate(Fila("Fecha")))
                ' Val reads only the leading number and takes "." as the decimal point, so "1.234"
                ' gives 1.234, "1,5" gives 1 and "abc" gives 0.
                Cmd.Parameters.AddWithValue("@Exento", Val(Fila("Exento") & ""))
                Cmd.Parameters.AddWithValue("@Neto", Val(Fila("Neto") & ""))
                Cmd.Parameters.AddWithValue("@IVA", Val(Fila("IVA") & ""))
                Cmd.Parameters.AddWithValue("@Total", Val(Fila("Total") & ""))
                Cmd.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
                ' ChequeaRut opens and closes the shared connection, so it is opened for each document after it.
                Abre_Coneccion(False)
                Cmd.Connection = Conn
                Cmd.ExecuteNonQuery()
                Cierra_Coneccion()
                Cantidad += 1
            Next
        Catch ex As Exception
            ' A failure ends the loop. Documents already sent stay written, and Cantidad counts
            ' only those.
            MsgBox(ex.Message)
        End Try
        ' Closes the connection in case the failing call left it open.
        Cierra_Coneccion()
        MsgBox("Documentos importados: " & Cantidad)
        ' The button is disabled after every run, whatever the outcome, so importing again
        ' requires choosing a file again.
        ButtonImportar.Enabled = False
    End Sub
End Class
