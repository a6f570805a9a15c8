' Lists and prints payment analysis for one ledger account of the current client, company and
' year. The account, classifier, Rut, CResultado, type and start date are the filters, and they
' are collected through lookup dialogs or typed in. Lookup dialogs are opened modally and hand
' back their choice through the shared VELTEVIK_varstr1/VELTEVIK_varstr2 globals, which are
' cleared beforehand. Buscar fills the grid from a stored procedure, while ButtonImprimir sends
' the same filters to a Crystal report. The account's id is kept in widctacont for the classifier
' dialog, and KeyBuscar lets a reload return to the row the user was working on.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Public Class FormInfContPagos

    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' Set from the idctacont column whenever an account lookup finds a row, and reset to 0 when it
    ''' finds none; ButtonAyudaClasificador passes it on through VELTEVIK_LlaveActual.
    ''' </summary>
    Public widctacont As Long

    Private Sub FormInfContPagos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub
    Private Sub FormInfContPagos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormInfContPagos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        TxtAno.Text = Year(VELTEVIK_Fecha)
        widctacont = 0

        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("Todos")
        ComboTipo.Items.Add("Solo pendientes")

        ' Index 1 is "Solo pendientes", so the form opens showing pending items only; the text of
        ' the selected item is what the queries receive as @Tipo.
        ComboTipo.SelectedIndex = 1

        ' Both day and month are 01, so the string means the first of January whatever day/month
        ' order the culture uses; for example, a working year of 2023 gives "01-01-2023".
        DTPFechaDesde.Value = CDate("01-01-" & Year(VELTEVIK_Fecha))

    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim rp As New ReportDocument
        Dim f As New FormInformes
        rp.Load(VELTEVIK_RutaInformes + "\Inf_ContPagos1.rpt")

        rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim tab As Table
        Dim ConInfo As New ConnectionInfo
        Dim tloginfo As TableLogOnInfo

        ' Every table in the report gets the application's server, database and credentials, so
        ' the report reads from the configured database rather than from the connection saved in
        ' the .rpt file.
        For Each tab In rp.Database.Tables
            With ConInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            tloginfo = tab.LogOnInfo
            tloginfo.ConnectionInfo = ConInfo
            tab.ApplyLogOnInfo(tloginfo)
            tab.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Qualifies each table with the database and dbo schema; for example, a table named T
            ' in database B becomes "B.dbo.T".
            tab.Location = VELTEVIK_Conn_bdatos & ".dbo." & tab.Name
        Next

        ' These are the same nine parameters Buscar passes to its procedure, except that the text
        ' values are trimmed here and @Ano is passed as a number rather than a string.
        rp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        rp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        rp.SetParameterValue("@Ano", Year(VELTEVIK_Fecha))
        rp.SetParameterValue("@Cuenta", TxtCuenta.Text.Trim)
        rp.SetParameterValue("@Clasificador", TxtClasificador.Text.Trim)
        rp.SetParameterValue("@Rut", TxtRut.Text.Trim)
        rp.SetParameterValue("@Tipo", ComboTipo.Text.Trim)
        rp.SetParameterValue("@FDesde", DTPFechaDesde.Value)
        rp.SetParameterValue("@CResultado", TxtCResultado.Text.Trim)

        f.CrystalReportViewer1.ReportSource = rp

        ' ShowDialog blocks until the viewer is closed, so the report is only closed and disposed
        ' after the user has finished with it.
        f.ShowDialog()
        f.Dispose()
        rp.Close()
        rp.Dispose()

    End Sub


    Private Sub ButtonAyudaCuenta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim F As New FormEPlanCuenta
        ' The dialog returns its selection through VELTEVIK_varstr1 and VELTEVIK_varstr2. Clearing them
        ' first keeps values from an earlier dialog from being read back.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2

        ' Reloads the name and widctacont from the database for the chosen code; if the dialog
        ' returned nothing, TxtCuenta is empty and Carga_Cuenta does nothing, leaving widctacont
        ' at its previous value.
        Carga_Cuenta()

    End Sub
    ''' <summary>
    ''' Looks up TxtCuenta in the chart of accounts for the client, company and year of
    ''' VELTEVIK_Fecha, using the shared Conn opened by Abre_Coneccion. A found row fills the
    ''' account name and widctacont. No row clears the name and sets widctacont to 0. An empty code
    ''' skips the query and the reset altogether.
    ''' </summary>
    Private Sub Carga_Cuenta()

        If TxtCuenta.Text <> "" Then

            Abre_Coneccion(False)

            Dim Cons As New SqlCommand

            Cons.CommandText = "exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Ano, @Cuenta"
            Cons.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cons.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cons.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            Cons.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
            Cons.Connection = Conn
            Dim Rec As SqlDataReader
            Rec = Cons.ExecuteReader()

            If Rec.Read Then
                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(Rec.Item("Nombre")), "", Rec.Item("Nombre"))
                widctacont = IIf(DBNull.Value.Equals(Rec.Item("idctacont")), "", Rec.Item("idctacont"))


            Else
                TxtNombreCuenta.Text = ""
                widctacont = 0

            End If

            Rec.Close()

            Cierra_Coneccion()

        End If

    End Sub
    Private Sub ButtonAyudaRut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaRut.Click

        Dim f As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        ' The current Rut is passed to the person dialog through VELTEVIK_LlaveActual3.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        f.ShowDialog()
        ' Both boxes are overwritten from the cleared globals, so closing the dialog without a
        ' choice leaves the Rut and name empty.
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2

    End Sub
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus

        If TxtRut.Text <> "" Then
            ' The typed Rut is replaced by ChequeaRut's result before it is used as the lookup key
            ' and shown back to the user.
            TxtRut.Text = ChequeaRut(TxtRut.Text)
            Abre_Coneccion(False)

            Dim Cons As New SqlCommand
            ' The empty literal fills the procedure's third argument, so the person is found by
            ' client, company and Rut only.
            Cons.CommandText = "exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut"
            Cons.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cons.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cons.Parameters.AddWithValue("@Rut", TxtRut.Text)
            Cons.Connection = Conn
            Dim Rec As SqlDataReader
            Rec = Cons.ExecuteReader()
            If Rec.Read Then
                TxtNombre.Text = IIf(DBNull.Value.Equals(Rec.Item("Nombre")), "", Rec.Item("Nombre"))
            Else
                TxtNombre.Text = ""
            End If
            Rec.Close()
            Cierra_Coneccion()
        End If
    End Sub
    Private Sub TxtCorrelativo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCorrelativo.LostFocus
        ' Val gives 0 for empty or non-numeric text such as "" or "abc", so no lookup runs;
        ' "12abc" gives 12 and runs it, but the raw text is what is sent as @Correlativo.
        If Val(TxtCorrelativo.Text) <> 0 Then
            Abre_Coneccion(False)

            Dim Cons As New SqlCommand

            Cons.CommandText = "exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente, @Empresa, @Ano, @Correlativo"
            Cons.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cons.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cons.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            Cons.Parameters.AddWithValue("@Correlativo", TxtCorrelativo.Text)
            Cons.Connection = Conn
            Dim Rec As SqlDataReader
            Rec = Cons.ExecuteReader()

            ' A correlative resolves to the account code as well as its name and id, which fills
            ' TxtCuenta in the same way as choosing it from a dialog.
            If Rec.Read Then
                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(Rec.Item("Nombre")), "", Rec.Item("Nombre"))
                TxtCuenta.Text = IIf(DBNull.Value.Equals(Rec.Item("Cuenta")), "", Rec.Item("Cuenta"))
                widctacont = IIf(DBNull.Value.Equals(Rec.Item("idctacont")), "", Rec.Item("idctacont"))

            Else
                TxtNombreCuenta.Text = ""
                TxtCuenta.Text = ""
                widctacont = 0
            End If

            Rec.Close()

            Cierra_Coneccion()

        End If
    End Sub
    Private Sub ButtonAyudaClasificador_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaClasificador.Click
        Dim F As New FormEPlanCtaClasif
        VELTEVIK_AccionActual = "Seleccionar"
        ' The classifier dialog receives the current account id, which is 0 when no account has
        ' been resolved.
        VELTEVIK_LlaveActual = widctacont
        F.ShowDialog()
    End Sub
    Private Sub TxtCuenta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuenta.LostFocus
        ' Leaving the account box re-resolves the code, so a typed code gets its name and
        ' widctacont just as a dialog choice does.
        Carga_Cuenta()

    End Sub
    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim F As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2

        Carga_Cuenta()

    End Sub
    Private Sub ButtonAyudaCResultado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim F As New FormBGlosas2
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        TxtCResultado.Text = VELTEVIK_varstr1

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Buscar()
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub


    ''' <summary>
    ''' Runs the payment analysis into the grid. It needs an account code; without one it returns
    ''' before touching the connection or the grid.
    ''' </summary>
    Private Sub Buscar()

        If TxtCuenta.Text = "" Then Exit Sub

        Abre_Coneccion(False)

        Dim Sql As String

        ' Sent as command text without EXEC, which SQL Server accepts because the procedure name
        ' is the first statement of the batch.
        Sql = "TORVEREX_contAnalisisCuenta_Ver_Pagos @Cliente, @Empresa, @Ano, @Cuenta, @Clasificador, @Rut, @Tipo, @FDesde, @CResultado"

        Dim Da As New SqlDataAdapter(Sql, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Da.SelectCommand.Parameters.AddWithValue("@Ano", CStr(Year(VELTEVIK_Fecha)))
        Da.SelectCommand.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
        Da.SelectCommand.Parameters.AddWithValue("@Clasificador", TxtClasificador.Text)
        Da.SelectCommand.Parameters.AddWithValue("@Rut", TxtRut.Text)
        Da.SelectCommand.Parameters.AddWithValue("@Tipo", ComboTipo.Text)
        Da.SelectCommand.Parameters.AddWithValue("@FDesde", DTPFechaDesde.Value)
        Da.SelectCommand.Parameters.AddWithValue("@CResultado", TxtCResultado.Text)
        Dim bs As New BindingSource
        Dim Dt As New DataTable
        Dim i As Integer

        ' CommandTimeout is in seconds, so the query may run for well over an hour before it is
        ' abandoned.
        Da.SelectCommand.CommandTimeout = 5000

        Me.Cursor = Cursors.WaitCursor

        Try
            Da.Fill(Dt)

            bs.DataSource = Nothing

            ' The procedure returns columns 18-23 that carry header dates for columns 12-17.
            ' Column k+6 of the first row names column k as dd/MM/yyyy. Only the first row is
            ' read, and a value that is not a date leaves the original column name in place.
            If Dt.Rows.Count > 0 Then

                If IsDate(Dt.Rows(0)(18).ToString) = True Then
                    Dt.Columns(12).ColumnName = CDate(Dt.Rows(0)(18).ToString).ToString("dd/MM/yyyy")
                End If

                If IsDate(Dt.Rows(0)(19).ToString) = True Then
                    Dt.Columns(13).ColumnName = CDate(Dt.Rows(0)(19).ToString).ToString("dd/MM/yyyy")
                End If

                If IsDate(Dt.Rows(0)(20).ToString) = True Then
                    Dt.Columns(14).ColumnName = CDate(Dt.Rows(0)(20).ToString).ToString("dd/MM/yyyy")
                End If

                If IsDate(Dt.Rows(0)(21).ToString) = True Then
                    Dt.Columns(15).ColumnName = CDate(Dt.Rows(0)(21).ToString).ToString("dd/MM/yyyy")
                End If

                If IsDate(Dt.Rows(0)(22).ToString) = True Then
                    Dt.Columns(16).ColumnName = CDate(Dt.Rows(0)(22).ToString).ToString("dd/MM/yyyy")
                End If

                If IsDate(Dt.Rows(0)(23).ToString) = True Then
                    Dt.Columns(17).ColumnName = CDate(Dt.Rows(0)(23).ToString).ToString("dd/MM/yyyy")
                End If

                ' Removing index 18 six times works because each removal shifts the next column
                ' into position 18, which drops the original columns 18 through 23.
                For i = 1 To 6
                    Dt.Columns.RemoveAt(18)
                Next

                bs.DataSource = Dt
            End If

        Catch ex As Exception
            ' On failure the message is shown and execution continues, so the connection is still
            ' closed and the grid is bound to Nothing, leaving it empty.
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        dtAnccho = Calcula_Ancho()

        ' bs.DataSource stays Nothing when no rows came back, so the grid is cleared rather than
        ' keeping the previous results.
        Grilla.DataSource = bs.DataSource

        ' After a reload, the row whose IdDet equals KeyBuscar is made active again.
        If KeyBuscar <> "" AndAlso bs.DataSource IsNot Nothing Then
            Dim fila As Integer
            ' Find returns -1 when no row has that IdDet, in which case the position is left
            ' unchanged.
            fila = bs.Find("IdDet", KeyBuscar)
            If fila >= 0 Then
                bs.Position = fila
                Grilla.Rows(fila).Cells("NroDoc").Activate()
            End If

        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private dtAnccho As DataTable
    Private Function Calcula_Ancho() As DataTable
        Dim dt As New DataTable
        Return dt
    End Function
    Public KeyBuscar As String

    ''' <summary>
    ''' Runs when the grid is bound. Summaries are cleared first so that each reload does not add a
    ''' second set of totals.
    ''' </summary>
    Private Sub Grilla_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla.InitializeLayout
        e.Layout.Bands(0).Summaries.Clear()

        Dim cla As ColumnEnumerator = e.Layout.Bands(0).Columns.GetEnumerator
        While cla.MoveNext
            Dim column As Infragistics.Win.UltraWinGrid.UltraGridColumn = cla.Current


            ' Only numeric columns past index 4 are totalled and formatted; for example, 1234567.8
            ' displays as 1,234,568, using the current culture's group separator.
            If (column.DataType Is GetType(Integer) OrElse column.DataType Is GetType(Double) OrElse column.DataType Is GetType(Decimal) OrElse (column.DataType Is GetType(Long))) And column.Index > 4 Then
                e.Layout.Bands(0).Summaries.Add(column.Key, SummaryType.Sum, column)
                e.Layout.Bands(0).SummaryFooterCaption = "Totales"
                e.Layout.Bands(0).Summaries(column.Key).DisplayFormat = "{0:#,##0.#0}"
                e.Layout.Bands(0).Summaries(column.Key).DisplayFormat = "{0:#,##0}"
                e.Layout.Bands(0).Summaries(column.Key).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                column.Format = "#,##0"
                column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            column.Hidden = False

            ' Column 9 is made editable here, and every column can be filtered.
            If column.Index = 9 Then column.CellActivation = Activation.AllowEdit
            column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        End While

        e.Layout.Bands(0).Columns(0).MinWidth = 80
        e.Layout.Bands(0).Columns(2).MinWidth = 150
        e.Layout.Bands(0).Columns(3).MinWidth = 80

        'AQUI SE INDICA EL TIPO DE ANCHO
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

        ' Widths are fitted to the visible rows after the minimum widths are set, and the last
        ' column stretches to fill the remaining space.
        e.Layout.PerformAutoResizeColumns(True, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows)
    End Sub
    Private Sub ExportarExcel()

        ' Clearing the name first means that cancelling the dialog leaves it empty, so nothing is
        ' exported.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()

        If SaveFile.FileName <> "" Then
            ' Exports the grid as it is displayed, including the renamed date headers.
            Exportador.Export(Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If

    End Sub

    Private Sub Grilla_AfterCellUpdate(ByVal sender As Object, ByVal e As CellEventArgs) Handles Grilla.AfterCellUpdate

        ' After an edit in column 3, the active row's IdDet is kept in KeyBuscar and Buscar
        ' reloads the grid, then returns to that row.
        If e.Cell.Column.Index = 3 Then
            If IsNothing(Grilla.ActiveCell) = False Then
                KeyBuscar = Grilla.ActiveRow.Cells("IdDet").Value
                Try
                    Buscar()

                Catch ex As Exception
                    MsgBox(ex.ToString)

                End Try

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        End If

    End Sub

End Class
