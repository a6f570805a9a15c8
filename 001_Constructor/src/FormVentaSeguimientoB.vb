' Searches sales follow-up records through a stored procedure, using the filter boxes and lists on
' the form, and shows the result in DGVBuscar and Grilla. From the grid the user can open a record
' in FormVentaSeguimientoE, hand a chosen IdSeg and Nombre back through globals, set a new
' category and stage on the checked rows, or export rows. State moves between forms through the
' shared VELTEVIK_ globals, and Load copies the ones it needs into fields before anything else
' runs. Load then sets up the controls, runs a first search and binds the filter lists; each later
' Buscar call rebinds both grids. Option Compare Text makes the string tests in this file, such as
' the mode and origin checks, ignore case.
Option Compare Text
Public Class FormVentaSeguimientoB
    ''' <summary>
    ''' Mode the caller set before opening the form, copied at Load. "Seleccionar" shows
    ''' ButtonSeleccionar and makes a double-click return the row instead of opening the editor.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Tag copied from VELTEVIK_LlaveActual2 at Load. Only the value "SeguimientoEmpresa" enables
    ''' the Obra filter in Inicia_campos.
    ''' </summary>
    Public xdesde As String
    ''' <summary>
    ''' IdSeg, as text, of the row Buscar should scroll to; an empty string means no scroll. Editar
    ''' and Nuevo set it, and it stays set for every later search.
    ''' </summary>
    Public KeyBuscar As String
    Private Tabla As New DataTable("tabla")
    Private Vista As New DataView
    Private Sub FormVentaSeguimientoB_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormVentaSeguimientoB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVentaSeguimientoB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared globals are copied at load because Editar, Nuevo and Button3_Click overwrite
        ' VELTEVIK_AccionActual and VELTEVIK_LlaveActual later.
        MOD_AccionActual = VELTEVIK_AccionActual
        xdesde = VELTEVIK_LlaveActual2
        KeyBuscar = ""
        ' Inicia_campos must run after the copies above, because it reads MOD_AccionActual and
        ' xdesde. It also fills the category and stage combos, which Load fills again below.
        Inicia_campos()
        ' This first search runs with TxtIdSeg1 at 0 from Inicia_campos and before the Llena_
        ' calls below bind the filter lists.
        Buscar()
        Llena_ComboProyecto()
        llena_Opcion()
        Llena_ComboVendedor()
        Llena_ComboCategoria()
        Llena_ComboEtapa()
        Llena_ClaseN1()
        Llena_ClaseN2()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Nuevo()
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' The choice follows the mode captured at Load, so a double-click keeps acting as the
        ' caller asked even after an editor or picker has run.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
    ''' <summary>
    ''' "Editar" opens the editor without blocking and remembers the id so the next search scrolls
    ''' back to it. "Seleccionar" hands IdSeg and Nombre back through VELTEVIK_varnum1 and VELTEVIK_varstr2
    ''' and closes the form.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim f As New FormVentaSeguimientoE
        ' Nothing happens unless the grid has a current cell that is also selected. With
        ' FullRowSelect, clicking any cell selects its whole row, so a normal click passes both
        ' tests.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdSeg", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("IdSeg", DGVBuscar.CurrentCell.RowIndex).Value
                    ' The grid keeps showing the values from the last search until the user
                    ' searches again.
                    f.Show()
                ElseIf Param = "Seleccionar" Then
                    ' Both values are read from the grid's IdSeg and Nombre columns, so the search
                    ' result must carry both names.
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdSeg", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
    End Sub
    Private Sub Llena_ComboProyecto()
        Dim Sql As String
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As New DataTable

        Abre_Coneccion(False)
        ' The procedure name opens the batch without exec, which SQL Server accepts only because
        ' the call is the first statement of the batch.
        Sql = "TORVEREX_admin_usuariosempobras_llenaProy" & " @Cliente,@Empresa,@Usuario"

        da = New SqlClient.SqlDataAdapter(Sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
        da.Fill(dt)
        Dim newRow As DataRow = dt.NewRow()
        newRow("CodProy") = ""
        dt.Rows.InsertAt(newRow, 0)
        ComboObra.DataSource = dt
        ComboObra.DisplayMember = "CodProy"
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Sets labelObra from the first row of the options procedure. It becomes "Sucursal" when
    ''' NObraSucursal equals that word, ignoring case, and "Obra" otherwise; with no rows the label
    ''' keeps its current text.
    ''' </summary>
    Private Sub llena_Opcion()
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_opciones_editar @Cliente,@Empresa")
        cmd.Connection = Conn
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Dim myReader As SqlClient.SqlDataReader
        myReader = cmd.ExecuteReader
        If myReader.Read = True Then
            If myReader.Item("NObraSucursal") = "Sucursal" Then
                labelObra.Text = "Sucursal"

            Else
                labelObra.Text = "Obra"

            End If
        End If
        myReader.Close()
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Runs the search procedure with eleven parameters taken from the form's filter controls. It
    ''' binds the result to both grids and, when KeyBuscar is set, moves to that record and scrolls
    ''' to it.
    ''' </summary>
    Private Sub Buscar()
        Dim Sql As String
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        Dim bs As New BindingSource

        Abre_Coneccion(False)
        ' Any non-numeric id text, including an empty box, is reset to 0 before the parameter is
        ' built. For example, "abc" becomes "0", while "15" stays as it is.
        If IsNumeric(TxtIdSeg1.Text) = False Then
            TxtIdSeg1.Text = 0
        End If

        Sql = ""
        Sql = "exec TORVEREX_VentaSeguimiento_Buscar " & "@Cliente,@Empresa"
        Sql = Sql & ",@Categoria"
        Sql = Sql & ",@Obra"
        Sql = Sql & ",@NombreCliente"
        Sql = Sql & ",@Contacto"
        Sql = Sql & ",@SubCategoria"
        Sql = Sql & ",@Interesado"
        Sql = Sql & ",@IdSeg"
        Sql = Sql & ",@Vendedor"
        Sql = Sql & ",@TipoEmpresa"
        da = New SqlClient.SqlDataAdapter(Sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Each IIf here yields the control's own text whether or not it is blank, so empty filters
        ' reach the procedure as empty strings. List-box texts are trimmed first.
        da.SelectCommand.Parameters.AddWithValue("@Categoria", IIf(ListBCategoriaN2.Text.Trim() <> "", ListBCategoriaN2.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(ComboObra.Text.ToString() <> "", ComboObra.Text.ToString(), ""))
        da.SelectCommand.Parameters.AddWithValue("@NombreCliente", IIf(TxtCliente.Text <> "", TxtCliente.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Contacto", IIf(TxtContacto.Text <> "", TxtContacto.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@SubCategoria", IIf(ListBSubCategoria.Text.Trim() <> "", ListBSubCategoria.Text.Trim(), ""))
        da.SelectCommand.Parameters.AddWithValue("@Interesado", IIf(TextInteresado.Text <> "", TextInteresado.Text, ""))
        ' The text is compared with the number 0. "15" is sent as the string "15", while "0" sends
        ' the integer 0.
        da.SelectCommand.Parameters.AddWithValue("@IdSeg", IIf(TxtIdSeg1.Text <> 0, TxtIdSeg1.Text, 0))
        da.SelectCommand.Parameters.AddWithValue("@Vendedor", IIf(TxtVendedor.Text <> "", TxtVendedor.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@TipoEmpresa", IIf(ListBTipoEmpresaN1.Text.Trim() <> "", ListBTipoEmpresaN1.Text.Trim(), ""))

        Try
            ' If Fill throws, the error text is shown and bs.DataSource is never assigned, so both
            ' grids below are bound to Nothing.
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Cierra_Coneccion()
        'llenamos datagrid
        DGVBuscar.DataSource = bs.DataSource
        ' Grilla gets the same table, and ExportarExcel exports from Grilla, so a full export
        ' matches the last search.
        Grilla.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> "" Then
            ' Find matches the IdSeg column against KeyBuscar and returns -1 when no row matches.
            ' For example, if IdSeg 42 sits at index 7, Position becomes 7 and row 7 becomes the
            ' first row shown.
            Dim IndexDestino As Integer = bs.Find("IdSeg", KeyBuscar)
            bs.Position = IndexDestino
            ' Binding the grid to the BindingSource instead of the bare table lets the grid's
            ' current row follow the Position set above.
            DGVBuscar.DataSource = bs
            If IndexDestino >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = IndexDestino
        End If
        ButtonEditar.Enabled = True
    End Sub
    Private Sub Inicia_campos()
        TxtIdSeg1.Text = 0
        ComboObra.Enabled = False
        ComboProyecto.Text = VELTEVIK_Proyecto
        ButtonNuevo.Enabled = True
        ButtonEditar.Enabled = True
        ' The category combo is filled before the stage combo because Llena_ComboEtapa reads
        ' comboCategoria.SelectedValue.
        Llena_ComboCategoria()
        Llena_ComboEtapa()
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
        ' Only this origin unlocks the Obra filter. From any other origin the combo stays
        ' disabled, yet Buscar still sends its text.
        If xdesde = "SeguimientoEmpresa" Then
            ComboObra.Enabled = True
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

    End Sub
    ''' <summary>
    ''' This list is always filtered on Empresa 'MAQUINA', while Llena_ClaseN2 uses VELTEVIK_Empresa. The
    ''' bulk-change lists and the search filters can therefore differ.
    ''' </summary>
    Private Sub Llena_ComboCategoria()
        Dim Tabla As New DataSet
        Dim Sql As String
        Dim da As SqlClient.SqlDataAdapter
        Sql = "select Categoria" _
            & " from VentaSeguimientoCategorias  " _
            & " where Cliente=@Cliente And Empresa='MAQUINA'" _
            & "group by categoria order by categoria"
        Abre_Coneccion(False)

        da = New SqlClient.SqlDataAdapter(Sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.Fill(Tabla, "Categoria")
        Tabla.Tables("Categoria").Columns.Add("Valor", GetType(String))
        For Each Row As DataRow In Tabla.Tables("Categoria").Rows
            Row("Categoria") = Row("Categoria")
        Next
        Dim newRow As DataRow
        newRow = Tabla.Tables("Categoria").NewRow
        newRow("Categoria") = ""
        ' The blank row at index 0 lets the combo start empty, and BtnCambiarEtapa refuses to run
        ' while its text is blank.
        Tabla.Tables("Categoria").Rows.InsertAt(newRow, 0)
        newRow("Valor") = ""
        comboCategoria.DataSource = Tabla.Tables("Categoria")
        comboCategoria.DisplayMember = "Categoria"
        comboCategoria.ValueMember = "Categoria"
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Reloads the stages for the category now selected in comboCategoria. It runs again on every
    ''' change of that selection, so the stage list is rebuilt for each category chosen.
    ''' </summary>
    Private Sub Llena_ComboEtapa()
        Dim Tabla As New DataSet
        Dim Sql As String
        Dim da As SqlClient.SqlDataAdapter
        Sql = "select SubCategoria" _
            & " from VentaSeguimientoCategorias WHERE  CATEGORIA=@Categoria and Cliente=@Cliente And Empresa='MAQUINA'" _
             & " group by subcategoria order by subcategoria"
        Abre_Coneccion(False)
        da = New SqlClient.SqlDataAdapter(Sql, Conn)
        ' The value comes from the Categoria value member set in Llena_ComboCategoria; with the
        ' blank row selected it is an empty string.
        da.SelectCommand.Parameters.AddWithValue("@Categoria", comboCategoria.SelectedValue.ToString)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.Fill(Tabla, "SubCategoria")
        Tabla.Tables("SubCategoria").Columns.Add("Valor", GetType(String))
        For Each Row As DataRow In Tabla.Tables("SubCategoria").Rows
            Row("SubCategoria") = Row("SubCategoria")
        Next
        Dim newRow As DataRow
        newRow = Tabla.Tables("SubCategoria").NewRow
        newRow("SubCategoria") = ""
        Tabla.Tables("SubCategoria").Rows.InsertAt(newRow, 0)
        newRow("Valor") = ""
        comboEtapa.DataSource = Tabla.Tables("SubCategoria")
        comboEtapa.DisplayMember = "SubCategoria"
        comboEtapa.ValueMember = "SubCategoria"
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonNuevo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub
    ''' <summary>
    ''' Opens the editor modally in "Nuevo" mode with the key globals zeroed, and searches again
    ''' once the dialog closes. Editar, by contrast, does not wait for its editor.
    ''' </summary>
    Private Sub Nuevo()
        Dim f As New FormVentaSeguimientoE

        VELTEVIK_AccionActual = "Nuevo"
        ' xdesde was already copied at Load, so zeroing LlaveActual2 here leaves this form's Obra
        ' filter as it was.
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual = 0
        VELTEVIK_varnum1 = 0
        f.ShowDialog()
        ' Whatever VELTEVIK_varnum1 holds when the dialog closes becomes the row to scroll to. It is
        ' zeroed first so an id from an earlier pick is not reused.
        KeyBuscar = VELTEVIK_varnum1
        Buscar()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

    End Sub

    ''' <summary>
    ''' Opens FormVentaGlosas modally in "Seleccionar" mode with VELTEVIK_LlaveActual set to 3.
    ''' Buscar is not rerun, so the new vendor text applies only at the next search.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Whatever the picker leaves in VELTEVIK_varstr1 replaces the vendor text. Clearing it first
        ' keeps an earlier pick from returning.
        VELTEVIK_LlaveActual = 3
        Dim f As New FormVentaGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtVendedor.Text = VELTEVIK_varstr1
    End Sub
    Private Sub ButtonExportar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub
    ''' <summary>
    ''' Exports every row of the last search through Grilla, not only the checked ones. FileName is
    ''' cleared first, so a cancelled dialog leaves it empty and Export is not called.
    ''' </summary>
    Private Sub ExportarExcel()
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Exportador.Export(Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub
    Private Sub Llena_ClaseN1()
        Dim Tabla As New DataSet
        Dim Sql As String
        Dim da As SqlClient.SqlDataAdapter

        Sql = "select  Nombre from VentaGlosas" _
             & " where Cliente=@Cliente And Empresa=@Empresa and tipo=4"
        Abre_Coneccion(False)
        da = New SqlClient.SqlDataAdapter(Sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(Tabla, "Nombre")
        Tabla.Tables("Nombre").Columns.Add("Valor", GetType(String))
        For Each Row As DataRow In Tabla.Tables("Nombre").Rows
            Row("Nombre") = Row("Nombre")
        Next
        Dim newRow As DataRow
        newRow = Tabla.Tables("Nombre").NewRow
        newRow("Nombre") = ""
        Tabla.Tables("Nombre").Rows.InsertAt(newRow, 0)
        newRow("Valor") = ""
        ListBTipoEmpresaN1.DataSource = Tabla.Tables("Nombre")
        ListBTipoEmpresaN1.DisplayMember = "Nombre"
        ListBTipoEmpresaN1.ValueMember = "Nombre"
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Binds ComboVendedor to the VentaGlosas names of tipo 3 and, unlike the other lists, inserts
    ''' no blank row.
    ''' </summary>
    Private Sub Llena_ComboVendedor()
        Dim Tabla As New DataSet
        Dim Sql As String
        Dim da As SqlClient.SqlDataAdapter

        Sql = "select  nombre from VentaGlosas" _
             & " where Cliente=@Cliente And Empresa=@Empresa and tipo=3"
        da = New SqlClient.SqlDataAdapter(Sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(Tabla, "nombre")
        ' DataSource is cleared before Items.Clear because a ComboBox throws when its Items
        ' collection is changed while it is data-bound.
        ComboVendedor.DataSource = Nothing
        ComboVendedor.Items.Clear()
        ComboVendedor.DataSource = Tabla.Tables("nombre")
        ComboVendedor.DisplayMember = "nombre"
        ComboVendedor.ValueMember = "nombre"

    End Sub


    Private Sub Llena_ClaseN2()
        Dim Tabla As New DataSet
        Dim Sql As String
        Dim da As SqlClient.SqlDataAdapter
        Sql = "select Categoria" _
            & " from VentaSeguimientoCategorias  " _
            & " where Cliente=@Cliente And Empresa=@Empresa group by categoria order by categoria"
        Abre_Coneccion(False)

        da = New SqlClient.SqlDataAdapter(Sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(Tabla, "Categoria")
        Tabla.Tables("Categoria").Columns.Add("Valor", GetType(String))
        For Each Row As DataRow In Tabla.Tables("Categoria").Rows
            Row("Categoria") = Row("Categoria")
        Next
        Dim newRow As DataRow
        newRow = Tabla.Tables("Categoria").NewRow
        newRow("Categoria") = ""
        Tabla.Tables("Categoria").Rows.InsertAt(newRow, 0)
        newRow("Valor") = ""
        ListBCategoriaN2.DataSource = Tabla.Tables("Categoria")
        ListBCategoriaN2.DisplayMember = "Categoria"
        ListBCategoriaN2.ValueMember = "Categoria"
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Rebuilds ListBSubCategoria, with a blank first row, for the category selected in
    ''' ListBCategoriaN2, so the subcategory choices match that category.
    ''' </summary>
    Private Sub Llena_ClaseN3()
        Dim Tabla As New DataSet
        Dim Sql As String
        Dim da As SqlClient.SqlDataAdapter
        Sql = "select SubCategoria" _
            & " from VentaSeguimientoCategorias WHERE  CATEGORIA=@Categoria and Cliente=@Cliente And Empresa=@Empresa group by subcategoria order by subcategoria"
        Abre_Coneccion(False)
        da = New SqlClient.SqlDataAdapter(Sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Categoria", ListBCategoriaN2.SelectedValue.ToString)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(Tabla, "SubCategoria")
        Tabla.Tables("SubCategoria").Columns.Add("Valor", GetType(String))
        For Each Row As DataRow In Tabla.Tables("SubCategoria").Rows
            Row("SubCategoria") = Row("SubCategoria")
        Next
        Dim newRow As DataRow
        newRow = Tabla.Tables("SubCategoria").NewRow
        newRow("SubCategoria") = ""
        Tabla.Tables("SubCategoria").Rows.InsertAt(newRow, 0)
        newRow("Valor") = ""
        ListBSubCategoria.DataSource = Tabla.Tables("SubCategoria")
        ListBSubCategoria.DisplayMember = "SubCategoria"
        ListBSubCategoria.ValueMember = "SubCategoria"
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Both a click and a change of selection reload the subcategories, so a click that also
    ''' changes the selection reloads them twice.
    ''' </summary>
    Private Sub ListBClaseN2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBCategoriaN2.Click
        Llena_ClaseN3()
    End Sub
    ''' <summary>
    ''' Double-clicking a subcategory runs the search at once instead of waiting for ButtonBuscar.
    ''' </summary>
    Private Sub ListBClaseN3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBSubCategoria.DoubleClick
        Buscar()
    End Sub
    Private Sub ListBClaseN2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBCategoriaN2.SelectedIndexChanged
        Llena_ClaseN3()
    End Sub

    ''' <summary>
    ''' Keeps the stage combo in step with the chosen category.
    ''' </summary>
    Private Sub comboCategoria_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboCategoria.SelectedIndexChanged
        Llena_ComboEtapa()
    End Sub

    ''' <summary>
    ''' Applies the category and stage chosen in comboCategoria and comboEtapa to each grid row
    ''' whose Sel box is checked, with one stored-procedure call per row. Before that it checks that
    ''' rows exist, that at least one is checked and that both combos are filled, then asks the user
    ''' to confirm.
    ''' </summary>
    Private Sub BtnCambiarEtapa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCambiarEtapa.Click
        If DGVBuscar.Rows.Count = 0 Then
            MsgBox("No existen Filas a Modificar")
            Exit Sub
        End If
        Dim SelAlguno As Boolean = False
        For Each row As DataGridViewRow In DGVBuscar.Rows
            ' Convert.ToBoolean turns an unset cell (Nothing) into False, so rows never touched
            ' count as unchecked.
            Dim Sel As Boolean = Convert.ToBoolean(row.Cells("Sel").Value)
            If Sel = True Then
                SelAlguno = True
                Exit For
            End If
        Next
        If SelAlguno = False Then
            MsgBox("Debe Seleccionar las Filas a Modificar")
            Exit Sub
        End If
        If comboCategoria.Text = "" Then
            MsgBox("Debe Seleccionar una Categoria")
            Exit Sub
        End If
        If comboEtapa.Text = "" Then
            MsgBox("Debe Seleccionar una Etapa")
            Exit Sub
        End If

        If MsgBox("¿Esta seguro de Modificar las filas seleccionas por Categoria :" & comboCategoria.Text & " y Etapa:" & comboEtapa.Text & "", MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If
        ' Each checked row gets its own call. A failure shows the error and the loop moves on to
        ' the next row, and rows already sent keep their change.
        For Each row As DataGridViewRow In DGVBuscar.Rows
            Dim Sel As Boolean = Convert.ToBoolean(row.Cells("Sel").Value)
            If Sel = True Then
                Try
                    Abre_Coneccion(False)
                    Dim cmd As New SqlClient.SqlCommand("TORVEREX_VentaSeguimiento_ActualizaEstadoMasivo", Conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' Se define las propiedades de los parametros que seran enviado al PROCEDIMIENTO ALMACENADO
                    Dim prm1 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                    prm1.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(prm1)
                    Dim prm2 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
                    prm2.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(prm2)
                    Dim prm3 As New SqlClient.SqlParameter("@Categoria", SqlDbType.VarChar, 50)
                    prm3.Value = comboCategoria.Text
                    cmd.Parameters.Add(prm3)
                    Dim prm4 As New SqlClient.SqlParameter("@Subcategoria", SqlDbType.VarChar, 50)
                    prm4.Value = comboEtapa.Text
                    cmd.Parameters.Add(prm4)
                    Dim prm5 As New SqlClient.SqlParameter("@IdSeg", SqlDbType.BigInt)
                    ' The id is passed as text and converted to bigint when the command runs; for
                    ' example, a cell holding 1234 sends "1234".
                    prm5.Value = row.Cells("IdSeg").Value.ToString
                    cmd.Parameters.Add(prm5)
                    Dim prm6 As New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 30)
                    prm6.Value = VELTEVIK_Usuario
                    cmd.Parameters.Add(prm6)
                    ' The procedure returns an id through @IdSegAct, and TxtIDseg shows it. After
                    ' the loop the box holds the value from the last row whose call completed.
                    Dim prm7 As New SqlClient.SqlParameter("@IdSegAct", SqlDbType.Int)
                    prm7.Direction = ParameterDirection.Output
                    cmd.Parameters.Add(prm7)
                    cmd.ExecuteReader()
                    Cierra_Coneccion()
                    TxtIDseg.Text = prm7.Value
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
        Next
        ' The grid is reloaded so it shows the new category and stage.
        Buscar()
    End Sub

    ''' <summary>
    ''' Copies the checked rows' contact and classification cells into a fresh eleven-column table,
    ''' binds that table to Grilla1 and exports the grid to the file the user picks.
    ''' </summary>
    Private Sub BtnExportarSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportarSel.Click
        Dim Idx As Integer = 0
        Dim tbl As New DataSet
        Dim TablaB As New DataTable
        tbl.Tables.Clear()

        'construir tabla limpia
        Dim dc As New DataColumn("Nombre", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)
        dc = New DataColumn("Direccion", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)
        dc = New DataColumn("Contacto", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)
        dc = New DataColumn("EMail", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)
        dc = New DataColumn("Telefono1", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)
        dc = New DataColumn("Telefono2", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)
        dc = New DataColumn("Categoria", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)
        dc = New DataColumn("SubCategoria", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)
        dc = New DataColumn("TipoEmpresa", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)
        dc = New DataColumn("Vendedor", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)
        dc = New DataColumn("Notas", Type.GetType("System.String"))
        TablaB.Columns.Add(dc)

        Dim row1 As DataRow
        row1 = TablaB.NewRow
        tbl.Tables.Add(TablaB)

        If DGVBuscar.Rows.Count = 0 Then
            MsgBox("No existen Filas a exportar")
            Exit Sub
        End If
        Dim SelAlguno As Boolean = False
        For Each row As DataGridViewRow In DGVBuscar.Rows
            Dim Sel As Boolean = Convert.ToBoolean(row.Cells("Sel").Value)
            If Sel = True Then
                SelAlguno = True
                Exit For
            End If
        Next
        If SelAlguno = False Then
            MsgBox("Debe Seleccionar las Filas a Exportar")
            Exit Sub
        End If

        ' Only checked rows are copied, in grid order. Idx is the index in the new table of the
        ' row just added, and it goes up once that row's eleven cells are set.
        For Each row As DataGridViewRow In DGVBuscar.Rows
            Dim Sel As Boolean = Convert.ToBoolean(row.Cells("Sel").Value)
            If Sel = True Then
                'agregamos los datos de llegada a la tabla "en memoria":construimos fila a fila
                Try
                    tbl.Tables(0).Rows.Add()
                    ' Each cell is read by column name, so the search result must supply all these
                    ' columns. ToString turns a DBNull cell into an empty string.
                    tbl.Tables(0).Rows(Idx)("Nombre") = IIf(Convert.IsDBNull(row.Cells("Nombre").Value.ToString), "", row.Cells("Nombre").Value.ToString)
                    tbl.Tables(0).Rows(Idx)("Direccion") = IIf(Convert.IsDBNull(row.Cells("Direccion").Value.ToString), "", row.Cells("Direccion").Value.ToString)
                    tbl.Tables(0).Rows(Idx)("Contacto") = IIf(Convert.IsDBNull(row.Cells("Nombre").Value.ToString), "", row.Cells("Contacto").Value.ToString)
                    tbl.Tables(0).Rows(Idx)("EMail") = IIf(Convert.IsDBNull(row.Cells("EMail").Value.ToString), "", row.Cells("EMail").Value.ToString)
                    tbl.Tables(0).Rows(Idx)("Telefono1") = IIf(Convert.IsDBNull(row.Cells("Telefono1").Value.ToString), "", row.Cells("Telefono1").Value.ToString)
                    tbl.Tables(0).Rows(Idx)("Telefono2") = IIf(Convert.IsDBNull(row.Cells("Telefono2").Value.ToString), "", row.Cells("Telefono2").Value.ToString)
                    tbl.Tables(0).Rows(Idx)("Vendedor") = IIf(Convert.IsDBNull(row.Cells("Vendedor").Value.ToString), "", row.Cells("Vendedor").Value.ToString)
                    tbl.Tables(0).Rows(Idx)("Categoria") = IIf(Convert.IsDBNull(row.Cells("Categoria").Value.ToString), "", row.Cells("Categoria").Value.ToString)
                    tbl.Tables(0).Rows(Idx)("SubCategoria") = IIf(Convert.IsDBNull(row.Cells("SubCategoria").Value.ToString), "", row.Cells("SubCategoria").Value.ToString)
                    tbl.Tables(0).Rows(Idx)("TipoEmpresa") = IIf(Convert.IsDBNull(row.Cells("TipoEmpresa").Value.ToString), "", row.Cells("TipoEmpresa").Value.ToString)
                    tbl.Tables(0).Rows(Idx)("Notas") = IIf(Convert.IsDBNull(row.Cells("Notas").Value.ToString), "", row.Cells("Notas").Value.ToString)

                    Idx += 1
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

            End If
        Next
        'finalmente exportamos según tabla
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Try
                ' Binding the DataSet shows its single table, TablaB, as band 0, which
                ' Grilla1_InitializeLayout then lays out.
                Grilla1.DataSource = tbl
                Exportador.Export(Grilla1, SaveFile.FileName)
                MsgBox("Exportacion completa")
            Catch ex As Exception
                ' Any export error is shown with its message and ends the handler.
                MsgBox("Cierre el Documento o Contacte con Soporte:" & ex.Message)
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lays out the export grid each time Grilla1 gets a new data source. It removes summaries,
    ''' turns off row filtering, auto-sizes the columns to the visible rows, then sets fixed widths
    ''' and makes all eleven columns visible.
    ''' </summary>
    Private Sub Grilla1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla1.InitializeLayout
        e.Layout.Bands(0).Summaries.Clear()

        e.Layout.Bands(0).Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        e.Layout.PerformAutoResizeColumns(True, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows)
        ' These widths are set after the auto-size, so they replace the auto-sized widths of these
        ' columns.
        e.Layout.Bands(0).Columns("Nombre").Width = 300
        e.Layout.Bands(0).Columns("Direccion").Width = 300
        e.Layout.Bands(0).Columns("Contacto").Width = 200
        e.Layout.Bands(0).Columns("EMail").Width = 200
        e.Layout.Bands(0).Columns("Telefono1").Width = 100
        e.Layout.Bands(0).Columns("Telefono2").Width = 100
        e.Layout.Bands(0).Columns("Vendedor").Width = 100
        e.Layout.Bands(0).Columns("Notas").Width = 300
        e.Layout.Bands(0).Columns("Categoria").Width = 100
        e.Layout.Bands(0).Columns("SubCategoria").Width = 100
        e.Layout.Bands(0).Columns("TipoEmpresa").Width = 200

        e.Layout.Bands(0).Columns("Nombre").Hidden = False
        e.Layout.Bands(0).Columns("Direccion").Hidden = False
        e.Layout.Bands(0).Columns("Contacto").Hidden = False
        e.Layout.Bands(0).Columns("EMail").Hidden = False
        e.Layout.Bands(0).Columns("Telefono1").Hidden = False
        e.Layout.Bands(0).Columns("Telefono2").Hidden = False
        e.Layout.Bands(0).Columns("Vendedor").Hidden = False
        e.Layout.Bands(0).Columns("Notas").Hidden = False
        e.Layout.Bands(0).Columns("Categoria").Hidden = False
        e.Layout.Bands(0).Columns("SubCategoria").Hidden = False
        e.Layout.Bands(0).Columns("TipoEmpresa").Hidden = False

    End Sub

End Class
