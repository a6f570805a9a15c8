' The form records construction progress against a site's budget and shows budget and projection
' figures per area, line item and resource. Area and line-item selections, typed quantities and
' edits in DGVRecursos fill the shared Z fields just before the parameterless Grabar_Avance is
' called. A grid refresh routine for that line item or resource runs after each save. Buttons run
' stored procedures keyed by the advance id in TxtIdAvance to erase, recover or duplicate
' progress, and most of them then reload through Llena_Campos(1) and Suma. Other buttons open
' related forms, passing keys through VELTEVIK_ globals, and an export path fills Grilla from a
' stored procedure and writes it to the file chosen in SaveFile.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEAvancePptoA
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These columns are named like the cells read by name from DGVRecursos. Each column ending in
    ''' O pairs with one of the same name without it, and SelectionChanged copies both into text
    ''' boxes ending in O and W.
    ''' </summary>
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDetO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComentarioPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisisO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComentarioRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAreaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPartidaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantRecO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecAreaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecPartidaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecRecO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTAreaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTPartidaO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTRecO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValorO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotRecO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantTotPptoO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecTotPptoO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValTotPptoO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantEjecArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantEjecPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PunitPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoEsperado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantDif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValDif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTPFDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents CheckGastoGen As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnExportarExcel As System.Windows.Forms.Button
    ''' <summary>
    ''' Grilla is only used as the source for the spreadsheet export: GeneraNominaPagoExcel binds it
    ''' and Exportador writes it out.
    ''' </summary>
    Friend WithEvents Grilla As Grilla
    ''' <summary>
    ''' CREAR_ARCHIVO_EXCEL clears FileName before each dialog, so an empty name afterwards means
    ''' the user chose no file.
    ''' </summary>
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public KeyBuscar As String
    Public nnivel As String
    ''' <summary>
    ''' List selection handlers run Buscar_Campos only once miVista is not Nothing, so changes made
    ''' while the lists are being filled do not trigger a search.
    ''' </summary>
    Private miVista As DataView

    Private XIdAvance As String
    Private xpartida As String
    Private xiddetPartida As Long
    Private xidavancedet As Long
    Private xarea As String
    Private XtipoAvance As String
    Private Xtipo As String
    ''' <summary>
    ''' ButtonAvancePartida_Click scans these rows by CodigoArea and Partida to read CantPartida, so
    ''' the table must carry those three columns.
    ''' </summary>
    Public tabla As New DataTable

    ''' <summary>
    ''' Every progress handler sets these fields before calling Grabar_Avance. Line-item progress
    ''' uses ZTIPO "PARTIDA" with the ids cleared to 0 or "", and resource progress uses "RECURSO"
    ''' with the ids of the edited row.
    ''' </summary>
    Public ZAREA As String
    Public ZPARTIDA As String
    Public ZCONSULTA As String
    Public ZIDREC As String
    Public ZTIPO As String
    Public ZIDDET As Long
    Public ZIDANALISIS As Long
    Public ZcantAvance As Double


    ''' <summary>
    ''' Records progress for the selected line item, the quantity given in area units.
    ''' </summary>
    Private Sub ButtonAvancePartidaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAvancePartidaA.Click
        ' Checks run in order (area, then line item, then quantity), and only the first missing
        ' input is reported.
        If ListBArea.SelectedValue Is Nothing OrElse ListBArea.SelectedValue.ToString = "" Then MsgBox("Debe Selecionar un Area") : Exit Sub
        If ListBPartida.SelectedValue Is Nothing OrElse ListBPartida.SelectedValue.ToString = "" Then MsgBox("Debe Selecionar una Partida") : Exit Sub
        ' Val reads the leading number and gives 0 for blank or non-numeric text, so "abc" is
        ' rejected while "12abc" passes as 12.
        If Val(TxtCantAArea.Text) = 0 Then MsgBox("Debe llenar Cantidad de Avance.") : Exit Sub
        ZAREA = ListBArea.SelectedValue.ToString
        ZPARTIDA = ListBPartida.SelectedValue.ToString
        ' The ids are cleared so that ids left over from an earlier resource-row edit are not
        ' saved with a line-item entry.
        ZIDDET = 0
        ZIDREC = ""
        ZIDANALISIS = 0
        ZTIPO = "PARTIDA"
        ' Area units need no conversion, so the typed text is stored directly as a Double.
        ZcantAvance = TxtCantAArea.Text
        ' The save runs before the grid refresh so the refreshed line item shows the new progress,
        ' and the box is reset to 0 only after both steps.
        Grabar_Avance()
        ActulizaGrillaRec_UnaPartida_UnidadArea()
        TxtCantAArea.Text = 0
    End Sub

    ''' <summary>
    ''' Records progress for the selected line item, the quantity given in line-item units; it is
    ''' saved in area units (divided by the line item's quantity per area).
    ''' </summary>
    Private Sub ButtonAvancePartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAvancePartida.Click
        If ListBArea.SelectedValue Is Nothing OrElse ListBArea.SelectedValue.ToString = "" Then MsgBox("Debe Selecionar un Area") : Exit Sub
        If ListBPartida.SelectedValue Is Nothing OrElse ListBPartida.SelectedValue.ToString = "" Then MsgBox("Debe Selecionar una Partida") : Exit Sub
        If Val(TxtCantAPartida.Text) = 0 Then MsgBox("Debe llenar Cantidad de Avance.") : Exit Sub
        ZAREA = ListBArea.SelectedValue.ToString
        ZPARTIDA = ListBPartida.SelectedValue.ToString
        ZIDDET = 0
        ZIDREC = ""
        ZIDANALISIS = 0
        ZTIPO = "PARTIDA"
        Dim xCantPartida As Double = 0
        ' Only the first row that matches both area and line item counts. If several resources
        ' share that pair, they are taken to carry the same CantPartida.
        For Each Fila As DataRow In tabla.Rows
            If Fila("CodigoArea").ToString = ZAREA And Fila("Partida").ToString = ZPARTIDA Then xCantPartida = Val(Fila("CantPartida").ToString) : Exit For
        Next
        ' This guard prevents a division by zero below; nothing is saved when the line item has no
        ' quantity in the area.
        If xCantPartida = 0 Then MsgBox("Partida sin cantidad en el Area.") : Exit Sub
        ' Converts line-item units to area units. For example, 30 typed with CantPartida 12 gives
        ' ZcantAvance = 30 / 12 = 2.5 area units.
        ZcantAvance = CDbl(TxtCantAPartida.Text) / xCantPartida
        Grabar_Avance()
        ActulizaGrillaRec_UnaPartida_UnidadPartida()
        TxtCantAPartida.Text = 0
    End Sub

    ''' <summary>
    ''' Progress typed in a resource row (area or line-item units) is saved for that row; a
    ''' quantity still to spend only updates the projection.
    ''' </summary>
    Private Sub DGVRecursos_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellValueChanged
        ' RowIndex is -1 for header cells, and CurrentCell is Nothing while the grid is being
        ' bound, so changes made during loading are ignored.
        If e.RowIndex < 0 OrElse DGVRecursos.CurrentCell Is Nothing Then Exit Sub
        Dim xColumna As String = DGVRecursos.Columns(e.ColumnIndex).Name
        ' Only the two progress columns and the still-to-spend column react; edits to any other
        ' column do nothing here.
        If xColumna <> "CantEjecArea" And xColumna <> "CantEjecPartida" And xColumna <> "CantPorGastar" Then Exit Sub
        ZAREA = DGVRecursos.Item("CodigoArea", e.RowIndex).Value.ToString
        ZPARTIDA = DGVRecursos.Item("Partida", e.RowIndex).Value.ToString
        ' Appending "" turns a DBNull or Nothing cell into an empty string, which Val reads as 0.
        ZIDDET = Val(DGVRecursos.Item("IdDet", e.RowIndex).Value & "")
        ZIDREC = DGVRecursos.Item("IdRec", e.RowIndex).Value.ToString
        ZIDANALISIS = Val(DGVRecursos.Item("IdAnalisis", e.RowIndex).Value & "")
        ZTIPO = "RECURSO"
        ' Area-unit progress is saved as typed. The refresh routine named for one resource runs
        ' after the save.
        If xColumna = "CantEjecArea" Then
            ZcantAvance = Val(DGVRecursos.Item("CantEjecArea", e.RowIndex).Value & "")
            Grabar_Avance()
            ActulizaGrillaRec_UnRecurso_UnidadArea()
        ElseIf xColumna = "CantEjecPartida" Then
            Dim xCantPartida As Double = Val(DGVRecursos.Item("CantPartida", e.RowIndex).Value & "")
            ' A row whose line-item quantity is 0 is skipped without any message, and the typed
            ' value is not saved.
            If xCantPartida = 0 Then Exit Sub
            ' For example, 6 line-item units on a row with CantPartida 4 are saved as 6 / 4 = 1.5
            ' area units.
            ZcantAvance = Val(DGVRecursos.Item("CantEjecPartida", e.RowIndex).Value & "") / xCantPartida
            Grabar_Avance()
            ActulizaGrillaRec_UnRecurso_UnidadPartida()
        Else
            ' A still-to-spend quantity is not passed to Grabar_Avance; only the projection
            ' refresh for that row runs.
            ActulizaGrillaRec_UnRecurso_AvancePorGastar()
        End If
    End Sub

    ''' <summary>
    ''' A click on the progress or projection mark column marks that row as entered by hand.
    ''' </summary>
    Private Sub DGVRecursos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellClick
        ' Negative indexes come from header clicks, which have no row or column to mark.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        Dim xColumna As String = DGVRecursos.Columns(e.ColumnIndex).Name
        If xColumna = "AvanceManual" Then
            ActulizaGrillaRec_UnRecurso_Marcar_Avance()
        ElseIf xColumna = "SelecManual" Then
            ActulizaGrillaRec_UnRecurso_Marcar_Proy()
        End If
    End Sub

    ''' <summary>
    ''' Shows the budget figures of the chosen row in the boxes above the grid.
    ''' </summary>
    Private Sub DGVRecursos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVRecursos.SelectionChanged
        ' Every figure goes through Val and the N2 format, so empty cells show as 0.00 and values
        ' get two decimals with group separators.
        If DGVRecursos.CurrentCell Is Nothing Then Exit Sub
        Dim i As Integer = DGVRecursos.CurrentCell.RowIndex
        TxtArea.Text = DGVRecursos.Item("NombreArea", i).Value & ""
        TxtPartida.Text = DGVRecursos.Item("NombrePartida", i).Value & ""
        TxtRecurso.Text = DGVRecursos.Item("NombreRec", i).Value & ""
        TxtCantAreaW.Text = Val(DGVRecursos.Item("CantArea", i).Value & "").ToString("N2")
        TxtCantAreaO.Text = Val(DGVRecursos.Item("CantAreaO", i).Value & "").ToString("N2")
        TxtCantParW.Text = Val(DGVRecursos.Item("CantPartida", i).Value & "").ToString("N2")
        TxtCantParO.Text = Val(DGVRecursos.Item("CantPartidaO", i).Value & "").ToString("N2")
        TxtCantRecW.Text = Val(DGVRecursos.Item("CantRec", i).Value & "").ToString("N2")
        TxtCantRecO.Text = Val(DGVRecursos.Item("CantRecO", i).Value & "").ToString("N2")
        TxtPrecioRecW.Text = Val(DGVRecursos.Item("PrecRec", i).Value & "").ToString("N2")
        TxtPrecioRecO.Text = Val(DGVRecursos.Item("PrecRecO", i).Value & "").ToString("N2")
        TxtValorAreaW.Text = Val(DGVRecursos.Item("SubTArea", i).Value & "").ToString("N2")
        TxtValorAreaO.Text = Val(DGVRecursos.Item("SubTAreaO", i).Value & "").ToString("N2")
        TxtCantObraW.Text = Val(DGVRecursos.Item("CantTotPpto", i).Value & "").ToString("N2")
        TxtCantObraO.Text = Val(DGVRecursos.Item("CantTotPptoO", i).Value & "").ToString("N2")
        TxtTotalObraW.Text = Val(DGVRecursos.Item("ValTotPpto", i).Value & "").ToString("N2")
        TxtTotalObraO.Text = Val(DGVRecursos.Item("ValTotPptoO", i).Value & "").ToString("N2")
    End Sub

    Private Sub ListBArea_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBArea.SelectedIndexChanged
        ' While a list box is being bound, SelectedValue can briefly be a DataRowView instead of
        ' the key, so those events are skipped.
        If ListBArea.SelectedValue Is Nothing OrElse TypeOf ListBArea.SelectedValue Is DataRowView Then Exit Sub
        ' The line-item list is refilled for the new area before searching, so the search does not
        ' use a line item from the previous area.
        Llena_Partidas()
        If miVista IsNot Nothing Then Buscar_Campos()
    End Sub

    Private Sub ListBPartida_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBPartida.SelectedIndexChanged
        If ListBPartida.SelectedValue Is Nothing OrElse TypeOf ListBPartida.SelectedValue Is DataRowView Then Exit Sub
        If miVista IsNot Nothing Then Buscar_Campos()
    End Sub

    ''' <summary>
    ''' The search runs first and Suma runs after it, so totals reflect the rows just found.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar_Campos()
        Suma()
    End Sub

    ''' <summary>
    ''' Lists the line items of the chosen area that match the text typed (Llena_Partidas filters by
    ''' TxtBPartida).
    ''' </summary>
    Private Sub ButtonBuscarPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscarPartida.Click
        If ListBArea.SelectedValue Is Nothing Then MsgBox("Debe Selecionar un Area") : Exit Sub
        Llena_Partidas()
    End Sub

    ''' <summary>
    ''' Removes the progress entered by hand in this advance and reloads it.
    ''' </summary>
    Private Sub ButtonAvanceBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAvanceBorrar.Click
        ' Nothing is deleted unless the user confirms.
        If MsgBox("¿ Borrar el avance ingresado ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmm As New SqlCommand("exec TORVEREX_obraavancedet_BorrarAvanceManual @IdAvance", Conn)
            ' Val turns a blank or non-numeric advance id into 0 before it reaches the procedure.
            Cmm.Parameters.AddWithValue("@IdAvance", Val(TxtIdAvance.Text))
            ' CommandTimeout is in seconds, so this allows up to 15000 seconds for the procedure.
            Cmm.CommandTimeout = 15000
            Cmm.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The reload sits outside the Try, so it runs even when the procedure raised an error.
        Llena_Campos(1)
        Suma()
    End Sub

    ''' <summary>
    ''' Removes the projections (quantities still to spend) entered by hand and reloads.
    ''' </summary>
    Private Sub ButtonProyBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProyBorrar.Click
        If MsgBox("¿ Borrar la proyeccion ingresada ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmm As New SqlCommand("exec TORVEREX_obraavancedet_BorrarProyManual @IdAvance", Conn)
            Cmm.Parameters.AddWithValue("@IdAvance", Val(TxtIdAvance.Text))
            Cmm.CommandTimeout = 15000
            Cmm.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Llena_Campos(1)
        Suma()
    End Sub

    Private Sub ButtonActualizaRec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonActualizaRec.Click
        ' The update works on the row of the current cell, so a cell must be selected first.
        If IsNothing(DGVRecursos.CurrentCell) Then MsgBox("Debe serleccionar recurso") : Exit Sub
        ActulizaGrillaRec_UnRecurso_PorModPtto()
        Suma()
    End Sub

    Private Sub ButtonUtil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUtil.Click
        ' ShowDialog blocks until the utility form closes, and the reload then picks up anything
        ' it changed.
        Dim f As New FormUtilAvancePpto
        f.ShowDialog()
        Llena_Campos(1)
        Suma()
    End Sub

    Private Sub ButtonPptoWConsumo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPptoWConsumo.Click
        Dim f As New FormInfConsumos
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the start of the chosen row's line item in the work budget of the site.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If IsNothing(DGVRecursos.CurrentCell) Then MsgBox("Debe seleccionar un registro.") : Exit Sub
        Dim xIdPpto As Long
        Abre_Coneccion(False)
        ' Reads the site record for the current VELTEVIK_Cliente, VELTEVIK_Empresa and
        ' VELTEVIK_Obra to get its work budget id.
        Dim Cmm As New SqlCommand("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra", Conn)
        Cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Dim Rs As SqlDataReader = Cmm.ExecuteReader
        ' A DBNull id becomes 0, and if the site has no row xIdPpto keeps its default of 0.
        If Rs.Read Then xIdPpto = Val(IIf(DBNull.Value.Equals(Rs("IdPptoTrabajo")), 0, Rs("IdPptoTrabajo")) & "")
        Rs.Close()
        Cierra_Coneccion()
        Dim i As Integer = DGVRecursos.CurrentCell.RowIndex
        Dim f As New FormEInicioPartida
        ' The budget id and the row's line item, area and detail id go to the opened form through
        ' these shared globals, set before ShowDialog.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = xIdPpto
        VELTEVIK_LlaveActual2 = DGVRecursos.Item("Partida", i).Value & ""
        VELTEVIK_LlaveActual3 = DGVRecursos.Item("CodigoArea", i).Value & ""
        VELTEVIK_LlaveActual4 = DGVRecursos.Item("IdDet", i).Value & ""
        f.ShowDialog()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The form's own name is placed in VELTEVIK_LlaveActual before the help window is shown.
        VELTEVIK_LlaveActual = "FormEAvancePptoA"
        f.Show()
    End Sub

    ''' <summary>
    ''' This handler and ButtonVerPptoW_Click run the same query and checks. This one opens the
    ''' budget in column IdPpto; the other opens IdPptoTrabajo.
    ''' </summary>
    Private Sub ButtonVerPptoO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPptoO.Click
        'Busca ultimo presupuesto
        Abre_Coneccion(False)
        Dim Cmm As New SqlCommand
        Cmm.CommandText = "exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra"
        Cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Cmm.Connection = Conn
        Dim Rs As SqlDataReader = Cmm.ExecuteReader
        'Recupera Llave Maxima
        Dim LlaveMax As Long
        If Rs.Read Then
            LlaveMax = IIf(DBNull.Value.Equals(Rs("IdPpto")), "", Rs("IdPpto"))  'Recupera Llave Maxima
            Rs.Close()
            Cierra_Coneccion()
        Else
            Rs.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If
        ' The budget form opens only when Valida_UsuarioObra returns True for the id read.
        If Valida_UsuarioObra(LlaveMax) = True Then
            Dim f As New FormEPresupuesto
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = LlaveMax
            f.ShowDialog()
        End If
    End Sub

    Private Sub ButtonVerPptoW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPptoW.Click
        'Busca ultimo presupuesto
        Abre_Coneccion(False)
        Dim Cmm As New SqlCommand
        Cmm.CommandText = "exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra"
        Cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Cmm.Connection = Conn
        Dim Rs As SqlDataReader = Cmm.ExecuteReader
        'Recupera Llave Maxima
        Dim LlaveMax As Long
        If Rs.Read Then
            LlaveMax = IIf(DBNull.Value.Equals(Rs("IdPptoTrabajo")), "", Rs("IdPptoTrabajo"))  'Recupera Llave Maxima
            Rs.Close()
            Cierra_Coneccion()
        Else
            Rs.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If
        If Valida_UsuarioObra(LlaveMax) = True Then
            Dim f As New FormEPresupuesto
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = LlaveMax
            f.ShowDialog()
        End If
    End Sub

    Private Sub ButtonCargarAvance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCargarAvance.Click
        ' vbNo is the same value as MsgBoxResult.No, so this confirmation behaves like the delete
        ' buttons.
        If MsgBox("¿ Recuperar último avance ?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub

        Try
            Abre_Coneccion(False)
            Dim Cmm As New SqlCommand
            Cmm.CommandText = "exec TORVEREX_obraavancedet_RecuperaAvanceManual @IdAvance"
            ' The id text is passed as is, not through Val as in the delete handlers.
            Cmm.Parameters.AddWithValue("@IdAvance", TxtIdAvance.Text)
            Cmm.CommandTimeout = 15000
            Cmm.Connection = Conn
            Cmm.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
            MsgBox(ex.Message)
        End Try

        ' This message is outside the Try block and follows it whether or not the procedure
        ' succeeded.
        MsgBox("Ultimo Avance Recuperado.")
    End Sub

    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        If MsgBox("¿ Duplicar avance actual ?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub

        Abre_Coneccion(False)
        Dim Cmm As New SqlCommand
        Cmm.CommandText = "exec TORVEREX_obraavance_Duplicar @IdAvance"
        Cmm.Parameters.AddWithValue("@IdAvance", TxtIdAvance.Text)
        Cmm.Connection = Conn
        ' The timeout is set before ExecuteNonQuery, since it only applies to executions that
        ' start after it is set.
        Cmm.CommandTimeout = 15000
        Cmm.ExecuteNonQuery()
        Cierra_Coneccion()

        MsgBox("Avance Duplicado.")
        ' Activa_Campos(2) runs only after the duplicate message has been closed.
        Activa_Campos(2)
    End Sub

    Private Sub CREAR_ARCHIVO_EXCEL()
        ' Clearing the name first means that a cancelled dialog leaves it empty, which skips the
        ' export.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If Not SaveFile.FileName = "" Then
            GeneraNominaPagoExcel()
        End If

    End Sub

    ''' <summary>
    ''' The export path is GetData to a table, then a BindingSource, then Grilla, then Exportador
    ''' writing Grilla to the chosen file.
    ''' </summary>
    Private Sub GeneraNominaPagoExcel()
        Dim Tabla As New DataTable
        Dim FormRpt As New DocusPrev
        Dim vString As String = String.Empty
        Dim bsSourceNomina As New BindingSource
        Try
            Me.Cursor = Cursors.WaitCursor
            ' GetData returns its table even when the query fails, so the row count check below
            ' also covers failed queries.
            Tabla = GetData()
            bsSourceNomina.DataSource = Tabla
            ' Exit Sub inside Try still runs the Finally block, so the cursor is restored on this
            ' path too.
            If Tabla.Rows.Count = 0 Then
                MessageBox.Show("No existen datos para generar Nomina de pago")
                Exit Sub
            End If

            ' Grilla gets the table itself taken from the BindingSource; the exporter then reads
            ' the rows from the bound grid.
            Grilla.DataSource = bsSourceNomina.DataSource
            Cierra_Coneccion()

            ' The file path is the one chosen in CREAR_ARCHIVO_EXCEL, read again from
            ' SaveFile.FileName.
            Exportador.Export(Grilla, SaveFile.FileName)

            MsgBox("Finalizo Generacion de Archivo.")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Function GetData() As System.Data.DataTable

        Dim Tabla As New DataTable
        Dim FormRpt As New DocusPrev

        Try
            Me.Cursor = Cursors.WaitCursor

            Abre_Coneccion(False)
            ' The rows are filtered by the current advance id and the area and line item selected
            ' in the lists.
            Dim SQL0 As String = "exec TORVEREX_obraavancedet_Excel @IdAvance,@Partida,@Area"

            Dim Adap As New SqlDataAdapter(SQL0, Conn)
            Adap.SelectCommand.Parameters.AddWithValue("@IdAvance", TxtIdAvance.Text)
            ' Appending "" turns a list with no selection into an empty string instead of Nothing.
            Adap.SelectCommand.Parameters.AddWithValue("@Partida", ListBPartida.SelectedValue & "")
            Adap.SelectCommand.Parameters.AddWithValue("@Area", ListBArea.SelectedValue & "")
            Adap.Fill(Tabla)

            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try

        Return Tabla
    End Function

    ''' <summary>
    ''' The button only starts the file dialog; the export runs only if a file name was chosen.
    ''' </summary>
    Private Sub btnExportarExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportarExcel.Click
        CREAR_ARCHIVO_EXCEL()
    End Sub

End Class
