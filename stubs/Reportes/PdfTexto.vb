' Part of the stand-ins for Crystal Reports and the Report Viewer: writes what a report was given
' (a title, lines of text, and the rows of a data table) as a plain PDF, through the PdfPig package.
' No report layout is drawn: each line is text, each data row is one line of values joined by " | ".
Imports System.Data
Imports System.IO
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Content
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

Friend Module PdfTexto

    Private Const TamanoLetra As Double = 8
    Private Const Margen As Double = 36
    Private Const Interlinea As Double = 11
    ' Characters that fit on one line of an A4 page at TamanoLetra; longer lines are wrapped.
    Private Const LargoLinea As Integer = 110

    ''' <summary>
    ''' Lines for a data table: a line with the column names, then one line per row.
    ''' </summary>
    Friend Function LineasTabla(ByVal tabla As DataTable) As List(Of String)
        Dim lineas As New List(Of String)
        lineas.Add(String.Join(" | ", tabla.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
        For Each fila As DataRow In tabla.Rows
            lineas.Add(String.Join(" | ", fila.ItemArray.Select(Function(v) Convert.ToString(v))))
        Next
        Return lineas
    End Function

    ''' <summary>
    ''' A PDF with the title on top and the lines below, on as many A4 pages as they need.
    ''' </summary>
    Friend Function Documento(ByVal titulo As String, ByVal lineas As IEnumerable(Of String)) As Byte()
        Dim pdf As New PdfDocumentBuilder()
        Dim letra = Fuente(pdf)
        Dim partes As New List(Of String)
        partes.Add(titulo)
        partes.Add("")
        For Each linea In lineas
            Dim resto = If(linea, "")
            Do While resto.Length > LargoLinea
                partes.Add(resto.Substring(0, LargoLinea))
                resto = "    " & resto.Substring(LargoLinea)
            Loop
            partes.Add(resto)
        Next

        Dim pagina As PdfPageBuilder = Nothing
        Dim y As Double = 0
        For Each parte In partes
            If pagina Is Nothing OrElse y < Margen Then
                pagina = pdf.AddPage(PageSize.A4)
                y = pagina.PageSize.Height - Margen
            End If
            If parte <> "" Then pagina.AddText(parte, TamanoLetra, New PdfPoint(Margen, y), letra)
            y -= Interlinea
        Next
        Return pdf.Build()
    End Function

    ' A TrueType font from the system shows accented letters; the built-in Helvetica only when
    ' none of these files is there.
    Private Function Fuente(ByVal pdf As PdfDocumentBuilder) As PdfDocumentBuilder.AddedFont
        Dim archivos = {"/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf",
                        Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "arial.ttf")}
        For Each archivo In archivos
            If File.Exists(archivo) Then Return pdf.AddTrueTypeFont(File.ReadAllBytes(archivo))
        Next
        Return pdf.AddStandard14Font(Standard14Font.Helvetica)
    End Function

End Module
