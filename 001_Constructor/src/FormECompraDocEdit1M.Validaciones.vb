' Saves one purchase document detail line only after a chain of checks, each of which shows a
' message and leaves the form open on failure. The button handler checks the fields required by
' the document class (wclasedoc), then runs Calcula and Verifica_Montos, then Grabar.
' Verifica_Montos compares the balances a stored procedure returns against a percentage tolerance
' read through Lee_Opciones. After saving, status updates, account recording and a centralization
' check run for the current document key, and the form closes. Option Compare Text makes every
' string "=" and "<>" here case-insensitive, so "si" matches "Si".
Option Compare Text

Partial Public Class FormECompraDocEdit1M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chequea_Saldo runs first, so a line over the remaining balance is rejected before any field
    ''' is checked.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If Chequea_Saldo() = False Then
            MsgBox("El valor ingresado excede el saldo por facturar.")
            Exit Sub
        End If
        ' Classes 0 and 3, or type 17, need a code with a name. Classes 1, 2, 4, 5 and 6 need a
        ' nonzero document number. Val gives 0 for text such as "abc", so that also fails.
        If wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3) Or (wtipodoc = aTipoDoc(17)) Then
            If TxtIdRec.Text = "" Or TxtNombre.Text = "" Then
                MsgBox("Debe agregar Codigo Valido.")
                Exit Sub
            End If
        Else
            If wclasedoc = aClaseDoc(1) Or wclasedoc = aClaseDoc(2) Or wclasedoc = aClaseDoc(4) Or wclasedoc = aClaseDoc(5) Or wclasedoc = aClaseDoc(6) Then
                ' Forcing "No" makes the cleanup before Grabar clear TxtBodega instead of the area
                ' and partida fields.
                ComboConStock.Text = "No"
                If Val(TxtIdGuia.Text) = 0 Then
                    MsgBox("Debe agregar Nº Documento Valido.")
                    Exit Sub
                End If
            End If
        End If


        If TxtUniEmbalaje.Text = "" And wclasedoc = aClaseDoc(0) Then
            MsgBox("Debe agregar Unidad de embalaje Valida.")
            Exit Sub
        End If

        ' IsNumeric guards CDbl so bad text gives a message rather than an exception. Class 3
        ' accepts a zero quantity and a zero price.
        If IsNumeric(TxtCantidad.Text) = True Then
            If CDbl(TxtCantidad.Text) = 0 And wclasedoc <> aClaseDoc(3) Then
                MsgBox("Debe agregar Cantidad valida distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Cantidad No es un numero valido.")
            Exit Sub
        End If
        If IsNumeric(TxtPrecio.Text) = True Then
            If CDbl(TxtPrecio.Text) = 0 And wclasedoc <> aClaseDoc(3) Then
                MsgBox("Debe agregar Precio valido distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Precio No es un numero valido.")
            Exit Sub
        End If

        ' Only classes 0 and 3 get the stock, account and tax checks below.
        If wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3) Then
            If ComboConStock.Text = "" Then
                MsgBox("Debe agregar Con Stock Valido.")
                Exit Sub
            End If
            ' Area and partida are required only for class 0 with "No". Class 3 with "No" skips
            ' both.
            If ComboConStock.Text = "No" And wclasedoc = aClaseDoc(0) Then
                If TxtCodigoArea.Text = "" Then
                    MsgBox("Debe agregar Codigo de Area Valido.")
                    Exit Sub
                End If
                If TxtPartida.Text = "" Then
                    MsgBox("Debe agregar Partida Valida.")
                    Exit Sub
                End If
            ElseIf (ComboConStock.Text = "Si") Then
                ' An xclasedoc of "NCValor" is exempt from the warehouse requirement.
                If TxtBodega.Text = "" And xclasedoc <> "NCValor" Then
                    MsgBox("Debe agregar Bodega Valida.")
                    Exit Sub
                End If
            End If
            If TxtCResultado.Text = "" Then
                MsgBox("Debe agregar C.Resultado Valido.")
                Exit Sub
            End If
            If ComboConImpEspecifico.Text = "" Then
                MsgBox("Debe agregar Con Imp.Especifico Valido.")
                Exit Sub
            End If
            ' The tax account is required only when the specific tax is both applied and
            ' recoverable.
            If ComboConImpEspecifico.Text = "Si" And (TxtImpuestoCuenta.Text = "" And ComboImpuestoRecupera.Text = "Si") Then
                MsgBox("Debe agregar Cuenta contable de Imp.Especifico Valida.")
                Exit Sub
            End If
            ' Example: unit "UN", packing "CJ" and factor 1 is rejected, while factor 12 passes.
            ' "un" against "UN" counts as equal under text comparison.
            If TxtUnidad.Text <> TxtUniEmbalaje.Text And CDbl(TxtFactor.Text) = 1 Then
                MsgBox("Debe revizar Factor de conversion de Unidad de embalaje. Si esta es distinta de Unidad minima, Factor no puede ser igual a 1")
                Exit Sub
            End If
        End If

        ' Calcula runs before Verifica_Montos, which sends TxtSubTot, TxtDescDet and
        ' TxtPrecioMoneda to the stored procedure.
        Calcula()
        If Verifica_Montos() = False Then
            Exit Sub
        End If

        ' Only one location set is kept: warehouse for stock lines, and area, partida and TxtIdDet
        ' for the rest.
        If ComboConStock.Text = "Si" Then
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
        Else
            TxtBodega.Text = ""
        End If
        ' This check runs after the cleanup above, so if it fails, the cleared fields stay
        ' cleared.
        If (VELTEVIK_Pais.ToUpper = "ECUADOR") Or (VELTEVIK_Pais.ToUpper = "PERU") Or VELTEVIK_Pais.ToUpper = "GUATEMALA" Then
            If ComboBienServ.Text = "" Then
                MsgBox("Debe Agregar Tipo de Bien o Servicio")
                Exit Sub
            End If
        End If

        Grabar()

        ' The source document's status is updated by class. Classes 4, 5 and 6 skip this step.
        If wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3) Then
            Actualiza_Estados("O.Compra", Val(TxtIdGuia.Text))
        ElseIf wclasedoc = aClaseDoc(1) Then
            Actualiza_Estados("Doc.Compra", Val(TxtIdGuia.Text))
        ElseIf wclasedoc = aClaseDoc(2) Then
            Actualiza_Estados("EPago", Val(TxtIdGuia.Text))
        End If

        ' These calls use MOD_LlaveActual2 as the key of the document being edited, in this order,
        ' after Grabar.
        Graba_DocumentoCuentas(MOD_LlaveActual2)
        Actualiza_Estados("Doc.Compra", MOD_LlaveActual2)
        Chequea_Cuentas_Centralizacion(MOD_LlaveActual2)
        Me.Close()

    End Sub
    Private Function Verifica_Montos() As Boolean
        ' The result starts as True; a failed tolerance check, a missing row or an error sets it
        ' to False.
        Verifica_Montos = True
        ' Declared outside the Try so the Finally block can close the reader.
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_compdocdetalle_Verificar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim parIdDetalle As New SqlClient.SqlParameter("@IdDetalle", SqlDbType.BigInt)
            parIdDetalle.Value = Val(TxtIdDetalle.Text)
            cmd.Parameters.Add(parIdDetalle)
            Dim paridguia As New SqlClient.SqlParameter("@idguia", SqlDbType.BigInt)
            paridguia.Value = Val(TxtIdGuia.Text)
            cmd.Parameters.Add(paridguia)
            Dim parfactor As New SqlClient.SqlParameter("@factor", SqlDbType.Money)
            parfactor.Value = CDbl(TxtFactor.Text)
            cmd.Parameters.Add(parfactor)
            Dim parcantidad As New SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
            parcantidad.Value = CDbl(TxtCantidad.Text)
            cmd.Parameters.Add(parcantidad)
            Dim parpreciomoneda As New SqlClient.SqlParameter("@preciomoneda", SqlDbType.Money)
            parpreciomoneda.Value = CDbl(TxtPrecioMoneda.Text)
            cmd.Parameters.Add(parpreciomoneda)
            Dim parprecio As New SqlClient.SqlParameter("@precio", SqlDbType.Money)
            parprecio.Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add(parprecio)
            Dim pardescdet As New SqlClient.SqlParameter("@descdet", SqlDbType.Money)
            pardescdet.Value = CDbl(TxtDescDet.Text)
            cmd.Parameters.Add(pardescdet)
            Dim parsubtot As New SqlClient.SqlParameter("@subtot", SqlDbType.Money)
            parsubtot.Value = CDbl(TxtSubTot.Text)
            cmd.Parameters.Add(parsubtot)
            Dim partipodoc As New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            partipodoc.Value = wtipodoc
            cmd.Parameters.Add(partipodoc)
            Dim parclasedoc As New SqlClient.SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            parclasedoc.Value = wclasedoc
            cmd.Parameters.Add(parclasedoc)
            ' Only the first returned row is read.
            dr = cmd.ExecuteReader
            If dr.Read Then
                Dim wporc As Double = CDbl(Lee_Opciones("PorcDesviacionOC"))
                Dim wdesviacion As Double

                ' This compares literal class names rather than aClaseDoc entries. Any other class
                ' passes once a row is found.
                If wclasedoc = "Segun O.Compra" Or wclasedoc = "Segun OC.x Valor" Then

                    ' Example: a percentage of 5 and a quantity of 200 give a tolerance of 10. A
                    ' CantSaldo of -8 passes, -12 fails, and a null counts as 0 and passes.
                    wdesviacion = (wporc * CDbl(TxtCantidad.Text)) / 100

                    ' "And" does not short-circuit, so the balance expression is evaluated even
                    ' when the option is off.
                    If Lee_Opciones("ValidaOCVC") = "Si" And ((IIf(IsDBNull(dr("CantSaldo")), 0, dr("CantSaldo"))) < -wdesviacion) Then
                        MsgBox("Cantidad supera a la ordenada en :" & IIf(IsDBNull(dr("CantSaldo")), 0, dr("CantSaldo")))
                        Verifica_Montos = False
                    End If

                    ' Same rule on the amount: 5 percent of a subtotal of 1000 allows a TotSaldo
                    ' down to -50.
                    wdesviacion = (wporc * CDbl(TxtSubTot.Text)) / 100

                    If Lee_Opciones("ValidaOCVT") = "Si" And ((IIf(IsDBNull(dr("TotSaldo")), 0, dr("TotSaldo"))) < -wdesviacion) Then
                        MsgBox("Total supera al ordenado en :" & IIf(IsDBNull(dr("TotSaldo")), 0, dr("TotSaldo")))
                        Verifica_Montos = False
                    End If

                ElseIf wclasedoc = "Segun G.Despacho" Then
                    ' For dispatch guides, only the total is checked.
                    wdesviacion = (wporc * CDbl(TxtSubTot.Text)) / 100

                    If Lee_Opciones("ValidaGDVT") = "Si" And ((IIf(IsDBNull(dr("TotSaldo")), 0, dr("TotSaldo"))) < -wdesviacion) Then
                        MsgBox("Valor supera al Neto de la Guia de despacho en :" & IIf(IsDBNull(dr("TotSaldo")), 0, dr("TotSaldo")))
                        Verifica_Montos = False
                    End If
                End If

            Else
                ' With no row for the document, the save is refused.
                MsgBox("Error. No encontro Datos del documento.")
                Verifica_Montos = False
            End If
        Catch ex As Exception
            ' Any exception shows its full text and returns False, so ButtonGrabar_Click stops
            ' before Grabar.
            MsgBox(ex.ToString)
            Verifica_Montos = False
        Finally
            ' The reader and the connection are closed on every path, including errors.
            If dr IsNot Nothing Then dr.Close()
            Cierra_Coneccion()
        End Try
    End Function
End Class
