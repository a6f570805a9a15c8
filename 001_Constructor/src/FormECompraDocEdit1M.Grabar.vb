' Edits and saves one detail line of a purchase document. Lookup dialogs hand values back through
' the shared VELTEVIK_ variables, which are cleared before each dialog opens and read after it
' closes. Calcula recomputes the derived price, subtotal and unit fields whenever an input
' changes. Grabar sends every field to the TORVEREX_compdocdetalle_Grabar procedure. Because of
' Option Compare Text, every string comparison below ignores case, so "si", "Si" and "SI" match
' alike, and so do "MEXICO" and "Mexico".
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class FormECompraDocEdit1M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collects the form's fields into parameters and runs the save procedure once, then either
    ''' closes the form or reloads it, depending on the document class.
    ''' </summary>
    Private Sub Grabar()
        Try

            Abre_Coneccion(False)
            ' With CommandType.StoredProcedure, SqlClient matches parameters by name, so the order
            ' of the Add calls below does not have to follow the procedure's declaration order.
            Dim Comm2 As New SqlCommand("TORVEREX_compdocdetalle_Grabar", Conn)
            Comm2.CommandType = CommandType.StoredProcedure
            Dim prmIdDetalle As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
            ' Val returns 0 for empty or non-numeric text, and reads only the leading digits, so
            ' "12abc" gives 12; id fields therefore never throw here.
            prmIdDetalle.Value = Val(TxtIdDetalle.Text)
            Comm2.Parameters.Add(prmIdDetalle)
            Dim prmIdcabeza As New SqlParameter("@idcabeza", SqlDbType.BigInt)
            prmIdcabeza.Value = MOD_LlaveActual2
            Comm2.Parameters.Add(prmIdcabeza)
            Dim prmIdrec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            prmIdrec.Value = TxtIdRec.Text
            Comm2.Parameters.Add(prmIdrec)
            Dim prmIdguia As New SqlParameter("@idguia", SqlDbType.BigInt)
            prmIdguia.Value = Val(TxtIdGuia.Text)
            Comm2.Parameters.Add(prmIdguia)
            Dim prmnombre As New SqlParameter("@nombre", SqlDbType.VarChar, 50)
            prmnombre.Value = TxtNombre.Text
            Comm2.Parameters.Add(prmnombre)
            Dim prmuniembalaje As New SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            prmuniembalaje.Value = TxtUniEmbalaje.Text
            Comm2.Parameters.Add(prmuniembalaje)
            Dim prmfactor As New SqlParameter("@factor", SqlDbType.Decimal)
            prmfactor.Precision = 18
            prmfactor.Scale = 5
            ' CDec throws on empty or non-numeric text. Every CDec runs before ExecuteReader, so
            ' one bad decimal field stops the procedure from running and the exception goes to the
            ' Catch.
            prmfactor.Value = CDec(TxtFactor.Text)
            Comm2.Parameters.Add(prmfactor)
            Dim prmcantidad As New SqlParameter("@cantidad", SqlDbType.Decimal)
            prmcantidad.Precision = 18
            prmcantidad.Scale = 5
            prmcantidad.Value = CDec(TxtCantidad.Text)
            Comm2.Parameters.Add(prmcantidad)
            Dim prmpreciomoneda As New SqlParameter("@preciomoneda", SqlDbType.Decimal)
            prmpreciomoneda.Precision = 18
            prmpreciomoneda.Scale = 5
            prmpreciomoneda.Value = CDec(TxtPrecioMoneda.Text)
            Comm2.Parameters.Add(prmpreciomoneda)
            Dim prmprecio As New SqlParameter("@precio", SqlDbType.Decimal)
            prmprecio.Precision = 18
            prmprecio.Scale = 5
            prmprecio.Value = CDec(TxtPrecio.Text)
            Comm2.Parameters.Add(prmprecio)
            Dim prmdescdet As New SqlParameter("@descdet", SqlDbType.Decimal)
            prmdescdet.Precision = 18
            prmdescdet.Scale = 5
            prmdescdet.Value = CDec(TxtDescDet.Text)
            Comm2.Parameters.Add(prmdescdet)
            Dim prmsubtot As New SqlParameter("@subtot", SqlDbType.Decimal)
            prmsubtot.Precision = 18
            prmsubtot.Scale = 5
            prmsubtot.Value = CDec(TxtSubTot.Text)
            Comm2.Parameters.Add(prmsubtot)
            Dim prmnotas As New SqlParameter("@notas", SqlDbType.VarChar, 60)
            prmnotas.Value = TxtNotas.Text
            Comm2.Parameters.Add(prmnotas)
            Dim prmconstock As New SqlParameter("@constock", SqlDbType.VarChar, 2)
            prmconstock.Value = ComboConStock.Text
            Comm2.Parameters.Add(prmconstock)
            Dim prmcodigoarea As New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            prmcodigoarea.Value = TxtCodigoArea.Text
            Comm2.Parameters.Add(prmcodigoarea)
            Dim prmpartida As New SqlParameter("@partida", SqlDbType.VarChar, 15)
            prmpartida.Value = TxtPartida.Text
            Comm2.Parameters.Add(prmpartida)
            Dim pariddet As New SqlParameter("@iddet", SqlDbType.BigInt)
            pariddet.Value = Val(TxtIdDet.Text)
            Comm2.Parameters.Add(pariddet)
            Dim prmlineaexenta As New SqlParameter("@lineaexenta", SqlDbType.VarChar, 2)
            prmlineaexenta.Value = ComboExento.Text
            Comm2.Parameters.Add(prmlineaexenta)
            Dim prmcresultado As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            prmcresultado.Value = TxtCResultado.Text
            Comm2.Parameters.Add(prmcresultado)
            Dim prmcuentacontable As New SqlParameter("@cuentacontable", SqlDbType.VarChar, 20)
            prmcuentacontable.Value = TxtCuentaContable.Text
            Comm2.Parameters.Add(prmcuentacontable)
            Dim prmImpuestoTipo As New SqlParameter("@impuestotipo", SqlDbType.VarChar, 10)
            prmImpuestoTipo.Value = TxtImpuestoTipo.Text
            Comm2.Parameters.Add(prmImpuestoTipo)
            Dim prmImpuestoRecupera As New SqlParameter("@impuestorecupera", SqlDbType.VarChar, 2)
            prmImpuestoRecupera.Value = ComboImpuestoRecupera.Text
            Comm2.Parameters.Add(prmImpuestoRecupera)
            Dim prmImpuestoPorc As New SqlParameter("@impuestoporc", SqlDbType.Decimal)
            prmImpuestoPorc.Precision = 18
            prmImpuestoPorc.Scale = 5
            prmImpuestoPorc.Value = CDec(TxtImpuestoPorc.Text)
            Comm2.Parameters.Add(prmImpuestoPorc)
            Dim prmImpuestoValor As New SqlParameter("@impuestovalor", SqlDbType.Decimal)
            prmImpuestoValor.Precision = 18
            prmImpuestoValor.Scale = 5
            prmImpuestoValor.Value = CDec(TxtImpuestoValor.Text)
            Comm2.Parameters.Add(prmImpuestoValor)
            Dim prmImpuestoCuenta As New SqlParameter("@impuestocuenta", SqlDbType.VarChar, 20)
            prmImpuestoCuenta.Value = TxtImpuestoCuenta.Text
            Comm2.Parameters.Add(prmImpuestoCuenta)
            Dim prmTotalCosto As New SqlParameter("@totalcosto", SqlDbType.Decimal)
            prmTotalCosto.Precision = 18
            prmTotalCosto.Scale = 5
            prmTotalCosto.Value = CDec(TxtTotalCosto.Text)
            Comm2.Parameters.Add(prmTotalCosto)
            Dim prmbodega As New SqlParameter("@bodega", SqlDbType.VarChar, 20)
            prmbodega.Value = TxtBodega.Text
            Comm2.Parameters.Add(prmbodega)
            Dim prmtipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            ' Document type and class come from form-level variables, not from controls, so they
            ' must be set before Grabar runs.
            prmtipodoc.Value = wtipodoc
            Comm2.Parameters.Add(prmtipodoc)
            Dim prmclasedoc As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            prmclasedoc.Value = wclasedoc
            Comm2.Parameters.Add(prmclasedoc)
            Dim prmIdDetalleAct As New SqlParameter("@IdDetalleAct", SqlDbType.BigInt)
            ' Marked Output, so this parameter carries no input value; the procedure fills it.
            prmIdDetalleAct.Direction = ParameterDirection.Output
            Comm2.Parameters.Add(prmIdDetalleAct)
            Dim prmImpuestoTipo2 As New SqlParameter("@ImpuestoTipo2", SqlDbType.VarChar, 20)
            prmImpuestoTipo2.Value = txtImpuestoTipo2.Text
            Comm2.Parameters.Add(prmImpuestoTipo2)
            Dim prmImpuestoCuenta2 As New SqlParameter("@ImpuestoCuenta2", SqlDbType.VarChar, 20)
            prmImpuestoCuenta2.Value = txtImpuestoCuenta2.Text
            Comm2.Parameters.Add(prmImpuestoCuenta2)
            Dim prmImpuestoPorc2 As New SqlParameter("@ImpuestoPorc2", SqlDbType.Decimal)
            ' Empty text becomes 0, so the decimal parameter never gets an empty string; any other
            ' text is passed as is and converted when the command runs.
            prmImpuestoPorc2.Value = IIf(txtImpuestoPorc2.Text <> "", txtImpuestoPorc2.Text, 0)
            Comm2.Parameters.Add(prmImpuestoPorc2)
            Dim prmImpuestoValor2 As New SqlParameter("@ImpuestoValor2", SqlDbType.Decimal)
            prmImpuestoValor2.Value = IIf(txtImpuestoValor2.Text <> "", txtImpuestoValor2.Text, 0)
            Comm2.Parameters.Add(prmImpuestoValor2)
            ' SqlDbType.Char has a fixed length of 2, unlike the VarChar flags above.
            Dim prmImpuestoRecupera2 As New SqlParameter("@ImpuestoRecupera2", SqlDbType.Char, 2)
            prmImpuestoRecupera2.Value = ComboImpuestoRecupera2.Text
            Comm2.Parameters.Add(prmImpuestoRecupera2)
            Dim prmEsAnticipoPe As New SqlParameter("@EsAnticipoPe", SqlDbType.VarChar, 20)
            prmEsAnticipoPe.Value = ComboAnticipoPe.Text
            Comm2.Parameters.Add(prmEsAnticipoPe)
            Dim prmOperacionGratu As New SqlParameter("@EsOperaGratuPe", SqlDbType.VarChar, 20)
            prmOperacionGratu.Value = ComboOpeGr.Text
            Comm2.Parameters.Add(prmOperacionGratu)
            Dim prmOperaGratuMot As New SqlParameter("@EsOperaGratuMotPe", SqlDbType.VarChar, 20)
            prmOperaGratuMot.Value = txtMotivoOpGrat.Text
            Comm2.Parameters.Add(prmOperaGratuMot)
            Dim prmLineExenta2 As New SqlParameter("@LineaExenta2", SqlDbType.VarChar, 20)
            ' In Peru, a line typed "Exonerado" that is not marked exempt sends "Si", and every
            ' other line sends "". Elsewhere, an exempt line sends "SI" or "NO" depending on the
            ' AliasDoc_Exento2 checkbox, and a non-exempt line sends "".
            If VELTEVIK_Pais.ToUpper = "PERU" Then
                If ComboTipo.Text = "Exonerado" And ComboExento.Text = "No" Then
                    prmLineExenta2.Value = "Si"
                Else
                    prmLineExenta2.Value = ""
                End If
            Else
                prmLineExenta2.Value = IIf(ComboExento.Text = "Si", IIf(AliasDoc_Exento2.Checked, "SI", "NO"), "")
            End If
            Comm2.Parameters.Add(prmLineExenta2)
            Dim prmBienServ As New SqlParameter("@BienServ", SqlDbType.VarChar, 20)
            prmBienServ.Value = ComboBienServ.Text
            Comm2.Parameters.Add(prmBienServ)
            Dim prmTipoBienServ As New SqlParameter("@TipoBienServ", SqlDbType.VarChar, 20)
            ' In Mexico the goods/service type is always sent empty, whatever ComboTipo shows.
            prmTipoBienServ.Value = If(VELTEVIK_Pais = "Mexico", "", ComboTipo.Text)
            Comm2.Parameters.Add(prmTipoBienServ)
            ' ExecuteReader is what runs the procedure; nothing is read from it here.
            Comm2.ExecuteReader()

            Cierra_Coneccion()
            ' For the five listed classes the form stays open and Cual_buscar reloads it after a
            ' confirmation message; for any other class the form closes right after saving.
            If xclasedoc <> aClaseDoc(1) And xclasedoc <> aClaseDoc(6) And xclasedoc <> aClaseDoc(2) And xclasedoc <> aClaseDoc(4) And xclasedoc <> aClaseDoc(5) Then
                Close()
            Else
                MsgBox("Grabado Exitosamente")
                Cual_buscar()
            End If
        Catch ex As Exception
            ' Any failure, whether from conversion or from SQL, shows the full exception text, and
            ' the form stays open.
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Disables saving when Valida_Usuario returns False for this form's code and level; False
    ''' compares equal to 0.
    ''' </summary>
    Private Sub Inicia_Usuario()
        Dim Resultado As Boolean
        Resultado = Valida_Usuario("E3", 3)
        If Resultado = 0 Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the packing-unit lookup for the current resource and copies back the chosen unit and
    ''' factor.
    ''' </summary>
    Private Sub ButtonAyudaUniEmbalaje_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click
        Dim Ayudar As New FormBUniEmbalaje
        ' The shared VELTEVIK_ values are cleared first so values left from an earlier lookup are not
        ' copied back when nothing is picked.
        VELTEVIK_varstr1 = "" ' Uni. Consumo..
        VELTEVIK_varnum1 = 0 ' Factor...
        VELTEVIK_varnum2 = 0
        ' The resource id is the dialog's key, so the units offered depend on TxtIdRec being
        ' filled first.
        VELTEVIK_LlaveActual = TxtIdRec.Text
        VELTEVIK_AccionActual = "Seleccionar"
        Ayudar.ShowDialog()
        TxtUniEmbalaje.Text = VELTEVIK_varstr1   ' UniEmb
        TxtFactor.Text = VELTEVIK_varnum1
        ' Calcula runs again because the minimum quantity and minimum price both depend on the new
        ' factor.
        Calcula()
    End Sub

    ''' <summary>
    ''' Opens the resource lookup for the current order and fills the resource, guide, quantity,
    ''' price, discount and notes fields from what it returns.
    ''' </summary>
    Private Sub ButtonAyudaRecurso1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso1.Click
        Dim Ayudar As New FormBComprasOCRecursos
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
        If wtipodoc = aTipoDoc(1) Or wtipodoc = aTipoDoc(4) Or wtipodoc = aTipoDoc(7) Or wtipodoc = aTipoDoc(10) Or wtipodoc = aTipoDoc(18) Then
            VELTEVIK_LlaveActual3 = "Todos"
        Else
            VELTEVIK_LlaveActual3 = "Pendientes"
        End If
        VELTEVIK_AccionActual = "Seleccionar"
        Ayudar.ShowDialog()
        TxtIdRec.Text = VELTEVIK_varstr1   ' IdRecurso
        TxtNombre.Text = VELTEVIK_varstr2  ' Nombre
        TxtUnidad.Text = VELTEVIK_varstr3  ' Unidad
        TxtUniEmbalaje.Text = VELTEVIK_varstr4  '   Uni.Empaque
        TxtFactor.Text = VELTEVIK_varnum4 ' Factor...
        TxtIdGuia.Text = VELTEVIK_varnum1 ' Buscar IdGuia
        TxtNroGuia.Text = VELTEVIK_varnum5  ' Nro de Guia
        ' Quantity comes back with five decimals, and price and discount with two; Calcula later
        ' parses these texts with CDbl.
        TxtCantidad.Text = VELTEVIK_varnum2.ToString("N5")
        TxtPrecioMoneda.Text = VELTEVIK_varnum3.ToString("N2")
        TxtDescDet.Text = VELTEVIK_varnum6.ToString("N2")
        TxtNotas.Text = VELTEVIK_varstr5
        ' Recomputes the derived fields from the values just loaded.
        Calcula()
    End Sub

    ''' <summary>
    ''' Each of these LostFocus handlers reruns Calcula so the derived fields follow the value just
    ''' edited.
    ''' </summary>
    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        Calcula()
    End Sub
    Private Sub TxtPrecioMoneda_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioMoneda.LostFocus
        ' Zeroing the tax-inclusive price makes Calcula rebuild it from the base price, instead of
        ' overwriting the base price with the old inclusive one.
        TxtPrecioMonedaImp.Text = 0
        Calcula()
    End Sub
    Private Sub TxtDescDet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDescDet.LostFocus
        Calcula()
    End Sub
    Private Sub TxtPrecioMonedaImp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioMonedaImp.LostFocus
        Calcula()
    End Sub
    ''' <summary>
    ''' Recomputes the derived fields in order: price pair, local price, subtotal, unit quantity and
    ''' price, then the tax-inclusive subtotal. A conversion error in any step shows a message, and
    ''' the later fields keep their old text.
    ''' </summary>
    Private Sub Calcula()
        Try
            ' The text is converted to a number for this comparison, so "0.00" counts as zero,
            ' while empty text throws and goes to the Catch. A zero inclusive price is derived
            ' from the base price with MontoConIGV mode 1; otherwise the base price is derived
            ' from the inclusive one with mode 2.
            If TxtPrecioMonedaImp.Text = 0 Then
                TxtPrecioMonedaImp.Text = MontoConIGV(TxtPrecioMoneda.Text, 0, 1, 0)
            Else
                TxtPrecioMoneda.Text = MontoConIGV(TxtPrecioMonedaImp.Text, 0, 2, 0)
            End If
            ' For class 3 only the quantity is forced to 0; the local price and subtotal are left
            ' unchanged.
            If wclasedoc = aClaseDoc(3) Then
                TxtCantidad.Text = 0
            Else
                ' Local price is the currency price times wcambio; for example, 2.5 at an exchange
                ' rate of 4 gives 10.00000.
                TxtPrecio.Text = (CDbl(TxtPrecioMoneda.Text) * wcambio).ToString("N5")
                If wtipodoc = aTipoDoc(17) Then
                    ' Subtotal is qty*price minus (qty*price*discount)/100; for example, 10 units
                    ' at 5 with a 20 discount give 50 - 1000/100 = 40.00000.
                    TxtSubTot.Text = ((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)) - ((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)) * CDbl(TxtDescDet.Text)) / 100.0).ToString("N5")
                Else
                    TxtSubTot.Text = ((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)) - ((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)) * CDbl(TxtDescDet.Text)) / 100.0).ToString("N5")
                End If
            End If
            ' Unit quantity is quantity times factor, and unit price is price divided by factor;
            ' for example, 10 boxes of 12 at 10 give 120.00 units at 0.83.
            TxtCantMinima.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtFactor.Text)).ToString("N2")
            TxtPrecMinimo.Text = (CDbl(TxtPrecio.Text) / CDbl(TxtFactor.Text)).ToString("N2")
            ' The tax-inclusive subtotal uses the same MontoConIGV mode 1 as the base-to-inclusive
            ' price conversion.
            TxtSubTotalImp.Text = MontoConIGV(TxtSubTot.Text, 0, 1, 0).ToString("N5")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the specific-tax lookup and fills its type, recovery flag, rate and account, then
    ''' works out the tax value from the current subtotal.
    ''' </summary>
    Private Sub ButtonAyudaImpuesto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpuesto.Click
        Dim Ayudar As New FormBImpEspecifico
        VELTEVIK_varstr1 = "" ' Tipo
        VELTEVIK_varstr2 = "" ' Recupera
        VELTEVIK_varstr3 = "" ' Cuenta
        VELTEVIK_varnum1 = 0  '  %
        VELTEVIK_AccionActual = "Seleccionar"
        Ayudar.ShowDialog()
        TxtImpuestoTipo.Text = VELTEVIK_varstr1 ' Tipo
        ComboImpuestoRecupera.Text = VELTEVIK_varstr2 ' Recupera
        TxtImpuestoPorc.Text = VELTEVIK_varnum1.ToString("N2") ' %
        If wtipodoc = aTipoDoc(17) Then
            ' Tax value is rate*subtotal/100 rounded to two decimals; for example, 18 on 200 gives
            ' 36.00. The subtotal is not recomputed first, so Calcula must have run before this.
            TxtImpuestoValor.Text = (((CDec(TxtImpuestoPorc.Text) * CDec(TxtSubTot.Text)) / 100)).ToString("N2") ' Impuesto
        Else
            TxtImpuestoValor.Text = (((CDec(TxtImpuestoPorc.Text) * CDec(TxtSubTot.Text)) / 100)).ToString("N2") ' Impuesto
        End If
        TxtImpuestoCuenta.Text = VELTEVIK_varstr3 ' Cuenta  Impuesto
    End Sub

    ''' <summary>
    ''' Both account buttons write into the same tax account field, each from a different lookup
    ''' dialog.
    ''' </summary>
    Private Sub ButtonAyudaImpCuenta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpCuenta.Click
        Dim Ayudar As New FormEPlanCuenta
        VELTEVIK_varstr1 = "" ' Cuenta
        VELTEVIK_AccionActual = "Seleccionar"
        Ayudar.ShowDialog()
        TxtImpuestoCuenta.Text = VELTEVIK_varstr1 ' Cuenta
    End Sub

    Private Sub ButtonAyudaImpCuentaA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpCuentaA.Click
        Dim Ayudar As New FormBCuentasContables
        VELTEVIK_varstr1 = "" ' Cuenta
        VELTEVIK_AccionActual = "Seleccionar"
        Ayudar.ShowDialog()
        TxtImpuestoCuenta.Text = VELTEVIK_varstr1 ' Cuenta
    End Sub

    ''' <summary>
    ''' Finds the current work's budget id and opens the area/partida lookup for it. The chosen
    ''' partida is kept only if both checks pass; otherwise area, partida and IdDet are cleared.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim Ayudar As New FormBAreaPartidaRec2
        Dim widppto As Long

        Abre_Coneccion(False)
        ' Posible indicador de la obra...
        Dim cmd7 As New SqlCommand
        cmd7.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        cmd7.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd7.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd7.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        cmd7.Connection = Conn
        Dim dr7 As SqlDataReader = cmd7.ExecuteReader()
        If dr7.Read() Then
            ' A NULL budget id becomes 0; IIf returns 0 without converting the DBNull.
            widppto = IIf(DBNull.Value.Equals(dr7("IdPptoTrabajo")), 0, dr7("IdPptoTrabajo"))
            dr7.Close()
            Cierra_Coneccion()
        Else
            dr7.Close()
            Cierra_Coneccion()
            ' With no matching work, the method stops before the dialog opens, so the fields keep
            ' their old values.
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        VELTEVIK_varstr1 = ""      ' Cod. Area
        VELTEVIK_varstr2 = ""      ' Partida
        VELTEVIK_varnum1 = 0       ' IdDet
        ' The dialog is keyed by the budget id read above.
        VELTEVIK_LlaveActual = widppto
        VELTEVIK_AccionActual = "Seleccionar"
        Ayudar.ShowDialog()
        TxtCodigoArea.Text = VELTEVIK_varstr1   ' Cod. Area
        TxtPartida.Text = VELTEVIK_varstr2      ' Partida
        TxtIdDet.Text = VELTEVIK_varnum1        ' IdDet
        Dim wchequeo As Boolean
        ' The first check rejects a partida closed for consumption, with its own message.
        wchequeo = CHEQUEA_ASIGNA_PARTIDAS(widppto, TxtPartida.Text)
        If wchequeo = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
        Else
            ' Revisa Area y Partida debe esta validada (On-Line) y ON-Line..
            Dim resultado As Boolean
            ' The second check runs only when the first passes, and tests the area and partida for
            ' the current client, company and work.
            resultado = CHEQUEA_ESTADO_PARTIDAS(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, "")
            If resultado = False Then
                TxtCodigoArea.Text = ""
                TxtPartida.Text = ""
                TxtIdDet.Text = 0
            End If
        End If
        ' The names are refreshed from what is left, so cleared codes also refresh the displayed
        ' names.
        TxtNombreArea.Text = Nombre_de_Area(widppto, TxtCodigoArea.Text)
        TxtNombrePartida.Text = Nombre_de_Partida(widppto, TxtIdDet.Text)

    End Sub

    Private Sub ComboConStock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConStock.LostFocus

    End Sub

    ''' <summary>
    ''' Rearranges the panels for the new stock choice, then resets the form size.
    ''' </summary>
    Private Sub ComboConStock_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConStock.SelectedIndexChanged
        Call Define_Paneles()
        '(1/4/13) 655, 725
        Size = New System.Drawing.Size(655, 725)
    End Sub

    ''' <summary>
    ''' Shows either the warehouse panel or the area/partida panel according to the stock choice,
    ''' then shows or hides both tax panels from the current tax value.
    ''' </summary>
    Private Sub Define_Paneles()
        ' Class 1 keeps its panel layout whatever the stock choice is.
        If wclasedoc <> aClaseDoc(1) Then
            If ComboConStock.Text = "Si" Then
                PanelBodegaPartida.Visible = True
                PanelBodega.Visible = True
                PanelAreaPartida.Visible = False
                ' A line with stock is kept in a warehouse, so any area, partida and IdDet already
                ' chosen are cleared, with IdDet set back to 0.
                TxtCodigoArea.Text = ""
                TxtPartida.Text = ""
                TxtNombreArea.Text = ""
                TxtNombrePartida.Text = ""
                TxtIdDet.Text = 0
            Else    ' NO
                PanelBodegaPartida.Visible = True
                PanelBodega.Visible = False
                PanelAreaPartida.Visible = True
            End If
        End If
        ' IsNumeric keeps empty text from reaching CDec. Only an exact zero hides both tax panels;
        ' any nonzero value, such as 0.4, shows them. Non-numeric text falls to
        ' the Else and shows them.
        If IsNumeric(TxtImpuestoValor.Text) AndAlso CDec(TxtImpuestoValor.Text) = 0 Then
            ComboConImpEspecifico.Text = "No"
            PanelImpuesto.Visible = False
            ComboImpuesto2.Text = "No"
            PanelEspecifico2.Visible = False
        Else
            ComboConImpEspecifico.Text = "Si"
            PanelImpuesto.Visible = True
            ComboImpuesto2.Text = "Si"
            PanelEspecifico2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' This combo toggles only the first tax panel; the second one changes only through
    ''' Define_Paneles.
    ''' </summary>
    Private Sub ComboConImpEspecifico_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboConImpEspecifico.SelectedIndexChanged
        If ComboConImpEspecifico.Text = "No" Then
            PanelImpuesto.Visible = False
        Else
            PanelImpuesto.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The warehouse lookup is keyed by the current work, so only that work's warehouses are
    ''' offered.
    ''' </summary>
    Private Sub ButtonAyudaBodega_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega.Click
        Dim Ayudar As New FormBObraBodegas
        VELTEVIK_varstr1 = ""      ' Cod. Bodega
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = VELTEVIK_Obra
        Ayudar.ShowDialog()
        TxtBodega.Text = VELTEVIK_varstr1   ' Bodega
    End Sub


    ''' <summary>
    ''' Verifica_Cuenta runs each time this combo loses focus, even when its value did not change.
    ''' </summary>
    Private Sub ComboImpuestoRecupera_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboImpuestoRecupera.LostFocus
        Call Verifica_Cuenta()
    End Sub

End Class
