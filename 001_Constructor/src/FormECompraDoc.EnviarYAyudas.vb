' Sends a purchase document for approval and runs the lookup buttons that fill its header fields.
' The send button checks the header and totals in a fixed order, saves the document, and only then
' calls Enviar. Enviar records and emails the approvers, sets the approval and document states,
' recalculates totals and saves the states. For electronic documents it can also fetch receipt
' dates from the SII to set the accounting year and month, and then it reloads the form. The
' pickers return their choice through the shared VELTEVIK_ values, which are cleared before
' ShowDialog and read after it. Option Compare Text makes the string "=" and "<>" tests in this
' file ignore case, so a state typed in different case still matches.
Option Compare Text

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinCombo
Imports Excel = Microsoft.Office.Interop.Excel

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FormECompraDoc
    Inherits System.Windows.Forms.Form

#Region "Subrutinas 1"
    ''' <summary>
    ''' The checks run in order, and the first one that fails shows its message and stops. Enviar
    ''' runs only after every check passes and Boton_Grabar returns True. When electronic invoicing
    ''' is on ("Si") and the type is 5, 7 or 39, Chequea_Datos_DTE must also pass.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click

        If TxtEstadoDoc.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If

        If TxtFormaPago.Text = "" Then
            MsgBox("Debe especificar Forma de Pago.")
            Exit Sub
        End If

        If TxtMoneda.Text = "" Then
            MsgBox("Debe especificar Moneda.")
            Exit Sub
        End If

        ' Val returns 0 for text that does not start with a number, so an exchange rate like "abc"
        ' is rejected as well as a zero.
        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe especificar valor de cambio de Moneda.")
            Exit Sub
        End If

        ' At least one of the seven class radio buttons must be checked.
        If RadioButtonOC.Checked = False And RadioButtonGD.Checked = False And RadioButtonCPU.Checked = False And RadioButtonEP.Checked = False And RadioButtonAEP.Checked = False And RadioButtonREP.Checked = False And RadioButtonMaq.Checked = False Then
            MsgBox("Debe especificar Clase de documento valida.")
            Exit Sub
        End If

        If IsNumeric(TxtSuma.Text) = True And IsNumeric(TxtNeto.Text) = True And IsNumeric(TxtExento.Text) = True Then
            ' The allowed gap is xRangoTolerancia percent of the rounded Suma. For example, with
            ' Suma 1000 and a tolerance of 1, the limit is 10: Neto 840 plus Exento 150 gives 990,
            ' a gap of 10, which passes, while 989 would fail.
            If Math.Abs(CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) - CDbl(TxtSuma.Text)) > (Math.Round(CDbl(TxtSuma.Text)) * xRangoTolerancia) / 100 Then
                MsgBox("Documento descuadrado. No se puede enviar.")
                Exit Sub
            End If

            If Verifica_Especifico() = False Then
                MsgBox("Valor Imp.Especifico NO coincide.")
                Exit Sub
            End If

            If Verifica_Exento() = False Then
                MsgBox("Valor Exento NO coincide.")
                Exit Sub
            End If


            If Verifica_Centralizacion() = False Then
                MsgBox("Valor Total de Centralizacion NO coincide.")
                Exit Sub
            End If

        Else
            MsgBox("Total es un valor No valido.")
            Exit Sub
        End If


        ' The plain And evaluates both sides, so Chequea_NroRef is called for every type; its
        ' result only blocks types 1, 4, 7 and 10.
        If (ComboTipoDoc.Text = aTipoDoc(1) Or ComboTipoDoc.Text = aTipoDoc(4) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(10)) And Chequea_NroRef() = False Then
            MsgBox("Documento de referencia NO existe. Debe crearlo antes de Enviar.")
            Exit Sub
        End If

        ' Nothing is sent unless the save succeeds.
        If Boton_Grabar() = True Then
            If xEsFElect = "Si" Then
                If ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39) Then
                    If Chequea_Datos_DTE(TxtIdCabeza.Text) = True Then
                        Enviar()
                    End If
                Else
                    Enviar()
                End If
            Else
                Enviar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after a successful save. It sets the approval and document states, writes them to the
    ''' database, and then sets the year and month once, either from the SII dates or from the
    ''' document date.
    ''' </summary>
    Private Sub Enviar()
        Dim xclase As String
        Dim xacuserecibo As Boolean = False

        If xEsFElect = "Si" Then
            If ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39) Then
                ' An electronic document whose DTE state is anything other than empty,
                ' aEstadoDTE(0) or aEstadoDTE(3) has already been processed, so it is left
                ' untouched.
                If TxtEstadoDTE.Text <> aEstadoDTE(0) And TxtEstadoDTE.Text <> aEstadoDTE(3) And TxtEstadoDTE.Text <> "" Then
                    MsgBox("Documento Electrónico procesado. No se puede Modificar.")
                    Exit Sub
                End If
            End If
        End If

        xclase = ""
        ' Maps the document type to the approver class used by Graba_Aprobadores, the emails and
        ' the approval lookup. Any type not listed falls back to aTipoDocAprobadores(3).
        If ComboTipoDoc.Text = aTipoDoc(1) Or ComboTipoDoc.Text = aTipoDoc(4) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(10) Or ComboTipoDoc.Text = aTipoDoc(18) Then
            xclase = aTipoDocAprobadores(4)
        ElseIf ComboTipoDoc.Text = aTipoDoc(12) Or ComboTipoDoc.Text = aTipoDoc(13) Then
            xclase = aTipoDocAprobadores(5)
        ElseIf ComboTipoDoc.Text = aTipoDoc(14) Or ComboTipoDoc.Text = aTipoDoc(15) Or ComboTipoDoc.Text = aTipoDoc(16) Then
            xclase = aTipoDocAprobadores(6)
        ElseIf ComboTipoDoc.Text = aTipoDoc(17) Then
            xclase = aTipoDocAprobadores(13)
        Else
            xclase = aTipoDocAprobadores(3)
        End If


        ' An already approved document exits here, before any state is changed or saved.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then

            'graba aprobadores
            Graba_Aprobadores(TxtObra.Text, xclase, Val(TxtIdCabeza.Text), CDbl(TxtTotal.Text))


            'Envia email a aprobadores
            'si se envia email, cambia estado aprobado
            Envia_Email_Aprobadores(TxtObra.Text, xclase, ComboTipoDoc.Text, TxtNroDoc.Text, Val(TxtIdCabeza.Text))


            ' The state is first set to pending. Llena_EstadoAprobado for the project and class
            ' can then report it as already approved.
            TxtEstadoAprobado.Text = aEstadoAprobado(1)
            If Llena_EstadoAprobado(VELTEVIK_Obra, xclase) = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If


            ButtonAprobado.Enabled = True

            'solo para EVROLIN si esta todo ok, se aprueba automaticamente
            If VELTEVIK_Cliente = "EVROLIN" Then
                ' For this client, EP, AEP and REP classes and types 5, 7 and 39 are marked
                ' approved right away.
                If RadioButtonEP.Checked Or RadioButtonAEP.Checked Or RadioButtonREP.Checked Or ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39) Then
                    Graba_AprobadoresAprobado(TxtObra.Text, xclase, Val(TxtIdCabeza.Text), CDbl(TxtTotal.Text))
                    TxtEstadoAprobado.Text = aEstadoAprobado(2)
                End If
            End If
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        ' Only a document in the Ingresado state moves to aEstadoDoc(1), and the change is logged.
        ' Any other state is kept.
        If TxtEstadoDoc.Text = aEstadoDoc(0) Then 'Ingresado
            TxtEstadoDoc.Text = aEstadoDoc(1)
            Graba_Estados("Doc.Compra", Val(TxtIdCabeza.Text), "Estado", TxtEstadoDoc.Text)
        End If

        ' Totals are recalculated before the states are written.
        Suma()

        GRABAR_CAMPO("EstadoAprobado", TxtEstadoAprobado.Text, TxtIdCabeza.Text)
        GRABAR_CAMPO("EstadoDoc", TxtEstadoDoc.Text, TxtIdCabeza.Text)

        If xEsFElect = "Si" Then
            If ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39) Then
                CREA_DOC_ELECTRONICO(TxtIdCabeza.Text)
            End If
        End If

        Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Enviar", "Envia Mail Aprobadores de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)

        Dim axano As String
        Dim axmes As String
        Dim axtip As String
        Dim adato As Hashtable
        Dim axfecha As String
        Dim xfecha As String
        'rescata datos SII
        If xEsFElect = "Si" And VARDTEARM = "True" Then
            If TxtAno.Text = "" And TxtMes.Text = "" Then
                axtip = ClaseFacturador.AURAobtener_TipoDocto(ComboTipoDoc.Text)
                adato = New Hashtable
                Dim xcampo1 As String = TxtRut.Text
                Dim xcampo2 As String = TxtNroDoc.Text

                axano = Year(VELTEVIK_Periodo)
                axmes = Month(VELTEVIK_Periodo)

                ' Any exception in this block is discarded. The year and month then stay empty,
                ' and the fallback after the block fills them from the document date.
                Try
                    ' The returned Hashtable is read by the keys FECHARECIBESII, FECHADIA and
                    ' FECHAMAXACUSE.
                    adato = ClaseFacturador.DTE_OBTENERFECHAS(xcampo1, axtip, xcampo2)
                    axfecha = adato.Item("FECHARECIBESII").ToString


                    ' Only these three type codes use the SII receipt dates and get the acceptance
                    ' call; every other code takes its year and month from the document date.
                    If axtip.Equals("33") Or axtip.Equals("34") Or axtip.Equals("43") Then

                        If axfecha <> "" Then
                            ' Receipts on or after the fixed cutoff take the earlier of FECHADIA
                            ' and FECHAMAXACUSE. Older receipts keep the session period.
                            If Convert.ToDateTime(axfecha) >= "01-08-2017" Then
                                If Convert.ToDateTime(adato.Item("FECHADIA")) > Convert.ToDateTime(adato.Item("FECHAMAXACUSE")) Then
                                    xfecha = adato.Item("FECHAMAXACUSE").ToString
                                Else
                                    xfecha = adato.Item("FECHADIA").ToString
                                End If
                                axano = Year(DateTime.Parse(xfecha))
                                axmes = Month(DateTime.Parse(xfecha))
                            Else
                                xfecha = axfecha
                                axano = Year(VELTEVIK_Periodo)
                                axmes = Month(VELTEVIK_Periodo)
                            End If

                            ' GrabarAnoMes receives only the type, so the year and month pass
                            ' through xano and xmes, which are set just before the call.
                            xano = axano
                            xmes = axmes

                            GrabarAnoMes(ComboTipoDoc.Text)
                            TxtAno.Text = xano
                            TxtMes.Text = xmes
                        End If
                        'pasa a estado de acuse de recibo ERM y queda enviado
                        ClaseFacturador.DTE_ACEPTACIONRECLAMODTE(xcampo1, axtip, xcampo2, "ERM")  'acepta contenido del doc
                        xacuserecibo = True
                    Else
                        xano = Year(DTPFechaDoc.Value)
                        xmes = Month(DTPFechaDoc.Value)
                        GrabarAnoMes(ComboTipoDoc.Text)
                        TxtAno.Text = xano
                        TxtMes.Text = xmes
                    End If

                    If xfecha = "" Then
                        xfecha = Year(DTPFechaDoc.Value)
                    End If

                Catch ex As Exception

                End Try

            End If

        End If

        ' If no year and month have been set by this point, they come from the document date.
        If TxtAno.Text = "" And TxtMes.Text = "" Then
            xano = Year(DTPFechaDoc.Value)
            xmes = Month(DTPFechaDoc.Value)
            GrabarAnoMes(ComboTipoDoc.Text)
            TxtAno.Text = xano
            TxtMes.Text = xmes
        End If


        ' Reloads the header and detail from the database so the form shows the saved states and
        ' totals.
        Llena_Campos()
        Llena_Detalle()
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado." & IIf(xacuserecibo = True, "Acuse de Recibo de Marcaderia o Servicio enviado al SII", ""))
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim f As New FormBPersonas

        ' The picker returns its choice through the shared VELTEVIK_ values. Clearing them first means
        ' closing without a choice yields 0 and empty text.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""

        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual3 = TxtRut.Text

        f.ShowDialog()

        ' A cancelled pick copies back the cleared values, so the supplier fields become 0 and
        ' empty.
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtFormaPago.Text = VELTEVIK_varstr3

        ' The shared values are cleared again because BUSCA_SUCURSAL hands back the contact and
        ' branch through these same fields.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        'Despliega contactos asociados a persona
        If BUSCA_SUCURSAL(TxtIdPer.Text) = True Then
            TxtIdAtencion.Text = VELTEVIK_varnum1
            TxtAtencion.Text = VELTEVIK_varstr1
            TxtSucursal.Text = VELTEVIK_varnum2
            TxtNombreSucursal.Text = VELTEVIK_varstr2
        Else
            TxtIdAtencion.Text = 0
            TxtAtencion.Text = ""
            TxtSucursal.Text = 0
            TxtNombreSucursal.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Lists the contacts of the current supplier (TxtIdPer) and returns the contact id, its branch
    ''' id and its name.
    ''' </summary>
    Private Sub ButtonAyudaAtencion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAtencion.Click
        Dim f As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""

        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()

        TxtIdAtencion.Text = VELTEVIK_varnum1
        TxtSucursal.Text = VELTEVIK_varnum2
        TxtAtencion.Text = VELTEVIK_varstr1

        ' A nonzero branch id is checked against the branch table. If no row is found, the branch
        ' resets to 0 with an empty name.
        If Val(TxtSucursal.Text) <> 0 Then

            Abre_Coneccion(False)
            'SELECCION DE REGISTRO A DESPLEGAR
            Dim sqlComm As New SqlCommand()
            sqlComm.CommandText = String.Format("exec TORVEREX_mpersucursales_editar @IdSucursal")
            sqlComm.Parameters.AddWithValue("@IdSucursal", CLng(Val(TxtSucursal.Text)))
            sqlComm.Connection = Conn
            Dim dreader As SqlDataReader = sqlComm.ExecuteReader()


            If dreader.Read() Then
                ' A null description is shown as empty text.
                TxtNombreSucursal.Text = IIf(System.DBNull.Value.Equals(dreader("Descripcion")), "", dreader("Descripcion"))
            Else
                TxtSucursal.Text = 0
                TxtNombreSucursal.Text = ""
            End If
            dreader.Close()
            Cierra_Coneccion()

        Else
            TxtSucursal.Text = 0
            TxtNombreSucursal.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Uses the glosas picker with list 12. calcularcambio runs after the new currency is set.
    ''' </summary>
    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12 'Moneda
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()

        TxtMoneda.Text = VELTEVIK_varstr1


        calcularcambio()

        ' For type 17 the exchange rate is always forced to 1, whatever calcularcambio produced.
        If ComboTipoDoc.Text = aTipoDoc(17) Then 'Cta. Cte.Finan
            TxtCambio.Text = 1
        End If


    End Sub

    Private Sub ButtonAyudaFormaPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        ' List 13 of the glosas picker holds the payment forms.
        VELTEVIK_LlaveActual = 13 'Forma de Pago
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()

        TxtFormaPago.Text = VELTEVIK_varstr1
        Dim xiva As Single = VELTEVIK_varnum1

    End Sub

    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text = "" Then
            Exit Sub
        End If

        ' Pads the RUT with leading zeros up to 10 characters, taking at most 8 zeros from the
        ' literal. For example, "12345678" becomes "0012345678", a 1-character value only reaches
        ' 9 characters, and text of 10 or more characters is left unchanged.
        TxtRut.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRut.Text))) & TxtRut.Text


        'Cruza para detectar nombre de cliente
        Abre_Coneccion(False)
        'SELECCION DE REGISTRO A DESPLEGAR
        Dim sqlComm As New SqlCommand()
        ' Looks up the supplier by client, company and padded RUT. If none is found, a message is
        ' shown and the id, name and payment form are reset.
        sqlComm.CommandText = String.Format("exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut")
        sqlComm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        sqlComm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        sqlComm.Parameters.AddWithValue("@Rut", TxtRut.Text)
        sqlComm.Connection = Conn
        Dim dreader As SqlDataReader = sqlComm.ExecuteReader()

        If dreader.Read() Then
            TxtIdPer.Text = IIf(System.DBNull.Value.Equals(dreader("IdPer")), "", dreader("IdPer"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(dreader("Nombre")), "", dreader("Nombre"))
            TxtFormaPago.Text = IIf(System.DBNull.Value.Equals(dreader("FormaPago")), "", dreader("FormaPago"))
        Else
            MsgBox("Proveedor No existe.")
            TxtIdPer.Text = 0
            TxtNombre.Text = ""
            TxtFormaPago.Text = ""
        End If
        ' Clears the shared values before BUSCA_SUCURSAL, which returns the contact and branch
        ' through them.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        dreader.Close()
        Cierra_Coneccion()

        'Despliega contactos asociados a persona
        If BUSCA_SUCURSAL(TxtIdPer.Text) = True Then
            TxtIdAtencion.Text = VELTEVIK_varnum1
            TxtAtencion.Text = VELTEVIK_varstr1
            TxtSucursal.Text = VELTEVIK_varnum2
            TxtNombreSucursal.Text = VELTEVIK_varstr2
        Else
            TxtIdAtencion.Text = 0
            TxtAtencion.Text = ""
            TxtSucursal.Text = 0
            TxtNombreSucursal.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Balances the detail totals first, then runs the header sum procedure with 'c/iva', and then
    ''' calls Verifica_Totales. An error in the procedure is shown as a message, and
    ''' Verifica_Totales still runs.
    ''' </summary>
    Private Sub Suma()

        Cuadrar_Totales_DT(Val(TxtIdCabeza.Text))

        Try

            Abre_Coneccion(False)

            Dim sqlComm As New SqlCommand()
            sqlComm.CommandText = String.Format("exec TORVEREX_compdoccabeza_Suma @Cliente,@Empresa,@IdCabeza,@TipoDoc,'c/iva'")
            sqlComm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            sqlComm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            sqlComm.Parameters.AddWithValue("@IdCabeza", CLng(Val(TxtIdCabeza.Text)))
            sqlComm.Parameters.AddWithValue("@TipoDoc", ComboTipoDoc.Text)
            sqlComm.Connection = Conn
            ' The procedure is run through ExecuteReader and its reader is never read; only the
            ' side effect of the call is used.
            sqlComm.ExecuteReader()

            Cierra_Coneccion()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Verifica_Totales()
    End Sub

    Private Sub ButtonAyudaUbic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUbic.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        ' List 16 of the glosas picker holds the locations.
        VELTEVIK_LlaveActual = 16 'Ubicacion
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()

        TxtUbicDocto.Text = VELTEVIK_varstr1

    End Sub
#End Region

End Class
