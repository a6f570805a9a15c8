' Shows a read-only detail grid for the currently selected key, which is copied into xidrec on
' load. The form runs a stored procedure with the client, company, site and that key, then binds
' the resulting table to the grid through a BindingSource. If KeyBuscar was set before the form
' loads, the grid's current row moves to the first row whose IdRec equals it. The grid's layout
' handler sizes the columns and renames headers by position, and a button exports the grid to an
' Excel file the user picks.
Option Compare Text
Public Class FormGRecursosStockDetalle
    Public KeyBuscar As String
    Public xidrec As String

    Private Sub FormERemImpUnico_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormGRecursosStockDetalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' xidrec must be set before CargarGrilla runs, because the @IdRec parameter is read from
        ' it.
        xidrec = VELTEVIK_LlaveActual

        CargarGrilla()
        Grilla.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False


    End Sub

    Private Sub CargarGrilla()

        Dim sql As String
        Dim nRow As String

        Abre_Coneccion(False)

        nRow = Nothing
        sql = "exec TORVEREX_Rehace_PrecioRecursoDetalle @Cliente, @Empresa, @Obra, @IdRec"

        Dim da As New SqlClient.SqlDataAdapter(sql, Conn)
        ' If(x, "") sends an empty string whenever a global is Nothing, so every parameter carries
        ' a value.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@IdRec", If(xidrec, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable

        Try
            da.Fill(dt)
            bs.DataSource = dt
            Grilla.DataSource = bs
        Finally
            ' Finally closes the connection even when Fill throws, and the exception still leaves
            ' Load.
            Cierra_Coneccion()
        End Try

        If KeyBuscar <> "" Then
            Dim recordIndex As Integer
            ' Find returns -1 when no row has an IdRec equal to KeyBuscar.
            recordIndex = bs.Find("IdRec", KeyBuscar)
            bs.Position = recordIndex
        End If

    End Sub

    Private Sub BtnExportaExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportaExcel.Click
        ExportarExcel()
    End Sub

    Private Sub ExportarExcel()

        SaveFile.FileName = ""
        SaveFile.Filter = "Libro de Excel 97-2003|*.xls|Libro de Excel|*.xlsx"
        SaveFile.ShowDialog()
        ' FileName was cleared just above, so cancelling the dialog leaves it empty and nothing is
        ' exported.
        If SaveFile.FileName <> "" Then
            Exportador.Export(Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
    End Sub

    Private Sub Grilla_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla.InitializeLayout
        ' Column widths are fitted only to the rows currently visible.
        e.Layout.PerformAutoResizeColumns(True, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows)
        ' Columns are addressed by index, so these captions depend on the column order the stored
        ' procedure returns.
        e.Layout.Bands(0).Columns(2).Header.Caption = "Razon Social"
        e.Layout.Bands(0).Columns(3).Header.Caption = "Tipo"
        e.Layout.Bands(0).Columns(4).Header.Caption = "Nro."


    End Sub

End Class
