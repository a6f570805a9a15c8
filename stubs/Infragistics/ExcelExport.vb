' Stand-in for the Infragistics grid-to-Excel exporter: Export(grid, path) writes an .xlsx file
' (Open XML, through the DocumentFormat.OpenXml package) with one sheet: a header row with the
' captions of the grid's shown columns, then one row per row of the grid's first band.
Imports System.ComponentModel
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Enum FileLimitBehaviour
        ThrowException
        TruncateData
    End Enum

    Public Class UltraGridExcelExporter
        Inherits Component

        ''' <summary>The most rows a worksheet holds.</summary>
        Private Const SheetRowLimit As Integer = 1048576

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        ''' <summary>What to do when the grid has more rows than a worksheet holds.</summary>
        Public Property FileLimitBehaviour As FileLimitBehaviour

        Public Sub Export(grid As UltraGrid, fileName As String)
            Dim columns As New List(Of UltraGridColumn)
            ' Only the first band's columns and rows are written, with no child rows and no cell
            ' formatting. The Infragistics exporter also writes child bands under their parent
            ' rows and carries the grid's appearances into the workbook.
            If grid.DisplayLayout.Bands.Count > 0 Then
                columns = grid.DisplayLayout.Bands(0).Columns.Items.
                    Where(Function(c) Not c.Hidden).
                    OrderBy(Function(c) c.Header.VisiblePosition).ToList()
            End If
            Dim rows = grid.Rows.Items
            If rows.Count + 1 > SheetRowLimit Then
                If FileLimitBehaviour <> FileLimitBehaviour.TruncateData Then
                    Throw New InvalidOperationException("The grid has more rows than a worksheet holds.")
                End If
                rows = rows.Take(SheetRowLimit - 1).ToList()
            End If

            Using doc = SpreadsheetDocument.Create(fileName, SpreadsheetDocumentType.Workbook)
                Dim wbPart = doc.AddWorkbookPart()
                wbPart.Workbook = New Workbook()
                Dim wsPart = wbPart.AddNewPart(Of WorksheetPart)()
                Dim data As New SheetData()
                wsPart.Worksheet = New Worksheet(data)

                Dim header As New Row() With {.RowIndex = 1UI}
                For i = 0 To columns.Count - 1
                    header.Append(TextCell(i, 1, columns(i).Header.Caption))
                Next
                data.Append(header)

                Dim r As UInteger = 2
                For Each gridRow In rows
                    Dim line As New Row() With {.RowIndex = r}
                    For i = 0 To columns.Count - 1
                        Dim c = ValueCell(i, r, gridRow.Cells.CellFor(columns(i)))
                        If c IsNot Nothing Then line.Append(c)
                    Next
                    data.Append(line)
                    r += 1UI
                Next

                Dim sheets = wbPart.Workbook.AppendChild(New Sheets())
                sheets.Append(New Sheet() With {.Id = wbPart.GetIdOfPart(wsPart), .SheetId = 1UI, .Name = "Hoja1"})
                wbPart.Workbook.Save()
            End Using
        End Sub

        Private Shared Function Reference(col As Integer, row As UInteger) As String
            Dim letters = ""
            Dim n = col + 1
            While n > 0
                Dim m = (n - 1) Mod 26
                letters = ChrW(65 + m) & letters
                n = (n - 1) \ 26
            End While
            Return letters & row.ToString()
        End Function

        Private Shared Function TextCell(col As Integer, row As UInteger, text As String) As Cell
            Return New Cell(New InlineString(New Text(If(text, "")))) With {
                .CellReference = Reference(col, row), .DataType = CellValues.InlineString}
        End Function

        ''' <summary>Numbers go as numbers, True/False as booleans, the rest as the cell's text.</summary>
        Private Shared Function ValueCell(col As Integer, row As UInteger, cell As UltraGridCell) As Cell
            Dim v = cell.Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return New Cell(New CellValue(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))) With {
                        .CellReference = Reference(col, row), .DataType = CellValues.Number}
                Case TypeCode.Boolean
                    Return New Cell(New CellValue(If(CBool(v), "1", "0"))) With {
                        .CellReference = Reference(col, row), .DataType = CellValues.Boolean}
                Case Else
                    Return TextCell(col, row, cell.Text)
            End Select
        End Function
    End Class

End Namespace
