' Keeps the purchase document's header totals in step with user edits and with a pop-up panel of
' totals fields (the GT fields). Most header fields call Calcula_TotalesCABEZA(0) and then
' ComparaCalculos(True) when they lose focus. The pop-up opens with its fields zeroed, and each of
' those fields recalculates through Calcula_TotalesCABEZAGT and then Calcula_TotalesCABEZA.
' Closing with btnCierraPopUp copies the pop-up values back into the header, while btnSalirPopUp
' only hides the panel. CalculaTotalDoc reads a document total from a stored procedure. Option
' Compare Text makes the country name comparisons case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies totals between the header and the pop-up. Option 0 copies header to pop-up, option 1
    ''' copies pop-up to header, and any other value does nothing.
    ''' </summary>
    Private Sub TraspasaTotalesGT(ByVal opcion As Integer)
        Select Case opcion
            Case 0
                ' The pop-up total is net plus IVA, formatted with the current culture's N2. For
                ' example, 1000 + 190 gives "1,190.00" in en-US. These conversions are unchecked,
                ' so a non-numeric header field throws an InvalidCastException.
                txtTotalGT.Text = (CType(TxtNeto.Text, Decimal) + CType(TxtIva.Text, Decimal)).ToString("N2")
                txtEspecificoGT.Text = CType(TxtEspecifico.Text, Decimal).ToString("N2")
                txtExentoGT.Text = CType(TxtExento.Text, Decimal).ToString("N2")
                txtNetoGT.Text = CType(TxtNeto.Text, Decimal).ToString("N2")
                txtIVAGT.Text = CType(TxtIva.Text, Decimal).ToString("N2")
                txtIVARetGT.Text = CType(TxtIvaRet.Text, Decimal).ToString("N2")
                txtRetImpRentGT.Text = CType(TxtRetImpRent.Text, Decimal).ToString("N2")
                txtAPagarGT.Text = txtApagar.Text

            Case 1
                ' Each value falls back to 0 when the pop-up text is not numeric. The header
                ' TxtTotal takes the amount to pay, not txtTotalGT.
                TxtTotal.Text = If(IsNumeric(txtAPagarGT.Text), CType(txtAPagarGT.Text, Decimal).ToString("N2"), 0)
                TxtEspecifico.Text = If(IsNumeric(txtEspecificoGT.Text), CType(txtEspecificoGT.Text, Decimal).ToString("N2"), 0)
                TxtExento.Text = If(IsNumeric(txtExentoGT.Text), CType(txtExentoGT.Text, Decimal).ToString("N2"), 0)
                TxtNeto.Text = If(IsNumeric(txtNetoGT.Text), CType(txtNetoGT.Text, Decimal).ToString("N2"), 0)
                TxtIva.Text = If(IsNumeric(txtIVAGT.Text), CType(txtIVAGT.Text, Decimal).ToString("N2"), 0)
                TxtIvaRet.Text = If(IsNumeric(txtIVARetGT.Text), CType(txtIVARetGT.Text, Decimal).ToString("N2"), 0)
                TxtRetImpRent.Text = If(IsNumeric(txtRetImpRentGT.Text), CType(txtRetImpRentGT.Text, Decimal).ToString("N2"), 0)
                ' The income-tax retention goes to both the header field and its detail
                ' counterpart.
                TxtRetImpRentaDet.Text = If(IsNumeric(txtRetImpRentGT.Text), CType(txtRetImpRentGT.Text, Decimal).ToString("N2"), 0)
                txtApagar.Text = txtAPagarGT.Text

                If IsNumeric(txtAPagarGT.Text) And IsNumeric(txtRetImpRentGT.Text) Then
                    ' The sum is amount to pay minus the retention. The N2 strings are converted
                    ' back to Decimal for the subtraction. For example, "1,190.00" − "10.00" gives
                    ' "1,180.00".
                    TxtSumasCab.Text = CType(CType(txtAPagarGT.Text, Decimal).ToString("N2") - CType(txtRetImpRentGT.Text, Decimal).ToString("N2"), Decimal).ToString("N2")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Asks the stored procedure for the total of the document whose header id is in TxtIdCabeza,
    ''' scoped by VELTEVIK_Cliente and VELTEVIK_Empresa. It reads only the first column of the first row.
    ''' </summary>
    Private Sub CalculaTotalDoc()
        Dim MCommand As New SqlCommand
        Dim MData_Adapter As New SqlDataAdapter
        Dim MData_Table As New DataTable

        Try

            Abre_Coneccion(False)
            MCommand.Connection = Conn
            MCommand.CommandType = CommandType.StoredProcedure
            MCommand.CommandTimeout = 1500
            MCommand.Parameters.Add("@Cliente", SqlDbType.VarChar).Value = VELTEVIK_Cliente
            MCommand.Parameters.Add("@Empresa", SqlDbType.VarChar).Value = VELTEVIK_Empresa
            ' Non-numeric or empty TxtIdCabeza text makes this conversion throw. The Catch block
            ' below then reports the error.
            MCommand.Parameters.Add("@IdCabeza", SqlDbType.Int).Value = CType(TxtIdCabeza.Text, Integer)
            MCommand.CommandText = "TORVEREX_CalculaTotal_DocCompras"
            MData_Adapter.SelectCommand = MCommand
            MData_Adapter.Fill(MData_Table)
            Cierra_Coneccion()

            If MData_Table.Rows.Count > 0 Then
                If IsNumeric(TxtTotalDoc.Text) Then
                    ' The field is overwritten only when the result has a row and the field
                    ' already holds a numeric value. Otherwise it keeps its previous text.
                    TxtTotalDoc.Text = CType(MData_Table.Rows(0).Item(0), Decimal).ToString("N2")
                End If
            End If

        Catch ex As Exception
            ' Any failure here, from the connection, the conversion or the procedure, is shown as
            ' a message box and not rethrown.
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub TxtDescuentos_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDescuentos.LostFocus
        ' Mode 0 recalculates the header, and ComparaCalculos then checks the result with IVA
        ' included. Most header fields below follow this same pair of calls.
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtAnticipos_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAnticipos.LostFocus
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtSumasCab_Lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSumasCab.LostFocus
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub btnCierraPopUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCierraPopUp.Click
        ' The pop-up values are copied first so that the recalculation in mode 1 works on them.
        ' Hiding the panel afterwards commits the edit.
        TraspasaTotalesGT(1)
        Calcula_TotalesCABEZA(1)
        PopUpTotales.Visible = False
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub btnSalirPopUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalirPopUp.Click
        ' Hides the panel without copying anything back. The edited pop-up values are discarded
        ' from the header's point of view.
        PopUpTotales.Visible = False
    End Sub

    Private Sub TxtNeto_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNeto.LostFocus
        ' Net is the one header field here that recalculates in mode 1 instead of mode 0.
        Calcula_TotalesCABEZA(1)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtExento_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtExento.LostFocus
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub Txt_Exento2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtExento2.LostFocus
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtEspecifico_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtEspecifico.LostFocus
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtEspecifico2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtEspecifico2.LostFocus
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtIva_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus

        If VELTEVIK_Pais = "Panama" Then
            ' For Panama, the IVA retention is cleared before recalculating, so any value typed
            ' there is lost when IVA changes.
            TxtIvaRet.Text = 0
        End If
        Calcula_TotalesCABEZA(0)

        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtiIVACred_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtIVACredito.LostFocus
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtIvaRet_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtIvaRet.LostFocus
        If VELTEVIK_Pais = "Mexico" Then
            ' For Mexico, the retention is mirrored into the detail field before the totals are
            ' recalculated.
            TxtIVARetDet.Text = TxtIvaRet.Text
        End If

        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtOtrosTributos1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOtrosTributos1.LostFocus
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtOtrosTributos2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOtrosTributos2.LostFocus
        ' Both other-tax values are copied to their detail fields, but only when the second field
        ' loses focus.
        TxtOtrosTributosDet.Text = TxtOtrosTributos1.Text
        TxrOtrosTributos2Det.Text = TxtOtrosTributos2.Text
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub TxtRetImpRent_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRetImpRent.LostFocus
        If VELTEVIK_Pais = "Mexico" Then
            TxtRetImpRentaDet.Text = TxtRetImpRent.Text
        End If
        Calcula_TotalesCABEZA(0)
        Dim Iva As Boolean = True
        ComparaCalculos(Iva)
    End Sub

    Private Sub txtTotalGT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalGT.LostFocus
        ' Pop-up fields recalculate the pop-up first and then the header, without calling
        ' ComparaCalculos.
        Calcula_TotalesCABEZAGT(0)
        Calcula_TotalesCABEZA(0)
    End Sub

    Private Sub txtEspecificoGT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEspecificoGT.LostFocus
        Calcula_TotalesCABEZAGT(0)
        Calcula_TotalesCABEZA(0)
    End Sub

    Private Sub txtExentoGT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExentoGT.LostFocus
        Calcula_TotalesCABEZAGT(0)
        Calcula_TotalesCABEZA(0)
    End Sub

    Private Sub txtSumasCabGT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSumasCabGT.LostFocus
        Calcula_TotalesCABEZAGT(0)
        Calcula_TotalesCABEZA(0)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbrePopUp.Click
        PopUpTotales.Visible = True
        ' Opening the panel zeroes every pop-up field. The user starts from 0, not from the
        ' current header values, unless TraspasaTotalesGT(0) is called elsewhere.
        txtTotalGT.Text = 0
        txtSumasCabGT.Text = 0
        txtEspecificoGT.Text = 0
        txtExentoGT.Text = 0
        txtBaseGT.Text = 0
        txtNetoGT.Text = 0
        txtIVAGT.Text = 0
        txtIVARetGT.Text = 0
        txtRetImpRentGT.Text = 0
        txtAPagarGT.Text = 0

        If VELTEVIK_Pais = "Guatemala" Then
            ' The IVA retention becomes editable for Guatemala. Nothing here sets it back to
            ' read-only.
            txtIVARetGT.ReadOnly = False
        End If
    End Sub

    Private Sub DGVRecursos_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVRecursos.CellFormatting
        ' Only columns 8 to 11 get two-decimal formatting.
        If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Or e.ColumnIndex = 10 Or e.ColumnIndex = 11 Then
            ' Null, DBNull or empty cells are left to the grid's default formatting.
            If Not IsDBNull(e.Value) AndAlso e.Value IsNot Nothing AndAlso e.Value.ToString <> "" Then
                ' Non-numeric text in these columns would make the Double conversion throw.
                e.Value = CType(e.Value, Double).ToString("N2")
                e.FormattingApplied = True
            End If
        End If
    End Sub

End Class
