' Manages the product lines and follow-up steps of a client administration record shown on
' FormVIAdminE. Data comes from stored procedures run on the shared Conn, which Abre_Coneccion
' opens and Cierra_Coneccion closes. Dialogs receive their input through shared VELTEVIK_
' variables set just before ShowDialog, and some return results the same way. After products
' change, BuscarGrillaProductos reloads the grid, totalproductos sums it and resolves the down
' payment and reservation amounts, and Llena_Campos refreshes the header. A quote import runs from
' ButtonImportar_Click through ValidaImporteCotizacion, which picks a price mode, to
' ImportarCotiza, which switches the screen to the record the procedure reports back. The
' reservation, financing, promise and deed buttons each open their dialog and then lock the
' product panel.
Imports System.Data.SqlClient
Partial Public Class FormVIAdminE
    Inherits System.Windows.Forms.Form

    Private Sub ButtonAyudaSuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSuc.Click
        Dim FormAyudaPersonaSucursal As New FormBPersonasSucursal
        ' The branch picker returns its choice in these variables. Clearing them first means that
        ' closing the picker without a choice writes 0 and blanks into the branch fields below.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_varstr5 = ""
        ' The picker is keyed by the client id and name through shared VELTEVIK_ variables. Every
        ' dialog opened from this screen takes its parameters this way.
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        VELTEVIK_AccionActual = "Seleccionar"
        FormAyudaPersonaSucursal.ShowDialog()
        ' The picker has closed, so the values read here are whatever it left in the shared
        ' variables.
        txtIdSucursal.Text = VELTEVIK_varnum1
        TxtTipoSucursal.Text = VELTEVIK_varstr1
        TxtDireccion.Text = VELTEVIK_varstr3
        TxtComuna.Text = VELTEVIK_varstr4
        TxtProvincia.Text = VELTEVIK_varstr5
    End Sub

    Private Sub Llena_TipoCotizacion()

        Dim dt As New DataTable()
        Dim da As SqlDataAdapter
        Dim sqlstatement As String
        dt.Columns.Add("Nombre", GetType(String))
        ' The customer and company come from the session variables and are passed as parameters.
        ' The third argument is a literal fixed in the text.
        sqlstatement = "exec TORVEREX_VIglosas_Buscar @cliente,@empresa,51"
        da = New SqlDataAdapter(sqlstatement, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.Fill(dt)

    End Sub

    ''' <summary>
    ''' Runs when the RUT box loses focus. It left-pads the RUT with zeros, then looks up the person
    ''' to fill the id and name.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text <> "" Then
            ' Pads with at most eight zeros, taken from the literal. "1234567" needs 10-7=3,
            ' giving "0001234567". A 10-character entry gets Max(0,0)=0 zeros and stays unchanged.
            ' A 1-character entry asks for 9 but gets only the 8 available.
            TxtRut.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRut.Text))) + TxtRut.Text
            Abre_Coneccion(False)
            Dim Consulta_sql As New SqlCommand
            Dim dr As SqlDataReader
            ' The empty third argument leaves the lookup to the RUT alone. All other values are
            ' bound as parameters.
            Consulta_sql.CommandText = String.Format("exec TORVEREX_mpersonas_editar @cliente,@empresa,'',@rut")
            Consulta_sql.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            Consulta_sql.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            Consulta_sql.Parameters.AddWithValue("@rut", Me.TxtRut.Text)
            Consulta_sql.Connection = Conn
            dr = Consulta_sql.ExecuteReader
            If dr.Read Then
                ' IIf evaluates both branches, so dr!IdPer is read even when it is DBNull. The
                ' DBNull test maps it to an empty string.
                TxtIdPer.Text = IIf(System.DBNull.Value.Equals(dr!IdPer), "", dr!IdPer)
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(dr!Nombre), "", dr!Nombre)
            Else
                MsgBox("Cliente No existe.")
                ' On a miss, the id becomes "0", so later Val(TxtIdPer.Text) calls in this form
                ' pass 0 to the dialogs.
                TxtIdPer.Text = 0
                TxtNombre.Text = ""
            End If
            ' The reader is closed before Cierra_Coneccion so the connection is not released with
            ' an open reader on it.
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub

    Private Sub Llena_formato()
        Dim dt As New DataTable

        Try
            ' Any exception from this query is caught and discarded, which leaves dt empty.
            Dim da_formato As New SqlDataAdapter("SELECT nombrearchivo AS Nombre FROM VISubirFormato  where uso='cotización'", VELTEVIK_Coneccion)
            da_formato.Fill(dt)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtEstado_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtEstado.TextChanged


    End Sub


    ''' <summary>
    ''' Opens the product detail dialog in "Nuevo" mode for the current record. Afterwards it
    ''' reloads the grid, header fields and totals, because the dialog may have added a line.
    ''' </summary>
    Private Sub ButtonProdNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProdNueva.Click
        Dim Formproductosdetalle As New FormVIProductosEEdit
        VELTEVIK_AccionActual = "Nuevo"
        ' Key 0 asks the detail dialog for a new product. The admin id goes in both
        ' VELTEVIK_LlaveActual2 and VELTEVIK_LlaveActual4.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = Val(TxtIdAdmin.Text)
        VELTEVIK_LlaveActual4 = Val(TxtIdAdmin.Text)
        VELTEVIK_LlaveActual3 = "Admin"
        VELTEVIK_LlaveActual4 = Val(TxtIdAdmin.Text)
        Formproductosdetalle.ShowDialog()
        ' Reloads before totalproductos because the total is summed from the grid rows, not from
        ' the database.
        BuscarGrillaProductos()
        Llena_Campos()
        totalproductos()
    End Sub

    ''' <summary>
    ''' Editing changes line totals, so the totals and the detail grid are recomputed after the
    ''' dialog closes.
    ''' </summary>
    Private Sub ButtonProdEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProdEditar.Click
        editarGRillaProductos()
        totalproductos()
        Llena_Campos()
        LlenaGrillaDetalle()
    End Sub

    ''' <summary>
    ''' Needs a grid cell that is both current and selected. Otherwise it only shows a message, but
    ''' the grid is still reloaded at the end.
    ''' </summary>
    Private Sub editarGRillaProductos()
        Dim Formproductosdetalle As New FormVIProductosEEdit

        If Not IsNothing(DGVProductos.CurrentCell) Then
            If DGVProductos.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVProductos("IdAdminDet", DGVProductos.CurrentCell.RowIndex).Value
                ' The same line id goes to the dialog as its key and to KeyBuscar, so
                ' BuscarGrillaProductos can put the cursor back on this row after reloading.
                KeyBuscar = DGVProductos("IdAdminDet", DGVProductos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = Val(TxtIdAdmin.Text)
                VELTEVIK_LlaveActual3 = "Admin"
                Formproductosdetalle.ShowDialog()
                ' Records a change note against the record id, tagged with the record and project
                ' codes.
                Graba_Notas("AdminCliente", Val(TxtIdAdmin.Text), "Modif.Prod", "Modifica Producto de AdminCliente Nº" + Me.TxtIdAdmin.Text + " Proy:" + TxtCodProy.Text)
                Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
        BuscarGrillaProductos()
    End Sub

    Private Sub ButtonProdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProdBorrar.Click


        ' Deleting follows the same current-and-selected cell rule as editing.
        If Not IsNothing(DGVProductos.CurrentCell) Then
            If DGVProductos.CurrentCell.Selected = True Then
                KeyBuscar = DGVProductos("IdAdminDet", DGVProductos.CurrentCell.RowIndex).Value
                ' Answering No leaves before any database call and skips the refresh at the end.
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Abre_Coneccion(False)
                Dim Comando_Eliminar_Regitro As New SqlCommand("TORVEREX_VIProductoDet_Eliminar", Conn)
                Comando_Eliminar_Regitro.CommandType = CommandType.StoredProcedure

                ' The module name "Admin" tells the shared product-detail procedure which kind of
                ' parent the line belongs to. The same value is used by the search and edit calls.
                Dim parametro0 As New SqlParameter("@Modulo", SqlDbType.VarChar, 20)
                parametro0.Value = "Admin"
                Comando_Eliminar_Regitro.Parameters.Add(parametro0)

                Dim parametro1 As New SqlParameter("@IdClave", SqlDbType.BigInt)
                parametro1.Value = DGVProductos("IdAdminDet", DGVProductos.CurrentCell.RowIndex).Value
                Comando_Eliminar_Regitro.Parameters.Add(parametro1)

                ' A failing delete only shows the exception text. The connection is still closed
                ' and the note is still written after the Try block.
                Try
                    Comando_Eliminar_Regitro.ExecuteReader()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()
                Graba_Notas("AdminCliente", Val(TxtIdAdmin.Text), "Modif.Prod", "Modifica Producto de AdminCliente Nº" + Me.TxtNroAdmin.Text + " Proy:" + TxtCodProy.Text)
                Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
        ' Runs on every path that does not exit early, including a missing selection. The grid,
        ' header, totals and detail always refresh together.
        BuscarGrillaProductos()
        Llena_Campos()
        totalproductos()
        LlenaGrillaDetalle()
    End Sub

    ''' <summary>
    ''' Fills DGVProductos with the lines of the current record. When KeyBuscar holds a line id, it
    ''' also moves the cursor and scroll position to that line.
    ''' </summary>
    Private Sub BuscarGrillaProductos()
        Abre_Coneccion(False)
        Dim sqlstatement As String
        sqlstatement = "exec TORVEREX_VIProductoDet_Buscar 'Admin',@IdAdmin"
        Dim da_Cuenta As New SqlDataAdapter(sqlstatement, Conn)
        ' Passes the record id as text. With an empty TxtIdAdmin the procedure receives an empty
        ' string.
        da_Cuenta.SelectCommand.Parameters.AddWithValue("@IdAdmin", TxtIdAdmin.Text)
        Dim bs_Cuenta As New BindingSource


        Dim dt_Bodega As New DataTable
        Dim dr_Cuentas As SqlDataReader

        da_Cuenta.Fill(dt_Bodega)
        bs_Cuenta.DataSource = dt_Bodega
        ' Binds the DataTable itself first. The grid is rebound to the BindingSource only below,
        ' when a row has to be positioned.
        DGVProductos.DataSource = bs_Cuenta.DataSource
        Cierra_Coneccion()


        ' An unset KeyBuscar skips positioning, and the grid stays bound straight to the table.
        If Not KeyBuscar = Nothing Then
            Dim index_registro As Integer

            ' Find returns -1 when no row has that id, for example after the line was deleted. In
            ' that case the scroll is not changed.
            index_registro = bs_Cuenta.Find("IdAdmindet", KeyBuscar)
            bs_Cuenta.Position = index_registro
            ' Rebinding to bs_Cuenta makes the grid's current row follow the Position set above.
            DGVProductos.DataSource = bs_Cuenta
            If index_registro >= 0 Then
                DGVProductos.FirstDisplayedScrollingRowIndex = index_registro

            End If
        End If
    End Sub


    ''' <summary>
    ''' Sums the "total" column of every grid row, skipping DBNull cells, and writes the result with
    ''' two decimals.
    ''' </summary>
    Public Sub totalproductos()
        Dim total As Decimal

        total = 0

        ' Iterates over the grid rows, not the data table, so it must run after
        ' BuscarGrillaProductos has rebound the grid.
        For i = 0 To (DGVProductos.Rows.Count - 1)
            If Convert.IsDBNull(DGVProductos.Rows.Item(i).Cells("total").Value) Then
                total = total + 0
            Else
                total = total + DGVProductos.Rows.Item(i).Cells("total").Value
            End If
        Next

        TxtTotal.Text = total

        If IsNumeric(TxtTotal.Text) = True Then
            TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")
        End If
        ' With a zero total, both amounts are forced to 0 and their type labels are ignored.
        If Val(TxtTotal.Text) = 0 Then
            txtMontoPie.Text = 0
            txtMontoReserva.Text = 0
        Else
            ' The label decides how the reservation value is read. "UF" keeps the entered number
            ' and only formats it. "Porcentaje" replaces it in the same box with that percent of
            ' the total. For example, total 2000 and value 10 give 2,000.00 * 10 / 100 = 200.00.
            With Me.txtGlosaReserva

                Select Case .Text.Trim
                    Case "UF"
                        ' CDbl throws if the box is empty or not numeric, so callers must leave a
                        ' number here.
                        txtMontoReserva.Text = CDbl(txtMontoReserva.Text).ToString("N2")
                    Case "Porcentaje"
                        txtMontoReserva.Text = (CDbl(TxtTotal.Text) * CDbl(txtMontoReserva.Text) / 100).ToString("N2")
                End Select
            End With

            ' Applies the same UF/Porcentaje rule to the down payment. A label other than these
            ' two leaves the value untouched.
            With Me.txtGlosaPie

                Select Case .Text.Trim
                    Case "UF"
                        txtMontoPie.Text = CDbl(txtMontoPie.Text).ToString("N2")
                    Case "Porcentaje"
                        txtMontoPie.Text = (CDbl(TxtTotal.Text) * CDbl(txtMontoPie.Text) / 100).ToString("N2")
                End Select
            End With
        End If


    End Sub

    ''' <summary>
    ''' Loads the withdrawal state of the current record into TxtEstado. DBNull becomes 0, and a
    ''' missing row leaves the box as it was.
    ''' </summary>
    Private Sub Llena_TipoDesistimiento()
        Dim miSqlCommand As SqlCommand
        Dim miSqlDataReader As SqlDataReader
        Dim buscar_datos_sql As New DataSet()
        Abre_Coneccion(False)
        miSqlCommand = New SqlCommand()
        miSqlCommand.CommandText = String.Format("exec TORVEREX_VIDesistimiento_Buscar @cliente,@empresa,@IdAdmin")
        miSqlCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        miSqlCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        miSqlCommand.Parameters.AddWithValue("@IdAdmin", TxtIdAdmin.Text)
        miSqlCommand.Connection = Conn
        miSqlDataReader = miSqlCommand.ExecuteReader

        If miSqlDataReader.Read Then

            TxtEstado.Text = IIf(System.DBNull.Value.Equals(miSqlDataReader!Estado), 0, miSqlDataReader!Estado)
        End If
        miSqlDataReader.Close()

        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Opens the reservation dialog for this record with the client data and current amounts. After
    ''' it closes, statuses are reloaded, approval is enabled, and deletion and product edits are
    ''' locked.
    ''' </summary>
    Private Sub ButtonReserva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReserva.Click
        Dim Formrva As New FormVIReservaE
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual2 = "Reserva"
        VELTEVIK_LlaveActual3 = Me.TxtNombre.Text
        VELTEVIK_LlaveActual4 = Val(Me.TxtIdPer.Text)
        VELTEVIK_LlaveActual5 = Me.TxtRut.Text
        ' VELTEVIK_LlaveActual6 and VELTEVIK_LlaveActual7 carry the down payment and reservation amounts as
        ' currently shown.
        VELTEVIK_LlaveActual = Val((TxtIdAdmin.Text))
        ' CDbl throws on empty or non-numeric text, so these boxes must hold the numbers written
        ' by totalproductos.
        VELTEVIK_LlaveActual6 = CDbl(txtMontoPie.Text)
        VELTEVIK_LlaveActual7 = CDbl(txtMontoReserva.Text)
        ' The formatted total goes to the dialog through its Tag rather than a shared variable.
        Formrva.Tag = TxtTotal.Text
        Formrva.ShowDialog()
        Llena_Estados()
        ButtonAprobado.Enabled = True
        Activa_Campos(3)
        ButtonEliminar.Enabled = False
        PanelProductos.Enabled = False
    End Sub

    ''' <summary>
    ''' Passes the amounts two ways: through shared variables, and by writing into the financing
    ''' dialog's own text boxes before it is shown.
    ''' </summary>
    Private Sub ButtonFinancia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFinancia.Click
        Dim Formfina As New FormVIFinanciamientoE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Financiamiento"
        VELTEVIK_LlaveActual3 = Me.TxtNombre.Text
        VELTEVIK_LlaveActual4 = Val(Me.TxtIdPer.Text)
        VELTEVIK_LlaveActual5 = Me.TxtRut.Text
        VELTEVIK_LlaveActual8 = Val((Me.TxtIdAdmin.Text))
        VELTEVIK_LlaveActual9 = Val((Me.TxtNroAdmin.Text))
        ' The formatted total text is assigned to VELTEVIK_varnum1 unchanged.
        VELTEVIK_varnum1 = (Me.TxtTotal.Text)
        Formfina.txtMontoPie.Text = txtMontoPie.Text
        Formfina.txtMontoReserva.Text = txtMontoReserva.Text
        Formfina.TxtTotal.Text = TxtTotal.Text
        Formfina.ShowDialog()

        ' After the financing dialog closes, the screen takes the same locked state as after the
        ' reservation: approval is enabled, and deletion and the product panel are disabled.
        ButtonAprobado.Enabled = True
        Activa_Campos(3)
        ButtonEliminar.Enabled = False
        PanelProductos.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the promise dialog for this record in "Nuevo" mode, then reloads statuses and locks
    ''' deletion and product editing.
    ''' </summary>
    Private Sub ButtonPromesa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPromesa.Click
        Dim Formpromsa As New FormVIPromesaE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Promesa"
        VELTEVIK_LlaveActual3 = Me.TxtNombre.Text
        VELTEVIK_LlaveActual4 = Val(Me.TxtIdPer.Text)
        VELTEVIK_LlaveActual5 = Me.TxtRut.Text
        VELTEVIK_LlaveActual = Val(Me.TxtIdAdmin.Text)
        Formpromsa.ShowDialog()
        Llena_Estados()
        ButtonAprobado.Enabled = True
        Activa_Campos(3)
        ButtonEliminar.Enabled = False

        PanelProductos.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the deed dialog for this record in "Nuevo" mode, then reloads statuses and locks
    ''' deletion and the product panel. ButtonAprobado is not touched here.
    ''' </summary>
    Private Sub ButtonEscritura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEscritura.Click
        Dim Formescrit As New FormVIEscrituraE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Escritura"
        VELTEVIK_LlaveActual3 = Me.TxtNombre.Text
        VELTEVIK_LlaveActual4 = Val(Me.TxtIdPer.Text)
        VELTEVIK_LlaveActual5 = Me.TxtRut.Text
        VELTEVIK_LlaveActual = Val(Me.TxtIdAdmin.Text)
        Formescrit.ShowDialog()
        Llena_Estados()
        Activa_Campos(3)
        ButtonEliminar.Enabled = False
        PanelProductos.Enabled = False
        PanelProductos.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the follow-up dialog with the client and record keys. The screen is not refreshed
    ''' afterwards.
    ''' </summary>
    Private Sub ButtonSeguim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeguim.Click
        Dim Formseguim As New FormVIAdminSeguim
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Escritura"
        VELTEVIK_LlaveActual3 = Me.TxtNombre.Text
        VELTEVIK_LlaveActual4 = Val(Me.TxtIdPer.Text)
        VELTEVIK_LlaveActual5 = Me.TxtRut.Text
        VELTEVIK_LlaveActual = Val(Me.TxtIdAdmin.Text)
        Formseguim.ShowDialog()
    End Sub

    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click

    End Sub


    ''' <summary>
    ''' Opens the quote search in selection mode. The chosen quote id comes back in
    ''' VELTEVIK_varnum1, and ValidaImporteCotizacion decides how to import it.
    ''' </summary>
    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        Dim FormImportarb As New FormVICotizacionB

        VELTEVIK_AccionActual = "Seleccionar"
        ' Cleared so that closing the search without choosing leaves 0, and the checks for
        ' VELTEVIK_varnum1 > 0 then skip the import.
        VELTEVIK_varnum1 = 0
        FormImportarb.ShowDialog()
        ValidaImporteCotizacion()
    End Sub

    ''' <summary>
    ''' Reads the project's import setting and the quote's validity date, turns them into
    ''' "Actualiza" or "NoActualiza", and after confirmation hands over to ImportarCotiza. With no
    ''' matching row, nothing is imported.
    ''' </summary>
    Sub ValidaImporteCotizacion()
        Dim miSqlCommand As SqlCommand
        Dim miSqlDataReader As SqlDataReader
        Dim buscar_datos_sql As New DataSet()
        Abre_Coneccion(False)
        miSqlCommand = New SqlCommand()
        miSqlCommand.CommandText = String.Format("SELECT P.impCotizacion, C.fVigencia FROM VIProyectoCab P inner JOIN ViCotizCab C on P.CodProy = C.CodProy  WHERE  C.CodProy=@CodProy AND C.idCot =@idCot")
        miSqlCommand.Parameters.AddWithValue("@CodProy", CStr(VELTEVIK_Proyecto))
        miSqlCommand.Parameters.AddWithValue("@idCot", CStr(VELTEVIK_varnum1))
        miSqlCommand.Connection = Conn
        miSqlDataReader = miSqlCommand.ExecuteReader

        If miSqlDataReader.Read Then
            Me.importCotizacion = IIf(System.DBNull.Value.Equals(miSqlDataReader!impCotizacion), 0, miSqlDataReader!impCotizacion)
            ' A null validity date becomes 1900-01-01, which is always before now. The automatic
            ' mode then takes the "Actualiza" branch.
            Dim fechaV As Date = IIf(System.DBNull.Value.Equals(miSqlDataReader!fVigencia), "01/01/1900", miSqlDataReader!fVigencia)
            Dim fechaA As Date = System.DateTime.Now
            ' The reader and connection are closed before branching, because ImportarCotiza opens
            ' the connection again.
            miSqlDataReader.Close()
            Cierra_Coneccion()

            ' importCotizacion first holds the project's setting text. Each branch overwrites it
            ' with the mode string that ImportarCotiza sends as @importCot.
            If Me.importCotizacion = "No chequea precios actuales" Then
                If VELTEVIK_varnum1 > 0 Then
                    If MsgBox("¿ Seguro que desea Importar Cotizacion ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Me.importCotizacion = "NoActualiza"
                    ImportarCotiza()
                End If
            ElseIf Me.importCotizacion = "Obliga a modificar precios actuales" Then
                If VELTEVIK_varnum1 > 0 Then
                    If MsgBox("¿ Seguro que desea Importar Cotizacion ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Me.importCotizacion = "Actualiza"
                    ImportarCotiza()
                End If
            ElseIf fechaV > fechaA And Me.importCotizacion = "Modifica automáticamente precios actuales" Then
                If VELTEVIK_varnum1 > 0 Then
                    If MsgBox("¿ Seguro que desea Importar Cotizacion ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Me.importCotizacion = "NoActualiza"
                    ImportarCotiza()
                End If
            ElseIf fechaV < fechaA And Me.importCotizacion = "Modifica automáticamente precios actuales" Then
                If VELTEVIK_varnum1 > 0 Then
                    If MsgBox("¿ Seguro que desea Importar Cotizacion ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Me.importCotizacion = "Actualiza"
                    ImportarCotiza()
                End If
            End If
        Else
            miSqlDataReader.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Runs the import procedure for the chosen quote. It loads the record id and number returned
    ''' in the output parameters into the header, then rebuilds fields, grid and totals for that
    ''' record.
    ''' </summary>
    Sub ImportarCotiza()

        Try
            Abre_Coneccion(False)

            Dim Comando_crea_Producto As New SqlCommand("TORVEREX_VIAdmin_ImportarCot", Conn)
            Comando_crea_Producto.CommandType = CommandType.StoredProcedure

            Dim parametro0 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parametro0.Value = VELTEVIK_Cliente
            Comando_crea_Producto.Parameters.Add(parametro0)
            Dim parametro1 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            parametro1.Value = VELTEVIK_Empresa
            Comando_crea_Producto.Parameters.Add(parametro1)

            Dim parametro2 As New SqlParameter("@IdCot", SqlDbType.BigInt)
            ' Val turns the id kept in VELTEVIK_varnum1 into a number for the BigInt parameter.
            parametro2.Value = Val(VELTEVIK_varnum1)
            Comando_crea_Producto.Parameters.Add(parametro2)

            Dim parametro3 As New SqlParameter("@importCot", SqlDbType.VarChar, 30)
            parametro3.Value = Me.importCotizacion
            Comando_crea_Producto.Parameters.Add(parametro3)

            Dim ParametroAdmin As New SqlParameter("@IdAdminAct", SqlDbType.BigInt)
            ParametroAdmin.Direction = ParameterDirection.Output
            Comando_crea_Producto.Parameters.Add(ParametroAdmin)

            Dim ParamNroAdmin As New SqlParameter("@NroAdminAct", SqlDbType.BigInt)
            ParamNroAdmin.Direction = ParameterDirection.Output
            Comando_crea_Producto.Parameters.Add(ParamNroAdmin)


            Comando_crea_Producto.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The output values are readable only after ExecuteNonQuery has completed. From here
            ' on, every refresh uses this record.
            TxtIdAdmin.Text = ParametroAdmin.Value
            TxtNroAdmin.Text = ParamNroAdmin.Value
            Llena_Campos()
            BuscarGrillaProductos()
            totalproductos()
            Activa_Campos(3)

        Catch ex As Exception
            MsgBox(ex.Message)
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the document tracking dialog for this record, under the "DocumentacionVI" label, with
    ''' the client data.
    ''' </summary>
    Private Sub ButtonDocum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDocum.Click
        Dim FormSeguimB As New FormVISeguimientoDocumentalE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "DocumentacionVI"
        VELTEVIK_LlaveActual3 = Me.TxtNombre.Text
        VELTEVIK_LlaveActual4 = Val(Me.TxtIdPer.Text)
        VELTEVIK_LlaveActual5 = Me.TxtRut.Text
        ' Here VELTEVIK_LlaveActual6 carries the client name, while the reservation dialog receives an
        ' amount in it. Its meaning depends on the dialog being opened.
        VELTEVIK_LlaveActual6 = Me.TxtNombre.Text
        VELTEVIK_LlaveActual = Val(Me.TxtIdAdmin.Text)
        FormSeguimB.ShowDialog()
    End Sub

End Class
