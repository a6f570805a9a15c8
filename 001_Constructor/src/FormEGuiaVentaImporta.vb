' Loads a semicolon-separated file into a table of text columns, shows it in a read-only grid,
' checks it, then sends each row to the TORVEREX_ventadoccabeza_ImportarGuia stored procedure.
' ButtonArchivo_Click picks the file and passes it to Lee_Archivo, which fills dtDatos and turns
' on the import button only when at least one row was read. ButtonImportar_Click relies on that
' table and runs Valida over every row before any database call. Numero turns the checked text
' into numbers, with 0 as the fallback.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Imports sales dispatch guides (GDp.Venta) from a text file separated by semicolons whose first
''' line names the columns; one line per guide line. TORVEREX_ventadoccabeza_ImportarGuia creates
''' the guide the first time its number appears and adds the line to it, so the guides can then
''' be invoiced from FormBFacturaDoc.
''' Columns: NroDoc, Fecha, Rut, Obra, IdRec, Cantidad, Precio, Notas.
''' </summary>
Public Class FormEGuiaVentaImporta
    ''' <summary>
    ''' Rows read from the last file, with every column typed String. It is replaced on each load
    ''' and read by Valida and the import loop, and stays Nothing until a file is picked.
    ''' </summary>
    Dim dtDatos As DataTable

    Private Sub FormEGuiaVentaImporta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Import starts disabled so it cannot run before Lee_Archivo has loaded rows.
    ''' </summary>
    Private Sub FormEGuiaVentaImporta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtArchivo.ReadOnly = True
        TxtArchivo.Text = ""
        DGVDatos.ReadOnly = True
        ButtonImportar.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns 0 for any text IsNumeric rejects, so a bad value never throws here. Valida has
    ''' already rejected such rows for the numeric columns it checks.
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
    ''' Builds a fresh table on each call and disables Import first. Every early exit (fewer than
    ''' two lines, a missing header name, a read error) leaves the button off, because only the last
    ''' line turns it back on.
    ''' </summary>
    Private Sub Lee_Archivo(ByVal archivo As String)
        Dim columnas() As String = {"NroDoc", "Fecha", "Rut", "Obra", "IdRec", "Cantidad", "Precio", "Notas"}
        dtDatos = New DataTable
        ButtonImportar.Enabled = False
        Try
            Dim lineas() As String = System.IO.File.ReadAllLines(archivo, System.Text.Encoding.UTF8)
            If lineas.Length < 2 Then MsgBox("El archivo no tiene datos.") : Exit Sub
            ' The header is matched by name, so the file may put its columns in any order and
            ' carry extra ones, which are dropped. Array.IndexOf compares with String.Equals, so
            ' after trimming, the names must match case exactly.
            Dim cab() As String = lineas(0).Split(";"c)
            For i As Integer = 0 To cab.Length - 1
                cab(i) = cab(i).Trim
            Next
            For Each c As String In columnas
                If Array.IndexOf(cab, c) < 0 Then
                    MsgBox("Falta la columna " & c & " en la primera línea.")
                    Exit Sub
                End If
                ' Table columns follow the fixed columnas order, not the order in the file.
                dtDatos.Columns.Add(c, GetType(String))
            Next
            For l As Integer = 1 To lineas.Length - 1
                ' Blank lines add no row, including a trailing empty line.
                If lineas(l).Trim = "" Then Continue For
                Dim valores() As String = lineas(l).Split(";"c)
                Dim fila As DataRow = dtDatos.NewRow
                For Each c As String In columnas
                    ' p is the column's position in the file. For example, a header
                    ' "Fecha;NroDoc;..." gives NroDoc p = 1, so the second field of each line
                    ' lands in NroDoc.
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
            If Not IsNumeric(fila("NroDoc")) Then
                MsgBox("Línea " & n & ": NroDoc no válido.")
                Return False
            End If
            If Not IsNumeric(fila("Cantidad")) Then
                MsgBox("Línea " & n & ": Cantidad no válido.")
                Return False
            End If
            If Not IsNumeric(fila("Precio")) Then
                MsgBox("Línea " & n & ": Precio no válido.")
                Return False
            End If
            If Not IsDate(fila("Fecha")) Then
                MsgBox("Línea " & n & ": Fecha no válida.")
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        ' Every row must pass Valida before the first procedure call, so one bad row means nothing
        ' is sent.
        If dtDatos Is Nothing OrElse dtDatos.Rows.Count = 0 Then Exit Sub
        If Not Valida() Then Exit Sub
        Dim cuenta As Integer = 0
        Try
            Abre_Coneccion(False)
            For Each fila As DataRow In dtDatos.Rows
                Dim cmd As New SqlCommand("TORVEREX_ventadoccabeza_ImportarGuia", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                ' Cliente, Empresa and Usuario come from the session globals, and every row uses
                ' the same fixed document type.
                cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                cmd.Parameters.Add("@TipoDoc", SqlDbType.VarChar, 20).Value = "GDp.Venta"
                ' CLng rounds a fractional number, so "12.7" becomes 13.
                cmd.Parameters.Add("@NroDoc", SqlDbType.BigInt).Value = CLng(Numero(fila("NroDoc")))
                cmd.Parameters.Add("@Fecha", SqlDbType.DateTime).Value = CDate(fila("Fecha"))
                ' Concatenating with "" sends an empty string rather than a DBNull value.
                cmd.Parameters.Add("@Rut", SqlDbType.VarChar, 30).Value = fila("Rut") & ""
                cmd.Parameters.Add("@Obra", SqlDbType.VarChar, 10).Value = fila("Obra") & ""
                cmd.Parameters.Add("@IdRec", SqlDbType.VarChar, 20).Value = fila("IdRec") & ""
                cmd.Parameters.Add("@Cantidad", SqlDbType.Money).Value = Numero(fila("Cantidad"))
                cmd.Parameters.Add("@Precio", SqlDbType.Money).Value = Numero(fila("Precio"))
                cmd.Parameters.Add("@Notas", SqlDbType.VarChar, 60).Value = fila("Notas") & ""
                cmd.Parameters.Add("@Usuario", SqlDbType.VarChar, 20).Value = VELTEVIK_Usuario
                cmd.ExecuteNonQuery()
                ' cuenta counts only the calls that returned. An exception leaves the loop, so
                ' with 10 rows and a failure on the fourth row it ends at 3.
                cuenta += 1
            Next
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        MsgBox("Proceso Terminado. " & cuenta & " líneas importadas.")
        ' The form closes only when every row went through; otherwise it stays open with the table
        ' still loaded.
        If cuenta = dtDatos.Rows.Count Then Me.Close()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
