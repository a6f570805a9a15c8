''' <summary>
''' The written screens whose grid is a table the user types records into (AFP, Isapres, Variables,
''' Aprobadores, Atribuciones de Usuarios, Variables Obligadas, Config. Liquidacion, Centralizacion's
''' Parametros). Under Mono a grid bound to a table keeps nothing typed into its own new-row line: it
''' adds a blank record of the table for it and moves on, so the typed values land elsewhere and blank
''' records are saved. As in the first commit's grid-edit screens the grid adds no rows itself
''' (AllowUserToAddRows False): the table holds a blank row to type into, and
''' another one is added once that one holds something.
''' </summary>
Module ModuloGrillaEditable

    ''' <summary>
    ''' Adds a blank row to the grid's table unless its last row is already blank (read-only grids,
    ''' where nothing is typed, get none).
    ''' </summary>
    Public Sub LineaEnBlanco(ByVal Grilla As DataGridView)
        Dim Origen As Object = Grilla.DataSource
        If TypeOf Origen Is BindingSource Then Origen = CType(Origen, BindingSource).DataSource
        Dim Tabla As DataTable = TryCast(Origen, DataTable)
        If Tabla Is Nothing OrElse Grilla.ReadOnly Then Exit Sub
        If Grilla.Rows.Count = 0 OrElse Not FilaEnBlanco(Grilla.Rows(Grilla.Rows.Count - 1)) Then Tabla.Rows.Add(Tabla.NewRow())
    End Sub

    ''' <summary>
    ''' Whether nothing was typed into the row (every cell empty), so that it is not saved.
    ''' </summary>
    Public Function FilaEnBlanco(ByVal Fila As DataGridViewRow) As Boolean
        For Each c As DataGridViewCell In Fila.Cells
            If Not (c.Value Is Nothing OrElse IsDBNull(c.Value) OrElse c.Value.ToString.Trim = "") Then Return False
        Next
        Return True
    End Function

End Module
