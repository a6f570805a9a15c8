' Drives the lookups and grid actions of an accounting report screen. It fills account fields from
' a correlative number or from pick-list dialogs, and its results grid either opens movement
' editors or hands a row back to a calling screen. Document type and number edits in that grid are
' saved to the database, and export goes to Excel through a second grid. Dialogs exchange data
' with this form only through the shared VELTEVIK_ globals: a handler clears the ones it will
' read, sets the action and key, shows the dialog modally, then copies the globals into its
' fields. Each database call sits between Abre_Coneccion and Cierra_Coneccion, and Option Compare
' Text makes string checks such as the MOD_AccionActual tests ignore case.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Shared

Partial Public Class FormInfContCtasCorrP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a lookup only when Val gives a nonzero number, so blank, "0" or non-numeric text leaves
    ''' the fields as they are. The search uses the current client and company (an empty string when
    ''' either is Nothing) and the year of VELTEVIK_Fecha.
    ''' </summary>
    Private Sub TxtCorrelativo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCorrelativo.LostFocus
        If Val(TxtCorrelativo.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim Comm As New SqlClient.SqlCommand()
            Comm.CommandText = "exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente,@Empresa,@Anio,@Correlativo"
            Comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Comm.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            Comm.Parameters.AddWithValue("@Correlativo", TxtCorrelativo.Text)
            Comm.Connection = Conn
            Dim dr As SqlClient.SqlDataReader
            dr = Comm.ExecuteReader

            ' Only the first returned row is used. A match fills the name, the account code and
            ' widctacont, which ButtonAyudaClasificador later passes as the dialog key. No match
            ' blanks both fields and sets the id to zero.
            If dr.Read Then
                TxtNombreCuenta.Text = (IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre")))
                TxtCuenta.Text = IIf(DBNull.Value.Equals(dr.Item("Cuenta")), "", dr.Item("Cuenta"))
                widctacont = IIf(DBNull.Value.Equals(dr.Item("idctacont")), "", dr.Item("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                TxtCuenta.Text = ""
                widctacont = 0
            End If
            ' The reader is closed before Cierra_Coneccion, so the shared connection is not left
            ' with an open reader.
            dr.Close()

            Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' The classifier list depends on the chosen account, because widctacont is passed to the
    ''' dialog as VELTEVIK_LlaveActual, so an empty account code stops here.
    ''' </summary>
    Private Sub ButtonAyudaClasificador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClasificador.Click
        If TxtCuenta.Text = "" Then
            MsgBox("Debe Seleccionar Cuenta Contable")
            Exit Sub
        End If

        Dim ayuda As FormEPlanCtaClasif
        ayuda = New FormEPlanCtaClasif()

        ' Both globals are cleared first, so closing the dialog without choosing writes blanks
        ' into the classifier fields rather than a value left by an earlier dialog.
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr1 = ""

        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = widctacont
        ayuda.ShowDialog()
        TxtClasificador.Text = VELTEVIK_varstr1
        TxtNombreClasificador.Text = VELTEVIK_varstr2
    End Sub
    ''' <summary>
    ''' Leaving the account box always reloads the account through Carga_Cuenta, whether or not the
    ''' text changed.
    ''' </summary>
    Private Sub TxtCuenta_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCuenta.LostFocus
        Carga_Cuenta()
    End Sub
    ''' <summary>
    ''' The account search dialog returns its code and name in VELTEVIK_varstr1 and
    ''' VELTEVIK_varstr2. Carga_Cuenta then runs on the returned code even when the dialog was
    ''' cancelled and the code is empty.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim ayuda As FormBCuentasContables
        ayuda = New FormBCuentasContables()

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ayuda.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2
        Carga_Cuenta()
    End Sub
    ''' <summary>
    ''' MOD_AccionActual picks the search. With "BuscarconCResult" the accounts panel and its button
    ''' are hidden before searching. Any other value does nothing.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        If MOD_AccionActual = "BuscarconCResult" Then
            PanelCuentas.Visible = False
            ButtonVerCC.Visible = False
            BuscarConCresult()
        ElseIf MOD_AccionActual = "Buscar" Then
            Buscar()

        End If

    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Muestra_mov()


    End Sub
    ''' <summary>
    ''' Opens the movement editor only while ButtonSeleccionar is hidden, so in selection mode a
    ''' double-click does nothing. The current cell must exist and be selected. The row's IdMovto
    ''' becomes both the editor key and KeyBuscar.
    ''' </summary>
    Private Sub Muestra_mov()
        If ButtonSeleccionar.Visible = False Then
            Dim ayuda As FormEContMov
            ayuda = New FormEContMov()
            If Not IsNothing(DGVBuscar.CurrentCell) Then
                If DGVBuscar.CurrentCell.Selected Then

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = "Editable"
                    KeyBuscar = DGVBuscar("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value
                    ayuda.ShowDialog()

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the movement editor for a new entry with key zero. Afterwards KeyBuscar takes the
    ''' selected row's detail id (IdMovtoDet), not the movement id that Muestra_mov uses.
    ''' </summary>
    Private Sub ButtonVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVoucher.Click
        Dim ayuda As FormEContMov
        ayuda = New FormEContMov()
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Editable"
        ayuda.ShowDialog()

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                KeyBuscar = DGVBuscar("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Used when this form acts as a selector. It copies the selected row's document fields and
    ''' amount into globals and closes. With no selected cell the form stays open.
    ''' </summary>
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Dim ayuda As FormEContDoc2
        ayuda = New FormEContDoc2()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_varstr5 = DGVBuscar("Rut", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr4 = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varnum2 = DGVBuscar("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varnum3 = DGVBuscar("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                ' Picks the amount handed back to the calling screen. A credit (Haber) becomes
                ' negative and Debe is used only when Haber is zero or below. Example: Haber 500
                ' gives -500, and Haber -20 gives the row's Debe. A zero Haber takes the second
                ' branch and returns the row's Debe.
                If DGVBuscar("Haber", DGVBuscar.CurrentCell.RowIndex).Value > 0 Then
                    VELTEVIK_varnum1 = -DGVBuscar("Haber", DGVBuscar.CurrentCell.RowIndex).Value
                Else
                    VELTEVIK_varnum1 = DGVBuscar("Debe", DGVBuscar.CurrentCell.RowIndex).Value
                End If


                ' The dates and CResultado go back as strings through the VELTEVIK_ globals, which are
                ' the only channel back to the caller.
                VELTEVIK_varstr1 = DGVBuscar("FechaDoc", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr2 = DGVBuscar("FechaVence", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr6 = DGVBuscar("CResultado", DGVBuscar.CurrentCell.RowIndex).Value
                ' Every VELTEVIK_ value must be set before closing, because the calling screen reads
                ' them once this form is gone.
                Me.Close()
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same flow as ButtonAyudaCuentaA1 for the second account field set, but it picks from the
    ''' FormEPlanCuenta list.
    ''' </summary>
    Private Sub ButtonAyudaCuenta1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta1.Click

        Dim ayuda As FormEPlanCuenta
        ayuda = New FormEPlanCuenta()

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ayuda.ShowDialog()
        TxtCuenta1.Text = VELTEVIK_varstr1
        TxtNombreCuenta1.Text = VELTEVIK_varstr2
        Carga_Cuenta1()
    End Sub

    ''' <summary>
    ''' Fills the second account fields from the account search dialog, then reloads them through
    ''' Carga_Cuenta1, even when the returned code is empty.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA1.Click
        Dim ayuda As FormBCuentasContables
        ayuda = New FormBCuentasContables()

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        VELTEVIK_AccionActual = "Seleccionar"
        ayuda.ShowDialog()
        TxtCuenta1.Text = VELTEVIK_varstr1
        TxtNombreCuenta1.Text = VELTEVIK_varstr2
        Carga_Cuenta1()
    End Sub

    Private Sub TxtCuenta1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCuenta1.LostFocus
        Carga_Cuenta1()
    End Sub
    ''' <summary>
    ''' Saves the current row's TipoDoc and NroDoc against its IdMovtoDet through a stored
    ''' procedure. It reads from DGVBuscar.CurrentCell, so it must run while the edited row is
    ''' current. Any exception, including a missing current cell, is shown in a message box.
    ''' </summary>
    Private Sub GrabarCelda()
        Try
            Abre_Coneccion(False)
            Dim Command As New SqlClient.SqlCommand("TORVEREX_contmovtodetalle_GrabarTipoDo", Conn)
            Command.CommandType = CommandType.StoredProcedure

            Dim Param1 As New SqlClient.SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
            Param1.Value = DGVBuscar("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
            Command.Parameters.Add(Param1)

            Dim Param2 As New SqlClient.SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
            Param2.Value = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
            Command.Parameters.Add(Param2)

            Dim Param3 As New SqlClient.SqlParameter("@nrodoc", SqlDbType.BigInt)
            Param3.Value = DGVBuscar("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value
            Command.Parameters.Add(Param3)
            Dim DReader As SqlClient.SqlDataReader
            DReader = Command.ExecuteReader


            Cierra_Coneccion()

        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fires on every cell value change. Edits are saved only when a selected current cell exists,
    ''' and KeyBuscar is updated to that row's detail id first.
    ''' </summary>
    Private Sub DGVBuscar_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                KeyBuscar = DGVBuscar("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
                Dim Fila, Columna As Integer
                Fila = DGVBuscar.CurrentCell.RowIndex
                Columna = DGVBuscar.CurrentCell.ColumnIndex
                ' Columns are chosen by position: only edits in columns 13 and 14 are saved, so
                ' the grid must keep the document type and number columns at those indexes.
                If e.ColumnIndex = 13 Then
                    GrabarCelda()
                ElseIf e.ColumnIndex = 14 Then
                    GrabarCelda()
                End If
                ' Puts the current cell back at the row and column captured before the save, so
                ' focus stays on the edited cell.
                DGVBuscar.CurrentCell = DGVBuscar(Columna, Fila)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the detail editor for the selected row. It passes the detail id, the movement id and
    ''' the row date as its three keys. Without a selected current cell it only shows a warning.
    ''' </summary>
    Private Sub ButtonAlinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAlinea.Click
        Dim ayuda As FormEContMovEdit
        ayuda = New FormEContMovEdit()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVBuscar("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVBuscar("Fecha", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr1 = ""
                VELTEVIK_varnum1 = 0
                ayuda.ShowDialog()
                ' The dialog signals a change by leaving a non-empty VELTEVIK_varstr1 or a nonzero
                ' VELTEVIK_varnum1. Both were reset above so that a stale value is not mistaken for
                ' one.
                If VELTEVIK_varstr1 <> "" Or VELTEVIK_varnum1 <> 0 Then
                    ' Writing these cells raises DGVBuscar_CellValueChanged, which saves them
                    ' through GrabarCelda when they sit at index 13 or 14.
                    DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_varstr1
                    DGVBuscar("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_varnum1
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' The CResultado picker returns a single value in VELTEVIK_varstr1, cleared first so a
    ''' cancelled dialog leaves the box empty.
    ''' </summary>
    Private Sub ButtonAyudaCResultado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim ayuda As FormBGlosas2
        ayuda = New FormBGlosas2()

        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ayuda.ShowDialog()
        TxtCResultado.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' Scans rows in order and stops at the first whose NroDoc equals Val of the search text. It
    ''' selects that row and makes its column 2 the current cell, which brings the row into view.
    ''' Text that is not a number gives 0 and so matches a row numbered 0. Nothing happens when the
    ''' grid has no current cell.
    ''' </summary>
    Private Sub ButtonBuscarNroDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscarNroDoc.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then

            Dim fil As Integer
            For Each row As DataGridViewRow In DGVBuscar.Rows

                If row.Cells("NroDoc").Value = Val(TxtBuscarNroDoc.Text) Then
                    row.Selected = True
                    DGVBuscar.CurrentCell = DGVBuscar(2, fil)
                    Exit Sub
                End If
                ' fil counts the rows already passed, so it equals the matching row's index. For
                ' example, a match in the third row gives fil = 2.
                fil = fil + 1
            Next

        End If
    End Sub

    ''' <summary>
    ''' Muestra_mov sets KeyBuscar to the movement id, and after the dialog closes it is replaced
    ''' here by the row's detail id.
    ''' </summary>
    Private Sub ButtonVerMovimiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerMovimiento.Click
        Muestra_mov()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            KeyBuscar = DGVBuscar("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TxtCorrelativo_LostFocus for the second account set. It fills TxtCuenta1,
    ''' TxtNombreCuenta1 and widctacont1 from the same procedure.
    ''' </summary>
    Private Sub TxtCorrelativo1_LostFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCorrelativo1.LostFocus
        If Val(TxtCorrelativo1.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim Comm As New SqlClient.SqlCommand()
            Comm.CommandText = "exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente,@Empresa,@Anio,@Correlativo"
            Comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Comm.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            Comm.Parameters.AddWithValue("@Correlativo", TxtCorrelativo1.Text)
            Comm.Connection = Conn
            Dim dr As SqlClient.SqlDataReader
            dr = Comm.ExecuteReader

            If dr.Read Then
                TxtNombreCuenta1.Text = (IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre")))
                TxtCuenta1.Text = IIf(DBNull.Value.Equals(dr.Item("Cuenta")), "", dr.Item("Cuenta"))
                widctacont1 = IIf(DBNull.Value.Equals(dr.Item("idctacont")), "", dr.Item("idctacont"))
            Else
                TxtNombreCuenta1.Text = ""
                TxtCuenta1.Text = ""
                widctacont1 = 0
            End If
            dr.Close()

            Cierra_Coneccion()
        End If
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub

    ''' <summary>
    ''' The file name is cleared before the dialog, so a cancel leaves it empty and skips the
    ''' export. The table is exported by binding dtexp to the Infragistics grid Grilla and passing
    ''' that grid to Exportador. The totals and hidden columns set in Grilla_InitializeLayout
    ''' therefore shape the file. The cursor is reset in Finally even when export fails.
    ''' </summary>
    Private Sub ExportarExcel()
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Grilla.DataSource = dtexp
                Exportador.Export(Grilla, SaveFile.FileName)
                MsgBox("Exportacion completa")
            Catch ex As Exception
                MsgBox("No es posible exportar registros , contacte Soporte.")
                MsgBox(ex.ToString)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid footer from scratch. It adds a Sum total for each integer, Double or
    ''' Decimal column past index 4, using the "{0:#,##0.#0}" format, so 1234.5 shows as 1,234.50.
    ''' The bound table needs at least 29 columns, since indexes up to 28 are fixed or hidden by
    ''' position.
    ''' </summary>
    Private Sub Grilla_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla.InitializeLayout
        e.Layout.Bands(0).Summaries.Clear()
        For Each columna As UltraGridColumn In e.Layout.Bands(0).Columns
            ' Columns 0 to 4 never get a total even when numeric: a Decimal column at index 3 is
            ' skipped, while one at index 6 is summed and right-aligned.
            If ((columna.DataType Is GetType(System.Int32) OrElse columna.DataType Is GetType(System.Double) OrElse columna.DataType Is GetType(System.Decimal)) OrElse columna.DataType Is GetType(System.Int64)) And columna.Index > 4 Then
                e.Layout.Bands(0).Summaries.Add(columna.Key, SummaryType.Sum, columna)
                e.Layout.Bands(0).SummaryFooterCaption = "Totales"
                e.Layout.Bands(0).Summaries(columna.Key).DisplayFormat = "{0:#,##0.#0}"
                e.Layout.Bands(0).Summaries(columna.Key).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                columna.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If
            ' Every column is first made visible and filterable. The hides after the loop then
            ' apply only to the listed indexes.
            columna.Hidden = False
            columna.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Next

        'Congelar columnas
        e.Layout.Bands(0).Columns(0).Header.Fixed = True
        e.Layout.Bands(0).Columns(1).Header.Fixed = True
        e.Layout.Bands(0).Columns(2).Header.Fixed = True
        e.Layout.Bands(0).Columns(3).Header.Fixed = True
        e.Layout.Bands(0).Columns(4).Header.Fixed = True
        e.Layout.Bands(0).Columns(5).Header.Fixed = True
        e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
        ' Widths are sized from the rows currently visible, and the last column stretches to fill
        ' the grid.
        e.Layout.PerformAutoResizeColumns(True, PerformAutoSizeType.VisibleRows)
        ' Columns 0, 1 and 5 are frozen above and then hidden, so only columns 2 to 4 stay pinned
        ' on screen.
        e.Layout.Bands(0).Columns.Item(0).Hidden = True
        e.Layout.Bands(0).Columns.Item(1).Hidden = True
        e.Layout.Bands(0).Columns.Item(5).Hidden = True
        e.Layout.Bands(0).Columns.Item(10).Hidden = True
        e.Layout.Bands(0).Columns.Item(22).Hidden = True
        e.Layout.Bands(0).Columns.Item(23).Hidden = True
        e.Layout.Bands(0).Columns.Item(24).Hidden = True
        e.Layout.Bands(0).Columns.Item(25).Hidden = True
        e.Layout.Bands(0).Columns.Item(26).Hidden = True
        e.Layout.Bands(0).Columns.Item(27).Hidden = True
        e.Layout.Bands(0).Columns.Item(28).Hidden = True

    End Sub
    ''' <summary>
    ''' Totals Debe and Haber over every row of DGVBuscar as Double and writes them to the two
    ''' summary boxes.
    ''' </summary>
    Private Sub Suma_Informe()
        Dim sumadebe As Double = 0
        Dim sumahaber As Double = 0
        For Each row As DataGridViewRow In DGVBuscar.Rows
            sumadebe += row.Cells("Debe").Value
            sumahaber += row.Cells("Haber").Value
        Next
        ' VELTEVIK_DecimalesMoneda sets the decimals, and separators follow the current culture. With 2
        ' decimals, 1234.5 shows as 1,234.50.
        TxtSumaDebe.Text = sumadebe.ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtSumaHaber.Text = sumahaber.ToString("N" & VELTEVIK_DecimalesMoneda)

    End Sub

    ''' <summary>
    ''' Formats the Debe, Haber, TotalDebe and TotalHaber columns by name with
    ''' VELTEVIK_DecimalesMoneda decimals. With 0 decimals, 1500 shows as 1,500. Setting
    ''' FormattingApplied keeps the grid from formatting the value again. A value that cannot
    ''' convert raises an exception that is caught and ignored, so the cell keeps its default
    ''' display.
    ''' </summary>
    Private Sub DGVBuscar_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVBuscar.CellFormatting
        Dim NombreColumna As String = DGVBuscar.Columns(e.ColumnIndex).Name
        Try
            If NombreColumna = "Debe" Or NombreColumna = "Haber" Or NombreColumna = "TotalDebe" Or NombreColumna = "TotalHaber" Then
                If Not IsDBNull(e.Value) Or e.Value.ToString <> "" Then
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)

                    e.FormattingApplied = True
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PanelCuentas.Visible = False
    End Sub

    ''' <summary>
    ''' The accounts panel opens only when DGVCuentasC has rows, so an empty result never shows a
    ''' blank panel.
    ''' </summary>
    Private Sub ButtonVerCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerCC.Click
        If DGVCuentasC.Rows.Count <> 0 Then
            PanelCuentas.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Same export path as ExportarExcel, but it binds dtexpCtas to Grilla. Grilla stays bound to
    ''' that table after the export.
    ''' </summary>
    Private Sub uttonExportarCtasDeuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uttonExportarCtasDeuda.Click
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Grilla.DataSource = dtexpCtas
                Exportador.Export(Grilla, SaveFile.FileName)
                MsgBox("Exportacion completa")
            Catch ex As Exception
                MsgBox("No es posible exportar registros , contacte Soporte.")
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub


    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click

    End Sub

    Private Sub PanelCuentas_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelCuentas.Paint

    End Sub
    Private Sub DGVCuentasC_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCuentasC.CellContentClick

    End Sub
End Class
