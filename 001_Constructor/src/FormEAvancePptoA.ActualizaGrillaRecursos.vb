' Recomputes the derived budget and progress columns of the DataTable tabla when an executed
' quantity or remaining quantity is entered, and sets the AvanceManual and SelecManual flags. Each
' method runs only when DGVRecursos has rows, loops over every row of tabla and updates the rows
' that match shared selection state (ZAREA, ZPARTIDA, ZIDDET, ZIDREC, ZIDANALISIS, or the
' IdAvanceDet of the grid's current row), then calls Suma and Buscar_Campos in that order.
' Quantities come from the text boxes or from the current cell's row of DGVRecursos. Option
' Compare Text makes every string = comparison here case-insensitive.
Option Compare Text

Partial Public Class FormEAvancePptoA
    Inherits System.Windows.Forms.Form

    'MODIFICA EN LA PARTE CORRESPONDIENTE EN TODA EL AREA
    Private Sub ActulizaGrillaRec_TodaElArea()

        ' With an empty grid no row is touched, but Suma and Buscar_Campos below still run.
        If (DGVRecursos.RowCount > 0) Then
            For Each tabla1 As DataRow In tabla.Rows
                ' Only CodigoArea is tested, so every row of the area is updated whatever its
                ' Partida.
                If tabla1.Item("Codigoarea").ToString = ZAREA Then
                    ' CDbl parses with the current culture and throws if the text box is empty or
                    ' not numeric; rows already processed in this loop keep their new values.
                    tabla1.Item("CantEjecArea") = CDbl(TxtCantAAreaToda.Text)
                    ' Executed quantity per line item = CantPartida × area units entered, e.g. 4 ×
                    ' 2.5 = 10.
                    tabla1.Item("CantEjecPartida") = CDbl(tabla1.Item("CantPartida").ToString) * CDbl(TxtCantAAreaToda.Text)
                    tabla1.Item("AvanceManual") = "A"
                    ' CantPpto = CantRec × CantPartida × entered, e.g. 3 × 4 × 2.5 = 30; it must
                    ' be written before the lines below, which read it back from the row.
                    tabla1.Item("CantPpto") = CDbl(tabla1.Item("CantRec").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(TxtCantAAreaToda.Text)
                    tabla1.Item("ValPpto") = CDbl(tabla1.Item("TotRec").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(TxtCantAAreaToda.Text)
                    ' CantDif and ValDif read the CantPpto and ValPpto just stored, so moving
                    ' these two lines above the previous ones would use stale values.
                    tabla1.Item("CantDif") = CDbl(tabla1.Item("CantPpto").ToString) - CDbl(tabla1.Item("CantGasto").ToString)
                    tabla1.Item("ValDif") = CDbl(tabla1.Item("ValPpto").ToString) - CDbl(tabla1.Item("ValGasto").ToString)
                    ' Remaining quantity = full planned quantity CantArea × CantPartida × CantRec
                    ' minus CantPpto, e.g. 5 × 4 × 3 − 30 = 30.
                    tabla1.Item("CantPorGastar") = (CDbl(tabla1.Item("CantArea").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(tabla1.Item("CantRec").ToString)) - CDbl(tabla1.Item("CantPpto").ToString)
                    tabla1.Item("TotalPorGastar") = CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)
                    ' CostoEsperado recomputes CantPorGastar × PUnitPorGastar instead of reading
                    ' TotalPorGastar, then adds ValGasto, e.g. 30 × 2 + 50 = 110.
                    tabla1.Item("CostoEsperado") = (CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)) + CDbl(tabla1.Item("ValGasto").ToString)
                    ' Diferencia = ValTotPptoO − expected cost, e.g. 150 − 110 = 40; a negative
                    ' result means the expected cost exceeds ValTotPptoO.
                    tabla1.Item("Diferencia") = CDbl(tabla1.Item("ValTotPptoO").ToString) - ((CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)) + CDbl(tabla1.Item("ValGasto").ToString))
                End If
            Next
        End If
        ' Runs after every row is updated, so these two calls see the final values.
        Suma()
        Buscar_Campos()

    End Sub

    ''' <summary>
    ''' Same formulas as the whole-area update, with the quantity from TxtCantAArea applied only to
    ''' the rows of one Partida inside the area.
    ''' </summary>
    Private Sub ActulizaGrillaRec_UnaPartida_UnidadArea()

        If (DGVRecursos.RowCount > 0) Then
            For Each tabla1 As DataRow In tabla.Rows
                ' And, not AndAlso, so both comparisons are evaluated on each row.
                If tabla1.Item("CodigoArea").ToString = ZAREA And tabla1.Item("Partida").ToString = ZPARTIDA Then
                    tabla1.Item("CantEjecArea") = CDbl(TxtCantAArea.Text)
                    tabla1.Item("CantEjecPartida") = CDbl(tabla1.Item("CantPartida").ToString) * CDbl(TxtCantAArea.Text)
                    tabla1.Item("AvanceManual") = "A"
                    tabla1.Item("CantPpto") = CDbl(tabla1.Item("CantRec").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(TxtCantAArea.Text)
                    tabla1.Item("ValPpto") = CDbl(tabla1.Item("TotRec").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(TxtCantAArea.Text)
                    tabla1.Item("CantDif") = CDbl(tabla1.Item("CantPpto").ToString) - CDbl(tabla1.Item("CantGasto").ToString)
                    tabla1.Item("ValDif") = CDbl(tabla1.Item("ValPpto").ToString) - CDbl(tabla1.Item("ValGasto").ToString)
                    tabla1.Item("CantPorGastar") = (CDbl(tabla1.Item("CantArea").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(tabla1.Item("CantRec").ToString)) - CDbl(tabla1.Item("CantPpto").ToString)
                    tabla1.Item("TotalPorGastar") = CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)
                    tabla1.Item("CostoEsperado") = (CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)) + CDbl(tabla1.Item("ValGasto").ToString)
                    tabla1.Item("Diferencia") = CDbl(tabla1.Item("ValTotPptoO").ToString) - ((CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)) + CDbl(tabla1.Item("ValGasto").ToString))

                End If
            Next
        End If
        Suma()
        Buscar_Campos()

    End Sub

    ''' <summary>
    ''' The quantity in TxtCantAPartida is per line-item unit, so the area-unit value is derived
    ''' from it rather than the other way round.
    ''' </summary>
    Private Sub ActulizaGrillaRec_UnaPartida_UnidadPartida()

        If (DGVRecursos.RowCount > 0) Then
            For Each tabla1 As DataRow In tabla.Rows
                If tabla1.Item("CodigoArea").ToString = ZAREA And tabla1.Item("Partida").ToString = ZPARTIDA Then
                    ' Entered 10 with CantPartida 4 gives 2.5 area units; CantPartida of 0 yields
                    ' Infinity or NaN under Double division rather than an exception.
                    tabla1.Item("CantEjecArea") = CDbl(TxtCantAPartida.Text) / CDbl(tabla1.Item("CantPartida").ToString)
                    tabla1.Item("CantEjecPartida") = CDbl(TxtCantAPartida.Text)
                    tabla1.Item("AvanceManual") = "A"
                    ' No CantPartida factor here because the entered quantity is already at
                    ' line-item level: 3 × 10 = 30, the same CantPpto as entering 2.5 per area
                    ' unit above.
                    tabla1.Item("CantPpto") = CDbl(tabla1.Item("CantRec").ToString) * CDbl(TxtCantAPartida.Text)
                    tabla1.Item("ValPpto") = CDbl(tabla1.Item("TotRec").ToString) * CDbl(TxtCantAPartida.Text)
                    tabla1.Item("CantDif") = CDbl(tabla1.Item("CantPpto").ToString) - CDbl(tabla1.Item("CantGasto").ToString)
                    tabla1.Item("ValDif") = CDbl(tabla1.Item("ValPpto").ToString) - CDbl(tabla1.Item("ValGasto").ToString)
                    tabla1.Item("CantPorGastar") = (CDbl(tabla1.Item("CantArea").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(tabla1.Item("CantRec").ToString)) - CDbl(tabla1.Item("CantPpto").ToString)
                    tabla1.Item("TotalPorGastar") = CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)
                    tabla1.Item("CostoEsperado") = (CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)) + CDbl(tabla1.Item("ValGasto").ToString)
                    tabla1.Item("Diferencia") = CDbl(tabla1.Item("ValTotPptoO").ToString) - ((CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)) + CDbl(tabla1.Item("ValGasto").ToString))

                End If
            Next
        End If
        Suma()
        Buscar_Campos()

    End Sub

    ''' <summary>
    ''' Updates a single resource row with the CantEjecArea typed in the current row of DGVRecursos;
    ''' DGVRecursos.CurrentCell must not be Nothing.
    ''' </summary>
    Private Sub ActulizaGrillaRec_UnRecurso_UnidadArea()

        If (DGVRecursos.RowCount > 0) Then
            For Each tabla1 As DataRow In tabla.Rows
                ' IDDET and IDANALISIS are compared as numbers after CDbl, while Idrec is compared
                ' as a case-insensitive string.
                If tabla1.Item("CodigoArea").ToString = ZAREA And tabla1.Item("Partida").ToString = ZPARTIDA And CDbl(tabla1.Item("IDDET").ToString) = ZIDDET And tabla1.Item("Idrec").ToString = ZIDREC And CDbl(tabla1.Item("IDANALISIS").ToString) = ZIDANALISIS Then
                    tabla1.Item("CantEjecArea") = CDbl(DGVRecursos.Item("CantEjecArea", DGVRecursos.CurrentCell.RowIndex).Value)
                    ' CantPartida is multiplied as an Object here, relying on late-bound
                    ' conversion rather than CDbl.
                    tabla1.Item("CantEjecPartida") = tabla1.Item("CantPartida") * CDbl(DGVRecursos.Item("CantEjecArea", DGVRecursos.CurrentCell.RowIndex).Value)
                    tabla1.Item("AvanceManual") = "A"
                    ' The grid cell is read and converted again in each formula, so all formulas
                    ' use the value in the grid at the time of the call.
                    tabla1.Item("CantPpto") = CDbl(tabla1.Item("CantRec").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(DGVRecursos.Item("CantEjecArea", DGVRecursos.CurrentCell.RowIndex).Value)
                    tabla1.Item("ValPpto") = CDbl(tabla1.Item("TotRec").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(DGVRecursos.Item("CantEjecArea", DGVRecursos.CurrentCell.RowIndex).Value)
                    tabla1.Item("CantDif") = CDbl(tabla1.Item("CantPpto").ToString) - CDbl(tabla1.Item("CantGasto").ToString)
                    tabla1.Item("ValDif") = CDbl(tabla1.Item("ValPpto").ToString) - CDbl(tabla1.Item("ValGasto").ToString)
                    tabla1.Item("CantPorGastar") = (CDbl(tabla1.Item("CantArea").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(tabla1.Item("CantRec").ToString)) - CDbl(tabla1.Item("CantPpto").ToString)
                    tabla1.Item("TotalPorGastar") = CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)
                    tabla1.Item("CostoEsperado") = (CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)) + CDbl(tabla1.Item("ValGasto").ToString)
                    tabla1.Item("Diferencia") = CDbl(tabla1.Item("ValTotPptoO").ToString) - ((CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)) + CDbl(tabla1.Item("ValGasto").ToString))


                End If
            Next
        End If
        Suma()
        Buscar_Campos()

    End Sub

    ''' <summary>
    ''' Mirrors the resource update by area unit, but takes CantEjecPartida from the current grid
    ''' row and derives CantEjecArea from it.
    ''' </summary>
    Private Sub ActulizaGrillaRec_UnRecurso_UnidadPartida()

        If (DGVRecursos.RowCount > 0) Then
            For Each tabla1 As DataRow In tabla.Rows
                ' Matches on all five keys, so only the edited resource row receives the
                ' progress.
                If tabla1.Item("CodigoArea").ToString = ZAREA And tabla1.Item("Partida").ToString = ZPARTIDA And CDbl(tabla1.Item("IDDET").ToString) = ZIDDET And tabla1.Item("Idrec").ToString = ZIDREC And CDbl(tabla1.Item("IDANALISIS").ToString) = ZIDANALISIS Then
                    ' Division by CantPartida, e.g. 10 / 4 = 2.5; a zero CantPartida gives
                    ' Infinity or NaN.
                    tabla1.Item("CantEjecArea") = CDbl(DGVRecursos.Item("CantEjecPartida", DGVRecursos.CurrentCell.RowIndex).Value) / CDbl(tabla1.Item("CantPartida").ToString)
                    tabla1.Item("CantEjecPartida") = CDbl(DGVRecursos.Item("CantEjecPartida", DGVRecursos.CurrentCell.RowIndex).Value)
                    tabla1.Item("AvanceManual") = "A"
                    ' As in the line-item path above, the line-item quantity is multiplied only by
                    ' CantRec and TotRec.
                    tabla1.Item("CantPpto") = CDbl(tabla1.Item("CantRec").ToString) * CDbl(DGVRecursos.Item("CantEjecPartida", DGVRecursos.CurrentCell.RowIndex).Value)
                    tabla1.Item("ValPpto") = CDbl(tabla1.Item("TotRec").ToString) * CDbl(DGVRecursos.Item("CantEjecPartida", DGVRecursos.CurrentCell.RowIndex).Value)
                    tabla1.Item("CantDif") = CDbl(tabla1.Item("CantPpto").ToString) - CDbl(tabla1.Item("CantGasto").ToString)
                    tabla1.Item("ValDif") = CDbl(tabla1.Item("ValPpto").ToString) - CDbl(tabla1.Item("ValGasto").ToString)
                    tabla1.Item("CantPorGastar") = (CDbl(tabla1.Item("CantArea").ToString) * CDbl(tabla1.Item("CantPartida").ToString) * CDbl(tabla1.Item("CantRec").ToString)) - CDbl(tabla1.Item("CantPpto").ToString)
                    tabla1.Item("TotalPorGastar") = CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)
                    tabla1.Item("CostoEsperado") = (CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)) + CDbl(tabla1.Item("ValGasto").ToString)
                    tabla1.Item("Diferencia") = CDbl(tabla1.Item("ValTotPptoO").ToString) - ((CDbl(tabla1.Item("CantPorGastar").ToString) * CDbl(tabla1.Item("PUnitPorGastar").ToString)) + CDbl(tabla1.Item("ValGasto").ToString))

                End If
            Next
        End If
        Suma()
        Buscar_Campos()

    End Sub

    ''' <summary>
    ''' Applies a remaining quantity typed in the grid to the row with the same IdAvanceDet;
    ''' CantPpto and ValPpto are not recalculated.
    ''' </summary>
    Private Sub ActulizaGrillaRec_UnRecurso_AvancePorGastar()

        If (DGVRecursos.RowCount > 0) Then
            For Each tabla1 As DataRow In tabla.Rows
                ' The row's text key is compared with the grid cell's Object value, a late-bound
                ' comparison under Option Compare Text.
                If tabla1.Item("idavanceDet").ToString = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value Then
                    tabla1.Item("CantPorGastar") = CDbl(DGVRecursos.Item("CantPorGastar", DGVRecursos.CurrentCell.RowIndex).Value)
                    ' Flag P in SelecManual is written here, while the progress methods above
                    ' write A in AvanceManual.
                    tabla1.Item("SelecManual") = "P"
                    ' CantDif and ValDif are refreshed from the stored CantPpto and ValPpto, which
                    ' this method leaves unchanged.
                    tabla1.Item("CantDif") = CDbl(tabla1.Item("CantPpto").ToString) - CDbl(tabla1.Item("CantGasto").ToString)
                    tabla1.Item("ValDif") = CDbl(tabla1.Item("ValPpto").ToString) - CDbl(tabla1.Item("ValGasto").ToString)
                    ' Unit price comes from the grid's PUnitPorGastar cell, not from the DataRow,
                    ' e.g. 30 × 2 = 60.
                    tabla1.Item("TotalPorGastar") = CDbl(DGVRecursos.Item("CantPorGastar", DGVRecursos.CurrentCell.RowIndex).Value) * CDbl(DGVRecursos.Item("PUnitPorGastar", DGVRecursos.CurrentCell.RowIndex).Value)
                    tabla1.Item("CostoEsperado") = (CDbl(DGVRecursos.Item("CantPorGastar", DGVRecursos.CurrentCell.RowIndex).Value) * CDbl(DGVRecursos.Item("PUnitPorGastar", DGVRecursos.CurrentCell.RowIndex).Value)) + CDbl(tabla1.Item("ValGasto").ToString)
                    ' Same Diferencia formula as the progress methods, but built entirely from the
                    ' grid's values plus the stored ValGasto and ValTotPptoO.
                    tabla1.Item("Diferencia") = CDbl(tabla1.Item("ValTotPptoO").ToString) - ((CDbl(DGVRecursos.Item("CantPorGastar", DGVRecursos.CurrentCell.RowIndex).Value) * CDbl(DGVRecursos.Item("PUnitPorGastar", DGVRecursos.CurrentCell.RowIndex).Value)) + CDbl(tabla1.Item("ValGasto").ToString))
                End If
            Next
        End If
        Suma()
        Buscar_Campos()

    End Sub

    ''' <summary>
    ''' Only sets AvanceManual to A on the row matching the current grid row; no quantity or value
    ''' is recalculated before the totals are refreshed.
    ''' </summary>
    Private Sub ActulizaGrillaRec_UnRecurso_Marcar_Avance()

        If (DGVRecursos.RowCount > 0) Then
            For Each tabla1 As DataRow In tabla.Rows
                If tabla1.Item("idavanceDet").ToString = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value Then
                    tabla1.Item("AvanceManual") = "A"
                End If
            Next
        End If
        Suma()
        Buscar_Campos()

    End Sub

    ''' <summary>
    ''' Only sets SelecManual to P on the row matching the current grid row, then refreshes through
    ''' Suma and Buscar_Campos.
    ''' </summary>
    Private Sub ActulizaGrillaRec_UnRecurso_Marcar_Proy()

        If (DGVRecursos.RowCount > 0) Then
            For Each tabla1 As DataRow In tabla.Rows
                If tabla1.Item("idavanceDet").ToString = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value Then
                    tabla1.Item("SelecManual") = "P"
                End If
            Next
        End If
        Suma()
        Buscar_Campos()

    End Sub

End Class
