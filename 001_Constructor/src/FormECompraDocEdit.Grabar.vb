' Edits one detail line of a purchase document and saves it through stored procedures on the
' shared connection. Lookup buttons open helper dialogs and exchange values with them through the
' shared VELTEVIK_ variables: each handler resets them, sets a key and "Seleccionar", then reads
' them back after ShowDialog. Calcula rebuilds the derived amounts from the text boxes and runs
' after lost focus and after some lookups. Verifica_Montos compares the line with the balances the
' database reports, and Grabar sends every field. Option Compare Text makes string tests such as
' "Si" and the class names case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormECompraDocEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts at True, and each failed check or exception sets it to False. The checks do not stop
    ''' at the first failure, so the user can see several messages in one call.
    ''' </summary>
    Private Function Verifica_Montos() As Boolean
        Dim wok As Boolean
        wok = True
        Dim rs As SqlDataReader = Nothing
        Try
            Call Abre_Coneccion(False)
            Dim cm As New SqlCommand("TORVEREX_compdocdetalle_Verificar", Conn)
            cm.CommandType = CommandType.StoredProcedure
            Dim p1 As New SqlParameter("@IdDetalle", Data.SqlDbType.BigInt)
            ' Val turns empty or non-numeric text into 0. The CType conversions below throw on
            ' empty text instead, which jumps to Catch and returns False.
            p1.Value = Val(Me.TxtIdDetalle.Text)
            cm.Parameters.Add(p1)
            Dim p1a As New SqlParameter("@idguia", Data.SqlDbType.BigInt)
            p1a.Value = Val(Me.TxtIdGuia.Text)
            cm.Parameters.Add(p1a)
            Dim p2 As New SqlParameter("@factor", Data.SqlDbType.Money)
            p2.Value = CType(Me.TxtFactor.Text, Double)
            cm.Parameters.Add(p2)
            Dim p4 As New SqlParameter("@cantidad", Data.SqlDbType.Money)
            p4.Value = CType(Me.TxtCantidad.Text, Double)
            cm.Parameters.Add(p4)
            Dim p5 As New SqlParameter("@preciomoneda", Data.SqlDbType.Money)
            p5.Value = CType(Me.TxtPrecioMoneda.Text, Double)
            cm.Parameters.Add(p5)
            Dim p6 As New SqlParameter("@precio", Data.SqlDbType.Money)
            p6.Value = CType(Me.TxtPrecio.Text, Double)
            cm.Parameters.Add(p6)
            Dim p7 As New SqlParameter("@descdet", Data.SqlDbType.Money)
            p7.Value = CType(Me.TxtDescDet.Text, Double)
            cm.Parameters.Add(p7)
            Dim p8 As New SqlParameter("@subtot", Data.SqlDbType.Money)
            p8.Value = CType(Me.TxtSubTot.Text, Double)
            cm.Parameters.Add(p8)
            Dim p37 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            p37.Value = wtipodoc
            cm.Parameters.Add(p37)
            Dim p38 As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            p38.Value = wclasedoc
            cm.Parameters.Add(p38)

            ' Only the first row is read. The code expects it to carry the CantSaldo and TotSaldo
            ' columns.
            rs = cm.ExecuteReader
            Dim wvar1, wvar2 As Double
            If rs.Read Then
                ' The percentage tolerance comes from the PorcDesviacionOC option. If that option
                ' is not numeric, the conversion throws and the check fails through Catch.
                wvar1 = CType(Lee_Opciones("PorcDesviacionOC"), Double)
                If wclasedoc = "Segun O.Compra" Or wclasedoc = "Segun OC.x Valor" Then
                    ' The tolerance is a percentage of the line's quantity. Example: 5 and 200
                    ' give wvar2 = 10, so a CantSaldo of -8 passes and -12 is rejected.
                    wvar2 = (wvar1 * CType(Me.TxtCantidad.Text, Double)) / 100
                    ' And, unlike AndAlso, evaluates both sides, so CantSaldo is read even when
                    ' the option is not "Si". A null saldo counts as 0.
                    If Lee_Opciones("ValidaOCVC") = "Si" And IIf(DBNull.Value.Equals(rs("CantSaldo")), 0, rs("CantSaldo")) < (-wvar2) Then
                        MsgBox("Cantidad supera a la ordenada en :" & IIf(DBNull.Value.Equals(rs("CantSaldo")), 0, rs("CantSaldo")))
                        wok = False
                    End If
                    ' Same test for the total, with the tolerance taken as a percentage of the
                    ' subtotal. Example: 5 and 21600 allow a TotSaldo down to -1080.
                    wvar2 = (wvar1 * CType(Me.TxtSubTot.Text, Double)) / 100
                    If Lee_Opciones("ValidaOCVT") = "Si" And IIf(DBNull.Value.Equals(rs("TotSaldo")), 0, rs("TotSaldo")) < (-wvar2) Then
                        MsgBox("Total supera al ordenado en :" & IIf(DBNull.Value.Equals(rs("TotSaldo")), 0, rs("TotSaldo")))
                        wok = False
                    End If

                ElseIf wclasedoc = "Segun G.Despacho" Then
                    ' For dispatch-guide lines only the total is checked, under the ValidaGDVT
                    ' option. Any other document class runs no check and returns True once the row
                    ' exists.
                    wvar2 = (wvar1 * CType(Me.TxtSubTot.Text, Double)) / 100
                    If Lee_Opciones("ValidaGDVT") = "Si" And IIf(DBNull.Value.Equals(rs("TotSaldo")), 0, rs("TotSaldo")) < (-wvar2) Then
                        MsgBox("Valor supera al Neto de la Guia de despacho en :" & IIf(DBNull.Value.Equals(rs("TotSaldo")), 0, rs("TotSaldo")))
                        wok = False
                    End If

                End If

            Else
                ' No row back from the procedure means the line cannot be checked, so the result
                ' is False.
                MsgBox("Error. No encontro Datos del documento.")
                wok = False
            End If
            rs.Close()

            Call Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
            ' rs is still Nothing if the failure happened before ExecuteReader.
            If rs IsNot Nothing Then rs.Close()
            Call Cierra_Coneccion()
            wok = False
        End Try
        Return wok
    End Function

    ''' <summary>
    ''' Sends every field of the line to the save procedure. The line is attached to the header key
    ''' in MOD_LlaveActual2, which must already be set when this runs.
    ''' </summary>
    Private Sub Grabar()
        Try
            Call Abre_Coneccion(False)
            Dim cm As New SqlCommand("TORVEREX_compdocdetalle_Grabar", Conn)
            cm.CommandType = CommandType.StoredProcedure
            Dim p1 As New SqlParameter("@IdDetalle", Data.SqlDbType.BigInt)
            ' An empty detail id goes to the procedure as 0.
            p1.Value = Val(Me.TxtIdDetalle.Text)
            cm.Parameters.Add(p1)
            Dim p1a As New SqlParameter("@idcabeza", Data.SqlDbType.BigInt)
            p1a.Value = MOD_LlaveActual2
            cm.Parameters.Add(p1a)
            Dim p2 As New SqlParameter("@idrec", Data.SqlDbType.VarChar, 20)
            p2.Value = Me.TxtIdRec.Text
            cm.Parameters.Add(p2)
            Dim p3 As New SqlParameter("@idguia", Data.SqlDbType.BigInt)
            p3.Value = Val(Me.TxtIdGuia.Text)
            cm.Parameters.Add(p3)
            Dim p4 As New SqlParameter("@nombre", Data.SqlDbType.VarChar, 50)
            p4.Value = Me.TxtNombre.Text
            cm.Parameters.Add(p4)
            Dim p5 As New SqlParameter("@uniembalaje", Data.SqlDbType.VarChar, 20)
            p5.Value = Me.TxtUniEmbalaje.Text
            cm.Parameters.Add(p5)
            Dim p6 As New SqlParameter("@factor", Data.SqlDbType.Money)
            ' These CType conversions use the current culture and throw on empty or non-numeric
            ' text. Nothing is then saved, and the Catch block shows the error.
            p6.Value = CType(Me.TxtFactor.Text, Double)
            cm.Parameters.Add(p6)
            Dim p7 As New SqlParameter("@cantidad", Data.SqlDbType.Money)
            p7.Value = CType(Me.TxtCantidad.Text, Double)
            cm.Parameters.Add(p7)
            Dim p8 As New SqlParameter("@preciomoneda", Data.SqlDbType.Money)
            p8.Value = CType(Me.TxtPrecioMoneda.Text, Double)
            cm.Parameters.Add(p8)
            Dim p9 As New SqlParameter("@precio", Data.SqlDbType.Money)
            p9.Value = CType(Me.TxtPrecio.Text, Double)
            cm.Parameters.Add(p9)
            Dim p10 As New SqlParameter("@descdet", Data.SqlDbType.Money)
            p10.Value = CType(Me.TxtDescDet.Text, Double)
            cm.Parameters.Add(p10)
            Dim p11 As New SqlParameter("@subtot", Data.SqlDbType.Money)
            p11.Value = CType(Me.TxtSubTot.Text, Double)
            cm.Parameters.Add(p11)
            Dim p12 As New SqlParameter("@notas", Data.SqlDbType.VarChar, 60)
            p12.Value = Me.TxtNotas.Text
            cm.Parameters.Add(p12)
            Dim p13 As New SqlParameter("@constock", Data.SqlDbType.VarChar, 2)
            p13.Value = Me.ComboConStock.Text
            cm.Parameters.Add(p13)
            Dim p14 As New SqlParameter("@codigoarea", Data.SqlDbType.VarChar, 10)
            p14.Value = Me.TxtCodigoArea.Text
            cm.Parameters.Add(p14)
            Dim p15 As New SqlParameter("@partida", Data.SqlDbType.VarChar, 15)
            p15.Value = Me.TxtPartida.Text
            cm.Parameters.Add(p15)
            Dim p16 As New SqlParameter("@iddet", Data.SqlDbType.BigInt)
            p16.Value = Val(Me.TxtIdDet.Text)
            cm.Parameters.Add(p16)
            Dim p17 As New SqlParameter("@lineaexenta", Data.SqlDbType.VarChar, 2)
            p17.Value = Me.ComboLineaExenta.Text
            cm.Parameters.Add(p17)
            Dim p18 As New SqlParameter("@cresultado", Data.SqlDbType.VarChar, 20)
            p18.Value = Me.TxtCResultado.Text
            cm.Parameters.Add(p18)
            Dim p19 As New SqlParameter("@cuentacontable", Data.SqlDbType.VarChar, 20)
            p19.Value = Me.TxtCuentaContable.Text
            cm.Parameters.Add(p19)
            Dim p20 As New SqlParameter("@impuestotipo", Data.SqlDbType.VarChar, 10)
            p20.Value = Me.TxtImpuestoTipo.Text
            cm.Parameters.Add(p20)
            Dim p21 As New SqlParameter("@impuestorecupera", Data.SqlDbType.VarChar, 2)
            p21.Value = Me.ComboImpuestoRecupera.Text
            cm.Parameters.Add(p21)
            Dim p22 As New SqlParameter("@impuestoporc", Data.SqlDbType.Money)
            p22.Value = CType(Me.TxtImpuestoPorc.Text, Double)
            cm.Parameters.Add(p22)
            Dim p23 As New SqlParameter("@impuestovalor", Data.SqlDbType.Money)
            p23.Value = CType(Me.TxtImpuestoValor.Text, Double)
            cm.Parameters.Add(p23)
            Dim p24 As New SqlParameter("@impuestocuenta", Data.SqlDbType.VarChar, 20)
            p24.Value = Me.TxtImpuestoCuenta.Text
            cm.Parameters.Add(p24)
            Dim p25 As New SqlParameter("@totalcosto", Data.SqlDbType.Money)
            p25.Value = CType(Me.TxtTotalCosto.Text, Double)
            cm.Parameters.Add(p25)
            Dim p26 As New SqlParameter("@bodega", Data.SqlDbType.VarChar, 20)
            p26.Value = Me.TxtBodega.Text
            cm.Parameters.Add(p26)
            Dim p37 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            p37.Value = wtipodoc
            cm.Parameters.Add(p37)
            Dim p38 As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            p38.Value = wclasedoc
            cm.Parameters.Add(p38)
            '24072015--para pe
            Dim p56 As New SqlParameter("@ImpuestoTipo2", SqlDbType.VarChar, 20)
            ' This form supplies no values for the second tax and the fields that follow; each
            ' goes as an empty string or 0.
            p56.Value = ""
            cm.Parameters.Add(p56)
            Dim p57 As New SqlParameter("@ImpuestoCuenta2", SqlDbType.VarChar, 20)
            p57.Value = ""
            cm.Parameters.Add(p57)
            Dim p58 As New SqlParameter("@ImpuestoPorc2", SqlDbType.Decimal)
            p58.Value = 0
            cm.Parameters.Add(p58)
            Dim p59 As New SqlParameter("@ImpuestoValor2", SqlDbType.Decimal)
            p59.Value = 0
            cm.Parameters.Add(p59)
            Dim p60 As New SqlParameter("@ImpuestoRecupera2", SqlDbType.Char, 2)
            p60.Value = ""
            cm.Parameters.Add(p60)
            Dim p61 As New SqlParameter("@EsAnticipoPe", SqlDbType.VarChar, 20)
            p61.Value = ""
            cm.Parameters.Add(p61)
            Dim p62 As New SqlParameter("@EsOperaGratuPe", SqlDbType.VarChar, 20)
            p62.Value = ""
            cm.Parameters.Add(p62)
            Dim p63 As New SqlParameter("@EsOperaGratuMotPe", SqlDbType.VarChar, 20)
            p63.Value = ""
            cm.Parameters.Add(p63)
            Dim p64 As New SqlParameter("@LineaExenta2", SqlDbType.VarChar, 20)
            p64.Value = ""
            cm.Parameters.Add(p64)
            Dim p65 As New SqlParameter("@BienServ", SqlDbType.VarChar, 20)
            p65.Value = ""
            cm.Parameters.Add(p65)
            Dim p66 As New SqlParameter("@TipoBienServ", SqlDbType.VarChar, 20)
            p66.Value = ""
            cm.Parameters.Add(p66)


            Dim p51 As New SqlParameter("@IdDetalleAct", SqlDbType.BigInt)
            ' The procedure returns the saved detail id through this output parameter.
            p51.Direction = ParameterDirection.Output
            cm.Parameters.Add(p51)

            ' A failure here goes to Catch, so the form stays open with the user's data intact.
            cm.ExecuteNonQuery()
            Call Cierra_Coneccion()

            ' A form opened with xclasedoc "DesdeGuía" stays open and confirms the save. Any other
            ' caller gets the form closed.
            If Me.xclasedoc <> "DesdeGuía" Then
                Me.Close()
            Else
                MsgBox("Grabado Exitosamente")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Call Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Only the save button is disabled when Valida_Usuario("E3", 3) fails. The other controls stay
    ''' editable.
    ''' </summary>
    Private Sub Inicia_Usuario()
        If Not Valida_Usuario("E3", 3) Then
            Me.ButtonGrabar.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' The shared VELTEVIK_ variables are reset before the dialog opens. A cancelled dialog therefore
    ''' returns factor 0, not values left over from an earlier lookup, and the current unit and
    ''' factor are kept.
    ''' </summary>
    Private Sub ButtonAyudaUniEmbalaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click
        Dim f As New FormBUniEmbalaje
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = Me.TxtIdRec.Text
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varnum1 <> 0 Then
            Me.TxtUniEmbalaje.Text = VELTEVIK_varstr1
            ' Calcula must run after the factor changes, because the minimum quantity and minimum
            ' price depend on it.
            Me.TxtFactor.Text = VELTEVIK_varnum1
            Call Calcula()
        End If
    End Sub


    ''' <summary>
    ''' Picks a resource and fills most of the line from it. Values are copied back with no check,
    ''' so whatever the dialog leaves overwrites the fields, including the reset blanks and zeros if
    ''' it sets nothing.
    ''' </summary>
    Private Sub ButtonAyudaRecurso1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso1.Click
        Dim f As New FormBComprasOCRecursos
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
        If objTipoDoc.ZLibro = "LC" And objTipoDoc.ZOperacion = "R" Or objTipoDoc.ZLibro = "LCX " Then
            VELTEVIK_LlaveActual3 = "Todos"
        Else
            VELTEVIK_LlaveActual3 = "Pendientes"
        End If
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtIdRec.Text = VELTEVIK_varstr1
        Me.TxtNombre.Text = VELTEVIK_varstr2
        Me.TxtUnidad.Text = VELTEVIK_varstr3
        Me.TxtUniEmbalaje.Text = VELTEVIK_varstr4
        ' These numeric values become text by implicit conversion, formatted in the current
        ' culture.
        Me.TxtFactor.Text = VELTEVIK_varnum4
        Me.TxtIdGuia.Text = VELTEVIK_varnum1
        Me.TxtNroGuia.Text = VELTEVIK_varnum5
        ' N4 adds group separators, for example 1234.5 becomes "1,234.5000" in en-US. CType to
        ' Double in the current culture reads them back.
        Me.TxtCantidad.Text = VELTEVIK_varnum2.ToString("N4")
        Me.TxtPrecioMoneda.Text = VELTEVIK_varnum3.ToString("N4")
        Me.TxtDescDet.Text = VELTEVIK_varnum6.ToString("N2")
        Me.TxtNotas.Text = VELTEVIK_varstr5
        Call Calcula()
    End Sub


    ''' <summary>
    ''' Each amount box triggers a full recalculation when it loses focus.
    ''' </summary>
    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        Call Calcula()
    End Sub

    Private Sub TxtPrecioMoneda_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioMoneda.LostFocus
        Call Calcula()
    End Sub

    Private Sub TxtDescDet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDescDet.LostFocus
        Call Calcula()
    End Sub

    ''' <summary>
    ''' Rebuilds the derived amounts in order: quantity format, local price, subtotal, minimums,
    ''' then total cost. Each step reads the text written by the previous one.
    ''' </summary>
    Private Sub Calcula()
        Try
            Me.TxtCantidad.Text = CType(Me.TxtCantidad.Text, Double).ToString("N4")
            ' For the class in aClaseDoc(3), the quantity is forced to 0. Price and subtotal are
            ' then not recalculated, so the subtotal the user typed is kept.
            If wclasedoc = aClaseDoc(3) Then
                Me.TxtCantidad.Text = 0
            Else
                ' The local-currency price is the currency price times the exchange rate. Example:
                ' 10 × 800 = "8,000.0000".
                Me.TxtPrecio.Text = (CType(Me.TxtPrecioMoneda.Text, Double) * wcambio).ToString("N4")
                ' Subtotal is quantity times price minus the discount percentage. Example: 3 ×
                ' 8000 = 24000, less 10% = "21,600.00".
                Me.TxtSubTot.Text = (((CType(Me.TxtCantidad.Text, Double) * CType(Me.TxtPrecio.Text, Double)) - ((CType(Me.TxtCantidad.Text, Double) * CType(Me.TxtPrecio.Text, Double)) * CType(Me.TxtDescDet.Text, Double) / 100))).ToString("N2")
            End If
            Me.TxtCantMinima.Text = (CType(Me.TxtCantidad.Text, Double) * CType(Me.TxtFactor.Text, Double)).ToString("N2")
            ' Double division by a factor of 0 raises no exception; it gives infinity or NaN,
            ' which is then formatted into the box.
            Me.TxtPrecMinimo.Text = (CType(Me.TxtPrecio.Text, Double) / CType(Me.TxtFactor.Text, Double)).ToString("N2")
            ' A recoverable tax ("Si") stays out of the cost; otherwise the tax value is added.
            ' TxtImpuestoValor is only set when a tax is picked; while it is empty it counts as 0.
            Me.TxtTotalCosto.Text = CType(Me.TxtSubTot.Text, Double) + If(Me.ComboImpuestoRecupera.Text = "Si" OrElse Me.TxtImpuestoValor.Text = "", 0.0, CType(Me.TxtImpuestoValor.Text, Double))
        Catch ex As Exception
            ' A failed conversion stops the run at that step, so the fields after it keep their
            ' previous values.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The tax value is computed here from the subtotal at lookup time. Example: 19% of 21600 gives
    ''' "4,104.00". Calcula only reads this value, and no Calcula runs here, so the total cost
    ''' changes at the next recalculation.
    ''' </summary>
    Private Sub ButtonAyudaImpuesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpuesto.Click
        Dim f As New FormBImpEspecifico
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtImpuestoTipo.Text = VELTEVIK_varstr1
        Me.ComboImpuestoRecupera.Text = VELTEVIK_varstr2
        Me.TxtImpuestoPorc.Text = VELTEVIK_varnum1.ToString("N2")
        Me.TxtImpuestoValor.Text = ((CType(Me.TxtImpuestoPorc.Text, Double) * CType(Me.TxtSubTot.Text, Double)) / 100).ToString("N2")
        Me.TxtImpuestoCuenta.Text = VELTEVIK_varstr3
    End Sub

    ''' <summary>
    ''' Fills the tax account from one account dialog. The result is copied without a check, so an
    ''' empty VELTEVIK_varstr1 clears the field.
    ''' </summary>
    Private Sub ButtonAyudaImpCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpCuenta.Click
        Dim f As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtImpuestoCuenta.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Fills the same tax account field as the button above, but from a different account dialog,
    ''' with the same unchecked copy.
    ''' </summary>
    Private Sub ButtonAyudaImpCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpCuentaA.Click
        Dim f As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtImpuestoCuenta.Text = VELTEVIK_varstr1
    End Sub

End Class
