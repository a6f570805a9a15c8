' Handles detail-entry work on a multi-document purchase form: it recalculates line prices and
' subtotals, imports an order's lines through a stored procedure, and opens picker dialogs for
' area/item, warehouse, resource class and sales note. Pickers and this form exchange values
' through shared VELTEVIK_ fields, which each caller resets before ShowDialog and reads back
' afterwards. The ComboConStock choice drives Define_ConStock, which shows either the warehouse
' panel or, through activa_panel, the area/item or cost-control panel, and clears the fields of
' the hidden side. Option Compare Text makes every string comparison here ignore case, so "si"
' matches "Si".
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormBCompraOCRecursosMultDoc
    Inherits System.Windows.Forms.Form

    Private Sub Calcula()
        Try
            ' Blank quantity and import price become 0 so the CDbl calls below do not throw on
            ' empty text.
            If TxtCantidad.Text.Trim = "" Then
                TxtCantidad.Text = 0
            End If
            If TxtPrecioMonedaImp.Text.Trim = "" Then
                TxtPrecioMonedaImp.Text = 0
            End If
            ' The string is compared to a number, so "0", "0.00" and the 0 set just above all
            ' count as zero; when the import price is zero it is derived from TxtPrecioMoneda,
            ' otherwise TxtPrecioMoneda is derived from it, both through MontoConIGV with ziva.
            If TxtPrecioMonedaImp.Text = 0 Then
                TxtPrecioMonedaImp.text = MontoConIGV(TxtPrecioMoneda.text, ziva, 1, 0)
            Else
                TxtPrecioMoneda.text = MontoConIGV(TxtPrecioMonedaImp.text, ziva, 2, 0)
            End If
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N5")
            ' The local price is the currency price times the exchange rate, e.g. 10 * 3.5 gives
            ' "35.0000".
            TxtPrecio.Text = (CDbl(TxtPrecioMoneda.Text) * CDbl(TxtCambio.Text)).ToString("N4")
            ' Subtotal is quantity times price less the line discount percent, e.g. quantity 2,
            ' price 50, TxtDescDet 10 gives 100 - 10 = "90.0000".
            If VELTEVIK_EsGuia = "Si" Then
                TxtSubTot.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) - CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100).ToString("N4")
            Else
                TxtSubTot.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) - CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100).ToString("N4")
            End If
            TxtSubTotalImp.text = MontoConIGV(TxtSubtot.text, ziva, 1, 0).ToString("N4")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonTraerOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTraerOC.Click
        ' Val returns 0 for blank or non-numeric text, so both cases are rejected here.
        If Val(TxtOCTraer.Text) = 0 Then
            MsgBox("Debe especificar Numero de Solicitud")
            Exit Sub
        End If
        Dim xbodega As String
        ' A warehouse must be picked before import; Selec_Bodega returns "" when the dialog is
        ' closed without a choice.
        xbodega = Selec_Bodega()
        If xbodega = "" Then
            MsgBox("Debe seleccionar una bodega.")
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim cmm As New SqlCommand("TORVEREX_compdocdetalle_GrabarOCComp", Conn)
            cmm.CommandType = CommandType.StoredProcedure
            Dim p01 As New SqlParameter("@idcabeza", SqlDbType.BigInt)
            p01.Value = Val(TxtIdCabeza.Text)
            cmm.Parameters.Add(p01)
            Dim p02 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            p02.Value = VELTEVIK_Cliente
            cmm.Parameters.Add(p02)
            Dim p03 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            p03.Value = VELTEVIK_Empresa
            cmm.Parameters.Add(p03)
            Dim p04 As New SqlParameter("@NroOCObra", SqlDbType.BigInt)
            p04.Value = Val(TxtOCTraer.Text)
            cmm.Parameters.Add(p04)
            Dim p05 As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            p05.Value = VELTEVIK_Obra
            cmm.Parameters.Add(p05)
            Dim p06 As New SqlParameter("@Cambio", SqlDbType.Money)
            p06.Value = CDbl(TxtCambio.Text)
            cmm.Parameters.Add(p06)
            Dim p07 As New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
            p07.Value = VELTEVIK_Usuario
            cmm.Parameters.Add(p07)
            Dim p08 As New SqlParameter("@fecha", SqlDbType.VarChar, 10)
            p08.Value = VELTEVIK_Fecha
            cmm.Parameters.Add(p08)
            Dim p09 As New SqlParameter("@Bodega", SqlDbType.VarChar, 20)
            p09.Value = xbodega
            cmm.Parameters.Add(p09)
            ' The procedure runs through ExecuteReader; no rows are read back from it.
            cmm.ExecuteReader()
            Cierra_Coneccion()
            ' Buscar is called only after the connection is closed, to reload the grid with the
            ' imported lines.
            Buscar()
            MsgBox("Proceso terminado.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the budget id of the current work and hands it to the picker through VELTEVIK_LlaveActual.
    ''' The picker returns area, item and detail id through the shared VELTEVIK_ fields. The choice is
    ''' cleared if the item is closed for consumption or fails the state check.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim cmm As SqlCommand
        Dim dr As SqlDataReader

        Dim f As New FormBAreaPartidaRec2

        Dim xIdPre As Long
        Abre_Coneccion(False)
        cmm = New SqlCommand()
        cmm.CommandText = String.Format("exec TORVEREX_mobras_Editar @cliente,@empresa,@obra")
        cmm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmm.Parameters.AddWithValue("@obra", VELTEVIK_Obra)
        ' CommandTimeout is in seconds, so the work lookup may wait a long time before failing.
        cmm.CommandTimeout = 15000
        cmm.Connection = Conn
        dr = cmm.ExecuteReader()
        If dr.Read() Then
            xIdPre = IIf(System.DBNull.Value.Equals(dr.Item("IdPptoTrabajo")) = True, "", dr.Item("IdPptoTrabajo"))
            dr.Close()
            Cierra_Coneccion()
        Else
            dr.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        ' Fields are cleared before the dialog so a cancelled pick leaves blank codes and a 0
        ' detail id.
        VELTEVIK_varstr1 = "" : VELTEVIK_varstr2 = "" : VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = xIdPre : VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtPartida.Text = VELTEVIK_varstr2
        TxtIdDet.Text = VELTEVIK_varnum1
        ' The chosen item is checked against the work's budget first; a closed item, or one that
        ' then fails the state check, clears all three fields.
        If CHEQUEA_ASIGNA_PARTIDAS(xIdPre, TxtPartida.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
        Else
            Dim xer As Boolean
            xer = CHEQUEA_ESTADO_PARTIDAS(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, "")
            If xer = False Then
                TxtCodigoArea.Text = ""
                TxtPartida.Text = ""
                TxtIdDet.Text = 0
            End If
        End If
        ' Names are looked up after the checks, so cleared codes produce blank names.
        TxtNombreArea.Text = Nombre_de_Area(xIdPre, TxtCodigoArea.Text)
        TxtNombrePartida.Text = Nombre_de_Partida(xIdPre, TxtIdDet.Text)
    End Sub

    ''' <summary>
    ''' Returns "" when the picker closes without a choice, because VELTEVIK_varstr1 is emptied first.
    ''' </summary>
    Private Function Selec_Bodega() As String
        Dim f As New FormBObraBodegas
        VELTEVIK_varstr1 = ""
        ' The current work is passed as the key so the picker lists only its warehouses.
        VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = VELTEVIK_Obra
        f.ShowDialog()

        Return VELTEVIK_varstr1
    End Function

    Private Sub ButtonAyudaBodega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega.Click
        TxtBodega.Text = Selec_Bodega()
    End Sub

    Private Sub limpiarAreaPartida()
        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtNombrePartida.Text = ""
    End Sub

    Private Sub ComboConStock_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConStock.SelectedValueChanged
        ' For "No" the area and item are copied from the grid's current row; a current cell must
        ' exist, or CurrentCell.RowIndex throws.
        If ComboConStock.Text = "No" Then
            ' Define_ConStock runs before the copy so its clearing step does not wipe the values
            ' copied from the grid.
            Define_ConStock()
            TxtCodigoArea.Text = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("CodArea", DGVBuscar.CurrentCell.RowIndex).Value) = True, "", DGVBuscar.Item("CodArea", DGVBuscar.CurrentCell.RowIndex).Value)
            TxtNombreArea.Text = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("NomArea", DGVBuscar.CurrentCell.RowIndex).Value) = True, "", DGVBuscar.Item("NomArea", DGVBuscar.CurrentCell.RowIndex).Value)
            TxtPartida.Text = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("CodPartida", DGVBuscar.CurrentCell.RowIndex).Value) = True, "", DGVBuscar.Item("CodPartida", DGVBuscar.CurrentCell.RowIndex).Value)
            TxtNombrePartida.Text = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("NomPartida", DGVBuscar.CurrentCell.RowIndex).Value) = True, "", DGVBuscar.Item("NomPartida", DGVBuscar.CurrentCell.RowIndex).Value)
        Else
            Define_ConStock()
            limpiarAreaPartida()
        End If
        ' Running it again after the branch leaves the copied area and item intact for "No" (only
        ' the warehouse is cleared) and clears the area fields again for "Si".
        Define_ConStock()
    End Sub

    Private Sub ComboConStock_ValueMemberChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConStock.ValueMemberChanged

    End Sub

    Private Sub ComboConStock_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConStock.VisibleChanged

    End Sub

    Private Sub btncalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalc.Click
        Try
            ' Starts the operating system calculator as a separate process; any failure to launch
            ' shows a fixed message.
            Dim fecalc As New Process
            fecalc.StartInfo.FileName = "calc.exe"
            fecalc.StartInfo.Arguments = ""
            fecalc.Start()

        Catch ex As Exception
            MsgBox("No es Posible abrir Calculadora del Sistema Operativo")
        End Try
    End Sub

    Private Sub ComboBienServ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBienServ.SelectedIndexChanged
        ' A service outside Peru disables the tax type and selects index 2, which needs the list
        ' to already hold at least three items; every other case rebuilds the three choices and
        ' selects "Gravado".
        If ComboBienServ.SelectedItem.ToString = "Servicio" Then
            If VELTEVIK_Pais.ToUpper = "PERU" Then
                ComboTipo.Items.Clear()
                ComboTipo.Items.Add("Gravado")
                ComboTipo.Items.Add("Exonerado")
                ComboTipo.Items.Add("Inafecto")
                ComboTipo.SelectedIndex = 0
                ComboTipo.Enabled = True
            Else
                ComboTipo.Enabled = False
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

    Private Sub ButtonAyudaClaseB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClaseB.Click
        Dim f As New FormERecursosClase
        ' Code and name are reset first so a cancelled pick blanks both fields.
        VELTEVIK_varstr1 = "" : VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtClaseB.Text = VELTEVIK_varstr1
        TxtNombreClaseB.Text = VELTEVIK_varstr2
    End Sub

    Private Sub TxtNombreClaseB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNombreClaseB.TextChanged

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The form's own name is passed as the key so the help form can show this screen's help;
        ' Show keeps it non-modal.
        VELTEVIK_LlaveActual = "FormBCompraOCRecursosMultDoc"
        f.Show()
    End Sub

    ''' <summary>
    ''' The picker returns the sales note id in VELTEVIK_varnum1, its number in VELTEVIK_varnum2 and its
    ''' description in VELTEVIK_varstr3. All three are reset first, so a cancelled pick yields zeros and
    ''' blank.
    ''' </summary>
    Private Sub ButtonAyudaNotaVenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaNotaVenta.Click
        Dim f As New FormVNotaVentaB
        VELTEVIK_varnum1 = 0 : VELTEVIK_varnum2 = 0 : VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual = "" : VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtNumNV.Text = VELTEVIK_varnum2
        TxtDescripcionOC.Text = VELTEVIK_varstr3
        txtIdNV.Text = VELTEVIK_varnum1

    End Sub

    Private Sub Define_ConStock()
        ' "Si" means stock from a warehouse, "No" means charge to an area/item or cost-control
        ' panel, and any other value disables both pickers without changing panel visibility.
        If ComboConStock.Text = "Si" Then
            PnBodega.Visible = True
            PnAreaPartida.Visible = False
            PnCCostos.Visible = False
            ButtonAyudaAreaPartida.Enabled = False
            ButtonAyudaBodega.Enabled = True
        ElseIf ComboConStock.Text = "No" Then
            ButtonAyudaAreaPartida.Enabled = True
            ButtonAyudaBodega.Enabled = False
            PnBodega.Visible = False
            activa_panel()
        Else
            ButtonAyudaAreaPartida.Enabled = False
            ButtonAyudaBodega.Enabled = False
        End If
        ' Whichever side is disabled has its fields cleared: a disabled area picker clears area,
        ' item, names and detail id (set to 0); otherwise only the warehouse is cleared.
        If ButtonAyudaAreaPartida.Enabled = False Then
            TxtCodigoArea.Text = "" : TxtPartida.Text = "" : TxtNombreArea.Text = "" : TxtNombrePartida.Text = "" : TxtIdDet.Text = 0
        Else
            TxtBodega.text = ""
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IsNumeric(Txttotalprov.Text) Or Not IsNumeric(TxtDescDet.Text) Or Not IsNumeric(TxtPrecioMoneda.Text) Then
            MsgBox("Debe Completar Datos")
        Else
            ' Back-computes quantity from the supplier total by undoing the discount and dividing
            ' by the local price, e.g. total 90, discount 10, price 5, rate 2 gives 90 / 0.9 / 10
            ' = "10.00000"; the subtotal becomes the entered total.
            TxtCantidad.Text = (CDbl(Txttotalprov.Text) / (1 - CDbl(TxtDescDet.Text) / 100) / (CDbl(TxtPrecioMoneda.Text) * CDbl(TxtCambio.Text))).ToString("N5")
            TxtSubTot.Text = CDbl(Txttotalprov.Text)
        End If
    End Sub

    Private Sub activa_panel()
        Dim cmm As SqlCommand
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        cmm = New SqlCommand()
        cmm.CommandText = String.Format("exec TORVEREX_mobras_Editar @cliente,@empresa,@obra")
        cmm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmm.Parameters.AddWithValue("@obra", VELTEVIK_Obra)
        cmm.Connection = Conn
        dr = cmm.ExecuteReader()
        If dr.Read() Then
            ' A null ControlCostosNV counts as "No"; "Si" shows the cost-control panel, anything
            ' else the area/item panel, and a missing work row shows neither.
            If IIf(System.DBNull.Value.Equals(dr.Item("ControlCostosNV")) = True, "No", dr.Item("ControlCostosNV")) = "Si" Then
                PnCCostos.Visible = True
            Else
                PnAreaPartida.Visible = True
            End If
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub TxtNumNV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNumNV.LostFocus
        ' Losing focus resolves the typed sales-note number into its id and description.
        CargaNotaVenta()
    End Sub

    Private Sub CargaNotaVenta()
        ' Blank or "0" clears all three sales-note fields instead of querying.
        If TxtNumNV.Text <> "" And TxtNumNV.Text <> "0" Then
            Dim cmm As SqlCommand
            Dim dr As SqlDataReader
            Abre_Coneccion(False)
            cmm = New SqlCommand()
            cmm.CommandText = String.Format("exec TORVEREX_VentaOCCabeza_buscar @cliente,@empresa,@obra,'01/01/2000',@hasta,'','','Pendiente','','',@numero,''")
            ' The search covers pending notes from 01/01/2000 to January 1 of next year, so any
            ' note dated this year or earlier can match.
            cmm.Parameters.AddWithValue("@hasta", "01/01/" & CStr(Date.Today.Year + 1))
            cmm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmm.Parameters.AddWithValue("@obra", VELTEVIK_Obra)
            cmm.Parameters.AddWithValue("@numero", TxtNumNV.Text)
            cmm.Connection = Conn
            dr = cmm.ExecuteReader()
            If dr.Read() Then
                txtIdNV.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdOCabeza")) = True, 0, dr.Item("IdOCabeza"))
                TxtNumNV.Text = IIf(System.DBNull.Value.Equals(dr.Item("NroOCObra")) = True, 0, dr.Item("NroOCObra"))
                TxtDescripcionOC.text = IIf(System.DBNull.Value.Equals(dr.Item("Descripcion")) = True, "", dr.Item("Descripcion"))
            Else
                ' On no match the number is set to 0, so the next focus loss takes the blank
                ' branch and clears it to "".
                MsgBox("Nota de venta no Existe")
                TxtNumNV.Text = 0
                TxtDescripcionOC.text = ""
                txtIdNV.text = ""
            End If
            dr.Close()
            Cierra_Coneccion()
        Else
            TxtNumNV.Text = ""
            TxtDescripcionOC.Text = ""
            txtIdNV.Text = ""
        End If
    End Sub
End Class
