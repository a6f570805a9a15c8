' Handles the button and lookup actions of an electronic sales document form: deleting the
' document, adding, editing and deleting its detail lines, opening the audit, state and lookup
' dialogs, and sending the document. Dialogs get their inputs from shared VELTEVIK_ variables set
' before ShowDialog, and they return results in the same variables, which are read after the
' dialog closes. After any detail change the code runs Suma, which recomputes totals in the
' database and checks them, then reloads with Llena_Campos and Llena_Detalle in that order. Each
' database call opens the shared connection Conn with Abre_Coneccion and closes it with
' Cierra_Coneccion. Option Compare Text makes every string comparison in the file
' case-insensitive.
Option Compare Text
#Region "Imports"

Imports System.Data
Imports System.Data.SqlClient


#End Region
Partial Public Class FormDTEVentaDocEM
    Inherits System.Windows.Forms.Form

#Region "Botones menu contextual Rec"


    ''' <summary>
    ''' Deletion is allowed only if the ledger header id is 0 or empty (Val of "" is 0), the state
    ''' equals the first entry of aEstadoDTE, and the user confirms. A document that already has a
    ''' folio number needs one extra confirmation, asked before the state check.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If Not Val(TxtIdLibroCabeza.Text) = 0 Then
            MsgBox("Documento traspasado a Contabilidad.")
            Exit Sub
        End If
        'Nro de Factura
        If Not Val(TxtNroDoc.Text) = 0 Then
            If MsgBox("El Documento ya tiene Folio Asignado. ¿ Desea continuar con Eliminar Documento ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' Only the state held in aEstadoDTE(0) allows deletion. Any other state stops the method
        ' before any database call.
        If TxtEstadoDTE.Text <> aEstadoDTE(0) Then  'Ingresado
            MsgBox("Documento ya fue Enviado al SII no es posible Eliminar")
            Exit Sub
        End If


        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' If opening the connection, running the procedure or writing the note fails, the
        ' connection is closed and the full exception is shown. The form then stays open.
        Try
            Abre_Coneccion()

            Dim cmd As SqlCommand = New SqlCommand("TORVEREX_FEventadoccabeza_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            ' The header key comes from VELTEVIK_IdLibroCabeza, the same id the audit note below is
            ' written under.
            Dim param1 As SqlParameter = New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            param1.Value = Val(VELTEVIK_IdLibroCabeza)
            cmd.Parameters.Add(param1)

            Dim param2 As SqlParameter = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            param2.Value = ComboTipoDoc.SelectedValue
            cmd.Parameters.Add(param2)

            Dim param3 As SqlParameter = New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
            param3.Value = VELTEVIK_Usuario
            cmd.Parameters.Add(param3)

            Dim param4 As SqlParameter = New SqlParameter("@fecha", SqlDbType.VarChar, 10)
            param4.Value = VELTEVIK_Fecha
            cmd.Parameters.Add(param4)

            ' The procedure runs only for its effect. No rows are read from the returned reader.
            cmd.ExecuteReader()
            Cierra_Coneccion()
            ' The note is written under the same header id after the connection closes. Me.Close
            ' is reached only when every earlier step succeeded.
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Elimina", "Elimina " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " Sucursal:" + TxtObra.Text)


            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Refuses a new line for the listed document type codes until the reference grid Dgvref has at
    ''' least one row. It then opens the line editor in "Nuevo" mode with key 0 and the current
    ''' header id.
    ''' </summary>
    Private Sub Nueva_Linea()


        If (ComboTipoDoc.SelectedValue = "08" Or ComboTipoDoc.SelectedValue.ToString.Trim = "CNDE-4" Or ComboTipoDoc.SelectedValue.ToString.Trim = "NDE-65" Or ComboTipoDoc.SelectedValue.ToString.Trim = "07" Or ComboTipoDoc.SelectedValue.ToString.Trim = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString.Trim = "NCE-64") And Dgvref.RowCount = 0 Then
            MsgBox("Debe Ingresar Documento de Referencia")
            Exit Sub
        End If


        Dim obj As New FormDTEVentaDocEEditM
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(1)   'Gravado
        ' After the dialog closes, WModif_Detalle is checked. When it is True, a note is logged
        ' and the flag is set back to False, so a later dialog does not log the same change again.
        obj.ShowDialog()
        If WModif_Detalle = True Then
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Detalle de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " Sucursal:" + TxtObra.Text)
            WModif_Detalle = False
        End If

        ' Totals are recomputed in the database first, so the fields and grid reloaded next show
        ' the new sums.
        Suma()
        Llena_Campos()
        Llena_Detalle()

        Activa_Campos(2)

    End Sub

#End Region


    ''' <summary>
    ''' LlaveActual4 is cleared before the editor opens. LlaveActual8 is set again after it closes,
    ''' to the same "Gravado" entry that Nueva_Linea used.
    ''' </summary>
    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        VELTEVIK_LlaveActual4 = ""
        Nueva_Linea()
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(1)   'Gravado

    End Sub


    ''' <summary>
    ''' Editing needs a current cell that is also selected. The detail id comes from the
    ''' IdDTEDetalle column of the current row and is passed both as LlaveActual and as KeyBuscar,
    ''' together with the header id and the ledger text.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim obj As New FormDTEVentaDocEEditM
        If IsNothing(DGVRecursos.CurrentCell) = False Then
            If DGVRecursos.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
                VELTEVIK_LlaveActual3 = TxtIdLibroCabeza.Text
                VELTEVIK_LlaveActual4 = ""
                VELTEVIK_LlaveActual8 = aComboTipoUsoRec(1)   'Gravado
                obj.ShowDialog()
                If WModif_Detalle = True Then
                    Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Recursos de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " Sucursal:" + TxtObra.Text)
                    WModif_Detalle = False
                End If
                Suma()
                Llena_Campos()
                Llena_Detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Deletes the detail line in the current row after confirmation. If the procedure fails, the
    ''' exception is shown and WModif_Detalle is not set here, so a note is logged only when the
    ''' flag was already True. The totals and the reload run in both cases.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If IsNothing(DGVRecursos.CurrentCell) = False Then
            If DGVRecursos.CurrentCell.Selected = True Then
                KeyBuscar = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                'Recurso
                Abre_Coneccion()

                Dim cmd As SqlCommand = New SqlCommand("TORVEREX_FEVentadocdetalle_Eliminar", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim param1 As SqlParameter = New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                param1.Value = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(param1)

                Dim param2 As SqlParameter = New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
                param2.Value = ComboClaseDoc.Text
                cmd.Parameters.Add(param2)

                Dim param3 As SqlParameter = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                param3.Value = ComboTipoDoc.SelectedValue
                cmd.Parameters.Add(param3)

                Dim param4 As SqlParameter = New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
                param4.Value = VELTEVIK_Usuario
                cmd.Parameters.Add(param4)


                Dim param5 As SqlParameter = New SqlParameter("@fecha", SqlDbType.VarChar, 10)
                param5.Value = VELTEVIK_Fecha
                cmd.Parameters.Add(param5)


                Try
                    cmd.ExecuteReader()
                    WModif_Detalle = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                If WModif_Detalle = True Then
                    Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Productos de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " Sucursal:" + TxtObra.Text)
                    WModif_Detalle = False
                End If

                Suma()
                Llena_Campos()
                Llena_Detalle()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

#Region "Botones superiores"


    ''' <summary>
    ''' Opens the audit viewer for table "Doc.DTE" and this header id. The document type and folio
    ''' are passed on the dialog's own properties rather than in the shared variables.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim obj As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.DTE"   'tabla
        obj.xmodo = "DTE"
        obj.xtipodte = ComboTipoDoc.SelectedValue.ToString
        obj.xfolio = TxtNroDoc.Text
        VELTEVIK_LlaveActual2 = Val(VELTEVIK_IdLibroCabeza) 'IDmov
        obj.ShowDialog()

    End Sub

    ''' <summary>
    ''' Sending needs a payment form, a currency, a non-zero exchange rate and numeric sum, net and
    ''' exempt totals. For example, an exchange rate of "" or "abc" gives Val 0 and is rejected.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If TxtFormaPago.Text = "" Then
            MsgBox("Debe especificar Forma de Pago.")
            Exit Sub
        End If
        If TxtMoneda.Text = "" Then
            MsgBox("Debe especificar Moneda.")
            Exit Sub
        End If
        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe especificar valor de cambio de Moneda.")
            Exit Sub
        End If
        ' The Then branch is empty on purpose: the check passes only when all three fields are
        ' numeric, and the Else branch rejects everything else.
        If IsNumeric(TxtSuma.Text) And IsNumeric(TxtNeto.Text) And IsNumeric(TxtExento.Text) Then
        Else
            MsgBox("Total es un valor No valido.")
            Exit Sub
        End If

        Enviar()


    End Sub

    ''' <summary>
    ''' Order of steps: record the state text currently shown, email the approvers, save through
    ''' Grabar, write the "Enviar" note, recompute totals, then reload. The state is therefore
    ''' recorded from the value shown before Grabar runs.
    ''' </summary>
    Private Sub Enviar()

        'Cambio Estado.
        Graba_Estados("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Estado", TxtEstadoDTE.Text)


        Envia_Email_Aprobadores("", ComboTipoDoc.Text, ComboTipoDoc.Text, TxtNroDoc.Text, Val(VELTEVIK_IdLibroCabeza))
        Grabar(ComboTipoDoc.Text)

        Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Enviar", "Envia Mail Aprobadores de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " Sucursal:" + TxtObra.Text)
        Suma()

        Llena_Campos()
        Llena_Detalle()
        MsgBox("Proceso terminado.")


    End Sub

#End Region

#Region "Ayudas.."

    ''' <summary>
    ''' Opens the person lookup in select mode and passes the current RUT through LlaveActual3. The
    ''' results come back in varnum1 and the varstr variables. varstr2 is cleared but not read here.
    ''' </summary>
    Private Sub ButtonAyudaPersona_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim obj As New FormBPersonas
        ' Cleared so a cancelled dialog leaves id 0 and an empty RUT, name, business line and
        ' payment form.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_varstr8 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = TxtRut.Text

        obj.ShowDialog()
        ' Cargo los datos del registro.

        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr4
        txtgiro.Text = VELTEVIK_varstr8




        If txtgiro.Text = "" Then
            MsgBox("Debe Agregar Giro haciendo clic en ayuda de Rut")
        End If

        ' For the client code checked here, an 11-character value is reformatted using its
        ' characters at zero-based positions 9 and 10. "00" becomes "Contado", and for example
        ' "30" becomes "Credito a 30". Values of any other length are copied unchanged.
        If VELTEVIK_Cliente = "TORVEREX" Then
            'Termino de pago: Credito = 8 digitos, Integracion = 12, OK = 11
            If Len(VELTEVIK_varstr3) = 11 Then
                If VELTEVIK_varstr3.Substring(9, 2) = "00" Then
                    TxtFormaPago.Text = "Contado"
                Else
                    TxtFormaPago.Text = "Credito a " + VELTEVIK_varstr3.Substring(9, 2)
                End If
            Else
                TxtFormaPago.Text = VELTEVIK_varstr3
            End If
        Else
            TxtFormaPago.Text = VELTEVIK_varstr3
        End If

        ' A non-zero id loads the main address. Otherwise the empty-address warning tests the box
        ' before it is cleared, and then the address, commune, city, contact and email are cleared
        ' so no data from an earlier customer remain.
        If Val(TxtIdPer.Text) <> 0 Then
            Buscar_direccionprincipal()
        Else
            If txtdireccion.Text = "" Then
                MsgBox("Debe Agregar Dirección Principal, haciendo clic en ayuda de Rut")
            End If
            txtdireccion.Clear()
            txtcomuna.Clear()
            txtciudad.Clear()


            txtcontacto.Clear()
            correocontacto.Clear()


        End If


    End Sub

    ''' <summary>
    ''' Needs a valid customer id, which is passed through LlaveActual. varstr4 is not cleared
    ''' before the dialog, so the email takes whatever value was last left in that variable.
    ''' </summary>
    Private Sub ButtonAyudaAtencion_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaAtencion.Click

        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe Ingresar Cliente Valido")
            Exit Sub
        End If

        Dim obj As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = "" '(Nombre contacto)
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        obj.ShowDialog()
        txtcontacto.Text = VELTEVIK_varstr1
        correocontacto.Text = VELTEVIK_varstr4

    End Sub


    ''' <summary>
    ''' Passes key 13 to the text lookup. The chosen text replaces the payment form, which becomes
    ''' empty when the dialog leaves varstr1 cleared.
    ''' </summary>
    Private Sub ButtonAyudaFormaPago_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim obj As New FormBGlosas
        Dim lNombreBusca As String = TxtFormaPago.Text
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"
        obj.ShowDialog()
        TxtFormaPago.Text = VELTEVIK_varstr1

    End Sub


    ''' <summary>
    ''' When the RUT box loses focus with text in it, the RUT is normalised with ChequeaRut and the
    ''' customer is looked up by client, company and RUT. Database nulls become empty text, and a
    ''' customer that is not found sets the id to "0" and clears the name, business line and payment
    ''' form.
    ''' </summary>
    Private Sub TxtRut_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text = "" Then
            Exit Sub
        End If


        TxtRut.Text = ChequeaRut(TxtRut.Text)

        Abre_Coneccion()
        Dim leer As SqlDataReader = Nothing
        ' There is no Catch. The Finally block closes the reader and the connection, and any
        ' exception then passes on to the event's caller.
        Try
        Dim comando As New SqlClient.SqlCommand

        comando.CommandText = String.Format("exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut")
        comando.Parameters.AddWithValue("@Cliente", Convert.ToString(VELTEVIK_Cliente))
        comando.Parameters.AddWithValue("@Empresa", Convert.ToString(VELTEVIK_Empresa))
        comando.Parameters.AddWithValue("@Rut", TxtRut.Text)
        comando.Connection = Conn
        leer = comando.ExecuteReader()
        If leer.Read = True Then
            TxtIdPer.Text = IIf(DBNull.Value.Equals(leer("IdPer")) = True, "", leer("IdPer"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(leer("RazonSocial")) = True, "", leer("RazonSocial"))
            txtgiro.Text = IIf(DBNull.Value.Equals(leer("Giro")) = True, "", leer("Giro"))
            TxtFormaPago.Text = IIf(DBNull.Value.Equals(leer("FormaPago")) = True, "", leer("FormaPago"))

        Else
            MsgBox("Cliente No existe.")
            TxtIdPer.Text = 0
            TxtNombre.Text = ""
            txtgiro.Text = ""
            TxtFormaPago.Text = ""

        End If
        Finally
            If leer IsNot Nothing Then leer.Close()
            Cierra_Coneccion()
        End Try


        If txtgiro.Text = "" Then
            MsgBox("Debe Agregar Giro haciendo clic en ayuda de Rut")
        End If
        ' For TORVEREX the payment form just read from the database is reformatted from that
        ' value. For other clients the database value stays.
        If VELTEVIK_Cliente = "TORVEREX" Then
            ' Same reformatting as in the customer lookup. For example, an 11-character value
            ' ending in "00" becomes "Contado".
            Dim lFormaPago As String = TxtFormaPago.Text
            If Len(lFormaPago) = 11 Then
                If lFormaPago.Substring(9, 2) = "00" Then
                    TxtFormaPago.Text = "Contado"
                Else
                    TxtFormaPago.Text = "Credito a " + lFormaPago.Substring(9, 2)
                End If
            Else
                TxtFormaPago.Text = lFormaPago
            End If
        Else
        End If


        ' Same address handling as after the customer lookup: load the main address for a known
        ' id, otherwise warn and clear the address and contact fields.
        If Val(TxtIdPer.Text) <> 0 Then
            Buscar_direccionprincipal()

        Else
            If txtdireccion.Text = "" Then
                MsgBox("Debe Agregar Dirección Principal, haciendo clic en ayuda de Rut")
            End If
            txtdireccion.Clear()
            txtcomuna.Clear()
            txtciudad.Clear()

            txtcontacto.Clear()
            correocontacto.Clear()
        End If


    End Sub


    ''' <summary>
    ''' Runs the sum procedure with the literal 'c/iva' argument and reads no result.
    ''' Verifica_Totales runs even when the procedure fails, and it checks the values in the boxes
    ''' before the caller's Llena_Campos reloads them.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion()
            Dim comando As New SqlClient.SqlCommand
            comando.CommandText = String.Format("exec TORVEREX_FEVentadoccabeza_Suma @Cliente,@Empresa,@IdDTECabeza,@TipoDoc,'c/iva'")
            comando.Parameters.AddWithValue("@Cliente", Convert.ToString(VELTEVIK_Cliente))
            comando.Parameters.AddWithValue("@Empresa", Convert.ToString(VELTEVIK_Empresa))
            comando.Parameters.AddWithValue("@IdDTECabeza", Convert.ToString(VELTEVIK_IdLibroCabeza))
            comando.Parameters.AddWithValue("@TipoDoc", Convert.ToString(ComboTipoDoc.SelectedValue))
            comando.Connection = Conn
            comando.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

        Verifica_Totales()

    End Sub


    ''' <summary>
    ''' The folio is passed through Val, so a non-numeric folio is sent as 0.
    ''' </summary>
    Private Sub ButtonEstado_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEstado.Click
        Dim obj As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.DTE"   'tabla
        VELTEVIK_LlaveActual2 = Val(VELTEVIK_IdLibroCabeza) 'IDmov 
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text)    'Doc. Dte
        obj.ShowDialog()


    End Sub

    Private Sub ButtonAprobado_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAprobado.Click

    End Sub
    ''' <summary>
    ''' Non-numeric totals are first set to 0. Then the rounded net plus exempt total is compared
    ''' with the rounded sum, allowing a gap of xRangoTolerancia percent of the sum. For example,
    ''' with sum 1000 and tolerance 1 the gap may be 10: net 840 plus exempt 150 gives 990, the gap
    ''' is 10 and the totals pass. With a sum of 0, any non-zero gap is flagged.
    ''' </summary>
    Private Sub Verifica_Totales()
        'Verifica que los 3 campos sean validos = 0
        If IsNumeric(TxtSuma.Text) = False Then
            TxtSuma.Text = 0
        End If
        If IsNumeric(TxtNeto.Text) = False Then
            TxtNeto.Text = 0
        End If
        If IsNumeric(TxtExento.Text) = False Then
            TxtExento.Text = 0
        End If
        If IsNumeric(TxtEspecifico.Text) = False Then
            TxtEspecifico.Text = 0
        End If

        If Math.Abs(Math.Round(CDbl(TxtNeto.Text)) + Math.Round(CDbl(TxtExento.Text)) - Math.Round(CDbl(TxtSuma.Text))) > (Math.Round(CDbl(TxtSuma.Text)) * xRangoTolerancia) / 100 Then
            LblTotales.Text = "Totales NO coinciden. " + CStr(Math.Round(CDbl(TxtNeto.Text)) + Math.Round(CDbl(TxtExento.Text))) + " // " + CStr(Math.Round(CDbl(TxtSuma.Text)))
        Else
            ' The special-tax check runs only when the main totals agree, so at most one warning
            ' is shown. Suma_Descuentos runs after both checks in every case.
            If Verifica_Especifico() = True Then
                LblTotales.Text = ""
            Else
                LblTotales.Text = "Valor Imp.Especifico NO coincide."
            End If

        End If

        Suma_Descuentos()

    End Sub
    ''' <summary>
    ''' Adds up ImpuestoValor over the document's lines whose extra tax code matches an entry for
    ''' this client and company with aplica = 'L'. isnull turns no matches into 0. The total is
    ''' compared with the rounded TxtEspecifico within the same percentage tolerance; for example,
    ''' 500 with tolerance 2 accepts a total of 495. TxtEspecifico must already be numeric, which
    ''' Verifica_Totales ensures before calling this function.
    ''' </summary>
    Private Function Verifica_Especifico() As Boolean
        'Comparar valor de campo con calculado en tabla detalle. Advertencia

        Dim xSQL As String = _
"select isnull(sum(ImpuestoValor),0) SumaImp  from FE_DocDetalle a,FE_TipoImpSII b " + _
"where a.CodImpAdic = b.codigoSII and a.IdDTECabeza =  @IdDTECabeza" + _
" and b.cliente = @Cliente and empresa =@Empresa and aplica = 'L'"

        Abre_Coneccion()
        Dim comando As New SqlClient.SqlCommand
        comando.CommandText = String.Format(xSQL)
        comando.Parameters.AddWithValue("@IdDTECabeza", Convert.ToString(VELTEVIK_IdLibroCabeza))
        comando.Parameters.AddWithValue("@Cliente", Convert.ToString(VELTEVIK_Cliente))
        comando.Parameters.AddWithValue("@Empresa", Convert.ToString(VELTEVIK_Empresa))
        comando.Connection = Conn
        Dim leer As SqlDataReader = comando.ExecuteReader()
        ' An aggregate query returns a row even when nothing matches, so the Else branch, which
        ' counts as a match, applies only if the reader returns no row at all.
        If leer.Read = True Then
            If Math.Abs(Math.Round(CDbl(TxtEspecifico.Text)) - IIf(DBNull.Value.Equals(leer("SumaImp")) = True, 0, leer("SumaImp"))) > (Math.Round(CDbl(TxtEspecifico.Text)) * xRangoTolerancia) / 100 Then
                Verifica_Especifico = False
            Else
                Verifica_Especifico = True
            End If
        Else
            Verifica_Especifico = True
        End If
        leer.Close()
        Cierra_Coneccion()

    End Function

#End Region


End Class
