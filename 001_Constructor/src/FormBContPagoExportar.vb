' Lets the user pick a bank and export that bank's payment data, for the voucher, month and year
' the caller puts in the public fields, either as a text file or as an Excel file. Each export
' button checks that a bank is selected and asks for a target path. GetData then runs a stored
' procedure on the shared connection. The CSV path turns the rows into a fixed-width layout for
' "Banco Chile" and semicolon-separated text for the other banks, while the Excel path binds the
' rows to Grilla and hands the grid to Exportador. Option Compare Text makes every string "=" and
' "<>" test here case-insensitive.
Option Compare Text

Imports System.Text
Imports System.Data.SqlClient
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Microsoft.Office.Interop
Imports Constructor.ModuloConstructor

Public Class FormBContPagoExportar

    Public sNumVoucher As String
    Public sAnio As String
    Public sMes As String

    Private Sub FormBContPagoExportar_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ListaBancos()
    End Sub

    Private Sub Button2_Click(sender As Object, e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' These texts must match the literals tested in GetData and GeneraNominaPagoCSV character for
    ''' character, apart from case; a renamed entry would reach the procedure with an empty bank
    ''' code.
    ''' </summary>
    Private Sub ListaBancos()
        ListBoxNominaGenerar.Items.Clear()

        ListBoxNominaGenerar.Items.Add("Banco Estado")
        ListBoxNominaGenerar.Items.Add("Banco Chile")
        ListBoxNominaGenerar.Items.Add("Banco Santander")
        ListBoxNominaGenerar.Items.Add("Banco BCI")
        ListBoxNominaGenerar.Items.Add("Banco Security")

    End Sub
    ''' <summary>
    ''' ListBox.Text is empty while no item is selected, so this blocks an export without a bank.
    ''' </summary>
    Private Sub btnExportarCSV_Click(sender As System.Object, e As System.EventArgs) Handles btnExportarCSV.Click
        If ListBoxNominaGenerar.Text.Equals(String.Empty) Then
            MsgBox("Debe seleecionar una entidad bancaraia")
        Else
            CREAR_ARCHIVO_CSV()

        End If

    End Sub

    Private Sub btnExportarExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExportarExcel.Click
        If ListBoxNominaGenerar.Text.Equals(String.Empty) Then
            MsgBox("Debe seleecionar una entidad bancaraia")
        Else
            CREAR_ARCHIVO_EXCEL()
        End If

    End Sub

    Private Sub CREAR_ARCHIVO_CSV()
        ' Clearing the name first means a cancelled dialog leaves it empty and the test below
        ' skips the export; the bank is read before the dialog opens.
        SaveFileCSV.FileName = ""
        Dim sBanco As String = ListBoxNominaGenerar.Text
        SaveFileCSV.ShowDialog()

        If SaveFileCSV.FileName <> "" Then
            GeneraNominaPagoCSV(sBanco)
        End If
    End Sub
    Private Sub CREAR_ARCHIVO_EXCEL()
        SaveFile.FileName = ""
        Dim sBanco As String = ListBoxNominaGenerar.Text
        SaveFile.ShowDialog()

        If SaveFile.FileName <> "" Then
            GeneraNominaPagoExcel(sBanco)
        End If
    End Sub

    ''' <summary>
    ''' Fetches the rows, stops with a message when there are none, and converts them to text. The
    ''' whole file is written in the system's default ANSI encoding.
    ''' </summary>
    Private Sub GeneraNominaPagoCSV(ByVal sBanco As String)
        Dim dtNominaPago As New DataTable
        Dim oDoc As New DocusPrev

        Dim sTxt As String

        Dim myDataSet As New DataSet

        Try
            Cursor = Cursors.WaitCursor

            dtNominaPago = GetData(sBanco)

            ' GetData shows its own error and still returns a table, usually empty, so a failed
            ' query also ends up at this message.
            If dtNominaPago.Rows.Count = 0 Then
                MessageBox.Show("No existen datos para generar Nomina de pago")
                Exit Sub
            End If

            ' Both converters read only Tables(0), so the table is wrapped in a fresh DataSet.
            myDataSet.Tables.Add(dtNominaPago)
            ' An empty column delimiter makes ConvierteCSV2 join the padded fields directly, which
            ' produces fixed-width records.
            If sBanco = "Banco Chile" Then
                sTxt = ConvierteCSV2(myDataSet, "", vbCrLf)
            Else
                sTxt = ConvierteCSV(myDataSet, ";", vbCrLf)
            End If


            ' WriteAllText is called with append set to True, so an existing file is deleted
            ' first; without this the new rows would be added to the old content.
            If My.Computer.FileSystem.FileExists(SaveFileCSV.FileName) Then
                My.Computer.FileSystem.DeleteFile(SaveFileCSV.FileName)
            End If

            My.Computer.FileSystem.WriteAllText(SaveFileCSV.FileName, sTxt, True, System.Text.Encoding.Default)


            Cierra_Coneccion()

            MsgBox("Finalizo Generacion de Archivo.")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Binds the fetched rows to Grilla and passes the grid and the chosen path to Exportador, so
    ''' the file follows the grid's columns as they are bound.
    ''' </summary>
    Private Sub GeneraNominaPagoExcel(ByVal sBanco As String)
        Dim dtNominaPago As New DataTable
        Dim oDoc As New DocusPrev
        Dim sTxt As String = String.Empty

        Dim source As New BindingSource

        Try
            Cursor = Cursors.WaitCursor

            dtNominaPago = GetData(sBanco)

            source.DataSource = dtNominaPago
            If dtNominaPago.Rows.Count = 0 Then
                MessageBox.Show("No existen datos para generar Nomina de pago")
                Exit Sub
            End If

            Grilla.DataSource = source.DataSource
            Cierra_Coneccion()

            Exportador.Export(Me.Grilla, SaveFile.FileName)

            MsgBox("Finalizo Generacion de Archivo.")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Maps the bank name to a code, fills a table from the stored procedure, and closes the
    ''' connection on both success and failure. Any error is shown here and not raised, so callers
    ''' always get a table back.
    ''' </summary>
    Private Function GetData(ByVal sBanco As String) As DataTable
        Dim dData As New DataTable
        Dim oDoc As New DocusPrev
        Dim sSql As String

        Dim sCodBanco As String = String.Empty

        Try
            Cursor = Cursors.WaitCursor

            ' A name outside these five leaves sCodBanco empty, and the procedure receives "".
            If sBanco = "Banco Estado" Then
                sCodBanco = "1"
            ElseIf sBanco = "Banco Chile" Then
                sCodBanco = "2"
            ElseIf sBanco = "Banco Santander" Then
                sCodBanco = "3"
            ElseIf sBanco = "Banco Security" Then
                sCodBanco = "4"
            ElseIf sBanco = "Banco BCI" Then
                sCodBanco = "5"
            End If

            Abre_Coneccion(False)

            sSql = "exec TORVEREX_CONTEXPORTANOMINA @Cliente,@Empresa,@CodBanco,@NumVoucher,@Mes,@Anio,@FechaPago,@Convenio"
            Dim cmd As SqlCommand = New SqlCommand(sSql, Conn)
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            cmd.Parameters.AddWithValue("@CodBanco", sCodBanco & "")
            cmd.Parameters.AddWithValue("@NumVoucher", sNumVoucher & "")
            cmd.Parameters.AddWithValue("@Mes", sMes & "")
            cmd.Parameters.AddWithValue("@Anio", sAnio & "")
            ' The payment date is sent as an ISO "yyyy-MM-dd" string and not as a date value, so
            ' the server does the conversion.
            cmd.Parameters.AddWithValue("@FechaPago", Format(DTFechaPago.Value, "yyyy-MM-dd"))
            cmd.Parameters.AddWithValue("@Convenio", CboConvenio.Text & "")
            Dim da As SqlDataAdapter = New SqlDataAdapter(cmd)
            da.Fill(dData)

            Cierra_Coneccion()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.Message.ToString)
        Finally
            Cursor = Cursors.Default
        End Try

        Return dData
    End Function

    ''' <summary>
    ''' Joins the rows of the first table with pDelimitadorRegistros and the fields with
    ''' pDelimitadorColumnas. A DBNull becomes "", and any value that contains the delimiter is
    ''' enclosed in double quotes. For example, a row (A;B, 10) with ";" gives "A;B";10.
    ''' </summary>
    Private Function ConvierteCSV(ByRef pDatos As System.Data.DataSet _
                                   , Optional ByVal pDelimitadorColumnas As String = "" _
                                   , Optional ByVal pDelimitadorRegistros As String = vbCrLf) As String

        Dim vRetorno As String = ""
        Dim vCampos As String

        Dim vRegistro As Integer = 0
        Dim vColumna As Integer = 0
        Dim vValor As String = ""
        Dim vTipoDato As String = ""

        If Not IsNothing(pDatos) Then
            If pDatos.Tables.Count > 0 Then

                vColumna = 0
                vCampos = ""
                Do While vRegistro < pDatos.Tables(0).Rows.Count
                    ' The record delimiter goes before every record except the first, so the text
                    ' has no trailing line break.
                    If vRetorno <> "" Then vRetorno = vRetorno & pDelimitadorRegistros
                    vCampos = ""
                    vColumna = 0

                    Do While vColumna < pDatos.Tables(0).Columns.Count
                        If vCampos <> "" Then vCampos = vCampos & pDelimitadorColumnas
                        ' IIf returns Object, and the assignment converts numbers and dates to
                        ' strings using the current culture's formatting.
                        vValor = IIf(System.DBNull.Value.Equals(pDatos.Tables(0).Rows(vRegistro)(vColumna)) = True _
                                    , "" _
                                    , pDatos.Tables(0).Rows(vRegistro)(vColumna))

                        If InStr(vValor, pDelimitadorColumnas, CompareMethod.Text) > 0 Then vValor = Chr(34) & vValor & Chr(34)

                        vCampos = vCampos & vValor
                        vColumna = vColumna + 1
                    Loop

                    vRetorno = vRetorno & vCampos
                    vRegistro = vRegistro + 1

                Loop

            End If
        End If

        Return vRetorno

    End Function
    ''' <summary>
    ''' Builds one fixed-width record per row. Column 0 is a record type, and it selects the widths
    ''' of columns 4 to 14; all other columns have fixed widths. The padding sets only a minimum
    ''' width, so a longer value is kept whole.
    ''' </summary>
    Private Function ConvierteCSV2(ByRef pDatos As System.Data.DataSet _
                                   , Optional ByVal pDelimitadorColumnas As String = "" _
                                   , Optional ByVal pDelimitadorRegistros As String = vbCrLf) As String

        Dim vRetorno As String = ""
        Dim vCampos As String

        Dim vRegistro As Integer = 0
        Dim vColumna As Integer = 0
        Dim vValor As String = ""
        Dim vTipoDato As String = ""
        Dim sDato As String = ""
        Dim sTipoDoc As String = ""

        If Not IsNothing(pDatos) Then
            If pDatos.Tables.Count > 0 Then

                vColumna = 0
                vCampos = ""
                Do While vRegistro < pDatos.Tables(0).Rows.Count
                    If vRetorno <> "" Then vRetorno = vRetorno & pDelimitadorRegistros
                    vCampos = ""
                    vColumna = 0

                    Do While vColumna < pDatos.Tables(0).Columns.Count
                        If vCampos <> "" Then vCampos = vCampos & pDelimitadorColumnas
                        vValor = IIf(System.DBNull.Value.Equals(pDatos.Tables(0).Rows(vRegistro)(vColumna)) = True _
                                    , "" _
                                    , pDatos.Tables(0).Rows(vRegistro)(vColumna))

                        ' Worked widths: for type "01", columns 0 to 12 add up to
                        ' 2+9+1+3+5+25+2+8+13+3+1+324+4 = 400. For any type other than 01, 02 or
                        ' 03, columns 0 to 9 add up to 400. Type "02" reaches 400 only with
                        ' columns 15 to 28, and type "03" goes past 400 once those columns are
                        ' present.
                        Select Case vColumna
                            Case 0
                                vValor = vValor.PadLeft(2)

                                ' The type is compared after padding, so a value of "1" becomes "
                                ' 1" and matches none of "01", "02" or "03". Such a row takes the
                                ' last branch of each IIf.
                                sTipoDoc = vValor
                            Case 1
                                vValor = vValor.PadLeft(9)
                            Case 2
                                vValor = vValor.PadLeft(1)
                            Case 3
                                vValor = vValor.PadLeft(3)
                            Case 4
                                vValor = IIf(sTipoDoc = "01", vValor.PadLeft(5), vValor.PadLeft(2))
                            Case 5
                                vValor = IIf(sTipoDoc = "01", vValor.PadLeft(25), vValor.PadLeft(5))
                            Case 6
                                ' The last branch uses PadRight with "0", which fills the value
                                ' with zeros on its right up to 4 characters.
                                vValor = IIf(sTipoDoc = "01", vValor.PadLeft(2), IIf(sTipoDoc = "02", vValor.PadLeft(2), vValor.PadRight(4, "0"c)))
                            Case 7
                                vValor = IIf(sTipoDoc = "01", vValor.PadLeft(8), IIf(sTipoDoc = "02", vValor.PadLeft(9), IIf(sTipoDoc = "03", vValor.PadLeft(3), vValor.PadRight(320))))
                            Case 8
                                vValor = IIf(sTipoDoc = "01", vValor.PadLeft(13), IIf(sTipoDoc = "02", vValor.PadLeft(1), IIf(sTipoDoc = "03", vValor.PadLeft(96), vValor.PadLeft(51))))
                            Case 9
                                vValor = IIf(sTipoDoc = "01", vValor.PadLeft(3), IIf(sTipoDoc = "02", vValor.PadRight(60), IIf(sTipoDoc = "03", vValor.PadLeft(250), vValor.PadLeft(3))))
                            Case 10
                                ' For types other than 01, 02 and 03, columns 10 to 14 become "",
                                ' so those fields are dropped from the record.
                                vValor = IIf(sTipoDoc = "01", vValor.PadLeft(1), IIf(sTipoDoc = "02", vValor.PadLeft(1), IIf(sTipoDoc = "03", vValor.PadLeft(2), "")))
                            Case 11
                                vValor = IIf(sTipoDoc = "01", vValor.PadLeft(324), IIf(sTipoDoc = "02", vValor.PadLeft(35), IIf(sTipoDoc = "03", vValor.PadLeft(3), "")))
                            Case 12
                                vValor = IIf(sTipoDoc = "01", vValor.PadLeft(4), IIf(sTipoDoc = "02", vValor.PadRight(15), IIf(sTipoDoc = "03", vValor.PadLeft(2), "")))
                            Case 13
                                vValor = IIf(sTipoDoc = "02", vValor.PadRight(15), "")
                            Case 14
                                vValor = IIf(sTipoDoc = "02", vValor.PadLeft(7), "")
                            Case 15
                                vValor = vValor.PadLeft(2)
                            Case 16
                                vValor = vValor.PadLeft(3)
                            Case 17
                                vValor = vValor.PadLeft(22)
                            Case 18
                                vValor = vValor.PadLeft(3)
                            Case 19
                                vValor = vValor.PadLeft(13)
                            Case 20
                                vValor = vValor.PadLeft(119)
                            Case 21
                                vValor = vValor.PadLeft(4)
                            Case 22
                                vValor = vValor.PadLeft(1)
                            Case 23
                                vValor = vValor.PadLeft(3)
                            Case 24
                                vValor = vValor.PadLeft(10)
                            Case 25
                                vValor = vValor.PadLeft(1)
                            Case 26
                                vValor = vValor.PadLeft(6)
                            Case 27
                                vValor = vValor.PadLeft(1)
                            Case 28
                                vValor = vValor.PadLeft(45)
                        End Select


                        vCampos = vCampos & vValor
                        vColumna = vColumna + 1
                    Loop

                    ' Keeps exactly the first 400 characters of each record. A record shorter than
                    ' that makes Substring raise an exception, and the caller's Catch then shows
                    ' that exception's message.
                    vRetorno = vRetorno & vCampos.Substring(0, 400)
                    vRegistro = vRegistro + 1

                Loop

            End If
        End If

        Return vRetorno
    End Function

    Private Sub ButtonSalirNro_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSalirNro.Click
        Me.Close()
    End Sub
End Class
