' Fills Word templates with data from SQL Server stored procedures, and also writes lists of the
' placeholder names a template can use. Each public method first loads one DataTable into miDt
' through a query function. It then calls either CrearVariables, which writes every column as
' #Column# into Variables\Variables.docx, or a registro routine, which opens a template from
' Plantillas, replaces #Column# markers with the first row's values and saves the result under
' Archivos Salida. miDt and MiArchivo are shared instance state, so the query must run and the
' file name must be set before the generating routine runs. A failed query shows a message box and
' leaves an empty table, which the generators then receive as zero rows.
Imports System.Data.SqlClient
Public Class DocWord
    ''' <summary>
    ''' Word instance and document of the current run. Each generating routine creates new ones and
    ''' sets both to Nothing in its Finally block, so they never carry over from one call to the
    ''' next.
    ''' </summary>
    Dim wrdApp As Microsoft.Office.Interop.Word.Application
    Dim wrdDoc As Microsoft.Office.Interop.Word._Document
    Dim MiArchivo As String
    ''' <summary>
    ''' Table from the last query. Every generator reads it, and the registro routines use only its
    ''' first row, and only when it holds exactly one row.
    ''' </summary>
    Dim miDt As New DataTable
    Dim ClienteActivo As String
    Dim EmpresaActiva As String

    ''' <summary>
    ''' The company and client stored here feed only the liquidation and real-estate queries; the
    ''' contract queries take theirs from ModuloConstructor.
    ''' </summary>
    Sub New(ByVal StrConsulta As String, ByVal _EmpresaActiva As String, ByVal _ClienteActivo As String)
        Inciar(StrConsulta)
        Me.EmpresaActiva = _EmpresaActiva
        Me.ClienteActivo = _ClienteActivo
    End Sub
    Public Sub GenerarVariablesLiquidacion(ByVal IdFicha As Integer, ByVal mes As Integer, ByVal ano As Integer)

        miDt = TraerDatosLiquidaciones(0, mes, ano)
        Me.CrearVariables()

    End Sub
    Public Sub GenerarVariables(ByVal Id_Contrato As Integer, ByVal Mes As Integer, ByVal Ano As Integer, Optional ByVal tipo As String = "")
        miDt = TraerDatos(Id_Contrato, tipo, Mes, Ano)
        Me.CrearVariables()
    End Sub

    ''' <summary>
    ''' Always passes ForzarCierre as False, so Word stays open showing the filled and saved
    ''' document.
    ''' </summary>
    Public Sub GenerarDocWord(ByVal id_Contrato As Integer, ByVal CadenaArchivo As String, ByVal mes As Integer, ByVal ano As Integer, ByVal idficha As Integer)

        MiArchivo = CadenaArchivo

        miDt = TraerDatos1(id_Contrato, "", mes, ano, idficha)

        Me.GenerarRegistro(False)

    End Sub
    Private Function TraerDatos1(ByVal idcontrato As Integer, ByVal tipo As String, ByVal mes As Integer, ByVal ano As Integer, ByVal idficha As Integer) As DataTable
        Dim dt As New DataTable


        Dim da As SqlDataAdapter


        Dim cmd As New SqlCommand("TORVEREX_RemContratoImprimir", Conex)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@idcontrato", SqlDbType.Int).Value = idcontrato
        cmd.Parameters.Add("@tipocontrato", SqlDbType.VarChar).Value = tipo
        cmd.Parameters.Add("@cliente", SqlDbType.VarChar).Value = ModuloConstructor.VELTEVIK_Cliente
        cmd.Parameters.Add("@empresa", SqlDbType.VarChar).Value = ModuloConstructor.VELTEVIK_Empresa
        cmd.Parameters.Add("@mes", SqlDbType.Int).Value = mes
        cmd.Parameters.Add("@ano", SqlDbType.Int).Value = ano
        cmd.Parameters.Add("@cresultado", SqlDbType.VarChar, 30).Value = ModuloConstructor.VELTEVIK_CResultado
        cmd.Parameters.Add("@idficha", SqlDbType.Int).Value = idficha


        da = New SqlDataAdapter(cmd)

        Try
            ' The shared connection is opened only when it is closed and is closed again in
            ' Finally, so every query leaves Conex closed, whether or not it succeeded.
            If Conex.State = ConnectionState.Closed Then Conex.Open()
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
            ' On failure the caller gets a table with no rows or columns instead of an exception.
            dt = New DataTable
        Finally
            If Conex.State = ConnectionState.Open Then Conex.Close()
        End Try

        Return dt

    End Function
    Private Function TraerDatos(ByVal idcontrato As Integer, ByVal tipo As String, ByVal mes As Integer, ByVal ano As Integer) As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter


        Dim cmd As New SqlCommand("LORVIBEX_RemContratoImprimir", Conex)
        cmd.CommandType = CommandType.StoredProcedure

        cmd.Parameters.Add("@idcontrato", SqlDbType.Int).Value = idcontrato
        cmd.Parameters.Add("@tipocontrato", SqlDbType.VarChar).Value = tipo
        cmd.Parameters.Add("@cliente", SqlDbType.VarChar).Value = ModuloConstructor.VELTEVIK_Cliente
        cmd.Parameters.Add("@empresa", SqlDbType.VarChar).Value = ModuloConstructor.VELTEVIK_Empresa
        cmd.Parameters.Add("@mes", SqlDbType.Int).Value = mes
        cmd.Parameters.Add("@ano", SqlDbType.Int).Value = ano
        cmd.Parameters.Add("@cresultado", SqlDbType.VarChar, 30).Value = ModuloConstructor.VELTEVIK_CResultado
        da = New SqlDataAdapter(cmd)
        Try
            If Conex.State = ConnectionState.Closed Then Conex.Open()
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
            dt = New DataTable
        Finally
            If Conex.State = ConnectionState.Open Then Conex.Close()
        End Try

        Return dt

    End Function

    Private Function TraerDatos(ByVal TipoContrato As String) As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim cmd As New SqlCommand("LORVIBEX_RemContratoImprimir", Conex)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@TipoContrato", SqlDbType.VarChar).Value = TipoContrato
        da = New SqlDataAdapter(cmd)
        Try
            If Conex.State = ConnectionState.Closed Then Conex.Open()
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
            dt = New DataTable
        Finally
            If Conex.State = ConnectionState.Open Then Conex.Close()
        End Try

        Return dt

    End Function

    ''' <summary>
    ''' Requires miDt and MiArchivo to be set first. It opens the template, replaces markers, saves
    ''' a copy named after the row's Rut, Nficha and idficha, and closes Word only when ForzarCierre
    ''' is True.
    ''' </summary>
    Private Sub GenerarRegistro(ByVal ForzarCierre As Boolean)
        Try

            Dim Rut As String = ""
            Dim Ficha As String = ""
            Dim IdFicha As String = ""
            wrdApp = New Microsoft.Office.Interop.Word.ApplicationClass
            wrdApp.Visible = True
            Dim ArchivoVariable As String = DirectorioActivo & "\Plantillas\" & MiArchivo
            wrdDoc = wrdApp.Documents.Open(ArchivoVariable)
            wrdDoc.Select()

            wrdApp.WindowState = Microsoft.Office.Interop.Word.WdWindowState.wdWindowStateMaximize
            wrdDoc.Application.Visible = True

            ' Markers are replaced only when the query returned exactly one row, and that row must
            ' have Rut, Nficha and idficha columns. With zero or several rows the template is
            ' saved unchanged, and the three name parts stay empty.
            If miDt.Rows.Count = 1 Then
                Rut = miDt.Rows(0)("Rut")
                Ficha = miDt.Rows(0)("Nficha")
                IdFicha = miDt.Rows(0).Item("idficha")

                For Each columns As DataColumn In miDt.Columns
                    Dim Valor As String = ""
                    Dim MiEnteri As Short = 0
                    Dim CadenaGeneral As String = "#" & columns.ColumnName & "#"


                    ' DBNull is not numeric, so null values take this branch and become empty
                    ' text.
                    If IsNumeric(miDt.Rows(0)(columns.ColumnName)) = False Then


                        Valor = IIf(IsDBNull(miDt.Rows(0)(columns.ColumnName)), "", miDt.Rows(0)(columns.ColumnName))
                        ' The tenth argument is the replacement text and 2 is wdReplaceAll, so
                        ' every occurrence of the marker in the document's main text is replaced.
                        wrdDoc.Content.Find.Execute(CadenaGeneral, , , , , , , , , Valor, 2)
                    Else
                        Try

                            ' This marker is always shown with two decimals and digit grouping
                            ' before the whole-number test below.
                            If CadenaGeneral = "#DiasaPagarVacProg#" Then
                                Valor = FormatNumber(miDt.Rows(0)(columns.ColumnName), 2, , , True)
                            Else

                                ' The value's text is parsed with the current culture, the same
                                ' one that wrote it, so its decimal separator is read correctly.
                                Valor = IIf(IsDBNull(miDt.Rows(0)(columns.ColumnName)), "", Convert.ToDecimal(miDt.Rows(0)(columns.ColumnName).ToString(), System.Globalization.CultureInfo.CurrentCulture))
                            End If
                            ' A whole number is formatted with digit grouping and no decimals. For
                            ' example, 1500000 becomes 1,500,000 under a culture that groups with
                            ' commas. The DiasVacCorri marker keeps two decimals instead.
                            If Integer.TryParse(Valor, MiEnteri) Then
                                If CadenaGeneral = "#DiasVacCorri#" Then
                                    Valor = FormatNumber(miDt.Rows(0)(columns.ColumnName), 2, , , True)
                                Else
                                    Valor = FormatNumber(miDt.Rows(0)(columns.ColumnName), 0, , , True)
                                End If


                            Else


                                ' Values with a fractional part get two decimals, except the two
                                ' RUT markers, which keep the decimal text produced above.
                                If CadenaGeneral = "#RutEmpresa#" Or CadenaGeneral = "#RutRepLegal#" Then

                                Else
                                    Valor = FormatNumber(Valor, 2, , , )
                                End If


                            End If

                        Catch ex As Exception
                            ' Any conversion error falls back to the value rounded to a whole
                            ' number with grouping (format N0).
                            Valor = IIf(IsDBNull(miDt.Rows(0)(columns.ColumnName)), "", CDbl(miDt.Rows(0)(columns.ColumnName)).ToString("N0"))
                        End Try


                        wrdDoc.Content.Find.Execute(CadenaGeneral, , , , , , , , , Valor, 2)

                    End If

                Next

            End If
            If System.IO.Directory.Exists(DirectorioActivo & "\Archivos Salida") = False Then
                System.IO.Directory.CreateDirectory(DirectorioActivo & "\Archivos Salida")

            End If
            ' Every dot in the template name receives the suffix. For example, Contrato.docx with
            ' Rut 123, Nficha 7 and idficha 45 becomes Contrato_123_7_45.docx, and without a
            ' single row it becomes Contrato___.docx.
            wrdApp.ActiveDocument.SaveAs(DirectorioActivo & "\Archivos Salida\" & MiArchivo.Replace(".", "_" & Rut & "_" & Ficha & "_" & IdFicha & "."))

            ' When ForzarCierre is False, the Word instance stays running and visible, and only
            ' the references are dropped in Finally.
            If ForzarCierre Then
                wrdApp.ActiveDocument.Close()
                wrdApp.Quit()
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            wrdApp = Nothing
            wrdDoc = Nothing
        End Try


    End Sub
    ''' <summary>
    ''' Lists every column of miDt as a #Column# marker in a new Word document, so a template author
    ''' can copy the exact marker names that the registro routines look for.
    ''' </summary>
    Private Sub CrearVariables()
        Try

            Dim CadenaVariables As String = ""

            If System.IO.Directory.Exists(DirectorioActivo & "\Variables") = False Then
                System.IO.Directory.CreateDirectory(DirectorioActivo & "\Variables")

            End If

            For Each columns As DataColumn In miDt.Columns


                ' Chr(13) is Word's paragraph mark, so each marker lands on its own line.
                CadenaVariables &= "#" & columns.ColumnName & "#" & Chr(13)
            Next
            ' Drops the trailing mark. With no columns the length is 0, so this throws and the
            ' catch shows the message without producing a file.
            CadenaVariables = CadenaVariables.Substring(0, CadenaVariables.Length - 1)

            wrdApp = New Microsoft.Office.Interop.Word.ApplicationClass
            wrdApp.Visible = True

            Dim ArchivoVariable As String = DirectorioActivo & "\Variables\Variables.docx"

            wrdDoc = wrdApp.Documents.Add
            wrdDoc.Select()
            Dim selection As Microsoft.Office.Interop.Word.Selection = wrdApp.Selection
            selection.Text = CadenaVariables
            ' Every call saves to the same path, Variables\Variables.docx, whatever query produced
            ' miDt.
            wrdApp.ActiveDocument.SaveAs(ArchivoVariable)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            wrdApp = Nothing
            wrdDoc = Nothing
        End Try


    End Sub
    ''' <summary>
    ''' Liquidation query scoped by the company and client given to the constructor. On failure it
    ''' returns an empty table after the message box.
    ''' </summary>
    Private Function TraerDatosLiquidaciones(ByVal IdFicha As Long, ByVal Mes As Integer, ByVal Ano As Integer) As DataTable
        Dim dt As New DataTable
        Dim da As SqlDataAdapter


        Dim cmd As New SqlCommand("LORVIBEX_RemLiqudacionesImprimir", Conex)
        cmd.CommandType = CommandType.StoredProcedure

        cmd.Parameters.Add("@idFicha", SqlDbType.Int).Value = IdFicha
        cmd.Parameters.Add("@mes", SqlDbType.Int).Value = Mes
        cmd.Parameters.Add("@ano", SqlDbType.Int).Value = Ano
        cmd.Parameters.Add("@Cliente", SqlDbType.VarChar).Value = Me.ClienteActivo
        cmd.Parameters.Add("@empresa", SqlDbType.VarChar).Value = Me.EmpresaActiva


        da = New SqlDataAdapter(cmd)
        Try
            If Conex.State = ConnectionState.Closed Then Conex.Open()
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
            dt = New DataTable
        Finally
            If Conex.State = ConnectionState.Open Then Conex.Close()
        End Try

        Return dt

    End Function

    Public Sub GenerarDocWordLiquidaciones(ByVal IdLiquidacion As Long, ByVal mes As Integer, ByVal ano As Integer, ByVal CadenaArchivo As String, Optional ByVal ForzarCierre As Boolean = False)

        MiArchivo = CadenaArchivo

        ' IdLiquidacion is sent to the procedure as @idFicha.
        miDt = TraerDatosLiquidaciones(IdLiquidacion, mes, ano)

        Me.GenerarRegistro(ForzarCierre)

    End Sub

    ''' <summary>
    ''' Fills miDt directly instead of returning a table, so callers reach the result only through
    ''' the shared field. The field is replaced before the query, so the previous data is gone even
    ''' if the query fails.
    ''' </summary>
    Private Sub TraerDatosVariablesImobiliaria(ByVal uso As String, ByVal id As Integer, ByVal tipo As String)
        Dim cmdview As New SqlCommand("LORVIBEX_VIImprimeVariable", Conex)
        cmdview.Parameters.Add("@uso", SqlDbType.VarChar).Value = uso
        cmdview.Parameters.Add("@id", SqlDbType.Int).Value = id
        cmdview.Parameters.Add("@Cliente", SqlDbType.VarChar).Value = Me.ClienteActivo
        cmdview.Parameters.Add("@empresa", SqlDbType.VarChar).Value = Me.EmpresaActiva
        cmdview.Parameters.Add("@tipo", SqlDbType.VarChar).Value = tipo

        cmdview.CommandType = CommandType.StoredProcedure

        Dim da As New SqlDataAdapter(cmdview)
        miDt = New DataTable
        Try

            If Conex.State = ConnectionState.Closed Then Conex.Open()
            da.Fill(miDt)

        Catch ex As Exception
            MsgBox(ex.Message)
            miDt = New DataTable
        Finally
            If Conex.State = ConnectionState.Open Then Conex.Close()
        End Try

    End Sub
    Public Sub GenerarVariablesVentaImboliaria(ByVal Uso As String, ByVal id As Integer, ByVal desde As String)

        TraerDatosVariablesImobiliaria(Uso, id, desde)
        Me.CrearVariables()

    End Sub

    Public Sub GenerarDocImobiliaria(ByVal Uso As String, ByVal id As String, ByVal archivo As String, ByVal desde As String)

        ' CInt throws on a non-numeric id before any query runs, and this method does not catch
        ' that exception.
        Me.TraerDatosVariablesImobiliaria(Uso, CInt(id), desde)
        Me.MiArchivo = archivo
        Me.GenerarRegistroImboliario(False)


    End Sub
    ''' <summary>
    ''' Unlike GenerarRegistro, this routine inserts each value as the column's raw text with no
    ''' number formatting. The output also keeps the template's own file name, so a later run for
    ''' another id saves to the same output path.
    ''' </summary>
    Private Sub GenerarRegistroImboliario(ByVal ForzarCierre As Boolean)
        Try


            wrdApp = New Microsoft.Office.Interop.Word.ApplicationClass
            wrdApp.Visible = True
            Dim ArchivoVariable As String = DirectorioActivo & "\Plantillas\" & MiArchivo
            wrdDoc = wrdApp.Documents.Open(ArchivoVariable)
            wrdDoc.Select()

            If miDt.Rows.Count = 1 Then

                For Each columns As DataColumn In miDt.Columns
                    Dim Valor As String = ""
                    Dim CadenaGeneral As String = "#" & columns.ColumnName & "#"
                    Valor = IIf(IsDBNull(miDt.Rows(0)(columns.ColumnName)), "", miDt.Rows(0)(columns.ColumnName))
                    wrdDoc.Content.Find.Execute(CadenaGeneral, , , , , , , , , Valor, 2)
                Next

            End If
            If System.IO.Directory.Exists(DirectorioActivo & "\Archivos Salida") = False Then
                System.IO.Directory.CreateDirectory(DirectorioActivo & "\Archivos Salida")

            End If
            wrdApp.ActiveDocument.SaveAs(DirectorioActivo & "\Archivos Salida\" & MiArchivo)
            If ForzarCierre Then
                wrdApp.ActiveDocument.Close()
                wrdApp.Quit()
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            wrdApp = Nothing
            wrdDoc = Nothing
        End Try


    End Sub

End Class
