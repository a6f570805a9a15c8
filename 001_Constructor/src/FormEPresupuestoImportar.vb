' Reads a semicolon-separated file into an in-memory table shown in the grid, then saves each row
' as a resource of the budget through a stored procedure. Load shows the budget keys in locked
' boxes, the file button builds Tabla, and the import button reads that Tabla. The import checks
' every row before it opens a connection, then saves all rows on that one connection.
Option Compare Text

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Imports the resources of the items of a budget (ObraPresupAnalisis) from a ";" separated text file
''' with a header row and the columns Partida;IdRec;TipoCosto;Cantidad;PUnitario;Comentario. The budget
''' comes in VELTEVIK_LlaveActual (number), VELTEVIK_LlaveActual2 (name), VELTEVIK_LlaveActual3 (IdPpto) and
''' VELTEVIK_LlaveActual4 (date).
''' </summary>
Public Class FormEPresupuestoImportar
    Private Tabla As DataTable
    ''' <summary>
    ''' Rows are filled by position, so this order must match the field order in the file.
    ''' </summary>
    Private ReadOnly Columnas As String() = {"Partida", "IdRec", "TipoCosto", "Cantidad", "PUnitario", "Comentario"}

    Private Sub FormEPresupuestoImportar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPresupuestoImportar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appending "" turns a missing key into text, and Val turns blank or non-numeric text into
        ' 0, which the import then refuses.
        TxtNroPpto.Text = Val(VELTEVIK_LlaveActual & "")
        TxtNombrePpto.Text = VELTEVIK_LlaveActual2 & ""
        TxtIdPpto.Text = Val(VELTEVIK_LlaveActual3 & "")
        If IsDate(VELTEVIK_LlaveActual4) Then Me.Text = Me.Text & " - " & CDate(VELTEVIK_LlaveActual4).ToShortDateString
        For Each Caja As TextBox In New TextBox() {TxtIdPpto, TxtNroPpto, TxtNombrePpto}
            Caja.Enabled = False
        Next
        TxtArchivo.Text = ""
        DGVDetalle.ReadOnly = True
        ButtonImportar.Enabled = False
    End Sub

    Private Sub ButtonArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonArchivo.Click
        OpenFileDialog1.Filter = "Archivos de texto (*.csv;*.txt)|*.csv;*.txt|Todos (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        TxtArchivo.Text = OpenFileDialog1.FileName
        Tabla = New DataTable
        For Each col As String In Columnas
            Tabla.Columns.Add(col, GetType(String))
        Next
        Try
            Using Parser As New TextFieldParser(TxtArchivo.Text, System.Text.Encoding.Default)
                Parser.TextFieldType = FieldType.Delimited
                Parser.SetDelimiters(";")
                ' The first line is skipped as the header, so a file with only a header gives an
                ' empty table and leaves the import button disabled.
                If Not Parser.EndOfData Then Parser.ReadFields()
                While Not Parser.EndOfData
                    Dim Campos As String() = Parser.ReadFields()
                    ' Lines with fewer than five fields are dropped without a message, and a
                    ' missing sixth field becomes an empty Comentario.
                    If Campos.Length < 5 Then Continue While
                    Dim Fila As DataRow = Tabla.NewRow
                    For i As Integer = 0 To Columnas.Length - 1
                        If i < Campos.Length Then Fila(i) = Campos(i).Trim Else Fila(i) = ""
                    Next
                    Tabla.Rows.Add(Fila)
                End While
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        DGVDetalle.DataSource = Tabla
        ButtonImportar.Enabled = (Tabla.Rows.Count > 0)
    End Sub

    ''' <summary>
    ''' Val reads only a dot as the decimal mark, so commas are swapped first. For example, "12,5"
    ''' gives 12.5, and blank text gives 0.
    ''' </summary>
    Private Function Numero(ByVal Valor As Object) As Double
        Return Val(Replace(Valor & "", ",", "."))
    End Function

    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        If Val(TxtIdPpto.Text) = 0 Then
            MsgBox("Debe grabar primero el Presupuesto.")
            Exit Sub
        End If
        Dim n As Integer = 1
        For Each Fila As DataRow In Tabla.Rows
            n += 1
            ' A single bad row stops the run before any database call, so nothing from the file is
            ' saved.
            If Fila("Partida") & "" = "" Or Fila("IdRec") & "" = "" Or Not IsNumeric(Fila("Cantidad")) Then
                MsgBox("Línea " & n & ": datos no válidos.")
                Exit Sub
            End If
        Next
        Dim Cantidad As Integer = 0
        Try
            Abre_Coneccion(False)
            For Each Fila As DataRow In Tabla.Rows
                Dim Cant As Double = Numero(Fila("Cantidad"))
                Dim PU As Double = Numero(Fila("PUnitario"))
                Dim cmd As New SqlCommand("TORVEREX_obrapresupanalisis_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                ' Every row sends 0 here, and the output parameter below is not read.
                cmd.Parameters.Add("@IdAnalisis", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                cmd.Parameters.Add("@IdPpto", SqlDbType.BigInt).Value = Val(TxtIdPpto.Text)
                cmd.Parameters.Add("@Partida", SqlDbType.VarChar, 15).Value = Fila("Partida") & ""
                cmd.Parameters.Add("@IdRec", SqlDbType.VarChar, 20).Value = Fila("IdRec") & ""
                cmd.Parameters.Add("@TipoCosto", SqlDbType.VarChar, 20).Value = Fila("TipoCosto") & ""
                cmd.Parameters.Add("@Cantidad", SqlDbType.Float).Value = Cant
                cmd.Parameters.Add("@PUnitario", SqlDbType.Money).Value = PU
                ' The total is worked out here, not read from the file. For example, a quantity of
                ' 2.5 at 1,000 gives 2,500, rounded to four decimals.
                cmd.Parameters.Add("@ValorTotal", SqlDbType.Money).Value = Math.Round(Cant * PU, 4)
                cmd.Parameters.Add("@Comentario", SqlDbType.VarChar, 50).Value = Fila("Comentario") & ""
                cmd.Parameters.Add("@IdAnalisisAct", SqlDbType.BigInt).Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
                ' If a row fails, the loop stops, the rows before it stay saved, and the final
                ' message counts only those.
                Cantidad += 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        MsgBox("Proceso Terminado. " & Cantidad & " recursos importados.")
        ' The button comes back only when another file is loaded, which rebuilds Tabla.
        ButtonImportar.Enabled = False
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
