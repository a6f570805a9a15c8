' Loads one purchase document header, selected by the id in TxtIdCabeza, from the
' TORVEREX_compdoccabeza_editar procedure into this form's controls, then formats the amounts and
' refreshes the dependent views. Llena_Campos opens the shared connection Conn, copies the first
' row's columns into text boxes, date pickers, combos and one of seven radio buttons, and closes
' the reader and the connection before loading detail lines. After the details are in, the
' subtotal is recomputed from the header amounts and ComparaCalculos(True) runs last. ADecimal is
' the tolerant text-to-Decimal helper used wherever a field may be blank. Option Compare Text
' makes the string equality tests below, such as the ClaseDoc match and the country check, ignore
' case.
Option Compare Text

Imports System.Data.SqlClient
Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

#Region "Llena_Campos"
    ''' <summary>
    ''' Fills the form for an existing header; the connection is opened and closed here, but the
    ''' detail loaders run only after Cierra_Coneccion, so the order of the final calls matters.
    ''' </summary>
    Private Sub Llena_Campos()

        ' Val returns 0 for empty or non-numeric text, so a new or blank document id leaves every
        ' control untouched and touches no database.
        If Val(TxtIdCabeza.Text) = 0 Then Exit Sub
        ' Declared outside the Try so the Catch block can see whether a reader was opened and
        ' still needs closing.
        Dim Dr As SqlDataReader = Nothing

        Try
            Abre_Coneccion(False)

            Dim Cmd As New SqlCommand

            ' Cliente and Empresa come from shared VELTEVIK_ values, so the lookup is scoped to
            ' the current client and company as well as the header id.
            Cmd.CommandText = "exec TORVEREX_compdoccabeza_editar @Cliente, @Empresa, @IdCabeza"
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' The raw text of TxtIdCabeza is sent, not the Val result checked above.
            Cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
            Cmd.Connection = Conn

            Dr = Cmd.ExecuteReader
            ' Only the first row is read; if the procedure returns none, the controls keep their
            ' earlier values while the totals display and the detail loads below still run.
            If Dr.Read Then
                ' Each column falls back to "" for text fields or "0" for numeric ones when it is
                ' DBNull, so later IsNumeric checks and ADecimal see either a number or a blank.
                ComboTipoDoc.Text = If(IsDBNull(Dr.Item("Tipodoc")) = True, "", Dr.Item("Tipodoc"))
                txtAliasDoc_Texto1.Text = If(IsDBNull(Dr.Item("Texto1")) = True, "", Dr.Item("Texto1"))
                TxtObra.Text = If(IsDBNull(Dr.Item("Obra")) = True, "", Dr.Item("Obra"))
                TxtNroDoc.Text = If(IsDBNull(Dr.Item("NroDoc")) = True, "0", Dr.Item("NroDoc"))
                ' On DBNull the fallback date string is implicitly converted to a Date before it
                ' is assigned to the picker.
                DTPFechaDoc.Value = If(IsDBNull(Dr.Item("FechaDoc")) = True, "01/01/1900", Dr.Item("FechaDoc"))
                DTPFEmision.Value = If(IsDBNull(Dr.Item("FEmision")) = True, "01/01/1900", Dr.Item("FEmision"))
                DTPFechaVence.Value = If(IsDBNull(Dr.Item("FechaVence")) = True, "01/01/1900", Dr.Item("FechaVence"))
                TxtTotalDoc.Text = If(IsDBNull(Dr.Item("TotalDoc")) = True, "0", Dr.Item("TotalDoc"))
                TxtSolicita.Text = If(IsDBNull(Dr.Item("Solicita")) = True, "", Dr.Item("Solicita"))
                TxtDescripcion.Text = If(IsDBNull(Dr.Item("Descripcion")) = True, "", Dr.Item("Descripcion"))
                TxtIdPer.Text = If(IsDBNull(Dr.Item("IdPer")) = True, "0", Dr.Item("IdPer"))
                TxtRut.Text = If(IsDBNull(Dr.Item("Rut")) = True, "", Dr.Item("Rut"))
                TxtNombre.Text = If(IsDBNull(Dr.Item("Nombre")) = True, "", Dr.Item("Nombre"))
                TxtIdAtencion.Text = If(IsDBNull(Dr.Item("IdAtencion")) = True, "0", Dr.Item("IdAtencion"))
                TxtAtencion.Text = If(IsDBNull(Dr.Item("Atencion")) = True, "", Dr.Item("Atencion"))
                TxtSucursal.Text = If(IsDBNull(Dr.Item("Sucursal")) = True, "0", Dr.Item("Sucursal"))
                TxtNombreSucursal.Text = If(IsDBNull(Dr.Item("NombreSucursal")) = True, "", Dr.Item("NombreSucursal"))
                TxtFormaPago.Text = If(IsDBNull(Dr.Item("FormaPago")) = True, "", Dr.Item("FormaPago"))
                TxtMoneda.Text = If(IsDBNull(Dr.Item("Moneda")) = True, "", Dr.Item("Moneda"))
                TxtCambio.Text = If(IsDBNull(Dr.Item("Cambio")) = True, "0", Dr.Item("Cambio"))
                TxtCambioAMonedaEmp.Text = If(IsDBNull(Dr.Item("CambioAMonedaEmp")) = True, "0", Dr.Item("CambioAMonedaEmp"))
                TxtEstadoDoc.Text = If(IsDBNull(Dr.Item("EstadoDoc")) = True, "", Dr.Item("EstadoDoc"))
                TxtEstadoAprobado.Text = If(IsDBNull(Dr.Item("EstadoAprobado")) = True, "", Dr.Item("EstadoAprobado"))
                TxtUbicDocto.Text = If(IsDBNull(Dr.Item("UbicDocto")) = True, "", Dr.Item("UbicDocto"))
                TxtIdLibroCabeza.Text = If(IsDBNull(Dr.Item("IdLibroCabeza")) = True, "0", Dr.Item("IdLibroCabeza"))
                ComboTipoRef.Text = If(IsDBNull(Dr.Item("TipoRef")) = True, "", Dr.Item("TipoRef"))
                TxtNroRef.Text = If(IsDBNull(Dr.Item("NroRef")) = True, "0", Dr.Item("NroRef"))
                TxtIdRef.Text = If(IsDBNull(Dr.Item("IdRef")) = True, "0", Dr.Item("IdRef"))
                TxtEstadoDTE.Text = If(IsDBNull(Dr.Item("EstadoDTE")) = True, "", Dr.Item("EstadoDTE"))
                TxtIdDTECabeza.Text = If(IsDBNull(Dr.Item("IdDTECabeza")) = True, 0, Dr.Item("IdDTECabeza"))
                ' The contact email goes into the form-level xEMail variable rather than a visible
                ' control.
                xEMail = If(IsDBNull(Dr.Item("CorreoContacto")) = True, "", Dr.Item("CorreoContacto"))
                TxtMes.Text = If(IsDBNull(Dr.Item("mes")) = True, "", Dr.Item("mes"))
                TxtAno.Text = If(IsDBNull(Dr.Item("ano")) = True, "", Dr.Item("ano"))

                dtpFecha1.Text = If(IsDBNull(Dr.Item("Fecha1")) = True, "", Dr.Item("Fecha1"))
                dtpFecha2.Text = If(IsDBNull(Dr.Item("Fecha2")) = True, "", Dr.Item("Fecha2"))
                txtNumerico1.Text = If(IsDBNull(Dr.Item("Numerico1")) = True, "", Dr.Item("Numerico1"))
                txtNumerico2.Text = If(IsDBNull(Dr.Item("Numerico2")) = True, "", Dr.Item("Numerico2"))
                txtNumerico3.Text = If(IsDBNull(Dr.Item("Numerico3")) = True, "", Dr.Item("Numerico3"))
                txtAliasDoc_Numerico4.Text = If(IsDBNull(Dr.Item("Numerico4")) = True, "", Dr.Item("Numerico4"))
                txtAliasDoc_Numerico5.Text = If(IsDBNull(Dr.Item("Numerico5")) = True, "", Dr.Item("Numerico5"))

                ' The document class picks exactly one radio button by matching aClaseDoc entries
                ' in the order 0, 1, 3, 2, 4, 5, 6; index 3 maps to RadioButtonCPU and index 2 to
                ' RadioButtonEP. If no entry matches, the buttons keep their previous state. Each
                ' branch sets all seven buttons explicitly.
                If If(IsDBNull(Dr.Item("ClaseDoc")) = True, "", Dr.Item("ClaseDoc")) = aClaseDoc(0) Then
                    RadioButtonOC.Checked = True
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = False
                ElseIf If(IsDBNull(Dr.Item("ClaseDoc")) = True, "", Dr.Item("ClaseDoc")) = aClaseDoc(1) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = True
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = False
                ElseIf If(IsDBNull(Dr.Item("ClaseDoc")) = True, "", Dr.Item("ClaseDoc")) = aClaseDoc(3) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = True
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = False
                ElseIf If(IsDBNull(Dr.Item("ClaseDoc")) = True, "", Dr.Item("ClaseDoc")) = aClaseDoc(2) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = True
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = False
                ElseIf If(IsDBNull(Dr.Item("ClaseDoc")) = True, "", Dr.Item("ClaseDoc")) = aClaseDoc(4) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = True
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = False
                ElseIf If(IsDBNull(Dr.Item("ClaseDoc")) = True, "", Dr.Item("ClaseDoc")) = aClaseDoc(5) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = True
                    RadioButtonMaq.Checked = False
                ElseIf If(IsDBNull(Dr.Item("ClaseDoc")) = True, "", Dr.Item("ClaseDoc")) = aClaseDoc(6) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = True
                End If

                TxtNeto.Text = If(IsDBNull(Dr.Item("Neto")) = True, "0", Dr.Item("Neto"))
                TxtExento.Text = If(IsDBNull(Dr.Item("Exento")) = True, "0", Dr.Item("Exento"))
                TxtIva.Text = If(IsDBNull(Dr.Item("Iva")) = True, "0", Dr.Item("Iva"))
                TxtEspecifico.Text = If(IsDBNull(Dr.Item("Especifico")) = True, "0", Dr.Item("Especifico"))
                TxtIvaRet.Text = If(IsDBNull(Dr.Item("IvaRet")) = True, "0", Dr.Item("IvaRet"))
                TxtTotal.Text = If(IsDBNull(Dr.Item("Total")) = True, "0", Dr.Item("Total"))
                TxtSumasCab.Text = If(IsDBNull(Dr.Item("SumasCab")) = True, "", Dr.Item("SumasCab"))

                TxtAnticipos.Text = If(IsDBNull(Dr.Item("Anticipo")) = True, "", Dr.Item("Anticipo"))
                TxtDescuentos.Text = If(IsDBNull(Dr.Item("Descuentos")) = True, "", Dr.Item("Descuentos"))
                TxtSubTotalCompra.Text = If(IsDBNull(Dr.Item("SubTotalCompra")) = True, "", Dr.Item("SubTotalCompra"))

                TxtExento2.Text = If(IsDBNull(Dr.Item("Exento2")) = True, "", Dr.Item("Exento2"))
                TxtEspecifico2.Text = If(IsDBNull(Dr.Item("Especifico2")) = True, "", Dr.Item("Especifico2"))
                TxtIVACredito.Text = If(IsDBNull(Dr.Item("IVACredito")) = True, "", Dr.Item("IVACredito"))
                TxtRetImpRent.Text = If(IsDBNull(Dr.Item("RetImpRenta")) = True, "", Dr.Item("RetImpRenta"))

                ' OtrosTributos and OtrosTributo2 each feed two controls; the Det copies keep the
                ' raw values, while the first pair is reformatted as N2 below.
                TxtOtrosTributos1.Text = If(IsDBNull(Dr.Item("OtrosTributos")) = True, "", Dr.Item("OtrosTributos"))
                TxtOtrosTributos2.Text = If(IsDBNull(Dr.Item("OtrosTributo2")) = True, "", Dr.Item("OtrosTributo2"))
                TxtOtrosTributosDet.Text = If(IsDBNull(Dr.Item("OtrosTributos")) = True, "", Dr.Item("OtrosTributos"))
                TxrOtrosTributos2Det.Text = If(IsDBNull(Dr.Item("OtrosTributo2")) = True, "", Dr.Item("OtrosTributo2"))

                ' Amount to pay is Total minus RetImpRenta, computed before formatting so CDec
                ' reads the raw value. Example: Total 1190 and RetImpRenta 100 give 1090, shown as
                ' 1,090.00 after the next line. A blank RetImpRenta counts as 0 through ADecimal.
                txtApagar.Text = CDec(TxtTotal.Text) - ADecimal(TxtRetImpRent.Text)

                ' Each amount is reformatted to two decimals only when it parses as a number;
                ' blanks from DBNull fallbacks stay blank.
                If IsNumeric(txtApagar.Text) Then txtApagar.Text = CDec(txtApagar.Text).ToString("N2")
                If IsNumeric(TxtNeto.Text) Then TxtNeto.Text = CDec(TxtNeto.Text).ToString("N2")
                If IsNumeric(TxtExento.Text) Then TxtExento.Text = CDec(TxtExento.Text).ToString("N2")
                If IsNumeric(TxtIva.Text) Then TxtIva.Text = CDec(TxtIva.Text).ToString("N2")
                If IsNumeric(TxtEspecifico.Text) Then TxtEspecifico.Text = CDec(TxtEspecifico.Text).ToString("N2")
                If IsNumeric(TxtIvaRet.Text) Then TxtIvaRet.Text = CDec(TxtIvaRet.Text).ToString("N2")
                If IsNumeric(TxtTotal.Text) Then TxtTotal.Text = CDec(TxtTotal.Text).ToString("N2")
                If IsNumeric(TxtSumasCab.Text) Then TxtSumasCab.Text = CDec(TxtSumasCab.Text).ToString("N2")
                If IsNumeric(TxtAnticipos.Text) Then TxtAnticipos.Text = CDec(TxtAnticipos.Text).ToString("N2")
                If IsNumeric(TxtDescuentos.Text) Then TxtDescuentos.Text = CDec(TxtDescuentos.Text).ToString("N2")
                If IsNumeric(TxtSubTotalCompra.Text) Then TxtSubTotalCompra.Text = CDec(TxtSubTotalCompra.Text).ToString("N2")
                If IsNumeric(TxtTotalDoc.Text) Then TxtTotalDoc.Text = CDec(TxtTotalDoc.Text).ToString("N2")
                If IsNumeric(TxtEspecifico2.Text) Then TxtEspecifico2.Text = CDec(TxtEspecifico2.Text).ToString("N2")
                If IsNumeric(TxtExento2.Text) Then TxtExento2.Text = CDec(TxtExento2.Text).ToString("N2")
                If IsNumeric(TxtIVACredito.Text) Then TxtIVACredito.Text = CDec(TxtIVACredito.Text).ToString("N2")
                If IsNumeric(TxtRetImpRent.Text) Then TxtRetImpRent.Text = CDec(TxtRetImpRent.Text).ToString("N2")
                If IsNumeric(TxtOtrosTributos1.Text) Then TxtOtrosTributos1.Text = CDec(TxtOtrosTributos1.Text).ToString("N2")
                If IsNumeric(TxtOtrosTributos2.Text) Then TxtOtrosTributos2.Text = CDec(TxtOtrosTributos2.Text).ToString("N2")

                ' This formats whatever TxtSubTotal held before, because the subtotal is only
                ' recomputed further down after the detail is loaded.
                If IsNumeric(TxtSubTotal.Text) Then TxtSubTotal.Text = CDec(TxtSubTotal.Text).ToString("N2")
                TxtSumaDet.Text = If(IsDBNull(Dr.Item("Suma")) = True, "0", Dr.Item("Suma"))

                ' Exchange rates keep ten decimals, unlike the two-decimal money amounts.
                If IsNumeric(TxtCambio.Text) Then TxtCambio.Text = CDec(TxtCambio.Text).ToString("N10")
                If IsNumeric(TxtCambioAMonedaEmp.Text) Then TxtCambioAMonedaEmp.Text = CDec(TxtCambioAMonedaEmp.Text).ToString("N10")
                If IsNumeric(TxtSumaDet.Text) Then TxtSumaDet.Text = CDec(TxtSumaDet.Text).ToString("N2")
                If IsNumeric(TxtCambioAMonedaEmp.Text) Then TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")

            End If

            ' Only when the country is Guatemala (case-insensitive under Option Compare Text) is
            ' the document total recalculated by CalculaTotalDoc instead of taken as read.
            If VELTEVIK_Pais = "Guatemala" Then
                CalculaTotalDoc()
            End If

            ' The document total is shown read-only whether or not a row was found.
            Label27.Visible = True
            TxtTotalDoc.Visible = True
            TxtTotalDoc.ReadOnly = True

            ' These three loaders run before the reader and the connection opened above are
            ' closed.
            Llena_ConvMoneda()
            Llena_DocCanc()
            Verifica_Centralizacion_NCr()
            Dr.Close()
            Cierra_Coneccion()

            ' Detail lines load only after Cierra_Coneccion, so they are not run on the header's
            ' open connection.
            Llena_Detalle()

            llenaDetalleDoc()

            ' Subtotal is Neto + Exento + Exento2 + Especifico + Especifico2, with blanks counted
            ' as 0 by ADecimal. Example: Neto 1000, Exento 200 and the rest blank give 1200,
            ' displayed as 1,200.00. The inputs are the N2 texts produced above.
            TxtSubTotal.Text = ADecimal(TxtNeto.Text) + ADecimal(TxtExento.Text) + ADecimal(TxtExento2.Text) + ADecimal(TxtEspecifico.Text) + ADecimal(TxtEspecifico2.Text)
            TxtSubTotal.Text = CDec(TxtSubTotal.Text).ToString("N2")

            ' Runs last so the comparison sees both the header totals and the freshly loaded
            ' detail.
            ComparaCalculos(True)

        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown to the user.
            MsgBox(ex.ToString)
            ' The reader and connection are closed here only when a reader was actually opened and
            ' is still open.
            If Dr IsNot Nothing AndAlso Not Dr.IsClosed Then
                Dr.Close()
                Cierra_Coneccion()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Converts text to Decimal, returning 0 for empty or non-numeric input such as the ""
    ''' fallbacks above, so sums never throw on blank fields.
    ''' </summary>
    Private Function ADecimal(ByVal Texto As String) As Decimal
        If IsNumeric(Texto) Then Return CDec(Texto)
        Return 0
    End Function
#End Region

End Class
