' A Windows Forms screen for blocking and unblocking purchase documents, built around two grids.
' DGVCompras shows purchase documents from one stored procedure and DGVBloqueados shows blocked
' documents from another, each filtered by the document type, number, supplier, date range and
' identifier controls on its own side. At load, each grid gets an unbound check column named
' "checkBoxColumn" at index 0 and a header check box drawn over it. The bulk actions read that
' column, call a stored procedure once per checked row, and reload both grids when any row was
' affected. Every database call goes through the shared Conn, opened by Abre_Coneccion and closed
' by Cierra_Coneccion.
Imports System.Data.SqlClient
Public Class FormEContBloqueoFactura
    ''' <summary>
    ''' Select-all box drawn over the header of DGVBloqueados' check column; DgvBloqueados_CellClick
    ''' keeps it in step with the rows.
    ''' </summary>
    Private headerCheckBox As New CheckBox()
    ''' <summary>
    ''' Select-all box for DGVCompras, kept in step by DgvCompras_CellClick.
    ''' </summary>
    Private headerCheckBoxCompras As New CheckBox()
    Private Sub FormEContBloqueoFactura_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblRut.Text = VELTEVIK_NombreID
        lblRutbloq.Text = VELTEVIK_NombreID
        ' The returned string is converted implicitly to a Date when assigned to Value, so it must
        ' be in a format the current culture can parse.
        Dim Desde As String = Fechas_Retornar_Desde()
        DTPFechaIni.Value = Desde.ToString
        DTPFechaIniBloqueados.Value = Desde.ToString
        Dim Hasta As String = Fechas_Retornar_Hasta()
        DTPFechaFin.Value = Hasta.ToString
        DTPFechaFinBloqueados.Value = Hasta.ToString
        ' Both type combos are filled from the same "Compras" document type list.
        LlenarCBBDocs(TipoDoc_Buscar(VELTEVIK_Pais, "Compras"))
        ' The check columns are added before any search binds data, so the bound columns appear
        ' after them and index 0 stays the check column.
        AgregarCheckbox()
        AgregarCheckboxCompras()
    End Sub
    ''' <summary>
    ''' Runs the purchase search with the left-hand filter controls and rebinds DGVCompras, which
    ''' also clears every row's check state.
    ''' </summary>
    Private Sub BuscarDocumentos()
        Try
            Dim dt As New DataTable
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand
            With cmd
                .Connection = Conn
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TORVEREX_DocCompras_Buscar"
                .Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@TipoDoc", CBBTipoDocCompras.Text).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@NroDoc", txtNroDoc.Text).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Proveedor", txtProveedor.Text).SqlDbType = SqlDbType.VarChar
                ' SqlDbType.Date sends only the date part of each picker value.
                .Parameters.AddWithValue("@FechaIni", DTPFechaIni.Value).SqlDbType = SqlDbType.Date
                .Parameters.AddWithValue("@FechaFin", DTPFechaFin.Value).SqlDbType = SqlDbType.Date
                .Parameters.AddWithValue("@rut", TxtRut.Text.Trim()).SqlDbType = SqlDbType.VarChar
            End With
            Dim da As New SqlDataAdapter(cmd)
            ' The adapter runs the procedure on the already opened Conn and fills the table with
            ' its single result set.
            da.Fill(dt)
            lblCantRegistrosCompras.Text = dt.Rows.Count.ToString()
            DGVCompras.DataSource = dt
            ' The result set must contain columns named RutCompras and Proveedor for these reorder
            ' lines to succeed; any failure is shown by the Catch.
            DGVCompras.Columns("RutCompras").DisplayIndex = 4
            DGVCompras.Columns("Proveedor").DisplayIndex = 5
            ' Cierra_Coneccion is called in both the success path and the Catch, because there is
            ' no Finally block.
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Cierra_Coneccion()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as BuscarDocumentos, but for blocked documents and the right-hand filters; the
    ''' result must include Rut and ProveedorBloqueo.
    ''' </summary>
    Private Sub BuscarDocumentosBloqueados()
        Try
            Dim dt As New DataTable
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand
            With cmd
                .Connection = Conn
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TORVEREX_ContBLoqueoFactura_Buscar"
                .Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@TipoDoc", CBBTipoDocBloqueados.Text).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@NroDoc", txtNroDocBloqueados.Text).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Proveedor", txtProveedorBloqueados.Text).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@FechaIni", DTPFechaIniBloqueados.Value).SqlDbType = SqlDbType.Date
                .Parameters.AddWithValue("@FechaFin", DTPFechaFinBloqueados.Value).SqlDbType = SqlDbType.Date
                .Parameters.AddWithValue("@rut", TxtRutbloqueados.Text.Trim()).SqlDbType = SqlDbType.VarChar
            End With
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            lblContRegistrosBloqueados.Text = dt.Rows.Count.ToString()
            DGVBloqueados.DataSource = dt
            DGVBloqueados.Columns("Rut").DisplayIndex = 4
            DGVBloqueados.Columns("ProveedorBloqueo").DisplayIndex = 5
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Cierra_Coneccion()
        End Try
    End Sub
    ''' <summary>
    ''' Hides the Id column and renames headers. It needs the bound columns, so it only works after
    ''' BuscarDocumentosBloqueados.
    ''' </summary>
    Private Sub FormatearDGVBloqueado()
        DGVBloqueados.Columns("Id").Visible = False
        DGVBloqueados.Columns("Rut").HeaderText = VELTEVIK_NombreIdPersona
        DGVBloqueados.Columns("TipoDoc").HeaderText = "Tipo del documento"
        DGVBloqueados.Columns("NroDoc").HeaderText = "Número del documento"
    End Sub

    Private Sub FormatearDGVCompras()
        DGVCompras.Columns("IdLibroCabeza").Visible = False
        DGVCompras.Columns("RutCompras").HeaderText = VELTEVIK_NombreIdPersona
        DGVCompras.Columns("TipoDocCompras").HeaderText = "Tipo del documento"
        DGVCompras.Columns("NroDocCompras").HeaderText = "Nº del documento"
        DGVCompras.Columns("FechaDocCompras").HeaderText = "Fecha documento"
    End Sub
    Private Sub LlenarCBBDocs(dt As DataTable)
        CBBTipoDocBloqueados.Items.Add("")
        CBBTipoDocCompras.Items.Add("")
        For Each row As DataRow In dt.Rows
            CBBTipoDocBloqueados.Items.Add(row("TipoDoc"))
            CBBTipoDocCompras.Items.Add(row("TipoDoc"))
        Next
    End Sub
    ''' <summary>
    ''' Deletes each checked blocked row by Id through one reused command. Each row is a separate
    ''' call with no enclosing transaction here, so rows processed before a failure keep their
    ''' change.
    ''' </summary>
    Private Sub DesbloquearSeleccionados()
        Cursor.Current = Cursors.WaitCursor
        ' Disabling the form blocks clicks and edits while the loop runs. The form is re-enabled
        ' after the Try, because the Catch does not rethrow.
        Me.Enabled = False
        Dim cantidadRegistros As Integer
        Try
            Dim cmd As New SqlCommand
            Abre_Coneccion(False)
            With cmd
                .Connection = Conn
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TORVEREX_ContBloqueoFactura_Borrar"
            End With
            For Each row As DataGridViewRow In DGVBloqueados.Rows
                ' EditedFormattedValue counts a box the user just ticked, even if the grid has not
                ' committed that edit yet.
                If Convert.ToBoolean(row.Cells("checkBoxColumn").EditedFormattedValue) Then
                    cmd.Parameters.AddWithValue("@Id", row.Cells("Id").Value).SqlDbType = SqlDbType.Int
                    ' Adds up the rows reported by each call. For example, three checked rows that
                    ' each delete one record give 3, which triggers the reload.
                    cantidadRegistros += cmd.ExecuteNonQuery
                    ' Parameters are cleared after each row so that the next row's @Id is not
                    ' added twice to the same command.
                    cmd.Parameters.Clear()
                End If
            Next
            If cantidadRegistros > 0 Then
                ' Each search opens and closes the connection itself before this method's own
                ' Cierra_Coneccion call. Rebinding also clears all checks.
                BuscarDocumentos()
                BuscarDocumentosBloqueados()
            End If
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
            Cierra_Coneccion()
        End Try
        Me.UseWaitCursor = False
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Writes a block record for each checked purchase row, copying the row's identifier, type,
    ''' number, dates, total and supplier into the Grabar procedure.
    ''' </summary>
    Private Sub BloquearSeleccionados()
        Cursor.Current = Cursors.WaitCursor
        Me.Enabled = False
        Dim cantidadRegistros As Integer
        Try
            Dim cmd As New SqlCommand
            Abre_Coneccion(False)
            With cmd
                .Connection = Conn
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TORVEREX_ContBloqueoFactura_Grabar"
            End With
            For Each row As DataGridViewRow In DGVCompras.Rows
                If Convert.ToBoolean(row.Cells("checkBoxColumn").EditedFormattedValue) Then
                    cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
                    cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
                    cmd.Parameters.AddWithValue("@Rut", row.Cells("RutCompras").Value).SqlDbType = SqlDbType.VarChar
                    cmd.Parameters.AddWithValue("@TipoDoc", row.Cells("TipoDocCompras").Value).SqlDbType = SqlDbType.VarChar
                    ' @NroDoc is typed Int, so the cell value must convert to an integer or the
                    ' call fails. Rows already written stay written.
                    cmd.Parameters.AddWithValue("@NroDoc", row.Cells("NroDocCompras").Value).SqlDbType = SqlDbType.Int
                    cmd.Parameters.AddWithValue("@FechaEmision", row.Cells("FechaDocCompras").Value).SqlDbType = SqlDbType.Date
                    cmd.Parameters.AddWithValue("@FechaVencimiento", row.Cells("FechaVencimientoDocCompras").Value).SqlDbType = SqlDbType.Date
                    cmd.Parameters.AddWithValue("@Total", row.Cells("Total").Value).SqlDbType = SqlDbType.Decimal
                    cmd.Parameters.AddWithValue("@Proveedor", row.Cells("Proveedor").Value).SqlDbType = SqlDbType.VarChar
                    cantidadRegistros += cmd.ExecuteNonQuery
                    cmd.Parameters.Clear()
                End If
            Next
            ' Both grids are reloaded only when at least one call reported an affected row. With
            ' zero, the current rows and checks stay as they are.
            If cantidadRegistros > 0 Then
                BuscarDocumentos()
                BuscarDocumentosBloqueados()
            End If
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
            Cierra_Coneccion()
        End Try
        Me.UseWaitCursor = False
        Me.Enabled = True

    End Sub
    ''' <summary>
    ''' EndEdit commits any check cell still being edited, so that the pending edit does not
    ''' override the value set below.
    ''' </summary>
    Private Sub HeaderCheckBox_Clicked(sender As Object, e As EventArgs)
        DGVBloqueados.EndEdit()
        For Each row As DataGridViewRow In DGVBloqueados.Rows
            ' Every row has this cell because the column is inserted at load, so the cast finds a
            ' check box cell.
            Dim chkCell As DataGridViewCheckBoxCell = TryCast(row.Cells("checkBoxColumn"), DataGridViewCheckBoxCell)
            chkCell.Value = headerCheckBox.Checked
        Next
    End Sub
    ''' <summary>
    ''' Wired to CellContentClick, so it runs only on clicks inside the check box in column 0. It
    ''' then re-derives the header state from all rows.
    ''' </summary>
    Private Sub DgvBloqueados_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = 0 Then
            Dim allSelected As Boolean = True
            For Each row As DataGridViewRow In DGVBloqueados.Rows
                ' For example, with four rows and one left unticked, the loop stops at that row
                ' and the header becomes unchecked. Ticking the last one makes it checked.
                If Not Convert.ToBoolean(row.Cells("checkBoxColumn").EditedFormattedValue) Then
                    allSelected = False
                    Exit For
                End If
            Next
            headerCheckBox.Checked = allSelected
        End If
    End Sub
    Private Sub AgregarCheckbox()
        ' The header rectangle of column 0 is read before the check column is inserted. The box is
        ' then offset 8 px right and 2 px down from that rectangle.
        Dim rect As Rectangle = DGVBloqueados.GetCellDisplayRectangle(0, -1, True)
        headerCheckBox.Location = New Point(rect.Location.X + 8, rect.Location.Y + 2)
        headerCheckBox.BackColor = Color.White
        headerCheckBox.Size = New Size(18, 18)
        ' The handler uses Click rather than CheckedChanged, so setting Checked from code (the
        ' cell handler and buttons) does not re-toggle every row.
        AddHandler headerCheckBox.Click, AddressOf HeaderCheckBox_Clicked
        DGVBloqueados.Controls.Add(headerCheckBox)
        Dim checkBoxColumn As New DataGridViewCheckBoxColumn()
        checkBoxColumn.HeaderText = ""
        checkBoxColumn.Width = 30
        checkBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        checkBoxColumn.Name = "checkBoxColumn"
        ' Index 0 and the name "checkBoxColumn" are what the cell-click handlers and the bulk
        ' actions rely on.
        DGVBloqueados.Columns.Insert(0, checkBoxColumn)
        checkBoxColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        AddHandler DGVBloqueados.CellContentClick, AddressOf DgvBloqueados_CellClick
    End Sub
    Private Sub HeaderCheckBoxCompras_Clicked(sender As Object, e As EventArgs)
        DGVCompras.EndEdit()
        For Each row As DataGridViewRow In DGVCompras.Rows
            Dim chkCell As DataGridViewCheckBoxCell = TryCast(row.Cells("checkBoxColumn"), DataGridViewCheckBoxCell)
            chkCell.Value = headerCheckBoxCompras.Checked
        Next
    End Sub
    Private Sub DgvCompras_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = 0 Then
            Dim allSelected As Boolean = True
            For Each row As DataGridViewRow In DGVCompras.Rows
                If Not Convert.ToBoolean(row.Cells("checkBoxColumn").EditedFormattedValue) Then
                    allSelected = False
                    Exit For
                End If
            Next
            headerCheckBoxCompras.Checked = allSelected
        End If
    End Sub
    ''' <summary>
    ''' Same setup as AgregarCheckbox, but for DGVCompras and its header box.
    ''' </summary>
    Private Sub AgregarCheckboxCompras()
        Dim rect As Rectangle = DGVCompras.GetCellDisplayRectangle(0, -1, True)
        headerCheckBoxCompras.Location = New Point(rect.Location.X + 8, rect.Location.Y + 2)
        headerCheckBoxCompras.BackColor = Color.White
        headerCheckBoxCompras.Size = New Size(18, 18)
        AddHandler headerCheckBoxCompras.Click, AddressOf HeaderCheckBoxCompras_Clicked
        DGVCompras.Controls.Add(headerCheckBoxCompras)
        Dim checkBoxColumn As New DataGridViewCheckBoxColumn()
        checkBoxColumn.HeaderText = ""
        checkBoxColumn.Width = 30
        checkBoxColumn.Name = "checkBoxColumn"
        checkBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DGVCompras.Columns.Insert(0, checkBoxColumn)
        checkBoxColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGVCompras.Columns("checkBoxColumn").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        AddHandler DGVCompras.CellContentClick, AddressOf DgvCompras_CellClick
    End Sub
    Private Sub BtnBuscar_Click(sender As Object, e As EventArgs) Handles BtnBuscarBloqueados.Click
        BuscarDocumentosBloqueados()
        ' The search rebinds the grid, which clears all row checks, so the header box is reset to
        ' match.
        headerCheckBox.Checked = False
    End Sub
    Private Sub BtnBuscarDocumentos_Click(sender As Object, e As EventArgs) Handles BtnBuscarDocumentos.Click
        BuscarDocumentos()
        headerCheckBoxCompras.Checked = False
    End Sub
    Private Sub BtnDesbloquearLote_Click(sender As Object, e As EventArgs) Handles BtnDesbloquearLote.Click
        DesbloquearSeleccionados()
        ' After the action, the header is unchecked to match the rows, which are cleared by the
        ' reload when any row changed.
        headerCheckBox.Checked = False
    End Sub
    Private Sub BtnBloquearLote_Click(sender As Object, e As EventArgs) Handles BtnBloquearLote.Click
        BloquearSeleccionados()
        headerCheckBoxCompras.Checked = False
    End Sub
End Class
