' Event handlers for the purchase document form that drive its electronic tax document (DTE)
' through preview, folio assignment and sending, status checks with the SII, mailing, printing and
' closing. They share the DTE header id in TxtIdDTECabeza, the folio in TxtNroDoc and the state
' text in TxtEstadoDTE, compared against entries of aEstadoDTE by index. Sending follows a fixed
' order: build, validate, generate, approve, send, then record state 1. Verification reads the
' stored track id and moves the state to index 2, 3, 4 or 0. Option Compare Text makes every = and
' Select Case string comparison here case-insensitive.
Option Compare Text

Partial Public Class FormECompraDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and validates the DTE without a real folio and renders a PDF from the validated XML,
    ''' so the user can preview it without using a folio or changing the state.
    ''' </summary>
    Private Sub btn_dtevalidaver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_dtevalidaver.Click

        ' Val of an empty or non-numeric id is 0, so a DTE header that was never saved stops the
        ' preview here.
        If (Val(TxtIdDTECabeza.Text) = 0) Then
            MsgBox("No es posible Validar Documento. Debe Grabar")
            Exit Sub

        End If

        ' Blocks state indices 1, 2 and 4, so only index 0, index 3 and any other text get
        ' through.
        If TxtEstadoDTE.Text = aEstadoDTE(1) Or TxtEstadoDTE.Text = aEstadoDTE(2) Or TxtEstadoDTE.Text = aEstadoDTE(4) Then

            MsgBox("Solo Puede Previsualizar si el DTE esta Pendiente o Rechazada")
            Exit Sub

        End If

        Me.Cursor = Cursors.WaitCursor

        Dim aDTEGenerado As String = ""
        Dim aDTEXml As String = ""

        Try
            ' Passes "0" as the document number; the send handler passes the real folio in the
            ' same position.
            aDTEGenerado = ClaseFacturador.contruirdte("0", TxtIdDTECabeza.Text)
        Catch ex As Exception
            MsgBox("Datos de Documento Incorrecto Revise sus Datos : " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            ' The validated XML returned here, not the raw built DTE, is what the PDF call below
            ' renders.
            aDTEXml = ClaseFacturador.DTE_validar(aDTEGenerado)

        Catch ex As Exception

            MsgBox("No es posible Validar Documento Revise sus datos: " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try

            ' Type and number are left empty because the PDF comes from the XML argument. This
            ' handler has no Finally, so each Catch resets the cursor before it exits.
            Dim aNombreArchivo As String = ClaseFacturador.GeneraPDF("", "", 0, aDTEXml, 1, True, TxtDescripcion.Text)

        Catch ex As Exception
            MsgBox("No es posible Generar Documento: Revise sus datos:" & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Stamps and sends the DTE. It checks the form against the database, maps the type, gets and
    ''' saves a folio if there is none, then builds, validates, generates, approves and sends, and
    ''' finally records state index 1 and copies the folio to the purchase header.
    ''' </summary>
    Private Sub btn_dtetimbrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_dtetimbrar.Click

        Dim aFolio As String = ""
        Dim iIdTipoDoc As Long

        If Val(TxtIdDTECabeza.Text) = 0 Then
            MsgBox("No es posible Validar Documento. Debe Enviar para Aprobacion")
            Exit Sub
        End If

        ' A False result means the form was out of date. VERIFICA_ESTADO has already loaded the
        ' stored folio and state, so the user sees current values and must click again.
        If VERIFICA_ESTADO() = False Then
            Exit Sub

        End If

        ' Maps the combo to codes 46, 61 or 56. Any other type leaves without a message, before
        ' the wait cursor is set.
        If Me.ComboTipoDoc.Text = aTipoDoc(5) Then

            iIdTipoDoc = 46

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(7) Then
            'Credito 

            iIdTipoDoc = 61

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(39) Then
            'Debito

            iIdTipoDoc = 56
        Else

            iIdTipoDoc = 0
            Exit Sub

        End If

        Me.Cursor = Cursors.WaitCursor

        ' A folio is requested only while the number is below 1. If a later step fails, TxtNroDoc
        ' keeps the folio saved below, and a retry reuses it.
        If Val(TxtNroDoc.Text) < 1 Then

            Try
                aFolio = ClaseFacturador.obtenerfolio(iIdTipoDoc)
            Catch ex As Exception
                MsgBox("Error Folio : " & ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' An empty or "0" folio counts as none available.
            If aFolio = "" Or aFolio = "0" Then
                MsgBox("No es posible obtener folio (Folios No Disponibles/Archivo CAF No Vigente)")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Try

                ' Saves the folio to the DTE header at once, before building, so the header keeps
                ' its folio even if a later step throws.
                Call Abre_Coneccion(False)
                Dim oComando As New SqlClient.SqlCommand

                oComando.CommandText = String.Format("update FE_DocCabeza set Folio = @Folio where cliente = @Cliente and  empresa = @Empresa and iddtecabeza = @IdDTECabeza")
                oComando.Parameters.AddWithValue("@Folio", aFolio)
                oComando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                oComando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                oComando.Parameters.AddWithValue("@IdDTECabeza", Me.TxtIdDTECabeza.Text)
                oComando.Connection = Conn
                oComando.ExecuteNonQuery()
                ' The form shows the folio only after the update has succeeded.
                Me.TxtNroDoc.Text = aFolio
                Call Cierra_Coneccion()

            Catch ex As Exception
                ' Closes the connection on failure too, so the next Abre_Coneccion starts clean.
                Call Cierra_Coneccion()
                MsgBox(ex.ToString)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

        End If

        Dim aDTEGenerado As String = ""
        Dim aDTEXml As String = ""

        Try
            ' The same build call as in the preview, but now with the real folio.
            aDTEGenerado = ClaseFacturador.contruirdte(Me.TxtNroDoc.Text, Me.TxtIdDTECabeza.Text)
        Catch ex As Exception
            MsgBox("Datos de Documento Incorrecto Revise sus Datos : " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            aDTEXml = ClaseFacturador.DTE_validar(aDTEGenerado)

        Catch ex As Exception

            MsgBox("No es posible Validar Documento Revise sus datos: " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try

            ' Generation and approval share one Try, so a failure in either one shows the same
            ' message and stops before sending.
            Dim IdDTECabeza = ClaseFacturador.DTE_Generar(aDTEGenerado)

            ClaseFacturador.DTE_VistoBueno(iIdTipoDoc, Me.TxtNroDoc.Text)

        Catch ex As Exception
            MsgBox("No es posible generar Documento Revise sus datos: " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try

            Dim aTrackId As String = ""
            ' The track id returned here is stored with state index 1. The verify handler later
            ' needs a TRACKID on the header before it can query.
            aTrackId = ClaseFacturador.DTE_ENVIAR(iIdTipoDoc, Me.TxtNroDoc.Text)

            ClaseFacturador.Actualiza_EstadoDTE(aEstadoDTE(1), aTrackId, Me.TxtIdDTECabeza.Text)

            Me.TxtEstadoDTE.Text = aEstadoDTE(1)

            ' Copies the folio into the NroDoc field of the purchase header, which is keyed by
            ' TxtIdCabeza rather than the DTE id.
            GRABAR_CAMPO("NroDoc", Me.TxtNroDoc.Text, Me.TxtIdCabeza.Text)

            Llena_Campos()
            Activa_Campos(3)

            MsgBox("DTE Enviado Correctamente al SII")

        Catch ex As Exception
            MsgBox("No es posible generar Documento Revise sus datos: " & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        Finally
            ' The cursor is reset both when the send succeeds and after the Catch exits.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the stored track id and asks for the SII result, then maps the reply to a state
    ''' index and saves it.
    ''' </summary>
    Private Sub btn_verificasii_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_verificasii.Click

        ' Index 0 means not yet sent, so there is no track id to query.
        If Me.TxtEstadoDTE.Text = aEstadoDTE(0) Then
            MsgBox("Primero Debe Enviar Documento al SII")
            Exit Sub
        End If

        ' Indices 4 and 2 are final states and are not checked again.
        If Me.TxtEstadoDTE.Text = aEstadoDTE(4) Or Me.TxtEstadoDTE.Text = aEstadoDTE(2) Then
            MsgBox("Documento Terminado")
            Exit Sub
        End If


        Dim aTrackId As String

        Me.Cursor = Cursors.WaitCursor

        Call Abre_Coneccion(False)
        Dim oComando As New SqlClient.SqlCommand

        Dim dr As SqlClient.SqlDataReader

        aTrackId = ""
        oComando.CommandText = String.Format("exec TORVEREX_FEVentadoccabeza_Editar @Cliente, @Empresa, @IdDTECabeza")
        oComando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        oComando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        oComando.Parameters.AddWithValue("@IdDTECabeza", Me.TxtIdDTECabeza.Text)
        oComando.Connection = Conn

        dr = oComando.ExecuteReader
        If dr.Read Then

            ' A NULL TRACKID becomes "", which the check below rejects.
            aTrackId = IIf(System.DBNull.Value.Equals(dr("TRACKID")), "", dr("TRACKID"))

        End If
        dr.Close()

        Call Cierra_Coneccion()

        If aTrackId = "" Then
            Me.Cursor = Cursors.Default
            MsgBox("No se encontro Identificador de Documento")
            Exit Sub

        End If


        Dim aRespuestaCodigo As String = ""
        Dim iEstadoIP As String = ""

        Try

            aRespuestaCodigo = ClaseFacturador.DTE_VERIFICAR(aTrackId)

            ' Both an empty reply and an unknown reply throw so that control reaches the shared
            ' Catch, which reports the document as still under review and leaves the state
            ' unchanged.
            If aRespuestaCodigo = "" Then
                Throw New System.Exception("")
            End If

            ' OK goes to index 2, RP to 4 and RC to 3. Because of Option Compare Text, "ok" also
            ' matches OK. StartsWith is case-sensitive, though, so "rsc..." falls to the Throw.
            Select Case aRespuestaCodigo

                Case "OK"
                    iEstadoIP = aEstadoDTE(2)

                Case "RP"
                    iEstadoIP = aEstadoDTE(4)

                Case "RC"
                    iEstadoIP = aEstadoDTE(3)

                Case Else
                    If aRespuestaCodigo.StartsWith("RSC") Or aRespuestaCodigo.StartsWith("RFR") Or aRespuestaCodigo.StartsWith("RCT") Then
                        ' Codes starting with RSC, RFR or RCT return the DTE to index 0, the
                        ' unsent state, and the raw code is shown just below.
                        iEstadoIP = aEstadoDTE(0)
                    Else
                        Throw New System.Exception("")
                    End If

            End Select

            If iEstadoIP = aEstadoDTE(0) Then
                MsgBox(aRespuestaCodigo)
            End If

            ClaseFacturador.Actualiza_EstadoDTE(iEstadoIP, aTrackId, Me.TxtIdDTECabeza.Text)

            Me.Cursor = Cursors.Default
            ' Saves the form before reloading, so the reload does not overwrite pending edits.
            Grabar(Me.ComboTipoDoc.Text)
            Llena_Campos()
            Activa_Campos(3)

        Catch ex As Exception

            MsgBox("El Documento aun encuentra en Revision del SII : " & ex.Message)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Mails the PDF of an accepted DTE to the contact and a copy to the current user.
    ''' </summary>
    Private Sub btnenviardtemail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnenviardtemail.Click

        Dim xEnviarMail As String = ""
        Dim iIdTipoDoc As Long


        ' Unlike the send handler, an unknown type continues with code 0 here.
        If Me.ComboTipoDoc.Text = aTipoDoc(5) Then

            iIdTipoDoc = 46

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(7) Then
            'Credito 

            iIdTipoDoc = 61

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(39) Then
            'Debito

            iIdTipoDoc = 56
        Else

            iIdTipoDoc = 0
        End If

        ' The confirmation is asked before the address and state checks, so the user can confirm
        ' and still be stopped.
        If MsgBox("¿ Esta Seguro de Enviar DTE Impreso al Proveedor?", MsgBoxStyle.YesNo) = vbNo Then

            Exit Sub
        End If

        If xEMail = "" Then
            MsgBox("No es posible Enviar Correo ya que contacto no tiene correo Asociado")
            Exit Sub
        End If

        ' Mailing is allowed only outside state indices 0, 1 and 3.
        If (Me.TxtEstadoDTE.Text = aEstadoDTE(0)) Or (Me.TxtEstadoDTE.Text = aEstadoDTE(1)) Or (Me.TxtEstadoDTE.Text = aEstadoDTE(3)) Then
            MsgBox("No es posible Enviar Documento Mientras No sea validado por el SII")
            Exit Sub
        End If

        Dim xNombre As String = ""
        Dim xEmailUsuario As String = ""
        Dim xFono As String = ""

        Dim dt As New DataTable

        ' Quotes are doubled because the values are concatenated into the SQL text.
        dt = TRAERDATOS_GENERICO("exec TORVEREX_admin_usuarios_Editar '" & Replace(VELTEVIK_Cliente, "'", "''") & "','" & Replace(VELTEVIK_Usuario, "'", "''") & "'")

        ' If several rows come back, the last row's values are used.
        For Each dw As DataRow In dt.Rows
            xNombre = dw("Nombre").ToString
            xEmailUsuario = dw("Email").ToString
            xFono = dw("Fono").ToString
        Next

        Dim dtparam As DataTable

        Dim xEmisorRut As String
        Dim xEmisorRazonSocial As String
        Dim xEmisorGiro As String
        Dim xEmisorComuna As String
        Dim xEmisorEmail As String
        Dim xEmisorFonos As String

        dtparam = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa()

        ' Only the first parameter row is read. With no rows the mail is abandoned.
        If dtparam.Rows.Count > 0 Then
            xEmisorRut = dtparam.Rows(0)("rut").ToString.ToUpper
            xEmisorRazonSocial = dtparam.Rows(0)("RazonSocial").ToString.ToUpper
            xEmisorGiro = dtparam.Rows(0)("Giro").ToString.ToUpper
            xEmisorComuna = dtparam.Rows(0)("comuna").ToString.ToUpper
            xEmisorEmail = dtparam.Rows(0)("Email").ToString.ToUpper
            xEmisorFonos = dtparam.Rows(0)("Fonos").ToString.ToUpper

        Else
            MsgBox("No Existen Datos de Emisor")
            Exit Sub

        End If


        Dim aNombrePDF As String = ""
        Dim aSubject As String = ""
        Dim aBody As String = ""

        ' The Long code is implicitly converted to a string, for example 61 becomes "61".
        Dim aIdTipoDTE As String = iIdTipoDoc
        Dim aNroDoc As String = TxtNroDoc.Text
        ' IIf gives 1 or 0, which is stored as "1" or "0".
        Dim iMailCedible As String = IIf(chkmailcedible.Checked = True, 1, 0)

        Try

            Me.Cursor = Cursors.WaitCursor

            ' Builds the PDF from the type and number, with no XML, and keeps the returned file
            ' name as the attachment.
            aNombrePDF = ClaseFacturador.GeneraPDF(aIdTipoDTE, aNroDoc, iMailCedible, "", 1, False, TxtDescripcion.Text)

        Catch ex As Exception
            MsgBox("No es posible Generar Documento: Revise sus datos:" & ex.Message)
            Exit Sub
        Finally
            ' The Finally also runs when the Catch exits, so the cursor is always restored.
            Me.Cursor = Cursors.Default
        End Try

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim aLeeEmail = Lee_Opciones("CorreoSaliente")
            Dim aLeeSmtp = Lee_Opciones("SMTPSaliente")
            Dim aLeeClave = Lee_Opciones("ClaveSaliente")

            aBody = "<b>Estimado(s) " & Me.TxtNombre.Text.Trim() & "</b><br>"
            aBody = aBody & "<b>Atención :" & Me.TxtAtencion.Text.Trim() & "</b><br><br>"
            aBody = aBody & "<b>Emisor :" & xEmisorRazonSocial.Trim() & "</b><br><br>"
            aBody = aBody & "Envio Documento Electronico Ajunto : " & Me.ComboTipoDoc.Text & " Nro." & Me.TxtNroDoc.Text.Trim() & "Para su proceso.<br><br>"
            aBody = aBody & " Favor Confirmar Recepción de documento al Correo : <b>" & xEmailUsuario & "</b><br><br>"
            aBody = aBody & "Atentamente.<br><br>"
            aBody = aBody & "<b>" & xNombre & "</b><br>"
            aBody = aBody & "<b>E-Mail : " & xEmailUsuario & "</b><br>"
            aBody = aBody & "<b>Telefono :" & xFono & "</b><br>"

            ' Sends to the contact first. If this throws, the copy below is skipped and the error
            ' text is shown.
            Envia_Correo(aLeeEmail, aLeeSmtp, aLeeClave, Me.xEMail, xEmisorRazonSocial & " " & Me.ComboTipoDoc.Text & " " & Me.TxtNroDoc.Text.Trim(), aBody, aNombrePDF)

            ' The copy goes only when the user record has an email; the subject is prefixed with
            ' "COPIA - ".
            If xEmailUsuario.Trim() <> "" Then
                Envia_Correo(aLeeEmail, aLeeSmtp, aLeeClave, xEmailUsuario, "COPIA - " & xEmisorRazonSocial & " " & Me.ComboTipoDoc.Text & " " & Me.TxtNroDoc.Text.Trim(), aBody, aNombrePDF)
            End If

            MsgBox("Se envio Documento Electronico a Contacto")

        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Prints the stored DTE by type and number, so a folio is required.
    ''' </summary>
    Private Sub ButtonImprimirDTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimirDTE.Click

        If Val(TxtNroDoc.Text) < 1 Then
            MsgBox("No es posible Imprimir Documento Sin Enviar a SII")
            Exit Sub

        End If

        Dim aIdTipoDTE As String
        Dim aNroDoc As String = TxtNroDoc.Text
        Dim iMailCedible As String = IIf(chkmailcedible.Checked = True, 1, 0)

        If Me.ComboTipoDoc.Text = aTipoDoc(5) Then
            aIdTipoDTE = "46"

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(7) Then
            'Credito 
            aIdTipoDTE = "61"

        ElseIf Me.ComboTipoDoc.Text = aTipoDoc(39) Then
            'Debito
            aIdTipoDTE = 56
        Else
            aIdTipoDTE = "0"

        End If


        Try

            Me.Cursor = Cursors.WaitCursor

            ' The same call as in mailing, except for the sixth argument, which is True here as in
            ' the preview.
            Dim aNombreArchivo As String = ClaseFacturador.GeneraPDF(aIdTipoDTE, aNroDoc, iMailCedible, "", 1, True, TxtDescripcion.Text)

        Catch ex As Exception
            MsgBox("No es posible Generar Documento: Revise sus datos:" & ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Copies the folio from FE_DocCabeza into the purchase header's NroDoc through the IdCabeza
    ''' join, then reloads the form.
    ''' </summary>
    Private Sub Actualiza_NroDoc_DocCabeza()

        Try

            Call Abre_Coneccion(False)
            Dim oComando As New SqlClient.SqlCommand

            ' Val makes the concatenated id numeric; empty text becomes 0, which most likely
            ' matches no row.
            oComando.CommandText = String.Format("update CompDocCabeza set NroDoc =b.Folio from CompDocCabeza a inner join FE_DocCabeza b on a.IdCabeza=b.IdCabeza where a.IdCabeza=" & Val(Me.TxtIdCabeza.Text))
            oComando.Connection = Conn
            oComando.ExecuteNonQuery()
            Call Cierra_Coneccion()

            Call Llena_Campos()

        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the DTE header exists and its Folio and ESTADOSII match the form.
    ''' When they differ, it loads the stored values and saves NroDoc. For example, a stored folio
    ''' of 120 with a form showing "0" sets TxtNroDoc to 120 and returns False.
    ''' </summary>
    Private Function VERIFICA_ESTADO() As Boolean

        Call Abre_Coneccion(False)
        Dim oComando As New SqlClient.SqlCommand

        oComando.CommandText = String.Format("select * from FE_DocCabeza where idDTEcabeza = @IdDTECabeza")
        oComando.Parameters.AddWithValue("@IdDTECabeza", Me.TxtIdDTECabeza.Text)
        oComando.Connection = Conn

        Dim dr As SqlClient.SqlDataReader = oComando.ExecuteReader

        If dr.Read Then
            ' Folio is compared numerically against Val of the text. The state comparison is
            ' case-insensitive under Option Compare Text.
            If dr("Folio") <> Val(Me.TxtNroDoc.Text) Or dr("ESTADOSII") <> Me.TxtEstadoDTE.Text Then
                Me.TxtNroDoc.Text = dr("Folio")
                Me.TxtEstadoDTE.Text = dr("ESTADOSII")
                ' The reader is closed before Cierra_Coneccion and GRABAR_CAMPO, which open their
                ' own connections.
                dr.Close()
                Call Cierra_Coneccion()
                GRABAR_CAMPO("NroDoc", Me.TxtNroDoc.Text, TxtIdCabeza.Text)
                Return False
            Else
                dr.Close()
                Call Cierra_Coneccion()
                Return True
            End If
        Else
            ' A missing header returns False with no message, so the send handler simply stops.
            dr.Close()
            Call Cierra_Coneccion()
            Return False

        End If


    End Function

    ''' <summary>
    ''' Marks the document as finished (aEstadoDoc index 2), saves and reloads it, then logs the
    ''' state change and a closing note.
    ''' </summary>
    Private Sub ButtonTerminarGuia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTerminarGuia.Click

        TxtEstadoDoc.Text = aEstadoDoc(2)
        Grabar(Me.ComboTipoDoc.Text)
        Llena_Campos()

        ' Runs after Grabar, so the log records the state that was saved.
        Graba_Estados("Doc.Compra", Val(TxtIdCabeza.Text), "Estado", TxtEstadoDoc.Text)
        Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Termina", "Da por terminada " & Me.ComboTipoDoc.Text & " Nº" & Me.TxtNroDoc.Text & " Obra:" & Me.TxtObra.Text)

    End Sub

    ''' <summary>
    ''' Finds the received document by type, number and RUT and downloads its PDF.
    ''' </summary>
    Private Sub btnverdte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnverdte.Click

        Dim dt As New DataTable

        Dim xtipodocto As String = ClaseFacturador.AURAobtener_TipoDocto(Me.ComboTipoDoc.Text)
        Dim xnrodocto As String = Me.TxtNroDoc.Text.Trim
        Dim xrut As String = Me.TxtRut.Text.Trim
        Dim aDocumentoId As String = ""

        Me.Cursor = Cursors.WaitCursor

        Try
            dt = ClaseFacturador.DTE_DAOObtenerRecepciones("", xtipodocto, xnrodocto, xrut, "", "")

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dw As DataRow In dt.Rows
                    ' With several matches, the id of the last row is used.
                    aDocumentoId = dw("id").ToString
                Next

            Else
                MsgBox("Documento no se encuentra Disponible")
                Exit Sub
            End If

            ClaseFacturador.DescargarPDFGenerico(aDocumentoId, "")

        Catch ex As Exception
            MsgBox("No es Posible Ver Documento :" & ex.Message)
            ' Leaving from the Catch still runs the Finally, which restores the cursor.
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
