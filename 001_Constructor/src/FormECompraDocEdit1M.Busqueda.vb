' Looks up document headers still pending invoicing and turns a chosen one into the current detail
' line. The headers can be dispatch guides, machinery settlements, payment statements, advances or
' retentions. ButtonBuscar1 picks the search routine from xclasedoc; each routine runs a stored
' procedure on the shared Conn, which is opened by Abre_Coneccion(0) and closed by
' Cierra_Coneccion. The result is bound to DGVBuscar1, and the row given by KeyBuscar is made
' current. seleccionar copies the chosen row into the line fields through the VELTEVIK_ globals,
' and Chequea_Saldo later tests the line's subtotal against the pending balance. Tax-account
' lookup and tax combo handlers also live here. Option Compare Text makes every String "="
' comparison below case-insensitive.
Option Compare Text

Partial Public Class FormECompraDocEdit1M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TxtImpuestoCuenta only when ComboConImpEspecifico reads "Si"; for any other value the
    ''' account field is left as it was. The account comes from the specific-tax record when the tax
    ''' is recoverable, otherwise from the work (obra) record.
    ''' </summary>
    Private Sub Verifica_Cuenta()

        ' procedimiento que transfiere la cuenta especifica de impuestos
        ' el la pestaña de impuestos
        '---------------------------------------------------------
        '
        ' ---------------------------------------------------------------------------
        '
        ' Revisa los impuestos especificos para transferir la cuenta
        If ComboConImpEspecifico.Text = "Si" Then
            ' Recoverable taxes take the account keyed by TxtImpuestoTipo; the Else branch takes
            ' the account from the current obra instead.
            If ComboImpuestoRecupera.Text = "Si" Then
                ' Verifica la cuenta del impuesto
                Abre_Coneccion(0)
                ' Each Nothing global is sent as an empty string through If(x, ""), so the
                ' procedure always receives a value for every parameter.
                Dim comando As New SqlClient.SqlCommand
                comando.CommandText = String.Format("exec TORVEREX_mimpespecifico_Editar @Cliente,@Empresa,@Tipo")
                comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                comando.Parameters.AddWithValue("@Tipo", TxtImpuestoTipo.Text)
                comando.Connection = Conn
                ' Only the first returned row is used; any further rows are ignored.
                Dim rd As SqlClient.SqlDataReader = comando.ExecuteReader()
                '
                If rd.Read() Then
                    ' verifica si existe la cuenta
                    TxtImpuestoCuenta.Text = IIf(DBNull.Value.Equals(rd("Cuenta")), "", rd("Cuenta"))
                Else
                    ' No matching row clears the account rather than keeping a stale one.
                    TxtImpuestoCuenta.Text = ""
                End If
                ' The reader must be closed before the shared connection is released, since Conn
                ' cannot be reused while a reader is open on it.
                rd.Close()
                Cierra_Coneccion()
            Else
                ' Same lookup against the obra record; only the procedure and its third key
                ' differ.
                Abre_Coneccion(0)
                Dim comando As New SqlClient.SqlCommand
                comando.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
                comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                comando.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
                comando.Connection = Conn
                Dim rd As SqlClient.SqlDataReader = comando.ExecuteReader()
                '
                If rd.Read() Then
                    ' verifica si existe la cuenta
                    TxtImpuestoCuenta.Text = IIf(DBNull.Value.Equals(rd("Cuenta")), "", rd("Cuenta"))
                Else
                    TxtImpuestoCuenta.Text = ""
                End If
                rd.Close()
                Cierra_Coneccion()
            End If
        End If
        '
    End Sub
    ''' <summary>
    ''' Fills a DataTable through a BindingSource so the row matching KeyBuscar can be found and
    ''' made current after loading.
    ''' </summary>
    Private Sub BuscarGuia()
        ' ----------------------------------------------------------------------
        ' Rutina que busca las guia de despacho a facturar y retornadas por
        ' el store procedure
        ' ---------------------------------------------------------------------------
        '
        Abre_Coneccion(0)
        '
        Dim xseleccion As String
        '
        xseleccion = "TORVEREX_CompDocCabeza_buscarGuiasPorFacturar @Cliente,@Empresa,@Obra"
        ' Parameters are positional in the exec text, so their order here must match the
        ' procedure's parameter order.
        xseleccion = xseleccion + ",@Personal"
        '   
        Dim da As New SqlClient.SqlDataAdapter(xseleccion, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Personal", IIf(widper <> 0, widper, 0))
        ' The BindingSource is needed for Find and Position; a bare DataTable offers neither.
        Dim bs As New BindingSource
        Dim dt As New DataTable
        '
        Try
            ' If the fill fails, the error is shown, the grid is cleared and the edit button is
            ' disabled.
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As System.Exception
            ' The connection is closed here because Exit Sub skips the normal Cierra_Coneccion
            ' call below.
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            DGVBuscar1.DataSource = Nothing
            ButtonEditar1.Enabled = False
            Exit Sub
        End Try
        '
        Cierra_Coneccion()
        '
        DGVBuscar1.DataSource = bs.DataSource
        '
        DGVBuscar1.Refresh()
        ' A zero KeyBuscar means no row to reselect, so the grid stays bound straight to the
        ' DataTable with no positioning.
        If (KeyBuscar <> 0) Then
            ' Busqueda de la llave
            Dim I As Integer
            ' Find returns -1 when no IdCabeza equals KeyBuscar, which is why the scroll below is
            ' guarded by I >= 0.
            I = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = I
            ' Rebinding to bs instead of the DataTable lets the grid follow bs.Position as its
            ' current row.
            DGVBuscar1.DataSource = bs
            If (I >= 0) Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = I
            End If
        End If
        '
        ButtonEditar1.Enabled = True

    End Sub
    Private Sub BuscarMaq()
        ' --------------------------------------------------------------------------------
        ' Busca los documentos de Liquidacion de Maquinaria a facturar
        '
        '
        Dim xtodos As String
        '
        If wtipodoc = aTipoDoc(1) Or wtipodoc = aTipoDoc(4) Or wtipodoc = aTipoDoc(7) Or wtipodoc = aTipoDoc(10) Or wtipodoc = aTipoDoc(18) Then
            xtodos = "Todos"
        Else
            xtodos = ""
        End If
        '
        Abre_Coneccion(0)
        '
        Dim xseleccion As String
        '
        xseleccion = "TORVEREX_maqLiquidacion_buscarPorFacturar @Cliente,@Empresa,@Obra"
        xseleccion = xseleccion + ",@Personal"
        '
        xseleccion = xseleccion + ",@Todos"
        '
        '   
        Dim da As New SqlClient.SqlDataAdapter(xseleccion, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Personal", IIf(widper <> 0, widper, 0))
        da.SelectCommand.Parameters.AddWithValue("@Todos", xtodos)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        '
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As System.Exception
            ' On failure the error is shown, the connection closed, the grid emptied and editing
            ' disabled before leaving.
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            DGVBuscar1.DataSource = Nothing
            ButtonEditar1.Enabled = False
            Exit Sub
        End Try
        '
        Cierra_Coneccion()
        '
        DGVBuscar1.DataSource = bs.DataSource
        '
        DGVBuscar1.Refresh()
        If (KeyBuscar <> 0) Then
            ' Busqueda de la llave
            Dim I As Integer
            ' As in BuscarGuia, a missing key yields -1, and the scroll is then skipped.
            I = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = I
            DGVBuscar1.DataSource = bs
            If (I >= 0) Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = I
            End If
        End If
        '
        ButtonEditar1.Enabled = True

    End Sub

    ''' <summary>
    ''' Rebuilds ComboTipo from the chosen goods/service class. For "Servicio" outside PERU, the
    ''' combo is locked on index 2. That step requires the combo to already hold at least three
    ''' items, which the other branches ensure by filling it with Gravado, Exonerado and Inafecto.
    ''' </summary>
    Private Sub ComboBienServ_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBienServ.SelectedIndexChanged
        'Actualiza el combo clase impuesto
        If Me.ComboBienServ.SelectedItem.ToString = "Servicio" Then
            ' ToUpper adds nothing to the match, because Option Compare Text already ignores case.
            If VELTEVIK_Pais.ToUpper = "PERU" Then
                ' Clearing first keeps the list at exactly these three items in this order, so
                ' index 0 is always "Gravado".
                ComboTipo.Items.Clear()
                ComboTipo.Items.Add("Gravado")
                ComboTipo.Items.Add("Exonerado")
                ComboTipo.Items.Add("Inafecto")
                ComboTipo.SelectedIndex = 0
                ComboTipo.Enabled = True
            Else
                ComboTipo.Enabled = False
                ' With the list built by the other branches, index 2 is "Inafecto".
                ComboTipo.SelectedIndex = 2
            End If
        Else
            ComboTipo.Items.Clear()
            ComboTipo.Items.Add("Gravado")
            ComboTipo.Items.Add("Exonerado")
            ComboTipo.Items.Add("Inafecto")
            ComboTipo.SelectedIndex = 0
            ComboTipo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The second specific-tax panel stays visible for any text other than "No", including an empty
    ''' one.
    ''' </summary>
    Private Sub ComboImpuesto2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboImpuesto2.SelectedIndexChanged

        If ComboImpuesto2.Text = "No" Then
            PanelEspecifico2.Visible = False
        Else
            PanelEspecifico2.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Opens FormBImpEspecifico in "Seleccionar" mode and copies the chosen tax's type, recoverable
    ''' flag, rate and account into the second-tax fields, then computes its amount from the
    ''' subtotal.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'muestra los impuestos especificos registrados para esta empresa
        Dim varlocalform As New FormBImpEspecifico
        ' The tax-selection dialog reports back through these shared VELTEVIK_ values, so they are
        ' cleared first. If they come back unchanged, the fields below get empty text and 0.00.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks until the dialog closes, so the VELTEVIK_ values read below are the
        ' ones the dialog left.
        varlocalform.ShowDialog()
        txtImpuestoTipo2.Text = VELTEVIK_varstr1
        ComboImpuestoRecupera2.Text = VELTEVIK_varstr2
        ' The rate is written with two decimals, and the amount below re-reads this text, so it
        ' uses the rate as rounded here.
        txtImpuestoPorc2.Text = CDec(VELTEVIK_varnum1).ToString("N2")
        If wtipodoc = aTipoDoc(17) Then
            ' Amount = rate × subtotal / 100; for example, a rate of 19.00 and a subtotal of
            ' 1,000.00 give 190.00. CDec parses with the current culture, so a subtotal text it
            ' cannot read raises an exception.
            txtImpuestoValor2.Text = (CDec(txtImpuestoPorc2.Text) * CDec(TxtSubTot.Text) / 100).ToString("N2")
        Else
            txtImpuestoValor2.Text = (CDec(txtImpuestoPorc2.Text) * CDec(TxtSubTot.Text) / 100).ToString("N2")
        End If
        txtImpuestoCuenta2.Text = VELTEVIK_varstr3
    End Sub

    Private Sub ComboExento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboExento.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Same flow as BuscarMaq, against the payment-statement procedure.
    ''' </summary>
    Private Sub BuscarEp()
        ' --------------------------------------------------------------------------------
        ' Busca los Estados de pago a facturar
        '
        '
        Dim xtodos As String
        '
        If wtipodoc = aTipoDoc(1) Or wtipodoc = aTipoDoc(4) Or wtipodoc = aTipoDoc(7) Or wtipodoc = aTipoDoc(10) Or wtipodoc = aTipoDoc(18) Then
            xtodos = "Todos"
        Else
            xtodos = ""
        End If
        '
        Abre_Coneccion(0)
        '
        Dim xseleccion As String
        '
        xseleccion = "TORVEREX_EpCabeza_buscarPorFacturar @Cliente,@Empresa,@Obra"
        ' Parameter order here again has to match the procedure's signature.
        xseleccion = xseleccion + ",@Personal"
        '
        xseleccion = xseleccion + ",@Todos"
        '
        '   
        Dim da As New SqlClient.SqlDataAdapter(xseleccion, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Personal", IIf(widper <> 0, widper, 0))
        da.SelectCommand.Parameters.AddWithValue("@Todos", xtodos)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        '
        Try
            ' Any failure in the query or the fill lands in the Catch below, which resets the grid
            ' and the edit button.
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            DGVBuscar1.DataSource = Nothing
            ButtonEditar1.Enabled = False
            Exit Sub
        End Try
        '
        Cierra_Coneccion()
        '
        DGVBuscar1.DataSource = bs.DataSource
        '
        DGVBuscar1.Refresh()
        If (KeyBuscar <> 0) Then
            ' Busqueda de la llave
            Dim I As Integer
            I = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = I
            DGVBuscar1.DataSource = bs
            If (I >= 0) Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = I
            End If
        End If
        '
        ButtonEditar1.Enabled = True

    End Sub
    ''' <summary>
    ''' Same flow as BuscarEp, against the payment-statement advances procedure.
    ''' </summary>
    Private Sub BuscarEpAde()
        ' --------------------------------------------------------------------------------
        ' Busca los anticipos de Estados de pago a facturar
        '
        '
        Dim xtodos As String
        '
        If wtipodoc = aTipoDoc(1) Or wtipodoc = aTipoDoc(4) Or wtipodoc = aTipoDoc(7) Or wtipodoc = aTipoDoc(10) Or wtipodoc = aTipoDoc(18) Then
            xtodos = "Todos"
        Else
            xtodos = ""
        End If
        '
        Abre_Coneccion(0)
        '
        Dim xseleccion As String
        '
        xseleccion = "TORVEREX_EpAdelantos_buscarPorFacturar @Cliente,@Empresa,@Obra"
        xseleccion = xseleccion + ",@Personal"
        '
        xseleccion = xseleccion + ",@Todos"
        '
        '   
        Dim da As New SqlClient.SqlDataAdapter(xseleccion, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Personal", IIf(widper <> 0, widper, 0))
        da.SelectCommand.Parameters.AddWithValue("@Todos", xtodos)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        '
        Try
            ' The DataTable is only attached to bs once Fill succeeds.
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            DGVBuscar1.DataSource = Nothing
            ButtonEditar1.Enabled = False
            Exit Sub
        End Try
        '
        Cierra_Coneccion()
        '
        DGVBuscar1.DataSource = bs.DataSource
        '
        DGVBuscar1.Refresh()
        If (KeyBuscar <> 0) Then
            ' Busqueda de la llave
            Dim I As Integer
            I = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = I
            DGVBuscar1.DataSource = bs
            If (I >= 0) Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = I
            End If
        End If
        '
        ButtonEditar1.Enabled = True

    End Sub
    ''' <summary>
    ''' Same flow as BuscarEp, against the payment-statement retentions procedure.
    ''' </summary>
    Private Sub BuscarEpRet()
        ' --------------------------------------------------------------------------------
        ' Busca las retenciones de Estados de pago a facturar
        '
        '
        Dim xtodos As String
        '
        If wtipodoc = aTipoDoc(1) Or wtipodoc = aTipoDoc(4) Or wtipodoc = aTipoDoc(7) Or wtipodoc = aTipoDoc(10) Or wtipodoc = aTipoDoc(18) Then
            xtodos = "Todos"
        Else
            xtodos = ""
        End If
        '
        Abre_Coneccion(0)
        '
        Dim xseleccion As String
        '
        xseleccion = "TORVEREX_EpRetenciones_buscarPorFacturar @Cliente,@Empresa,@Obra"
        xseleccion = xseleccion + ",@Personal"
        '
        xseleccion = xseleccion + ",@Todos"
        '
        '   
        Dim da As New SqlClient.SqlDataAdapter(xseleccion, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Personal", IIf(widper <> 0, widper, 0))
        da.SelectCommand.Parameters.AddWithValue("@Todos", xtodos)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        '
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            DGVBuscar1.DataSource = Nothing
            ButtonEditar1.Enabled = False
            Exit Sub
        End Try
        '
        Cierra_Coneccion()
        '
        DGVBuscar1.DataSource = bs.DataSource
        '
        DGVBuscar1.Refresh()
        If (KeyBuscar <> 0) Then
            ' Busqueda de la llave
            Dim I As Integer
            ' The grid is rebound to bs only when KeyBuscar is nonzero, whether or not the key is
            ' found.
            I = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = I
            DGVBuscar1.DataSource = bs
            If (I >= 0) Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = I
            End If
        End If
        '
        ButtonEditar1.Enabled = True

    End Sub
    ''' <summary>
    ''' Loads the active works for the current client and company into ComboObra1; the three fixed
    ''' arguments are passed literally in the exec text.
    ''' </summary>
    Private Sub Llena_Obras()
        ' ------------------------------------------------------------------------
        ' Llena la lista de obras activas del combo de obras
        '
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim xseleccion As String

        xseleccion = "exec TORVEREX_mobras_buscar @Cliente,@Empresa,'','','Si'"
        Abre_Coneccion(0)
        da = New SqlClient.SqlDataAdapter(xseleccion, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' Fill creates the "obras" table inside ds, which the combo then reads by name.
        da.Fill(ds, "obras")
        ComboObra1.DataSource = ds.Tables("obras")
        ' Display and value members are both Obra, so SelectedValue returns the same text the user
        ' sees.
        ComboObra1.DisplayMember = "Obra"
        ComboObra1.ValueMember = "Obra"
        Cierra_Coneccion()

    End Sub
    ''' <summary>
    ''' Copies the current grid row into the detail line: its IdCabeza becomes TxtIdGuia, its
    ''' pending SaldoFactura becomes the price at quantity 1, and its NroDoc becomes TxtNroGuia;
    ''' Calcula then runs on the new values.
    ''' </summary>
    Private Sub seleccionar()
        ' -------------------------------------------------------------------------
        ' Permite seleccionar un elemento del datagrid para asignar al detalle del documento
        '
        ' Declara
        Dim xvalor As Double = 0
        '
        VELTEVIK_varnum1 = 0
        ' Outputs are zeroed first. When no cell is current or selected, the line below is still
        ' filled, with id 0, number 0 and price 0.
        VELTEVIK_varnum2 = 0
        VELTEVIK_varnum3 = 0
        VELTEVIK_varnum4 = 0
        VELTEVIK_varstr1 = ""
        '
        If Not IsNothing(DGVBuscar1.CurrentCell) Then
            If DGVBuscar1.CurrentCell.Selected Then
                ' Verificacion de moneda de guia vs. este documento
                If DGVBuscar1("Moneda", DGVBuscar1.CurrentCell.RowIndex).Value <> wmoneda Then
                    MsgBox("Moneda del documento seleccionado NO coincide con moneda del documento actual.")
                    Exit Sub
                End If
                ' These grid values are converted implicitly into the numeric globals; a null or
                ' non-numeric cell raises an exception here.
                VELTEVIK_varnum1 = DGVBuscar1("IdCabeza", DGVBuscar1.CurrentCell.RowIndex).Value
                VELTEVIK_varnum2 = DGVBuscar1("SaldoFactura", DGVBuscar1.CurrentCell.RowIndex).Value
                VELTEVIK_varnum3 = DGVBuscar1("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value
                ' The line description depends on xclasedoc. Each class is tested separately, and
                ' a class not listed leaves TxtNombre unchanged.
                If xclasedoc = aClaseDoc(1) Then
                    TxtNombre.Text = "Facturacion Guía de Despacho Nro." & DGVBuscar1("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra
                End If
                If xclasedoc = aClaseDoc(6) Then
                    TxtNombre.Text = "Facturacion Liquidacion Maquinaria Nro." & DGVBuscar1("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra
                End If
                If xclasedoc = aClaseDoc(2) Then
                    TxtNombre.Text = "Facturacion Estado de Pago Nro." & DGVBuscar1("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " " & DGVBuscar1("Descripcion", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra
                End If
                If xclasedoc = aClaseDoc(4) Then
                    TxtNombre.Text = "Facturacion Anticipo a Contrato Nro." & DGVBuscar1("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra
                End If
                If xclasedoc = aClaseDoc(5) Then
                    TxtNombre.Text = "Facturacion Retenciones Contrato Nro." & DGVBuscar1("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra
                End If
            End If
            '
        End If
        '
        TxtIdRec.Text = ""
        TxtUnidad.Text = ""
        TxtIdGuia.Text = VELTEVIK_varnum1
        TxtCantidad.Text = 1.ToString("N5")
        ' Quantity 1 at the full balance makes the subtotal equal the whole pending amount. For
        ' example, a balance of 1000 at wcambio 950 gives a local price and subtotal of
        ' 950,000.00000.
        TxtPrecioMoneda.Text = VELTEVIK_varnum2.ToString("N5")
        TxtPrecio.Text = (VELTEVIK_varnum2 * wcambio).ToString("N5")
        TxtSubTot.Text = (VELTEVIK_varnum2 * wcambio).ToString("N5")
        TxtUniEmbalaje.Text = ""
        ' A factor of 1 keeps quantity and price in the source units.
        TxtFactor.Text = 1
        TxtNroGuia.Text = VELTEVIK_varnum3
        ' Calcula runs last so it works from the fields set just above.
        Calcula()

    End Sub
    Private Sub ButtonSeleccionar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar1.Click
        ' --------------------------------------------------------------------------------
        '
        seleccionar()
        '
    End Sub
    ''' <summary>
    ''' Routes the search by xclasedoc; a class not listed runs no search and leaves the grid as it
    ''' was.
    ''' </summary>
    Private Sub ButtonBuscar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar1.Click

        If xclasedoc = aClaseDoc(1) Then
            BuscarGuia()
        ElseIf xclasedoc = aClaseDoc(6) Then
            BuscarMaq()
        ElseIf xclasedoc = aClaseDoc(2) Then
            BuscarEp()
        ElseIf xclasedoc = aClaseDoc(4) Then
            BuscarEpAde()
        ElseIf xclasedoc = aClaseDoc(5) Then
            BuscarEpRet()
        Else

        End If

    End Sub
    ''' <summary>
    ''' Clicking cell content selects just like the select button, using whatever cell is current at
    ''' that moment.
    ''' </summary>
    Private Sub DGVBuscar1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar1.CellContentClick
        ' --------------------------------------------------------------------------------
        seleccionar()
    End Sub

    ''' <summary>
    ''' The help key must be set before Show, so the help form can read it; Show is modeless, so
    ''' this form stays usable.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        '----------------------------------------------------------------------------------
        '
        Dim varlocalform As New FormAAyuda
        VELTEVIK_LlaveActual = "FormECompraDocEdit1"
        varlocalform.Show()

    End Sub
    ''' <summary>
    ''' Returns True when the line's subtotal fits within the source document's pending balance. The
    ''' five document types at aTipoDoc(1), (4), (7), (10) and (18) pass without a query.
    ''' </summary>
    Private Function Chequea_Saldo() As Boolean
        ' --------------------------------------------------------------------------
        ' Funcion que chequea el saldo con los documentos previos
        '
        '
        If wtipodoc = aTipoDoc(1) Or wtipodoc = aTipoDoc(4) Or wtipodoc = aTipoDoc(7) Or wtipodoc = aTipoDoc(10) Or wtipodoc = aTipoDoc(18) Then
            Return True
        End If
        '
        Abre_Coneccion(0)
        ' The reader is opened before the Try, so the Finally below assumes ExecuteReader
        ' succeeded.
        Dim comando As New SqlClient.SqlCommand
        comando.CommandText = String.Format("exec TORVEREX_Documentos_PorFacturar @Cliente,@Empresa,@Obra,@IdDoc,@ClaseDoc")
        comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        comando.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        ' TxtIdGuia holds the IdCabeza that seleccionar copied from the grid, tying this check to
        ' the selected source document.
        comando.Parameters.AddWithValue("@IdDoc", TxtIdGuia.Text)
        ' The class parameter comes from wclasedoc, with Nothing sent as an empty string.
        comando.Parameters.AddWithValue("@ClaseDoc", If(wclasedoc, ""))
        comando.Connection = Conn
        Dim rd As SqlClient.SqlDataReader = comando.ExecuteReader()
        Try
        '
        If rd.Read() Then
            ' The line subtotal is in local currency, so it is divided by wcambio to get back to
            ' the source document's currency before comparing it with the pending balance.
            ' xvalor_ini, the line's loaded subtotal, is converted the same way and added to
            ' that balance first. A null SaldoFactura counts as 0. The
            ' result may fall as low as -0.9 and still pass. For example, with a balance of 1000,
            ' xvalor_ini 0 and wcambio 950, a subtotal of 950,000 gives 0 and passes, while
            ' 951,000 gives about -1.05 and fails.
            If (IIf(DBNull.Value.Equals(rd("SaldoFactura")), 0, rd("SaldoFactura")) + xvalor_ini / wcambio) - ((TxtSubTot.Text) / wcambio) >= -0.9 Then
                Return True
            End If
            Return False
        Else
            ' If the procedure returns no row, the source document has no pending balance on
            ' record, and the check fails.
            Return False
        End If
        Finally
            ' Finally runs even after Return, so the reader and connection are released on every
            ' path out of the Try.
            rd.Close()
            Cierra_Coneccion()
        End Try
    End Function

End Class
