' Loads a ";" text file into an in-memory table for review and then writes it to the database as
' accounting movements. Choosing a file rebuilds Tabla, and the import works only from that table.
' The import runs in two passes. The first checks every row and every voucher, and any failure
' stops it before anything is written. The second, over one connection, writes for each voucher
' its header, then its lines under the id the header call returns, then a sum call, in the order
' each key first appears in the file.
Option Compare Text

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Imports accounting vouchers from a ";" separated text file with a header row and the columns
''' Voucher;Fecha;TipoMovto;Glosa;Cuenta;Debe;Haber;Rut;TipoDoc;NroDoc;CResultado;GlosaLinea.
''' Lines with the same Voucher key become one movement (TORVEREX_contmovtocabeza_Grabar) with its lines
''' (TORVEREX_contmovtodetalle_Grabar); a voucher whose debit and credit differ is not imported.
''' </summary>
Public Class FormEVoucherImporta
    ''' <summary>
    ''' Filled by the file button and read by the import. It stays Nothing until a file is chosen,
    ''' and the import button stays off until then.
    ''' </summary>
    Private Tabla As DataTable
    ''' <summary>
    ''' Field i of each record goes to column i, so this order must match the file's field order.
    ''' </summary>
    Private ReadOnly Columnas As String() = {"Voucher", "Fecha", "TipoMovto", "Glosa", "Cuenta", "Debe", "Haber", "Rut", "TipoDoc", "NroDoc", "CResultado", "GlosaLinea"}

    Private Sub FormEVoucherImporta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEVoucherImporta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtArchivo.Text = ""
        DGVDetalle.ReadOnly = True
        ' The import stays off until a file yields at least one row.
        ButtonImportar.Enabled = False
    End Sub

    Private Sub ButtonArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonArchivo.Click
        OpenFileDialog1.Filter = "Archivos de texto (*.csv;*.txt)|*.csv;*.txt|Todos (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        TxtArchivo.Text = OpenFileDialog1.FileName
        ' A new table for each file, so rows from an earlier file are not kept.
        Tabla = New DataTable
        For Each col As String In Columnas
            Tabla.Columns.Add(col, GetType(String))
        Next
        Try
            Using Parser As New TextFieldParser(TxtArchivo.Text, System.Text.Encoding.Default)
                Parser.TextFieldType = FieldType.Delimited
                Parser.SetDelimiters(";")
                ' The first record is the header and is dropped. An empty file leaves the table
                ' with no rows.
                If Not Parser.EndOfData Then Parser.ReadFields()
                While Not Parser.EndOfData
                    Dim Campos As String() = Parser.ReadFields()
                    ' Records with fewer than 7 fields, that is, without Haber, are skipped
                    ' silently.
                    If Campos.Length < 7 Then Continue While
                    Dim Fila As DataRow = Tabla.NewRow
                    For i As Integer = 0 To Columnas.Length - 1
                        ' IIf evaluates both branches, so Math.Min keeps the index in range. With
                        ' 9 fields and i = 10, Campos(8) is read but discarded, and the column
                        ' gets "".
                        Fila(i) = IIf(i < Campos.Length, Campos(Math.Min(i, Campos.Length - 1)).Trim, "")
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

    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        ' Every voucher is checked before anything is written.
        Dim Vouchers As New List(Of String)
        For Each Fila As DataRow In Tabla.Rows
            ' A single row with a non-date Fecha or an empty Cuenta stops the whole import. Or
            ' evaluates both tests.
            If Not IsDate(Fila("Fecha")) Or Fila("Cuenta") & "" = "" Then
                MsgBox("Línea con datos no válidos: voucher " & Fila("Voucher") & " cuenta " & Fila("Cuenta"))
                Exit Sub
            End If
            ' Keeps each voucher key once, in first-seen order, and both passes walk this list.
            If Not Vouchers.Contains(Fila("Voucher") & "") Then Vouchers.Add(Fila("Voucher") & "")
        Next
        For Each Clave As String In Vouchers
            ' Doubling apostrophes keeps a key such as O'1 inside the filter literal, as 'O''1'.
            Dim Lineas As DataRow() = Tabla.Select("Voucher = '" & Clave.Replace("'", "''") & "'")
            Dim Debe As Double = 0, Haber As Double = 0
            For Each Fila As DataRow In Lineas
                ' Val reads only the leading number, so "150.5" gives 150.5 and an empty amount
                ' gives 0.
                Debe += Val(Fila("Debe") & "")
                Haber += Val(Fila("Haber") & "")
            Next
            ' Totals are compared at two decimals. Debits of 60 and 40.004 against a credit of 100
            ' round to 100.00 on both sides and pass.
            If Math.Round(Debe, 2) <> Math.Round(Haber, 2) Then
                MsgBox("Voucher " & Clave & ": Total Debe distinto de Total Haber.")
                Exit Sub
            End If
            ' The voucher's first line alone sets its year and month. Dates on later lines are not
            ' checked against the period.
            Dim Fecha As Date = CDate(Lineas(0)("Fecha"))
            If Estado_Periodo(Fecha.Year, Fecha.Month) <> aEstadoPeriodo(0) Then
                MsgBox("Voucher " & Clave & ": periodo " & Fecha.Month & "/" & Fecha.Year & " no esta abierto.")
                Exit Sub
            End If
        Next

        Dim Cantidad As Integer = 0
        Try
            Abre_Coneccion(False)
            For Each Clave As String In Vouchers
                Dim Lineas As DataRow() = Tabla.Select("Voucher = '" & Clave.Replace("'", "''") & "'")
                Dim Primera As DataRow = Lineas(0)
                Dim Fecha As Date = CDate(Primera("Fecha"))
                Dim Debe As Double = 0, Haber As Double = 0
                For Each Fila As DataRow In Lineas
                    Debe += Val(Fila("Debe") & "")
                    Haber += Val(Fila("Haber") & "")
                Next
                Dim Cab As New SqlCommand("TORVEREX_contmovtocabeza_Grabar", Conn)
                Cab.CommandType = CommandType.StoredProcedure
                ' The ids and number are sent as 0, and the stored procedure returns the new id in
                ' @IdMovtoAct.
                Cab.Parameters.Add("@IdMovto", SqlDbType.BigInt).Value = 0
                Cab.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                Cab.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                Cab.Parameters.Add("@ano", SqlDbType.Int).Value = Fecha.Year
                Cab.Parameters.Add("@mes", SqlDbType.Int).Value = Fecha.Month
                Cab.Parameters.Add("@TipoMovto", SqlDbType.VarChar, 20).Value = IIf(Primera("TipoMovto") & "" = "", aTipoMovto(2), Primera("TipoMovto") & "")
                Cab.Parameters.Add("@NroMovto", SqlDbType.BigInt).Value = 0
                Cab.Parameters.Add("@Fecha", SqlDbType.VarChar, 10).Value = Fecha
                Cab.Parameters.Add("@Glosa", SqlDbType.VarChar, 100).Value = Primera("Glosa") & ""
                Cab.Parameters.Add("@EstadoCont", SqlDbType.VarChar, 20).Value = aEstadoCont(0)
                Cab.Parameters.Add("@tipodigitacion", SqlDbType.VarChar, 20).Value = aTipoDigitacion(0)
                Cab.Parameters.Add("@TotalDebe", SqlDbType.Money).Value = Debe
                Cab.Parameters.Add("@TotalHaber", SqlDbType.Money).Value = Haber
                Cab.Parameters.Add("@IdLibroCabeza", SqlDbType.BigInt).Value = 0
                Cab.Parameters.Add("@IFRS", SqlDbType.VarChar, 2).Value = "No"
                Dim PrmId As SqlParameter = Cab.Parameters.Add("@IdMovtoAct", SqlDbType.BigInt)
                PrmId.Direction = ParameterDirection.Output
                Cab.Parameters.Add("@NroMovtoAct", SqlDbType.BigInt).Direction = ParameterDirection.Output
                Cab.ExecuteNonQuery()
                ' Every line of this voucher is written under this returned id.
                Dim IdMovto As Long = PrmId.Value

                For Each Fila As DataRow In Lineas
                    Dim Det As New SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
                    Det.CommandType = CommandType.StoredProcedure
                    Det.Parameters.Add("@IdMovtoDet", SqlDbType.BigInt).Value = 0
                    Det.Parameters.Add("@idmovto", SqlDbType.BigInt).Value = IdMovto
                    Det.Parameters.Add("@Cuenta", SqlDbType.VarChar, 20).Value = Fila("Cuenta") & ""
                    Det.Parameters.Add("@clasificador", SqlDbType.VarChar, 20).Value = ""
                    Det.Parameters.Add("@TipoDoc", SqlDbType.VarChar, 20).Value = Fila("TipoDoc") & ""
                    ' A NroDoc that is not numeric is stored as 0.
                    Det.Parameters.Add("@nrodoc", SqlDbType.BigInt).Value = Val(Fila("NroDoc") & "")
                    Det.Parameters.Add("@fechadoc", SqlDbType.VarChar, 10).Value = Fecha
                    ' Both the document and the due date take the voucher date of the first line.
                    Det.Parameters.Add("@fechavence", SqlDbType.VarChar, 10).Value = Fecha
                    Det.Parameters.Add("@idlibrocabeza", SqlDbType.BigInt).Value = 0
                    Det.Parameters.Add("@idper", SqlDbType.BigInt).Value = 0
                    Det.Parameters.Add("@rut", SqlDbType.VarChar, 30).Value = Fila("Rut") & ""
                    Det.Parameters.Add("@cresultado", SqlDbType.VarChar, 20).Value = Fila("CResultado") & ""
                    ' An empty line description falls back to the voucher's Glosa.
                    Det.Parameters.Add("@glosa", SqlDbType.VarChar, 50).Value = IIf(Fila("GlosaLinea") & "" = "", Primera("Glosa") & "", Fila("GlosaLinea") & "")
                    Det.Parameters.Add("@debe", SqlDbType.Money).Value = Val(Fila("Debe") & "")
                    Det.Parameters.Add("@haber", SqlDbType.Money).Value = Val(Fila("Haber") & "")
                    Det.Parameters.Add("@IdLibroRef", SqlDbType.BigInt).Value = 0
                    Det.Parameters.Add("@IdMovtoDetAct", SqlDbType.BigInt).Direction = ParameterDirection.Output
                    Det.ExecuteNonQuery()
                Next

                ' Runs only after all lines of the voucher are written.
                Dim Suma As New SqlCommand("exec TORVEREX_contmovtocabeza_Suma @cliente,@empresa,@IdMovto", Conn)
                Suma.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
                Suma.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
                Suma.Parameters.AddWithValue("@IdMovto", IdMovto)
                Suma.ExecuteNonQuery()
                ' Counts only vouchers whose header, lines and sum call all finished.
                Cantidad += 1
            Next
        Catch ex As Exception
            ' An error ends the loop. The message below then shows how many vouchers finished
            ' before it.
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        MsgBox("Vouchers importados: " & Cantidad)
        ' Choosing a file again is needed before another import.
        ButtonImportar.Enabled = False
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
