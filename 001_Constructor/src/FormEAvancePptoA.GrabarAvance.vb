' Records manual progress quantities against a budget and refreshes the in-memory data that shows
' them. A click on the area button checks the chosen area and the typed quantity, fills the shared
' Z values, and then calls Grabar_Avance to send them to a stored procedure before refreshing the
' whole area. Grabar_Avance takes no parameters and reads only those Z values and TxtIdAvance, so
' callers must assign them first. ActulizaGrillaRec_UnRecurso_PorModPtto fetches one detail record
' again by the id in the grid's current row and copies its fields into the matching rows of tabla.
' Both database routines open the shared Conn through Abre_Coneccion and release it with
' Cierra_Coneccion when they finish. Option Compare Text makes the string equality tests here
' ignore case.
Option Compare Text

Imports Constructor.ModuloConstructor
Imports Constructor.ModuloFinanzas
Imports System.Data
Imports System.Data.SqlClient

Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel

Imports Infragistics.Win.UltraWinScrollBar
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Newtonsoft

Partial Public Class FormEAvancePptoA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the data behind the selected resource row from TORVEREX_obraavancedet_buscar1UnRecurso,
    ''' matched by its IdAvanceDet. The grid's current cell must be set, because both the id and the
    ''' row are read from it.
    ''' </summary>
    Private Sub ActulizaGrillaRec_UnRecurso_PorModPtto()
        ' Val returns 0 for blank or non-numeric text, so a row with no saved detail id leaves
        ' before any cursor change or connection is opened.
        If Val(DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value) = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim ZapAvanceRec As New DataSet
        Abre_Coneccion()
        Dim CMD As SqlCommand = New SqlCommand
        ' The command is plain text that calls the procedure, so the @IdAvanceDet placeholder in
        ' the string is bound by the parameter added next.
        CMD.CommandText = "exec TORVEREX_obraavancedet_buscar1UnRecurso @IdAvanceDet"
        CMD.Parameters.AddWithValue("@IdAvanceDet", Val(DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value))
        CMD.Connection = Conn
        ' The timeout is counted in seconds, so slow procedure runs are allowed to finish instead
        ' of failing early.
        CMD.CommandTimeout = 15000
        Dim DR As SqlDataReader = CMD.ExecuteReader()
        ' Only the first row the reader returns is used; if the procedure returns nothing, tabla
        ' is left unchanged.
        If DR.Read() Then
            If DGVRecursos.RowCount > 0 Then
                ' There is no Exit For, so every row of tabla is scanned and each row carrying
                ' this id receives the same values.
                For Each row As DataRow In tabla.Rows
                    ' The stored id is turned into a string and compared with the grid cell as
                    ' text under Option Compare Text, so "15" in tabla matches a cell holding 15.
                    If row.Item("idavanceDet").ToString = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value Then
                        ' Each column follows the same pattern: a database NULL becomes an empty
                        ' string and any other value is copied as it is. For example, a NULL
                        ' CodigoArea becomes "", while 12.5 in CantRec stays 12.5.
                        row("IdAvanceDet") = IIf(System.DBNull.Value.Equals(DR("IdAvanceDet")), "", DR("IdAvanceDet")) 'idavancedet
                        row("IdAvance") = IIf(System.DBNull.Value.Equals(DR("IdAvance")), "", DR("IdAvance")) 'idavance
                        row("SelecManual") = IIf(System.DBNull.Value.Equals(DR("SelecManual")), "", DR("SelecManual")) 'selecmanual
                        row("AvanceManual") = IIf(System.DBNull.Value.Equals(DR("AvanceManual")), "", DR("AvanceManual")) 'avancemanual
                        row("CodigoArea") = IIf(System.DBNull.Value.Equals(DR("CodigoArea")), "", DR("CodigoArea")) 'codigoarea
                        row("NombreArea") = IIf(System.DBNull.Value.Equals(DR("NombreArea")), "", DR("NombreArea")) 'NombreArea
                        row("UnidadArea") = IIf(System.DBNull.Value.Equals(DR("UnidadArea")), "", DR("UnidadArea")) 'UnidadArea
                        row("Partida") = IIf(System.DBNull.Value.Equals(DR("Partida")), "", DR("Partida")) 'Partida
                        row("IdDet") = IIf(System.DBNull.Value.Equals(DR("IdDet")), "", DR("IdDet")) 'IdDet
                        row("IdDetO") = IIf(System.DBNull.Value.Equals(DR("IdDetO")), "", DR("IdDetO")) 'IdDetO
                        row("NombrePartida") = IIf(System.DBNull.Value.Equals(DR("NombrePartida")), "", DR("NombrePartida")) 'NombrePartida
                        row("ComentarioPartida") = IIf(System.DBNull.Value.Equals(DR("ComentarioPartida")), "", DR("ComentarioPartida")) ' ComentarioPartida
                        row("UnidadPartida") = IIf(System.DBNull.Value.Equals(DR("UnidadPartida")), "", DR("UnidadPartida")) 'UnidadPartida
                        row("TipoCosto") = IIf(System.DBNull.Value.Equals(DR("TipoCosto")), "", DR("TipoCosto")) 'TipoCosto
                        row("IdRec") = IIf(System.DBNull.Value.Equals(DR("IdRec")), "", DR("IdRec")) 'IdRec
                        row("IdAnalisis") = IIf(System.DBNull.Value.Equals(DR("IdAnalisis")), "", DR("IdAnalisis")) 'IdAnalisis
                        row("IdAnalisisO") = IIf(System.DBNull.Value.Equals(DR("IdAnalisisO")), "", DR("IdAnalisisO")) 'IdAnalisisO
                        row("NombreRec") = IIf(System.DBNull.Value.Equals(DR("NombreRec")), "", DR("NombreRec")) 'NombreRec
                        row("ComentarioRec") = IIf(System.DBNull.Value.Equals(DR("ComentarioRec")), "", DR("ComentarioRec")) 'ComentarioRec
                        row("UnidadRec") = IIf(System.DBNull.Value.Equals(DR("UnidadRec")), "", DR("UnidadRec")) 'UnidadRec
                        row("CantArea") = IIf(System.DBNull.Value.Equals(DR("CantArea")), "", DR("CantArea")) 'CantArea
                        row("CantAreaO") = IIf(System.DBNull.Value.Equals(DR("CantAreaO")), "", DR("CantAreaO")) 'CantAreaO
                        row("CantPartida") = IIf(System.DBNull.Value.Equals(DR("CantPartida")), "", DR("CantPartida")) 'CantPartida
                        row("CantPartidaO") = IIf(System.DBNull.Value.Equals(DR("CantPartidaO")), "", DR("CantPartidaO")) 'CantPartidaO
                        row("CantRec") = IIf(System.DBNull.Value.Equals(DR("CantRec")), "", DR("CantRec")) 'CantRec
                        row("CantRecO") = IIf(System.DBNull.Value.Equals(DR("CantRecO")), "", DR("CantRecO")) 'CantRecO
                        row("PrecArea") = IIf(System.DBNull.Value.Equals(DR("PrecArea")), "", DR("PrecArea")) 'PrecArea
                        row("PrecAreaO") = IIf(System.DBNull.Value.Equals(DR("PrecAreaO")), "", DR("PrecAreaO")) 'PrecAreaO
                        row("PrecPartida") = IIf(System.DBNull.Value.Equals(DR("PrecPartida")), "", DR("PrecPartida")) 'PrecPartida
                        row("PrecPartidaO") = IIf(System.DBNull.Value.Equals(DR("PrecPartidaO")), "", DR("PrecPartidaO")) 'PrecPartidaO
                        row("PrecRecO") = IIf(System.DBNull.Value.Equals(DR("PrecRecO")), "", DR("PrecRecO")) 'PrecRecO
                        row("SubTArea") = IIf(System.DBNull.Value.Equals(DR("SubTArea")), "", DR("SubTArea")) 'SubTArea
                        row("SubTAreaO") = IIf(System.DBNull.Value.Equals(DR("SubTAreaO")), "", DR("SubTAreaO")) 'SubTAreaO
                        row("SubTPartida") = IIf(System.DBNull.Value.Equals(DR("SubTPartida")), "", DR("SubTPartida")) 'SubTPartida
                        row("SubTPartidaO") = IIf(System.DBNull.Value.Equals(DR("SubTPartidaO")), "", DR("SubTPartidaO")) 'SubTPartidaO
                        row("SubTRec") = IIf(System.DBNull.Value.Equals(DR("SubTRec")), "", DR("SubTRec")) 'SubTRec
                        row("SubTRecO") = IIf(System.DBNull.Value.Equals(DR("SubTRecO")), "", DR("SubTRecO")) 'SubTRecO
                        row("PorcValor") = IIf(System.DBNull.Value.Equals(DR("PorcValor")), "", DR("PorcValor")) 'PorcValor
                        row("PorcValorO") = IIf(System.DBNull.Value.Equals(DR("PorcValorO")), "", DR("PorcValorO")) 'PorcValorO
                        row("TotRec") = IIf(System.DBNull.Value.Equals(DR("TotRec")), "", DR("TotRec")) 'TotRec
                        row("TotRecO") = IIf(System.DBNull.Value.Equals(DR("TotRecO")), "", DR("TotRecO")) 'TotRecO
                        row("CantTotPptoO") = IIf(System.DBNull.Value.Equals(DR("CantTotPptoO")), "", DR("CantTotPptoO")) 'CantTotPptoO
                        row("PrecTotPptoO") = IIf(System.DBNull.Value.Equals(DR("PrecTotPptoO")), "", DR("PrecTotPptoO")) 'PrecTotPptoO
                        row("ValTotPptoO") = IIf(System.DBNull.Value.Equals(DR("ValTotPptoO")), "", DR("ValTotPptoO")) 'ValTotPptoO
                        row("CantTotPpto") = IIf(System.DBNull.Value.Equals(DR("CantTotPpto")), "", DR("CantTotPpto")) 'CantTotPpto
                        row("PrecRec") = IIf(System.DBNull.Value.Equals(DR("PrecRec")), "", DR("PrecRec")) 'PrecRec
                        row("PrecTotPpto") = IIf(System.DBNull.Value.Equals(DR("PrecTotPpto")), "", DR("PrecTotPpto")) 'PrecTotPpto
                        row("ValTotPpto") = IIf(System.DBNull.Value.Equals(DR("ValTotPpto")), "", DR("ValTotPpto")) 'ValTotPpto

                        ' The executed quantities for the area and for the budget item are copied
                        ' together with the rest, so they stay aligned with the budget figures
                        ' above.
                        row("CantEjecArea") = IIf(System.DBNull.Value.Equals(DR("CantEjecArea")), "", DR("CantEjecArea")) 'CantEjecArea
                        row("CantEjecPartida") = IIf(System.DBNull.Value.Equals(DR("CantEjecPartida")), "", DR("CantEjecPartida")) 'CantEjecPartida

                        ' This group copies the budget, spent, still-to-spend, expected-cost and
                        ' difference values, so the row shows the same totals the procedure
                        ' computed.
                        row("CantPpto") = IIf(System.DBNull.Value.Equals(DR("CantPpto")), "", DR("CantPpto")) 'CantPptoObra
                        row("CantGasto") = IIf(System.DBNull.Value.Equals(DR("CantGasto")), "", DR("CantGasto")) 'CantGastoObra
                        row("ValGasto") = IIf(System.DBNull.Value.Equals(DR("ValGasto")), "", DR("ValGasto")) 'ValGastoObra
                        row("CantPorGastar") = IIf(System.DBNull.Value.Equals(DR("CantPorGastar")), "", DR("CantPorGastar")) 'CantPorGastar
                        row("PUnitPorGastar") = IIf(System.DBNull.Value.Equals(DR("PUnitPorGastar")), "", DR("PUnitPorGastar")) 'PUnitPorGastar
                        row("TotalPorGastar") = IIf(System.DBNull.Value.Equals(DR("TotalPorGastar")), "", DR("TotalPorGastar")) 'TotalPorGastar
                        row("CostoEsperado") = IIf(System.DBNull.Value.Equals(DR("CostoEsperado")), "", DR("CostoEsperado")) 'CostoEspObra
                        row("Diferencia") = IIf(System.DBNull.Value.Equals(DR("Diferencia")), "", DR("Diferencia")) 'Diferencia
                        row("CantDif") = IIf(System.DBNull.Value.Equals(DR("CantDif")), "", DR("CantDif")) 'CantidadesDif
                        row("ValPpto") = IIf(System.DBNull.Value.Equals(DR("ValPpto")), "", DR("ValPpto")) 'ValPpto
                        row("ValDif") = IIf(System.DBNull.Value.Equals(DR("ValDif")), "", DR("ValDif")) 'ValDif
                    End If

                Next
            End If
        End If
        ' The reader has to be closed before the connection is released, because an open reader
        ' keeps the connection busy.
        DR.Close()
        Cierra_Coneccion()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves one manual advance through TORVEREX_obraavancedet_GrabarAvanceManual using the
    ''' module-level Z values. Callers must assign all of them before calling, because nothing here
    ''' sets them.
    ''' </summary>
    Private Sub Grabar_Avance()
        ' Only the procedure name is given, because the command type set below makes ADO.NET call
        ' it by name and bind the parameters by name.
        Dim strSQLComandoGrillaIncidencia As String = "TORVEREX_obraavancedet_GrabarAvanceManual"
        Try
            Abre_Coneccion()
            Dim CMD4 As New SqlCommand(strSQLComandoGrillaIncidencia, Conn)
            CMD4.CommandType = CommandType.StoredProcedure
            ' Same timeout in seconds as the reload routine.
            CMD4.CommandTimeout = 15000

            Dim PIdAvance As New SqlParameter("@IdAvance", SqlDbType.BigInt)
            ' Val turns a blank or non-numeric id box into 0, and that 0 is what gets sent as
            ' @IdAvance.
            PIdAvance.Value = Val(Me.TxtIdAvance.Text)
            CMD4.Parameters.Add(PIdAvance)
            ' The size limits the text sent; a longer input value is cut to this length, so a
            ' 12-character area code reaches the procedure as its first 10 characters.
            Dim PCodigoArea As New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            PCodigoArea.Value = ZAREA
            CMD4.Parameters.Add(PCodigoArea)
            Dim PPartida As New SqlParameter("@Partida", SqlDbType.VarChar, 15)
            PPartida.Value = ZPARTIDA
            CMD4.Parameters.Add(PPartida)
            Dim PIdDet As New SqlParameter("@IdDet", SqlDbType.BigInt)
            PIdDet.Value = ZIDDET
            CMD4.Parameters.Add(PIdDet)
            Dim PIdRec As New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            PIdRec.Value = ZIDREC
            CMD4.Parameters.Add(PIdRec)
            Dim PIdAnalisis As New SqlParameter("@IdAnalisis", SqlDbType.BigInt)
            PIdAnalisis.Value = ZIDANALISIS
            CMD4.Parameters.Add(PIdAnalisis)
            ' The quantity is sent as Money, so it is passed as a fixed-point amount rather than a
            ' floating value.
            Dim PCantidad As New SqlParameter("@cantidad", SqlDbType.Money)
            PCantidad.Value = ZcantAvance
            CMD4.Parameters.Add(PCantidad)
            Dim PTipo As New SqlParameter("@Tipo", SqlDbType.VarChar, 15)
            ' ZTIPO tells the procedure which level the advance applies to; the area button sends
            ' "AREA" with the item, detail, resource and analysis values left empty or at zero.
            PTipo.Value = ZTIPO
            CMD4.Parameters.Add(PTipo)
            ' ExecuteReader runs the procedure and the returned reader is never read, so only the
            ' write done by the procedure matters here.
            Dim Dr4 As SqlDataReader = CMD4.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            ' The error is shown to the user and not raised again, so a caller such as the area
            ' button still goes on to refresh after a failed save.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAvanceArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAvanceArea.Click
        ' A missing or empty selection stops the routine before any Z value is changed.
        If ListBArea.SelectedValue Is Nothing OrElse ListBArea.SelectedValue.ToString = "" Then MsgBox("Debe Selecionar un Area") : Exit Sub
        ' The area comes from the list's value member, not from its displayed text.
        ZAREA = ListBArea.SelectedValue.ToString
        ' Blank item and resource values and zero ids mark the advance as covering the whole area
        ' rather than a single line.
        ZPARTIDA = ""
        ZIDDET = 0
        ZIDREC = ""
        ZIDANALISIS = 0
        ZTIPO = "AREA"
        ' OrElse stops at the IsNumeric check, so the text is compared with 0 only when it is
        ' numeric. "abc" is rejected without that comparison, and "0.00" is rejected because it
        ' equals 0. The Z values above are already set when this check fails.
        If Not IsNumeric(TxtCantAAreaToda.Text) OrElse TxtCantAAreaToda.Text = 0 Then MsgBox("Debe llenar Cantidad de Avance.") : Exit Sub
        ' The text is converted implicitly to whatever type ZcantAvance has; the check above
        ' ensures it is numeric.
        ZcantAvance = TxtCantAAreaToda.Text
        Grabar_Avance()
        ' The whole area is reloaded instead of one resource, because an area-level advance can
        ' affect every row in that area.
        ActulizaGrillaRec_TodaElArea()
        ' Setting the box back to 0 means a second click fails the check above until a new
        ' quantity is typed, so the same advance is not saved twice by accident.
        TxtCantAAreaToda.Text = 0
    End Sub

End Class
