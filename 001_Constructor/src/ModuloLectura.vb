''' <summary>
''' Reads of a record that treat NULL as empty text, shared by the screens that list, pick and edit
''' records (a form that reads in its own way keeps its own Campo, Celda or Valor).
''' </summary>
Module ModuloLectura

    ''' <summary>
    ''' A column of the reader's current record as text; "" for NULL.
    ''' </summary>
    Public Function Campo(ByVal Reader As SqlClient.SqlDataReader, ByVal Nombre As String) As String
        Return IIf(DBNull.Value.Equals(Reader.Item(Nombre)), "", Reader.Item(Nombre).ToString)
    End Function

    ''' <summary>
    ''' The trimmed text of a cell of the row; "" for an empty cell.
    ''' </summary>
    Public Function Celda(ByVal Fila As DataGridViewRow, ByVal Columna As String) As String
        Dim v As Object = Fila.Cells(Columna).Value
        Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString.Trim)
    End Function

    ''' <summary>
    ''' The text of a column of the grid's current row; "" for an empty cell.
    ''' </summary>
    Public Function Valor(ByVal Grilla As DataGridView, ByVal Columna As String) As String
        Return Celda(Grilla.Rows(Grilla.CurrentCell.RowIndex), Columna)
    End Function

    ''' <summary>
    ''' Whether the grid has a current row that is a record, not its new row nor the blank line kept to
    ''' type into (LineaEnBlanco); if not, says so.
    ''' </summary>
    Public Function HayFila(ByVal Grilla As DataGridView) As Boolean
        If IsNothing(Grilla.CurrentCell) OrElse Grilla.Rows(Grilla.CurrentCell.RowIndex).IsNewRow OrElse FilaEnBlanco(Grilla.Rows(Grilla.CurrentCell.RowIndex)) Then
            MsgBox("Debe seleccionar un registro.")
            Return False
        End If
        Return True
    End Function

End Module
