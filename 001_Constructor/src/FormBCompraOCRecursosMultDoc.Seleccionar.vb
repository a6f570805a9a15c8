' Lets the user pick one purchase-order detail row from the DGVBuscar grid, copy its values into
' the entry fields and save it against the document header in TxtIdCabeza. Inicia_campos resets
' the inputs and sets country-specific options. Llena_Cabeza fills the shared zTipoDoc and
' zClaseDoc used later. Seleccionar loads the chosen row and enables PanelGrabar.
' ButtonGrabar_Click validates the entry, saves it, disables the panel again and refreshes the
' grid. Option Compare Text makes every "=" and "<>" string comparison in this file
' case-insensitive, including country names and the "Si"/"No" stock values.
Option Compare Text

Partial Public Class FormBCompraOCRecursosMultDoc
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Resets the entry area before any row is chosen. The save panel stays disabled until
    ''' Seleccionar enables it.
    ''' </summary>
    Private Sub Inicia_campos()

        Me.PanelBienServ.Visible = False

        Me.ComboBienServ.Items.Clear()
        Me.ComboBienServ.Items.Add("Bien")
        Me.ComboBienServ.Items.Add("Servicio")
        Me.ComboBienServ.SelectedIndex = 0

        ' "Combustibles" and "Importaciones" are added after SelectedIndex is set to 0, so "Bien"
        ' remains the default selection.
        If VELTEVIK_Pais = "Guatemala" Then
            Me.ComboBienServ.Items.Add("Combustibles")
            Me.ComboBienServ.Items.Add("Importaciones")
        End If

        ' Guatemala hides the tax-type combo entirely. Other countries get three fixed options
        ' with the first one selected.
        If VELTEVIK_Pais = "Guatemala" Then
            ComboTipo.Visible = False
            Label78.Visible = False
        Else
            Me.ComboTipo.Items.Clear()
            Me.ComboTipo.Items.Add("Gravado")
            Me.ComboTipo.Items.Add("Exonerado")
            Me.ComboTipo.Items.Add("Inafecto")
            Me.ComboTipo.SelectedIndex = 0
        End If


        Me.PanelGrabar.Enabled = False

        Me.TxtNombreB.Text = ""
        Me.TxtIdRecB.Text = ""
        Me.TxtClaseB.Text = ""
        Me.TxtNombreClaseB.Text = ""
        ' Numeric 0 is converted implicitly and shows as "0".
        Me.TxtNroOCObraB.Text = 0
        Me.TxtNumNV.Text = ""
        Me.TxtDescripcionOC.Text = ""
        Me.txtIdNV.Text = ""

        LblImp1.Text = VELTEVIK_Alias_IVA
        LblImp2.Text = VELTEVIK_Alias_IVA
        LblImp3.Text = VELTEVIK_Alias_IVA

        Me.TxtPrecioMonedaImp.Text = 0
        Me.TxtSubTotalImp.Text = 0


        Me.ComboConStock.Items.Clear()
        Me.ComboConStock.Items.Add("Si")
        Me.ComboConStock.Items.Add("No")
        Me.ComboConStock.SelectedIndex = 0

        Me.PnAreaPartida.Visible = False
        Me.PnCCostos.Visible = False
        Me.PnBodega.Visible = False

        ' Runs after ComboConStock has been reset to "Si" and the area, cost-centre and warehouse
        ' panels are hidden, so it starts from that default state.
        Define_ConStock()

        ' Configuracion seleccion
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' With single full-row selection, the row of CurrentCell is the only row Seleccionar
        ' reads.
        DGVBuscar.MultiSelect = False

        Me.ButtonSeleccionar.Visible = True

        If VELTEVIK_Pais.ToUpper = "ECUADOR" Or VELTEVIK_Pais.ToUpper = "PERU" Or VELTEVIK_Pais.ToUpper = "GUATEMALA" Then Me.PanelBienServ.Visible = True
        If VELTEVIK_Pais.ToUpper = "PERU" Then Me.Label25.Text = "Almacén"

    End Sub

    ''' <summary>
    ''' Makes two lookups on one connection. The header row for TxtIdCabeza gives zTipoDoc,
    ''' zClaseDoc and a project code (Val gives 0 for non-numeric text). That project code is then
    ''' used to read zCResultado. A missing row shows a message but the method still continues.
    ''' </summary>
    Private Sub Llena_Cabeza()

        Abre_Coneccion(False)

        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_compdoccabeza_editar @Cliente, @Empresa, @IdCabeza")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@IdCabeza", Val(Me.TxtIdCabeza.Text))
        cmd.CommandTimeout = 15000 : cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

        Dim zRefObra As String


        If dr.Read() Then
            zTipoDoc = IIf(IsDBNull(dr("TipoDoc")), "", dr("TipoDoc"))
            zClaseDoc = IIf(IsDBNull(dr("ClaseDoc")), "", dr("ClaseDoc"))

            zRefObra = IIf(IsDBNull(dr("Obra")), "", dr("Obra"))

        Else
            MsgBox("Error. No encontro Datos del documento.")
        End If
        ' The reader is closed first because, by default, a connection allows only one open
        ' DataReader and the next command reuses Conn.
        dr.Close()

        cmd = New SqlClient.SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Obra", If(zRefObra, ""))
        cmd.CommandTimeout = 15000 : cmd.Connection = Conn
        dr = cmd.ExecuteReader

        If dr.Read() Then
            zCResultado = IIf(IsDBNull(dr("CResultado")), "", dr("CResultado"))
        Else
            MsgBox("Error. No encontro Datos del documento.")
        End If
        dr.Close()

        Cierra_Coneccion()

    End Sub


    'Seleccion
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    ''' <summary>
    ''' Unlike the button, a double-click also runs Define_ConStock after the row has been loaded.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Seleccionar()
        Define_ConStock()
    End Sub

    ''' <summary>
    ''' Copies the selected grid row into the detail fields, derives the local price and subtotal,
    ''' and then enables saving. Every path ends by zeroing TxtPrecioMonedaImp and calling Calcula,
    ''' except the currency-mismatch exit.
    ''' </summary>
    Private Sub Seleccionar()

        ' Runs before the row is read. objTipoDoc is later used to choose how the Chile subtotal
        ' is rounded.
        SetATipoDoc(dtParDoc, zTipoDoc, objTipoDoc)

        If IsNothing(DGVBuscar.CurrentCell) = False Then

            If DGVBuscar.CurrentCell.Selected Then

                ' The currency check happens before any field changes, so a mismatch leaves the
                ' form untouched and skips the Calcula call at the end.
                If zmoneda <> DGVBuscar.Item("Moneda", DGVBuscar.CurrentCell.RowIndex).Value Then
                    MsgBox("Atencion. Monedas indicada en Documento No Corresponde al de OC.") : Exit Sub
                End If

                limpiarAreaPartida()

                Me.TxtIdGuia.Text = DGVBuscar.Item("IdODetalle", DGVBuscar.CurrentCell.RowIndex).Value
                Me.TxtIdRec.Text = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                Me.TxtNombre.Text = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                Me.TxtUnidad.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                Me.TxtUniEmbalaje.Text = DGVBuscar.Item("UniEmbalaje", DGVBuscar.CurrentCell.RowIndex).Value

                Me.TxtFactor.Text = DGVBuscar.Item("Factor", DGVBuscar.CurrentCell.RowIndex).Value
                Me.TxtCantidad.Text = DGVBuscar.Item("CantSaldo", DGVBuscar.CurrentCell.RowIndex).Value
                Me.TxtNotas.Text = DGVBuscar.Item("Notas", DGVBuscar.CurrentCell.RowIndex).Value

                Me.ComboConStock.Text = DGVBuscar.Item("ConStock", DGVBuscar.CurrentCell.RowIndex).Value

                ' Area and partida come from the row only for non-stock items. DBNull values
                ' become "".
                If Me.ComboConStock.Text = "No" Then
                    Me.PnBodega.Visible = False

                    Me.TxtCodigoArea.Text = IIf(IsDBNull(DGVBuscar.Item("CodArea", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("CodArea", DGVBuscar.CurrentCell.RowIndex).Value)
                    Me.TxtNombreArea.Text = IIf(IsDBNull(DGVBuscar.Item("NomArea", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("NomArea", DGVBuscar.CurrentCell.RowIndex).Value)
                    Me.TxtPartida.Text = IIf(IsDBNull(DGVBuscar.Item("CodPartida", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("CodPartida", DGVBuscar.CurrentCell.RowIndex).Value)
                    Me.TxtNombrePartida.Text = IIf(IsDBNull(DGVBuscar.Item("NomPartida", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("NomPartida", DGVBuscar.CurrentCell.RowIndex).Value)
                End If

                If VELTEVIK_Pais.ToUpper.ToString = "GUATEMALA" Then
                    ' In Guatemala with the first document class, an empty BienServ defaults to
                    ' "Bien". In every other case it stays empty, and the save step rejects an
                    ' empty value for Ecuador, Peru and Guatemala.
                    If Me.zClaseDoc = aClaseDoc(0) Then
                        Me.ComboBienServ.Text = IIf(DGVBuscar.Item("BienServ", DGVBuscar.CurrentCell.RowIndex).Value.ToString = "", "Bien", DGVBuscar.Item("BienServ", DGVBuscar.CurrentCell.RowIndex).Value)
                    Else
                        Me.ComboBienServ.Text = IIf(DGVBuscar.Item("BienServ", DGVBuscar.CurrentCell.RowIndex).Value.ToString = "", "", DGVBuscar.Item("BienServ", DGVBuscar.CurrentCell.RowIndex).Value)
                    End If
                Else
                    Me.ComboBienServ.Text = IIf(DGVBuscar.Item("BienServ", DGVBuscar.CurrentCell.RowIndex).Value.ToString = "", "", DGVBuscar.Item("BienServ", DGVBuscar.CurrentCell.RowIndex).Value)
                End If

                Me.ComboTipo.Text = IIf(DGVBuscar.Item("TipoBienServ", DGVBuscar.CurrentCell.RowIndex).Value.ToString = "", "", DGVBuscar.Item("TipoBienServ", DGVBuscar.CurrentCell.RowIndex).Value)

                ' The tax type can be edited for services only in Peru. For goods, the combo's
                ' enabled state is left unchanged.
                If Me.ComboBienServ.Text.ToUpper.ToString = "SERVICIO" Then
                    If VELTEVIK_Pais.ToUpper = "PERU" Then
                        Me.ComboTipo.Enabled = True
                    Else
                        Me.ComboTipo.Enabled = False
                    End If
                End If

                ' The warehouse comes from the current project's default rather than from the grid
                ' row.
                Me.TxtBodega.Text = Lee_Obras(VELTEVIK_Obra, "BodegaPredet")

                Me.TxtPrecioMoneda.Text = DGVBuscar.Item("Precio", DGVBuscar.CurrentCell.RowIndex).Value

                ' Converts the order-currency price to local currency. For example, Precio 12.5
                ' with TxtCambio 800 gives 10000.
                Me.TxtPrecio.Text = DGVBuscar.Item("Precio", DGVBuscar.CurrentCell.RowIndex).Value * CDbl(Me.TxtCambio.Text)

                Me.TxtDescDet.Text = DGVBuscar.Item("DescDet", DGVBuscar.CurrentCell.RowIndex).Value
                ' Computes quantity × price × (1 − discount/100) from the unformatted texts. For
                ' example, 4 × 10000 with a 5% discount gives 40000 − 2000 = 38000.
                Me.TxtSubTot.Text = CDbl(Me.TxtCantidad.Text) * CDbl(Me.TxtPrecio.Text) - CDbl(Me.TxtCantidad.Text) * CDbl(Me.TxtPrecio.Text) * CDbl(Me.TxtDescDet.Text) / 100

                KeyBuscar = DGVBuscar.Item("IdODetalle", DGVBuscar.CurrentCell.RowIndex).Value

                Me.PanelGrabar.Enabled = True

                ' Formatting is done only after the subtotal is computed. The N formats add group
                ' separators, which CDbl parses back under the current culture.
                Me.TxtCantidad.Text = CDbl(Me.TxtCantidad.Text).ToString("N5")

                Me.TxtPrecioMoneda.Text = CDbl(Me.TxtPrecioMoneda.Text).ToString("N4")

                Me.TxtPrecio.Text = CDbl(Me.TxtPrecio.Text).ToString("N4")
                Me.TxtDescDet.Text = CDbl(Me.TxtDescDet.Text).ToString("N4")

                If VELTEVIK_Pais.ToUpper.ToString = "CHILE" Then
                    ' In Chile, a document that is a guide in the LCG book shows the subtotal with
                    ' 2 decimals. All other cases use 4.
                    Me.TxtSubTot.Text = IIf(objTipoDoc.ZEsGuia = "Si" And objTipoDoc.ZLibro = "LCG", CDbl(Me.TxtSubTot.Text).ToString("N2"), CDbl(Me.TxtSubTot.Text).ToString("N4"))
                Else
                    Me.TxtSubTot.Text = CDbl(Me.TxtSubTot.Text).ToString("N4")
                End If

            Else
                MsgBox("Debe seleccionar Recurso.")
            End If

        Else
            MsgBox("Debe seleccionar Recurso.")
        End If

        ' Also runs when no row is selected, so the import price is reset and totals are
        ' recalculated either way.
        Me.TxtPrecioMonedaImp.Text = 0
        Calcula()

    End Sub
    ''' <summary>
    ''' Validates in order: packing factor, warehouse, area/partida, sales note, quantity, price and
    ''' Bien/Servicio. The first failure shows a message and stops. Only then does it verify amounts
    ''' and save.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' A packing unit that differs from the base unit must have a factor other than 1. Unit
        ' text is compared case-insensitively.
        If Me.TxtUnidad.Text <> Me.TxtUniEmbalaje.Text And CDbl(Me.TxtFactor.Text) = 1 Then
            MsgBox("Debe revizar Factor de conversion de Unidad de embalaje. Si esta es distinta de Unidad minima, Factor no puede ser igual a 1")
            Exit Sub
        End If

        If Me.TxtBodega.Text = "" And Me.ComboConStock.Text = "Si" Then
            MsgBox("Debe especificar bodega.") : Exit Sub
        End If

        If Me.PnAreaPartida.Visible = True Then
            ' Area and partida are required only when that panel is shown and the item is not
            ' stocked.
            If (Me.TxtCodigoArea.Text = "" Or Me.TxtPartida.Text = "") And Me.ComboConStock.Text = "No" Then
                MsgBox("Debe especificar Area y Partida.") : Exit Sub
            End If
        End If

        If Me.PnCCostos.Visible = True Then
            If Me.TxtNumNV.Text = "" And Me.ComboConStock.Text = "No" Then
                MsgBox("Debe especificar Nota de venta.") : Exit Sub
            End If
        End If

        ' OrElse ensures CDbl never parses an empty quantity or price.
        If Me.TxtCantidad.Text.Trim = "" OrElse CDbl(Me.TxtCantidad.Text.Trim) = 0 Then
            MessageBox.Show("Debe indicar una Cantidad") : Exit Sub
        ElseIf Me.TxtPrecioMoneda.Text.Trim = "" OrElse CDbl(Me.TxtPrecioMoneda.Text.Trim) = 0 Then
            MessageBox.Show("Debe indicar un Precio") : Exit Sub
        End If


        If VELTEVIK_Pais.ToUpper = "ECUADOR" Or VELTEVIK_Pais.ToUpper = "PERU" Or VELTEVIK_Pais.ToUpper = "GUATEMALA" Then
            If Me.ComboBienServ.Text = "" Then MsgBox("Debe especificar un Bien/Servicio") : Exit Sub
        End If

        If CDbl(Me.TxtCantidad.Text) <> 0 Then

            ' Verifica_Montos can cancel the save before anything is written.
            If Verifica_Montos() = False Then Exit Sub

            Grabar()

            ' Runs after Grabar, using the same header id. The order-detail status update follows,
            ' keyed by the detail id that Seleccionar put in TxtIdGuia.
            Graba_DocumentoCuentas(Val(Me.TxtIdCabeza.Text))

            Actualiza_Estados("O.Compra", Val(Me.TxtIdGuia.Text))

            ' Saving is locked again, so another save needs a fresh selection, and Buscar then
            ' reloads the grid.
            Me.PanelGrabar.Enabled = False

            Buscar()
        Else
            MsgBox("Debe especificar cantidad.") : Exit Sub
        End If

    End Sub

End Class
