' Validates one detail line of a purchase document when Grabar is clicked, saves it, and then
' updates the source document and its accounting lines. Each check shows a message and leaves the
' handler, so nothing is saved until every check passes. The checks depend on the document class
' in wclasedoc and the type settings in objTipoDoc. Calcula and then Verifica_Montos run next, and
' Verifica_Montos asks a stored procedure for the remaining balance. Option Compare Text makes
' every string comparison here case-insensitive, so "si" matches "Si".
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop.Excel

Partial Public Class FormECompraDocEdit1
    Inherits System.Windows.Forms.Form


    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' objTipoDoc is passed here before any of its ZLibro or ZEsGuia values are read below or
        ' in Verifica_Montos.
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)

        If Not Chequea_Saldo() Then
            MsgBox("El valor ingresado excede el saldo por facturar.")

            Exit Sub
        End If

        ' And binds tighter than Or, so the guide test (LCG and EsGuia) is one alternative
        ' alongside classes 0 and 3.
        If wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3) Or objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si" Then
            If TxtIdRec.Text = "" Or TxtNombre.Text = "" Then
                MsgBox("Debe agregar Codigo Valido.")
                Exit Sub
            End If
        ElseIf wclasedoc = aClaseDoc(1) Or wclasedoc = aClaseDoc(2) Or  _
                wclasedoc = aClaseDoc(4) Or wclasedoc = aClaseDoc(5) Or wclasedoc = aClaseDoc(6) Then
            ' Forcing "No" makes the later stock branch clear TxtBodega for these document-based
            ' classes.
            ComboConStock.Text = "No"
            If Val(TxtIdGuia.Text) = 0 Then
                MsgBox("Debe agregar Nº Documento Valido.")
                Exit Sub
            End If
        End If


        If TxtUniEmbalaje.Text = "" And wclasedoc = aClaseDoc(0) Then   'Solo valida en Ordenes de compra
            MsgBox("Debe agregar Unidad de embalaje Valida.")
            Exit Sub
        End If

        ' IsNumeric is tested first so the CDbl calls below only see numeric text.
        If IsNumeric(TxtCantidad.Text) Then
            If CDbl(TxtCantidad.Text) = 0 And wclasedoc <> aClaseDoc(3) Then    'OCVC no valida esta regla
                MsgBox("Debe agregar Cantidad valida distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Cantidad No es un numero valido.")
            Exit Sub
        End If
        If IsNumeric(TxtPrecio.Text) Then
            If CDbl(TxtPrecio.Text) = 0 And wclasedoc <> aClaseDoc(3) Then      'OCVC no valida esta regla
                MsgBox("Debe agregar Precio valido distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Precio No es un numero valido.")
            Exit Sub
        End If


        ' The stock, account, tax and unit checks apply only to classes 0 and 3.
        If wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3) Then
            If ComboConStock.Text = "" Then
                MsgBox("Debe agregar Con Stock Valido.")
                Exit Sub
            End If
            If ComboConStock.Text = "Si" Then
                If TxtBodega.Text = "" And xclasedoc <> aClaseDoc(3) Then   'OCVC no valida esta regla
                    MsgBox("Debe agregar Bodega Valida.")
                    Exit Sub
                End If
            End If
            If PnCCostos.Visible Then
                If TxtNumNV.Text = "" And ComboConStock.Text = "No" Then
                    MsgBox("Debe especificar Nota de venta.")
                    Exit Sub
                End If
            End If


            If ComboLineaExenta.Text = "" Then
                MsgBox("Debe agregar Linea Exenta Valido.")
                Exit Sub
            End If
            If TxtCResultado.Text = "" Then
                MsgBox("Debe agregar C.Resultado Valido.")
                Exit Sub
            End If

            If ComboConImpEspecifico.Text = "" Then
                MsgBox("Debe agregar Con Imp.Especifico Valido.")
                Exit Sub
            End If
            ' An account is demanded only when the specific tax applies and is marked as
            ' recoverable.
            If ComboConImpEspecifico.Text = "Si" And (TxtImpuestoCuenta.Text = "" And ComboImpuestoRecupera.Text = "Si") Then
                MsgBox("Debe agregar Cuenta contable de Imp.Especifico Valida.")
                Exit Sub
            End If

            If TxtUnidad.Text <> TxtUniEmbalaje.Text And CDbl(TxtFactor.Text) = 1 Then
                MsgBox("Debe revizar Factor de conversion de Unidad de embalaje. Si esta es distinta de Unidad minima, Factor no puede ser igual a 1")
                Exit Sub
            End If
        End If

        ' Recalculation comes before Verifica_Montos, which sends TxtSubTot and the other amount
        ' boxes to the server.
        Calcula()

        If Not Verifica_Montos() Then
            Exit Sub
        End If


        ' Stock lines keep only the warehouse and drop area, item and detail id, and non-stock
        ' lines do the reverse. Assigning 0 to TxtIdDet.Text stores the text "0".
        If ComboConStock.Text = "Si" Then
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
        Else
            TxtBodega.Text = ""
        End If


        ' ToUpper together with Option Compare Text matches any casing of these country names.
        If VELTEVIK_Pais.ToUpper = "ECUADOR" Or VELTEVIK_Pais.ToUpper = "PERU" Or VELTEVIK_Pais.ToUpper = "GUATEMALA" Then
            If ComboBienServ.Text = "" Then
                MsgBox("Debe especificar un Bien/Servicio")
                Exit Sub
            End If
        End If

        Grabar()


        ' The source document named by TxtIdGuia gets its status refreshed under a label chosen by
        ' document class. Other classes and non-guide class 1 update nothing.
        If wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3) Then
            Actualiza_Estados("O.Compra", CLng(Val(TxtIdGuia.Text)))
        ElseIf wclasedoc = aClaseDoc(1) And objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si" Then
            Actualiza_Estados("Doc.Compra", CLng(Val(TxtIdGuia.Text)))
        ElseIf wclasedoc = aClaseDoc(2) Then
            Actualiza_Estados("EPago", CLng(Val(TxtIdGuia.Text)))
        ElseIf wclasedoc = aClaseDoc(6) Then    'Leasing Maquinaria
            Actualiza_Estados("LMaq", CLng(Val(TxtIdGuia.Text)))
        End If

        ' Both follow-up calls take the same MOD_LlaveActual2 key, and the accounts are written
        ' before the centralization check runs.
        Graba_DocumentoCuentas(MOD_LlaveActual2)

        Chequea_Cuentas_Centralizacion(MOD_LlaveActual2)
    End Sub


    ''' <summary>
    ''' Returns False when the stored procedure gives no row, a balance exceeds the
    ''' tolerance, or the check cannot be completed.
    ''' </summary>
    Private Function Verifica_Montos() As Boolean
        ' Defaults to True, and each failing check sets False without leaving, so the quantity
        ' message and the total message can both appear.
        Verifica_Montos = True

        Dim ldrDocDetalle As SqlDataReader = Nothing
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_compdocdetalle_Verificar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim par1 As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
            ' Val turns an empty or non-numeric id into 0, and that 0 is sent as is.
            par1.Value = Val(TxtIdDetalle.Text)
            cmd.Parameters.Add(par1)
            Dim par As New SqlParameter("@idguia", SqlDbType.BigInt)
            par.Value = Val(TxtIdGuia.Text)
            cmd.Parameters.Add(par)
            Dim par2 As New SqlParameter("@factor", SqlDbType.Money)
            par2.Value = CDbl(TxtFactor.Text)
            cmd.Parameters.Add(par2)
            Dim par3 As New SqlParameter("@cantidad", SqlDbType.Money)
            par3.Value = CDbl(TxtCantidad.Text)
            cmd.Parameters.Add(par3)
            Dim par4 As New SqlParameter("@preciomoneda", SqlDbType.Money)
            par4.Value = CDbl(TxtPrecioMoneda.Text)
            cmd.Parameters.Add(par4)
            Dim par5 As New SqlParameter("@precio", SqlDbType.Money)
            par5.Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add(par5)
            Dim par6 As New SqlParameter("@descdet", SqlDbType.Money)
            par6.Value = CDbl(TxtDescDet.Text)
            cmd.Parameters.Add(par6)
            Dim par7 As New SqlParameter("@subtot", SqlDbType.Money)
            ' Non-guide documents send a whole subtotal. CLng rounds half to even, so 1234.5 is
            ' sent as 1234 and 1235.5 as 1236.
            par7.Value = IIf(objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si", CDbl(TxtSubTot.Text), CLng(TxtSubTot.Text))
            cmd.Parameters.Add(par7)
            Dim par8 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            par8.Value = wtipodoc
            cmd.Parameters.Add(par8)
            Dim par9 As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            par9.Value = wclasedoc
            cmd.Parameters.Add(par9)

            ldrDocDetalle = cmd.ExecuteReader()
            ' Only the first returned row is used.
            If ldrDocDetalle.Read Then
                ' PorcDesviacionOC is a percentage tolerance applied to the value being checked.
                Dim Porc As Double = CDbl(Lee_Opciones("PorcDesviacionOC"))
                Dim Desviacion As Double

                ' Classes other than these three pass once a row is returned.
                If wclasedoc = "Segun O.Compra" Or wclasedoc = "Segun OC.x Valor" Then

                    ' Example: Porc 5 and quantity 200 give Desviacion 10, so a CantSaldo of -8
                    ' passes and -12 fails.
                    Desviacion = Porc * CDbl(TxtCantidad.Text) / 100
                    ' A null balance counts as 0, which passes whenever Desviacion is zero or
                    ' positive.
                    If Lee_Opciones("ValidaOCVC") = "Si" And IIf(DBNull.Value.Equals(ldrDocDetalle!CantSaldo), 0, ldrDocDetalle!CantSaldo) < -Desviacion Then
                        MsgBox("Cantidad supera a la ordenada en :" & IIf(DBNull.Value.Equals(ldrDocDetalle!CantSaldo), 0, ldrDocDetalle!CantSaldo))
                        Verifica_Montos = False
                    End If

                    ' The total check applies the same percentage to the line subtotal. For
                    ' example, 5% of 1000 allows TotSaldo down to -50.
                    Desviacion = Porc * CDbl(TxtSubTot.Text) / 100
                    If Lee_Opciones("ValidaOCVT") = "Si" And IIf(DBNull.Value.Equals(ldrDocDetalle!TotSaldo), 0, ldrDocDetalle!TotSaldo) < -Desviacion Then
                        MsgBox("Total supera al ordenado en :" & IIf(DBNull.Value.Equals(ldrDocDetalle!TotSaldo), 0, ldrDocDetalle!TotSaldo))
                        Verifica_Montos = False
                    End If

                ElseIf wclasedoc = "Segun G.Despacho" Then

                    ' Guide-based lines compare only the total balance, under their own ValidaGDVT
                    ' option.
                    Desviacion = Porc * CDbl(TxtSubTot.Text) / 100
                    If Lee_Opciones("ValidaGDVT") = "Si" And IIf(DBNull.Value.Equals(ldrDocDetalle!TotSaldo), 0, ldrDocDetalle!TotSaldo) < -Desviacion Then
                        MsgBox("Valor supera al Neto de la Guia de despacho en :" & IIf(DBNull.Value.Equals(ldrDocDetalle!TotSaldo), 0, ldrDocDetalle!TotSaldo))
                        Verifica_Montos = False
                    End If

                End If
            Else
                ' No row means the server could not match the line, which is treated as a failure.
                MsgBox("Error. No encontro Datos del documento.")
                Verifica_Montos = False
            End If
        Catch ex As Exception
            ' Any error, including a failed CDbl on a text box, is shown in full and blocks the
            ' save.
            MsgBox(ex.ToString)
            Verifica_Montos = False
        Finally
            ' The reader is closed before the connection, on success and on error alike.
            If ldrDocDetalle IsNot Nothing Then ldrDocDetalle.Close()
            Cierra_Coneccion()
        End Try

    End Function

End Class
