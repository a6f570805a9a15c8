' Lists the documents of one type waiting for approval in the DGVBuscar grid, and lets the user
' approve the selected one or open it for editing. Picking a type in ListBTipo runs buscar, which
' calls that type's Buscar_ routine. Most of these go through Buscar_Aprobar, which runs a stored
' procedure filtered by client, company, obra, date range and user, then binds the result to the
' grid. The approve, master-approve and edit buttons read the row's TipoDocApro column and call
' the matching Aprobar_ or Editar_ routine, and each approval reloads the list through buscar.
' Shared session values such as VELTEVIK_Obra, IdPPto, xdesde, xhasta and KeyBuscar carry filters
' between these calls, and Option Compare Text makes every = and <> test on strings here ignore
' letter case.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormADocumentosTodos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs ClearMemory on every close, whatever the reason, and never cancels the close.
    ''' </summary>
    Private Sub FormACompraOC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormACompraOC_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' dtParDoc holds the document parameters read once at load, and MOD_AccionActual copies
        ' the session's current action.
        dtParDoc = ParamObtenerDocumentos()
        MOD_AccionActual = VELTEVIK_AccionActual
        ' KeyBuscar starts at 0, so the first lists the Buscar_ routines bind do not try to
        ' reselect a row by key.
        KeyBuscar = 0
        Inicia_campos()
    End Sub

    Private Sub ListBTipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBTipo.SelectedIndexChanged
        ' Each change of the selected type reloads the grid for the newly chosen type.
        buscar()
    End Sub

    Private Sub buscar()
        ' An empty type selection leaves the grid and buttons as they are.
        If ListBTipo.Text = "" Then
            Exit Sub
        End If
        ' The type names are tested one after another against the list text. They must match the
        ' ListBTipo entries, apart from case, and a text that matches none loads nothing but still
        ' updates the buttons below.
        If ListBTipo.Text = "Inic.Partida" Then
            Llenar_IP()
        End If
        If ListBTipo.Text = "S.Recursos" Then
            llenar_sr()
        End If
        If ListBTipo.Text = "O.Compra" Then
            Buscar_OC()
        End If
        If ListBTipo.Text = "S.Cotizacion" Then
            Buscar_sc()
        End If
        If ListBTipo.Text = "Doc. Tributarios" Then
            Buscar_CompDoc()
        End If
        If ListBTipo.Text = "Asignacion EP" Then
            Buscar_AsigEP()
        End If
        If ListBTipo.Text = "Estados de Pago" Then
            Buscar_Ep()
        End If
        If ListBTipo.Text = "Salida de Bodega" Then
            Buscar_SalBod()
        End If
        If ListBTipo.Text = "Doc.Contablidad" Then
            Buscar_libCont()
        End If
        If ListBTipo.Text = "Liquidacion Maq" Then
            Buscar_liqMaquinaria()
        End If
        If ListBTipo.Text = "Retenciones" Then
            ' Retenciones and Adelantos Est Pago share one procedure and key column. The list text
            ' itself goes in as @TipoDoc to tell them apart.
            Buscar_RetencionesAdelantos("Retenciones")
        End If
        If ListBTipo.Text = "Adelantos Est Pago" Then
            Buscar_RetencionesAdelantos("Adelantos Est Pago")
        End If
        If ListBTipo.Text = "D_Remuneraciones" Then
            Buscar_DescargaRemuneraciones()
        End If
        If ListBTipo.Text = "Anticipo Prov." Then
            Buscar_AnticipoProv()
        End If
        If ListBTipo.Text = "AdminVI" Then
            Buscar_Admin()
        End If
        If ListBTipo.Text = "Reserva" Then
            Buscar_Reserva()
        End If
        If ListBTipo.Text = "Financiamiento" Then
            Buscar_Financiamiento()
        End If
        If ListBTipo.Text = "Promesa" Then
            Buscar_Promesa()
        End If
        If ListBTipo.Text = "Escritura" Then
            Buscar_Escritura()
        End If
        If ListBTipo.Text = "Cotizacion" Then
            Buscar_Cotizacion()
        End If
        If ListBTipo.Text = "Proyecto" Then
            Buscar_Proyecto()
        End If
        If ListBTipo.Text = "Producto" Then
            Buscar_Producto()
        End If
        If ListBTipo.Text = "Notas de Venta" Then
            Buscar_NV()
        End If
        ' After the reload the buttons follow the current row. When Chequea_AprobNormal finds no
        ' normal approval for that row's TipoDocApro, only the master button is enabled; otherwise
        ' only the normal approve button is.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Not Chequea_AprobNormal(DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value) Then
                    ButtonAprobMaestro.Enabled = True
                    ButtonAprobar.Enabled = False
                Else
                    ButtonAprobMaestro.Enabled = False
                    ButtonAprobar.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        editarSel()
    End Sub

    ''' <summary>
    ''' Fills the date range, user, obra list, current obra and budget from the session values.
    ''' </summary>
    Private Sub Inicia_campos()
        ' The lower bound is a fixed early date string. xhasta is the same day and month one year
        ' after VELTEVIK_Fecha, so documents dated up to a year past the session date still appear.
        xdesde = "01/01/1968"
        xhasta = DateAdd(DateInterval.Year, 1, VELTEVIK_Fecha)
        TxtUsuario.Text = VELTEVIK_Usuario
        Llena_Obras()
        ' The obra is written after Llena_Obras binds the list, because binding a new DataSource
        ' moves the combo's selection.
        ComboObra.Text = VELTEVIK_Obra
        ' busca_ppto reads ComboObra.Text, so it has to run after the combo shows VELTEVIK_Obra to
        ' pick up that obra's budget id.
        busca_ppto()
        ' One whole row is selected at a time. The CurrentCell.Selected checks elsewhere in this
        ' form use this to tell that a row is chosen.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        txtCodProy.Text = VELTEVIK_Proyecto
    End Sub

    ''' <summary>
    ''' Looks up the chosen obra through TORVEREX_mobras_editar and stores its IdPptoTrabajo in
    ''' IdPPto. An empty combo gives 0, and when no row comes back IdPPto keeps its earlier value.
    ''' </summary>
    Private Sub busca_ppto()
        Dim Dr As SqlDataReader
        If ComboObra.Text = "" Then
            IdPPto = 0
            Exit Sub
        End If
        Abre_Coneccion(False)
        Dim Cm As New SqlCommand
        Cm.CommandText = String.Format("exec TORVEREX_mobras_editar @Cliente,@Empresa,@Obra")
        Cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cm.Parameters.AddWithValue("@Obra", ComboObra.Text)
        Cm.Connection = Conn
        Dr = Cm.ExecuteReader
        If Dr.Read Then
            ' A NULL budget id becomes 0, the same value that an empty obra gives.
            IdPPto = IIf(DBNull.Value.Equals(Dr("IdPptoTrabajo")), 0, Dr("IdPptoTrabajo"))
        End If
        Dr.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Fills ComboObra with the obras that TORVEREX_admin_usuariosempobras_Llena returns for this
    ''' client, user and company, using the Obra column as both shown text and value.
    ''' </summary>
    Private Sub Llena_Obras()
        Dim Ds As New DataSet
        Dim Da As SqlDataAdapter
        Dim sQuery As String
        sQuery = "exec TORVEREX_admin_usuariosempobras_Llena @Cliente,@Usuario,@Empresa"
        Abre_Coneccion(False)
        Da = New SqlDataAdapter(sQuery, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Da.Fill(Ds, "obras")
        ' DataSource is cleared before Items.Clear, because the item list of a bound combo cannot
        ' be cleared directly.
        ComboObra.DataSource = Nothing
        ComboObra.Items.Clear()
        ComboObra.DataSource = Ds.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Calls the approval routine that matches the selected row's TipoDocApro value. These values
    ''' are row type names, not ListBTipo entries: O.Compra appears in both, but Estado de Pago and
    ''' Salida Bodega are spelled differently from the list's Estados de Pago and Salida de Bodega.
    ''' </summary>
    Private Sub ButtonAprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobar.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Inic.Partida" Then
                    Aprobar_iP()
                    ' The reload right after approval shows the row's new approval slots and
                    ' status as the database now holds them.
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "S.Recursos" Then
                    Aprobar_SR()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "O.Compra" Then
                    Aprobar_OC()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "S.Cotizacion" Then
                    Aprobar_SC()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "DocComp" Then
                    Aprobar_DocComp()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Asignacion EP" Then
                    Aprobar_AsigEp()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Estado de Pago" Then
                    Aprobar_EP()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Salida Bodega" Then
                    Aprobar_SalBod()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Libro Cont." Then
                    Aprobar_libCont()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Liquidacion Maq" Then
                    Aprobar_LiqMaq()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Retenciones" Then
                    Aprobar_Retenciones()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Adelantos Est Pago" Then
                    Aprobar_AdelantosEP()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Descarga Remuneraciones" Then
                    Aprobar_DRemuneraciones()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Anticipo Prov." Then
                    Aprobar_Anticipos()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "AdminVI" Then
                    Aprobar_Admin()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Reserva" Then
                    Aprobar_Reserva()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Financiamiento" Then
                    Aprobar_Finaciamiento()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Promesa" Then
                    Aprobar_Promesa()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Escritura" Then
                    Aprobar_Escritura()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Cotizacion" Then
                    Aprobar_Cotizacion()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Proyecto" Then
                    Aprobar_Proyecto()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Producto" Then
                    Aprobar_Producto()
                    buscar()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Nota de Venta" Then
                    Aprobar_NV()
                    buscar()
                    Exit Sub
                End If
                ' A row whose type matches none of the names above still reloads the list.
                buscar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected row in the editor that matches its TipoDocApro value. Both the grid
    ''' double-click and the Edit button use this.
    ''' </summary>
    Private Sub editarSel()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' Before dispatch, the row's Obra replaces the shared VELTEVIK_Obra. Later Buscar_OC and
            ' Llenar_IP calls then filter by the obra of the last edited document.
            If DGVBuscar.CurrentCell.Selected Then
                ' obtiene datos de la grilla de busqueda
                VELTEVIK_Obra = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value ' nombre de la Obra
                ' carga formulario de ingreso, muestra registros seleccionados (modo edicion)
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Inic.Partida" Then
                    Editar_IP()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "S.Recursos" Then
                    Editar_SR()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "O.Compra" Then
                    Editar_oc()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "S.Cotizacion" Then
                    Editar_SC()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "DocComp" Then
                    Editar_DocComp()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Asignacion EP" Then
                    Editar_AsigEP()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Estado de Pago" Then
                    Editar_EP()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Salida Bodega" Then
                    Editar_SalBod()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Libro Cont." Then
                    Editar_LibCont()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Liquidacion Maq" Then
                    Editar_LiqMaq()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Retenciones" Then
                    Editar_Retenciones()
                    Exit Sub
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Adelantos Est Pago" Then
                    Editar_AdelantosEP()
                    Exit Sub
                End If
                ' From AdminVI on, the tests have no Exit Sub, so the remaining names are all
                ' compared, though a row holds only one type value.
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "AdminVI" Then
                    Editar_Admin()
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Reserva" Then
                    Editar_Reserva()
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Financiamiento" Then
                    Editar_Finaciamiento()
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Promesa" Then
                    Editar_Promesa()
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Escritura" Then
                    Editar_Escritura()
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Cotizacion" Then
                    Editar_Cotizacion()
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Proyecto" Then
                    Editar_Proyecto()
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Producto" Then
                    Editar_Producto()
                End If
                If DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value = "Nota de Venta" Then
                    Editar_Notaventa()
                End If
            End If
        End If
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        editarSel()
    End Sub

    ''' <summary>
    ''' Lists purchase orders waiting for approval, filtered by obra, date range and user.
    ''' </summary>
    Private Sub Buscar_OC()
        Dim Da As SqlDataAdapter
        Dim iSQL As String
        Abre_Coneccion(False)
        iSQL = "exec TORVEREX_CompOCCabeza_Aprobar @Cliente,@Empresa"
        ' The procedure receives these arguments by position, so any new argument must be inserted
        ' into this string at its proper place.
        iSQL = iSQL & ",@Obra"
        iSQL = iSQL & ",@Desde"
        iSQL = iSQL & ",@Hasta"
        iSQL = iSQL & ",''" ' rut proveedor
        iSQL = iSQL & ",''" ' rut responsable
        iSQL = iSQL & ",''" ' documento
        iSQL = iSQL & ",@Usuario"
        Da = New SqlDataAdapter(iSQL, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' VB treats Nothing as equal to "", so an unset VELTEVIK_Obra, xdesde or xhasta is sent as an
        ' empty string. A Nothing value would leave the parameter unsent.
        Da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(VELTEVIK_Obra <> "", VELTEVIK_Obra, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(xdesde <> "", xdesde, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(xhasta <> "", xhasta, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        Dim Bs As New BindingSource()
        Dim Dt As New DataTable
        Try
            Da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The grid first binds to the table itself. It is rebound to Bs only when a row has to be
        ' reselected.
        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()
        ' When KeyBuscar is set, Find locates that IdOCabeza. If it sits at index 3, Position
        ' becomes 3 and row 3 scrolls to the top. Find returns -1 for a missing key, so nothing
        ' scrolls.
        If KeyBuscar <> 0 Then
            Dim PRD As Integer = Bs.Find("IdOCabeza", KeyBuscar)
            Bs.Position = PRD
            DGVBuscar.DataSource = Bs
            If PRD >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = PRD
            End If
        End If
    End Sub

    Private Sub Llenar_IP()
        ' This guard tests VELTEVIK_Obra, but busca_ppto takes IdPPto from ComboObra.Text.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra")
            Exit Sub
        End If
        ' The lookup must come first because the partidas are selected by budget id in IdPPto, not
        ' by obra or dates.
        busca_ppto()
        Dim Da As SqlDataAdapter
        Dim tQuery As String
        Abre_Coneccion(False)
        ' Only client, company, budget and user filter this list, and the three '' arguments are
        ' left blank.
        tQuery = "exec TORVEREX_InicioPartida_Aprobar @Cliente,@Empresa,@IdPpto,'','','',@Usuario"
        Da = New SqlDataAdapter(tQuery, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Da.SelectCommand.Parameters.AddWithValue("@IdPpto", Val(IdPPto))
        Da.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        Dim Bs As New BindingSource()
        Dim Dt As New DataTable
        Try
            Da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            ' Reselection here uses the IdPar column.
            Dim PRD As Integer = Bs.Find("IdPar", KeyBuscar)
            Bs.Position = PRD
            DGVBuscar.DataSource = Bs
            If PRD >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = PRD
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads into DGVBuscar the documents of one type waiting for approval, through that type's
    ''' _Aprobar procedure with the same arguments as Buscar_OC, and reselects KeyBuscar in the
    ''' key column when it is set.
    ''' </summary>
    Private Sub Buscar_Aprobar(ByVal Procedimiento As String, ByVal ColumnaClave As String, Optional ByVal TipoDoc As String = "")
        Dim Da As SqlDataAdapter
        Dim iSQL As String
        Abre_Coneccion(False)
        ' Procedimiento is joined into the command text, so only the procedure names passed by the
        ' wrappers below reach it. All values go in as parameters.
        iSQL = "exec " & Procedimiento & " @Cliente,@Empresa,@Obra,@Desde,@Hasta,@TipoDoc,'',@Usuario"
        Da = New SqlDataAdapter(iSQL, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(VELTEVIK_Obra <> "", VELTEVIK_Obra, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(xdesde <> "", xdesde, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(xhasta <> "", xhasta, ""))
        Da.SelectCommand.Parameters.AddWithValue("@TipoDoc", TipoDoc)
        Da.SelectCommand.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        ' CommandTimeout is in seconds, so these lists may run up to 1000 seconds before the fill
        ' fails.
        Da.SelectCommand.CommandTimeout = 1000
        Dim Bs As New BindingSource()
        Dim Dt As New DataTable
        Try
            Da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()
        ' Reselection is skipped when the result has no key column, so a result with other columns
        ' still binds without a Find error.
        If KeyBuscar <> 0 And Dt.Columns.Contains(ColumnaClave) Then
            Dim PRD As Integer = Bs.Find(ColumnaClave, KeyBuscar)
            Bs.Position = PRD
            DGVBuscar.DataSource = Bs
            If PRD >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = PRD
            End If
        End If
    End Sub

    Private Sub Buscar_RetencionesAdelantos(ByVal TipoDoc As String)
        ' One procedure serves both types, and the TipoDoc from buscar picks the rows.
        Buscar_Aprobar("TORVEREX_epAdminCabeza_AprobarRetAde", "IdEpAdmin", TipoDoc)
    End Sub

    Private Sub Buscar_DescargaRemuneraciones()
        Buscar_Aprobar("TORVEREX_DescargaRemNotaVenta_Cabeza_Aprobar", "IdDescarga")
    End Sub

    Private Sub Buscar_AnticipoProv()
        Buscar_Aprobar("TORVEREX_docanticipo_Aprobar", "IdNumero")
    End Sub

    Private Sub Buscar_Admin()
        Buscar_Aprobar("TORVEREX_VIAdmin_Aprobar", "IdAdmin")
    End Sub

    Private Sub Buscar_Reserva()
        ' Reserva, Financiamiento, Promesa and Escritura key on IdAdmin like AdminVI, and only the
        ' procedure differs between them.
        Buscar_Aprobar("TORVEREX_VIReserva_Aprobar", "IdAdmin")
    End Sub

    Private Sub Buscar_Financiamiento()
        Buscar_Aprobar("TORVEREX_VIFinanciamiento_Aprobar", "IdAdmin")
    End Sub

    Private Sub Buscar_Promesa()
        Buscar_Aprobar("TORVEREX_VIPromesa_Aprobar", "IdAdmin")
    End Sub

    Private Sub Buscar_Escritura()
        Buscar_Aprobar("TORVEREX_VIEscritura_Aprobar", "IdAdmin")
    End Sub

    Private Sub Buscar_Cotizacion()
        Buscar_Aprobar("TORVEREX_VICotizCab_Aprobar", "IdCot")
    End Sub

    Private Sub Buscar_Proyecto()
        ' Proyecto and Producto share the IdDocumento key column.
        Buscar_Aprobar("TORVEREX_VIproyecto_Aprobar", "IdDocumento")
    End Sub

    Private Sub Buscar_Producto()
        Buscar_Aprobar("TORVEREX_VIProducto_Aprobar", "IdDocumento")
    End Sub

    Private Sub Buscar_NV()
        Buscar_Aprobar("TORVEREX_Ventaoccabeza_Aprobar", "idadmin")
    End Sub

    ' True when the obra has approvers set up for this document type, so each approver signs in
    ' his own slot; otherwise only the master approver can approve it.
    Private Function Chequea_AprobNormal(ByVal TipoDoc As Object) As Boolean
        ' TipoDoc & "" turns a null or DBNull cell into an empty string before the lookup. The
        ' check uses the session obra in VELTEVIK_Obra, not the row's Obra column.
        Return Llena_EstadoAprobado(VELTEVIK_Obra, TipoDoc & "") = aEstadoAprobado(1)
    End Function

    ''' <summary>
    ''' Approves the selected row as Aprobar_NV does: stamps today's date in the signed-in user's
    ''' approver slot (or, for the master approver, makes him the only approver), saves the four
    ''' slots through TORVEREX_mestadosaprob_Aprobar, sets the header status and e-mails the approvers.
    ''' ColumnaNro names the document number column; without it the id is used.
    ''' </summary>
    Private Function Aprobar_Documento(ByVal TipoDoc As String, ByVal ColumnaId As String, ByVal ColumnaNro As String, Optional ByVal Maestro As Boolean = False) As Boolean
        ' Returns False with nothing changed when no row is selected, so the caller skips its
        ' reload.
        If IsNothing(DGVBuscar.CurrentCell) Then Return False
        If Not DGVBuscar.CurrentCell.Selected Then Return False
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        ' In master mode the four approver slots collapse into one: slot 1 gets the user and
        ' today's date, and slots 2 to 4 are blanked, so the saved record has a single signer.
        If Maestro Then
            DGVBuscar("Usuario1", Fila).Value = VELTEVIK_Usuario
            DGVBuscar("Usuario2", Fila).Value = "" : DGVBuscar("Usuario3", Fila).Value = "" : DGVBuscar("Usuario4", Fila).Value = ""
            DGVBuscar("Fecha1", Fila).Value = FormatDateTime(Now, DateFormat.ShortDate)
            DGVBuscar("Fecha2", Fila).Value = "" : DGVBuscar("Fecha3", Fila).Value = "" : DGVBuscar("Fecha4", Fila).Value = ""
        ElseIf DGVBuscar("Usuario1", Fila).Value & "" = VELTEVIK_Usuario Then
            DGVBuscar("Fecha1", Fila).Value = FormatDateTime(Now, DateFormat.ShortDate)
        ElseIf DGVBuscar("Usuario2", Fila).Value & "" = VELTEVIK_Usuario Then
            DGVBuscar("Fecha2", Fila).Value = FormatDateTime(Now, DateFormat.ShortDate)
        ElseIf DGVBuscar("Usuario3", Fila).Value & "" = VELTEVIK_Usuario Then
            DGVBuscar("Fecha3", Fila).Value = FormatDateTime(Now, DateFormat.ShortDate)
        ElseIf DGVBuscar("Usuario4", Fila).Value & "" = VELTEVIK_Usuario Then
            DGVBuscar("Fecha4", Fila).Value = FormatDateTime(Now, DateFormat.ShortDate)
        Else
            ' A user found in no slot is refused before anything is written to the database.
            MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
            Return False
        End If

        ' Val turns the id cell's text into a number. A blank cell gives 0, and "12abc" would give
        ' 12.
        Dim Llave As Long = Val(DGVBuscar(ColumnaId, Fila).Value & "")
        ' The document number defaults to the id as text, so Llave 1234 gives "1234". A non-empty
        ' ColumnaNro that exists in the grid replaces it.
        Dim LlaveNro As String = Llave
        If ColumnaNro <> "" AndAlso DGVBuscar.Columns.Contains(ColumnaNro) Then LlaveNro = DGVBuscar(ColumnaNro, Fila).Value & ""
        Dim LlaveObra As String = DGVBuscar("Obra", Fila).Value & ""
        Try
            Abre_Coneccion(False)
            Dim Cmd2 As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
            Cmd2.CommandType = CommandType.StoredProcedure
            ' Here the timeout is 5000 seconds.
            Cmd2.CommandTimeout = 5000
            Cmd2.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            Cmd2.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            Cmd2.Parameters.Add("@tipodoc", SqlDbType.VarChar, 20).Value = TipoDoc
            Cmd2.Parameters.Add("@nrodoc", SqlDbType.BigInt).Value = Llave
            For i As Integer = 1 To 4
                ' The slot values are read back from the grid cells edited above, so those edits
                ' are what gets saved. The date slots take the short date strings, up to 10
                ' characters.
                Cmd2.Parameters.Add("@usuario" & i, SqlDbType.VarChar, 20).Value = DGVBuscar("Usuario" & i, Fila).Value
            Next
            For i As Integer = 1 To 4
                Cmd2.Parameters.Add("@fecha" & i, SqlDbType.VarChar, 10).Value = DGVBuscar("Fecha" & i, Fila).Value
            Next
            Cmd2.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            ' On a database error the message is shown and False is returned, so the status
            ' change, e-mail and caller's reload do not run.
            MsgBox(ex.ToString)
            Return False
        End Try

        ' The header status becomes aEstadoAprobado(2) and the approvers are e-mailed only after
        ' the slots are saved. TipoDoc fills two arguments of each of these calls.
        Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, LlaveObra, TipoDoc, Llave, aEstadoAprobado(2), TipoDoc, LlaveNro)
        Envia_Email_Aprobadores(LlaveObra, TipoDoc, TipoDoc, LlaveNro, Llave)
        Return True
    End Function

    Private Sub Aprobar_DRemuneraciones()
        ' These two types take their type strings from entries 15 and 14 of aTipoDocAprobadores
        ' rather than from literals. The list reloads only when the approval succeeded.
        If Aprobar_Documento(aTipoDocAprobadores(15), "IdDescarga", "") Then Buscar_DescargaRemuneraciones()
    End Sub

    Private Sub Aprobar_Anticipos()
        If Aprobar_Documento(aTipoDocAprobadores(14), "IdNumero", "") Then Buscar_AnticipoProv()
    End Sub

    Private Sub Aprobar_Admin()
        If Aprobar_Documento("AdminVI", "IdAdmin", "") Then Buscar_Admin()
    End Sub

    Private Sub Aprobar_Reserva()
        If Aprobar_Documento("Reserva", "IdAdmin", "") Then Buscar_Reserva()
    End Sub

    Private Sub Aprobar_Finaciamiento()
        ' Financiamiento is the only wrapper here that passes a number column, Numero, so the
        ' status change and e-mail carry that number in place of the id.
        If Aprobar_Documento("Financiamiento", "IdAdmin", "Numero") Then Buscar_Financiamiento()
    End Sub

    Private Sub Aprobar_Promesa()
        If Aprobar_Documento("Promesa", "IdAdmin", "") Then Buscar_Promesa()
    End Sub

    Private Sub Aprobar_Escritura()
        If Aprobar_Documento("Escritura", "IdAdmin", "") Then Buscar_Escritura()
    End Sub

    Private Sub Aprobar_Cotizacion()
        If Aprobar_Documento("Cotizacion", "IdCot", "") Then Buscar_Cotizacion()
    End Sub

    Private Sub Aprobar_Proyecto()
        If Aprobar_Documento("Proyecto", "IdDocumento", "") Then Buscar_Proyecto()
    End Sub

    Private Sub Aprobar_Producto()
        If Aprobar_Documento("Producto", "IdDocumento", "") Then Buscar_Producto()
    End Sub

    ' The master approver of the row's obra becomes its only approver and approves it.
    Private Sub ButtonAprobMaestro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobMaestro.Click
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If Not DGVBuscar.CurrentCell.Selected Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        ' Master rights are checked against the row's own obra, not the session obra.
        If Not Chequea_AprobMaestro(VELTEVIK_Usuario, DGVBuscar("Obra", Fila).Value & "") Then
            MsgBox("Usted no es Aprobador maestro de esta Obra. No puede continuar.")
            Exit Sub
        End If
        ' Answering No cancels before any grid cell is changed.
        If MsgBox("Atención. Esta opción reemplazará los aprobadores actuales por el maestro y aprobará el documento. ¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The row's TipoDocApro value is passed straight through as the approval type, so this
        ' button serves every type without its own branch.
        Dim Tipo As String = DGVBuscar("TipoDocApro", Fila).Value & ""
        Dim ColumnaId As String = ""
        ' The id column is the first of these names present in the bound result, so the order
        ' decides when a list has more than one. A list with both IdAdmin and IdDocumento uses
        ' IdAdmin.
        For Each Col As String In {"IdOCabeza", "IdPar", "IdSCabeza", "IdSCotCabeza", "IdCabeza", "IdEpAdmin", "IdEpcabeza", "IdBCabeza", "IdLibroCabeza", "idMliq", "IdAdmin", "IdCot", "IdDocumento", "IdNumero", "IdDescarga"}
            If DGVBuscar.Columns.Contains(Col) Then
                ColumnaId = Col
                Exit For
            End If
        Next
        ' A list with none of these columns cannot be master-approved, and the click does nothing.
        If ColumnaId = "" Then Exit Sub
        ' NroOCObra serves as the document number when the list has it. The result is ignored
        ' because buscar reloads either way.
        Aprobar_Documento(Tipo, ColumnaId, IIf(DGVBuscar.Columns.Contains("NroOCObra"), "NroOCObra", ""), True)
        buscar()
    End Sub

    ' Choosing another obra in the combo makes it the obra the lists are filtered by. Only the
    ' user's choice counts: binding the list at load also moves the selection.
    Private Sub ComboObra_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboObra.SelectedIndexChanged, ComboObra.TextChanged
        ' Focused filters out changes raised by binding or by code setting Text. The next checks
        ' stop a reload when the text is empty, already the current obra, or not yet an exact list
        ' entry while typing.
        If Not ComboObra.Focused Then Exit Sub
        If ComboObra.Text = "" Or ComboObra.Text = VELTEVIK_Obra Then Exit Sub
        If ComboObra.FindStringExact(ComboObra.Text) < 0 Then Exit Sub
        ' VELTEVIK_Obra is set first because the Buscar_ routines filter by it, and busca_ppto
        ' then refreshes IdPPto for the partida list before the reload.
        VELTEVIK_Obra = ComboObra.Text
        busca_ppto()
        buscar()
    End Sub

    ' Text typed that names no obra of the list gives way to the obra in use.
    Private Sub ComboObra_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboObra.LostFocus
        ' FindStringExact ignores case, so text that differs from an entry only in case is kept.
        If ComboObra.FindStringExact(ComboObra.Text) < 0 Then ComboObra.Text = VELTEVIK_Obra
    End Sub

    ' The approve buttons follow the row selected, as at the end of buscar.
    Private Sub DGVBuscar_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.SelectionChanged
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If Not DGVBuscar.CurrentCell.Selected Then Exit Sub
        ' The column check keeps this handler quiet while a list without TipoDocApro is bound.
        If Not DGVBuscar.Columns.Contains("TipoDocApro") Then Exit Sub
        If Not Chequea_AprobNormal(DGVBuscar.Item("TipoDocApro", DGVBuscar.CurrentCell.RowIndex).Value) Then
            ButtonAprobMaestro.Enabled = True
            ButtonAprobar.Enabled = False
        Else
            ButtonAprobMaestro.Enabled = False
            ButtonAprobar.Enabled = True
        End If
    End Sub

End Class
