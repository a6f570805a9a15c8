' Drives a machinery-detail panel for purchase-order lines and the currency, sales-note and
' supplier-search helpers around it. Picking a row in DGVRecursos copies its ids into
' TxtIdODetalle and TxtIdrec. It then fills the panel and loads that line's tariff rows into
' DataGridView1 through the shared bs binding source and SqlDataAdapter. Grid edits go back to the
' database through a command builder, and the panel's header fields are saved by a stored
' procedure. Helper dialogs exchange values with this form through the shared VELTEVIK_ variables,
' which are set before each dialog opens and read after it closes.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data

Partial Public Class FormECompraOC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' IniciaCamposPanelEditarNro runs before any check. The panel only opens when the current cell
    ''' is selected and its row has a nonzero IdODetalle. The ids are copied into the text boxes
    ''' first because the tariff load, the save procedures and CellValueChanged all read them from
    ''' there.
    ''' </summary>
    Private Sub btnDetalleMaq_Click(sender As Object, e As EventArgs) Handles btnDetalleMaq.Click
        IniciaCamposPanelEditarNro()
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                ' A row whose IdODetalle is 0 does nothing and shows no message.
                If DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value <> 0 Then
                    TxtIdODetalle.Text = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                    TxtIdrec.Text = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                    If TxtIdODetalle.Text <> 0 Then

                        CargaCamposPanelEditarNro()
                        ' The tariff grid loads after the panel fields, and both loads finish
                        ' before the panel is shown.
                        cargar_registros_grilla((TxtIdODetalle.Text))

                        PanelEditarNro.Visible = True
                    End If
                End If
            Else
                ' This message only appears when a current cell exists but is not selected. With
                ' no current cell at all, the click does nothing.
                MsgBox("Seleccione un item de la orde de compra")
            End If
        End If
    End Sub

    Private Sub ButtonSalirNro_Click(sender As Object, e As EventArgs) Handles ButtonSalirNro.Click
        PanelEditarNro.Visible = False
    End Sub
    ''' <summary>
    ''' Only the controls listed here are checked for empty text. If any of them is empty, nothing
    ''' is sent and the panel stays open.
    ''' </summary>
    Private Sub ButtonGrabarNro_Click(sender As Object, e As EventArgs) Handles ButtonGrabarNro.Click
        'este codigo valida los campos del formulario que son obligatorios, si falsta algo no lo graba
        Dim bOK As Boolean = True
        If ComboTipoMinimo.Text = "" Then bOK = False
        If ComboPeriodoFac.Text = "" Then bOK = False
        If TxtCantMinimo.Text = "" Then bOK = False
        If ComboCFlete.Text = "" Then bOK = False
        If TxtCantMin2T.Text = "" Then bOK = False
        If ComboCCombustible.Text = "" Then bOK = False
        If TxtCantMin3T.Text = "" Then bOK = False
        If ComboCAlojamiento.Text = "" Then bOK = False
        If ComboCMovilizacion.Text = "" Then bOK = False
        If TxtPUSinOperador.Text = "" Then bOK = False
        If ComboCColacion.Text = "" Then bOK = False
        If txtHExtra.Text = "" Then bOK = False

        If Not bOK Then
            MsgBox("Ingrese todos los campos del detalle a grabar")
        Else
            Try

                ' The command runs on the shared Conn, so Abre_Coneccion must come before it.
                ' Cierra_Coneccion runs on both the success path and the error path.
                Abre_Coneccion(False)

                Dim cmd As New SqlCommand("TORVEREX_compocdetMaq_Grabar1", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim parameter As New SqlParameter("@idocabeza", SqlDbType.BigInt)
                ' Val gives 0 for empty or non-numeric text, so a missing header id is sent as 0
                ' rather than raising an error.
                parameter.Value = Val(TxtIdOCabeza.Text)
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@IdODetalle", SqlDbType.BigInt)
                parameter.Value = Val(TxtIdODetalle.Text)
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@TipoMinimo", SqlDbType.VarChar, 20)
                parameter.Value = ComboTipoMinimo.Text
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@PeriodoFac", SqlDbType.VarChar, 20)
                parameter.Value = ComboPeriodoFac.Text
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@CAlojamiento", SqlDbType.VarChar, 2)
                parameter.Value = ComboCAlojamiento.Text
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@CColacion", SqlDbType.VarChar, 2)
                parameter.Value = ComboCColacion.Text
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@CantMinimo", SqlDbType.Money)
                ' CDbl throws on text that is not a number in the current culture. The Catch then
                ' shows the exception and the panel stays visible.
                parameter.Value = CDbl(TxtCantMinimo.Text)
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@CFlete", SqlDbType.VarChar, 2)
                parameter.Value = ComboCFlete.Text
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@CCombustible", SqlDbType.VarChar, 2)
                parameter.Value = ComboCCombustible.Text
                cmd.Parameters.Add(parameter)

                parameter = New SqlParameter("@CMovilizacion", SqlDbType.VarChar, 2)
                parameter.Value = ComboCMovilizacion.Text
                cmd.Parameters.Add(parameter)
                ' The decimal parameters get raw text, which is converted when the command
                ' executes. A conversion failure lands in the same Catch, and values are rounded
                ' to 4 decimals by Scale.
                parameter = New SqlParameter("@Cantmin2t", SqlDbType.Decimal)
                parameter.Value = TxtCantMin2T.Text
                parameter.Precision = 18
                parameter.Scale = 4
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@Cantmin3t", SqlDbType.Decimal)
                parameter.Value = TxtCantMin3T.Text
                parameter.Precision = 18
                parameter.Scale = 4
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@DiasParaMin", SqlDbType.Decimal)
                parameter.Value = TxtDiasParaMin.Text
                parameter.Precision = 18
                parameter.Scale = 4
                cmd.Parameters.Add(parameter)
                parameter = New SqlParameter("@PuSinOper", SqlDbType.Decimal)
                parameter.Value = TxtPUSinOperador.Text
                parameter.Precision = 18
                parameter.Scale = 4
                cmd.Parameters.Add(parameter)

                Dim parameter2 As New SqlParameter("@HoraExtra", SqlDbType.Decimal)
                parameter2.Value = txtHExtra.Text
                parameter2.Precision = 18
                parameter2.Scale = 4
                cmd.Parameters.Add(parameter2)


                Dim reader As SqlDataReader
                ' The procedure is run for its effect only; no row of its result is read here.
                reader = cmd.ExecuteReader()

                Cierra_Coneccion()

                ' The panel is hidden only after the procedure returns without an exception.
                PanelEditarNro.Visible = False


            Catch ex As Exception
                Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each call builds a new DataTable and a new SqlDataAdapter for the given detail id and binds
    ''' the table to bs. The SqlCommandBuilder derives insert, update and delete commands from this
    ''' select. Actualizar relies on those commands, so it only works after this method has loaded
    ''' the detail being edited. The id column is selected so the builder has a key to target rows.
    ''' </summary>
    Private Sub cargar_registros_grilla(iddetalle As String)

        Dim str1 As String = ""
        str1 = "select id,idodetalle, idRec, desde as [Hr. Desde]," &
        " hasta as [Hr. Hasta], PU  from CompOCDetMaqTarif where idOdetalle=@idOdetalle"
        Try

            Abre_Coneccion(False)

            Dim cmdSelect As New SqlCommand(str1, Conn)
            ' The id goes in as a string parameter, and the server converts it for the comparison
            ' with idOdetalle.
            cmdSelect.Parameters.AddWithValue("@idOdetalle", iddetalle)
            SqlDataAdapter = New SqlDataAdapter(cmdSelect)
            Dim sqlCmdBuilder As SqlCommandBuilder = New SqlCommandBuilder(SqlDataAdapter)
            Dim dt As DataTable = New DataTable
            SqlDataAdapter.Fill(dt)
            bs.DataSource = dt

            ' Scrolling and formatting happen only when rows came back. The number format is
            ' applied by column position, so reordering the select moves it to another column.
            If dt.Rows.Count > 0 Then
                With DataGridView1
                    .Refresh()
                    .FirstDisplayedScrollingRowIndex = bs.Position
                    .Columns(4).DefaultCellStyle.Format = "##,##0.00"
                End With
            End If

            'ocultar columna id 
            DataGridView1.Columns(0).Visible = False
            ' The hidden columns exist even when no rows return, because Fill still creates the
            ' table's columns from the select.
            DataGridView1.Columns(1).Visible = False
            DataGridView1.Columns(2).Visible = False

            Cierra_Coneccion()


        Catch ex As SqlException
            ' Database errors show only their message, and the connection is closed afterwards.
            MsgBox(ex.Message.ToString)
            Cierra_Coneccion()
        Catch ex1 As Exception
            MsgBox(ex1.Message.ToString)
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Sends every pending add, edit and delete in the bound DataTable through the adapter created
    ''' by cargar_registros_grilla. It then reloads the grid from the database, so the rows shown
    ''' match what was stored. Any failure only shows a message and skips the reload, which leaves
    ''' the unsaved changes in the grid.
    ''' </summary>
    Private Sub Actualizar(Optional bCargar As Boolean = True)
        Try
            If bs.DataSource IsNot Nothing Then
                SqlDataAdapter.Update(CType(bs.DataSource, DataTable))
                If bCargar = False Then

                    cargar_registros_grilla((TxtIdODetalle.Text))
                Else
                    cargar_registros_grilla((TxtIdODetalle.Text))
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' RemoveCurrent marks the current row as deleted in the bound DataTable. Actualizar then sends
    ''' the delete to the database at once, with no confirmation step.
    ''' </summary>
    Private Sub btnEliminaDetalle_Click(sender As Object, e As EventArgs) Handles btnEliminaDetalle.Click
        If bs.Current IsNot Nothing Then
            bs.RemoveCurrent()
            Actualizar()
        Else
            MsgBox("No hay un registro actual para eliminar", MsgBoxStyle.Exclamation, "Eliminar")
        End If
    End Sub

    Private Sub btnGrabarDetalle_Click(sender As Object, e As EventArgs) Handles btnGrabarDetalle.Click
        ' Saves whatever rows were added, changed or removed in the tariff grid since the last
        ' load.
        Actualizar()
    End Sub

    ''' <summary>
    ''' New rows from btnNuevoDetalle have no Id until their PU cell is edited. Editing other
    ''' columns of a new row does not fill the keys. Once PU changes, the Id becomes the previous
    ''' row's Id plus one, or 1 when that row also has none. For example, if the row above has Id 7,
    ''' the new row gets 8. If the new row is row 0, it looks at its own empty Id and gets 1.
    ''' IdODetalle and idRec are copied from the panel's text boxes.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        'Validation to generate the `RowIndex` and ID of a new row

        If DataGridView1.Columns(e.ColumnIndex).Name = "PU" Then
            Dim rowIndex As Integer = e.RowIndex
            ' row, row1 and row2 all refer to the same grid row.
            Dim row As DataGridViewRow = DataGridView1.Rows(rowIndex)
            Dim row1 As DataGridViewRow = DataGridView1.Rows(rowIndex)
            Dim row2 As DataGridViewRow = DataGridView1.Rows(rowIndex)
            Dim codigo = 0

            If IsDBNull(row.Cells(0).Value) Then
                If rowIndex > 0 Then rowIndex = rowIndex - 1

                If IsDBNull(DataGridView1.Rows(rowIndex).Cells("Id").Value) Then
                    codigo = 1
                Else
                    codigo = DataGridView1.Rows(rowIndex).Cells("Id").Value + 1
                End If
                row.Cells("Id").Value = codigo
                row1.Cells("IdODetalle").Value = TxtIdODetalle.Text
                row2.Cells("idRec").Value = TxtIdrec.Text
            End If

        End If
    End Sub
    Private Sub btnNuevoDetalle_Click(sender As Object, e As EventArgs) Handles btnNuevoDetalle.Click
        ' The new row exists only in the bound DataTable until Actualizar sends it to the
        ' database.
        bs.AddNew()

    End Sub
    ''' <summary>
    ''' Any conversion error while editing a cell undoes the edit and shows the whole-number
    ''' message, whatever the column.
    ''' </summary>
    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        If e.Exception IsNot Nothing Then
            DataGridView1.CancelEdit()
            MessageBox.Show("ingrese numero entero")
        End If

    End Sub

    Private Sub ButtonRecuperar_Click(sender As Object, e As EventArgs) Handles ButtonRecuperar.Click
        Dim bOK As Boolean = False
        ' Only a Yes answer runs the procedure. A No answer, or closing the box, leaves bOK False.
        Select Case MsgBox("Al recuperar la lista de precios,se borraran los registros existentes", MsgBoxStyle.YesNo, "Recuperar Lista de Precios")
            Case MsgBoxResult.Yes
                bOK = True
            Case MsgBoxResult.No
                bOK = False
        End Select
        If bOK = True Then
            Abre_Coneccion(False)

            'Grabar 
            Dim cmd As New SqlCommand("TORVEREX_compocdetMaq_Precios", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim parameter As New SqlParameter("@iddetalle", SqlDbType.BigInt)
            ' The text is assigned to a BigInt parameter, so it is converted when the command
            ' executes. An empty or non-numeric id fails there.
            parameter.Value = TxtIdODetalle.Text
            cmd.Parameters.Add(parameter)

            parameter = New SqlParameter("@Idrec", SqlDbType.VarChar, 20)
            parameter.Value = TxtIdrec.Text
            cmd.Parameters.Add(parameter)

            Dim reader As SqlDataReader
            reader = cmd.ExecuteReader()

            Cierra_Coneccion()
        End If
        ' The reload runs whether or not the user confirmed. It replaces the bound table, so
        ' unsaved edits in the tariff grid are discarded either way.
        cargar_registros_grilla((TxtIdODetalle.Text))
    End Sub

    ''' <summary>
    ''' An empty currency means a rate of 1 with no query. Otherwise the procedure's first row fills
    ''' the shared fields parEmpresa, parDoc and CambioAMonedaEmp. BotonAceptarParidadDoc later uses
    ''' parEmpresa from here. If no row comes back, those fields keep their values from the previous
    ''' call.
    ''' </summary>
    Private Sub calcularcambio()
        If TxtMoneda.Text = "" Then
            TxtCambio.Text = 1
            Exit Sub
        Else
            Dim dr As SqlDataReader

            Abre_Coneccion(False)

            Dim cmd As New SqlCommand()
            cmd.CommandText = "exec TORVEREX_calculacambiomoneda_seleccionar @Cliente,@Empresa,@Moneda,@Fecha"
            cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            cmd.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            ' The emission date is sent as text in the current culture's date format.
            cmd.Parameters.AddWithValue("@Fecha", CStr(DTPFEmision.Value))
            cmd.Connection = Conn
            dr = cmd.ExecuteReader()

            If dr.Read() Then
                parEmpresa = IIf(System.DBNull.Value.Equals(dr("parEmpresa")), "", dr("parEmpresa"))
                parDoc = IIf(System.DBNull.Value.Equals(dr("parDoc")), "", dr("parDoc"))
                CambioAMonedaEmp = IIf(System.DBNull.Value.Equals(dr("CombioAMonedaEmp")), "", dr("CombioAMonedaEmp"))
            End If
            dr.Close()

            Cierra_Coneccion()

            ' A negative value stops the calculation and asks for the parity by hand. The fields
            ' are cleared so no earlier rate stays shown. An empty result also opens the panel.
            If Val(CambioAMonedaEmp) < 0 OrElse Convert.ToString(parDoc) = "" OrElse Convert.ToString(CambioAMonedaEmp) = "" Then
                TxtParidad.Text = ""
                TxtCambio.Text = ""
                'Se muestra el panerl y se detiene el proceso . Se reactiva al aceptar el ingreso de paridad
                PanelParidadDoc.Visible = True
                Exit Sub
            End If

            ' Each value is converted and then reformatted with a fixed number of decimals. For
            ' example, a parDoc of 950.5 becomes 950.50000 in TxtCambio and 950.500000 in
            ' TxtParidad, with group and decimal separators taken from the current culture.
            TxtCambio.Text = CDbl(parDoc)
            TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N5")
            TxtParidad.Text = CDbl(parDoc)
            TxtParidad.Text = CDbl(TxtParidad.Text).ToString("N6")

            TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
            ' The rate to the company currency keeps 10 decimals.
            TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
        End If


    End Sub

    ''' <summary>
    ''' The value typed in the parity panel becomes the document rate. It is divided by parEmpresa
    ''' from the last calcularcambio call to get the company-currency rate. For example, a parity of
    ''' 2 with parEmpresa 0.5 gives 4.00000000. The panel stays open when either check fails.
    ''' </summary>
    Private Sub BotonAceptarParidadDoc_Click(sender As Object, e As EventArgs) Handles BotonAceptarParidadDoc.Click

        ''Hay que calcular el valor cambiario de la moneda del documento a la moneda de la empresa 
        If Not IsNumeric(TxtParidad.Text) Then
            MessageBox.Show("Ingrese valores numéricos")
            Exit Sub
        End If

        If Convert.ToString(parEmpresa) = "" Then
            MessageBox.Show("No existe paridad de la empresa")
            Exit Sub
        End If
        TxtCambioAMonedaEmp.Text = (Val(TxtParidad.Text) / CDbl(parEmpresa)).ToString("N8")   ''Si cambio=15 y paridad 0,01890= 0,000284
        TxtCambio.Text = (CDbl(TxtParidad.Text)).ToString("N8")

        PanelParidadDoc.Visible = False

    End Sub

    Private Sub ButtonAyudaNotaVenta_Click(sender As Object, e As EventArgs) Handles ButtonAyudaNotaVenta.Click
        'llamar al formulario de consulta de nota de venta
        Dim f As New FormVNotaVentaB()

        ' The shared values are reset before the dialog opens. A dialog closed without a choice
        ' therefore leaves the fields at 0, empty text and 0 instead of stale values.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual = ""

        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()

        ' The dialog returns its choice through the shared variables, which are read only after
        ' ShowDialog returns.
        TxtNumNV.Text = VELTEVIK_varnum2
        TxtDescripcionOC.Text = VELTEVIK_varstr3
        txtIdNV.Text = VELTEVIK_varnum1

    End Sub

    Private Sub TxtNumNV_LostFocus(sender As Object, e As EventArgs) Handles TxtNumNV.LostFocus
        ' The lookup runs every time focus leaves the number box, even if the text did not change.
        CargaNotaVenta()
    End Sub

    ''' <summary>
    ''' Empty text or "0" clears the three fields without a query. Otherwise the procedure looks for
    ''' a pending sales note with that number, dated from the start of 2000 up to the first of
    ''' January of next year. The first matching row fills the id, number and description. With no
    ''' match, the number is set to 0, so the next time focus leaves the box the fields are cleared
    ''' instead of queried again.
    ''' </summary>
    Private Sub CargaNotaVenta()
        Dim dr As SqlDataReader
        If TxtNumNV.Text <> "" And TxtNumNV.Text <> "0" Then
            Abre_Coneccion(False)

            Dim cmd As New SqlCommand()
            cmd.CommandText = "exec TORVEREX_VentaOCCabeza_buscar @Cliente,@Empresa,@Obra,'01/01/2000',@Hasta,'','','Pendiente','','',@NumNV,''"
            cmd.Parameters.AddWithValue("@Hasta", "01/01/" & CStr(Date.Today.Year + 1))
            cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            cmd.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
            cmd.Parameters.AddWithValue("@NumNV", TxtNumNV.Text)
            cmd.Connection = Conn
            dr = cmd.ExecuteReader()

            If dr.Read() Then
                txtIdNV.Text = IIf(System.DBNull.Value.Equals(dr("IdOCabeza")), 0, dr("IdOCabeza"))
                TxtNumNV.Text = IIf(System.DBNull.Value.Equals(dr("NroOCObra")), 0, dr("NroOCObra"))
                TxtDescripcionOC.Text = IIf(System.DBNull.Value.Equals(dr("Descripcion")), "", dr("Descripcion"))
            Else
                MsgBox("Nota de venta no Existe")
                TxtNumNV.Text = 0
                TxtDescripcionOC.Text = ""
                txtIdNV.Text = ""
            End If
            dr.Close()

            Cierra_Coneccion()
        Else
            TxtNumNV.Text = ""
            TxtDescripcionOC.Text = ""
            txtIdNV.Text = ""
        End If
    End Sub
    Private Sub chkDetalleRecurso_CheckedChanged(sender As Object, e As EventArgs) Handles chkDetalleRecurso.CheckedChanged
        ' PnCCostos is disabled while the box is checked and enabled again when it is cleared.
        If chkDetalleRecurso.Checked Then
            PnCCostos.Enabled = False
        Else
            PnCCostos.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The header id, TxtIdPer, the current exchange rate text and the order mode are handed to the
    ''' dialog through the shared key variables. After the dialog closes, however it closes, Suma,
    ''' Llena_Detalle and Llena_Campos run in that order.
    ''' </summary>
    Private Sub ButtonDesdeNV_Click(sender As Object, e As EventArgs) Handles ButtonDesdeNV.Click
        Dim f As New FormBCompraNVRecursosMultOC()
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdOCabeza.Text
        VELTEVIK_LlaveActual2 = TxtIdPer.Text
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        VELTEVIK_LlaveActual4 = ComboModoOC.Text
        f.ShowDialog()
        Suma()
        Llena_Detalle()
        Llena_Campos()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Nothing happens unless a selected current cell exists. LlaveActual3 is cleared before
        ' the edit dialog opens.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then

                ' llamar al formulario de nota de venta
                Dim f As New FormVNotaVentaE()

                VELTEVIK_AccionActual = "Editar"
                ' The same IdNVDetalle value is given both through VELTEVIK_LlaveActual and the public
                ' KeyBuscar.
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdNVDetalle", DGVRecursos.CurrentCell.RowIndex).Value


                KeyBuscar = DGVRecursos.Item("IdNVDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = ""
                f.ShowDialog()
            End If
        End If

    End Sub

    Private Sub btnBuscarProveedorPriririx_Click(sender As Object, e As EventArgs) Handles btnBuscarProveedorPriririx.Click

        ' The token has to be fetched first because it is appended to the address that is opened.
        MostrarToken()

        Dim ventanaURL = "www.portalproveedores.example/index.html#/login?token=" & Token


        ' Process.Start hands the address to the system shell, so it opens in the default browser.
        System.Diagnostics.Process.Start(ventanaURL)
    End Sub


    ''' <summary>
    ''' Asks the procedure for a session token for the supplier search on the current order header.
    ''' The header id goes through Val, so an empty box sends "0". A DBNull token becomes empty
    ''' text. If no row comes back, Token keeps its previous value.
    ''' </summary>
    Private Sub MostrarToken()
        Dim dr As SqlDataReader

        Abre_Coneccion(False)

        Dim cmd2 As New SqlCommand()
        cmd2.CommandText = "exec APortal_PPProveedores_CreaPriririx @Cliente,@Empresa,@Usuario,'busqueda_proveedor',@IdOCabeza"
        cmd2.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd2.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd2.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        cmd2.Parameters.AddWithValue("@IdOCabeza", CStr(Val(TxtIdOCabeza.Text)))
        cmd2.Connection = Conn
        dr = cmd2.ExecuteReader()

        If dr.Read() Then
            Token = IIf(System.DBNull.Value.Equals(dr("TOKENDESESION")), "", dr("TOKENDESESION"))
        End If
        dr.Close()

        Cierra_Coneccion()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Every change to the emission date recomputes the exchange rates. When no usable rate is
    ''' found, this can open the manual parity panel.
    ''' </summary>
    Private Sub DTPFEmision_ValueChanged(sender As Object, e As EventArgs) Handles DTPFEmision.ValueChanged
        calcularcambio()
    End Sub
End Class
