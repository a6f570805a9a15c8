' Stand-in for Office Excel automation (Microsoft.Office.Interop.Excel): no Excel runs. Workbooks are
' held in memory by the ClosedXML package; what the code writes into cells stays there, Open reads a
' real .xlsx, Close(SaveChanges:=True) writes a real .xlsx (to the file it was opened from, or to one
' the user picks for a new workbook), and Visible = True shows the workbook in a window from which the
' user can save it. CreateObject("Excel.Application") reaches Application through its ProgId.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Class _Application
        Private ReadOnly _workbooks As Workbooks
        Private _visible As Boolean
        Private _ventana As VentanaExcel

        Public Sub New()
            _workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        ''' <summary>The sheets of the workbook opened or added last.</summary>
        Public ReadOnly Property Sheets As Sheets
            Get
                Return _workbooks.Activo.Sheets
            End Get
        End Property

        ''' <summary>
        ''' True shows the workbook opened or added last in a window, where the user can save it.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                If value AndAlso _ventana Is Nothing AndAlso _workbooks.Activo IsNot Nothing Then
                    _ventana = New VentanaExcel(_workbooks.Activo)
                    _ventana.Show()
                ElseIf Not value AndAlso _ventana IsNot Nothing Then
                    _ventana.Close()
                    _ventana = Nothing
                End If
            End Set
        End Property

        ''' <summary>
        ''' Closes the window and drops every workbook; what was not saved is lost.
        ''' </summary>
        Public Sub Quit()
            Visible = False
            _workbooks.CerrarTodos()
        End Sub
    End Class

    <ProgId("Excel.Application")>
    Public Class Application
        Inherits _Application
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly _app As _Application
        Private ReadOnly _lista As New List(Of Workbook)

        Friend Sub New(ByVal app As _Application)
            _app = app
        End Sub

        Friend ReadOnly Property Activo As Workbook
            Get
                Return _lista.LastOrDefault()
            End Get
        End Property

        ''' <summary>
        ''' A new workbook with one sheet, named "Hoja1" as in the Spanish Excel the project's code
        ''' looks it up by.
        ''' </summary>
        Public Function Add() As Workbook
            Dim libro As New XLWorkbook()
            libro.Worksheets.Add("Hoja1")
            Return Agregar(New Workbook(Me, libro, ""))
        End Function

        ''' <summary>Reads an .xlsx file.</summary>
        Public Function Open(ByVal Filename As String) As Workbook
            Return Agregar(New Workbook(Me, New XLWorkbook(Filename), Filename))
        End Function

        Private Function Agregar(ByVal libro As Workbook) As Workbook
            _lista.Add(libro)
            Return libro
        End Function

        Friend Sub Quitar(ByVal libro As Workbook)
            _lista.Remove(libro)
        End Sub

        Friend Sub CerrarTodos()
            For Each libro In _lista.ToList()
                libro.Close(False)
            Next
        End Sub
    End Class

    Public Class _Workbook
        Private ReadOnly _workbooks As Workbooks
        Private ReadOnly _hojas As Sheets
        Private _ruta As String
        Friend ReadOnly Libro As XLWorkbook

        Friend Sub New(ByVal workbooks As Workbooks, ByVal libro As XLWorkbook, ByVal ruta As String)
            _workbooks = workbooks
            Me.Libro = libro
            _ruta = ruta
            _hojas = New Sheets(Me)
        End Sub

        Public ReadOnly Property Sheets As Sheets
            Get
                Return _hojas
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return _hojas
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return _hojas.Activa
            End Get
        End Property

        ''' <summary>
        ''' With SaveChanges True the workbook is written first: to the file it was opened from, or,
        ''' for a new one, to a file the user picks (none picked, nothing is written).
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) Then
                If _ruta = "" Then _ruta = VentanaExcel.PedirArchivo(Nothing)
                If _ruta <> "" Then Guardar(_ruta)
            End If
            _workbooks.Quitar(CType(Me, Workbook))
            Libro.Dispose()
        End Sub

        Friend Sub Guardar(ByVal archivo As String)
            Libro.SaveAs(archivo)
            _ruta = archivo
        End Sub

        ''' <summary>
        ''' Writes the workbook to Filename and keeps it open; the file is always an .xlsx, whatever
        ''' FileFormat asks and whatever the name's extension.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As Object, Optional ByVal FileFormat As Object = Nothing)
            Using archivo As New IO.FileStream(CStr(Filename), IO.FileMode.Create)
                Libro.SaveAs(archivo)
            End Using
            _ruta = CStr(Filename)
        End Sub
    End Class

    Public Enum XlFileFormat
        xlOpenXMLWorkbook = 51
        xlExcel8 = 56
    End Enum

    Public Class Workbook
        Inherits _Workbook

        Friend Sub New(ByVal workbooks As Workbooks, ByVal libro As XLWorkbook, ByVal ruta As String)
            MyBase.New(workbooks, libro, ruta)
        End Sub
    End Class

    ''' <summary>
    ''' The sheets of a workbook, by number from 1 or by name.
    ''' </summary>
    Public Class Sheets
        Private ReadOnly _libro As _Workbook
        Private ReadOnly _hojas As New Dictionary(Of IXLWorksheet, Worksheet)
        Private _activa As IXLWorksheet

        Friend Sub New(ByVal libro As _Workbook)
            _libro = libro
            _activa = libro.Libro.Worksheets.First()
        End Sub

        Friend ReadOnly Property Activa As Worksheet
            Get
                Return Hoja(_activa)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                Dim encontrada As IXLWorksheet = Nothing
                If TypeOf Index Is String Then
                    encontrada = _libro.Libro.Worksheets.FirstOrDefault(Function(h) String.Equals(h.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Else
                    Dim n = CInt(Index)
                    If n >= 1 AndAlso n <= _libro.Libro.Worksheets.Count Then encontrada = _libro.Libro.Worksheet(n)
                End If
                If encontrada Is Nothing Then Throw New COMException("No existe la hoja " & Convert.ToString(Index) & ".")
                Return Hoja(encontrada)
            End Get
        End Property

        ''' <summary>
        ''' A new sheet before the active one, which it then becomes.
        ''' </summary>
        Public Function Add() As Object
            Dim n = _libro.Libro.Worksheets.Count + 1
            Do While _libro.Libro.Worksheets.Any(Function(h) h.Name = "Hoja" & n)
                n += 1
            Loop
            _activa = _libro.Libro.Worksheets.Add("Hoja" & n, _activa.Position)
            Return Activa
        End Function

        Private Function Hoja(ByVal h As IXLWorksheet) As Worksheet
            If Not _hojas.ContainsKey(h) Then _hojas(h) = New Worksheet(h)
            Return _hojas(h)
        End Function
    End Class

    Public Class _Worksheet
        Friend ReadOnly Hoja As IXLWorksheet

        Friend Sub New(ByVal hoja As IXLWorksheet)
            Me.Hoja = hoja
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Hoja, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, Excel.Range.Tipo.Celdas)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Hoja, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, Excel.Range.Tipo.Filas)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Hoja, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, Excel.Range.Tipo.Columnas)
            End Get
        End Property

        ''' <summary>
        ''' An address such as "B7", "A1:C3" or "A:A"; with Cell2, the block from Cell1 to Cell2.
        ''' </summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Dim direccion = CStr(Cell1) & If(Cell2 Is Nothing, "", ":" & CStr(Cell2))
                Dim a = Hoja.Range(direccion).RangeAddress
                Return New Range(Hoja, a.FirstAddress.RowNumber, a.FirstAddress.ColumnNumber,
                                 a.LastAddress.RowNumber, a.LastAddress.ColumnNumber, Excel.Range.Tipo.Celdas)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Inherits _Worksheet

        Friend Sub New(ByVal hoja As IXLWorksheet)
            MyBase.New(hoja)
        End Sub
    End Class

    ''' <summary>
    ''' A block of cells of a sheet. Values written go into the ClosedXML sheet as Excel would take
    ''' typed text: "123" becomes a number unless the cell is formatted as text ("@").
    ''' </summary>
    Public Class Range
        Friend Enum Tipo
            Celdas
            Filas
            Columnas
        End Enum

        Private ReadOnly _hoja As IXLWorksheet
        Private ReadOnly _fila1, _col1, _fila2, _col2 As Integer
        Private ReadOnly _tipo As Tipo
        Private _alineacion As Object

        Friend Sub New(ByVal hoja As IXLWorksheet, ByVal fila1 As Integer, ByVal col1 As Integer, ByVal fila2 As Integer, ByVal col2 As Integer, ByVal tipo As Tipo)
            _hoja = hoja
            _fila1 = fila1
            _col1 = col1
            _fila2 = fila2
            _col2 = col2
            _tipo = tipo
        End Sub

        Private ReadOnly Property Bloque As IXLRange
            Get
                Return _hoja.Range(_fila1, _col1, _fila2, _col2)
            End Get
        End Property

        ' Whole columns and whole rows take their style as columns and rows, not cell by cell.
        Private ReadOnly Property Estilo As IXLStyle
            Get
                If _fila1 = 1 AndAlso _fila2 = XLHelper.MaxRowNumber Then Return _hoja.Columns(_col1, _col2).Style
                If _col1 = 1 AndAlso _col2 = XLHelper.MaxColumnNumber Then Return _hoja.Rows(_fila1, _fila2).Style
                Return Bloque.Style
            End Get
        End Property

        ''' <summary>
        ''' For a range of rows, Item(n) is its n-th row; for a range of columns, its n-th column;
        ''' otherwise Item(row, column) is the cell counted from the range's top left corner.
        ''' Setting an item sets its value.
        ''' </summary>
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                Dim n = CInt(RowIndex)
                Select Case _tipo
                    Case Tipo.Filas
                        Return New Range(_hoja, _fila1 + n - 1, _col1, _fila1 + n - 1, _col2, Tipo.Celdas)
                    Case Tipo.Columnas
                        Return New Range(_hoja, _fila1, _col1 + n - 1, _fila2, _col1 + n - 1, Tipo.Celdas)
                    Case Else
                        Dim fila = _fila1 + n - 1
                        Dim col = _col1
                        If ColumnIndex IsNot Nothing Then
                            col = _col1 + CInt(ColumnIndex) - 1
                        Else
                            ' A single index counts the cells row by row across the range's width.
                            Dim ancho = _col2 - _col1 + 1
                            fila = _fila1 + (n - 1) \ ancho
                            col = _col1 + (n - 1) Mod ancho
                        End If
                        Return New Range(_hoja, fila, col, fila, col, Tipo.Celdas)
                End Select
            End Get
            Set(ByVal value As Object)
                CType(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        ''' <summary>
        ''' The value of the top left cell (Nothing when empty). Setting it sets every cell of the
        ''' range; Nothing or DBNull empties them.
        ''' </summary>
        Public Property Value As Object
            Get
                Dim celda = _hoja.Cell(_fila1, _col1)
                If celda.IsEmpty() Then Return Nothing
                Return celda.Value
            End Get
            Set(ByVal value As Object)
                For Each celda In Bloque.Cells()
                    If value Is Nothing OrElse TypeOf value Is DBNull Then
                        celda.Clear(XLClearOptions.Contents)
                    ElseIf TypeOf value Is String AndAlso celda.Style.NumberFormat.Format = "@" Then
                        celda.SetValue(CStr(value))
                    Else
                        celda.Value = value
                    End If
                Next
            End Set
        End Property

        Public Property NumberFormat As Object
            Get
                Return Estilo.NumberFormat.Format
            End Get
            Set(ByVal value As Object)
                Estilo.NumberFormat.Format = CStr(value)
            End Set
        End Property

        Public ReadOnly Property Font As FuenteRango
            Get
                Return New FuenteRango(Estilo)
            End Get
        End Property

        ''' <summary>Kept only: no alignment is written to the file.</summary>
        Public Property HorizontalAlignment As Object
            Get
                Return _alineacion
            End Get
            Set(ByVal value As Object)
                _alineacion = value
            End Set
        End Property

        ''' <summary>
        ''' Widens the range's columns that hold values to fit their contents.
        ''' </summary>
        Public Function AutoFit() As Object
            For Each columna In _hoja.ColumnsUsed()
                Dim n = columna.ColumnNumber()
                If n >= _col1 AndAlso n <= _col2 Then columna.AdjustToContents()
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>The font of a range; only boldness is used by the project.</summary>
    Public Class FuenteRango
        Private ReadOnly _estilo As IXLStyle

        Friend Sub New(ByVal estilo As IXLStyle)
            _estilo = estilo
        End Sub

        Public Property Bold As Object
            Get
                Return _estilo.Font.Bold
            End Get
            Set(ByVal value As Object)
                _estilo.Font.Bold = CBool(value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The window that Visible = True shows: one grid per sheet with the cells' text, and a button to
    ''' save the workbook as .xlsx.
    ''' </summary>
    Friend Class VentanaExcel
        Inherits Form

        Private ReadOnly _libro As _Workbook

        Friend Sub New(ByVal libro As _Workbook)
            _libro = libro
            Text = "Libro de Excel"
            Width = 900
            Height = 600
            Dim pestanas As New TabControl With {.Dock = DockStyle.Fill}
            For Each hoja In libro.Libro.Worksheets
                Dim pestana As New TabPage(hoja.Name)
                pestana.Controls.Add(Grilla(hoja))
                pestanas.TabPages.Add(pestana)
            Next
            Dim guardar As New Button With {.Text = "Guardar como...", .Dock = DockStyle.Bottom, .Height = 28}
            AddHandler guardar.Click, AddressOf Guardar_Click
            Controls.Add(pestanas)
            Controls.Add(guardar)
        End Sub

        Private Shared Function Grilla(ByVal hoja As IXLWorksheet) As DataGridView
            Dim vista As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
            Dim usado = hoja.RangeUsed()
            If usado Is Nothing Then Return vista
            Dim ultimaFila = usado.RangeAddress.LastAddress.RowNumber
            Dim ultimaCol = usado.RangeAddress.LastAddress.ColumnNumber
            For c = 1 To ultimaCol
                vista.Columns.Add("C" & c, XLHelper.GetColumnLetterFromNumber(c))
            Next
            For f = 1 To ultimaFila
                Dim valores(ultimaCol - 1) As Object
                For c = 1 To ultimaCol
                    valores(c - 1) = hoja.Cell(f, c).GetFormattedString()
                Next
                vista.Rows.Add(valores)
                vista.Rows(f - 1).HeaderCell.Value = CStr(f)
            Next
            Return vista
        End Function

        Private Sub Guardar_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim archivo = PedirArchivo(Me)
            If archivo = "" Then Return
            Try
                _libro.Guardar(archivo)
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>The .xlsx file the user picks, or "" when none.</summary>
        Friend Shared Function PedirArchivo(ByVal dueno As IWin32Window) As String
            Using dialogo As New SaveFileDialog With {.Filter = "Libro de Excel|*.xlsx", .DefaultExt = "xlsx"}
                If dialogo.ShowDialog(dueno) = DialogResult.OK Then Return dialogo.FileName
            End Using
            Return ""
        End Function
    End Class

End Namespace
