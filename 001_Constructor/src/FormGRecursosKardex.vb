' Shows the stock movements of one resource in one warehouse and lets the user open the document
' behind a movement. Load copies the resource and warehouse keys from the shared globals into
' xidrec and xbodega, and every query, report and detail form uses those copies. Buscar fills one
' DataTable from TORVEREX_BodMovtosKardex_Ver and binds it to both DGVBuscar and Grillak, then
' Suma_Totales fills the total boxes from TORVEREX_BodMovtosKardex_Totales. After a document form
' closes, the list reloads. Option Compare Text makes the string comparisons here
' case-insensitive, so "chile" equals "Chile".
Option Compare Text

Public Class FormGRecursosKardex

    ''' <summary>
    ''' When not empty, Buscar moves the binding position to the row whose IdRec equals this value;
    ''' Load resets it to empty.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Resource and warehouse keys, set once in Load and read by Buscar, Suma_Totales, Imprimir and
    ''' BtnVerDetalle.
    ''' </summary>
    Public xidrec, xbodega As String

    Private Sub FormGRecursosKardex_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormGRecursosKardex_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        KeyBuscar = ""
        ' Copy the shared keys now, because opening a document or the detail form overwrites
        ' VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2.
        xidrec = VELTEVIK_LlaveActual
        xbodega = VELTEVIK_LlaveActual2
        Inicia_campos()
        Inicia_Usuario()
        Buscar(0)
        ' Only a selected current cell counts; with no rows CurrentCell is Nothing, and the header
        ' boxes stay empty from Inicia_campos.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                TxtIdRec.Text = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNombre.Text = DGVBuscar.Item("NombreRec", DGVBuscar.CurrentCell.RowIndex).Value
                TxtUnidad.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
            End If
        End If
    End Sub

    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs)
        Buscar(0)
    End Sub

    Private Sub ButtonImprimir_Click(sender As System.Object, e As System.EventArgs)
        Imprimir()
    End Sub

    Private Sub Grilla_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grillak.InitializeLayout
        ' Cleared first because Buscar reassigns Grillak.DataSource on each reload, so each layout
        ' pass would otherwise add a second summary with the same key.
        e.Layout.Bands(0).Summaries.Clear()
        Dim oColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
        For Each oColumn In e.Layout.Bands(0).Columns
            ' Only numeric columns at index 9 or 10 get a Sum footer; the format shows 1234.5 as
            ' "1,234.50", where the 0 after # forces two decimals.
            If ((oColumn.DataType Is GetType(Int32) OrElse oColumn.DataType Is GetType(Double) OrElse oColumn.DataType Is GetType(Decimal)) OrElse oColumn.DataType Is GetType(Int64)) And (oColumn.Index = 10 Or oColumn.Index = 9) Then
                e.Layout.Bands(0).Summaries.Add(oColumn.Key, Infragistics.Win.UltraWinGrid.SummaryType.Sum, oColumn)
                e.Layout.Bands(0).SummaryFooterCaption = "Totales"
                e.Layout.Bands(0).Summaries.Item(oColumn.Key).DisplayFormat = "{0:#,##0.#0}"
                e.Layout.Bands(0).Summaries.Item(oColumn.Key).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                oColumn.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            oColumn.Hidden = False
            oColumn.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Next
        ' Widths are fitted while every column is still visible, before the hiding by index below.
        e.Layout.PerformAutoResizeColumns(True, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows)
        ' Hiding and ordering go by column index, so these lines depend on the column order
        ' returned by TORVEREX_BodMovtosKardex_Ver.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns(1).Hidden = True
        e.Layout.Bands(0).Columns(2).Hidden = True
        e.Layout.Bands(0).Columns(3).Hidden = True
        e.Layout.Bands(0).Columns(4).Hidden = True
        e.Layout.Bands(0).Columns(6).Hidden = True
        e.Layout.Bands(0).Columns(8).Hidden = True
        e.Layout.Bands(0).Columns(6).Hidden = True
        e.Layout.Bands(0).Columns(7).Hidden = True
        ' The visible order becomes 9, 10, 11, 12, 5, 14, 13, with column 5 captioned Proveedor
        ' and column 14 captioned Fecha.
        e.Layout.Bands(0).Columns(9).Header.VisiblePosition = 0
        e.Layout.Bands(0).Columns(10).Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns(11).Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns(12).Header.VisiblePosition = 3
        e.Layout.Bands(0).Columns(5).Header.VisiblePosition = 4
        e.Layout.Bands(0).Columns(5).Header.Caption = "Proveedor"
        e.Layout.Bands(0).Columns(14).Header.VisiblePosition = 5
        e.Layout.Bands(0).Columns(14).Header.Caption = "Fecha"
        e.Layout.Bands(0).Columns(13).Header.VisiblePosition = 6
    End Sub

#Region "TODO SOBRE SQL"

    ''' <summary>
    ''' When n is 1, TORVEREX_Rehace_RecursosBodega runs first for the whole client, company and site.
    ''' When n is 0, the current data is only read.
    ''' </summary>
    Private Sub Buscar(ByVal n As Integer)
        ' Opens the shared Conn, which Cierra_Coneccion closes before Suma_Totales opens it again
        ' for its own query.
        Abre_Coneccion(False)
        Dim sCm_s As String
        If n = 1 Then
            Dim cm As New SqlClient.SqlCommand
            cm.CommandText = String.Format("exec TORVEREX_Rehace_RecursosBodega @Cliente, @Empresa, @Obra")
            ' Appending "" turns a Nothing global into an empty string, so the parameter gets ""
            ' rather than a null value.
            cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            cm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
            cm.Connection = Conn
            cm.ExecuteNonQuery()
        End If

        sCm_s = "exec TORVEREX_BodMovtosKardex_Ver @Cliente, @Empresa, @Obra, @Bodega, @IdRec"
        Dim sDa As New SqlClient.SqlDataAdapter(sCm_s, Conn)
        sDa.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        sDa.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        sDa.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        sDa.SelectCommand.Parameters.AddWithValue("@Bodega", xbodega & "")
        sDa.SelectCommand.Parameters.AddWithValue("@IdRec", xidrec & "")
        Dim sBs As New BindingSource
        Dim sDt As New DataTable
        sDa.Fill(sDt)
        sBs.DataSource = sDt
        ' DGVBuscar gets the DataTable itself here and is rebound to the BindingSource only when
        ' KeyBuscar is set, so that its current row follows sBs.Position.
        DGVBuscar.DataSource = sBs.DataSource
        Grillak.DataSource = sBs.DataSource
        Cierra_Coneccion()

        If KeyBuscar <> "" Then
            ' Find returns -1 when no row matches, so the grid scrolls only for r >= 0.
            Dim r As Integer = sBs.Find("IdRec", KeyBuscar)
            sBs.Position = r
            DGVBuscar.DataSource = sBs
            If r >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = r
            End If
        End If
        ' Runs after the connection is closed, because Suma_Totales opens and closes it itself.
        Suma_Totales()
    End Sub

    Private Sub Suma_Totales()
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_BodMovtosKardex_Totales @Cliente, @Empresa, @Obra, @Bodega, @IdRec")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        cmd.Parameters.AddWithValue("@Bodega", xbodega & "")
        cmd.Parameters.AddWithValue("@IdRec", xidrec & "")
        cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        ' Only the first row is read; if there is none, the boxes keep their previous text. Each
        ' null becomes 0, and the text is then parsed by CDbl and reformatted as N2, so 1500.5
        ' shows as "1,500.50" under a culture with comma grouping.
        If dr.Read() Then
            TxtEntraCantidad.Text = IIf(DBNull.Value.Equals(dr("Entra")), 0, dr("Entra"))
            TxtSaleCantidad.Text = IIf(DBNull.Value.Equals(dr("Sale")), 0, dr("Sale"))
            TxtEntraCantidad.Text = CDbl(TxtEntraCantidad.Text).ToString("N2")
            TxtSaleCantidad.Text = CDbl(TxtSaleCantidad.Text).ToString("N2")
            TxtEntraTotal.Text = IIf(DBNull.Value.Equals(dr("EntraTotal")), 0, dr("EntraTotal"))
            TxtSaleTotal.Text = IIf(DBNull.Value.Equals(dr("SaleTotal")), 0, dr("SaleTotal"))
            TxtEntraTotal.Text = CDbl(TxtEntraTotal.Text).ToString("N2")
            TxtSaleTotal.Text = CDbl(TxtSaleTotal.Text).ToString("N2")
            TxtSaldoCantidad.Text = IIf(DBNull.Value.Equals(dr("SaldoCantidad")), 0, dr("SaldoCantidad"))
            TxtSaldoTotal.Text = IIf(DBNull.Value.Equals(dr("SaldoTotal")), 0, dr("SaldoTotal"))
            TxtSaldoCantidad.Text = CDbl(TxtSaldoCantidad.Text).ToString("N2")
            TxtSaldoTotal.Text = CDbl(TxtSaldoTotal.Text).ToString("N2")
            TxtPrecPromPondAct.Text = IIf(DBNull.Value.Equals(dr("Precio")), 0, dr("Precio"))
            TxtPrecPromPondAct.Text = CDbl(TxtPrecPromPondAct.Text).ToString("N2")
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Imprimir()
        ' Loads Lis_RecursosKardex.rpt from VELTEVIK_RutaInformes, logs each table on with the
        ' program's connection settings, passes the same five keys as Buscar, and shows the report
        ' modally in FormInformes.
        Dim Rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim mForm As New FormInformes
        Rpt.Load(VELTEVIK_RutaInformes & "\Lis_RecursosKardex.rpt")
        Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim crTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnInfo As CrystalDecisions.Shared.ConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo
        Dim myTableInfo As CrystalDecisions.Shared.TableLogOnInfo
        ' The same ConnectionInfo object is filled and applied to every table in the report.
        For Each crTable In Rpt.Database.Tables
            myConnInfo.ServerName = VELTEVIK_Conn_ftp
            myConnInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnInfo.UserID = VELTEVIK_Conn_usuario
            myConnInfo.Password = VELTEVIK_Conn_clave
            myTableInfo = crTable.LogOnInfo
            myTableInfo.ConnectionInfo = myConnInfo
            crTable.ApplyLogOnInfo(myTableInfo)
            crTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Tables are pointed at VELTEVIK_Conn_bdatos.dbo, whatever database the report was designed
            ' against.
            crTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & crTable.Name
        Next
        ' These names must match the report's parameter names, or SetParameterValue fails.
        Rpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        Rpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        Rpt.SetParameterValue("@Obra", VELTEVIK_Obra)
        Rpt.SetParameterValue("@Bodega", xbodega)
        Rpt.SetParameterValue("@IdRec", xidrec)
        mForm.CrystalReportViewer1.ReportSource = Rpt
        mForm.ShowDialog()
    End Sub

#End Region

#Region "TODOS LOS REGISTROS"

    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtUnidad.Text = ""
        ' Full-row single selection means a selected current cell stands for one whole selected
        ' row, which Load and ButtonDocto_Click check.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub

    Private Sub Inicia_Usuario()

    End Sub

    Private Sub ButtonDocto_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDocto.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                ' The row's Tipo picks which editing form opens, and IdDocto becomes its key in
                ' VELTEVIK_LlaveActual.
                Dim tipodoc As String = DGVBuscar.Item("Tipo", DGVBuscar.CurrentCell.RowIndex).Value
                ' Or does not short-circuit, so BuscadocLATAM runs its query on each click, even
                ' when tipodoc already matches a listed aTipoDoc entry.
                If tipodoc = aTipoDoc(0) Or tipodoc = aTipoDoc(1) Or tipodoc = aTipoDoc(2) Or tipodoc = aTipoDoc(3) Or tipodoc = aTipoDoc(4) Or tipodoc = aTipoDoc(5) Or tipodoc = aTipoDoc(6) Or tipodoc = aTipoDoc(7) Or tipodoc = aTipoDoc(8) Or tipodoc = aTipoDoc(9) Or tipodoc = aTipoDoc(10) Or tipodoc = aTipoDoc(11) Or tipodoc = aTipoDoc(12) Or tipodoc = aTipoDoc(13) Or tipodoc = aTipoDoc(14) Or tipodoc = aTipoDoc(41) Or tipodoc = aTipoDoc(15) Or tipodoc = aTipoDoc(16) Or tipodoc = aTipoDoc(17) Or tipodoc = aTipoDoc(18) Or tipodoc = aTipoDoc(39) Or tipodoc = aTipoDoc(40) Or BuscadocLATAM(tipodoc) Then
                    ' Chile opens FormECompraDoc. Every other VELTEVIK_Pais value opens
                    ' FormECompraDocM.
                    If VELTEVIK_Pais = "Chile" Then
                        Dim mForm As New FormECompraDoc
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar.Item("IdDocto", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = tipodoc
                        mForm.ShowDialog()
                    Else
                        Dim mForm As New FormECompraDocM
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar.Item("IdDocto", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = tipodoc
                        mForm.ShowDialog()
                    End If
                ElseIf tipodoc = aTipoBod(3) Or tipodoc = aTipoBod(4) Or tipodoc = aTipoBod(5) Or tipodoc = aTipoBod(6) Or tipodoc = aTipoBod(7) Or tipodoc = aTipoBod(8) Or tipodoc = aTipoBod(9) Or tipodoc = aTipoBod(10) Then
                    Dim mForm As New FormEBodSalida
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdDocto", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = tipodoc
                    ' Only this branch clears VELTEVIK_LlaveActual3 before opening its form.
                    VELTEVIK_LlaveActual3 = ""
                    mForm.ShowDialog()
                ElseIf tipodoc = aTipoBod(0) Then
                    Dim mForm As New FormEBodSalidaPComp
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdDocto", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = tipodoc
                    mForm.ShowDialog()
                ElseIf tipodoc = aTipoBod(1) Then
                    Dim mForm As New FormEBodSalidaVUbic
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdDocto", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = tipodoc
                    mForm.ShowDialog()
                End If
                ' Refresh after the child form closes. The reload uses xidrec and xbodega, which
                ' were captured at load, so the VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2 values set
                ' above do not change which resource is listed.
                Buscar(0)
            Else
                ' Reached when the current cell is not selected.
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            ' Reached when the grid has no current cell, for example when it has no rows.
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonImprimir_Click_1(sender As System.Object, e As System.EventArgs) Handles ButtonImprimir.Click
        ' The ButtonImprimir button exports Grillak to a file through ExportarExcel.
        ExportarExcel()
    End Sub

    Private Sub BtnVerDetalle_Click(sender As System.Object, e As System.EventArgs) Handles BtnVerDetalle.Click
        Dim mForm As New FormGRecursosStockDetalle
        ' Overwrites the shared key with this form's resource, which is why Load kept its own copy
        ' in xidrec.
        VELTEVIK_LlaveActual = xidrec
        mForm.ShowDialog()
    End Sub

    Private Sub ExportarExcel()
        ' Resetting the name first means a cancelled dialog leaves it empty, and nothing is
        ' exported.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Me.Exportador.Export(Me.Grillak, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when Admin_TipoDoc has a row for this type and VELTEVIK_Pais whose Libro is
    ''' "LC" or "BO" (with text comparison, "bo" also matches). With no row it returns False. The If
    ''' gives 1 or 0, which becomes True or False when stored in b.
    ''' </summary>
    Private Function BuscadocLATAM(ByVal tipodoc As String)
        Dim b As Boolean = False
        Abre_Coneccion(False)
        Dim cm As New SqlClient.SqlCommand
        cm.CommandText = String.Format("SELECT Libro FROM dbo.Admin_TipoDoc WHERE TipoDoc = @TipoDoc and Pais = @Pais")
        cm.Parameters.AddWithValue("@TipoDoc", tipodoc & "")
        cm.Parameters.AddWithValue("@Pais", VELTEVIK_Pais & "")
        cm.Connection = Conn
        Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
        If dr.Read() Then
            b = If(dr("Libro").ToString = "LC" Or dr("Libro").ToString = "BO", 1, 0)
        End If
        dr.Close()
        Cierra_Coneccion()
        Return b
    End Function

#End Region

End Class
