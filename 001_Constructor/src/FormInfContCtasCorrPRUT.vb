' Runs one stored-procedure report over one or two accounts, a date range, a result code and an
' all/pending filter, and shows the rows in a standard grid and in an Infragistics grid that can
' be exported to a file. Load copies the caller's keys from the VELTEVIK_ globals into the header
' fields, resolves the account name and id, sets default filters and, when the caller passed
' "Lleno", runs the search at once. An account box can be filled by typing a code, by typing a
' correlative number, or by a picker dialog that answers through VELTEVIK_varstr1 and
' VELTEVIK_varstr2; each path ends in a lookup that sets the name and widctacont or widctacont1.
' Every database call opens and closes the shared Conn through Abre_Coneccion and
' Cierra_Coneccion. Option Compare Text makes the string tests here case-insensitive, so "lleno"
' also triggers the search.
Option Compare Text

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Constructor.ModuloConstructor
Imports System.Data.OleDb

Public Class FormInfContCtasCorrPRUT
    ''' <summary>
    ''' The caller's action flag as it was when the form loaded; Load tests this copy, not the
    ''' global, to decide whether the header panel is editable.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Internal id of the first account from the last lookup (the idctacont column); set to 0 when
    ''' a lookup finds nothing, and left unchanged when the code box is empty.
    ''' </summary>
    Public widctacont As Long
    Public widctacont1 As Long
    ''' <summary>
    ''' IdPer value both grids are repositioned on after a search; 0 skips repositioning, and Load
    ''' sets it to 0 so the first search shows the list from the top.
    ''' </summary>
    Public KeyBuscar As Long
    Dim dtAnccho As DataTable

    Private Sub FormInfContCtasCorrPRUT_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormInfContCtasCorrPRUT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfContCtasCorrPRUT_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Cursor = Cursors.WaitCursor

        ' Captured before any picker dialog overwrites VELTEVIK_AccionActual with "Seleccionar".
        MOD_AccionActual = VELTEVIK_AccionActual

        TxtAno.Text = VELTEVIK_LlaveActual
        TxtMes.Text = VELTEVIK_LlaveActual2

        ' Carga_Cuenta below replaces this name with the one stored for the code, or blanks it if
        ' the code is unknown.
        TxtCuenta.Text = VELTEVIK_LlaveActual4
        TxtNombreCuenta.Text = VELTEVIK_LlaveActual6

        ' Reset before the lookup so a blank account code leaves the id at 0, since Carga_Cuenta
        ' does nothing when TxtCuenta is empty.
        widctacont = 0

        Carga_Cuenta()

        KeyBuscar = 0

        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("Todos")
        ComboTipo.Items.Add("Solo pendientes")

        ' Index 1 makes "Solo pendientes" the default; its text, not the index, is what @Tipo
        ' receives.
        ComboTipo.SelectedIndex = 1

        ' The string is converted to a Date under the current culture, so this day-first text
        ' needs a day-first culture; the range runs from this fixed start to 31 December of the
        ' working year.
        DTPFechaInicio.Value = "01/01/2000"
        DTPFechaFin.Value = "31/12/" & Year(VELTEVIK_Fecha)


        ' Only a caller that sets the fifth key to "Lleno" gets results on open; otherwise the
        ' grids stay empty until ButtonBuscar is pressed.
        If VELTEVIK_LlaveActual5 = "Lleno" Then
            Buscar()

        End If

        ' In selection mode the filters are locked, so the search runs only with what the caller
        ' passed in.
        If MOD_AccionActual = "Seleccionar" Then
            PanelCabeza.Enabled = False
        Else
            PanelCabeza.Enabled = True
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills DGVBuscar with the report, optionally scrolls it to KeyBuscar, then calls buscar2,
    ''' which runs the same procedure again for Grilla, so one search hits the database twice. Blank
    ''' boxes are sent as empty strings, not NULL, because IIf falls back to "" and otherwise passes
    ''' the trimmed text. Dates are sent as Value.ToString(), so their format follows the current
    ''' culture.
    ''' </summary>
    Private Sub Buscar()

        Me.Cursor = Cursors.WaitCursor

        Call Abre_Coneccion(False)

        Dim consola As String

        consola = "exec TORVEREX_contAnalisisCuentaRut_Ver @Cliente,@Empresa,@Ano,@Cuenta,@Mes,@Cuenta1,@FechaInicio,@FechaFin,@CResultado,@Tipo"

        Dim dad As New SqlDataAdapter(consola, Conn)

        dad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        dad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The year comes from VELTEVIK_Fecha, not from TxtAno.
        dad.SelectCommand.Parameters.AddWithValue("@Ano", CStr(Year(VELTEVIK_Fecha)))
        dad.SelectCommand.Parameters.AddWithValue("@Cuenta", IIf(TxtCuenta.Text.Trim() <> "", TxtCuenta.Text.Trim(), ""))
        dad.SelectCommand.Parameters.AddWithValue("@Mes", IIf(TxtMes.Text.Trim() <> "", TxtMes.Text.Trim(), ""))
        dad.SelectCommand.Parameters.AddWithValue("@Cuenta1", IIf(TxtCuenta1.Text.Trim() <> "", TxtCuenta1.Text.Trim(), ""))
        dad.SelectCommand.Parameters.AddWithValue("@FechaInicio", IIf(DTPFechaInicio.Value.ToString().Trim() <> "", DTPFechaInicio.Value.ToString().Trim(), ""))
        dad.SelectCommand.Parameters.AddWithValue("@FechaFin", IIf(DTPFechaFin.Value.ToString().Trim() <> "", DTPFechaFin.Value.ToString().Trim(), ""))
        dad.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text.Trim() <> "", TxtCResultado.Text.Trim(), ""))

        dad.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text.Trim() <> "", ComboTipo.Text.Trim(), ""))

        Dim bs As New BindingSource
        Dim Info As New DataTable

        Try
            ' 500-second timeout for this pass; buscar2 allows 5000.
            dad.SelectCommand.CommandTimeout = 500
            dad.Fill(Info)

            bs.DataSource = Info
        Catch ex As Exception
            ' On failure bs gets no data source, so DGVBuscar is bound to Nothing and shows no
            ' rows; the connection is still closed after the Try.
            MsgBox(ex.ToString)
        End Try

        Call Cierra_Coneccion()

        Me.Cursor = Cursors.Default

        DGVBuscar.DataSource = bs.DataSource

        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then

            Dim Pos As Integer
            ' Find returns -1 when no row has that IdPer, and the scroll below is then skipped.
            Pos = bs.Find("IdPer", KeyBuscar)

            bs.Position = Pos

            Try

                ' Binding to bs itself rather than the table lets the grid follow bs.Position.
                DGVBuscar.DataSource = bs

                If Pos >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
                End If

            Catch ex As Exception

            End Try
        End If

        buscar2()
    End Sub

    ''' <summary>
    ''' Repeats Buscar's query with the same parameters and binds the result to Grilla, the grid
    ''' that ExportarExcel writes out and Grilla_InitializeLayout formats.
    ''' </summary>
    Private Sub buscar2()

        Me.Cursor = Cursors.WaitCursor

        Call Abre_Coneccion(False)

        Dim consola As String

        consola = "exec TORVEREX_contAnalisisCuentaRut_Ver @Cliente,@Empresa,@Ano,@Cuenta,@Mes,@Cuenta1,@FechaInicio,@FechaFin,@CResultado,@Tipo"

        Dim dad As New SqlDataAdapter(consola, Conn)

        dad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        dad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        dad.SelectCommand.Parameters.AddWithValue("@Ano", CStr(Year(VELTEVIK_Fecha)))
        dad.SelectCommand.Parameters.AddWithValue("@Cuenta", IIf(TxtCuenta.Text.Trim() <> "", TxtCuenta.Text.Trim(), ""))
        dad.SelectCommand.Parameters.AddWithValue("@Mes", IIf(TxtMes.Text.Trim() <> "", TxtMes.Text.Trim(), ""))
        dad.SelectCommand.Parameters.AddWithValue("@Cuenta1", IIf(TxtCuenta1.Text.Trim() <> "", TxtCuenta1.Text.Trim(), ""))
        dad.SelectCommand.Parameters.AddWithValue("@FechaInicio", IIf(DTPFechaInicio.Value.ToString().Trim() <> "", DTPFechaInicio.Value.ToString().Trim(), ""))
        dad.SelectCommand.Parameters.AddWithValue("@FechaFin", IIf(DTPFechaFin.Value.ToString().Trim() <> "", DTPFechaFin.Value.ToString().Trim(), ""))
        dad.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text.Trim() <> "", TxtCResultado.Text.Trim(), ""))

        dad.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text.Trim() <> "", ComboTipo.Text.Trim(), ""))

        Dim bs As New BindingSource
        Dim Info As New DataTable

        dad.SelectCommand.CommandTimeout = 5000
        Me.Cursor = Cursors.WaitCursor

        Try
            dad.Fill(Info)
            bs.DataSource = Info
        Catch ex As Exception
            ' Reset here so the error box is not shown under a wait cursor; on success the line
            ' after the Try resets it.
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try

        Call Cierra_Coneccion()

        ' Binding raises Grilla.InitializeLayout, which rebuilds totals and hidden columns for the
        ' new result.
        Grilla.DataSource = bs.DataSource

        If KeyBuscar <> 0 Then
            Dim Pos As Integer = bs.Find("IdPer", KeyBuscar)

            ' When Find returns -1 the row index is out of range, and the empty Catch leaves the
            ' grid unpositioned.
            Try
                bs.Position = Pos
                Grilla.Rows(Pos).Cells("IdPer").Activate()
            Catch ex As Exception
            End Try
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Pickers return their choice through VELTEVIK_varstr1 and VELTEVIK_varstr2; clearing them first makes a
    ''' cancelled dialog leave the fields empty.
    ''' </summary>
    Private Sub ButtonAyudaCuenta_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuenta.Click
        Dim K As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        ' The global stays "Seleccionar" after the dialog closes; this form keeps its own mode in
        ' MOD_AccionActual.
        VELTEVIK_AccionActual = "Seleccionar"

        K.ShowDialog()

        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2

        ' Re-resolves the picked code through the database so name and widctacont match it; a
        ' cancelled picker leaves TxtCuenta empty and this does nothing.
        Carga_Cuenta()
    End Sub

    ''' <summary>
    ''' Looks up TxtCuenta for the working year via TORVEREX_mplancuenta_editar and fills
    ''' TxtNombreCuenta and widctacont from the first row. An empty code skips the lookup and leaves
    ''' both as they were; an unknown code blanks the name and sets widctacont to 0. Each branch
    ''' closes the reader before the connection.
    ''' </summary>
    Private Sub Carga_Cuenta()
        If TxtCuenta.Text <> "" Then
            Call Abre_Coneccion(False)
            Dim cmdi As New SqlCommand
            'NOMBRE CUENTA
            cmdi.CommandText = "exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta"
            cmdi.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cmdi.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            cmdi.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            cmdi.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
            cmdi.Connection = Conn
            Dim dr As SqlDataReader = cmdi.ExecuteReader
            If dr.Read = True Then

                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
                widctacont = IIf(DBNull.Value.Equals(dr.Item("idctacont")), "", dr.Item("idctacont"))

                dr.Close()
                Call Cierra_Coneccion()
            Else
                TxtNombreCuenta.Text = ""
                widctacont = 0
                dr.Close()
                Call Cierra_Coneccion()
            End If
        End If
    End Sub

    Private Sub Carga_Cuenta1()
        If TxtCuenta1.Text <> "" Then
            Call Abre_Coneccion(False)
            Dim cmdi As New SqlCommand
            'NOMBRE CUENTA
            cmdi.CommandText = "exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta"
            cmdi.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cmdi.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            cmdi.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            cmdi.Parameters.AddWithValue("@Cuenta", TxtCuenta1.Text)
            cmdi.Connection = Conn
            Dim dr As SqlDataReader = cmdi.ExecuteReader
            If dr.Read = True Then
                TxtNombreCuenta1.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
                widctacont1 = IIf(DBNull.Value.Equals(dr.Item("idctacont")), "", dr.Item("idctacont"))

                dr.Close()
                Call Cierra_Coneccion()
            Else
                TxtNombreCuenta1.Text = ""
                widctacont1 = 0
                dr.Close()
                Call Cierra_Coneccion()
            End If
        End If
    End Sub

    Private Sub TxtCorrelativo_LostFocus(sender As Object, e As EventArgs) Handles TxtCorrelativo.LostFocus
        If Val(TxtCorrelativo.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Dim cmdi As New SqlCommand
            'NOMBRE CUENTA
            cmdi.CommandText = "exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente,@Empresa,@Ano,@Correlativo"
            cmdi.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cmdi.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            cmdi.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            cmdi.Parameters.AddWithValue("@Correlativo", TxtCorrelativo.Text)
            cmdi.Connection = Conn
            Dim dr As SqlDataReader = cmdi.ExecuteReader
            If dr.Read = True Then
                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
                TxtCuenta.Text = IIf(DBNull.Value.Equals(dr.Item("Cuenta")), "", dr.Item("Cuenta"))
                widctacont = IIf(DBNull.Value.Equals(dr.Item("idctacont")), "", dr.Item("idctacont"))

                dr.Close()
                Call Cierra_Coneccion()
            Else
                ' A miss also clears the code, so a later search runs with an empty @Cuenta.
                TxtNombreCuenta.Text = ""
                TxtCuenta.Text = ""
                widctacont = 0
                dr.Close()
                Call Cierra_Coneccion()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the code box re-runs the lookup, so a typed code is resolved the same way as a
    ''' picked one.
    ''' </summary>
    Private Sub TxtCuenta_LostFocus(sender As Object, e As EventArgs) Handles TxtCuenta.LostFocus
        Call Carga_Cuenta()
    End Sub

    ''' <summary>
    ''' Second picker for the same first-account fields, using FormBCuentasContables instead of
    ''' FormEPlanCuenta; the answer is handled identically.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim K As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        VELTEVIK_AccionActual = "Seleccionar"

        K.ShowDialog()

        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2

        Carga_Cuenta()
    End Sub

    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    ''' <summary>
    ''' Picker for the second account; both second-account pickers end in Carga_Cuenta1.
    ''' </summary>
    Private Sub ButtonAyudaCuenta1_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuenta1.Click
        Dim K As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        VELTEVIK_AccionActual = "Seleccionar"

        K.ShowDialog()

        TxtCuenta1.Text = VELTEVIK_varstr1
        TxtNombreCuenta1.Text = VELTEVIK_varstr2

        Carga_Cuenta1()
    End Sub

    Private Sub ButtonAyudaCuentaA1_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuentaA1.Click
        Dim K As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        VELTEVIK_AccionActual = "Seleccionar"

        K.ShowDialog()

        TxtCuenta1.Text = VELTEVIK_varstr1
        TxtNombreCuenta1.Text = VELTEVIK_varstr2

        Carga_Cuenta1()
    End Sub

    Private Sub TxtCuenta1_LostFocus(sender As Object, e As EventArgs) Handles TxtCuenta1.LostFocus
        Call Carga_Cuenta1()
    End Sub

    Private Sub ButtonAyudaCResultado_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCResultado.Click
        Dim K As New FormBGlosas2
        VELTEVIK_varstr1 = ""

        VELTEVIK_AccionActual = "Seleccionar"

        K.ShowDialog()

        TxtCResultado.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' Mirrors TxtCorrelativo_LostFocus for the second account, writing the fields ending in 1.
    ''' </summary>
    Private Sub TxtCorrelativo1_LostFocus1(sender As Object, e As EventArgs) Handles TxtCorrelativo1.LostFocus
        If Val(TxtCorrelativo1.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Dim cmdi As New SqlCommand
            'NOMBRE CUENTA
            cmdi.CommandText = "exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente,@Empresa,@Ano,@Correlativo"
            cmdi.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cmdi.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            cmdi.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            cmdi.Parameters.AddWithValue("@Correlativo", TxtCorrelativo1.Text)
            cmdi.Connection = Conn
            Dim dr As SqlDataReader = cmdi.ExecuteReader
            If dr.Read = True Then
                TxtNombreCuenta1.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
                TxtCuenta1.Text = IIf(DBNull.Value.Equals(dr.Item("Cuenta")), "", dr.Item("Cuenta"))
                widctacont1 = IIf(DBNull.Value.Equals(dr.Item("idctacont")), "", dr.Item("idctacont"))

                dr.Close()
                Call Cierra_Coneccion()
            Else
                TxtNombreCuenta1.Text = ""
                TxtCuenta1.Text = ""
                widctacont1 = 0
                dr.Close()
                Call Cierra_Coneccion()
            End If
        End If
    End Sub

    Private Sub ButtonExportar_Click(sender As Object, e As EventArgs) Handles ButtonExportar.Click

        Call ExportarExcel()

    End Sub

    ''' <summary>
    ''' Clearing FileName first means a cancelled dialog leaves it empty and nothing is exported;
    ''' the dialog result itself is not checked. Only Grilla is exported, not DGVBuscar.
    ''' </summary>
    Private Sub ExportarExcel()

        SaveFile.FileName = ""
        SaveFile.ShowDialog()

        If SaveFile.FileName <> "" Then
            Dim filename As String = SaveFile.FileName
            Exportador.Export(Grilla, filename)
            MsgBox("Exportacion completa")
        End If

    End Sub

    ''' <summary>
    ''' Runs each time Grilla gets a new data source; clearing Summaries first keeps repeated
    ''' searches from stacking duplicate sums.
    ''' </summary>
    Private Sub Grilla_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla.InitializeLayout
        e.Layout.Bands(0).Summaries.Clear()

        For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(0).Columns
            ' Only numeric columns at index 5 or higher get a footer Sum, so the first five
            ' columns are never totalled even when numeric.
            If (col.DataType Is GetType(Int32) OrElse col.DataType Is GetType(Double) OrElse col.DataType Is GetType(Decimal) OrElse col.DataType Is GetType(Int64)) And col.Index > 4 Then
                e.Layout.Bands(0).Summaries.Add(col.Key, Infragistics.Win.UltraWinGrid.SummaryType.Sum, col)
                e.Layout.Bands(0).SummaryFooterCaption = "Totales"
                ' Two decimals are always shown: 1234.5 displays as 1,234.50.
                e.Layout.Bands(0).Summaries(col.Key).DisplayFormat = "{0:#,##0.#0}"
                e.Layout.Bands(0).Summaries(col.Key).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            ' Every column is made visible first and specific ones are hidden below, so the hidden
            ' set does not depend on an earlier layout.
            col.Hidden = False
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Next

        ' The first six columns stay pinned on the left while the rest scroll horizontally.
        e.Layout.Bands(0).Columns(0).Header.Fixed = True
        e.Layout.Bands(0).Columns(1).Header.Fixed = True
        e.Layout.Bands(0).Columns(2).Header.Fixed = True
        e.Layout.Bands(0).Columns(3).Header.Fixed = True
        e.Layout.Bands(0).Columns(4).Header.Fixed = True
        e.Layout.Bands(0).Columns(5).Header.Fixed = True

        e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
        e.Layout.PerformAutoResizeColumns(True, PerformAutoSizeType.VisibleRows)

        ' Hiding by position assumes the procedure returns at least 29 columns in a fixed order; a
        ' shorter result makes these indexes go out of range.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns(1).Hidden = True

        e.Layout.Bands(0).Columns(5).Hidden = True
        e.Layout.Bands(0).Columns(10).Hidden = True

        e.Layout.Bands(0).Columns(22).Hidden = True
        e.Layout.Bands(0).Columns(23).Hidden = True
        e.Layout.Bands(0).Columns(24).Hidden = True
        e.Layout.Bands(0).Columns(25).Hidden = True
        e.Layout.Bands(0).Columns(26).Hidden = True
        e.Layout.Bands(0).Columns(27).Hidden = True
        e.Layout.Bands(0).Columns(28).Hidden = True


    End Sub


End Class
