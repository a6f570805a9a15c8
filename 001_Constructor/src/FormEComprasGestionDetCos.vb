' A cost-tracking grid for one advance (IdAvance), filtered by three class values taken from
' globals at load. Load sets the fields, Llena_Campos fills DGVRecursos from a stored procedure,
' and Suma_Recurso fills the total boxes for the selected row. Edits to certain grid columns save
' that row through a stored procedure and queue a reload. The Grabando flag keeps those saves from
' running twice while the reload is pending. The buttons run class-wide updates or close the form,
' and each update shows its error in a message box rather than throwing.
Option Compare Text
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic


Public Class FormEComprasGestionDetCos

    Public MOD_AccionActual As String  'estado Basura
    Public MOD_LlaveActual  As Object  'estado Basura

    ''' <summary>
    ''' IdAvanceRec of the last edited row, which Llena_Campos uses to put the grid back on that
    ''' record after a reload; "0" means no record is looked up.
    ''' </summary>
    Public KeyBuscar As String

    ''' <summary>
    ''' Filled from the "RecCantNiveles" option in Inicia_campos.
    ''' </summary>
    Public nnivel As String
    '----------------------------------------------------------
    Private miVista As DataView
    ''' <summary>
    ''' The three class values go unchanged to the buscar, ActualizaDeAvance and GrabaPorGastar100
    ''' procedures, so the grid and the class-wide updates cover the same rows.
    ''' </summary>
    Public xclase1 As String
    Public xclase2 As String
    Public xclase3 As String
    ' While an edited cell is saved and the grid reloaded: the reload commits the cell again (Mono), which is not saved twice.
    Private Grabando As Boolean


    Private Sub FormEComprasGestionDetCos_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEComprasGestionDetCos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether it comes from the exit button, the save button or the
        ' window itself.
        ClearMemory()
    End Sub

    Private Sub FormEComprasGestionDetCos_Load(sender As Object, e As EventArgs) Handles Me.Load

            ' The class filters and keys come from VELTEVIK_ globals that the caller must set before
            ' showing this form.
            xclase1 = VELTEVIK_varstr4
            xclase2 = VELTEVIK_varstr5
            xclase3 = VELTEVIK_varstr6

            MOD_AccionActual = VELTEVIK_AccionActual
            TxtIdAvance.Text = VELTEVIK_LlaveActual
            TxtObra.Text = VELTEVIK_LlaveActual2


            ' Set before the first fill so that Llena_Campos skips the row lookup and leaves the
            ' grid at its first row.
            KeyBuscar = "0"
            ' Inicia_campos must run before Llena_Campos: Llena_Campos ends in Suma_Recurso, which
            ' writes the real totals, and running the zeroing afterwards would wipe them.
            Inicia_campos()
            Llena_Campos(1)

            ' Val of an empty or non-numeric key gives 0, so a form opened without an advance is
            ' shown as "Creando..."; any other key opens as "Vista".
            If Val(TxtIdAvance.Text) = 0 Then
                Activa_Campos(1)
            Else
                Activa_Campos(3)
            End If

    End Sub

    Private Sub Inicia_campos()

        ' nnivel and the total boxes are reset here; TxtSumaCantAvance is not, and keeps its
        ' designer value until Suma_Recurso fills it.
        nnivel = Lee_Opciones("RecCantNiveles")

        TxtNroAvance.Text = 0
        TxtSumaValorPto.Text = 0
        TxtSumaCantPto.Text = 0

        TxtSumaCantPGastar.Text = 0
        TxtSumaValorPGastar.Text = 0

        TxtSumaValorAvance.Text = 0

        DGVRecursos.MultiSelect = False

    End Sub

    '------------------------------------------------------
    Private Sub Activa_Campos(n As Int32)

        ' Only the label changes; a value other than 1, 2 or 3 leaves the previous text, and Load
        ' only passes 1 or 3.
        If n = 1 Then
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            LblAccion.Text = "Vista"
        End If

    End Sub

    '------------------------------------------------------
    Private Sub Llena_Campos(n As Int32)
        'trae los valores para el select del datagridview
        Dim vSql As String = "exec TORVEREX_ComprasGestionCostosAvance_buscar @IdAvance"

        ' The parameter names must match those given to AddWithValue below, or the exec text
        ' refers to undeclared variables.
        vSql = vSql & ",@Clase1"
        vSql = vSql & ",@Clase2"
        vSql = vSql & ",@Clase3"

        ' The last two arguments are always sent as empty string literals.
        vSql = vSql + ",''"
        vSql = vSql + ",''"

        Abre_Coneccion(False)
        Dim dataadapter As New SqlClient.SqlDataAdapter(vSql, Conn)
        dataadapter.SelectCommand.Parameters.AddWithValue("@IdAvance", Val(TxtIdAvance.Text))
        ' With VB string comparison, Nothing equals "", so an unset global is sent as an empty
        ' string instead of as a null parameter.
        dataadapter.SelectCommand.Parameters.AddWithValue("@Clase1", IIf(xclase1 <> "", xclase1, ""))
        dataadapter.SelectCommand.Parameters.AddWithValue("@Clase2", IIf(xclase2 <> "", xclase2, ""))
        dataadapter.SelectCommand.Parameters.AddWithValue("@Clase3", IIf(xclase3 <> "", xclase3, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable

        dataadapter.Fill(dt)

        bs.DataSource = dt
        ' The grid is bound to the DataTable itself here, so the BindingSource position has no
        ' effect unless the grid is rebound below.
        DGVRecursos.DataSource = bs.DataSource

        Cierra_Coneccion()

        ' KeyBuscar is a string, so it is converted to a number for this test; "0" from Load skips
        ' the lookup, while a saved IdAvanceRec such as "57" finds that row.
        If Not KeyBuscar = 0 Then
            Dim x As Integer = bs.Find("IdAvanceRec", KeyBuscar)
            bs.Position = x
            ' Rebinding to the BindingSource makes the Position just set the grid's current row;
            ' Find returns -1 when the row is gone, and the scroll is then skipped.
            DGVRecursos.DataSource = bs
            If Not x < 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = x
            End If
        End If


        ' Refreshes the total boxes for whatever row is current after the rebinding.
        Suma_Recurso()
    End Sub
    '------------------------------------------------------
    'Buscar de acuerdo a los campos ingresados
    '------------------------------------------------------
    Private Sub Buscar_Campos()

        Abre_Coneccion(False)
        ' The filter builds on the view's own IdAvance, e.g. IdAvance=12 and IdRec like '%A1%';
        ' the two text boxes are the ones Suma_Recurso fills from the selected row, so by default
        ' the filter narrows to that row's resource.
        Dim vSql As String = "IdAvance=" & Val(TxtIdAvance.Text)
        If (TxtTotIdRec.Text) <> "" Then
            vSql = vSql & " and IdRec like '%" & IIf(TxtTotIdRec.Text <> "", TxtTotIdRec.Text, "") & "%'"
        End If

        If (TxtTotlNombreRec.Text) <> "" Then
            vSql = vSql & " and Nombre like '%" & IIf(TxtTotlNombreRec.Text <> "", TxtTotlNombreRec.Text, "") & "%'"
        End If


        miVista.RowFilter = vSql
        DGVRecursos.Refresh()

        If Not KeyBuscar = "" Then
            ' DataView.Find searches only the sort key, so the view is sorted by IdAvanceRec
            ' first; Find gives -1 when the key is not in the filtered rows.
            miVista.Sort = "IdAvanceRec"
            If Not miVista.Find(KeyBuscar) < 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = miVista.Find(KeyBuscar)
            End If
        End If

    End Sub

    Private Sub DGVRecursos_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVRecursos.CellValueChanged


        Dim idx As Integer
        Dim idy As Integer
        ' Re-entrant commits while a save or reload is pending are ignored; the flag is only
        ' cleared by the queued delegate at the end.
        If Grabando Then Exit Sub
        Grabando = True

        ' Only an edit on a selected current cell is saved; values set without a selected current
        ' cell skip the save, but the flag is still reset below.
        If Not IsNothing(DGVRecursos.CurrentCell) = True Then
            If DGVRecursos.CurrentCell.Selected = True Then

                ' Stored before the save so the queued reload of Llena_Campos can find this record
                ' again by key.
                KeyBuscar = DGVRecursos.Item("IdAvanceRec", DGVRecursos.CurrentCell.RowIndex).Value
                idx = DGVRecursos.CurrentCell.RowIndex
                idy = DGVRecursos.CurrentCell.ColumnIndex

                ' The branches go by column position, so they depend on the column order returned
                ' by the buscar procedure; edits in other columns save nothing.
                If e.ColumnIndex = 36 Then

                    Grabar_PorGastar()

                    '36 CantPorGastar
                    '37 PunitPorGastar
                ElseIf e.ColumnIndex = 37 Then

                    Grabar_PorGastar()

                ElseIf e.ColumnIndex = 31 Then

                    ' Columns 31, 32 and 33 all call the same procedure with the row's keys and
                    ' differ only in how @cantidad is computed and which @Tipo is sent.
                    Dim vsql1 As String
                    vsql1 = "TORVEREX_ComprasGestionCostosAvance_GrabarAvanceManualA"
                    Try
                        Abre_Coneccion(False)
                        Dim Comm As New SqlCommand(vsql1, Conn)
                        Comm.CommandType = CommandType.StoredProcedure

                        Dim PUPrecioU = New SqlParameter("@IdAvance", SqlDbType.BigInt)
                        PUPrecioU.Value = Val(TxtIdAvance.Text)
                        Comm.Parameters.Add(PUPrecioU)

                        Dim PUPrecioU1 = New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
                        PUPrecioU1.Value = DGVRecursos.Item("CodigoArea", DGVRecursos.CurrentCell.RowIndex).Value
                        Comm.Parameters.Add(PUPrecioU1)

                        Dim PUPrecioU2 = New SqlParameter("@Partida", SqlDbType.VarChar, 15)
                        PUPrecioU2.Value = DGVRecursos.Item("Partida", DGVRecursos.CurrentCell.RowIndex).Value
                        Comm.Parameters.Add(PUPrecioU2)

                        Dim PUPrecioU3 = New SqlParameter("@IdDet", SqlDbType.BigInt)
                        PUPrecioU3.Value = Val(DGVRecursos.Item("IdDet", DGVRecursos.CurrentCell.RowIndex).Value)
                        Comm.Parameters.Add(PUPrecioU3)

                        Dim PUPrecioU4 = New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
                        PUPrecioU4.Value = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                        Comm.Parameters.Add(PUPrecioU4)

                        Dim PUPrecioU5 = New SqlParameter("@IdAnalisis", SqlDbType.BigInt)
                        PUPrecioU5.Value = Val(DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value)
                        Comm.Parameters.Add(PUPrecioU5)

                        Dim PUPrecioU6 = New SqlParameter("@cantidad", SqlDbType.Money)
                        ' The quantity comes from a percentage of the area amount: EjecPorc 25
                        ' with CantArea 80 sends 25 * 80 / 100 = 20; a zero CantArea sends 0.
                        If Not CDbl(DGVRecursos.Item("CantArea", DGVRecursos.CurrentCell.RowIndex).Value) = 0 Then
                            PUPrecioU6.Value = CDbl(DGVRecursos.Item("EjecPorc", DGVRecursos.CurrentCell.RowIndex).Value) * CDbl(DGVRecursos.Item("CantArea", DGVRecursos.CurrentCell.RowIndex).Value) / 100
                        Else
                            PUPrecioU6.Value = 0
                        End If
                        Comm.Parameters.Add(PUPrecioU6)

                        Dim PUPrecioU7 = New SqlParameter("@Tipo", SqlDbType.VarChar, 15)
                        PUPrecioU7.Value = "Area"
                        Comm.Parameters.Add(PUPrecioU7)

                        Dim DR1 As SqlDataReader
                        ' The procedure is run through a reader whose rows are not read; only its
                        ' effect on the database is used.
                        DR1 = Comm.ExecuteReader()
                        Cierra_Coneccion()

                    Catch ex As Exception

                        MsgBox(ex.ToString)

                    End Try

                    ' Queued outside the Try, so the grid reloads even when the save failed and
                    ' the message box was shown.
                    BeginInvoke(New MethodInvoker(Sub() Llena_Campos(0)))
                ElseIf e.ColumnIndex = 32 Then

                    Dim vsql1 As String
                    vsql1 = "TORVEREX_ComprasGestionCostosAvance_GrabarAvanceManualA"
                    Try
                        Abre_Coneccion(False)
                        Dim Comm As New SqlCommand(vsql1, Conn)
                        Comm.CommandType = CommandType.StoredProcedure

                        Dim PUPrecioU = New SqlParameter("@IdAvance", SqlDbType.BigInt)
                        PUPrecioU.Value = Val(TxtIdAvance.Text)
                        Comm.Parameters.Add(PUPrecioU)

                        Dim PUPrecioU1 = New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
                        PUPrecioU1.Value = DGVRecursos.Item("CodigoArea", DGVRecursos.CurrentCell.RowIndex).Value
                        Comm.Parameters.Add(PUPrecioU1)

                        Dim PUPrecioU2 = New SqlParameter("@Partida", SqlDbType.VarChar, 15)
                        PUPrecioU2.Value = DGVRecursos.Item("Partida", DGVRecursos.CurrentCell.RowIndex).Value
                        Comm.Parameters.Add(PUPrecioU2)

                        Dim PUPrecioU3 = New SqlParameter("@IdDet", SqlDbType.BigInt)
                        PUPrecioU3.Value = Val(DGVRecursos.Item("IdDet", DGVRecursos.CurrentCell.RowIndex).Value)
                        Comm.Parameters.Add(PUPrecioU3)

                        Dim PUPrecioU4 = New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
                        PUPrecioU4.Value = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                        Comm.Parameters.Add(PUPrecioU4)

                        Dim PUPrecioU5 = New SqlParameter("@IdAnalisis", SqlDbType.BigInt)
                        PUPrecioU5.Value = Val(DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value)
                        Comm.Parameters.Add(PUPrecioU5)

                        Dim PUPrecioU6 = New SqlParameter("@cantidad", SqlDbType.Money)
                        ' For column 32 the executed area quantity is sent as entered, with Tipo
                        ' "Area" as in column 31.
                        PUPrecioU6.Value = CDbl(DGVRecursos.Item("CantEjecArea", DGVRecursos.CurrentCell.RowIndex).Value)
                        Comm.Parameters.Add(PUPrecioU6)

                        Dim PUPrecioU7 = New SqlParameter("@Tipo", SqlDbType.VarChar, 15)
                        PUPrecioU7.Value = "Area"
                        Comm.Parameters.Add(PUPrecioU7)

                        Dim DR1 As SqlDataReader
                        DR1 = Comm.ExecuteReader()
                        Cierra_Coneccion()

                    Catch ex As Exception

                        MsgBox(ex.ToString)

                    End Try

                    BeginInvoke(New MethodInvoker(Sub() Llena_Campos(0)))
                ElseIf e.ColumnIndex = 33 Then

                    Dim vsql1 As String
                    vsql1 = "TORVEREX_ComprasGestionCostosAvance_GrabarAvanceManualA"
                    Try
                        Abre_Coneccion(False)
                        Dim Comm As New SqlCommand(vsql1, Conn)
                        Comm.CommandType = CommandType.StoredProcedure

                        Dim PUPrecioU = New SqlParameter("@IdAvance", SqlDbType.BigInt)
                        PUPrecioU.Value = Val(TxtIdAvance.Text)
                        Comm.Parameters.Add(PUPrecioU)

                        Dim PUPrecioU1 = New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
                        PUPrecioU1.Value = DGVRecursos.Item("CodigoArea", DGVRecursos.CurrentCell.RowIndex).Value
                        Comm.Parameters.Add(PUPrecioU1)

                        Dim PUPrecioU2 = New SqlParameter("@Partida", SqlDbType.VarChar, 15)
                        PUPrecioU2.Value = DGVRecursos.Item("Partida", DGVRecursos.CurrentCell.RowIndex).Value
                        Comm.Parameters.Add(PUPrecioU2)

                        Dim PUPrecioU3 = New SqlParameter("@IdDet", SqlDbType.BigInt)
                        PUPrecioU3.Value = Val(DGVRecursos.Item("IdDet", DGVRecursos.CurrentCell.RowIndex).Value)
                        Comm.Parameters.Add(PUPrecioU3)

                        Dim PUPrecioU4 = New SqlParameter("@IdRec", SqlDbType.VarChar, 20)
                        PUPrecioU4.Value = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                        Comm.Parameters.Add(PUPrecioU4)

                        Dim PUPrecioU5 = New SqlParameter("@IdAnalisis", SqlDbType.BigInt)
                        PUPrecioU5.Value = Val(DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value)
                        Comm.Parameters.Add(PUPrecioU5)

                        Dim PUPrecioU6 = New SqlParameter("@cantidad", SqlDbType.Money)
                        ' For column 33 the executed quantity of the whole partida is sent, and
                        ' @Tipo switches to "Partida".
                        PUPrecioU6.Value = CDbl(DGVRecursos.Item("CantEjecPartida", DGVRecursos.CurrentCell.RowIndex).Value)
                        Comm.Parameters.Add(PUPrecioU6)

                        Dim PUPrecioU7 = New SqlParameter("@Tipo", SqlDbType.VarChar, 15)
                        PUPrecioU7.Value = "Partida"
                        Comm.Parameters.Add(PUPrecioU7)

                        Dim DR1 As SqlDataReader
                        DR1 = Comm.ExecuteReader()
                        Cierra_Coneccion()

                    Catch ex As Exception

                        MsgBox(ex.ToString)

                    End Try

                    BeginInvoke(New MethodInvoker(Sub() Llena_Campos(0)))
                End If
                ' The reload rebinds the grid, so the cursor is put back by position. The row
                ' index is the old one, so it lands on the same record only if the procedure
                ' returns the rows in the same order. Reload and cursor wait until the grid has finished the edit: the Enter's
                ' or a click's move to another cell would reach the reloaded grid's stale cells (Mono).
                BeginInvoke(New MethodInvoker(Sub() DGVRecursos.CurrentCell = DGVRecursos(idy, idx)))
            End If
        End If
        ' Delegates queued with BeginInvoke run in the order they were posted, so the flag is
        ' cleared only after the queued reload and the cursor restore have run, and their
        ' re-commits are still ignored.
        BeginInvoke(New MethodInvoker(Sub() Grabando = False))

    End Sub
    ''' <summary>
    ''' Saves the quantity and unit price still to be spent for the current row, keyed by
    ''' IdAvanceRec, with the values already committed to the grid cells.
    ''' </summary>
    Private Sub Grabar_PorGastar()

        Dim Comm As SqlCommand, DR As SqlDataReader
        Dim vSql As String

        Try

            Abre_Coneccion(False)

            vSql = "TORVEREX_ComprasGestionCostosAvance_GrabaPorGastar"

            Comm = New SqlCommand(vSql, Conn)

            Comm.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds.
            Comm.CommandTimeout = 15000

            Dim PUidavanceRec = New SqlParameter("@idavanceRec", SqlDbType.BigInt)
            PUidavanceRec.Value = DGVRecursos.Item("IdAvanceRec", DGVRecursos.CurrentCell.RowIndex).Value
            Comm.Parameters.Add(PUidavanceRec)

            Dim PUCantPorGastar = New SqlParameter("@CantPorGastar", SqlDbType.Money)
            PUCantPorGastar.Value = DGVRecursos.Item("CantPorGastar", DGVRecursos.CurrentCell.RowIndex).Value
            Comm.Parameters.Add(PUCantPorGastar)

            Dim PUPunitPorGastar = New SqlParameter("@PUnitPorGastar", SqlDbType.Money)
            PUPunitPorGastar.Value = DGVRecursos.Item("PunitPorGastar", DGVRecursos.CurrentCell.RowIndex).Value
            Comm.Parameters.Add(PUPunitPorGastar)

            DR = Comm.ExecuteReader()

            Cierra_Coneccion()

            ' Inside the Try, so unlike the other column saves, the reload is queued only when the
            ' procedure ran without error.
            BeginInvoke(New MethodInvoker(Sub() Llena_Campos(0)))


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Restores the default cursor whether or not the save failed.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ListBClaseN1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ListBClaseN2_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub DGVRecursos_SelectionChanged(sender As Object, e As EventArgs) Handles DGVRecursos.SelectionChanged
        ' Each selection change runs a query for the new row's totals.
        Suma_Recurso()
    End Sub

    ''' <summary>
    ''' Fills the total and resource boxes for the selected row from the suma procedure, keyed by
    ''' that row's IdAvance and IdRec; without a selected current cell nothing is queried and the
    ''' boxes keep their values.
    ''' </summary>
    Private Sub Suma_Recurso()

        Dim reader As SqlDataReader
        Dim comando As SqlCommand

        If Not IsNothing(DGVRecursos.CurrentCell) = True Then
            If DGVRecursos.CurrentCell.Selected = True Then

                Abre_Coneccion(False)

                comando = New SqlCommand()
                comando.CommandText = "exec TORVEREX_ComprasGestionGastosAvance_suma @IdAvance,@IdRec"
                comando.Parameters.AddWithValue("@IdAvance", DGVRecursos.Item("IdAvance", DGVRecursos.CurrentCell.RowIndex).Value)
                comando.Parameters.AddWithValue("@IdRec", DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value)
                comando.Connection = Conn

                reader = comando.ExecuteReader()

                If reader.Read Then

                    ' A null column becomes 0 for the amounts and "" for the texts; if the
                    ' procedure returns no row, every box keeps its earlier value.
                    TxtSumaCantPto.Text = IIf(DBNull.Value.Equals(reader.Item("TotalPptoW")) = True, 0, reader.Item("TotalPptoW"))
                    TxtSumaValorPto.Text = IIf(DBNull.Value.Equals(reader.Item("TotalValPpto")) = True, 0, reader.Item("TotalValPpto"))
                    TxtSumaCantAvance.Text = IIf(DBNull.Value.Equals(reader.Item("TotalCantAvance")) = True, 0, reader.Item("TotalCantAvance"))
                    TxtSumaValorAvance.Text = IIf(DBNull.Value.Equals(reader.Item("TotalValAvance")) = True, 0, reader.Item("TotalValAvance"))
                    TxtSumaCantPGastar.Text = IIf(DBNull.Value.Equals(reader.Item("TotalCantPorGastar")) = True, 0, reader.Item("TotalCantPorGastar"))
                    TxtSumaValorPGastar.Text = IIf(DBNull.Value.Equals(reader.Item("TotalValorPorGastar")) = True, 0, reader.Item("TotalValorPorGastar"))

                    txtsumaesperado.Text = IIf(DBNull.Value.Equals(reader.Item("CostoEsperado")) = True, 0, reader.Item("CostoEsperado"))
                    txtsumadiferencia.Text = IIf(DBNull.Value.Equals(reader.Item("Diferencia")) = True, 0, reader.Item("Diferencia"))

                    TxtTotlNombreRec.Text = IIf(DBNull.Value.Equals(reader.Item("NombreRec")) = True, "", reader.Item("NombreRec"))
                    TxtTotIdRec.Text = IIf(DBNull.Value.Equals(reader.Item("IdRec")) = True, "", reader.Item("IdRec"))
                    TxtUnidadRec.Text = IIf(DBNull.Value.Equals(reader.Item("UnidadRec")) = True, "", reader.Item("UnidadRec"))

                End If

                ' Amounts are shown with two decimals and group separators of the current culture,
                ' e.g. 1234.5 becomes 1,234.50 under a culture that groups with commas; text that
                ' is not numeric is left as it is.
                If IsNumeric(TxtSumaCantPto.Text) Then
                    TxtSumaCantPto.Text = CDbl(TxtSumaCantPto.Text).ToString("N2")
                End If
                If IsNumeric(TxtSumaValorPto.Text) Then
                    TxtSumaValorPto.Text = CDbl(TxtSumaValorPto.Text).ToString("N2")
                End If

                If IsNumeric(TxtSumaCantAvance.Text) Then
                    TxtSumaCantAvance.Text = CDbl(TxtSumaCantAvance.Text).ToString("N2")
                End If
                If IsNumeric(TxtSumaValorAvance.Text) Then
                    TxtSumaValorAvance.Text = CDbl(TxtSumaValorAvance.Text).ToString("N2")
                End If

                If IsNumeric(TxtSumaCantPGastar.Text) Then
                    TxtSumaCantPGastar.Text = CDbl(TxtSumaCantPGastar.Text).ToString("N2")
                End If
                If IsNumeric(TxtSumaValorPGastar.Text) Then
                    TxtSumaValorPGastar.Text = CDbl(TxtSumaValorPGastar.Text).ToString("N2")
                End If

                If IsNumeric(txtsumaesperado.Text) Then
                    txtsumaesperado.Text = CDbl(txtsumaesperado.Text).ToString("N2")
                End If
                If IsNumeric(txtsumadiferencia.Text) Then
                    txtsumadiferencia.Text = CDbl(txtsumadiferencia.Text).ToString("N2")
                End If


                ' The reader is closed before the connection so that the next command on the
                ' shared connection can run.
                reader.Close()
                Cierra_Coneccion()

            End If

        End If

    End Sub

    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        ' Actualiza_RecDetalle shows its own error, and the form then closes whether or not the
        ' update succeeded.
        If MsgBox("Esta seguro desea grabar, actualizará las Cantidades y Valores Por Gastar de toda la Clase de Recursos", MsgBoxStyle.YesNo) = vbYes Then
            Actualiza_RecDetalle()
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Runs the class-wide update for the advance, restricted by the same three class values that
    ''' filtered the grid.
    ''' </summary>
    Private Sub Actualiza_RecDetalle()

        Dim Comm As SqlCommand, DR As SqlDataReader
        Dim vSql As String
        Try

            Abre_Coneccion(False)
            vSql = "TORVEREX_ComprasGestionDet_ActualizaDeAvance"
            Comm = New SqlCommand(vSql, Conn)
            Comm.CommandType = CommandType.StoredProcedure
            Comm.CommandTimeout = 15000
            Dim PUPresupuesto = New SqlParameter("@idavance", SqlDbType.BigInt)
            ' The advance is read from the current grid row, not from TxtIdAvance; with no current
            ' cell the lookup throws inside the Try and only the message box appears.
            PUPresupuesto.Value = DGVRecursos.Item("IdAvance", DGVRecursos.CurrentCell.RowIndex).Value
            Comm.Parameters.Add(PUPresupuesto)
            Dim PUClase1 = New SqlParameter("@Clase1", SqlDbType.VarChar, 10)
            PUClase1.Value = xclase1
            Comm.Parameters.Add(PUClase1)
            Dim PUClase2 = New SqlParameter("@Clase2", SqlDbType.VarChar, 10)
            PUClase2.Value = xclase2
            Comm.Parameters.Add(PUClase2)
            Dim PUClase3 = New SqlParameter("@Clase3", SqlDbType.VarChar, 10)
            PUClase3.Value = xclase3
            Comm.Parameters.Add(PUClase3)

            DR = Comm.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Closes without running any class-wide update; the cell edits already saved stay saved.
        If MsgBox("Esta seguro desea salir sin grabar la actualización de las Cantidades y Valores Por Gastar.", MsgBoxStyle.YesNo) = vbYes Then
            Me.Close()
        End If

    End Sub

    Private Sub Button100_Click(sender As Object, e As EventArgs) Handles Button100.Click

        Dim Comm As SqlCommand, DR As SqlDataReader
        Try

            Abre_Coneccion(False)

            ' Runs GrabaPorGastar100 for every row of the advance that matches the three class
            ' values, not only for the selected row.
            Comm = New SqlCommand("TORVEREX_ComprasGestionCostosAvance_GrabaPorGastar100", Conn)
            Comm.CommandType = CommandType.StoredProcedure
            Comm.CommandTimeout = 15000
            Dim PUPresupuesto = New SqlParameter("@idavance", SqlDbType.BigInt)
            PUPresupuesto.Value = DGVRecursos.Item("IdAvance", DGVRecursos.CurrentCell.RowIndex).Value
            Comm.Parameters.Add(PUPresupuesto)
            Dim PUClase1 = New SqlParameter("@Clase1", SqlDbType.VarChar, 10)
            PUClase1.Value = xclase1
            Comm.Parameters.Add(PUClase1)
            Dim PUClase2 = New SqlParameter("@Clase2", SqlDbType.VarChar, 10)
            PUClase2.Value = xclase2
            Comm.Parameters.Add(PUClase2)
            Dim PUClase3 = New SqlParameter("@Clase3", SqlDbType.VarChar, 10)
            PUClase3.Value = xclase3
            Comm.Parameters.Add(PUClase3)

            DR = Comm.ExecuteReader()

            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Outside the Try, so the grid is reloaded even after a failure; it runs directly, and
        ' KeyBuscar keeps the last edited record for the lookup.
        Llena_Campos(0)

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click

        Dim ObjAyuda As New FormAAyuda()
        ' Writes this form's name into the same global from which Load took the advance key,
        ' before the help form is shown.
        VELTEVIK_LlaveActual = "FormEComprasGestionDetCos"
        ObjAyuda.Show()

    End Sub
End Class
