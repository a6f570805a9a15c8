' Loads a semicolon-separated file of budget lines into a table of text columns by header name,
' checks quantities and prices, then sends each row to the TORVEREX_obrapresup_ImportarLinea
' procedure. ButtonArchivo_Click passes the chosen path to Lee_Archivo, which fills dtDatos and
' enables Import only when rows were read. Before opening the connection, ButtonImportar_Click
' requires three things in order: a non-zero widppto, rows in dtDatos and a passing Valida. Numero
' turns the checked text into numbers, with 0 as the fallback.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Imports areas and items into a budget (the caller puts its IdPpto in Tag) from a text file
''' separated by semicolons whose first line names the columns. Each line is added with
''' TORVEREX_obrapresup_ImportarLinea, which creates the area when it does not exist yet.
''' Columns: CodigoArea, NombreArea, Partida, NombrePartida, Unidad, Cantidad, Precio.
''' </summary>
Public Class FormEImportaPresupuesto
    ''' <summary>
    ''' Budget id read from Tag at load. A value of 0 means there is none, and that blocks
    ''' importing.
    ''' </summary>
    Dim widppto As Long
    ''' <summary>
    ''' Rows read from the last file, all as String. It stays Nothing until a file is picked.
    ''' </summary>
    Dim dtDatos As DataTable

    Private Sub FormEImportaPresupuesto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEImportaPresupuesto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Val gives 0 for an empty or non-numeric Tag. For example, Tag "37" gives 37 and no Tag
        ' gives 0; the window title shows the result.
        widppto = Val(Me.Tag & "")
        Me.Text = "Importar Presupuesto " & widppto
        TxtArchivo.ReadOnly = True
        TxtArchivo.Text = ""
        DGVDatos.ReadOnly = True
        ' Import starts disabled until Lee_Archivo loads at least one row.
        ButtonImportar.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns 0 for any text IsNumeric rejects, so Cantidad and Precio never throw here; Valida
    ''' has already checked both.
    ''' </summary>
    Private Function Numero(ByVal v As Object) As Double
        If IsNumeric(v) Then Return CDbl(v)
        Return 0
    End Function

    Private Sub ButtonArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonArchivo.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Archivos CSV (*.csv;*.txt)|*.csv;*.txt"
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        TxtArchivo.Text = dlg.FileName
        Lee_Archivo(dlg.FileName)
    End Sub

    ''' <summary>
    ''' Starts with an empty table and the button off. Every early exit (fewer than two lines, a
    ''' missing header name, a read error) leaves Import disabled, because only the last line can
    ''' enable it.
    ''' </summary>
    Private Sub Lee_Archivo(ByVal archivo As String)
        Dim columnas() As String = {"CodigoArea", "NombreArea", "Partida", "NombrePartida", "Unidad", "Cantidad", "Precio"}
        dtDatos = New DataTable
        ButtonImportar.Enabled = False
        Try
            Dim lineas() As String = System.IO.File.ReadAllLines(archivo, System.Text.Encoding.UTF8)
            If lineas.Length < 2 Then MsgBox("El archivo no tiene datos.") : Exit Sub
            ' Columns are found by header name, so their order in the file is free and extra
            ' columns are ignored. Array.IndexOf compares with String.Equals, so the names must
            ' match case exactly after trimming.
            Dim cab() As String = lineas(0).Split(";"c)
            For i As Integer = 0 To cab.Length - 1
                cab(i) = cab(i).Trim
            Next
            For Each c As String In columnas
                If Array.IndexOf(cab, c) < 0 Then
                    MsgBox("Falta la columna " & c & " en la primera línea.")
                    Exit Sub
                End If
                dtDatos.Columns.Add(c, GetType(String))
            Next
            For l As Integer = 1 To lineas.Length - 1
                ' Blank lines add no row.
                If lineas(l).Trim = "" Then Continue For
                Dim valores() As String = lineas(l).Split(";"c)
                Dim fila As DataRow = dtDatos.NewRow
                For Each c As String In columnas
                    ' p is the file position of column c. For example, a header
                    ' "Partida;CodigoArea;..." gives CodigoArea p = 1.
                    Dim p As Integer = Array.IndexOf(cab, c)
                    fila(c) = IIf(p < valores.Length, valores(p).Trim, "")
                Next
                dtDatos.Rows.Add(fila)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        DGVDatos.DataSource = dtDatos
        ButtonImportar.Enabled = (dtDatos.Rows.Count > 0)
    End Sub

    Private Function Valida() As Boolean
        Dim n As Integer = 1
        For Each fila As DataRow In dtDatos.Rows
            n += 1
            If Not IsNumeric(fila("Cantidad")) Then
                MsgBox("Línea " & n & ": Cantidad no válido.")
                Return False
            End If
            If Not IsNumeric(fila("Precio")) Then
                MsgBox("Línea " & n & ": Precio no válido.")
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        ' A budget that has not been saved has id 0, so nothing can be attached to it.
        If widppto = 0 Then MsgBox("Debe grabar primero el Presupuesto.") : Exit Sub
        If dtDatos Is Nothing OrElse dtDatos.Rows.Count = 0 Then Exit Sub
        ' All rows are checked before the first call, so one bad quantity or price means nothing
        ' is sent.
        If Not Valida() Then Exit Sub
        Dim cuenta As Integer = 0
        Try
            Abre_Coneccion(False)
            For Each fila As DataRow In dtDatos.Rows
                Dim cmd As New SqlCommand("TORVEREX_obrapresup_ImportarLinea", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                ' Every row goes to the same budget id taken from Tag.
                cmd.Parameters.Add("@IdPpto", SqlDbType.BigInt).Value = widppto
                cmd.Parameters.Add("@CodigoArea", SqlDbType.VarChar, 10).Value = fila("CodigoArea") & ""
                cmd.Parameters.Add("@NombreArea", SqlDbType.VarChar, 50).Value = fila("NombreArea") & ""
                cmd.Parameters.Add("@Partida", SqlDbType.VarChar, 15).Value = fila("Partida") & ""
                cmd.Parameters.Add("@NombrePartida", SqlDbType.VarChar, 100).Value = fila("NombrePartida") & ""
                cmd.Parameters.Add("@Unidad", SqlDbType.VarChar, 10).Value = fila("Unidad") & ""
                ' Cantidad is sent as Float and Precio as Money, both converted through Numero.
                cmd.Parameters.Add("@Cantidad", SqlDbType.Float).Value = Numero(fila("Cantidad"))
                cmd.Parameters.Add("@Precio", SqlDbType.Money).Value = Numero(fila("Precio"))
                cmd.ExecuteNonQuery()
                ' Counts only the calls that returned. An exception ends the loop, so with 8 rows
                ' and a failure on the sixth the count is 5.
                cuenta += 1
            Next
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        MsgBox("Proceso Terminado. " & cuenta & " líneas importadas.")
        ' The form closes only when every row was imported; otherwise it stays open with the table
        ' loaded.
        If cuenta = dtDatos.Rows.Count Then Me.Close()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
