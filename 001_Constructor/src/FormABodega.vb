' Lists warehouse exit ("Salida Bodega") documents awaiting approval for the current client and
' company, filtered by the form's combos and date pickers, and lets the user approve or edit the
' selected row. Load fills the filter controls first and then runs the search, because Buscar
' reads those controls. Aprobar and Editar both end by calling Buscar, so the grid is rebuilt
' after every change. Editar hands its keys to the edit form through shared VELTEVIK_ globals and
' records the row key in KeyBuscar, which Buscar uses to reselect that row after reloading. Option
' Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormABodega

    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdBCabeza of the row last opened for editing; 0 means Buscar does not reposition the grid.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormABodega_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated


    End Sub

    Private Sub FormAEstadoPago_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormABodega_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Keeps the action the form was opened with, since Editar overwrites VELTEVIK_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Reset so the first search does not try to reselect a row from an earlier session of this
        ' form.
        KeyBuscar = 0
        Inicia_campos()
        Buscar()

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub
    ''' <summary>
    ''' Stamps today's date into each approval slot whose user matches the current user, then sends
    ''' all four user/date pairs of the row to the approval procedure, reloads the grid and updates
    ''' the header state.
    ''' </summary>
    Private Sub Aprobar()

        Dim cmd As SqlCommand
        Dim rec As SqlDataReader
        Dim prm_cliente As SqlParameter
        Dim prm_empresa As SqlParameter
        Dim prm_tipodoc As SqlParameter
        Dim prm_nrodoc As SqlParameter

        Dim prm_usuario1 As SqlParameter
        Dim prm_usuario2 As SqlParameter
        Dim prm_usuario3 As SqlParameter
        Dim prm_usuario4 As SqlParameter
        Dim prm_fecha1 As SqlParameter
        Dim prm_fecha2 As SqlParameter
        Dim prm_fecha3 As SqlParameter
        Dim prm_fecha4 As SqlParameter

        Dim wNumero As Long
        Dim wNumeroObra As String

        ' With no current or selected row there is nothing to approve, so the call does nothing.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If Not DGVBuscar.CurrentCell.Selected Then Exit Sub

        ' More than one slot can match the current user, and each matching one is stamped; the
        ' short-date text is later sent as VarChar(10).
        If DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
        If DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
        If DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
        If DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)

        ' Read before the Try because Buscar at the end of the Try rebinds the grid, after which
        ' the current row may no longer be this document.
        wNumero = DGVBuscar("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
        wNumeroObra = DGVBuscar("NroBodObra", DGVBuscar.CurrentCell.RowIndex).Value.ToString

        Try
            Abre_Coneccion(False)

            cmd = New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            prm_cliente = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prm_cliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(prm_cliente)

            prm_empresa = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prm_empresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(prm_empresa)

            prm_tipodoc = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            prm_tipodoc.Value = "Salida Bodega"
            cmd.Parameters.Add(prm_tipodoc)

            prm_nrodoc = New SqlParameter("@nrodoc", SqlDbType.BigInt)
            prm_nrodoc.Value = DGVBuscar("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prm_nrodoc)

            prm_usuario1 = New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
            prm_usuario1.Value = DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prm_usuario1)

            prm_usuario2 = New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
            prm_usuario2.Value = DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prm_usuario2)

            prm_usuario3 = New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
            prm_usuario3.Value = DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prm_usuario3)

            prm_usuario4 = New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
            prm_usuario4.Value = DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prm_usuario4)

            prm_fecha1 = New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
            prm_fecha1.Value = DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prm_fecha1)

            prm_fecha2 = New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
            prm_fecha2.Value = DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prm_fecha2)

            prm_fecha3 = New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
            prm_fecha3.Value = DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prm_fecha3)

            prm_fecha4 = New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
            prm_fecha4.Value = DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prm_fecha4)

            rec = cmd.ExecuteReader()

            Cierra_Coneccion()

            Buscar()

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

        ' Runs only after a successful approval and reload; the obra is taken from the filter
        ' combo rather than from the row, and aEstadoAprobado(2) is passed as the new state.
        Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, ComboObra.Text, "Salida Bodega", wNumero, aEstadoAprobado(2), "Salida Bodega", wNumeroObra)

    End Sub

    ''' <summary>
    ''' Runs the approval-list procedure with the eight filter values, fills a new DataTable and
    ''' binds it, then optionally moves to the row in KeyBuscar.
    ''' </summary>
    Private Sub Buscar()

        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim bs As BindingSource
        Dim loc_select As String

        Abre_Coneccion(False)

        loc_select = "exec TORVEREX_BodegaSalida_Aprobar @cliente,@empresa,@obra,@desde,@hasta,@estado,@tipobod,@usuario"

        da = New SqlDataAdapter(loc_select, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' IIf evaluates both branches and only swaps an empty text for an empty string, so in
        ' effect the combo text is passed as it is.
        da.SelectCommand.Parameters.AddWithValue("@obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))
        ' CStr of a DateTimePicker value is never empty, so the dates are always sent as text in
        ' the current culture's format.
        da.SelectCommand.Parameters.AddWithValue("@desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@tipobod", IIf(ComboTipoBod.Text <> "", ComboTipoBod.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@usuario", VELTEVIK_Usuario & "")
        bs = New BindingSource
        dt = New DataTable
        ' Timeout in seconds, long enough for wide date ranges.
        da.SelectCommand.CommandTimeout = 1000

        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        ' Example: KeyBuscar 57 found at index 3 gives Position 3 and scrolls row 3 to the top; if
        ' it is not found, Find returns -1 and no scrolling is done.
        If KeyBuscar <> 0 Then
            Dim indice As Integer
            indice = bs.Find("IdBCabeza", KeyBuscar)
            bs.Position = indice
            ' Rebinding through the BindingSource lets its Position become the grid's current row.
            DGVBuscar.DataSource = bs
            If indice >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = indice
        End If

    End Sub

    ''' <summary>
    ''' Sets default filters that match every document, loads the combo lists, and sets up
    ''' single-row selection.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtUsuario.Text = VELTEVIK_Usuario
        ComboObra.Text = ""
        ComboEstado.Text = ""
        ' "01/01/..." reads the same in day-first and month-first cultures, so the range is 1 Jan
        ' 2000 to 1 Jan 2040 either way.
        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = "01/01/2040"

        ComboEstado.Items.Clear()
        ' The leading blank item means "no filter" for the stored procedure.
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0

        ComboTipoBod.Items.Clear()
        ComboTipoBod.Items.Add("")
        ' Only types at indices 3 to 10 of aTipoBod are offered here.
        ComboTipoBod.Items.Add(aTipoBod(3))
        ComboTipoBod.Items.Add(aTipoBod(4))
        ComboTipoBod.Items.Add(aTipoBod(5))
        ComboTipoBod.Items.Add(aTipoBod(6))
        ComboTipoBod.Items.Add(aTipoBod(7))
        ComboTipoBod.Items.Add(aTipoBod(8))
        ComboTipoBod.Items.Add(aTipoBod(9))
        ComboTipoBod.Items.Add(aTipoBod(10))
        ComboTipoBod.SelectedIndex = 0

        Call Llena_Obras()
        ' Set after the combo is bound, so that the new data source does not replace it.
        ComboObra.Text = VELTEVIK_Obra

        ' One full-row selection means CurrentCell.RowIndex always identifies a single document
        ' for Aprobar and Editar.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        'Columans del Grid

        LabelObra.Text = VELTEVIK_NombreCR.Trim

        ' Renames the Obra column to the label held in VELTEVIK_NombreCR.
        For Each dgvc As DataGridViewColumn In DGVBuscar.Columns
            If dgvc.Name = "Obra" Then dgvc.HeaderText = VELTEVIK_NombreCR.Trim
        Next


    End Sub

    ''' <summary>
    ''' Binds ComboObra to the works list for the current client and company; the other three
    ''' procedure arguments are fixed literals.
    ''' </summary>
    Private Sub Llena_Obras()

        Dim loc_select As String
        Dim da As SqlDataAdapter
        Dim ds As New DataSet

        loc_select = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"
        Abre_Coneccion(False)
        da = New SqlDataAdapter(loc_select, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' No Try here, so a query failure reaches the caller, which is the Load handler.
        da.Fill(ds, "obras")
        ComboObra.DataSource = ds.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        Cierra_Coneccion()

    End Sub

    Private Sub ButtonAprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobar.Click
        Aprobar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    ''' <summary>
    ''' Opens the selected document in FormEBodSalida as a modal dialog, then reloads the grid and
    ''' reselects the same document.
    ''' </summary>
    Private Sub Editar()

        Dim NuevaFormE As New FormEBodSalida

        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If Not DGVBuscar.CurrentCell.Selected Then Exit Sub

        ' The mode and keys (IdBCabeza, TipoBod) reach the edit form only through these globals,
        ' and the third key is cleared so no earlier value carries over.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual2 = DGVBuscar("TipoBod", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual3 = ""
        ' Buscar after the dialog uses this to put the grid back on the edited row.
        KeyBuscar = DGVBuscar("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value

        NuevaFormE.ShowDialog()
        ' ShowDialog does not dispose the form when it closes, so it is released here.
        NuevaFormE.Dispose()

        Buscar()

    End Sub

End Class
