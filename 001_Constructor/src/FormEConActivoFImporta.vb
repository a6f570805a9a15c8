' Reads a semicolon-separated asset file into an in-memory table of thirteen text columns, shows
' it in the grid, and on request saves every row through a stored procedure. ButtonArchivo_Click
' builds Tabla, which ButtonImportar_Click later reads, so import is enabled only once a file has
' produced at least one row. Importing first validates all rows, then opens the shared connection
' Conn once, and for each row looks up the person id by Rut and calls the save procedure with
' values converted by Numero. Busca_IdPer runs on that same open connection, so it must only be
' called between Abre_Coneccion and Cierra_Coneccion.
Option Compare Text

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Imports fixed assets from a ";" separated text file with a header row and the columns
''' NumActivo;Cuenta;TipoDoc;NroDoc;FechaDoc;Rut;Cantidad;Descripcion;ValorInicial;Altas;VidaUtilAsignada;
''' VidaUtilConsumida;DepreciacionApertura. Each line is saved as a new asset with
''' TORVEREX_ContActivoFijo_Grabar, as the asset edit screen does.
''' </summary>
Public Class FormEConActivoFImporta
    Private Tabla As DataTable
    ''' <summary>
    ''' Order matches the file's columns: fields are copied by position, so the Nth field of a line
    ''' lands in Columnas(N), and these names are also the row keys the import reads.
    ''' </summary>
    Private ReadOnly Columnas As String() = {"NumActivo", "Cuenta", "TipoDoc", "NroDoc", "FechaDoc", "Rut", "Cantidad", "Descripcion", "ValorInicial", "Altas", "VidaUtilAsignada", "VidaUtilConsumida", "DepreciacionApertura"}

    Private Sub FormEConActivoFImporta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEConActivoFImporta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
                ' The first line is read and discarded as the header; an empty file leaves the
                ' table empty and the import button off.
                If Not Parser.EndOfData Then Parser.ReadFields()
                While Not Parser.EndOfData
                    Dim Campos As String() = Parser.ReadFields()
                    ' Lines with fewer than thirteen fields are skipped without notice; fields
                    ' past the thirteenth are ignored.
                    If Campos.Length < Columnas.Length Then Continue While
                    Dim Fila As DataRow = Tabla.NewRow
                    For i As Integer = 0 To Columnas.Length - 1
                        Fila(i) = Campos(i).Trim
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
    ''' Turns a text field into a number by swapping commas for dots and letting Val read the
    ''' leading number, e.g. "12,5" becomes 12.5; text with no leading digits gives 0.
    ''' </summary>
    Private Function Numero(ByVal Valor As Object) As Double
        Return Val(Replace(Valor & "", ",", "."))
    End Function

    ''' <summary>
    ''' Returns the person id the editor procedure gives for this Rut on the current connection, or
    ''' 0 when the Rut is empty, no row comes back or IdPer is null.
    ''' </summary>
    Private Function Busca_IdPer(ByVal Rut As String) As Long
        If Rut = "" Then Return 0
        Dim IdPer As Long = 0
        Dim cmd As New SqlCommand("exec TORVEREX_mpersonas_editar @cliente,@empresa,'',@rut", Conn)
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@rut", Rut)
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read AndAlso Not DBNull.Value.Equals(dr.Item("IdPer")) Then IdPer = dr.Item("IdPer")
        dr.Close()
        Return IdPer
    End Function

    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        ' Every row is checked before anything is saved, so one bad row stops the whole import
        ' with nothing written.
        For Each Fila As DataRow In Tabla.Rows
            If Not IsDate(Fila("FechaDoc")) Or Not IsNumeric(Fila("NumActivo")) Or Fila("Cuenta") & "" = "" Then
                MsgBox("Línea con datos no válidos: activo " & Fila("NumActivo") & " " & Fila("Descripcion"))
                Exit Sub
            End If
        Next
        Dim Cantidad As Integer = 0
        Try
            Abre_Coneccion(False)
            For Each Fila As DataRow In Tabla.Rows
                ' The document date also sets the period: its year and month become @Ano and @Mes.
                Dim Fecha As Date = CDate(Fila("FechaDoc"))
                Dim IdPer As Long = Busca_IdPer(Fila("Rut") & "")
                Dim cmd As New SqlCommand("TORVEREX_ContActivoFijo_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IdAct", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 20).Value = VELTEVIK_Cliente
                cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 20).Value = VELTEVIK_Empresa
                cmd.Parameters.Add("@Ano", SqlDbType.BigInt).Value = Fecha.Year
                cmd.Parameters.Add("@Mes", SqlDbType.Int).Value = Fecha.Month
                cmd.Parameters.Add("@Cuenta", SqlDbType.VarChar, 20).Value = Fila("Cuenta") & ""
                cmd.Parameters.Add("@TipoDoc", SqlDbType.VarChar, 20).Value = Fila("TipoDoc") & ""
                cmd.Parameters.Add("@nrodoc", SqlDbType.BigInt).Value = CLng(Numero(Fila("NroDoc")))
                cmd.Parameters.Add("@fechadoc", SqlDbType.VarChar, 10).Value = Fecha
                cmd.Parameters.Add("@NumActivo", SqlDbType.BigInt).Value = CLng(Numero(Fila("NumActivo")))
                cmd.Parameters.Add("@idper", SqlDbType.BigInt).Value = IdPer
                cmd.Parameters.Add("@Cantidad", SqlDbType.Money).Value = Numero(Fila("Cantidad"))
                cmd.Parameters.Add("@Descripcion", SqlDbType.VarChar, 100).Value = Fila("Descripcion") & ""
                cmd.Parameters.Add("@ValorInicial", SqlDbType.Money).Value = Numero(Fila("ValorInicial"))
                cmd.Parameters.Add("@Altas", SqlDbType.Money).Value = Numero(Fila("Altas"))
                cmd.Parameters.Add("@VidaUtilAsignada", SqlDbType.Money).Value = Numero(Fila("VidaUtilAsignada"))
                cmd.Parameters.Add("@VidaUtilConsumida", SqlDbType.Money).Value = Numero(Fila("VidaUtilConsumida"))
                cmd.Parameters.Add("@DepreciacionApertura", SqlDbType.Money).Value = Numero(Fila("DepreciacionApertura"))
                cmd.Parameters.Add("@factor", SqlDbType.Money).Value = 1
                cmd.Parameters.Add("@IdActAct", SqlDbType.BigInt).Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
                ' Counted only after the call returns, so if a row throws, the loop stops there,
                ' earlier rows stay saved and the final message reports just those.
                Cantidad += 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        MsgBox("Activos importados: " & Cantidad)
        ' Disabled after each run so the same table is not saved twice; choosing a file again
        ' re-enables it.
        ButtonImportar.Enabled = False
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
