' Validates and saves one detail line of a purchase document against the order or dispatch guide
' it is based on, using stored procedures on the shared connection Conn. Verifica_Montos sends the
' line's values to a verification procedure and compares the returned balances against a
' percentage tolerance. Grabar inserts the line and writes the new id back into TxtIdDetalle,
' which Verifica_Montos later sends as @IdDetalle. Both methods open Conn with Abre_Coneccion and
' close it with Cierra_Coneccion on success and on error. Button handlers pass data to and from
' dialogs through the VELTEVIK_ globals, and lost-focus handlers recompute the line through
' Calcula. Option Compare Text makes every string comparison here case-insensitive, so "SI", "si"
' and "Si" match alike.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormBCompraOCRecursosMultDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as True, and each failing check sets False without returning early, so several
    ''' messages can appear in one call. A missing row or any exception also gives False.
    ''' </summary>
    Private Function Verifica_Montos() As Boolean
        Verifica_Montos = True
        Dim SQLValida As SqlDataReader = Nothing
        Dim SQLcomm5 As SqlCommand
        Try
            Call Abre_Coneccion(False)

            SQLcomm5 = New SqlCommand("TORVEREX_compdocdetalle_Verificar", Conn)
            SQLcomm5.CommandType = CommandType.StoredProcedure
            Dim Parameter100b As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
            ' Val yields 0 for empty or non-numeric ids. The CDbl conversions below throw on such
            ' text instead, which lands in the Catch and makes the check fail.
            Parameter100b.Value = Val(TxtIdDetalle.Text)
            SQLcomm5.Parameters.Add(Parameter100b)
            Dim Parameter101b As New SqlParameter("@idguia", SqlDbType.BigInt)
            Parameter101b.Value = Val(TxtIdGuia.Text)
            SQLcomm5.Parameters.Add(Parameter101b)
            Dim Parameter102b As New SqlParameter("@factor", SqlDbType.Money)
            Parameter102b.Value = CDbl(TxtFactor.Text)
            SQLcomm5.Parameters.Add(Parameter102b)
            Dim Parameter103b As New SqlParameter("@cantidad", SqlDbType.Money)
            Parameter103b.Value = CDbl(TxtCantidad.Text)
            SQLcomm5.Parameters.Add(Parameter103b)
            Dim Parameter104b As New SqlParameter("@preciomoneda", SqlDbType.Money)
            Parameter104b.Value = CDbl(TxtPrecioMoneda.Text)
            SQLcomm5.Parameters.Add(Parameter104b)
            Dim Parameter105b As New SqlParameter("@precio", SqlDbType.Money)
            Parameter105b.Value = CDbl(TxtPrecio.Text)
            SQLcomm5.Parameters.Add(Parameter105b)
            Dim Parameter106b As New SqlParameter("@descdet", SqlDbType.Money)
            Parameter106b.Value = CDbl(TxtDescDet.Text)
            SQLcomm5.Parameters.Add(Parameter106b)
            Dim Parameter107b As New SqlParameter("@subtot", SqlDbType.Decimal)
            ' Guides keep the decimal subtotal. Other documents send CLng, which rounds to a whole
            ' number with ties to even, so 1234.5 becomes 1234 and 1235.5 becomes 1236.
            If VELTEVIK_EsGuia = "Si" Then
                Parameter107b.Value = CDbl(TxtSubTot.Text)
            Else
                Parameter107b.Value = CLng(TxtSubTot.Text)
            End If
            SQLcomm5.Parameters.Add(Parameter107b)
            Dim Parameter108b As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            Parameter108b.Value = zTipoDoc
            SQLcomm5.Parameters.Add(Parameter108b)
            Dim Parameter109b As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            Parameter109b.Value = zClaseDoc
            SQLcomm5.Parameters.Add(Parameter109b)

            ' Only the first row returned by the procedure is read.
            SQLValida = SQLcomm5.ExecuteReader
            If SQLValida.Read Then

                ' The option is a percentage. Each tolerance below is that percentage of the
                ' line's own value. A non-numeric option makes CDbl throw, and the check fails
                ' through the Catch.
                Dim pordesviacion As Double = CDbl(Lee_Opciones("PorcDesviacionOC"))
                Dim monto1 As Double
                Dim monto2 As Double
                If IIf(System.DBNull.Value.Equals(SQLValida("CantSaldo")) = True, 0, SQLValida("CantSaldo")) <> 0 And System.DBNull.Value.Equals(SQLValida("CantSaldo")) = False Then
                    monto2 = CDbl(IIf(System.DBNull.Value.Equals(SQLValida("TotSaldo")) = True, 0, SQLValida("TotSaldo")) / IIf(System.DBNull.Value.Equals(SQLValida("CantSaldo")) = True, 0, SQLValida("CantSaldo")))
                Else
                    monto2 = 0
                End If
                ' Both order-based classes check quantity, price and total, each behind its own
                ' option flag. A guide-based line checks only the total. Any other class runs no
                ' check and stays True.
                If zClaseDoc = "Segun O.Compra" Or zClaseDoc = "Segun OC.x Valor" Then
                    ' Tolerance in units. With 5% and a quantity of 200 it is 10, so a CantSaldo
                    ' of -12 fails and -8 passes.
                    monto1 = pordesviacion * CDbl(TxtCantidad.Text) / 100

                    ' A negative balance means the line exceeds what was ordered. It fails only
                    ' when the excess is beyond the tolerance. A DBNull balance counts as 0, so it
                    ' passes.
                    If Lee_Opciones("ValidaOCVC") = "Si" And IIf(System.DBNull.Value.Equals(SQLValida("CantSaldo")) = True, 0, SQLValida("CantSaldo")) < -monto1 Then
                        MsgBox("Cantidad supera a la ordenada en :" & IIf(System.DBNull.Value.Equals(SQLValida("CantSaldo")) = True, 0, SQLValida("CantSaldo")))
                        Verifica_Montos = False
                    End If

                    monto1 = pordesviacion * CDbl(TxtPrecio.Text) / 100
                    ' The price fails only when both PrecSaldo and PrecSaldo1 are below the
                    ' negative tolerance. For example, with a price of 1000 and 5%, the tolerance
                    ' is 50; -60 and -70 fail, but -60 and -30 pass. The message reports PrecSaldo
                    ' only.
                    If Lee_Opciones("ValidaOCVV") = "Si" And IIf(System.DBNull.Value.Equals(SQLValida("PrecSaldo")) = True, 0, SQLValida("PrecSaldo")) < -monto1 Then
                        If IIf(System.DBNull.Value.Equals(SQLValida("PrecSaldo1")) = True, 0, SQLValida("PrecSaldo1")) < -monto1 Then
                            MsgBox("Precio supera al ordenado en :" & IIf(System.DBNull.Value.Equals(SQLValida("PrecSaldo")) = True, 0, SQLValida("PrecSaldo")))
                            Verifica_Montos = False
                        End If
                    End If
                    ' The total tolerance is based on the subtotal, which is sent rounded or
                    ' unrounded as above.
                    monto1 = pordesviacion * CDbl(TxtSubTot.Text) / 100
                    If Lee_Opciones("ValidaOCVT") = "Si" And IIf(System.DBNull.Value.Equals(SQLValida("TotSaldo")) = True, 0, SQLValida("TotSaldo")) < -monto1 Then
                        MsgBox("Total supera al ordenado en :" & IIf(System.DBNull.Value.Equals(SQLValida("TotSaldo")) = True, 0, SQLValida("TotSaldo")))
                        Verifica_Montos = False
                    End If

                ElseIf zClaseDoc = "Segun G.Despacho" Then
                    ' For guide-based lines the total is compared against the guide's net balance,
                    ' with the same percentage applied to the subtotal.
                    monto1 = pordesviacion * CDbl(TxtSubTot.Text) / 100
                    If Lee_Opciones("ValidaGDVT") = "Si" And IIf(System.DBNull.Value.Equals(SQLValida("TotSaldo")) = True, 0, SQLValida("TotSaldo")) < -monto1 Then
                        MsgBox("Valor supera al Neto de la Guia de despacho en :" & IIf(System.DBNull.Value.Equals(SQLValida("TotSaldo")) = True, 0, SQLValida("TotSaldo")))
                        Verifica_Montos = False
                    End If
                End If
            Else
                ' No row means there is nothing to compare against, so the line is rejected.
                MsgBox("Error. No encontro Datos del documento.")
                Verifica_Montos = False
            End If
            ' The reader is closed before the connection, since it holds Conn while open.
            SQLValida.Close()

            Call Cierra_Coneccion()

        Catch ex As Exception
            ' The reader may still be open if a conversion or column read threw, so it is closed
            ' before the connection.
            MsgBox(ex.ToString)
            If SQLValida IsNot Nothing AndAlso Not SQLValida.IsClosed Then SQLValida.Close()
            Call Cierra_Coneccion()
            Verifica_Montos = False
        End Try
    End Function

    Private Sub Grabar()
        Dim cmd As SqlCommand
        Try
            Call Abre_Coneccion(False)
            cmd = New SqlCommand("TORVEREX_compdocdetalle_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Parameters are added by name, so their order in the collection does not need to
            ' match the procedure.
            Dim Parameter1 As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
            Parameter1.Value = 0
            cmd.Parameters.Add(Parameter1)
            Dim Parameter2 As New SqlParameter("@idcabeza", SqlDbType.BigInt)
            Parameter2.Value = Val(TxtIdCabeza.Text)
            cmd.Parameters.Add(Parameter2)
            Dim Parameter2b As New SqlParameter("@idguia", SqlDbType.BigInt)
            Parameter2b.Value = Val(TxtIdGuia.Text)
            cmd.Parameters.Add(Parameter2b)
            Dim Parameter3 As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            Parameter3.Value = TxtIdRec.Text
            cmd.Parameters.Add(Parameter3)
            Dim Parameter4 As New SqlParameter("@nombre", SqlDbType.VarChar, 120)
            Parameter4.Value = TxtNombre.Text
            cmd.Parameters.Add(Parameter4)
            Dim Parameter5 As New SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            Parameter5.Value = TxtUniEmbalaje.Text
            cmd.Parameters.Add(Parameter5)
            Dim Parameter6 As New SqlParameter("@factor", SqlDbType.Money)
            Parameter6.Value = CDbl(TxtFactor.Text)
            cmd.Parameters.Add(Parameter6)
            Dim Parameter7 As New SqlParameter("@cantidad", SqlDbType.Money)
            Parameter7.Value = CDbl(TxtCantidad.Text)
            cmd.Parameters.Add(Parameter7)
            Dim Parameter7b As New SqlParameter("@PrecioMoneda", SqlDbType.Money)
            Parameter7b.Value = CDbl(TxtPrecioMoneda.Text)
            cmd.Parameters.Add(Parameter7b)
            Dim Parameter8 As New SqlParameter("@precio", SqlDbType.Money)
            Parameter8.Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add(Parameter8)
            Dim Parameter9 As New SqlParameter("@descdet", SqlDbType.Money)
            Parameter9.Value = CDbl(TxtDescDet.Text)
            cmd.Parameters.Add(Parameter9)
            Dim Parameter10 As New SqlParameter("@subtot", SqlDbType.Decimal)
            ' The subtotal is rounded to a whole number with CLng only for Chile when the document
            ' is not a guide. Every other country sends it with decimals.
            If VELTEVIK_Pais.ToUpper.ToString = "CHILE" Then
                If VELTEVIK_EsGuia = "Si" Then
                    Parameter10.Value = CDbl(TxtSubTot.Text)
                Else
                    Parameter10.Value = CLng(TxtSubTot.Text)
                End If
            Else
                Parameter10.Value = CDbl(TxtSubTot.Text)
            End If
            cmd.Parameters.Add(Parameter10)
            Dim Parameter11 As New SqlParameter("@notas", SqlDbType.VarChar, 60)
            Parameter11.Value = TxtNotas.Text
            cmd.Parameters.Add(Parameter11)
            Dim Parameter12 As New SqlParameter("@ConStock", SqlDbType.VarChar, 2)
            Parameter12.Value = ComboConStock.Text
            cmd.Parameters.Add(Parameter12)
            Dim Parameter13 As New SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
            Parameter13.Value = TxtCodigoArea.Text
            cmd.Parameters.Add(Parameter13)
            Dim Parameter14 As New SqlParameter("@Partida", SqlDbType.VarChar, 15)
            Parameter14.Value = TxtPartida.Text
            cmd.Parameters.Add(Parameter14)
            Dim Parameter15 As New SqlParameter("@IdDet", SqlDbType.BigInt)
            Parameter15.Value = Val(TxtIdDet.Text)
            cmd.Parameters.Add(Parameter15)
            Dim Parameter16 As New SqlParameter("@lineaexenta", SqlDbType.VarChar, 2)
            ' Tax, exemption and accounting fields are sent as fixed empty or zero values, so no
            ' tax data is entered from this form.
            Parameter16.Value = "No"
            cmd.Parameters.Add(Parameter16)
            Dim Parameter17 As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            Parameter17.Value = zCResultado
            cmd.Parameters.Add(Parameter17)
            Dim Parameter18 As New SqlParameter("@cuentacontable", SqlDbType.VarChar, 20)
            Parameter18.Value = ""
            cmd.Parameters.Add(Parameter18)
            Dim Parameter19 As New SqlParameter("@impuestotipo", SqlDbType.VarChar, 10)
            Parameter19.Value = ""
            cmd.Parameters.Add(Parameter19)
            Dim Parameter20 As New SqlParameter("@impuestorecupera", SqlDbType.VarChar, 2)
            Parameter20.Value = "No"
            cmd.Parameters.Add(Parameter20)
            Dim Parameter21 As New SqlParameter("@impuestoporc", SqlDbType.Money)
            Parameter21.Value = 0
            cmd.Parameters.Add(Parameter21)
            Dim Parameter22 As New SqlParameter("@impuestovalor", SqlDbType.Money)
            Parameter22.Value = 0
            cmd.Parameters.Add(Parameter22)
            Dim Parameter23 As New SqlParameter("@impuestocuenta", SqlDbType.VarChar, 20)
            Parameter23.Value = ""
            cmd.Parameters.Add(Parameter23)
            ' The total cost is the subtotal again, with the same country and guide rounding rule.
            Dim Parameter24 As New SqlParameter("@totalcosto", SqlDbType.Decimal)
            If VELTEVIK_Pais.ToUpper.ToString = "CHILE" Then
                If VELTEVIK_EsGuia = "Si" Then
                    Parameter24.Value = CDbl(TxtSubTot.Text)
                Else
                    Parameter24.Value = CLng(TxtSubTot.Text)
                End If
            Else
                Parameter24.Value = CDbl(TxtSubTot.Text)
            End If
            cmd.Parameters.Add(Parameter24)
            Dim Parameter25 As New SqlParameter("@bodega", SqlDbType.VarChar, 20)
            Parameter25.Value = TxtBodega.Text
            cmd.Parameters.Add(Parameter25)
            Dim Parameter26 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            Parameter26.Value = zTipoDoc
            cmd.Parameters.Add(Parameter26)
            Dim Parameter27 As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            Parameter27.Value = zClaseDoc
            cmd.Parameters.Add(Parameter27)
            Dim Parameter16b As New SqlParameter("@IdDetalleAct", SqlDbType.BigInt)
            ' The output parameter carries no input value and is read back after execution.
            Parameter16b.Direction = ParameterDirection.Output
            cmd.Parameters.Add(Parameter16b)
            Dim Parameter1b As New SqlParameter("@ImpuestoTipo2", SqlDbType.VarChar, 20)
            Parameter1b.Value = ""
            cmd.Parameters.Add(Parameter1b)
            Dim Parameter2d As New SqlParameter("@ImpuestoCuenta2", SqlDbType.VarChar, 20)
            Parameter2d.Value = ""
            cmd.Parameters.Add(Parameter2d)
            Dim Parameter3b As New SqlParameter("@ImpuestoPorc2", SqlDbType.Decimal)
            Parameter3b.Value = 0
            cmd.Parameters.Add(Parameter3b)
            Dim Parameter4b As New SqlParameter("@ImpuestoValor2", SqlDbType.Decimal)
            Parameter4b.Value = 0
            cmd.Parameters.Add(Parameter4b)
            Dim Parameter5b As New SqlParameter("@ImpuestoRecupera2", SqlDbType.Char, 2)
            Parameter5b.Value = ""
            cmd.Parameters.Add(Parameter5b)
            ' Peru and Guatemala send the goods/service choice from ComboBienServ. Only Peru also
            ' sends @TipoBienServ, so a Guatemala call has no such parameter. All other countries
            ' send both as empty strings.
            If VELTEVIK_Pais.ToUpper = "PERU" Or VELTEVIK_Pais.ToUpper = "GUATEMALA" Then
                Dim Parameter6b As New SqlParameter("@BienServ", SqlDbType.VarChar, 20)
                Parameter6b.Value = ComboBienServ.Text
                cmd.Parameters.Add(Parameter6b)
                If VELTEVIK_Pais.ToUpper = "PERU" Then
                    Dim Parameter7c As New SqlParameter("@TipoBienServ", SqlDbType.VarChar, 20)
                    Parameter7c.Value = ComboTipo.Text
                    cmd.Parameters.Add(Parameter7c)
                End If

            Else
                Dim Parameter6b As New SqlParameter("@BienServ", SqlDbType.VarChar, 20)
                Parameter6b.Value = ""
                cmd.Parameters.Add(Parameter6b)
                Dim Parameter6c As New SqlParameter("@TipoBienserv", SqlDbType.VarChar, 20)
                Parameter6c.Value = ""
                cmd.Parameters.Add(Parameter6c)
            End If
            Dim Parameter7_0 As New SqlParameter("@EsAnticipoPe", SqlDbType.VarChar, 20)
            Parameter7_0.Value = ""
            cmd.Parameters.Add(Parameter7_0)
            Dim Parameter7_1 As New SqlParameter("@EsOperaGratuPe", SqlDbType.VarChar, 20)
            Parameter7_1.Value = ""
            cmd.Parameters.Add(Parameter7_1)
            Dim Parameter7_2 As New SqlParameter("@EsOperaGratuMotPe", SqlDbType.VarChar, 20)
            Parameter7_2.Value = ""
            cmd.Parameters.Add(Parameter7_2)

            Dim Parameter7_3 As New SqlParameter("@LineaExenta2", SqlDbType.VarChar, 20)
            Parameter7_3.Value = ""
            cmd.Parameters.Add(Parameter7_3)

            Dim Parameter7_4 As New SqlParameter("@IdNVenta", SqlDbType.BigInt)
            ' Val turns an empty sales-order id into 0.
            Parameter7_4.Value = Val(txtIdNV.Text)
            cmd.Parameters.Add(Parameter7_4)
            ' The command runs through ExecuteReader, and its result set is not read.
            cmd.ExecuteReader()
            Call Cierra_Coneccion()
            ' The new line id lands in TxtIdDetalle, where Verifica_Montos picks it up as
            ' @IdDetalle.
            TxtIdDetalle.Text = Parameter16b.Value

        Catch ex As Exception
            ' On failure TxtIdDetalle keeps its previous value, and the connection is still
            ' closed.
            MsgBox(ex.ToString)
            Call Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a packaging unit for the current resource. Values come back through the
    ''' VELTEVIK_ globals.
    ''' </summary>
    Private Sub ButtonAyudaUniEmbalaje_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click
        Dim autoriz = New FormBUniEmbalaje()
        ' The globals are cleared before the dialog, so a dialog that sets nothing leaves an empty
        ' unit and a factor of 0.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = TxtIdRec.Text
        VELTEVIK_AccionActual = "Seleccionar"
        autoriz.ShowDialog()
        ' The chosen unit and its factor are read back from the globals after the dialog closes.
        TxtUniEmbalaje.Text = VELTEVIK_varstr1
        TxtFactor.Text = VELTEVIK_varnum1
        ' The quantity is converted into the new packaging unit only when both the quantity and
        ' the factor are nonzero, which avoids dividing by zero. For example, 120 with a factor of
        ' 12 becomes 10.00000. A zero factor leaves the quantity unchanged and skips Calcula.
        If TxtCantidad.Text <> 0 And CDbl(TxtFactor.Text) <> 0 Then
            TxtCantidad.Text = CDbl(TxtCantidad.Text) / CDbl(TxtFactor.Text)
            ' N5 keeps five decimals and adds group separators for the current culture.
            TxtCantidad.Text = (CDbl(TxtCantidad.Text)).ToString("N5")
            Call Calcula()
        End If
    End Sub

    ''' <summary>
    ''' Opens the resource of the selected grid row in edit mode. The key is passed through
    ''' VELTEVIK_LlaveActual, and KeyBuscar keeps the order detail id of that row.
    ''' </summary>
    Private Sub ButtonRecursos_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRecursos.Click
        ' The form is created before the selection check, and it is disposed at the end on every
        ' path.
        Dim FmRecurso As New FormERecursos
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' A current cell alone is not enough; it must also be selected.
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                ' KeyBuscar takes the row's IdODetalle before the dialog opens.
                KeyBuscar = DGVBuscar.Item("IdODetalle", DGVBuscar.CurrentCell.RowIndex).Value
                FmRecurso.ShowDialog()
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
        FmRecurso.Dispose()
    End Sub

    ''' <summary>
    ''' Leaving the quantity field recomputes the line totals.
    ''' </summary>
    Private Sub TxtCantidad_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtCantidad.LostFocus
        Call Calcula()
    End Sub

    Private Sub TxtPrecioMoneda_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtPrecioMoneda.LostFocus
        ' Editing the foreign-currency price clears TxtPrecioMonedaImp to 0 before the
        ' recalculation.
        TxtPrecioMonedaImp.Text = 0
        Call Calcula()
    End Sub

    ''' <summary>
    ''' Leaving the discount field recomputes the line totals.
    ''' </summary>
    Private Sub TxtDescDet_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtDescDet.LostFocus
        Call Calcula()
    End Sub

    ''' <summary>
    ''' Leaving this field recomputes the line with whatever value the user entered.
    ''' </summary>
    Private Sub TxtPrecioMonedaImp_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtPrecioMonedaImp.LostFocus
        Call Calcula()
    End Sub

End Class
