' Saves one detail line of a sales document and keeps its computed amounts in step while the user
' edits it. Grabar passes the form's text boxes and combos to a stored procedure and reads back
' the id that was written. It then either closes the form or clears the amount boxes for another
' entry. Calcula is the shared calculation routine: the LostFocus and CheckedChanged handlers call
' it, and it rewrites the price, discount, subtotal, tax and total boxes from the current inputs,
' looking up each selected tax type through a second stored procedure. Module-level values such as
' MOD_LlaveActual2, wcambio and the VELTEVIK_ globals carry state between this form, its search
' routines and the resource class dialog. Option Compare Text makes string tests such as "Si"
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormDTEVentaDocEEditM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends every field of the detail line to TORVEREX_FEventadocdetalle_Grabar and gets back the id
    ''' that was written. Unless called from DesdeRecursos, the form then closes.
    ''' </summary>
    Private Sub Grabar()
        Try
            ' Conn has to be open before the command below is bound to it and executed.
            Call Abre_Coneccion(False)

            Dim cmd As New SqlCommand("TORVEREX_FEventadocdetalle_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            'variables de entrada
            Dim ParamIdDetalle As New SqlParameter("@IdDTEDetalle", SqlDbType.BigInt)
            ' Val reads only a leading number, so blank or non-numeric text is sent as 0.
            ParamIdDetalle.Value = Val(TxtIdDetalle.Text)
            cmd.Parameters.Add(ParamIdDetalle)

            Dim ParamIdCabeza As New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            ' The header id is not taken from the form but from module-level MOD_LlaveActual2,
            ' which has to be set before Grabar runs.
            ParamIdCabeza.Value = MOD_LlaveActual2
            cmd.Parameters.Add(ParamIdCabeza)

            Dim ParamIdGuia As New SqlParameter("@idguia", SqlDbType.BigInt)
            ' Val maps blank or non-numeric wdidguia to 0, and any value not above 0 sends DBNull
            ' instead of a guide id.
            ParamIdGuia.Value = IIf(Val(wdidguia) > 0, CDbl(wdidguia), DBNull.Value)
            cmd.Parameters.Add(ParamIdGuia)

            Dim ParamVlrcodigo As New SqlParameter("@vlrcodigo", SqlDbType.VarChar, 20)
            ParamVlrcodigo.Value = TxtIdRec.Text
            cmd.Parameters.Add(ParamVlrcodigo)

            Dim ParamIndexe As New SqlParameter("@indexe", SqlDbType.Int)
            ' Any text other than "Si", in any letter case, including an empty combo, sends 0.
            ParamIndexe.Value = IIf(ComboLineaExenta.Text = "Si", 1, 0)
            cmd.Parameters.Add(ParamIndexe)

            Dim Paramnombre As New SqlParameter("@nombre", SqlDbType.VarChar, 80)
            Paramnombre.Value = TxtNombre.Text
            cmd.Parameters.Add(Paramnombre)

            Dim Paramnotas As New SqlParameter("@notas", SqlDbType.VarChar, 1000)
            Paramnotas.Value = TxtNotas.Text
            cmd.Parameters.Add(Paramnotas)

            Dim Paramqtyref As New SqlParameter("@qtyref", SqlDbType.Money)
            ' The reference quantity, reference unit and reference price always go as DBNull from
            ' this form.
            Paramqtyref.Value = DBNull.Value
            cmd.Parameters.Add(Paramqtyref)


            Dim Paramunmdref As New SqlParameter("@unmdref", SqlDbType.VarChar, 4)
            Paramunmdref.Value = DBNull.Value
            cmd.Parameters.Add(Paramunmdref)

            Dim Paramprcref As New SqlParameter("@prcref", SqlDbType.Money)
            Paramprcref.Value = DBNull.Value
            cmd.Parameters.Add(Paramprcref)

            Dim Paramqtyitem As New SqlParameter("@qtyitem", SqlDbType.Decimal)
            Paramqtyitem.Precision = 18
            Paramqtyitem.Scale = 5
            ' Each decimal parameter has precision 18 and scale 5. A blank box becomes 0, but any
            ' other text goes through CDec, which parses with the current culture and throws on
            ' non-numeric text, ending in the Catch with nothing saved.
            Paramqtyitem.Value = CDec(If(Me.TxtCantidad.Text <> "", Me.TxtCantidad.Text, 0))
            cmd.Parameters.Add(Paramqtyitem)

            Dim Paramunmditem As New SqlParameter("@unmditem", SqlDbType.VarChar, 4)
            Paramunmditem.Value = Me.TxtUnidad.Text
            cmd.Parameters.Add(Paramunmditem)

            Dim ParamPrecio As New SqlParameter("@Precio", SqlDbType.Decimal)
            ParamPrecio.Precision = 18
            ParamPrecio.Scale = 5
            ParamPrecio.Value = CDec(If(Me.TxtPrecio.Text <> "", Me.TxtPrecio.Text, 0))
            cmd.Parameters.Add(ParamPrecio)

            Dim Paramprecimoneda As New SqlParameter("@preciomoneda", SqlDbType.Decimal)
            Paramprecimoneda.Precision = 18
            Paramprecimoneda.Scale = 5
            Paramprecimoneda.Value = CDec(If(Me.TxtPrecioMoneda.Text <> "", Me.TxtPrecioMoneda.Text, 0))
            cmd.Parameters.Add(Paramprecimoneda)

            Dim Paramfctconv As New SqlParameter("@fctconv", SqlDbType.Decimal)
            Paramfctconv.Precision = 18
            Paramfctconv.Scale = 5
            ' wcambio is the same factor Calcula multiplies TxtPrecioMoneda by to get TxtPrecio,
            ' so the stored factor matches the local price sent below.
            Paramfctconv.Value = wcambio
            cmd.Parameters.Add(Paramfctconv)

            Dim ParamDsctoItem As New SqlParameter("@descuentopct", SqlDbType.Decimal)
            ParamDsctoItem.Precision = 18
            ParamDsctoItem.Scale = 5
            ParamDsctoItem.Value = CDec(If(Me.TxtDescDet.Text <> "", Me.TxtDescDet.Text, 0))
            cmd.Parameters.Add(ParamDsctoItem)

            Dim ParamDsctoMontoItem As New SqlParameter("@descuentomonto", SqlDbType.Decimal)
            ParamDsctoMontoItem.Precision = 18
            ParamDsctoMontoItem.Scale = 5
            ParamDsctoMontoItem.Value = CDec(If(Me.txtdescvalor.Text <> "", Me.txtdescvalor.Text, 0))
            cmd.Parameters.Add(ParamDsctoMontoItem)

            Dim ParamImpuestoTipo As New SqlParameter("@impuestotipo", SqlDbType.Int)
            ' The selected tax type goes as its string form into an Int parameter, which ADO.NET
            ' converts when the command runs, so the combo's values must be numeric.
            ParamImpuestoTipo.Value = If(ComboImpuesto.SelectedValue = Nothing, Nothing, ComboImpuesto.SelectedValue.ToString)
            cmd.Parameters.Add(ParamImpuestoTipo)

            Dim ParamMontoItem As New SqlParameter("@montoitem", SqlDbType.Decimal)
            ParamMontoItem.Precision = 18
            ParamMontoItem.Scale = 5
            ' @montoitem receives the subtotal after discount and before taxes, as Calcula left it
            ' in TxtSubTot.
            ParamMontoItem.Value = CDec(If(Me.TxtSubTot.Text <> "", Me.TxtSubTot.Text, 0))
            cmd.Parameters.Add(ParamMontoItem)


            Dim ParamIdrec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            ' @idrec is always DBNull here; the code typed in TxtIdRec travels as @vlrcodigo
            ' instead.
            ParamIdrec.Value = DBNull.Value
            cmd.Parameters.Add(ParamIdrec)

            Dim ParamCodigo As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            ParamCodigo.Value = TxtCResultado.Text
            cmd.Parameters.Add(ParamCodigo)

            Dim ParamImpuestoPorc As New SqlParameter("@impuestoporc", SqlDbType.Decimal)
            ParamImpuestoPorc.Precision = 18
            ParamImpuestoPorc.Scale = 5
            ParamImpuestoPorc.Value = CDec(If(Me.tasaImp.Text <> "", Me.tasaImp.Text, 0))
            cmd.Parameters.Add(ParamImpuestoPorc)

            Dim ParamImpuestoValor As New SqlParameter("@impuestovalor", SqlDbType.Decimal)
            ParamImpuestoValor.Precision = 18
            ParamImpuestoValor.Scale = 5
            ParamImpuestoValor.Value = CDec(If(Me.txtvalImp.Text <> "", Me.txtvalImp.Text, 0))
            cmd.Parameters.Add(ParamImpuestoValor)


            Dim ParamMontoTotal As New SqlParameter("@subtot", SqlDbType.Decimal)
            ParamMontoTotal.Precision = 18
            ParamMontoTotal.Scale = 5
            ' Despite its name, @subtot receives txtmtotal, the line total after Calcula has
            ' applied the taxes.
            ParamMontoTotal.Value = CDec(If(Me.txtmtotal.Text <> "", Me.txtmtotal.Text, 0))
            cmd.Parameters.Add(ParamMontoTotal)

            Dim ParamEsAnticipo As New SqlParameter("@EsAnticipo", SqlDbType.VarChar, 2)
            ParamEsAnticipo.Value = Me.ComboAnticipoPe.Text
            cmd.Parameters.Add(ParamEsAnticipo)

            Dim ParamBienServicio As New SqlParameter("@BienServicio", SqlDbType.VarChar, 20)
            ParamBienServicio.Value = Me.ComboBienServ.Text
            cmd.Parameters.Add(ParamBienServicio)

            Dim ParamTipoBienServicio As New SqlParameter("@tipoBienServicio", SqlDbType.VarChar, 30)
            ParamTipoBienServicio.Value = Me.ComboTipo.Text
            cmd.Parameters.Add(ParamTipoBienServicio)

            Dim ParamOpeGra As New SqlParameter("@EsOperaGratu", SqlDbType.VarChar, 2)
            ParamOpeGra.Value = Me.ComboOpeGr.Text
            cmd.Parameters.Add(ParamOpeGra)

            Dim ParamMotOpeGra As New SqlParameter("@EsOperaGratuMot", SqlDbType.VarChar, 20)
            ParamMotOpeGra.Value = Me.txtMotivoOpGrat.Text
            cmd.Parameters.Add(ParamMotOpeGra)

            Dim ParamTipoImpSec As New SqlParameter("@ImpuestoTipo2", SqlDbType.VarChar, 50)
            ParamTipoImpSec.Value = Me.cmbEspecifico2.Text
            cmd.Parameters.Add(ParamTipoImpSec)

            Dim ParamTasaImpSec As New SqlParameter("@ImpuestoPorc2", SqlDbType.Decimal)
            ParamTasaImpSec.Precision = 18
            ParamTasaImpSec.Scale = 5
            ParamTasaImpSec.Value = CDec(If(Me.txtTasaEspec2.Text <> "", Me.txtTasaEspec2.Text, 0))
            cmd.Parameters.Add(ParamTasaImpSec)

            Dim ParamValorImpSec As New SqlParameter("@ImpuestoValor2", SqlDbType.Decimal)
            ParamValorImpSec.Precision = 18
            ParamValorImpSec.Scale = 5
            ParamValorImpSec.Value = CDec(If(Me.txtValEspec2.Text <> "", Me.txtValEspec2.Text, 0))
            cmd.Parameters.Add(ParamValorImpSec)

            Dim ParamTipoPrecio As New SqlParameter("@tipoPrecio", SqlDbType.VarChar, 20)
            ParamTipoPrecio.Value = Me.ComboTipoPrecio.Text
            cmd.Parameters.Add(ParamTipoPrecio)


            Dim ParamIdAuto As New SqlParameter("@IdDTEDetalleAct", SqlDbType.BigInt)
            ' This output parameter is filled only by ExecuteNonQuery, so its Value is read after
            ' the call.
            ParamIdAuto.Direction = ParameterDirection.Output
            cmd.Parameters.Add(ParamIdAuto)

            cmd.ExecuteNonQuery()
            Call Cierra_Coneccion()
            ' The id returned by the procedure replaces the typed one, so saving the same line
            ' again sends that id.
            Me.TxtIdDetalle.Text = ParamIdAuto.Value
            ' When opened from resources the form stays open for the next line. Only the amount
            ' and identity boxes are reset. Notes, result code, tax combos, tax rates, second-tax
            ' boxes and TxtPrecioMonedaImp keep their values.
            If XdesdeRecursos <> "DesdeRecursos" Then
                Me.Close()
            Else
                MsgBox("Grabado Exitosamente", MsgBoxStyle.OkOnly)
                Me.TxtIdDetalle.Text = 0
                Me.TxtIdRec.Text = ""
                Me.TxtNombre.Text = ""
                Me.TxtUnidad.Text = ""
                Me.TxtPrecioMoneda.Text = 0
                Me.TxtPrecio.Text = 0
                Me.TxtDescDet.Text = 0
                Me.txtdescvalor.Text = 0
                Me.TxtCantidad.Text = 0
                Me.TxtSubTot.Text = 0
                Me.txtvalImp.Text = 0
                Me.txtmtotal.Text = 0


            End If


        Catch ex As Exception
            ' ex.ToString shows the exception type, message and stack trace, and the form stays
            ' open with the user's input untouched.
            MsgBox(ex.ToString)

        End Try
    End Sub
    Private Sub Inicia_Usuario()

    End Sub
    Private Sub TxtCantidad_LostFocus(sender As Object, e As System.EventArgs) Handles TxtCantidad.LostFocus
        Calcula()
    End Sub
    Private Sub TxtPrecioMoneda_LostFocus(sender As Object, e As System.EventArgs) Handles TxtPrecioMoneda.LostFocus
        ' Zeroing the tax-inclusive price sends Calcula down its first branch, so the net currency
        ' price the user just edited becomes the source and the inclusive price is derived from
        ' it.
        Me.TxtPrecioMonedaImp.Text = 0
        Calcula()
    End Sub
    Private Sub TxtDescDet_LostFocus(sender As Object, e As System.EventArgs) Handles TxtDescDet.LostFocus
        Calcula()
    End Sub
    Private Sub TxtPrecioMonedaImp_LostFocus(sender As Object, e As System.EventArgs) Handles TxtPrecioMonedaImp.LostFocus
        ' A non-zero inclusive price sends Calcula down its second branch, which derives
        ' TxtPrecioMoneda from this box.
        Calcula()
    End Sub


    Private Sub ComboBienServ_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBienServ.SelectedIndexChanged
        ' The type list is rebuilt on every change of ComboBienServ and always defaults to its
        ' first item, whichever goods or service value was chosen.
        ComboTipo.Items.Clear()
        Me.ComboTipo.Items.Add("Gravado")
        Me.ComboTipo.Items.Add("Exonerador")
        Me.ComboTipo.Items.Add("Inafecto")
        Me.ComboTipo.SelectedIndex = 0
        ComboTipo.Enabled = True
    End Sub

    ''' <summary>
    ''' This handler is bound to LostFocus, not to a selection change, so it runs each time the
    ''' combo is left, even when its value did not change.
    ''' </summary>
    Private Sub ComboLineaExenta_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboLineaExenta.LostFocus
        If ComboLineaExenta.Text = "Si" Then
            Me.CheckBoxImpEsp.Enabled = False
            Me.chkEspecifico.Enabled = False
        Else
            Me.CheckBoxImpEsp.Enabled = True
            Me.chkEspecifico.Enabled = True
        End If
        ' Unchecking CheckBoxImpEsp raises its CheckedChanged handler when the box was checked,
        ' and that handler also calls Calcula, so the calculation can run twice here.
        Me.CheckBoxImpEsp.Checked = False
        chkEspecifico.Checked = False
        ComboImpuesto.SelectedValue = 0
        cmbEspecifico2.SelectedValue = 0
        txtvalImp.Text = 0
        tasaImp.Text = 0
        Calcula()
    End Sub

    ''' <summary>
    ''' Derives every amount of the line in a fixed order: the two currency prices, the local price,
    ''' the discount, the subtotal, then the taxes and the total. Each step parses the boxes the
    ''' previous step wrote, so the order matters. The text boxes are the only storage, and values
    ''' are written back with N format strings whose group separators must parse again with CDec
    ''' under the same culture.
    ''' </summary>
    Private Sub Calcula()
        Try

            ' A zero inclusive price means the net currency price is the source; otherwise the
            ' inclusive price is the source and the net price is derived from it through
            ' MontoConIGV.
            If Me.TxtPrecioMonedaImp.Text = 0 Then
                Me.TxtPrecioMonedaImp.Text = MontoConIGV(Me.TxtPrecioMoneda.Text, 0, 1, 0)
            Else
                Me.TxtPrecioMoneda.Text = MontoConIGV(Me.TxtPrecioMonedaImp.Text, 0, 2, 0)
            End If
            txtvalImp.Enabled = False

            ' Example: a currency price of 10 with wcambio 3.5 gives 35, shown as "35.00" when
            ' wDecimalesMoneda is 2 under a culture that uses a period for decimals.
            Me.TxtPrecio.Text = (CDec(Me.TxtPrecioMoneda.Text) * wcambio).ToString("N" & wDecimalesMoneda)
            ' The percentage applies to quantity times local price. Example: 3 × 100 × 10 / 100 =
            ' 30. A blank, zero or negative percentage leaves no discount.
            If Val(Me.TxtDescDet.Text) > 0 Then
                Me.txtdescvalor.Text = ((CDec(Me.TxtCantidad.Text) * CDec(Me.TxtPrecio.Text) * CDec(Me.TxtDescDet.Text)) / 100).ToString("N" & VELTEVIK_DecimalesMoneda)
            Else
                Me.txtdescvalor.Text = 0
            End If

            ' The discount is rounded to VELTEVIK_DecimalesMoneda before it is subtracted, and the
            ' subtotal is formatted with wDecimalesMoneda. Example: 3 × 100 − 30 = 270.
            Me.TxtSubTot.Text = CDec((Convert.ToDouble(CDec(Me.TxtCantidad.Text) * CDec(Me.TxtPrecio.Text))) - CDec(Me.txtdescvalor.Text).ToString("N" & VELTEVIK_DecimalesMoneda)).ToString("N" & wDecimalesMoneda)
            ' On an exempt line both taxes are cleared and the total equals the subtotal.
            ' TxtSubTotalImp is recomputed only on the non-exempt path.
            If ComboLineaExenta.Text = "Si" Then
                Me.txtvalImp.Text = "0"
                Me.tasaImp.Text = "0"
                Me.txtmtotal.Text = CDec(Me.TxtSubTot.Text)
                If cmbEspecifico2.SelectedValue > 0 Then
                    Me.txtValEspec2.Text = "0"
                    Me.txtTasaEspec2.Text = "0"
                    Me.txtmtotal.Text = CDec(Me.TxtSubTot.Text)
                End If
            Else
                ' The tax type is read with client, company and type code. Only the first row is
                ' used. When no row comes back, formula and aplica stay empty and the rate stays
                ' 0, so the tax amount is 0 and the total equals the subtotal.
                If Val(ComboImpuesto.SelectedValue) > 0 Then
                    Dim formula As String = ""
                    Dim aplica As String = ""
                    Dim tasaImp As Decimal = 0
                    Call Abre_Coneccion(False)
                    Dim cmdBusca5 As New SqlCommand
                    cmdBusca5.CommandText = "exec TORVEREX_FE_TipoImpSII_Editar @Cliente, @Empresa, @TipoImp"
                    ' If with two arguments substitutes an empty string when the global is
                    ' Nothing.
                    cmdBusca5.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                    cmdBusca5.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                    cmdBusca5.Parameters.AddWithValue("@TipoImp", Val(ComboImpuesto.SelectedValue))
                    cmdBusca5.Connection = Conn
                    Dim lector5 As SqlDataReader
                    lector5 = cmdBusca5.ExecuteReader
                    If lector5.Read() Then
                        formula = IIf(System.DBNull.Value.Equals(lector5.Item("cformula")), "", lector5.Item("cformula"))
                        aplica = IIf(System.DBNull.Value.Equals(lector5.Item("aplica")), "", lector5.Item("aplica"))
                        tasaImp = IIf(System.DBNull.Value.Equals(lector5.Item("porcent")), "0", lector5.Item("porcent"))
                    End If
                    lector5.Close()

                    Call Cierra_Coneccion()


                    ' Formula "F" lets the user type the tax amount. Since a rate above 0
                    ' recomputes that amount just below, a typed amount survives only when the
                    ' rate is 0.
                    If formula = "F" Then
                        txtvalImp.Enabled = True
                        Me.tasaImp.Text = tasaImp
                    Else
                        Me.txtvalImp.Text = 0
                        txtvalImp.Enabled = False
                        Me.tasaImp.Text = tasaImp

                    End If
                    If tasaImp > 0 Then
                        ' Example: a subtotal of 270 at an 18 percent rate gives 270 × 18 / 100 =
                        ' 48.6, shown as "48.60" with 2 decimals.
                        Me.txtvalImp.Text = ((CDec(Me.TxtSubTot.Text) * CDec(tasaImp)) / 100).ToString("N" & VELTEVIK_DecimalesMoneda)
                    End If
                    ' Only aplica "L" adds the tax into the total, for example 270 + 48.60 =
                    ' 318.60. For any other value the tax is still shown, but the total stays
                    ' equal to the subtotal.
                    If aplica = "L" Then
                        If txtvalImp.Text = "" Then
                            Me.txtvalImp.Text = 0
                        End If
                        Me.txtmtotal.Text = CDec(Me.TxtSubTot.Text) + CDec(Me.txtvalImp.Text)
                    Else
                        Me.txtmtotal.Text = CDec(Me.TxtSubTot.Text)
                    End If
                Else
                    Me.txtvalImp.Text = "0"
                    Me.tasaImp.Text = "0"
                    Me.txtmtotal.Text = CDec(Me.TxtSubTot.Text)
                End If
                '*************************************** impuesto especifico 2
                If Val(cmbEspecifico2.SelectedValue) > 0 Then
                    ' The second tax goes through the same lookup and rules, using cmbEspecifico2
                    ' and writing its rate and amount to txtTasaEspec2 and txtValEspec2.
                    Dim formula As String = ""
                    Dim aplica As String = ""
                    Dim tasaImp As Decimal = 0
                    Call Abre_Coneccion(False)
                    Dim cmdBusca5 As New SqlCommand
                    cmdBusca5.CommandText = "exec TORVEREX_FE_TipoImpSII_Editar @Cliente, @Empresa, @TipoImp"
                    cmdBusca5.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                    cmdBusca5.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                    cmdBusca5.Parameters.AddWithValue("@TipoImp", Val(cmbEspecifico2.SelectedValue))
                    cmdBusca5.Connection = Conn
                    Dim lector5 As SqlDataReader
                    lector5 = cmdBusca5.ExecuteReader
                    If lector5.Read() Then
                        formula = IIf(System.DBNull.Value.Equals(lector5.Item("cformula")), "", lector5.Item("cformula"))
                        aplica = IIf(System.DBNull.Value.Equals(lector5.Item("aplica")), "", lector5.Item("aplica"))
                        tasaImp = IIf(System.DBNull.Value.Equals(lector5.Item("porcent")), "0", lector5.Item("porcent"))
                    End If
                    lector5.Close()

                    Call Cierra_Coneccion()

                    If formula = "F" Then
                        txtValEspec2.Enabled = True
                        Me.txtTasaEspec2.Text = tasaImp
                    Else
                        Me.txtValEspec2.Text = 0
                        txtValEspec2.Enabled = False
                        Me.txtTasaEspec2.Text = tasaImp
                    End If
                    If tasaImp > 0 Then
                        Me.txtValEspec2.Text = ((CDec(Me.TxtSubTot.Text) * CDec(tasaImp)) / 100).ToString("N" & VELTEVIK_DecimalesMoneda)
                    End If
                    If aplica = "L" Then
                        If txtValEspec2.Text = "" Then
                            Me.txtValEspec2.Text = 0
                        End If
                        Me.txtmtotal.Text = CDec(Me.TxtSubTot.Text) + CDec(Me.txtValEspec2.Text)
                    Else
                        Me.txtmtotal.Text = CDec(Me.TxtSubTot.Text)
                    End If
                Else
                    Me.txtValEspec2.Text = "0"
                    Me.txtTasaEspec2.Text = "0"
                    Me.txtmtotal.Text = CDec(Me.TxtSubTot.Text)

                End If
                ' This uses the same trailing arguments as the step that derives
                ' TxtPrecioMonedaImp from TxtPrecioMoneda, but it always formats with 2 decimals,
                ' whatever the currency's decimal setting.
                TxtSubTotalImp.Text = MontoConIGV(TxtSubTot.Text, 0, 1, 0).ToString("N2")
            End If

        Catch ex As Exception
            ' Parse errors, such as a blank quantity passed to CDec, stop the calculation here.
            ' Boxes already rewritten keep their new values, and the later ones keep their old
            ' ones.
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' This handler is bound to the tax combo's LostFocus, so the tax is recalculated when the user
    ''' leaves the combo.
    ''' </summary>
    Private Sub ComboConStock_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboImpuesto.LostFocus
        Calcula()
    End Sub

    Private Sub cmbEspecifico2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbEspecifico2.LostFocus
        Calcula()
    End Sub


    ''' <summary>
    ''' Leaving the tax amount box recalculates the line. Calcula keeps the typed amount only for a
    ''' formula "F" tax with a zero rate.
    ''' </summary>
    Private Sub txtvalImp_TextChanged(sender As Object, e As System.EventArgs) Handles txtvalImp.LostFocus
        Calcula()
    End Sub

    Private Sub CheckBoxImpEsp_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxImpEsp.CheckedChanged
        ' Hiding the panel also clears the first tax selection, amount and rate, so the
        ' recalculation leaves that tax at zero.
        If CheckBoxImpEsp.Checked = True Then
            PanelImpEsp.Visible = True
        Else
            PanelImpEsp.Visible = False
            ComboImpuesto.SelectedValue = 0
            txtvalImp.Text = 0
            tasaImp.Text = 0
        End If
        Calcula()
    End Sub

    Private Sub ButtonNuevo_Click(sender As System.Object, e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonAyudaClase_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaClase.Click
        ' VELTEVIK_varstr1 is cleared first, so TxtClase becomes empty unless the dialog writes a
        ' value before it closes.
        Dim xForm As New FormERecursosClase
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        xForm.ShowDialog()
        ' The chosen class comes back through VELTEVIK_varstr1 once the modal dialog closes.
        TxtClase.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEditar.Click
        EditarB("Editar")

    End Sub

    Private Sub ButtonSeleccionar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSeleccionar.Click
        EditarB("Seleccionar")

    End Sub

    Private Sub INICIABUSQUEDA()
        ' The mode is copied from VELTEVIK_AccionActual when the search starts. The select button is
        ' enabled only in "Seleccionar" mode.
        MOD_AccionActualB = VELTEVIK_AccionActual
        ' The search key is cleared so that no key from an earlier search carries into this one.
        KeyBuscarB = ""
        Inicia_camposB()
        ' The search starts from the code held in VELTEVIK_LlaveActual6.
        TxtIdRec.Text = VELTEVIK_LlaveActual6
        Inicia_UsuarioB()
        If MOD_AccionActualB = "Seleccionar" Then
            ButtonSeleccionar.Enabled = True
        Else
            ButtonSeleccionar.Enabled = False

        End If
    End Sub


End Class
