' Searches quotation headers and lets the user open one for editing, start a new one, pick one for
' a caller, or print the filtered list. Load resets every filter, fills the category, subcategory
' and obra combos from stored procedures, applies the shared key, obra and date range from
' ModuloConstructor, then runs Buscar to fill the grid. Editar and Nuevo pass the mode and key to
' FormVCotizacionaE through ModuloConstructor's shared fields and then show it modally. After an
' edit the grid is re-queried and scrolled to the edited record. In selection mode the chosen
' row's ids go back through VELTEVIK_varnum1 and VELTEVIK_varnum2 and the form closes.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Public Class FormVCotizacionB
    ''' <summary>
    ''' Mode this form was opened in, copied once on load. It decides whether ButtonSeleccionar is
    ''' shown and what a grid double-click does.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Read in Inicia_campos, so a caller must set it before the form loads. Only True changes
    ''' ComboObra; False leaves its designer setting as it is.
    ''' </summary>
    Public ComboObraEnabled As Boolean
    ''' <summary>
    ''' Id of the record last opened by Editar. Zero means Buscar leaves the grid position alone.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormVCotizacionB_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
    Private Sub FormVCotizacionB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ModuloConstructor.ClearMemory()
    End Sub

    Private Sub FormVCotizacionB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The mode is copied here because Editar and Nuevo overwrite the shared VELTEVIK_AccionActual
        ' before opening the edit form.
        MOD_AccionActual = ModuloConstructor.VELTEVIK_AccionActual
        KeyBuscar = 0
        ' Must run before the key and date assignments below, because it clears the name, the
        ' approval state and both dates.
        Inicia_campos()

        ' A key passed in by the caller becomes a fixed name filter, and the approval filter is
        ' preset to the third aEstadoAprobado entry.
        If ModuloConstructor.VELTEVIK_LlaveActual <> "" Then
            TxtNombre.Text = ModuloConstructor.VELTEVIK_LlaveActual
            TxtNombre.Enabled = False
            ComboEstadoAprobado.Text = ModuloConstructor.aEstadoAprobado(2)
        End If

        Inicia_Usuario()

        ' These dates replace the 01/01/2000 to VELTEVIK_Fecha defaults set in Inicia_campos.
        Dim FDesde As String = ModuloConstructor.Fechas_Retornar_Desde()
        DTPDesde.Text = FDesde.ToString()

        Dim FHasta As String = ModuloConstructor.Fechas_Retornar_Hasta()
        DTPHasta.Text = FHasta.ToString()
        ' The first query runs with the filters above and KeyBuscar at zero, so no row is
        ' repositioned.
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Under Option Compare Text this comparison ignores case, as do the Param checks in
        ' Editar.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
    Private Sub Nuevo()
        ' A new quotation needs an obra already chosen in the shared state, and the button does
        ' nothing otherwise.
        If ModuloConstructor.VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        Dim FCotiza As New FormVCotizacionaE
        ModuloConstructor.VELTEVIK_AccionActual = "Nuevo"
        ' Unlike Editar, nothing re-queries the grid after this dialog closes, so a new record
        ' shows only after the next search.
        ModuloConstructor.VELTEVIK_LlaveActual = 0

        FCotiza.ShowDialog()
    End Sub
    ''' <summary>
    ''' Acts only when the grid has a current cell that is selected. With FullRowSelect this means a
    ''' highlighted row. Any Param other than "Editar" or "Seleccionar" does nothing.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim FCotiza As New FormVCotizacionaE
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    ModuloConstructor.VELTEVIK_AccionActual = "Editar"
                    ModuloConstructor.VELTEVIK_LlaveActual = DGVBuscar.Item("IdCotCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Kept so that the Buscar call after the dialog closes can find this record
                    ' and scroll to it.
                    KeyBuscar = DGVBuscar.Item("IdCotCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    FCotiza.ShowDialog()
                    Buscar()
                ElseIf Param = "Seleccionar" Then
                    ' The caller reads these shared fields after this form closes. No dialog is
                    ' shown in this branch.
                    ModuloConstructor.VELTEVIK_varnum1 = DGVBuscar.Item("IdCotCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    ModuloConstructor.VELTEVIK_varnum2 = DGVBuscar.Item("NroCotObra", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both category combos use the "Nombre" column as display and value text. They differ only in
    ''' the code passed as the procedure's third argument.
    ''' </summary>
    Private Sub Llena_Categorias()
        Dim ConsultaSql As String
        Dim dataAdapter As SqlDataAdapter
        Dim DataSet As DataSet = New DataSet
        ConsultaSql = "exec TORVEREX_mglosas_Buscar @Cliente,@Empresa,'67'"
        ModuloConstructor.Abre_Coneccion(False)
        dataAdapter = New SqlDataAdapter(ConsultaSql, ModuloConstructor.Conn)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", ModuloConstructor.VELTEVIK_Cliente & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", ModuloConstructor.VELTEVIK_Empresa & "")
        dataAdapter.Fill(DataSet, "Nombre")
        ComboCategoria.DataSource = DataSet.Tables("Nombre")
        ComboCategoria.DisplayMember = "Nombre"
        ComboCategoria.ValueMember = "Nombre"
        ModuloConstructor.Cierra_Coneccion()
    End Sub
    Private Sub Llena_SubCategorias()
        Dim ConsultaSql As String
        Dim dataAdapter As SqlDataAdapter
        Dim DataSet As DataSet = New DataSet
        ConsultaSql = "exec TORVEREX_mglosas_Buscar @Cliente,@Empresa,'68'"
        ModuloConstructor.Abre_Coneccion(False)
        dataAdapter = New SqlDataAdapter(ConsultaSql, ModuloConstructor.Conn)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", ModuloConstructor.VELTEVIK_Cliente & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", ModuloConstructor.VELTEVIK_Empresa & "")
        dataAdapter.Fill(DataSet, "Nombre")
        ComboSubCategoria.DataSource = DataSet.Tables("Nombre")
        ComboSubCategoria.DisplayMember = "Nombre"
        ComboSubCategoria.ValueMember = "Nombre"
        ModuloConstructor.Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' The thirteen parameters are positional in the exec text, so their order here must match the
    ''' procedure's signature. An empty filter is sent as "".
    ''' </summary>
    Private Sub Buscar()
        ModuloConstructor.Abre_Coneccion(False)
        Dim sSql As String
        sSql = "exec TORVEREX_VentaCotizacionCabeza_buscar @Cliente,@Empresa"
        sSql &= ",@Nombre"
        sSql &= ",@NroCotObra"
        sSql &= ",@Desde"
        sSql &= ",@Hasta"
        sSql &= ",@Vendedor"
        sSql &= ",@EstadoCot"
        sSql &= ",@Categoria"
        sSql &= ",@SubCategoria"
        sSql &= ",@EstadoAprobado"
        sSql &= ",@Obra"
        sSql &= ",@Descripcion"

        Dim da As New SqlDataAdapter(sSql, ModuloConstructor.Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", ModuloConstructor.VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", ModuloConstructor.VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        ' Val keeps only the leading digits. "abc" gives 0, so 0 is sent, while "12x" gives 12, so
        ' the raw text "12x" is sent.
        da.SelectCommand.Parameters.AddWithValue("@NroCotObra", IIf(Val(TxtNroCotObra.Text) <> 0, TxtNroCotObra.Text, 0))
        ' CStr of a DateTime is never empty, so the IIf always sends the date as text formatted by
        ' the current culture.
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@Vendedor", IIf(TxtVendedor.Text <> "", TxtVendedor.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@EstadoCot", IIf(ComboEstadoCot.Text <> "", ComboEstadoCot.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Categoria", IIf(ComboCategoria.Text <> "", ComboCategoria.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@SubCategoria", IIf(ComboSubCategoria.Text <> "", ComboSubCategoria.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Descripcion", IIf(TxtDescripcion.Text <> "", TxtDescripcion.Text, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        ' If Fill throws, the error is shown and bs.DataSource is never assigned, so the grid ends
        ' up bound to nothing.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ModuloConstructor.Cierra_Coneccion()
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then
            Dim RowNro As Integer
            ' Find returns -1 when no row has the key in IdCotizacion, and the scroll below is
            ' guarded against that value.
            RowNro = bs.Find("IdCotizacion", KeyBuscar)
            bs.Position = RowNro
            ' The grid is rebound to the BindingSource so the Position just set becomes the grid's
            ' current row.
            DGVBuscar.DataSource = bs
            If RowNro >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = RowNro
            End If
        End If

        ' Editar is disabled in Inicia_campos and enabled only once a search has run.
        ButtonEditar.Enabled = True
    End Sub

    Private Sub Imprimir()
        Dim LoadRep As New ReportDocument
        Dim FShow As New FormInformes
        Try
        LoadRep.Load(ModuloConstructor.VELTEVIK_RutaInformes & "\Lis_VentaNV.rpt")
        LoadRep.SetDatabaseLogon(ModuloConstructor.VELTEVIK_Conn_usuario, ModuloConstructor.VELTEVIK_Conn_clave, ModuloConstructor.VELTEVIK_Conn_ftp, ModuloConstructor.VELTEVIK_Conn_bdatos)
        Dim T1 As CrystalDecisions.CrystalReports.Engine.Table
        Dim MyConnInfo As New ConnectionInfo
        Dim Tbloinfo As TableLogOnInfo
        ' Every table gets the configured server, database and credentials, and its Location is
        ' qualified as database.dbo.table. The report then reads from the configured database
        ' rather than the one it was designed against.
        For Each T1 In LoadRep.Database.Tables
            Tbloinfo = T1.LogOnInfo
            MyConnInfo.ServerName = ModuloConstructor.VELTEVIK_Conn_ftp
            MyConnInfo.DatabaseName = ModuloConstructor.VELTEVIK_Conn_bdatos
            MyConnInfo.UserID = ModuloConstructor.VELTEVIK_Conn_usuario
            MyConnInfo.Password = ModuloConstructor.VELTEVIK_Conn_clave
            Tbloinfo.ConnectionInfo = MyConnInfo
            T1.ApplyLogOnInfo(Tbloinfo)
            T1.LogOnInfo.ConnectionInfo.Password = ModuloConstructor.VELTEVIK_Conn_clave
            T1.Location = ModuloConstructor.VELTEVIK_Conn_bdatos & ".dbo." & T1.Name
        Next
        LoadRep.SetParameterValue("@cliente", ModuloConstructor.VELTEVIK_Cliente)
        LoadRep.SetParameterValue("@empresa", ModuloConstructor.VELTEVIK_Empresa)
        LoadRep.SetParameterValue("@Desde", DTPDesde.Value)
        LoadRep.SetParameterValue("@Hasta", DTPHasta.Value)
        LoadRep.SetParameterValue("@Vendedor", TxtVendedor.Text)
        LoadRep.SetParameterValue("@Proveedor", TxtNombre.Text)
        LoadRep.SetParameterValue("@Obra", ComboObra.Text)
        LoadRep.SetParameterValue("@estadoOC", ComboEstadoCot.Text)
        LoadRep.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        LoadRep.SetParameterValue("@Descripcion", TxtDescripcion.Text)
        LoadRep.SetParameterValue("@NroCotObra", TxtNroCotObra.Text)
        FShow.CrystalReportViewer1.ReportSource = LoadRep
        FShow.ShowDialog()
        Finally
            FShow.Dispose()
            LoadRep.Close()
            LoadRep.Dispose()
        End Try
    End Sub

    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtVendedor.Text = ""
        ComboObra.Text = ""
        ComboEstadoCot.Text = ""
        ComboEstadoAprobado.Text = ""
        ' The string is converted with the current culture. 01/01 reads the same as day/month or
        ' month/day.
        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = ModuloConstructor.VELTEVIK_Fecha
        TxtDescripcion.Text = ""
        ' "0" is the value Buscar treats as no quotation-number filter.
        TxtNroCotObra.Text = 0

        ComboEstadoCot.Items.Clear()
        ' The blank first item, selected below, lets the user clear the state filter, and it is
        ' sent as "".
        ComboEstadoCot.Items.Add("")
        ComboEstadoCot.Items.Add(ModuloConstructor.aEstadoDoc(0))
        ComboEstadoCot.Items.Add(ModuloConstructor.aEstadoDoc(1))
        ComboEstadoCot.Items.Add(ModuloConstructor.aEstadoDoc(2))
        ComboEstadoCot.SelectedIndex = 0
        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(ModuloConstructor.aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(ModuloConstructor.aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(ModuloConstructor.aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(ModuloConstructor.aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0
        Llena_Categorias()
        Llena_SubCategorias()
        Llena_Obras()
        ' Binding a DataSource selects its first row, so the texts are cleared again after the
        ' fills.
        ComboCategoria.Text = ""
        ComboSubCategoria.Text = ""
        ' Presets the obra filter from the shared current obra. Nuevo also needs that obra.
        ComboObra.Text = ModuloConstructor.VELTEVIK_Obra

        ButtonEditar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
        ' Renames only columns already in the grid at this point, before Buscar binds data.
        For Each Columna As DataGridViewColumn In DGVBuscar.Columns
            If Columna.Name = "Obra" Then
                Columna.HeaderText = ModuloConstructor.VELTEVIK_NombreCR.Trim()
            End If
        Next
        ' This only ever enables the combo, and the designer setting applies otherwise.
        If ComboObraEnabled = True Then
            ComboObra.Enabled = True
        End If
    End Sub
    Private Sub Inicia_Usuario()
        ' Only Nuevo is gated by this check, and Editar and Imprimir stay available.
        If ModuloConstructor.Valida_Usuario("V14", 2) = False Then ButtonNuevo.Enabled = False
    End Sub
    Private Sub Llena_Obras()
        Dim ConsultaSql As String
        Dim dataAdapter As SqlDataAdapter
        Dim DataSet As DataSet = New DataSet
        ' The obra combo shows and returns the "Obra" column, and the procedure is called with
        ' fixed extra arguments.
        ConsultaSql = "exec TORVEREX_mobras_buscar @Cliente,@Empresa,'','','Si'"
        ModuloConstructor.Abre_Coneccion(False)
        dataAdapter = New SqlDataAdapter(ConsultaSql, ModuloConstructor.Conn)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", ModuloConstructor.VELTEVIK_Cliente & "")
        dataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", ModuloConstructor.VELTEVIK_Empresa & "")
        dataAdapter.Fill(DataSet, "obras")
        ComboObra.DataSource = DataSet.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        ModuloConstructor.Cierra_Coneccion()

    End Sub

End Class
