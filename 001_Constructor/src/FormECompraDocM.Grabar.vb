' Saves the purchase document header shown on the form by passing each header field as a typed
' parameter to one stored procedure, then writes the id that the procedure returns back into
' TxtIdCabeza. Grabar opens the shared connection with Abre_Coneccion, builds and runs the
' command, and closes the connection with Cierra_Coneccion. After a successful save it calls
' Activa_Campos(3); an exception at any step closes the connection and shows the exception text
' instead. The document type comes in as an argument, while the document class is taken from
' whichever radio button is checked. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop.Excel
Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

#Region "Grabar"
    Private Sub Grabar(ByVal vTipoDoc As String)
        Try

            ' Conn must be open before the command runs, and it is closed on both the success path
            ' and the exception path below.
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_compdoccabeza_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 15000 lets the procedure run for about 4 hours 10
            ' minutes before the call gives up.
            Cmd.CommandTimeout = 15000
            Dim P_IdCabeza As New SqlParameter("@IdCabeza", SqlDbType.BigInt)
            ' A blank TxtIdCabeza sends 0 here, because Val returns 0 for empty text.
            P_IdCabeza.Value = Val(TxtIdCabeza.Text)
            Cmd.Parameters.Add(P_IdCabeza)
            Dim P_cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            P_cliente.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(P_cliente)
            Dim P_empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            P_empresa.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(P_empresa)
            Dim P_obra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            P_obra.Value = TxtObra.Text
            Cmd.Parameters.Add(P_obra)
            Dim P_nrocorr As New SqlParameter("@nrocorr", SqlDbType.BigInt)
            ' @nrocorr is always sent as 0 from this form; whatever number it gets is not read
            ' back here.
            P_nrocorr.Value = 0
            Cmd.Parameters.Add(P_nrocorr)
            Dim P_femision As New SqlParameter("@femision", SqlDbType.VarChar, 10)
            ' The DateTime from the picker is sent through a 10-character VarChar parameter, so
            ' the database receives text rather than a date-typed value; the same applies to
            ' @fechavence and @FechaDoc.
            P_femision.Value = DTPFEmision.Value
            Cmd.Parameters.Add(P_femision)
            Dim P_fechavence As New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            P_fechavence.Value = DTPFechaVence.Value
            Cmd.Parameters.Add(P_fechavence)
            Dim P_solicita As New SqlParameter("@solicita", SqlDbType.VarChar, 20)
            P_solicita.Value = TxtSolicita.Text
            Cmd.Parameters.Add(P_solicita)
            Dim P_tipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            P_tipodoc.Value = vTipoDoc
            Cmd.Parameters.Add(P_tipodoc)
            Dim P_NroDoc As New SqlParameter("@NroDoc", SqlDbType.BigInt)
            ' TxtNroDoc, TxtNroRef and TxtIdRef go through Val, so a blank box becomes 0 rather
            ' than an error.
            P_NroDoc.Value = Val(TxtNroDoc.Text)
            Cmd.Parameters.Add(P_NroDoc)
            Dim P_tipoRef As New SqlParameter("@tipoRef", SqlDbType.VarChar, 20)
            P_tipoRef.Value = ComboTipoRef.Text
            Cmd.Parameters.Add(P_tipoRef)
            Dim P_NroRef As New SqlParameter("@NroRef", SqlDbType.BigInt)
            P_NroRef.Value = Val(TxtNroRef.Text)
            Cmd.Parameters.Add(P_NroRef)
            Dim P_IdRef As New SqlParameter("@IdRef", SqlDbType.BigInt)
            P_IdRef.Value = Val(TxtIdRef.Text)
            Cmd.Parameters.Add(P_IdRef)
            Dim P_FechaDoc As New SqlParameter("@FechaDoc", SqlDbType.VarChar, 10)
            P_FechaDoc.Value = DTPFechaDoc.Value
            Cmd.Parameters.Add(P_FechaDoc)
            Dim P_TotalDoc As New SqlParameter("@totaldoc", SqlDbType.Decimal)
            ' Precision 18 and scale 5 allow 13 digits before the point and 5 after it.
            ' TxtTotalDoc has no empty-text guard, so a blank box makes CDec throw before anything
            ' reaches the database.
            P_TotalDoc.Precision = 18 : P_TotalDoc.Scale = 5 : P_TotalDoc.Value = CDec(TxtTotalDoc.Text)
            Cmd.Parameters.Add(P_TotalDoc)
            Dim P_Idper As New SqlParameter("@idper", SqlDbType.BigInt)
            P_Idper.Value = Val(TxtIdPer.Text)
            Cmd.Parameters.Add(P_Idper)
            Dim P_Rut As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            P_Rut.Value = TxtRut.Text
            Cmd.Parameters.Add(P_Rut)
            Dim P_sucursal As New SqlParameter("@sucursal", SqlDbType.BigInt)
            P_sucursal.Value = Val(TxtSucursal.Text)
            Cmd.Parameters.Add(P_sucursal)
            Dim P_idatencion As New SqlParameter("@idatencion", SqlDbType.BigInt)
            P_idatencion.Value = Val(TxtIdAtencion.Text)
            Cmd.Parameters.Add(P_idatencion)
            Dim P_descripcion As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            P_descripcion.Value = TxtDescripcion.Text
            Cmd.Parameters.Add(P_descripcion)
            Dim P_EstadoDoc As New SqlParameter("@EstadoDoc", SqlDbType.VarChar, 20)
            P_EstadoDoc.Value = TxtEstadoDoc.Text
            Cmd.Parameters.Add(P_EstadoDoc)
            Dim P_EstadoAprobado As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            P_EstadoAprobado.Value = TxtEstadoAprobado.Text
            Cmd.Parameters.Add(P_EstadoAprobado)
            Dim P_FormaPago As New SqlParameter("@formapago", SqlDbType.VarChar, 40)
            P_FormaPago.Value = TxtFormaPago.Text
            Cmd.Parameters.Add(P_FormaPago)
            Dim P_moneda As New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            P_moneda.Value = TxtMoneda.Text
            Cmd.Parameters.Add(P_moneda)
            Dim P_cambio As New SqlParameter("@cambio", SqlDbType.Decimal)
            ' TxtCambio, like the other CDec fields up to @CambioAMonedaEmp, must hold a number;
            ' only the fields from @SumasCab onward fall back to 0 when empty.
            P_cambio.Precision = 18 : P_cambio.Scale = 5 : P_cambio.Value = CDec(TxtCambio.Text)
            Cmd.Parameters.Add(P_cambio)
            Dim P_clasedoc As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            ' The first checked button in this order decides the class: OC picks index 0, GD 1,
            ' CPU 3, EP 2, AEP 4, REP 5 and Maq 6. CPU and EP take indexes out of sequence. If no
            ' button is checked, the parameter is added with no value assigned.
            If RadioButtonOC.Checked = True Then
                P_clasedoc.Value = aClaseDoc(0)
            Else
                If RadioButtonGD.Checked = True Then
                    P_clasedoc.Value = aClaseDoc(1)
                Else
                    If RadioButtonCPU.Checked = True Then
                        P_clasedoc.Value = aClaseDoc(3)
                    Else
                        If RadioButtonEP.Checked = True Then
                            P_clasedoc.Value = aClaseDoc(2)
                        Else
                            If RadioButtonAEP.Checked = True Then
                                P_clasedoc.Value = aClaseDoc(4)
                            Else
                                If RadioButtonREP.Checked = True Then
                                    P_clasedoc.Value = aClaseDoc(5)
                                Else
                                    If RadioButtonMaq.Checked = True Then
                                        P_clasedoc.Value = aClaseDoc(6)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' The parameter is added after the chain whatever branch ran, so its position among
            ' the parameters does not depend on the radio buttons.
            Cmd.Parameters.Add(P_clasedoc)
            Dim P_ubicdocto As New SqlParameter("@ubicdocto", SqlDbType.VarChar, 20)
            P_ubicdocto.Value = TxtUbicDocto.Text
            Cmd.Parameters.Add(P_ubicdocto)
            Dim P_suma As New SqlParameter("@suma", SqlDbType.Decimal)
            P_suma.Precision = 18 : P_suma.Scale = 5 : P_suma.Value = CDec(TxtSumaDet.Text)
            Cmd.Parameters.Add(P_suma)
            Dim P_neto As New SqlParameter("@neto", SqlDbType.Decimal)
            P_neto.Precision = 18 : P_neto.Scale = 5 : P_neto.Value = CDec(TxtNeto.Text)
            Cmd.Parameters.Add(P_neto)
            Dim P_exento As New SqlParameter("@exento", SqlDbType.Decimal)
            P_exento.Precision = 18 : P_exento.Scale = 5 : P_exento.Value = CDec(TxtExento.Text)
            Cmd.Parameters.Add(P_exento)
            Dim P_iva As New SqlParameter("@iva", SqlDbType.Decimal)
            P_iva.Precision = 18 : P_iva.Scale = 5 : P_iva.Value = CDec(TxtIva.Text)
            Cmd.Parameters.Add(P_iva)
            Dim P_especifico As New SqlParameter("@especifico", SqlDbType.Decimal)
            P_especifico.Precision = 18 : P_especifico.Scale = 5 : P_especifico.Value = CDec(TxtEspecifico.Text)
            Cmd.Parameters.Add(P_especifico)
            Dim P_ivaret As New SqlParameter("@ivaret", SqlDbType.Decimal)
            P_ivaret.Precision = 18 : P_ivaret.Scale = 5 : P_ivaret.Value = CDec(TxtIvaRet.Text)
            Cmd.Parameters.Add(P_ivaret)
            Dim P_total As New SqlParameter("@total", SqlDbType.Decimal)
            P_total.Precision = 18 : P_total.Scale = 5 : P_total.Value = CDec(TxtTotal.Text)
            Cmd.Parameters.Add(P_total)
            Dim P_CambioAMonedaEmp As New SqlParameter("@CambioAMonedaEmp", SqlDbType.Decimal)
            ' The exchange rate to the company currency uses the same 18,5 decimal shape as the
            ' other amounts and also throws on empty text.
            P_CambioAMonedaEmp.Precision = 18 : P_CambioAMonedaEmp.Scale = 5 : P_CambioAMonedaEmp.Value = CDec(TxtCambioAMonedaEmp.Text)
            Cmd.Parameters.Add(P_CambioAMonedaEmp)
            Dim P_IdCabezaAct As New SqlParameter("@IdCabezaAct", SqlDbType.BigInt)
            ' An output parameter needs no input value; it is filled by the procedure and only
            ' read after the reader below is closed.
            P_IdCabezaAct.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(P_IdCabezaAct)
            Dim P_txtAliasDoc_Texto1 As New SqlParameter("@Texto1", SqlDbType.VarChar, 50)
            ' The four alias texts go through 50-character VarChar parameters; longer text is cut
            ' to that size when sent.
            P_txtAliasDoc_Texto1.Value = txtAliasDoc_Texto1.Text
            Cmd.Parameters.Add(P_txtAliasDoc_Texto1)
            Dim P_txtAliasDoc_Texto2 As New SqlParameter("@Texto2", SqlDbType.VarChar, 50)
            P_txtAliasDoc_Texto2.Value = txtAliasDoc_Texto2.Text
            Cmd.Parameters.Add(P_txtAliasDoc_Texto2)
            Dim P_txtAliasDoc_Texto3 As New SqlParameter("@Texto3", SqlDbType.VarChar, 50)
            P_txtAliasDoc_Texto3.Value = txtAliasDoc_Texto3.Text
            Cmd.Parameters.Add(P_txtAliasDoc_Texto3)
            Dim P_txtAliasDoc_Texto4 As New SqlParameter("@Texto4", SqlDbType.VarChar, 50)
            P_txtAliasDoc_Texto4.Value = txtAliasDoc_Texto4.Text
            Cmd.Parameters.Add(P_txtAliasDoc_Texto4)
            Dim P_SumasCab As New SqlParameter("@SumasCab", SqlDbType.Decimal)
            ' Empty text is replaced by 0 before CDec, so a blank TxtSumasCab sends 0. Whitespace
            ' or non-numeric text still throws.
            P_SumasCab.Precision = 18 : P_SumasCab.Scale = 5 : P_SumasCab.Value = CDec(If(TxtSumasCab.Text <> "", TxtSumasCab.Text, 0))
            Cmd.Parameters.Add(P_SumasCab)
            Dim P_Anticipo As New SqlParameter("@Anticipo", SqlDbType.Decimal)
            ' Same empty-to-zero rule as @SumasCab, so a form with no anticipos sends 0 instead of
            ' failing.
            P_Anticipo.Precision = 18 : P_Anticipo.Scale = 5 : P_Anticipo.Value = CDec(If(TxtAnticipos.Text <> "", TxtAnticipos.Text, 0))
            Cmd.Parameters.Add(P_Anticipo)
            Dim P_Descuentos As New SqlParameter("@Descuentos", SqlDbType.Decimal)
            P_Descuentos.Precision = 18 : P_Descuentos.Scale = 5 : P_Descuentos.Value = CDec(If(TxtDescuentos.Text <> "", TxtDescuentos.Text, 0))
            Cmd.Parameters.Add(P_Descuentos)
            Dim P_SubTotalCompra As New SqlParameter("@SubTotalCompra", SqlDbType.Decimal)
            P_SubTotalCompra.Precision = 18 : P_SubTotalCompra.Scale = 5 : P_SubTotalCompra.Value = CDec(If(TxtSubTotalCompra.Text <> "", TxtSubTotalCompra.Text, 0))
            Cmd.Parameters.Add(P_SubTotalCompra)
            Dim P_Exento2 As New SqlParameter("@Exento2", SqlDbType.Decimal)
            P_Exento2.Precision = 18 : P_Exento2.Scale = 5 : P_Exento2.Value = CDec(If(TxtExento2.Text <> "", TxtExento2.Text, 0))
            Cmd.Parameters.Add(P_Exento2)
            Dim P_Especifico2 As New SqlParameter("@Especifico2", SqlDbType.Decimal)
            P_Especifico2.Precision = 18 : P_Especifico2.Scale = 5 : P_Especifico2.Value = CDec(If(TxtEspecifico2.Text <> "", TxtEspecifico2.Text, 0))
            Cmd.Parameters.Add(P_Especifico2)
            Dim P_IVACredito As New SqlParameter("@IVACredito", SqlDbType.Decimal)
            P_IVACredito.Precision = 18 : P_IVACredito.Scale = 5 : P_IVACredito.Value = CDec(If(TxtIVACredito.Text <> "", TxtIVACredito.Text, 0))
            Cmd.Parameters.Add(P_IVACredito)
            Dim P_RetImpRenta As New SqlParameter("@RetImpRenta", SqlDbType.Decimal)
            ' The value comes from TxtRetImpRent, with the same empty-to-zero rule as the fields
            ' above.
            P_RetImpRenta.Precision = 18 : P_RetImpRenta.Scale = 5 : P_RetImpRenta.Value = CDec(If(TxtRetImpRent.Text <> "", TxtRetImpRent.Text, 0))
            Cmd.Parameters.Add(P_RetImpRenta)
            Dim P_OtrosTributos As New SqlParameter("@OtrosTributos", SqlDbType.Decimal)
            ' TxtOtrosTributos1 feeds @OtrosTributos, and the next block feeds TxtOtrosTributos2
            ' into a second tax parameter.
            P_OtrosTributos.Precision = 18 : P_OtrosTributos.Scale = 5 : P_OtrosTributos.Value = CDec(If(TxtOtrosTributos1.Text <> "", TxtOtrosTributos1.Text, 0))
            Cmd.Parameters.Add(P_OtrosTributos)
            Dim P_OtrosTributos2 As New SqlParameter("@OtrosTributo2", SqlDbType.Decimal)
            P_OtrosTributos2.Precision = 18 : P_OtrosTributos2.Scale = 5 : P_OtrosTributos2.Value = CDec(If(TxtOtrosTributos2.Text <> "", TxtOtrosTributos2.Text, 0))
            Cmd.Parameters.Add(P_OtrosTributos2)
            ' The reader must be closed before output parameter values are filled in, which is why
            ' Close runs here, before P_IdCabezaAct is read.
            Cmd.ExecuteReader().Close()
            Cierra_Coneccion()
            ' Writing the returned id into TxtIdCabeza means the next call to Grabar sends this id
            ' as @IdCabeza.
            TxtIdCabeza.Text = P_IdCabezaAct.Value ' AQui se modifica 
            ' Runs only when the procedure and the id write-back both succeeded.
            Activa_Campos(3)
        Catch ex As Exception
            ' An exception anywhere above skips the id write-back and Activa_Campos; the
            ' connection is closed here. TxtIdCabeza keeps the value it had before the save was tried.
            Cierra_Coneccion()
            ' ex.ToString shows the exception type, message and stack trace in the message box,
            ' not just the message.
            MsgBox(ex.ToString)
        End Try

    End Sub
#End Region

End Class
