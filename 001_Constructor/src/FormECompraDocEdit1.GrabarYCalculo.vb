' Edits a single document detail line: quantity, prices, discount, tax, warehouse or area and
' partida, and the accounts. Help buttons open modal pickers that pass values back through the
' shared VELTEVIK_ globals. Calcula rebuilds the derived amounts from the text boxes when a field
' loses focus, and Grabar sends every field to a stored procedure. Calcula and several help
' buttons first refresh objTipoDoc through SetATipoDoc, whose ZLibro, ZEsGuia and ZOperacion
' values pick rounding and filters. Option Compare Text makes every string "=" in this file
' case-insensitive, so "si" matches "Si".
Option Compare Text

Imports System.Data.SqlClient


Partial Public Class FormECompraDocEdit1
    Inherits Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Builds the stored-procedure call straight from the displayed text, so subtotal, price and
    ''' total cost go out exactly as Calcula last formatted them. Val turns non-numeric id text into
    ''' 0, while CDbl throws on blank or non-numeric amounts. That exception is raised before the
    ''' procedure runs, so nothing is saved and the Catch shows the exception text.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion(False)
            Dim cm_Grabar As New SqlCommand("TORVEREX_compdocdetalle_Grabar", Conn)
            cm_Grabar.CommandType = CommandType.StoredProcedure
            Dim par1 As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
            par1.Value = Val(TxtIdDetalle.Text)
            cm_Grabar.Parameters.Add(par1)
            Dim par2 As New SqlParameter("@idcabeza", SqlDbType.BigInt)
            ' The header key comes from the shared MOD_LlaveActual2 value, not from a control on
            ' this form.
            par2.Value = MOD_LlaveActual2
            cm_Grabar.Parameters.Add(par2)
            Dim par3 As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            par3.Value = TxtIdRec.Text
            cm_Grabar.Parameters.Add(par3)
            Dim par4 As New SqlParameter("@idguia", SqlDbType.BigInt)
            par4.Value = Val(TxtIdGuia.Text)
            cm_Grabar.Parameters.Add(par4)
            Dim par5 As New SqlParameter("@nombre", SqlDbType.VarChar, 50)
            par5.Value = TxtNombre.Text
            cm_Grabar.Parameters.Add(par5)
            Dim par6 As New SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            par6.Value = TxtUniEmbalaje.Text
            cm_Grabar.Parameters.Add(par6)
            Dim par7 As New SqlParameter("@factor", SqlDbType.Money)
            par7.Value = CDbl(TxtFactor.Text)
            cm_Grabar.Parameters.Add(par7)
            Dim par8 As New SqlParameter("@cantidad", SqlDbType.Float)
            par8.Value = CDbl(TxtCantidad.Text)
            cm_Grabar.Parameters.Add(par8)
            Dim par9 As New SqlParameter("@preciomoneda", SqlDbType.Money)
            par9.Value = CDbl(TxtPrecioMoneda.Text)
            cm_Grabar.Parameters.Add(par9)
            Dim par10 As New SqlParameter("@precio", SqlDbType.Money)
            par10.Value = CDbl(TxtPrecio.Text)
            cm_Grabar.Parameters.Add(par10)
            Dim par11 As New SqlParameter("@descdet", SqlDbType.Money)
            par11.Value = CDbl(TxtDescDet.Text)
            cm_Grabar.Parameters.Add(par11)
            Dim par12 As New SqlParameter("@subtot", SqlDbType.Money)
            ' Grabar does not call SetATipoDoc itself, so this choice reads whatever objTipoDoc
            ' was last loaded by Calcula or a help button.
            If VELTEVIK_Pais = "Chile" Then
                ' In Chile the subtotal goes out as a whole number unless the document is an LCG
                ' guide. CLng rounds half to even, so 10.5 is sent as 10 and 11.5 as 12.
                par12.Value = IIf(objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si", CDbl(TxtSubTot.Text), CLng(TxtSubTot.Text))
            Else
                par12.Value = CDbl(TxtSubTot.Text)
            End If
            cm_Grabar.Parameters.Add(par12)
            Dim par13 As New SqlParameter("@notas", SqlDbType.VarChar, 60)
            par13.Value = TxtNotas.Text
            cm_Grabar.Parameters.Add(par13)
            Dim par14 As New SqlParameter("@constock", SqlDbType.VarChar, 2)
            par14.Value = ComboConStock.Text
            cm_Grabar.Parameters.Add(par14)
            Dim par15 As New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            par15.Value = TxtCodigoArea.Text
            cm_Grabar.Parameters.Add(par15)
            Dim par16 As New SqlParameter("@partida", SqlDbType.VarChar, 15)
            par16.Value = TxtPartida.Text
            cm_Grabar.Parameters.Add(par16)
            Dim par17 As New SqlParameter("@iddet", SqlDbType.BigInt)
            par17.Value = Val(TxtIdDet.Text)
            cm_Grabar.Parameters.Add(par17)
            Dim par18 As New SqlParameter("@lineaexenta", SqlDbType.VarChar, 2)
            par18.Value = ComboLineaExenta.Text
            cm_Grabar.Parameters.Add(par18)
            Dim par181 As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            par181.Value = TxtCResultado.Text
            cm_Grabar.Parameters.Add(par181)
            Dim par182 As New SqlParameter("@cuentacontable", SqlDbType.VarChar, 20)
            par182.Value = TxtCuentaContable.Text
            cm_Grabar.Parameters.Add(par182)
            Dim par19 As New SqlParameter("@impuestotipo", SqlDbType.VarChar, 10)
            par19.Value = TxtImpuestoTipo.Text
            cm_Grabar.Parameters.Add(par19)
            Dim par20 As New SqlParameter("@impuestorecupera", SqlDbType.VarChar, 2)
            par20.Value = ComboImpuestoRecupera.Text
            cm_Grabar.Parameters.Add(par20)
            Dim par21 As New SqlParameter("@impuestoporc", SqlDbType.Money)
            par21.Value = CDbl(TxtImpuestoPorc.Text)
            cm_Grabar.Parameters.Add(par21)
            Dim par22 As New SqlParameter("@impuestovalor", SqlDbType.Money)
            ' In Chile the tax value is rounded to a whole number unless the document is an LCG
            ' guide.
            If VELTEVIK_Pais = "Chile" Then
                par22.Value = IIf(objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si", CDbl(TxtImpuestoValor.Text), CLng(TxtImpuestoValor.Text))
            Else
                par22.Value = CDbl(TxtImpuestoValor.Text)
            End If
            cm_Grabar.Parameters.Add(par22)
            Dim par214 As New SqlParameter("@impuestocuenta", SqlDbType.VarChar, 20)
            par214.Value = TxtImpuestoCuenta.Text
            cm_Grabar.Parameters.Add(par214)
            Dim par23 As New SqlParameter("@totalcosto", SqlDbType.Money)
            par23.Value = CDbl(TxtTotalCosto.Text)
            cm_Grabar.Parameters.Add(par23)
            Dim par24 As New SqlParameter("@bodega", SqlDbType.VarChar, 20)
            par24.Value = TxtBodega.Text
            cm_Grabar.Parameters.Add(par24)
            Dim par25 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            par25.Value = wtipodoc
            cm_Grabar.Parameters.Add(par25)

            Dim par26 As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            par26.Value = wclasedoc
            cm_Grabar.Parameters.Add(par26)


            ' @IdNVenta is added only while PnCCostos is visible; otherwise the call omits it. The
            ' text is assigned as a string and converted to BigInt when the command runs, so
            ' non-numeric text fails at execution.
            If PnCCostos.Visible = True Then
                Dim par27 As New SqlParameter("@IdNVenta", SqlDbType.BigInt)
                par27.Value = txtIdNV.Text
                cm_Grabar.Parameters.Add(par27)
            End If

            ' This parameter has output direction, so no value is sent for it.
            Dim par28 As New SqlParameter("@IdDetalleAct", SqlDbType.BigInt)
            par28.Direction = ParameterDirection.Output

            cm_Grabar.Parameters.Add(par28)

            ' @BienServ is likewise omitted from the call whenever PanelBienServicio is hidden.
            If PanelBienServicio.Visible = True Then
                Dim par29 As New SqlParameter("@BienServ", SqlDbType.VarChar, 20)
                par29.Value = ComboBienServ.Text
                cm_Grabar.Parameters.Add(par29)
            End If

            ' The procedure runs here, and the connection is closed before the form decides
            ' whether to close.
            cm_Grabar.ExecuteReader()
            Cierra_Coneccion()

            ' For any class other than aClaseDoc(1), (2), (4), (5) and (6) the form closes after
            ' saving. For those five it stays open, reports success and calls Cual_buscar.
            If xclasedoc <> aClaseDoc(1) And xclasedoc <> aClaseDoc(6) And _
         xclasedoc <> aClaseDoc(2) And xclasedoc <> aClaseDoc(4) And xclasedoc <> aClaseDoc(5) Then
                Me.Close()
            Else
                MsgBox("Grabado Exitosamente")
                Cual_buscar()

            End If


        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Only ButtonGrabar is disabled when Valida_Usuario("E3", 3) returns False; the rest of the
    ''' form stays editable.
    ''' </summary>
    Private Sub Inicia_Usuario()
        If Valida_Usuario("E3", 3) = False Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Help buttons share one pattern: clear the VELTEVIK_ globals, set a key and the action
    ''' "Seleccionar", show the picker modally, then copy the globals into the fields. Because the
    ''' globals are cleared first, a picker that leaves them untouched writes blank text and zeros.
    ''' Here the key is the resource id, and Calcula reruns so the new factor updates the minimum
    ''' quantity and price.
    ''' </summary>
    Private Sub ButtonAyudaUniEmbalaje_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click
        Dim fb As New FormBUniEmbalaje()
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = TxtIdRec.Text
        VELTEVIK_AccionActual = "Seleccionar"

        fb.ShowDialog()

        TxtUniEmbalaje.Text = VELTEVIK_varstr1
        TxtFactor.Text = VELTEVIK_varnum1
        Calcula()

    End Sub

    Private Sub ButtonAyudaRecurso1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso1.Click
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)
        Dim fb As New FormBComprasOCRecursos()
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_varstr5 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varnum3 = 0
        VELTEVIK_varnum4 = 0
        VELTEVIK_varnum5 = 0
        VELTEVIK_varnum6 = 0
        VELTEVIK_LlaveActual = widper
        VELTEVIK_LlaveActual2 = ""
        If (objTipoDoc.ZLibro = "LC" And objTipoDoc.ZOperacion = "R") Or objTipoDoc.ZLibro = "LCX" Then
            VELTEVIK_LlaveActual3 = "Todos"
        Else
            VELTEVIK_LlaveActual3 = "Pendientes"
        End If
        VELTEVIK_AccionActual = "Seleccionar"

        fb.ShowDialog()

        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtUnidad.Text = VELTEVIK_varstr3
        TxtUniEmbalaje.Text = VELTEVIK_varstr4
        TxtFactor.Text = VELTEVIK_varnum4
        TxtIdGuia.Text = VELTEVIK_varnum1
        TxtNroGuia.Text = VELTEVIK_varnum5
        TxtCantidad.Text = VELTEVIK_varnum2.ToString("N5")
        TxtPrecioMoneda.Text = VELTEVIK_varnum3.ToString("N2")
        TxtDescDet.Text = VELTEVIK_varnum6.ToString("N2")
        TxtNotas.Text = VELTEVIK_varstr5
        Calcula()

    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        Calcula()

    End Sub

    ''' <summary>
    ''' Zeroing the tax-inclusive price makes Calcula take its first branch and rebuild that price
    ''' from the edited one, instead of overwriting the edit from the old inclusive value.
    ''' </summary>
    Private Sub TxtPrecioMoneda_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioMoneda.LostFocus
        'DONDE CAMBIO POR EL IVA
        TxtPrecioMonedaImp.Text = 0
        Calcula()

    End Sub

    Private Sub TxtDescDet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDescDet.LostFocus
        Calcula()

    End Sub

    ''' <summary>
    ''' A nonzero inclusive price entered here makes Calcula derive TxtPrecioMoneda from it.
    ''' </summary>
    Private Sub TxtPrecioMonedaImp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioMonedaImp.LostFocus
        Calcula()

    End Sub
    ''' <summary>
    ''' Works in order: currency price pairing, quantity, local price, subtotal, minimum quantity
    ''' and price, total cost and inclusive subtotal. Each step reads the previous results back from
    ''' formatted text. A blank quantity or inclusive price becomes 0, but any other blank or
    ''' non-numeric field throws, shows the exception and leaves later fields unchanged.
    ''' </summary>
    Private Sub Calcula()
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)
        Try
            If TxtCantidad.Text.Trim = "" Then TxtCantidad.Text = 0
            If TxtPrecioMonedaImp.Text.Trim = "" Then TxtPrecioMonedaImp.Text = 0
            ' A zero inclusive price marks TxtPrecioMoneda as the source and fills the inclusive
            ' field (mode 1). Any nonzero inclusive price is the source instead and overwrites
            ' TxtPrecioMoneda (mode 2).
            If CDbl(TxtPrecioMonedaImp.Text) = 0 Then
                TxtPrecioMonedaImp.Text = MontoConIGV(TxtPrecioMoneda.Text, 0, 1, 0)
            Else
                TxtPrecioMoneda.Text = MontoConIGV(TxtPrecioMonedaImp.Text, 0, 2, 0)
            End If

            ' For aClaseDoc(3) the quantity is forced to 0, and TxtPrecio and TxtSubTot keep their
            ' previous values for the steps below.
            If wclasedoc = aClaseDoc(3) Then
                TxtCantidad.Text = 0
            Else
                TxtCantidad.Text = (CDbl(TxtCantidad.Text)).ToString("N5")

                ' Local price is the currency price times wcambio. Subtotal is quantity × price
                ' less the discount percent, the same formula in either branch. For example, 10 ×
                ' 1,500 with a 5% discount gives 15,000 − 750 = 14,250.00.
                TxtPrecio.Text = (CDbl(TxtPrecioMoneda.Text) * wcambio).ToString("N2")

                If objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si" Then
                    TxtSubTot.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) - CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100).ToString("N2")
                Else
                    TxtSubTot.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) - CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100).ToString("N2")
                End If
            End If
            ' Scales by the packing factor: 10 packs with factor 12 give 120.00 units, and a price
            ' of 1,500 gives 125.00 per unit. Both operands are Double, so a zero factor yields an
            ' infinite value rather than an exception.
            TxtCantMinima.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtFactor.Text)).ToString("N2")
            TxtPrecMinimo.Text = (CDbl(TxtPrecio.Text) / CDbl(TxtFactor.Text)).ToString("N2")
            ' Tax joins the cost only when ImpuestoRecupera is not "Si". A subtotal of 14,250 with
            ' tax 2,707.50 gives 16,957.50, or just 14,250 when the tax is recoverable. This
            ' result is stored without N2 formatting.
            TxtTotalCosto.Text = CDbl(TxtSubTot.Text) + IIf(ComboImpuestoRecupera.Text = "Si", 0, CDbl(TxtImpuestoValor.Text))
            TxtSubTotalImp.Text = MontoConIGV(TxtSubTot.Text, 0, 1, 0).ToString("N2")


        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Takes the tax type, recoverable flag, percent and account from FormBImpEspecifico, and
    ''' computes the tax value from the subtotal already on screen. Total cost is not refreshed
    ''' here, only on the next Calcula.
    ''' </summary>
    Private Sub ButtonAyudaImpuesto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpuesto.Click
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)
        Dim fb As New FormBImpEspecifico()
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_AccionActual = "Seleccionar"

        fb.ShowDialog()

        TxtImpuestoTipo.Text = VELTEVIK_varstr1
        ComboImpuestoRecupera.Text = VELTEVIK_varstr2
        TxtImpuestoPorc.Text = VELTEVIK_varnum1.ToString("N2")
        If objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si" Then
            ' Tax value = percent × subtotal / 100. For example, 19% of 14,250 gives 2,707.50.
            ' Outside LCG guides the subtotal is first rounded to an integer by CLng.
            TxtImpuestoValor.Text = (CDbl(TxtImpuestoPorc.Text) * CDbl(TxtSubTot.Text) / 100).ToString("N2")
        Else
            TxtImpuestoValor.Text = (CDbl(TxtImpuestoPorc.Text) * CLng(TxtSubTot.Text) / 100).ToString("N2")
        End If
        TxtImpuestoCuenta.Text = VELTEVIK_varstr3

    End Sub

    ''' <summary>
    ''' This button and ButtonAyudaImpCuentaA both fill TxtImpuestoCuenta, from FormEPlanCuenta and
    ''' FormBCuentasContables respectively.
    ''' </summary>
    Private Sub ButtonAyudaImpCuenta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpCuenta.Click
        Dim fb As New FormEPlanCuenta()
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        fb.ShowDialog()

        TxtImpuestoCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaImpCuentaA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpCuentaA.Click
        Dim fb As New FormBCuentasContables()
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        fb.ShowDialog()

        TxtImpuestoCuenta.Text = VELTEVIK_varstr1
    End Sub


    ''' <summary>
    ''' First reads IdPptoTrabajo for the current client, company and obra, mapping a null to 0. If
    ''' no obra row exists, it shows a message and stops before the picker opens. That id then keys
    ''' the area and partida picker and the name lookups at the end.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim fb As New FormBAreaPartidaRec2()
        Dim wpres As Boolean
        Abre_Coneccion(False)
        Dim cmecatrib As New SqlCommand()
        cmecatrib.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        cmecatrib.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmecatrib.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmecatrib.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        cmecatrib.Connection = Conn
        Dim drecita As SqlDataReader = cmecatrib.ExecuteReader
        Dim wIdPpto As Long
        If (drecita.Read = True) Then
            wIdPpto = IIf(DBNull.Value.Equals(drecita.Item("IdPptoTrabajo")), 0, drecita.Item("IdPptoTrabajo"))
            drecita.Close()
            Cierra_Coneccion()
        Else
            drecita.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = wIdPpto
        VELTEVIK_AccionActual = "Seleccionar"
        fb.ShowDialog()

        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtPartida.Text = VELTEVIK_varstr2
        TxtIdDet.Text = VELTEVIK_varnum1


        ' Validates the chosen partida. "Cerrada", or an empty ASIGNACOSTO (from a null or from no
        ' row), clears area, partida and IdDet. Any other value defers to CHEQUEA_ESTADO_PARTIDAS,
        ' and a False result clears them the same way.
        Abre_Coneccion(False)
        Dim cmecatrib1 As New SqlCommand()
        Dim recMant As SqlDataReader
        cmecatrib1.CommandText = String.Format("exec TORVEREX_ChequeaPartida_Buscar @Cliente,@Empresa,@IdPpto,@Partida")
        cmecatrib1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmecatrib1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmecatrib1.Parameters.AddWithValue("@IdPpto", wIdPpto)
        cmecatrib1.Parameters.AddWithValue("@Partida", TxtPartida.Text)
        cmecatrib1.Connection = Conn
        recMant = cmecatrib1.ExecuteReader
        Dim ASIGNACOSTO As String
        If recMant.Read = True Then
            ASIGNACOSTO = IIf(DBNull.Value.Equals(recMant.Item("ASIGNACOSTO")), "", recMant.Item("ASIGNACOSTO"))

            recMant.Close()
            Cierra_Coneccion()
        Else
            ASIGNACOSTO = ""
            recMant.Close()
            Cierra_Coneccion()
        End If

        If ASIGNACOSTO = "Cerrada" Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0

        ElseIf ASIGNACOSTO = "" Then
            MsgBox("No se encuentra partida seleccionada. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0

        Else
            wpres = CHEQUEA_ESTADO_PARTIDAS(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, "")
            If wpres = False Then
                TxtCodigoArea.Text = ""
                TxtPartida.Text = ""
                TxtIdDet.Text = 0
            End If

        End If

        ' Names are refreshed even after the fields were cleared, so they always follow whatever
        ' area and IdDet remain.
        TxtNombreArea.Text = Nombre_de_Area(wIdPpto, TxtCodigoArea.Text)
        TxtNombrePartida.Text = Nombre_de_Partida(wIdPpto, TxtIdDet.Text)
    End Sub

    Private Sub ComboConStock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConStock.LostFocus
    End Sub

    ''' <summary>
    ''' Changing the stock choice re-applies the panel layout, which may clear the area and partida
    ''' fields.
    ''' </summary>
    Private Sub ComboConStock_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConStock.SelectedIndexChanged
        Define_Paneles()
    End Sub

    ''' <summary>
    ''' The panel rules skip aClaseDoc(1) entirely. For other classes, "Si" shows the warehouse
    ''' panel and clears the area and partida values, so a stock line carries no imputation. Any
    ''' other text shows the area and partida panel instead, unless PnCCostos is visible, which
    ''' hides it in every case. The tax combo is set afterwards for every class.
    ''' </summary>
    Private Sub Define_Paneles()
        If wclasedoc <> aClaseDoc(1) Then
            If ComboConStock.Text = "Si" Then
                PanelBodega.Visible = True
                PanelAreaPartida.Visible = False
                TxtCodigoArea.Text = ""
                TxtPartida.Text = ""
                TxtNombreArea.Text = ""
                TxtNombrePartida.Text = ""
                TxtIdDet.Text = 0
            Else
                PanelBodega.Visible = False
                PanelAreaPartida.Visible = True
            End If
            If PnCCostos.Visible = True Then
                PanelAreaPartida.Visible = False
            End If
        End If

        ' Non-numeric text counts as having a specific tax. Only an exact zero shows "No"; any
        ' nonzero value, such as 0.4, shows "Si".
        If IsNumeric(TxtImpuestoValor.Text) AndAlso CDec(TxtImpuestoValor.Text) = 0 Then
            ComboConImpEspecifico.Text = "No"
        Else
            ComboConImpEspecifico.Text = "Si"
        End If
    End Sub

    Private Sub ComboConImpEspecifico_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConImpEspecifico.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The warehouse picker is keyed by the current obra, and its choice replaces TxtBodega even
    ''' when blank.
    ''' </summary>
    Private Sub ButtonAyudaBodega_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega.Click
        Dim fb As New FormBObraBodegas()
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = VELTEVIK_Obra

        fb.ShowDialog()

        TxtBodega.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ComboImpuestoRecupera_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboImpuestoRecupera.LostFocus
        Verifica_Cuenta()
    End Sub

#End Region

End Class
