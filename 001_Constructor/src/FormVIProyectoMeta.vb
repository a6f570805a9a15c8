' Lets the user record monthly sales figures for one project of the current client and company:
' projected and real quantities, projected and real amounts, and a unit price. Llena_Campos fills
' LbxObras with project codes. Picking a project runs Buscar to load its rows into DGVGlosa and
' LlenaPrecioU to fetch the month's unit price. ButtonGrabar either inserts a row (Grabar) or
' updates the row that btnEditar loaded (Actualizar), as chosen by MOD_AccionActual; Selecciona
' sets the MOD_*Aux key fields that Actualizar sends. Each database call opens and closes the
' shared Conn around itself. Option Compare Text makes string comparisons such as MOD_AccionActual
' = "Grabar" case-insensitive.
Option Compare Text

Imports System.Data.SqlClient


Public Class FormVIProyectoMeta
    ''' <summary>
    ''' "Grabar" makes ButtonGrabar insert a new row; any other value, such as the "Actualizar" set
    ''' by Selecciona, makes it update the edited row.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_idAux, MOD_anoAux, MOD_mesAux As Short
    ''' <summary>
    ''' Receives LbxObras.SelectedIndex as text, so the second project gives "1".
    ''' </summary>
    Public MOD_Obra As String
    Public KeyBuscar As Long

    Private Sub FormBGlosas2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' IniciaCampos runs before the list is bound. If binding selects a project,
    ''' SelectedIndexChanged runs Buscar and LlenaPrecioU before the resets below.
    ''' </summary>
    Private Sub FormBGlosas2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = "Grabar"
        ButtonGrabar.Text = "Grabar"
        DGVGlosa.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVGlosa.MultiSelect = False

        IniciaCampos()
        Llena_Campos()
        MOD_idAux = 0
        MOD_anoAux = 0
        MOD_mesAux = 0

        ' Zeroes the three boxes after loading, whatever LlenaPrecioU wrote while the list was
        ' bound.
        TxtTotales.Text = 0
        txtPUnitario.Text = 0
        txtVentaCantProy.Text = 0

        ' Picks the fourth entry in cmbAnio's item list, so that list needs at least four items.
        cmbAnio.SelectedIndex = 3
        ' Month(Now) is 1 to 12, so March gives index 2. If this changes the index,
        ' cmbMes_SelectedIndexChanged calls LlenaPrecioU and overwrites the 0 written to
        ' txtPUnitario above.
        cmbMes.SelectedIndex = Month(Now) - 1

    End Sub
    ''' <summary>
    ''' Fills LbxObras with the project codes returned for the current client and company. CodProy
    ''' serves as both display text and value.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim sentencia As String
        sentencia = "exec TORVEREX_VIProyectoCabBuscar @cliente, @empresa"
        Dim adapter As New SqlDataAdapter(sentencia, Conn)
        ' Appending "" turns a Nothing client or company into an empty string before it is sent.
        adapter.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        adapter.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        Dim bSource As New BindingSource
        Dim dt As New DataTable
        Try
            ' If Fill fails, the error is shown and dt stays empty, so the list shows no projects.
            adapter.Fill(dt)
            bSource.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The connection closes before binding because the DataTable already holds the rows.
        Cierra_Coneccion()
        With LbxObras
            .DataSource = dt
            .DisplayMember = "CodProy"
            .ValueMember = "CodProy"
        End With
    End Sub


    ''' <summary>
    ''' Loads the selected project's rows into a DataSet table named "Calendario", binds it to
    ''' DGVGlosa, sets the column order by name and sorts.
    ''' </summary>
    Private Sub Buscar()
        Dim ds As New DataSet
        Abre_Coneccion(False)
        Dim adapter As New SqlDataAdapter("exec TORVEREX_VIProyectoMetaBuscar @cliente, @empresa, @proyecto", Conn)
        adapter.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        adapter.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' Takes the first column of the selected DataRowView returned by TORVEREX_VIProyectoCabBuscar;
        ' a project must be selected or SelectedItem is Nothing.
        adapter.SelectCommand.Parameters.AddWithValue("@proyecto", LbxObras.SelectedItem.Item(0).ToString)
        ' Fill is outside the Try, so a database error here propagates to the caller.
        adapter.Fill(ds, "Calendario")
        Try
            DGVGlosa.DataSource = ds.Tables("Calendario")

            'Ordena las columnas segun el orden deseado
            DGVGlosa.Columns("ID").DisplayIndex = 0
            ' A column name absent from the result raises an exception, which the Catch below
            ' reports; the remaining reorders and the sort are skipped.
            DGVGlosa.Columns("Anio").DisplayIndex = 1
            DGVGlosa.Columns("Mes").DisplayIndex = 2
            DGVGlosa.Columns("VentaCantProy").DisplayIndex = 3
            DGVGlosa.Columns("VentaCantProyAcum").DisplayIndex = 4
            DGVGlosa.Columns("PUnitario").DisplayIndex = 5
            DGVGlosa.Columns("VentaMontoProy").DisplayIndex = 6
            DGVGlosa.Columns("VentaMontoProyAcum").DisplayIndex = 7
            DGVGlosa.Columns("VentaCantReal").DisplayIndex = 8
            DGVGlosa.Columns("VentaCantRealAcum").DisplayIndex = 9
            DGVGlosa.Columns("VentaMontoReal").DisplayIndex = 10
            DGVGlosa.Columns("VentaMontoRealAcum").DisplayIndex = 11

            ' Columns(2) is the third column in the grid's column collection, not the one at
            ' DisplayIndex 2. Setting DisplayIndex does not reorder the collection.
            DGVGlosa.Sort(DGVGlosa.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The reload discards any total computed for the previous inputs.
        TxtTotales.Text = 0

        Cierra_Coneccion()
        DGVGlosa.Refresh()

    End Sub

    ''' <summary>
    ''' Fetches the unit price for the selected project, year and month. It writes the first row's
    ''' "Total" into txtPUnitario, which becomes empty text if the value is DBNull and 0 if no row
    ''' comes back. The quantity and total boxes are reset to 0 in both cases.
    ''' </summary>
    Private Sub LlenaPrecioU()
        Dim anio As String
        Dim mes As String

        ' The year is the selected item's text. The month is 1-based, so index 0 gives "1".
        anio = cmbAnio.SelectedItem
        mes = cmbMes.SelectedIndex + 1

        Dim Dr As SqlDataReader
        Abre_Coneccion(False)
        Dim Cmdinsert As New SqlCommand
        ' String.Format with no arguments returns the text unchanged. The command stays of type
        ' Text and runs exec with named parameters.
        Cmdinsert.CommandText = String.Format("exec TORVEREX_VIProyectoMetaBuscarPUnitario @cliente, @empresa, @proyecto, @anio, @mes")
        Cmdinsert.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        Cmdinsert.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        Cmdinsert.Parameters.AddWithValue("@proyecto", LbxObras.SelectedItem.Item(0).ToString)
        Cmdinsert.Parameters.AddWithValue("@anio", anio & "")
        Cmdinsert.Parameters.AddWithValue("@mes", mes & "")
        Cmdinsert.Connection = Conn
        ' The reader holds Conn busy until Dr.Close runs below, so Cierra_Coneccion comes after
        ' it.
        Dr = Cmdinsert.ExecuteReader()
        If Dr.Read Then
            txtPUnitario.Text = IIf(System.DBNull.Value.Equals(Dr.Item("Total")), "", Dr.Item("Total"))
            TxtTotales.Text = 0
            txtVentaCantProy.Text = 0
        Else
            TxtTotales.Text = 0
            txtPUnitario.Text = 0
            txtVentaCantProy.Text = 0
        End If
        Dr.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Dispatches on MOD_AccionActual, which Selecciona switches to "Actualizar" and the save
    ''' methods and Limpia switch back.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        MOD_Obra = LbxObras.SelectedIndex
        If MOD_AccionActual = "Grabar" Then
            Grabar()
        Else
            Actualizar()
        End If

    End Sub

    ''' <summary>
    ''' Updates the row whose ID, year and month Selecciona stored. Changing cmbAnio or cmbMes after
    ''' pressing Edit does not change which row is sent.
    ''' </summary>
    Private Sub Actualizar()

        Dim VentaCantProy_Aux As String = txtVentaCantProy.Text
        Dim VentaCantProy As Short
        ' The parsed Integer is copied back into a Short, so the usable range is -32768 to 32767.
        ' Text outside that range raises an overflow; unparsable text leaves 0.
        Integer.TryParse(VentaCantProy_Aux, VentaCantProy)

        Dim VentaCantReal_aux As String = txtVentaCantReal.Text
        Dim VentaCantReal As Short
        Integer.TryParse(VentaCantReal_aux, VentaCantReal)

        ' These use implicit text-to-Double conversion, so empty or non-numeric text raises an
        ' exception here, before any database call.
        Dim VentaMontoProy As Double = txtVentaMontoProy.Text
        Dim VentaMontoReal As Double = txtVentaMontoReal.Text
        Dim PrecioUnitarioProm As Double = txtPUnitario.Text

        Abre_Coneccion(False)
        Dim Cmdinsert As New SqlCommand("TORVEREX_VIProyectoMetaActualizaLinea", Conn)
        Cmdinsert.CommandType = CommandType.StoredProcedure
        Dim ParamOpcion As New SqlParameter("@Opcion", SqlDbType.Int)
        ' The same VELTEVIK_OpcionObra value that IniciaCampos uses to choose which fields are visible.
        ParamOpcion.Value = VELTEVIK_OpcionObra
        Cmdinsert.Parameters.Add(ParamOpcion)
        Dim Paramid As New SqlParameter("@id", SqlDbType.Int)
        Paramid.Value = MOD_idAux
        Cmdinsert.Parameters.Add(Paramid)
        Dim ParamAno As New SqlParameter("@ano", SqlDbType.Int)
        ParamAno.Value = MOD_anoAux
        Cmdinsert.Parameters.Add(ParamAno)
        Dim Parammes As New SqlParameter("@mes", SqlDbType.Int)
        Parammes.Value = MOD_mesAux
        Cmdinsert.Parameters.Add(Parammes)
        Dim ParamVentaCantProy As New SqlParameter("@VentaCantProy", SqlDbType.Int)
        ParamVentaCantProy.Value = VentaCantProy
        Cmdinsert.Parameters.Add(ParamVentaCantProy)
        Dim ParamVentaCantReal As New SqlParameter("@VentaCantReal", SqlDbType.Int)
        ParamVentaCantReal.Value = VentaCantReal
        Cmdinsert.Parameters.Add(ParamVentaCantReal)
        Dim ParamVentaMontoProy As New SqlParameter("@VentaMontoProy", SqlDbType.Decimal)
        ' Precision 18 and scale 2 send the value as decimal(18,2), so 12.345 is sent rounded to
        ' two decimals.
        ParamVentaMontoProy.Precision = 18
        ParamVentaMontoProy.Scale = 2
        ParamVentaMontoProy.Value = VentaMontoProy
        Cmdinsert.Parameters.Add(ParamVentaMontoProy)
        Dim ParamVentaMontoReal As New SqlParameter("@VentaMontoReal", SqlDbType.Decimal)
        ParamVentaMontoReal.Precision = 18
        ParamVentaMontoReal.Scale = 2

        ParamVentaMontoReal.Value = VentaMontoReal
        Cmdinsert.Parameters.Add(ParamVentaMontoReal)
        Dim ParamPrecioUnitarioProm As New SqlParameter("@PrecioUnitarioProm", SqlDbType.Decimal)
        ParamPrecioUnitarioProm.Precision = 18
        ParamPrecioUnitarioProm.Scale = 2

        ParamPrecioUnitarioProm.Value = PrecioUnitarioProm
        Cmdinsert.Parameters.Add(ParamPrecioUnitarioProm)
        Try
            ' On error the message is shown, and the grid is still reloaded and the form still
            ' returns to insert mode.
            Cmdinsert.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Reloading the grid comes before Limpia, and both come after the connection is closed,
        ' because Buscar opens its own connection.
        Buscar()
        Limpia()
        MOD_AccionActual = "Grabar"
        ButtonGrabar.Text = "Grabar"
        TxtTotales.Text = 0
        txtPUnitario.Text = 0
        txtVentaCantProy.Text = 0

    End Sub

    ''' <summary>
    ''' Inserts a new row for the selected project, using the year from cmbAnio.Text and the month
    ''' from cmbMes.
    ''' </summary>
    Private Sub Grabar()

        Dim VentaCantProy_Aux As String = txtVentaCantProy.Text
        Dim VentaCantProy As Short
        ' The same Short copy-back applies as in Actualizar: values must fit -32768 to 32767, and
        ' failed parses give 0.
        Integer.TryParse(VentaCantProy_Aux, VentaCantProy)

        Dim VentaCantReal_aux As String = txtVentaCantReal.Text
        Dim VentaCantReal As Short
        Integer.TryParse(VentaCantReal_aux, VentaCantReal)

        ' The amounts are parsed with the current culture; text that fails to parse, such as ""
        ' or "abc", leaves 0.
        Dim VentaMontoProy As Decimal
        Decimal.TryParse(txtVentaMontoProy.Text, VentaMontoProy)
        Dim VentaMontoReal As Decimal
        Decimal.TryParse(txtVentaMontoReal.Text, VentaMontoReal)
        Dim PrecioUnitarioProm As Decimal
        Decimal.TryParse(txtPUnitario.Text, PrecioUnitarioProm)

        Abre_Coneccion(False)
        Dim Cmdinsert As New SqlCommand("TORVEREX_VIProyectoMetaGrabar", Conn)
        Cmdinsert.CommandType = CommandType.StoredProcedure
        ' Sizes 10 and 20 bound the length of the client, company and project code strings sent to
        ' the procedure.
        Dim Paramcliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        Paramcliente.Value = VELTEVIK_Cliente
        Cmdinsert.Parameters.Add(Paramcliente)
        Dim Paramempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        Paramempresa.Value = VELTEVIK_Empresa
        Cmdinsert.Parameters.Add(Paramempresa)
        Dim Paramproyecto As New SqlParameter("@CodProy", SqlDbType.VarChar, 20)
        Paramproyecto.Value = LbxObras.SelectedItem.Item(0).ToString
        Cmdinsert.Parameters.Add(Paramproyecto)
        Dim ParamAno As New SqlParameter("@ano", SqlDbType.Int)
        ' CInt on empty or non-numeric year text throws before the command runs.
        ParamAno.Value = CInt(cmbAnio.Text)
        Cmdinsert.Parameters.Add(ParamAno)
        Dim Parammes As New SqlParameter("@mes", SqlDbType.Int)
        ' The month is 1-based, so the first item in cmbMes is sent as 1.
        Parammes.Value = cmbMes.SelectedIndex + 1
        Cmdinsert.Parameters.Add(Parammes)
        Dim ParamVentaCantProy As New SqlParameter("@VentaCantProy", SqlDbType.Int)
        ParamVentaCantProy.Value = VentaCantProy
        Cmdinsert.Parameters.Add(ParamVentaCantProy)
        Dim ParamVentaCantReal As New SqlParameter("@VentaCantReal", SqlDbType.Int)
        ParamVentaCantReal.Value = VentaCantReal
        Cmdinsert.Parameters.Add(ParamVentaCantReal)
        Dim ParamVentaMontoProy As New SqlParameter("@VentaMontoProy", SqlDbType.Decimal)
        ParamVentaMontoProy.Precision = 18
        ParamVentaMontoProy.Scale = 2
        ParamVentaMontoProy.Value = VentaMontoProy
        Cmdinsert.Parameters.Add(ParamVentaMontoProy)
        Dim ParamVentaMontoReal As New SqlParameter("@VentaMontoReal", SqlDbType.Decimal)
        ParamVentaMontoReal.Precision = 18
        ParamVentaMontoReal.Scale = 2

        ParamVentaMontoReal.Value = VentaMontoReal
        Cmdinsert.Parameters.Add(ParamVentaMontoReal)
        Dim ParamPrecioUnitarioProm As New SqlParameter("@PrecioUnitarioProm", SqlDbType.Decimal)
        ParamPrecioUnitarioProm.Precision = 18
        ParamPrecioUnitarioProm.Scale = 2

        ParamPrecioUnitarioProm.Value = PrecioUnitarioProm
        Cmdinsert.Parameters.Add(ParamPrecioUnitarioProm)
        Try
            Cmdinsert.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
        Limpia()
        MOD_AccionActual = "Grabar"
        ButtonGrabar.Text = "Grabar"
        TxtTotales.Text = 0
        txtPUnitario.Text = 0
        txtVentaCantProy.Text = 0

    End Sub

    ''' <summary>
    ''' Copies the current grid row into the inputs, stores its key in the MOD_*Aux fields and
    ''' switches to update mode. Nothing happens unless a current cell exists and is selected; with
    ''' FullRowSelect, clicking a row selects its cells.
    ''' </summary>
    Private Sub Selecciona()

        If IsNothing(DGVGlosa.CurrentCell) = False Then
            If DGVGlosa.CurrentCell.Selected = True Then
                cmbAnio.Text = DGVGlosa.Item("Anio", DGVGlosa.CurrentCell.RowIndex).Value
                ' Mes is stored 1-based, so Mes 5 selects index 4.
                cmbMes.SelectedIndex = CInt(DGVGlosa.Item("Mes", DGVGlosa.CurrentCell.RowIndex).Value) - 1
                txtVentaCantProy.Text = DGVGlosa.Item("VentaCantProy", DGVGlosa.CurrentCell.RowIndex).Value
                txtVentaCantReal.Text = DGVGlosa.Item("VentaCantReal", DGVGlosa.CurrentCell.RowIndex).Value
                txtVentaMontoProy.Text = DGVGlosa.Item("VentaMontoProy", DGVGlosa.CurrentCell.RowIndex).Value
                txtPUnitario.Text = DGVGlosa.Item("PUnitario", DGVGlosa.CurrentCell.RowIndex).Value
                txtVentaMontoReal.Text = DGVGlosa.Item("VentaMontoReal", DGVGlosa.CurrentCell.RowIndex).Value
                ' The ID, year and month are converted implicitly to Short when stored.
                MOD_idAux = DGVGlosa.Item("ID", DGVGlosa.CurrentCell.RowIndex).Value
                MOD_anoAux = DGVGlosa.Item("Anio", DGVGlosa.CurrentCell.RowIndex).Value
                MOD_mesAux = DGVGlosa.Item("Mes", DGVGlosa.CurrentCell.RowIndex).Value
                MOD_AccionActual = "Actualizar"
                ButtonGrabar.Text = "Actualizar"
            End If
        End If
    End Sub

    Private Sub BtnActualizaTotales_Click(sender As Object, e As EventArgs) Handles btnActualizaTotales.Click
        ActualizaTotales()
    End Sub

    ''' <summary>
    ''' Clears the inputs first, then reloads only when a project is selected. SelectedIndex is -1
    ''' when nothing is selected, for example when the list is empty.
    ''' </summary>
    Private Sub LbxObras_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LbxObras.SelectedIndexChanged
        Limpia()
        If LbxObras.SelectedIndex >= 0 Then
            Buscar()
            LlenaPrecioU()
        End If
    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        Selecciona()
    End Sub

    ''' <summary>
    ''' Shows unit price × projected quantity; text that fails to parse counts as 0. With a price of
    ''' 1250.5 and a quantity of 3, it shows 3751.50 in the culture's N2 format. Neither Grabar nor
    ''' Actualizar reads TxtTotales.
    ''' </summary>
    Private Sub txtVentaCantProy_Leave(sender As Object, e As EventArgs) Handles txtVentaCantProy.Leave
        Dim totales As Double
        Dim precio As Double
        Dim cantidad As Double

        Double.TryParse(txtPUnitario.Text, precio)
        Double.TryParse(txtVentaCantProy.Text, cantidad)
        totales = precio * cantidad

        TxtTotales.Text = totales.ToString("N2")
    End Sub

    ''' <summary>
    ''' Changing the month reloads the unit price, which also resets the quantity and total to 0.
    ''' </summary>
    Private Sub cmbMes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedIndexChanged
        If LbxObras.SelectedIndex >= 0 Then
            LlenaPrecioU()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current grid row by its ID after a Yes/No confirmation. A Yes with no current
    ''' cell does nothing.
    ''' </summary>
    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        'agrega aviso !
        Dim alerta As DialogResult = MessageBox.Show("Eliminar una línea afectará el funcionamiento para el periodo seleccionado y todas sus revisiones." + vbCrLf + vbCrLf +
                                                     "¿Desea Continuar?", "Alerta", MessageBoxButtons.YesNo)
        If alerta = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        ElseIf alerta = System.Windows.Forms.DialogResult.Yes AndAlso Not IsNothing(DGVGlosa.CurrentCell) Then
            Abre_Coneccion(False)
            Dim Cmdinsert As New SqlCommand("TORVEREX_VIProyectoMetaEliminar", Conn)
            Cmdinsert.CommandType = CommandType.StoredProcedure
            Dim Paramid As New SqlParameter("@id", SqlDbType.Int)
            ' The ID comes from the current row, not from MOD_idAux, so no prior Edit is needed.
            Paramid.Value = CInt(DGVGlosa.Item("ID", DGVGlosa.CurrentCell.RowIndex).Value)
            Cmdinsert.Parameters.Add(Paramid)
            Try
                Cmdinsert.ExecuteReader()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()
            ' Reloads the project's rows so the deleted line disappears, then clears the inputs.
            Buscar()
            Limpia()
            TxtTotales.Text = 0
            txtPUnitario.Text = 0
            txtVentaCantProy.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Clears the quantity and price inputs and sets insert mode. It leaves txtVentaMontoProy,
    ''' txtVentaMontoReal and ButtonGrabar.Text unchanged, so callers reset the button themselves.
    ''' </summary>
    Private Sub Limpia()
        txtVentaCantProy.Text = ""
        txtVentaCantReal.text = ""
        txtPUnitario.text = ""
        MOD_AccionActual = "Grabar"
        DGVGlosa.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVGlosa.MultiSelect = False
    End Sub

    ''' <summary>
    ''' Each VELTEVIK_OpcionObra value from 1 to 4 shows only the inputs and grid columns for one kind of
    ''' entry; any other value keeps the designer layout, where every input is visible.
    ''' </summary>
    Private Sub IniciaCampos()

        ' Option 1 makes the projected quantity and unit price editable. The grid shows projected
        ' and real quantities plus all amount columns.
        If VELTEVIK_OpcionObra = 1 Then
            LblTitulo.Text = "Metas de Venta Proyectadas"
            DGVGlosa.Columns("VentaCantProy").Visible = True
            DGVGlosa.Columns("VentaCantProyAcum").Visible = False
            DGVGlosa.Columns("VentaCantReal").Visible = True
            DGVGlosa.Columns("VentaCantRealAcum").Visible = False
            DGVGlosa.Columns("VentaMontoProy").Visible = True
            DGVGlosa.Columns("VentaMontoProyAcum").Visible = True
            DGVGlosa.Columns("VentaMontoReal").Visible = True
            DGVGlosa.Columns("VentaMontoRealAcum").Visible = True

            txtVentaCantProy.Visible = True
            txtPUnitario.Visible = True
            txtVentaCantReal.Visible = False
            txtVentaMontoProy.Visible = False
            txtVentaMontoReal.Visible = False

            LblPUnitario.Visible = True
            lblVentaCantProy.Visible = True

            lblVentaCantReal.Visible = False
            lblVentaMontoProy.Visible = False
            lblVentaMontoReal.Visible = False
        End If

        ' Option 2 shows only the real quantity input and its two grid columns.
        If VELTEVIK_OpcionObra = 2 Then
            LblTitulo.Text = "Ingreso Ventas Reales"
            DGVGlosa.Columns("VentaCantProy").Visible = False
            DGVGlosa.Columns("VentaCantProyAcum").Visible = False
            DGVGlosa.Columns("VentaCantReal").Visible = True
            DGVGlosa.Columns("VentaCantRealAcum").Visible = True
            DGVGlosa.Columns("VentaMontoProy").Visible = False
            DGVGlosa.Columns("VentaMontoProyAcum").Visible = False
            DGVGlosa.Columns("VentaMontoReal").Visible = False
            DGVGlosa.Columns("VentaMontoRealAcum").Visible = False

            txtVentaCantProy.Visible = False
            txtPUnitario.Visible = False
            txtVentaCantReal.Visible = True
            txtVentaMontoProy.Visible = False
            txtVentaMontoReal.Visible = False

            LblPUnitario.Visible = False
            lblVentaCantProy.Visible = False

            lblVentaCantReal.Visible = True
            lblVentaMontoProy.Visible = False
            lblVentaMontoReal.Visible = False
        End If

        ' Option 3 shows only the projected amount input and its two grid columns.
        If VELTEVIK_OpcionObra = 3 Then
            LblTitulo.Text = "Metas de Ventas Montos Proyectados"
            DGVGlosa.Columns("VentaCantProy").Visible = False
            DGVGlosa.Columns("VentaCantProyAcum").Visible = False
            DGVGlosa.Columns("VentaCantReal").Visible = False
            DGVGlosa.Columns("VentaCantRealAcum").Visible = False
            DGVGlosa.Columns("VentaMontoProy").Visible = True
            DGVGlosa.Columns("VentaMontoProyAcum").Visible = True
            DGVGlosa.Columns("VentaMontoReal").Visible = False
            DGVGlosa.Columns("VentaMontoRealAcum").Visible = False

            txtVentaCantProy.Visible = False
            txtPUnitario.Visible = False
            txtVentaCantReal.Visible = False
            txtVentaMontoProy.Visible = True
            txtVentaMontoReal.Visible = False

            LblPUnitario.Visible = False
            lblVentaCantProy.Visible = False
            lblVentaCantReal.Visible = False
            lblVentaMontoProy.Visible = True
            lblVentaMontoReal.Visible = False
        End If

        ' Option 4 shows only the real amount input and its two grid columns.
        If VELTEVIK_OpcionObra = 4 Then
            LblTitulo.Text = "Ingreso Ventas Montos Reales"
            DGVGlosa.Columns("VentaCantProy").Visible = False
            DGVGlosa.Columns("VentaCantProyAcum").Visible = False
            DGVGlosa.Columns("VentaCantReal").Visible = False
            DGVGlosa.Columns("VentaCantRealAcum").Visible = False
            DGVGlosa.Columns("VentaMontoProy").Visible = False
            DGVGlosa.Columns("VentaMontoProyAcum").Visible = False
            DGVGlosa.Columns("VentaMontoReal").Visible = True
            DGVGlosa.Columns("VentaMontoRealAcum").Visible = True

            txtVentaCantProy.Visible = False
            txtPUnitario.Visible = False
            txtVentaCantReal.Visible = False
            txtVentaMontoProy.Visible = False
            txtVentaMontoReal.Visible = True

            LblPUnitario.Visible = False
            lblVentaCantProy.Visible = False
            lblVentaCantReal.Visible = False
            lblVentaMontoProy.Visible = False
            lblVentaMontoReal.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Runs TORVEREX_VIProyectoMetaActualizar for the selected project, then reloads the grid and
    ''' returns the form to insert mode.
    ''' </summary>
    Private Sub ActualizaTotales()
        ' A project must be selected, or SelectedItem below is Nothing.
        Abre_Coneccion(False)
        Dim Cmdinsert As New SqlCommand("TORVEREX_VIProyectoMetaActualizar", Conn)
        Cmdinsert.CommandType = CommandType.StoredProcedure
        Dim Paramcliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        Paramcliente.Value = VELTEVIK_Cliente
        Cmdinsert.Parameters.Add(Paramcliente)
        Dim Paramempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        Paramempresa.Value = VELTEVIK_Empresa
        Cmdinsert.Parameters.Add(Paramempresa)
        Dim Paramnumero As New SqlParameter("@CodProy", SqlDbType.VarChar, 20)
        Paramnumero.Value = LbxObras.SelectedItem.Item(0).ToString
        Cmdinsert.Parameters.Add(Paramnumero)
        Try
            ' An error is shown and the grid is still reloaded afterwards.
            Cmdinsert.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Buscar also resets TxtTotales to 0, and Limpia clears the inputs after the reload.
        Buscar()
        Limpia()
        MOD_AccionActual = "Grabar"
        ButtonGrabar.Text = "Grabar"
    End Sub


End Class
