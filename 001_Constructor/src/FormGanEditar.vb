' Shows a two-level Gantt grid for the record whose key arrives in VELTEVIK_LlaveActual, and
' switches between a partidas view and a recursos view of the same record. Load reads the header
' row first, for the start date and table names, then two layout tables: Coldt holds caption,
' width, alignment, visibility and decimals for each column, and Colhead holds names for date
' columns. It then binds a parent/child DataSet to DGVPartidas, whose InitializeLayout applies
' those tables. Child columns with numeric keys hold per-day values: filtrarhorizontal hides those
' outside a window of Combover days, and AfterCellUpdate saves each edit through a stored
' procedure tagged with the current vista. Option Compare Text makes every string = and <> in this
' class case-insensitive.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Infragistics.Win

Public Class FormGanEditar
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Copied from the shared VELTEVIK_LlaveActual in Load; the record key actually used by every
    ''' query is the text of TxtidGan.
    ''' </summary>
    Public MOD_LlaveActual As Object
    Public wtipoubicacion As String
    Public KeyBuscar As Long
    ''' <summary>
    ''' Parent/child data set of the partidas view, rebuilt on each Llena_Campos.
    ''' </summary>
    Dim miDst As DataSet
    ''' <summary>
    ''' Parent/child data set of the recursos view, rebuilt on each Llena_CamposRecursos.
    ''' </summary>
    Dim miDst1 As DataSet
    Dim miFilaActiva As UltraGridRow
    Public dtm As DataTable
    ''' <summary>
    ''' Filled per view ('Gan' or 'Rec') and looked up by IdColumna in InitializeLayout, so it must
    ''' be loaded before the grid is bound.
    ''' </summary>
    Public Coldt As DataTable   'Datatable para guardar el tamaño de las columnas, alineaciones, etc.
    ''' <summary>
    ''' Maps a numeric day column key to a caption; when a key has no row here, the caption is
    ''' computed from the start date.
    ''' </summary>
    Public Colhead As DataTable   'Datatable para almacenar los nombres de las columnas
    Public vista As String     'Indica la vista de filas Partidas o recursos
    Public DVM As System.Data.DataViewManager
    ''' <summary>
    ''' Idreg of the row to reselect after the next reload; set by ButtonColor_Click and reset to 0
    ''' by each reload.
    ''' </summary>
    Private IdDetAntiguo As Integer
    Private miDtColores As DataTable

    Private Sub FormEPresupuestoArea_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    ''' <summary>
    ''' Order matters here: llena_cabeza sets DTPFechaDoc, and the layout tables must exist before
    ''' Llena_Campos binds the grid, because binding runs InitializeLayout, which reads Coldt,
    ''' Colhead and the date.
    ''' </summary>
    Private Sub FormEPresupuestoArea_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtidGan.Text = VELTEVIK_LlaveActual
        KeyBuscar = 0
        TraerColores()
        Inicia_campos()
        llena_cabeza()
        Llena_LayoutColumnas()
        Llena_HeadColumnas()
        Llena_Campos()

        ' A key of zero selects mode 1 and any other key selects mode 3.
        If TxtidGan.Text <> 0 Then
            Call Activa_Campos(3)
        Else
            Call Activa_Campos(1)
        End If
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Resets the view to partidas and offers day windows of 7 to 120; an empty Combover means no
    ''' window, so every day column shows.
    ''' </summary>
    Private Sub Inicia_campos()             '02/02/2013 Se agrega Filtro Horizontal 

        vista = "Partidas"
        TxtDescripcion.Text = ""
        TxtCodigoArea.Text = ""
        wtipoubicacion = ""
        Combover.Items.Clear()
        Combover.Items.Add("7")
        Combover.Items.Add("15")
        Combover.Items.Add("30")
        Combover.Items.Add("60")
        Combover.Items.Add("90")
        Combover.Items.Add("120")
        Combover.Text = ""
        ' The button caption also serves as the view state read by Button1_Click, so it must match
        ' those strings.
        Button1.Text = "Ver Gantt Recursos"
        txtpartidafiltro.Clear()

    End Sub

    Private Sub Activa_Campos(ByVal n As Integer)
    End Sub


    ''' <summary>
    ''' Builds the partidas view from two procedure calls that share the same three filter
    ''' parameters, so parent and child rows come from one filter.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim dtpadrePartida As New DataTable
        Dim dtHijoPartida As New DataTable

        Call Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec Torverex_Gan_BuscarPadrePartidas @idgan,@codigoarea,@descripcion", Conn)
        da.SelectCommand.Parameters.AddWithValue("@idgan", TxtidGan.Text)
        da.SelectCommand.Parameters.AddWithValue("@codigoarea", TxtCodigoArea.Text)
        da.SelectCommand.Parameters.AddWithValue("@descripcion", TxtDescripcion.Text)
        da.Fill(dtpadrePartida)

        Call Cierra_Coneccion()


        ' Llena_hijo opens nothing itself; SqlDataAdapter.Fill opens Conn if it is closed and
        ' returns it to that state.
        dtHijoPartida = Llena_hijo()

        '--- CONDICION DE LAS TABLAS EN EL DATASET
        miDst = New DataSet
        miDst.Tables.Add(dtpadrePartida)
        miDst.Tables.Add(dtHijoPartida)
        '--- RELACION ENTRE LAS DATATABLES
        miDst.Relations.Add("Padre2Hijo", dtpadrePartida.Columns("E"), dtHijoPartida.Columns("E"))

        ' Binding through a DataViewManager lets the grid follow the relation, so parent rows form
        ' band 0 and child rows form band 1.
        DVM = New DataViewManager(miDst)
        DGVPartidas.DataSource = DVM
        DGVPartidas.AllowDrop = True

        miFilaActiva = Nothing

        'SELECIONA LA ULTIMA LINEA GUARDADA
        If IdDetAntiguo <> 0 Then
            Dim III1 As UltraGridRow = Nothing
            For Each row As UltraGridRow In DGVPartidas.Rows
                If row.Cells("idreg").Value = IdDetAntiguo Then
                    III1 = row
                Else
                    row.Selected = False
                End If
            Next
            If Not IsNothing(III1) Then
                miFilaActiva = III1
                III1.Selected = True
                III1.Activated = True
                Me.DGVPartidas.ActiveRowScrollRegion.FirstRow = III1

            End If
        End If
        ' Cleared so later reloads do not jump back to the same row.
        IdDetAntiguo = 0

        '--- CIERRA CONECCION
        Call Cierra_Coneccion()

        ' Set after binding, this replaces the Single row selection that InitializeLayout applied
        ' at layout level.
        DGVPartidas.DisplayLayout.Override.SelectTypeRow = SelectType.Default
        DGVPartidas.DisplayLayout.Override.RowSelectors = DefaultableBoolean.True
    End Sub

    ''' <summary>
    ''' Fetches the child rows with the filters Llena_Campos used for the parents; each child E
    ''' value must match a parent E for the relation to be built.
    ''' </summary>
    Private Function Llena_hijo() As DataTable

        Dim dthj As New SqlDataAdapter("exec Torverex_Gan_Buscar @idgan,@codigoarea,@descripcion", Conn)
        dthj.SelectCommand.Parameters.AddWithValue("@idgan", TxtidGan.Text)
        dthj.SelectCommand.Parameters.AddWithValue("@codigoarea", TxtCodigoArea.Text)
        dthj.SelectCommand.Parameters.AddWithValue("@descripcion", TxtDescripcion.Text)
        Dim dt As New DataTable


        dthj.Fill(dt)

        Call Cierra_Coneccion()

        Return dt
    End Function


    ''' <summary>
    ''' Loads the partidas layout ('Gan'); Llena_LayoutColumnasRec loads the same table shape for
    ''' recursos ('Rec').
    ''' </summary>
    Private Sub Llena_LayoutColumnas()
        Coldt = New DataTable
        Call Abre_Coneccion(False)
        Dim dtc As New SqlClient.SqlDataAdapter("exec Torverex_Gan_BuscarLayoutCol @idgan,'Gan'", Conn)
        dtc.SelectCommand.Parameters.AddWithValue("@idgan", TxtidGan.Text)
        dtc.Fill(Coldt)
        Call Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Gives date columns their display names; keys without a row fall back to captions computed
    ''' from the start date in InitializeLayout.
    ''' </summary>
    Private Sub Llena_HeadColumnas()

        Colhead = New DataTable
        Call Abre_Coneccion(False)
        Dim dtc As New SqlClient.SqlDataAdapter("select columna, nombre from gan_columnasfecha where idgan =  @idgan", Conn)
        dtc.SelectCommand.Parameters.AddWithValue("@idgan", TxtidGan.Text)
        dtc.Fill(Colhead)
        Call Cierra_Coneccion()
    End Sub

    Private Sub VerPartida()

    End Sub
    Private Sub VerPartida2()

    End Sub



    ''' <summary>
    ''' Only numeric column keys are the per-day cells, so edits to descriptive columns are never
    ''' written back.
    ''' </summary>
    Private Sub DGVPartidas_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles DGVPartidas.AfterCellUpdate

        'solo guarda las cantidades
        If Not IsNumeric(e.Cell.Column.Key) Then Exit Sub
        Try
            Call Abre_Coneccion(False)

            Dim cmd As New SqlCommand("TORVEREX_Gan_DetalleGrabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prm1 As New SqlParameter("@idgan", SqlDbType.BigInt)
            prm1.Value = Val(TxtidGan.Text)
            cmd.Parameters.Add(prm1)

            Dim prm2 As New SqlParameter("@tipo", SqlDbType.VarChar, 20)
            ' The current view tells the procedure whether the value belongs to a partida or a
            ' recurso.
            prm2.Value = vista.Trim
            cmd.Parameters.Add(prm2)

            Dim prm3 As New SqlParameter("@valor", SqlDbType.Money)
            prm3.Value = e.Cell.Value
            cmd.Parameters.Add(prm3)

            Dim prm4 As New SqlParameter("@campo", SqlDbType.VarChar, 20)
            prm4.Value = e.Cell.Column.Key.Trim
            cmd.Parameters.Add(prm4)

            ' The record id is read from the active row, not from e.Cell.Row, so the edited cell
            ' is expected to sit in the active row.
            Dim prm5 As New SqlParameter("@idreg", SqlDbType.BigInt)
            prm5.Value = CDbl(DGVPartidas.ActiveRow.Cells("Idreg").Value)
            cmd.Parameters.Add(prm5)

            cmd.ExecuteReader()

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Call Cierra_Coneccion()

        End Try

    End Sub

    Private Sub DGVPartidas_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVPartidas.AfterRowActivate

    End Sub


    ''' <summary>
    ''' Hides or shows the day columns of band 1. An empty Combover shows them all, a positive
    ''' number shows a window, and a value whose Val is 0 hides them all.
    ''' </summary>
    Private Sub filtrarhorizontal()        '02/02/2013 Se agrega Filtro Horizontal


        ' With no rows there may be no child band, and Bands(1) below needs one.
        If DGVPartidas.DisplayLayout.Rows.Count = 0 Then Exit Sub

        If Combover.Text = "" Then
            For Each col As UltraGridColumn In DGVPartidas.DisplayLayout.Bands(1).Columns
                If IsNumeric(col.Key) Then
                    col.Hidden = False
                End If
            Next
            Exit Sub
        End If

        If Val(Combover.Text) > 0 Then

            Dim ncolumnas As Integer
            If Combover.Text = "" Then
                ncolumnas = Colhead.Rows.Count
            End If
            ncolumnas = Val(Combover.Text)
            Dim fechacomienzo As String = DTPFechaDoc.Text
            ' Window end: with Combover 7 and start date D, fechafin is D+7.
            Dim fechafin As String = DateAdd("d", ncolumnas, fechacomienzo)
            Dim fechav As String
            ' Every day column is hidden first, so only those matched below reappear.
            For Each col As UltraGridColumn In DGVPartidas.DisplayLayout.Bands(1).Columns
                If IsNumeric(col.Key) Then
                    col.Hidden = True
                End If
            Next

            For Each col As UltraGridColumn In DGVPartidas.DisplayLayout.Bands(1).Columns
                ' Day columns whose caption is not a date, such as a name from Colhead, stay
                ' hidden while a window is set.
                If IsNumeric(col.Key) And IsDate(col.Header.Caption) Then
                    fechav = col.Header.Caption.ToString
                    ' Shows a column whose caption date c satisfies D <= c <= D+7 (both DateDiff
                    ' tests); that is 8 days for a setting of 7.
                    If (DateDiff("d", fechav, fechafin) >= 0) And (DateDiff("d", fechav, fechacomienzo) <= 0) Then
                        col.Hidden = False
                    End If
                End If
            Next
        Else
            For Each col As UltraGridColumn In DGVPartidas.DisplayLayout.Bands(1).Columns
                If IsNumeric(col.Key) Then
                    col.Hidden = True
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Clears the O, AA and AB filters of band 1 and then filters column O by the text in
    ''' txtpartidafiltro, so an empty box leaves every child row visible.
    ''' </summary>
    Private Sub filtrarfilas()

        DGVPartidas.DisplayLayout.Bands(1).ColumnFilters("O").FilterConditions.Clear() 'PARTIDAS
        DGVPartidas.DisplayLayout.Bands(1).ColumnFilters("AA").FilterConditions.Clear() 'LABOR
        DGVPartidas.DisplayLayout.Bands(1).ColumnFilters("AB").FilterConditions.Clear() 'FAENA
        ' AllRowsInBand applies one filter to all child rows of band 1, not to each parent's rows
        ' separately.
        DGVPartidas.DisplayLayout.Bands(1).Override.RowFilterMode = RowFilterMode.AllRowsInBand

        '_______________________________________________________________________________________

        If txtpartidafiltro.Text.Trim <> "" Then

            Dim t As New FilterCondition
            t.CompareValue = txtpartidafiltro.Text
            ' Contains gives a substring match, so a partial code typed in the box matches.
            t.ComparisionOperator = FilterComparisionOperator.Contains
            DGVPartidas.DisplayLayout.Bands(1).ColumnFilters("O").FilterConditions.Add(t)

            DGVPartidas.DisplayLayout.Bands(1).ColumnFilters("O").LogicalOperator = FilterLogicalOperator.And

        End If
        '_________________________________________________________________________

    End Sub


    ''' <summary>
    ''' Styles both bands from the layout tables; it runs when the grid is bound, so Coldt, Colhead
    ''' and DTPFechaDoc must already be filled.
    ''' </summary>
    Private Sub DGVPartidas_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles DGVPartidas.InitializeLayout

        '-----------------------PARA LAYOUT DESDE BASE 
        For Each band As UltraGridBand In e.Layout.Bands
            band.Override.WrapHeaderText = DefaultableBoolean.True

            'PARTE PADRE
            'COLUMNAS PARA PARTIDAS 
            If band.Index = 0 Then
                For Each col As UltraGridColumn In band.Columns
                    col.AllowRowFiltering = DefaultableBoolean.False
                    ' Coldt is searched by IdColumna equal to the column key; a key with no row
                    ' keeps the bound column name as its caption.
                    Dim rw() As DataRow = Coldt.Select("IdColumna='" + col.Key + "'")

                    If rw.Length > 0 Then
                        col.Header.Caption = rw(0)("Titulo").ToString
                    End If

                    'Columnas para partidas 

                    If vista = "Partidas" Then
                        ' Under Option Compare Text these key tests ignore case, so "c" would
                        ' match "C" as well.
                        If col.Key = "C" Then
                            col.Hidden = False
                            col.MinWidth = 45
                            col.MaxWidth = 45
                            col.Format = "N0"
                        End If

                        If col.Key = "E" Then
                            col.Hidden = False
                            col.MinWidth = 100
                            col.MaxWidth = 100
                        End If

                        If col.Key = "F" Then
                            col.Hidden = False
                            col.MinWidth = 100
                            col.MaxWidth = 250
                        End If

                        If col.Key = "H" Then
                            col.Hidden = False
                            col.MinWidth = 50
                            col.MaxWidth = 50
                            col.Format = "#,##0.#0"
                        End If

                    End If

                    ' Columnas para recursos 

                    If vista = "Recursos" Then

                        ' Because comparisons ignore case, the key tests for "d" and "e" also
                        ' match columns "D" and "E".
                        If col.Key = "d" Then
                            col.Hidden = False
                            col.MinWidth = 45
                            col.MaxWidth = 45
                        End If

                        If col.Key = "e" Then
                            col.Hidden = False
                            col.MinWidth = 100
                            col.MaxWidth = 250
                        End If

                    End If

                Next

                'PARTE HIJO 
            Else
                ' The child band gets two-line headers and fixed-header buttons so the user can
                ' pin columns; Button5_Click sets the same Fixed flags in code.
                band.ColHeadersVisible = True
                DGVPartidas.DisplayLayout.UseFixedHeaders = True
                band.Override.FixedHeaderIndicator = FixedHeaderIndicator.Button
                band.ColHeaderLines = 2

                For Each col As UltraGridColumn In band.Columns
                    col.AllowRowFiltering = DefaultableBoolean.False
                    Dim rw() As DataRow = Coldt.Select("IdColumna='" + col.Key + "'")

                    If rw.Length > 0 Then
                        col.Header.Caption = rw(0)("Titulo").ToString
                        ' Ancho is the minimum width; the column may widen by up to 200 more
                        ' pixels.
                        col.MinWidth = Val(rw(0)("Ancho").ToString)
                        col.MaxWidth = Val(rw(0)("Ancho").ToString) + 200
                        If rw(0)("AlinearTitulo").ToString = "C" Then col.Header.Appearance.TextHAlign = HAlign.Center
                        If rw(0)("AlinearTitulo").ToString = "I" Then col.Header.Appearance.TextHAlign = HAlign.Left
                        If rw(0)("AlinearTitulo").ToString = "D" Then col.Header.Appearance.TextHAlign = HAlign.Right
                        If rw(0)("AlinearDatos").ToString = "C" Then col.CellAppearance.TextHAlign = HAlign.Center
                        If rw(0)("AlinearDatos").ToString = "I" Then col.CellAppearance.TextHAlign = HAlign.Left
                        If rw(0)("AlinearDatos").ToString = "D" Then col.CellAppearance.TextHAlign = HAlign.Right
                        ' Only the exact text "Si" (ignoring case) shows the column; anything
                        ' else, including empty, hides it.
                        If rw(0)("Visible").ToString = "Si" Then col.Hidden = False Else col.Hidden = True
                        ' Decimals from 1 to 6 each pick a format; values above 6 leave the format
                        ' unchanged, and 0 gives N0.
                        If Val(rw(0)("Decimales").ToString) > 0 Then

                            If Val(rw(0)("Decimales").ToString) = 1 Then col.Format = "#,##0.#"
                            If Val(rw(0)("Decimales").ToString) = 2 Then col.Format = "#,##0.#0"
                            If Val(rw(0)("Decimales").ToString) = 3 Then col.Format = "#,##0.#00"
                            If Val(rw(0)("Decimales").ToString) = 4 Then col.Format = "#,##0.#000"
                            If Val(rw(0)("Decimales").ToString) = 5 Then col.Format = "#,##0.#0000"
                            If Val(rw(0)("Decimales").ToString) = 6 Then col.Format = "#,##0.#00000"
                        Else
                            If rw(0)("Decimales").ToString = "0" Then
                                col.Format = "N0"
                            End If
                        End If
                    Else
                        ' A numeric key with no Coldt row is a day column: its key is the day
                        ' offset from the start date.
                        If IsNumeric(col.Key) Then
                            col.MinWidth = 60
                            col.MaxWidth = 60
                            col.Format = "#,##0.#0"
                            Dim rw2() As DataRow = Colhead.Select("Columna='" + col.Key + "'")
                            If rw2.Length > 0 Then
                                col.Header.Caption = rw2(0)("Nombre").ToString
                            Else
                                Dim dfecha As String = DTPFechaDoc.Text
                                ' For example, key "3" with a start date D gets the caption of D+3
                                ' in dd-MM-yy form.
                                Dim fechao As String = DateAdd("d", Val(col.Key), dfecha).ToString("dd-MM-yy")
                                col.Header.Caption = fechao
                            End If
                        End If

                    End If


                    ' ToUpper gives "IDREG", which equals "Idreg" here because Option Compare Text
                    ' ignores case.
                    If col.Key.ToUpper = "Idreg" Then
                        col.MinWidth = 35
                        col.MaxWidth = 100
                    End If

                Next

            End If

        Next

        e.Layout.Override.SelectTypeRow = SelectType.Single
    End Sub

    Private Sub BT_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Copiar.Click

    End Sub

    Private Sub BT_pegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_pegar.Click

    End Sub
    ''' <summary>
    ''' Runs GPF_obrapresupdet_AgregaGrupo to link IDHijo to IDOrigen under the current record key;
    ''' it opens and closes Conn itself instead of using the shared helpers.
    ''' </summary>
    Private Sub AsociarDetalle(ByVal IDOrigen As Long, ByVal IDHijo As Long)
        Dim cmd As New SqlCommand("GPF_obrapresupdet_AgregaGrupo", Conn)
        cmd.Parameters.Add("@Iddet", SqlDbType.Int).Value = IDHijo
        cmd.Parameters.Add("@idref", SqlDbType.Int).Value = IDOrigen
        cmd.Parameters.Add("@idppto", SqlDbType.Int).Value = TxtidGan.Text
        cmd.CommandType = CommandType.StoredProcedure
        Try
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try
    End Sub

    Private Sub BT_SacarGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_SacarGrupo.Click

    End Sub

    Private Sub BT_NuevoGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_NuevoGrupo.Click

    End Sub


    Private Sub BT_NuevoSubGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_NuevoSubGrupo.Click
    End Sub

    Private Sub TraerColores()

    End Sub

    Private Sub DGVPartidas_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles DGVPartidas.InitializeRow

    End Sub

    Private Sub ButtonColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColor.Click

        If Not IsNothing(DGVPartidas.ActiveRow) Then
            ' The Color cell stores an ARGB integer; Val reads it as a number, so non-numeric text
            ' gives 0.
            Dim color1 As Color = Color.FromArgb(Val(DGVPartidas.ActiveRow.Cells("Color").Value))
            Dim f As New Frm_ColorPresupuesto
            Me.AddOwnedForm(f)

            ' Remembered before the dialog so the reload below can reselect this row.
            IdDetAntiguo = DGVPartidas.ActiveRow.Cells("Idreg").Value
            ' The grid is rebuilt only when Iniciar returns True.
            If f.Iniciar(DGVPartidas.ActiveRow.Cells("IdDet").Value, TxtidGan.Text, color1) Then
                Call Llena_Campos()
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' The button caption is the view state: each click reloads the other view and relabels the
    ''' button with the view it will switch to next.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Button1.Text = "Ver Gantt Recursos" Then
            vista = "Recursos"
            ' Only Coldt is reloaded for recursos; Colhead keeps the date names loaded for
            ' partidas.
            Call Llena_LayoutColumnasRec()
            Call Llena_CamposRecursos()
            ' Reapplied because the new child band starts with all its day columns in their layout
            ' state.
            filtrarhorizontal()
            Button1.Text = "Ver Gantt Partidas"
        ElseIf Button1.Text = "Ver Gantt Partidas" Then
            vista = "Partidas"
            Call Llena_LayoutColumnas()
            Call Llena_HeadColumnas()
            Call Llena_Campos()
            filtrarhorizontal()
            Button1.Text = "Ver Gantt Recursos"
        End If
    End Sub
    ''' <summary>
    ''' Same steps as Llena_Campos, with the class filters, the key column d and a DataSet bound
    ''' directly instead of a DataViewManager.
    ''' </summary>
    Private Sub Llena_CamposRecursos()

        '--- CREA DATATABLES
        Dim dtpadre As New DataTable
        Dim dtHijo As New DataTable

        '--- LLENA CON DATOS PADRE
        Call Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec Torverex_Gan_BuscarPadreRecursos @idgan,@clase,@nombreclase", Conn)
        da.SelectCommand.Parameters.AddWithValue("@idgan", TxtidGan.Text)
        da.SelectCommand.Parameters.AddWithValue("@clase", TxtClase.Text)
        da.SelectCommand.Parameters.AddWithValue("@nombreclase", TxtNombreClase.Text)
        da.Fill(dtpadre)
        Call Cierra_Coneccion()


        dtHijo = Llena_hijoRecursos()

        '--- CONDICION DE LAS TABLAS EN EL DATASET
        miDst1 = New DataSet
        miDst1.Tables.Add(dtpadre)
        miDst1.Tables.Add(dtHijo)

        '--- RELACION ENTRE LAS DATATABLES
        miDst1.Relations.Add("PadreRecHijo", dtpadre.Columns("d"), dtHijo.Columns("d"))

        '--- ENLAZA CON DATAGRID
        DGVPartidas.DataSource = miDst1
        miFilaActiva = Nothing


        'SELECIONA LA ULTIMA LINEA GUARDADA
        If IdDetAntiguo <> 0 Then
            Dim III1 As UltraGridRow = Nothing
            For Each row As UltraGridRow In DGVPartidas.Rows
                ' As in Llena_Campos, only band-0 rows are searched for the remembered Idreg.
                If row.Cells("idreg").Value = IdDetAntiguo Then
                    III1 = row
                Else
                    row.Selected = False
                End If
            Next
            If Not IsNothing(III1) Then
                miFilaActiva = III1
                III1.Selected = True
                III1.Activated = True
                Me.DGVPartidas.ActiveRowScrollRegion.FirstRow = III1

            End If
        End If
        IdDetAntiguo = 0

        '--- CIERRA CONECCION
        Call Cierra_Coneccion()

        DGVPartidas.DisplayLayout.Override.SelectTypeRow = SelectType.Default
        DGVPartidas.DisplayLayout.Override.RowSelectors = DefaultableBoolean.True

    End Sub
    Private Function Llena_hijoRecursos() As DataTable


        Dim dthj As New SqlDataAdapter("exec Torverex_GanRec_Buscar @idgan,@clase,@nombreclase", Conn)
        dthj.SelectCommand.Parameters.AddWithValue("@idgan", TxtidGan.Text)
        dthj.SelectCommand.Parameters.AddWithValue("@clase", TxtClase.Text)
        dthj.SelectCommand.Parameters.AddWithValue("@nombreclase", TxtNombreClase.Text)
        Dim dt As New DataTable


        dthj.Fill(dt)

        Call Cierra_Coneccion()

        Return dt
    End Function
    Private Sub Llena_LayoutColumnasRec()
        Coldt = New DataTable
        Call Abre_Coneccion(False)
        Dim dtc As New SqlClient.SqlDataAdapter("exec Torverex_Gan_BuscarLayoutCol @idgan,'Rec'", Conn)
        dtc.SelectCommand.Parameters.AddWithValue("@idgan", TxtidGan.Text)
        dtc.Fill(Coldt)
        Call Cierra_Coneccion()
    End Sub
    Private Sub ExportarExcel()
        SaveFile.FileName = ""
        SaveFile.Filter = "Libro de Excel|*.xls"
        SaveFile.ShowDialog()
        ' An empty file name means the dialog was cancelled.
        If SaveFile.FileName <> "" Then

            ' TruncateData drops the rows and columns beyond the .xls sheet limits instead of
            ' failing the export.
            Exportador.FileLimitBehaviour = Infragistics.Win.UltraWinGrid.ExcelExport.FileLimitBehaviour.TruncateData
            Exportador.Export(DGVPartidas, SaveFile.FileName)
            MsgBox("Exportacion completa")

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call ExportarExcel()
    End Sub

    Private Sub UltraGrid1_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DGVPartidas.SelectionDrag
        ' Starts a move drag that carries the selected rows.
        DGVPartidas.DoDragDrop(DGVPartidas.Selected.Rows, DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Auto-scrolls while something is dragged over the grid: within 20 pixels of the top or bottom
    ''' edge it scrolls one line each time DragOver fires.
    ''' </summary>
    Private Sub UltraGrid1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DGVPartidas.DragOver
        e.Effect = DragDropEffects.Move

        ' If the sender is not a Grilla, grid is Nothing and the next line throws.
        Dim grid As Grilla = TryCast(sender, Grilla)
        Dim gridPoint As Point = grid.PointToClient(New Point(e.X, e.Y))

        If gridPoint.Y < 20 Then

            'Scroll up
            DGVPartidas.ActiveRowScrollRegion.Scroll(RowScrollAction.LineUp)

        ElseIf gridPoint.Y > grid.Height - 20 Then

            'Scroll down
            DGVPartidas.ActiveRowScrollRegion.Scroll(RowScrollAction.LineDown)

        End If
    End Sub

    ''' <summary>
    ''' Only the window filter is reapplied; day captions keep the dates computed when the grid was
    ''' bound.
    ''' </summary>
    Private Sub DTPFechaDoc_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFechaDoc.ValueChanged
        filtrarhorizontal()
    End Sub
    ''' <summary>
    ''' Reads the single header row for the record; when no row exists, the fields keep their
    ''' current text.
    ''' </summary>
    Private Sub llena_cabeza()

        Dim dr As SqlDataReader


        Call Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("select comienzo, nombretabla, nropto,nombretablarec from gan_cabeza where idgan= @idgan")
        cmd.Parameters.AddWithValue("@idgan", TxtidGan.Text)
        cmd.Connection = Conn
        dr = cmd.ExecuteReader

        If dr.Read = True Then
            ' A null start date falls back to today, so the day columns and the window always have
            ' a base date.
            txtfechacomienzo.Text = IIf(DBNull.Value.Equals(dr("comienzo")), DateTime.Today.ToString, dr("comienzo"))
            txtnomtbrec.Text = IIf(DBNull.Value.Equals(dr("nombretablarec")), "", dr("nombretablarec"))
            txtnomtbpar.Text = IIf(DBNull.Value.Equals(dr("nombretabla")), "", dr("nombretabla"))
            txtnropto.Text = IIf(DBNull.Value.Equals(dr("nropto")), "", dr("nropto"))

            DTPFechaDoc.Text = CDate(IIf(DBNull.Value.Equals(dr("comienzo")), DateTime.Today.ToString, dr("comienzo"))).ToString

        End If
        dr.Close()

        Call Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Wired to LostFocus, so the window changes when the user leaves the combo, not on each
    ''' selection.
    ''' </summary>
    Private Sub Combover_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combover.LostFocus
        filtrarhorizontal()
    End Sub

    Private Sub txtrutsolicita_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpartidafiltro.TextChanged

        ' Row filtering uses column O of band 1 and runs only in the partidas view.
        If vista = "Partidas" Then
            filtrarfilas()
        End If
    End Sub

    ''' <summary>
    ''' Passes the A cell of the active row through the same shared globals this form reads in Load,
    ''' then opens the next form modally.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        If IsNothing(DGVPartidas.ActiveRow) Then Exit Sub
        Dim F As New FormEPresupuesto
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVPartidas.ActiveRow.Cells("A").Value
        F.ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs the import procedure for the budget number in txtnropto and this record; Val turns
    ''' empty text into 0.
    ''' </summary>
    Private Sub btnactrec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnactrec.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Call Abre_Coneccion(False)
            Dim prc As New SqlCommand("Torverex_Gan_ImportaPresupuestoRec", Conn)
            prc.CommandType = CommandType.StoredProcedure
            Dim prm1 As New SqlParameter("@IdPpto", SqlDbType.BigInt)
            prm1.Value = Val(txtnropto.Text)
            prc.Parameters.Add(prm1)
            Dim prm2 As New SqlParameter("@idgan", SqlDbType.BigInt)
            prm2.Value = Val(TxtidGan.Text)

            prc.Parameters.Add(prm2)

            prc.ExecuteReader()

            MsgBox("Recursos Actualizados")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Runs on success and on failure, so the wait cursor never stays on.
            Me.Cursor = Cursors.Default
            Call Cierra_Coneccion()
        End Try

    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Acts only for a child-band row and passes its A, E, N and J cells through the shared
        ' globals.
        If Not IsNothing(DGVPartidas.ActiveCell) AndAlso DGVPartidas.ActiveRow.Band.Index = 1 Then
            Dim F As New FormEInicioPartida
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVPartidas.ActiveRow.Cells("A").Value
            VELTEVIK_LlaveActual3 = DGVPartidas.ActiveRow.Cells("E").Value
            VELTEVIK_LlaveActual2 = DGVPartidas.ActiveRow.Cells("N").Value
            VELTEVIK_LlaveActual4 = DGVPartidas.ActiveRow.Cells("J").Value

            F.ShowDialog()
        End If
    End Sub

    Private Sub COMBOLABOR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMBOLABOR.SelectedValueChanged

    End Sub

    Private Sub COMBOFAENA_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMBOFAENA.SelectedValueChanged

    End Sub
    ''' <summary>
    ''' Fills COMBOLABOR with the distinct trimmed aa values of the table named by llena_cabeza,
    ''' plus a blank first entry for no choice.
    ''' </summary>
    Private Sub llena_labor()
        Dim da As SqlDataAdapter
        Dim sqlstr As String
        Dim dtlab As New DataTable


        sqlstr = "select distinct rtrim(aa) aa from " + txtnomtbpar.Text + " order by 1"
        da = New SqlDataAdapter(sqlstr, Conn)
        da.Fill(dtlab)

        Dim switchRowtotal As DataRow = dtlab.NewRow
        switchRowtotal("aa") = ""
        dtlab.Rows.InsertAt(switchRowtotal, 0)

        COMBOLABOR.DataSource = dtlab
        COMBOLABOR.DisplayMember = "aa"
        COMBOLABOR.ValueMember = "aa"

    End Sub

    ''' <summary>
    ''' Same as llena_labor for the ab values in COMBOFAENA.
    ''' </summary>
    Private Sub llena_faena()
        Dim da As SqlDataAdapter
        Dim sqlstr As String
        Dim dtfaena As New DataTable


        sqlstr = "select distinct rtrim(ab) ab from " + txtnomtbpar.Text + " order by 1"
        da = New SqlDataAdapter(sqlstr, Conn)
        da.Fill(dtfaena)

        Dim switchRowtotal As DataRow = dtfaena.NewRow
        switchRowtotal("ab") = ""
        dtfaena.Rows.InsertAt(switchRowtotal, 0)

        COMBOFAENA.DataSource = dtfaena
        COMBOFAENA.DisplayMember = "ab"
        COMBOFAENA.ValueMember = "ab"
    End Sub


    ''' <summary>
    ''' Toggles pinned columns in band 1. Every column is unpinned first, and when pinning, columns
    ''' are fixed from the left up to and including the active cell's column.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        For Each col As UltraGridColumn In DGVPartidas.DisplayLayout.Bands(1).Columns
            col.Header.Fixed = False
        Next

        If Button5.Text = "Movilizar Columnas" Then
            Button5.Text = "Inmovilizar Columnas"
        Else
            If Not IsNothing(DGVPartidas.ActiveCell) Then
                Dim coltouch As String = DGVPartidas.ActiveCell.Column.Key
                Button5.Text = "Movilizar Columnas"
                For Each col As UltraGridColumn In DGVPartidas.DisplayLayout.Bands(1).Columns

                    ' Each column is fixed before its key is checked, so if the active column is
                    ' third, the first three become fixed; if no band-1 column matches, all of
                    ' them stay fixed.
                    col.Header.Fixed = True

                    If col.Key = coltouch Then
                        DGVPartidas.DisplayLayout.Override.FixedCellAppearance.BackColor = Color.LightYellow
                        DGVPartidas.DisplayLayout.Override.FixedCellSeparatorColor = Color.Red
                        Exit Sub
                    End If
                Next
            Else
                MsgBox("Debe seleccionar una celda.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The caption is the state: each click expands or collapses every row in every band, since the
    ''' argument is True.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        If Button6.Text = "Expandir Todo" Then
            Button6.Text = "Contraer Todo"
            DGVPartidas.Rows.ExpandAll(True)

        Else
            Button6.Text = "Expandir Todo"
            DGVPartidas.Rows.CollapseAll(True)

        End If

    End Sub


End Class
