' Edits one resource record and shows its recipe lines, packing units and attached specification
' files in three grids. Load runs Inicia_campos, then Llena_Campos, which ends by calling
' Llena_Detalle; Activa_Campos then enables the panels and buttons for one of three modes. Helper
' dialogs share state through the VELTEVIK_ globals: a button sets keys and an action, calls
' ShowDialog, reads VELTEVIK_varstr1 and similar values afterwards, and most then restore
' VELTEVIK_AccionActual from MOD_AccionActual. Each database step wraps Abre_Coneccion and
' Cierra_Coneccion around the shared Conn. Option Compare Text makes every string comparison here
' case-insensitive, so "si" read from a row still ticks a box.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class FormERecursos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated fires every time this form gets focus back, not just the first time it is shown,
    ''' so the detail is rebuilt on each return, for example after another window closes.
    ''' </summary>
    Private Sub FormERecursos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Only Llena_Detalle runs here, not Llena_Campos, so the header text boxes are not read
        ' again from the database on each return. With an empty code it returns before any query.
        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' This also runs on the Me.Close that follows a successful delete in ButtonEliminar_Click, so
    ''' the code just deleted still ends up in VELTEVIK_LlaveActual10.
    ''' </summary>
    Private Sub FormERecursos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The key is copied out before ClearMemory runs, so the text the box holds at closing is
        ' what stays in VELTEVIK_LlaveActual10.
        VELTEVIK_LlaveActual10 = TxtIdRec.Text
        ClearMemory()
    End Sub

    Private Sub FormERecursos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This keeps the form's own copy of VELTEVIK_AccionActual as it stood at load.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The caller must set VELTEVIK_LlaveActual before opening this form. An empty value leads to
        ' mode 1 below.
        TxtIdRec.Text = VELTEVIK_LlaveActual
        ' The search key is cleared so that no key left from an earlier use is picked up here.
        KeyBuscar = ""
        ' With KeyBuscar empty, Llena_Detalle skips its search for a row to bring into view in the
        ' recipe grid.
        KeyBuscar1 = 0
        ' Inicia_campos runs first so that Llena_Campos fills fields that are already set up.
        Inicia_campos()
        ' If the code is not found, Llena_Campos only shows a message and leaves the code in
        ' TxtIdRec, so the test below still picks mode 3 for a code that has no record.
        Llena_Campos()
        ' This tests the text box after Llena_Campos has run, so the mode follows whatever key the
        ' fill leaves there, not only the key passed in. An empty key picks mode 1 and any other
        ' value picks mode 3.
        If TxtIdRec.Text <> "" Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    ''' <summary>
    ''' Clears the resource fields and sets the lists to their first choice.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""
        TxtUnidad.Text = ""
        ' The numeric boxes get 0 rather than empty text, so the IsNumeric checks in Llena_Campos
        ' and ButtonGrabarCosto_Click pass on a fresh record.
        TxtPUCompra.Text = 0
        TxtPCostoPromedio.Text = 0
        TxtTotalReceta.Text = 0
        ' The lists are cleared before items are added, so calling this again from
        ' ButtonNuevo_Click does not duplicate the "Si" and "No" entries.
        ComboConStock.Items.Clear()
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0
        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 0
        ComboTipoCosto.Items.Clear()
        ' Empty entries of aTipoCosto are skipped, so a combo position may differ from the array
        ' index. For example, entries "A", "", "B" give items "A" and "B" at positions 0 and 1.
        For i As Integer = 0 To aTipoCosto.Length - 1
            If aTipoCosto(i) <> "" Then ComboTipoCosto.Items.Add(aTipoCosto(i))
        Next
        ' Setting SelectedIndex to 0 on an empty list would throw, so the first item is selected
        ' only when at least one non-empty entry was added.
        If ComboTipoCosto.Items.Count > 0 Then ComboTipoCosto.SelectedIndex = 0
        ' These defaults, comprable but neither vendible nor a recipe, match the fallbacks
        ' Llena_Campos uses when those columns are null.
        ChkReceta.Checked = False
        CHKComprable.Checked = True
        CHKVendible.Checked = False
        ComboBienServ.Items.Clear()
        ComboBienServ.Items.Add("Bien")
        ComboBienServ.Items.Add("Servicio")
        ComboBienServ.SelectedIndex = 0
        txt_descrec.Text = ""
        ' Hiding both utility panels means that starting a new record also closes a change panel
        ' left open.
        PanelCambiaRecurso.Visible = False
        PanelCambiaUnidad.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the resource whose code is in TxtIdRec (TORVEREX_mrecursos_editar), then its recipe.
    ''' </summary>
    Private Sub Llena_Campos()
        ' An empty code returns before a connection is opened, so neither the fields nor the grids
        ' are read.
        If TxtIdRec.Text = "" Then Exit Sub
        Abre_Coneccion(False)
        ' Cliente and Empresa come from shared globals and scope every query and command in this
        ' form to the current client and company.
        Dim Cmd As New SqlCommand("exec TORVEREX_mrecursos_editar @Cliente,@Empresa,@IdRec", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
        Dim Dr As SqlDataReader = Cmd.ExecuteReader
        ' Only the first row returned is read; any further rows are ignored.
        If Dr.Read Then
            ' IIf evaluates both branches, but reading a null column just gives DBNull.Value,
            ' which is discarded in favour of the fallback. A column missing from the result makes
            ' the reader throw.
            TxtNombre.Text = IIf(IsDBNull(Dr("Nombre")), "", Dr("Nombre"))
            TxtClase.Text = IIf(IsDBNull(Dr("Clase")), "", Dr("Clase"))
            TxtUnidad.Text = IIf(IsDBNull(Dr("Unidad")), "", Dr("Unidad"))
            ComboConStock.Text = IIf(IsDBNull(Dr("ConStock")), "", Dr("ConStock"))
            ComboVigente.Text = IIf(IsDBNull(Dr("Vigente")), "", Dr("Vigente"))
            ComboTipoCosto.Text = IIf(IsDBNull(Dr("TipoCosto")), "", Dr("TipoCosto"))
            TxtPUCompra.Text = IIf(IsDBNull(Dr("PUCompra")), 0, Dr("PUCompra"))
            TxtPCostoPromedio.Text = IIf(IsDBNull(Dr("PCostoPromedio")), 0, Dr("PCostoPromedio"))
            ' A null BienServ falls back to "Bien", the same choice Inicia_campos selects.
            ComboBienServ.Text = IIf(IsDBNull(Dr("BienServ")), "Bien", Dr("BienServ"))
            ComboTipo.Text = IIf(IsDBNull(Dr("Tipo")), "", Dr("Tipo"))
            ' A null Comprable counts as "Si", while null Vendible and Receta count as "No". Any
            ' value other than "Si", in any letter case, leaves the box clear.
            CHKComprable.Checked = (IIf(IsDBNull(Dr("Comprable")), "Si", Dr("Comprable")) = "Si")
            CHKVendible.Checked = (IIf(IsDBNull(Dr("Vendible")), "No", Dr("Vendible")) = "Si")
            ChkReceta.Checked = (IIf(IsDBNull(Dr("Receta")), "No", Dr("Receta")) = "Si")
            txt_descrec.Text = IIf(IsDBNull(Dr("Descripcion")), "", Dr("Descripcion"))
        Else
            ' The fields keep the values Inicia_campos set, but TxtIdRec keeps the code that was
            ' not found.
            MsgBox("Recurso No existe.")
        End If
        ' The reader is closed before the connection is released, and Llena_Detalle then opens its
        ' own connection.
        Dr.Close()
        Cierra_Coneccion()
        ' Numbers are reformatted to two decimals with the current culture's separators. For
        ' example, 1234.5 becomes "1,234.50" where the group separator is a comma. Under the same
        ' culture CDbl reads that text back in ButtonGrabarCosto_Click.
        If IsNumeric(TxtPUCompra.Text) Then TxtPUCompra.Text = CDbl(TxtPUCompra.Text).ToString("N2")
        If IsNumeric(TxtPCostoPromedio.Text) Then TxtPCostoPromedio.Text = CDbl(TxtPCostoPromedio.Text).ToString("N2")
        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' Fills the recipe grid with the components of this resource (mrecreceta) and totals it, then
    ''' the grids of its packing units and of its technical specification files.
    ''' </summary>
    Private Sub Llena_Detalle()
        If TxtIdRec.Text = "" Then Exit Sub
        Abre_Coneccion(False)
        ' Recipe lines are read with a direct query. The rows are those whose IdRecOrigen is this
        ' resource, so they are its components.
        Dim da As New SqlDataAdapter("select * from mrecreceta where Cliente = @Cliente and Empresa = @Empresa and IdRecOrigen = @IdRecOrigen", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@IdRecOrigen", TxtIdRec.Text)
        Dim dt As New DataTable
        da.Fill(dt)
        ' Fill has already buffered every row into dt, so the connection can close before the grid
        ' is bound.
        Cierra_Coneccion()
        ' Wrapping the table in a BindingSource lets Find and Position move the grid's current
        ' row.
        Dim bs As New BindingSource
        bs.DataSource = dt
        DGVRecetas.DataSource = bs
        ' For example, with KeyBuscar "R-10" found at index 4, the current row becomes 4 and the
        ' grid scrolls so that row 4 is the first one visible. Find returns -1 when the code is
        ' absent, and then nothing moves.
        If KeyBuscar <> "" And dt.Columns.Contains("IdRec") Then
            Dim Posicion As Integer = bs.Find("IdRec", KeyBuscar)
            If Posicion >= 0 Then
                bs.Position = Posicion
                DGVRecetas.FirstDisplayedScrollingRowIndex = Posicion
            End If
        End If
        ' Suma_Receta is called only after the grid is bound to the newly loaded table.
        Suma_Receta()

        ' A single connection serves both the packing-unit query and the attachment query until it
        ' is closed at the end of the method.
        Abre_Coneccion(False)
        Dim daUni As New SqlDataAdapter("exec TORVEREX_mrecunidades_buscar @cliente,@empresa,@idrec", Conn)
        daUni.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        daUni.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        daUni.SelectCommand.Parameters.AddWithValue("@idrec", TxtIdRec.Text)
        Dim dtUni As New DataTable
        daUni.Fill(dtUni)
        ' The unit and attachment tables are bound directly, without a BindingSource, because no
        ' row is searched in them.
        DGVUniEmbalaje.DataSource = dtUni
        Dim daEsp As New SqlDataAdapter("exec TORVEREX_madjuntos_buscar @Cliente, @Empresa, @TipoDoc, @Numero", Conn)
        daEsp.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        daEsp.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' Attachments are keyed by the text "Rec." followed by the code, with Numero 0. For
        ' example, code "A7" gives "Rec.A7", the same key ButtonEspNueva_Click saves with.
        daEsp.SelectCommand.Parameters.AddWithValue("@TipoDoc", "Rec." & TxtIdRec.Text)
        daEsp.SelectCommand.Parameters.AddWithValue("@Numero", 0)
        Dim dtEsp As New DataTable
        daEsp.Fill(dtEsp)
        DGVRecursos.DataSource = dtEsp
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' 1: new resource (fields open, code editable); 2: editing (fields open, code fixed);
    ''' 3: viewing a stored resource (fields closed, detail buttons open).
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ' Or evaluates both sides here, which is harmless. Mode 2 enables the header panel but
        ' keeps TxtIdRec disabled, so the code cannot change while editing. Any value other than
        ' 1, 2 or 3 leaves every one of these controls disabled.
        PanelCabeza.Enabled = (n = 1 Or n = 2)
        TxtIdRec.Enabled = (n = 1)
        PanelRecursos.Enabled = (n = 3)
        ButtonGrabar.Enabled = (n = 1 Or n = 2)
        ButtonNuevo.Enabled = (n = 3)
        ButtonEditar.Enabled = (n = 3)
        ButtonEliminar.Enabled = (n = 3)
    End Sub


    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' The action "Nuevo" is what makes ButtonGrabar_Click check that the code is not already
        ' in use.
        MOD_AccionActual = "Nuevo"
        TxtIdRec.Text = ""
        KeyBuscar = ""
        Inicia_campos()
        Llena_Detalle()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' The action "Editar" skips the in-use check in ButtonGrabar_Click, so saving goes ahead
        ' under the existing code.
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Saves the resource (TORVEREX_mrecursos_Grabar); a new code must not be in use.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' The checks run in order, and the first one that fails shows its message and stops. Trim
        ' makes text of spaces only count as empty.
        If TxtIdRec.Text.Trim = "" Then MsgBox("Debe ingresar Codigo.") : Exit Sub
        If TxtNombre.Text.Trim = "" Then MsgBox("Debe ingresar Nombre.") : Exit Sub
        If TxtUnidad.Text.Trim = "" Then MsgBox("Debe ingresar Unidad.") : Exit Sub
        If TxtClase.Text.Trim = "" Then MsgBox("Debe ingresar Clase.") : Exit Sub
        ' AndAlso means Nombre_de_Recurso is called only for new records. Appending "" turns a
        ' Nothing result into empty text, and any non-empty name means the code is taken.
        If MOD_AccionActual = "Nuevo" AndAlso Nombre_de_Recurso(TxtIdRec.Text.Trim) & "" <> "" Then
            MsgBox("Codigo de Recurso ya existe.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_mrecursos_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' Each text parameter has a fixed size, and SqlClient truncates longer input values to
            ' that size. For example, a 130-character name is sent as its first 120 characters.
            Cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            Cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            Cmd.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = TxtIdRec.Text.Trim
            Cmd.Parameters.Add("@nombre", SqlDbType.VarChar, 120).Value = TxtNombre.Text.Trim
            Cmd.Parameters.Add("@clase", SqlDbType.VarChar, 20).Value = TxtClase.Text.Trim
            Cmd.Parameters.Add("@unidad", SqlDbType.VarChar, 20).Value = TxtUnidad.Text.Trim
            Cmd.Parameters.Add("@constock", SqlDbType.VarChar, 2).Value = ComboConStock.Text
            Cmd.Parameters.Add("@vigente", SqlDbType.VarChar, 2).Value = ComboVigente.Text
            Cmd.Parameters.Add("@tipocosto", SqlDbType.VarChar, 20).Value = ComboTipoCosto.Text
            Cmd.Parameters.Add("@bienserv", SqlDbType.VarChar, 20).Value = ComboBienServ.Text
            Cmd.Parameters.Add("@tipo", SqlDbType.VarChar, 20).Value = ComboTipo.Text
            Cmd.Parameters.Add("@comprable", SqlDbType.VarChar, 2).Value = IIf(CHKComprable.Checked, "Si", "No")
            Cmd.Parameters.Add("@vendible", SqlDbType.VarChar, 2).Value = IIf(CHKVendible.Checked, "Si", "No")
            Cmd.Parameters.Add("@receta", SqlDbType.VarChar, 2).Value = IIf(ChkReceta.Checked, "Si", "No")
            ' Unlike the other text fields, the description is sent without Trim.
            Cmd.Parameters.Add("@descripcion", SqlDbType.VarChar, 500).Value = txt_descrec.Text
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' After a save the action becomes "Editar", so a second save of the same code does not
            ' fail the in-use check. Llena_Campos reloads the fields so the form shows what was
            ' stored, and mode 3 then locks them.
            MOD_AccionActual = "Editar"
            Llena_Campos()
            Activa_Campos(3)
        Catch ex As Exception
            ' ex.ToString shows the exception type, its message and the stack trace.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' With no code loaded, nothing is asked and nothing is deleted.
        If TxtIdRec.Text = "" Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_mrecursos_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            Cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            Cmd.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = TxtIdRec.Text
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies this resource under a new code (TORVEREX_mrecursos_duplicar) and opens the copy.
    ''' </summary>
    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        ' InputBox returns empty text when cancelled, and the Trim test below treats that the same
        ' as no code entered.
        Dim xNuevo As String = InputBox("Codigo del nuevo Recurso", "Duplicar", "")
        If xNuevo.Trim = "" Then Exit Sub
        ' This is the same in-use test ButtonGrabar_Click makes for a new code.
        If Nombre_de_Recurso(xNuevo.Trim) & "" <> "" Then MsgBox("Codigo de Recurso ya existe.") : Exit Sub
        Try
            Abre_Coneccion(False)
            Dim comando As New SqlCommand("exec TORVEREX_mrecursos_duplicar @cliente,@empresa,@IdRecNuevo,@IdRec", Conn)
            comando.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            comando.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            ' No size is given for these two parameters, so SqlClient infers the size from each
            ' value.
            comando.Parameters.Add("@IdRecNuevo", SqlDbType.VarChar).Value = xNuevo.Trim
            comando.Parameters.Add("@IdRec", SqlDbType.VarChar).Value = TxtIdRec.Text
            comando.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The form moves to the copy by putting its code in TxtIdRec, reloading, and showing it in
        ' view mode.
        TxtIdRec.Text = xNuevo.Trim
        Llena_Campos()
        Activa_Campos(3)
    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        ' The outputs are cleared first, so an empty VELTEVIK_varstr1 after the dialog means
        ' nothing was chosen and the class fields stay as they are. Restoring
        ' VELTEVIK_AccionActual gives the other forms this form's action again.
        Dim FForm As New FormERecursosClase
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FForm.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        If VELTEVIK_varstr1 <> "" Then
            TxtClase.Text = VELTEVIK_varstr1
            TxtNombreClase.Text = VELTEVIK_varstr2
        End If
    End Sub

    Private Sub ButtonAyudaUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidad.Click
        Dim formbuscar As New FormBGlosas
        VELTEVIK_varstr1 = ""
        ' This overwrites VELTEVIK_LlaveActual, which this form reads only in Load, so its own
        ' code is not affected.
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        formbuscar.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        If VELTEVIK_varstr1 <> "" Then TxtUnidad.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonCompras_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCompras.Click
        Dim f As New FormGRecursosDoc
        VELTEVIK_LlaveActual = TxtIdRec.Text
        ' ButtonCompras_Click and ButtonPrecios_Click open the same form and differ only in the
        ' value passed in VELTEVIK_LlaveActual2, "DT" here and "OC" there.
        VELTEVIK_LlaveActual2 = "DT"
        f.ShowDialog()
    End Sub

    Private Sub ButtonPrecios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrecios.Click
        Dim f As New FormGRecursosDoc
        VELTEVIK_LlaveActual = TxtIdRec.Text
        VELTEVIK_LlaveActual2 = "OC"
        f.ShowDialog()
    End Sub

    Private Sub ButtonStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStock.Click
        Dim f As New FormGRecursosStockDetalle
        VELTEVIK_LlaveActual = TxtIdRec.Text
        f.ShowDialog()
    End Sub

    Private Sub ButtonGrabarCosto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarCosto.Click
        ' IsNumeric runs before CDbl so that non-numeric text is refused with a message rather
        ' than throwing. Only the average cost is saved here, apart from the main save.
        If Not IsNumeric(TxtPCostoPromedio.Text) Then MsgBox("Costo no valido.") : Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_mrecursos_GrabarCosto", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            Cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            Cmd.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = TxtIdRec.Text
            Cmd.Parameters.Add("@PCostoPromedio", SqlDbType.Money).Value = CDbl(TxtPCostoPromedio.Text)
            Cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonVer_His_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVer_His.Click
        Dim NewMDI As New FormBCompraOCVerHist
        ' The history form gets the action "Buscar" and this resource's code as its key.
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = TxtIdRec.Text
        NewMDI.ShowDialog()
    End Sub

    ' Units of packing of the resource (FormERecUnidades edits one, as the units search does).
    Private Sub ButtonUniNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUniNueva.Click
        Dim forEditar As New FormERecUnidades
        VELTEVIK_AccionActual = "Nuevo"
        ' The resource code, its base unit and its name go to the dialog in VELTEVIK_LlaveActual2
        ' to VELTEVIK_LlaveActual4, and an empty VELTEVIK_LlaveActual goes with the action
        ' "Nuevo". The grid is reloaded after the dialog closes, whatever the dialog did.
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual2 = TxtIdRec.Text
        VELTEVIK_LlaveActual3 = TxtUnidad.Text
        VELTEVIK_LlaveActual4 = TxtNombre.Text
        forEditar.ShowDialog()
        Llena_Detalle()
    End Sub

    Private Sub ButtonUniEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUniEditar.Click
        ' CurrentCell is Nothing when the grid has no rows, and OrElse keeps Selected from being
        ' read on Nothing.
        If IsNothing(DGVUniEmbalaje.CurrentCell) OrElse Not DGVUniEmbalaje.CurrentCell.Selected Then MsgBox("Debe seleccionar un registro.") : Exit Sub
        Dim forEditar As New FormERecUnidades
        VELTEVIK_AccionActual = "Editar"
        ' The unit key is taken from the UniEmbalaje column of the current row.
        VELTEVIK_LlaveActual = DGVUniEmbalaje("UniEmbalaje", DGVUniEmbalaje.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual2 = TxtIdRec.Text
        VELTEVIK_LlaveActual3 = TxtUnidad.Text
        VELTEVIK_LlaveActual4 = TxtNombre.Text
        forEditar.ShowDialog()
        Llena_Detalle()
    End Sub

    Private Sub ButtonUniBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUniBorrar.Click
        If IsNothing(DGVUniEmbalaje.CurrentCell) OrElse Not DGVUniEmbalaje.CurrentCell.Selected Then MsgBox("Debe seleccionar un registro.") : Exit Sub
        If MsgBox("¿ Eliminar Unidad ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmdEliminar As New SqlCommand("TORVEREX_mrecunidades_Eliminar", Conn)
            cmdEliminar.CommandType = CommandType.StoredProcedure
            cmdEliminar.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmdEliminar.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmdEliminar.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = TxtIdRec.Text
            cmdEliminar.Parameters.Add("@UniEmbalaje", SqlDbType.VarChar, 20).Value = DGVUniEmbalaje("UniEmbalaje", DGVUniEmbalaje.CurrentCell.RowIndex).Value
            cmdEliminar.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The grids are reloaded after the delete attempt, whether or not it succeeded.
        Llena_Detalle()
    End Sub

    ' Technical specifications: files attached to the resource (madjuntos, type "Rec." & code).
    Private Sub ButtonEspNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEspNueva.Click
        If TxtIdRec.Text = "" Then Exit Sub
        If ofdArchivo.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Only the file name is kept, and the stored file is named with the attachment key, a
        ' space and that name. For example, code "A7" and "ficha.pdf" give "Rec.A7 ficha.pdf",
        ' while the row records just "ficha.pdf".
        Dim Archivo As String = System.IO.Path.GetFileName(ofdArchivo.FileName)
        Try
            ' The upload comes before the row is written, so if it throws, control passes to the
            ' catch and no row is added.
            Subir_Archivo("Rec." & TxtIdRec.Text & " " & Archivo, ofdArchivo.FileName)
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_madjuntos_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            Cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            Cmd.Parameters.Add("@tipodoc", SqlDbType.VarChar, 20).Value = "Rec." & TxtIdRec.Text
            Cmd.Parameters.Add("@numero", SqlDbType.Int).Value = 0
            Cmd.Parameters.Add("@archivo", SqlDbType.VarChar, 200).Value = Archivo
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The close call and the reload sit outside the Try, so they run after a failure too.
        Cierra_Coneccion()
        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' A double-click on the grid runs this same handler.
    ''' </summary>
    Private Sub ButtonEspEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEspEditar.Click, DGVRecursos.DoubleClick
        If IsNothing(DGVRecursos.CurrentCell) OrElse Not DGVRecursos.CurrentCell.Selected Then MsgBox("Debe seleccionar un registro.") : Exit Sub
        Dim xArchivo As String = DGVRecursos.Item("Archivo", DGVRecursos.CurrentCell.RowIndex).Value & ""
        Dim RutaTemporal As String = VELTEVIK_RutaTemporales & "/" & xArchivo
        ' The file is downloaded to the temporary folder under its own name and opened only if
        ' Bajar_Archivo returns True. Process.Start with a file path opens it with the program the
        ' system associates with it.
        If Bajar_Archivo("Rec." & TxtIdRec.Text & " " & xArchivo, RutaTemporal) Then System.Diagnostics.Process.Start(RutaTemporal)
    End Sub

    Private Sub ButtonEspBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEspBorrar.Click
        If IsNothing(DGVRecursos.CurrentCell) OrElse Not DGVRecursos.CurrentCell.Selected Then MsgBox("Debe seleccionar un registro.") : Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_madjuntos_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' The attachment is deleted by its IdAdjunto alone; no client or company is sent.
            Cmd.Parameters.Add("@idadjunto", SqlDbType.BigInt).Value = DGVRecursos.Item("IdAdjunto", DGVRecursos.CurrentCell.RowIndex).Value
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Llena_Detalle()
    End Sub

    ' Change of code: every use of this resource passes to another (as the general utilities do).
    Private Sub ButtonCambiaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCambiaRecurso.Click
        ' The panel starts with the current resource as the one to replace, and the new one is
        ' picked through ButtonAyudaRecursoN2_Click.
        TxtIdRecA2.Text = TxtIdRec.Text
        TxtNombreA2.Text = TxtNombre.Text
        TxtIdRecN2.Text = ""
        TxtNombreN2.Text = ""
        PanelCambiaRecurso.Visible = True
    End Sub

    Private Sub ButtonSalirCambiaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirCambiaRecurso.Click
        PanelCambiaRecurso.Visible = False
    End Sub

    Private Sub ButtonAyudaRecursoN2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoN2.Click
        Dim FBusca As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        ' The first entry of aComboTipoUsoRec is passed to the search form in
        ' VELTEVIK_LlaveActual8.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        FBusca.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        ' Unlike the other help buttons, the result is copied even when empty, so cancelling the
        ' search clears the new code and ButtonGrabar2_Click then refuses.
        TxtIdRecN2.Text = VELTEVIK_varstr1
        TxtNombreN2.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonGrabar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar2.Click
        If TxtIdRecA2.Text = "" Then MsgBox("Debe seleccionar Recurso a cambiar.") : Exit Sub
        If TxtIdRecN2.Text = "" Then MsgBox("Debe seleccionar Recurso a agregar.") : Exit Sub
        Try
            Abre_Coneccion(False)
            Dim comm1 As New SqlCommand("TORVEREX_UTIL_CAMBIA_RECURSO", Conn)
            comm1.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so this allows 5000 seconds instead of the default 30.
            comm1.CommandTimeout = 5000
            comm1.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            comm1.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            comm1.Parameters.Add("@IdRecActual", SqlDbType.VarChar, 20).Value = TxtIdRecA2.Text
            comm1.Parameters.Add("@IdRecNueva", SqlDbType.VarChar, 20).Value = TxtIdRecN2.Text
            comm1.Parameters.Add("@NombreNueva", SqlDbType.VarChar, 120).Value = TxtNombreN2.Text
            comm1.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The panel is hidden only after the procedure succeeds. The header fields are not
            ' reloaded here.
            PanelCambiaRecurso.Visible = False
            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ' Change of unit of the resource, with the factor of the new unit.
    Private Sub ButtonCambiaUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCambiaUnidad.Click
        TxtIdRec3.Text = TxtIdRec.Text
        TxtNombre3.Text = TxtNombre.Text
        TxtUnidadA3.Text = TxtUnidad.Text
        TxtUnidadN3.Text = ""
        ' A factor of 0 means a new unit must be picked through ButtonAyudaUnidadN3_Click, since
        ' ButtonGrabarCambioUnidad_Click refuses a zero factor.
        TxtFactorN3.Text = 0
        PanelCambiaUnidad.Visible = True
    End Sub

    Private Sub ButtonSalirCambiaUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirCambiaUnidad.Click
        PanelCambiaUnidad.Visible = False
    End Sub

    Private Sub ButtonAyudaUnidadA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidadA3.Click
        Dim FBUni As New FormBUniEmbalaje
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = TxtIdRec3.Text
        VELTEVIK_AccionActual = "Seleccionar"
        FBUni.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        ' The current unit is overwritten even when the search returns nothing, which leaves the
        ' field empty.
        TxtUnidadA3.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaUnidadN3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidadN3.Click
        Dim FBUni As New FormBUniEmbalaje
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = TxtIdRec3.Text
        VELTEVIK_AccionActual = "Seleccionar"
        FBUni.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        TxtUnidadN3.Text = VELTEVIK_varstr1
        ' The new unit's factor comes back in VELTEVIK_varnum1; VELTEVIK_varnum2 is reset before
        ' the dialog but not read afterwards.
        TxtFactorN3.Text = VELTEVIK_varnum1
    End Sub

    Private Sub ButtonGrabarCambioUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarCambioUnidad.Click
        If TxtUnidadA3.Text = "" Then MsgBox("Debe seleccionar Unidad a cambiar.") : Exit Sub
        If TxtUnidadN3.Text = "" Then MsgBox("Debe seleccionar Unidad a agregar.") : Exit Sub
        ' Under Option Compare Text, "KG" and "kg" count as the same unit here.
        If TxtUnidadA3.Text = TxtUnidadN3.Text Then MsgBox("Unidad NO puede ser la misma.") : Exit Sub
        ' Val returns 0 for empty or non-numeric text. For example, "" and "abc" are both stopped
        ' here, while "2.5" passes as 2.5.
        If Val(TxtFactorN3.Text) = 0 Then MsgBox("Factor NO puede ser cero.") : Exit Sub
        Try
            Abre_Coneccion(False)
            Dim comm As New SqlCommand("TORVEREX_UTIL_CAMBIA_UNIDADRECURSO", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.CommandTimeout = 5000
            comm.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            comm.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            comm.Parameters.Add("@IdRec", SqlDbType.VarChar, 20).Value = TxtIdRec3.Text
            comm.Parameters.Add("@UniActual", SqlDbType.VarChar, 20).Value = TxtUnidadA3.Text
            comm.Parameters.Add("@UniNueva", SqlDbType.VarChar, 20).Value = TxtUnidadN3.Text
            comm.Parameters.Add("@Factor", SqlDbType.Money).Value = CDbl(TxtFactorN3.Text)
            comm.ExecuteNonQuery()
            Cierra_Coneccion()
            PanelCambiaUnidad.Visible = False
            ' The header is reloaded from the database, so the unit box shows whatever the
            ' procedure stored.
            Llena_Campos()
            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
