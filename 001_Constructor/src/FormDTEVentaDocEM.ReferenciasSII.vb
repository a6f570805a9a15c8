' Handles the electronic sales document form's SII status check, its reference list, lookup
' dialogs, currency rate and emailing of the printed document. Most handlers first compare
' TxtEstadoDTE with entries of aEstadoDTE to decide whether the action is allowed. Child dialogs
' get their inputs through VELTEVIK_ globals set just before ShowDialog, and results come back
' through those globals or the WModif_ref flag. Database work opens and closes the shared Conn
' with Abre_Coneccion and Cierra_Coneccion. After a change the form reloads through Suma,
' Llena_Campos, Llena_Detalle and Llena_Referencia. Option Compare Text makes = and Select Case
' string comparisons here case-insensitive, but not StartsWith.
Option Compare Text
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Office
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Partial Public Class FormDTEVentaDocEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks ClaseFacturador for the document's SII status using its stored track id, maps the
    ''' answer to an aEstadoDTE entry, saves it and reloads the form. It refuses aEstadoDTE(0),
    ''' which its message calls not yet sent. It also refuses aEstadoDTE(2) and (4), which its
    ''' message calls finished.
    ''' </summary>
    Private Sub btn_verificasii_Click(sender As Object, e As EventArgs) Handles btn_verificasii.Click
        If TxtEstadoDTE.Text = aEstadoDTE(0) Then
            MsgBox("Primero Debe Enviar Documento al SII")
            Exit Sub
        End If
        If TxtEstadoDTE.Text = aEstadoDTE(4) Or TxtEstadoDTE.Text = aEstadoDTE(2) Then
            MsgBox("Documento Terminado")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim cmd As SqlCommand, reader As SqlDataReader, query As String, DTE_IdMensaje As String, existe As String
        existe = ""
        Abre_Coneccion()
        Try
            cmd = New SqlCommand
            ' The edit procedure returns the header row for client, company and header id, and
            ' only its TRACKID column is read. Each value has its single quotes doubled so it
            ' stays inside its quoted literal.
            cmd.CommandText = String.Format("exec TORVEREX_FEVentadoccabeza_Editar '" & Replace(VELTEVIK_Cliente, "'", "''") & "','" & Replace(VELTEVIK_Empresa, "'", "''") & "','" & Replace(VELTEVIK_IdLibroCabeza, "'", "''") & "'")
            cmd.Connection = Conn
            reader = cmd.ExecuteReader
            If reader.Read Then
                ' A null or missing TRACKID leaves existe empty, which stops the check below
                ' before any service call.
                existe = IIf(IsDBNull(reader("TRACKID")), "", reader("TRACKID"))
            End If
            reader.Close()
        Catch ex As Exception
            ' A read failure resets the cursor and rethrows to the caller, and Finally still
            ' closes the connection.
            Me.Cursor = Cursors.Default
            Throw
        Finally
            Cierra_Coneccion()
        End Try

        If existe = "" Then
            Me.Cursor = Cursors.Default
            MsgBox("No se encontro Identificador de Documento")
            Exit Sub
        End If
        Dim resultado As String = ""
        Dim estado_doc As String = ""

        Try
            'Envío de Parámetros -------------------------------------------------------------------------------------
            resultado = ClaseFacturador.DTE_VERIFICAR(existe)

            'Validar Resultado
            If resultado = "" Then
                ' An empty answer counts as a failure, and the outer Catch turns it into the
                ' "still under review" message.
                Throw New Exception("")
            End If

            ' "OK" maps to aEstadoDTE(2), "RP" to (4) and "RC" to (3). Any answer starting with
            ' RSC, RFR or RCT goes back to aEstadoDTE(0), and its full text is shown at the next
            ' step. For example "RFR-x" becomes state 0 plus a message box. Any other answer
            ' throws to the outer Catch, and nothing is saved.
            Select Case resultado

                Case "OK"
                    estado_doc = aEstadoDTE(2)
                Case "RP"
                    estado_doc = aEstadoDTE(4)
                Case "RC"
                    estado_doc = aEstadoDTE(3)
                Case Else
                    If resultado.StartsWith("RSC") Or resultado.StartsWith("RFR") Or resultado.StartsWith("RCT") Then
                        estado_doc = aEstadoDTE(0)
                    Else
                        Throw New Exception("")
                    End If

            End Select
            If estado_doc = aEstadoDTE(0) Then MsgBox(resultado)
            ' The new state is saved against the track id and header before the form is cleared,
            ' refilled and switched to mode 3. The reload then shows the stored state.
            ClaseFacturador.Actualiza_EstadoDTE(estado_doc, existe, VELTEVIK_IdLibroCabeza)
            Me.Cursor = Cursors.Default
            Inicia_campos()
            Llena_Campos()
            Activa_Campos(3)

            ' Mailing is enabled only for aEstadoDTE(2) or (4). For types 07, CNCE-5 and NCE-64,
            ' the accumulated-totals procedure runs with @Tipo "GDp.VentaE" and the header id. Its
            ' errors are shown but do not stop the rest of the handler.
            If estado_doc = aEstadoDTE(2) Or estado_doc = aEstadoDTE(4) Then
                btnenviardtemail.Enabled = True
                If ComboTipoDoc.SelectedValue.ToString.Trim = "07" Or ComboTipoDoc.SelectedValue.ToString.Trim = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString.Trim = "NCE-64" Then


                    Abre_Coneccion()
                    Dim cmdsaldo As SqlCommand = New SqlCommand("TORVEREX_DocumentosVenta_ActualizaAcumulados", Conn)
                    cmdsaldo.CommandType = CommandType.StoredProcedure
                    Dim parTipo As SqlParameter = New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
                    parTipo.Value = "GDp.VentaE"
                    cmdsaldo.Parameters.Add(parTipo)
                    Dim parSaldo As SqlParameter = New SqlParameter("@id", SqlDbType.VarChar, 10)
                    parSaldo.Value = TxtIdCabeza.Text
                    cmdsaldo.Parameters.Add(parSaldo)
                    Try
                        cmdsaldo.ExecuteReader()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    Cierra_Coneccion()
                End If

                ' Only company "TORVEREX" exports to accounting. The export runs at most once, as soon
                ' as any row has a positive value in column 1.
                If VELTEVIK_Empresa = "TORVEREX" Then
                    For Each filx As DataGridViewRow In DGVRecursos.Rows
                        If CInt(filx.Cells(1).Value) > 0 Then
                            EXPORTA_CONTABILIDAD()
                            Exit For
                        End If
                    Next

                End If
            End If
        Catch ex As Exception
            ' This message also appears for errors raised after the state was saved, such as from
            ' EXPORTA_CONTABILIDAD. The saved state stays as written.
            MsgBox("El Documento aun encuentra en Revision del SII : " & ex.Message)
        End Try

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Adds a reference through the reference dialog. The header must already be saved, meaning its
    ''' id has a nonzero Val.
    ''' </summary>
    Private Sub btnnuevoref_Click(sender As Object, e As EventArgs) Handles btnnuevoref.Click
        If Val(VELTEVIK_IdLibroCabeza) = 0 Then
            MsgBox("Debe Grabar Documento para Agregar Referencias")
            Exit Sub
        End If
        ' Types 07, CNCE-5, NCE-64, 08, CNDE-4 and NDE-65 may carry only one reference. The add is
        ' refused once Dgvref already has a row.
        If ((ComboTipoDoc.SelectedValue.ToString.Trim = "07" Or ComboTipoDoc.SelectedValue.ToString.Trim = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString.Trim = "NCE-64") Or
            ComboTipoDoc.SelectedValue = "08" Or
            ComboTipoDoc.SelectedValue.ToString.Trim = "CNDE-4" Or
            ComboTipoDoc.SelectedValue.ToString.Trim = "NDE-65") And Dgvref.RowCount > 0 Then
            MsgBox("Solo se permite Una Referencia asociada a " & ComboTipoDoc.Text)
            Exit Sub
        End If
        ' Parameters reach the dialog through the VELTEVIK_ globals. A key of 0 with action "Nuevo"
        ' means a new reference.
        Dim MiForm As FormDTEVentaDocERefM = New FormDTEVentaDocERefM
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
        VELTEVIK_LlaveActual3 = 0
        MiForm.ShowDialog()
        ' The dialog sets WModif_ref when it changed something. A note is logged and the flag is
        ' reset, so the next dialog starts from False.
        If WModif_ref Then
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Ref.", "Modifica Referencia de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
            WModif_ref = False
        End If
        ' Totals, header, detail and references are all reloaded, because the dialog may have
        ' changed any of them.
        Suma()
        Llena_Campos()
        Llena_Detalle()
        Llena_Referencia()
    End Sub
    ''' <summary>
    ''' Opens the reference dialog in "Editar" mode for the selected row's iddteref. The key is
    ''' passed in both VELTEVIK_LlaveActual and KeyBuscar. A current cell must exist and be
    ''' selected, otherwise only a message is shown.
    ''' </summary>
    Private Sub btneditref_Click(sender As Object, e As EventArgs) Handles btneditref.Click
        Dim MiForm As FormDTEVentaDocERefM = New FormDTEVentaDocERefM
        If Not IsNothing(Dgvref.CurrentCell) Then
            If Dgvref.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Dgvref.Item("iddteref", Dgvref.CurrentCell.RowIndex).Value
                KeyBuscar = Dgvref.Item("iddteref", Dgvref.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
                VELTEVIK_LlaveActual3 = 0
                MiForm.ShowDialog()
                If WModif_ref Then
                    Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Referencia de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_ref = False
                End If
                Suma()
                Llena_Campos()
                Llena_Detalle()
                Llena_Referencia()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected reference after a yes/no prompt. This is blocked while the state is
    ''' aEstadoDTE(1), which its message calls awaiting SII validation, and in states (2) and (4).
    ''' </summary>
    Private Sub btnelimref_Click(sender As Object, e As EventArgs) Handles btnelimref.Click
        If TxtEstadoDTE.Text = aEstadoDTE(1) Then
            MsgBox("Documento en Espera de Validacion por SII. No puede Eliminar Referencia.")
            Exit Sub
        End If
        If TxtEstadoDTE.Text = aEstadoDTE(2) Or TxtEstadoDTE.Text = aEstadoDTE(4) Then
            MsgBox("Documento Procesado por SII. No puede Eliminar Referencia.")
            Exit Sub
        End If
        If Not IsNothing(Dgvref.CurrentCell) Then
            If Dgvref.CurrentCell.Selected = True Then
                KeyBuscar = Dgvref.Item("iddteref", Dgvref.CurrentCell.RowIndex).Value
                Dim resp As Integer
                resp = MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo)
                If resp = vbNo Then
                    Exit Sub
                End If
                Abre_Coneccion()
                Dim cmd2 As SqlCommand = New SqlCommand("TORVEREX_FEventadocref_eliminar", Conn)
                cmd2.CommandType = CommandType.StoredProcedure
                Dim par8 As SqlParameter = New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                par8.Value = Dgvref.Item("iddteref", Dgvref.CurrentCell.RowIndex).Value
                cmd2.Parameters.Add(par8)
                Try
                    ' WModif_ref becomes True only when the procedure runs without an exception,
                    ' so a failed delete logs no note.
                    cmd2.ExecuteReader()
                    WModif_ref = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()
                If WModif_ref Then
                    Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Referencia de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_ref = False
                End If

                ' Only the reference grid is reloaded here. Totals and detail are left as they
                ' were.
                Llena_Referencia()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Opens the locality lookup with key 11 and "Seleccionar", then copies city and comuna from
    ''' VELTEVIK_varstr1 and VELTEVIK_varstr2. Both are cleared first, so the text boxes end up
    ''' empty unless the dialog writes a selection.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles btnayudadirdestino.Click
        Dim MiForm As FormBLocalidades2 = New FormBLocalidades2
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        MiForm.ShowDialog()
        txtciudaddestino.Text = VELTEVIK_varstr1
        txtcomunadestino.Text = VELTEVIK_varstr2

    End Sub
    Private Sub btn_notaventa_Click(sender As Object, e As EventArgs) Handles btn_notaventa.Click
        Dim MiForm As FormDETVentaDocEDesdeNV = New FormDETVentaDocEDesdeNV
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdLibroCabeza.Text
        VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
        VELTEVIK_LlaveActual3 = 0
        VELTEVIK_LlaveActual4 = TxtCambio.Text
        VELTEVIK_LlaveActual5 = TxtMoneda.Text
        If (ComboTipoDoc.SelectedValue.ToString.Trim = "07" Or ComboTipoDoc.SelectedValue.ToString.Trim = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString.Trim = "NCE-64") Or
            ComboTipoDoc.SelectedValue = "08" Or
            ComboTipoDoc.SelectedValue.ToString.Trim = "CNDE-4" Or
            ComboTipoDoc.SelectedValue.ToString.Trim = "NDE-65" Then
            VELTEVIK_LlaveActual6 = "Todos"
        Else
            VELTEVIK_LlaveActual6 = "Pendientes"
        End If
        VELTEVIK_LlaveActual7 = TxtIdPer.Text
        MiForm.ShowDialog()
        Suma()
        Llena_Detalle()
        Llena_Campos()
    End Sub
    ''' <summary>
    ''' Opens the attachments dialog keyed by "Doc.Dte" and the numeric header id. An unsaved
    ''' document (id 0) is refused.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(sender As Object, e As EventArgs) Handles ButtonAdjuntos.Click
        If Val(VELTEVIK_IdLibroCabeza) = 0 Then
            MsgBox("Debe Grabar Documento")
            Exit Sub
        End If
        Dim MiForm As FormEAdjuntos = New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.Dte"
        VELTEVIK_LlaveActual2 = Val(VELTEVIK_IdLibroCabeza)
        MiForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the glossary lookup with key 12 to pick a currency. VELTEVIK_varstr1 is cleared first,
    ''' so a dialog that writes nothing yields an empty currency, which calcularcambio turns into
    ''' "Peso" at rate 1.
    ''' </summary>
    Private Sub btnayudamoneda_Click(sender As Object, e As EventArgs) Handles btnayudamoneda.Click
        Dim MiForm As FormBGlosas = New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        MiForm.ShowDialog()
        ' Whatever the dialog leaves in VELTEVIK_varstr1 becomes the currency, and the rate is
        ' recomputed at once.
        TxtMoneda.Text = VELTEVIK_varstr1
        calcularcambio()
    End Sub

    ''' <summary>
    ''' Sets the exchange rate for the chosen currency on the document date. An empty currency
    ''' becomes "Peso" with rate 1. If no rate row exists for that date, or its value is null, the
    ''' rate is also 1.
    ''' </summary>
    Private Sub calcularcambio()
        If TxtMoneda.Text <> "" Then
            Abre_Coneccion()
            Dim cmd3 As SqlCommand, reader3 As SqlDataReader, query As String

            cmd3 = New SqlCommand
            ' The lookup passes client, company, currency and DTPFechaDoc's display text as the
            ' date. The rate taken is the ValorPesos column of the first returned row.
            cmd3.CommandText = String.Format("TORVEREX_mconversionmoneda_seleccionar '" & Replace(VELTEVIK_Cliente, "'", "''") & "','" & Replace(VELTEVIK_Empresa, "'", "''") & "','" & Replace(TxtMoneda.Text, "'", "''") & "','" & Replace(DTPFechaDoc.Text, "'", "''") & "'")
            cmd3.Connection = Conn
            reader3 = cmd3.ExecuteReader
            If reader3.Read Then
                TxtCambio.Text = IIf(IsDBNull(reader3("ValorPesos")), 1, reader3("ValorPesos"))
            Else
                TxtCambio.Text = 1
            End If
            reader3.Close()
            Cierra_Coneccion()
        Else
            TxtMoneda.Text = "Peso"
            TxtCambio.Text = 1
        End If
        ' The rate is always rewritten with two decimals in the current culture, so a rate of 1
        ' shows as 1.00 with the local separators.
        TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N2")
    End Sub


    ''' <summary>
    ''' Emails the generated PDF and the DTE XML to the contact and sends a copy to the user. Before
    ''' anything is built, it asks for confirmation, requires a contact email, and refuses states
    ''' aEstadoDTE(0), (1) and (3). Its message calls these states not yet validated.
    ''' </summary>
    Private Sub btnenviardtemail_Click(sender As Object, e As EventArgs) Handles btnenviardtemail.Click
        Dim msg As String = ""
        Dim resp As Integer
        resp = MsgBox("¿ Esta Seguro de Enviar DTE Impreso al Cliente?", vbYesNo)
        If resp = vbNo Then
            Exit Sub
        End If
        If correocontacto.Text = "" Then
            MsgBox("No es posible Enviar Correo ya que contacto no tiene correo Asociado")
            Exit Sub
        End If
        If TxtEstadoDTE.Text = aEstadoDTE(0) Or TxtEstadoDTE.Text = aEstadoDTE(1) Or TxtEstadoDTE.Text = aEstadoDTE(3) Then
            MsgBox("No es posible Enviar Documento Mientras No sea validado por el SII")
            Exit Sub
        End If

        Dim nombre_usuario As String = ""
        Dim correo_usuario As String = ""
        Dim fono_usuario As String = ""
        Dim tablausuarios As New DataTable
        ' Sender name, email and phone come from the current user's record. With several rows the
        ' last row wins, and with none they stay empty.
        tablausuarios = TRAERDATOS_GENERICO("exec TORVEREX_admin_usuarios_Editar '" & Replace(VELTEVIK_Cliente, "'", "''") & "','" & Replace(VELTEVIK_Usuario, "'", "''") & "'")

        For Each dtrow As DataRow In tablausuarios.Rows
            nombre_usuario = dtrow("Nombre").ToString
            correo_usuario = dtrow("Email").ToString
            fono_usuario = dtrow("Fono").ToString
        Next

        Dim datosEmp As DataTable = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa()
        Dim rut_emisor As String
        Dim razonsocial_emisor As String
        Dim giro_emisor As String
        Dim ciudad_emisor As String
        Dim email_emisor As String
        Dim fono_emisor As String
        ' Issuer data is required, and only its first row is used. RazonSocial goes into the
        ' subject and body, upper-cased.
        If datosEmp.Rows.Count > 0 Then
            rut_emisor = datosEmp.Rows(0)("rut").ToString.ToUpper
            razonsocial_emisor = datosEmp.Rows(0)("RazonSocial").ToString.ToUpper
            giro_emisor = datosEmp.Rows(0)("Giro").ToString.ToUpper
            ciudad_emisor = datosEmp.Rows(0)("comuna").ToString.ToUpper
            email_emisor = datosEmp.Rows(0)("Email").ToString.ToUpper
            fono_emisor = datosEmp.Rows(0)("Fonos").ToString.ToUpper
        Else
            MsgBox("No Existen Datos de Emisor")
            Exit Sub
        End If
        Dim rutsolicitante As String = ""
        Dim tipodte As String
        Dim folio As String
        Dim ccedible As String
        'para correo
        Dim msgasunto As String
        Dim mensaje As String
        Dim remitente As String
        Dim smtp As String
        Dim clavesaliente As String
        Dim correoarchivo As String = ""
        tipodte = ComboTipoDoc.SelectedValue.ToString
        folio = TxtNroDoc.Text
        ' The cedible checkbox is passed to the PDF generator as 1 or 0.
        ccedible = IIf(chk_cedible.Checked = True, 1, 0)

        Try
            Me.Cursor = Cursors.WaitCursor
            ' A PDF generation failure aborts the whole send. A failure to get the XML below only
            ' drops that attachment after a message.
            correoarchivo = ClaseFacturador.GeneraPDF(tipodte, folio, ccedible, "", 1, False, TxtDescripcion.Text.Trim)

        Catch ex As Exception
            MsgBox("No es posible Generar Documento: Revise sus datos:" & ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

        Dim correoxml As String = ""
        Try
            correoxml = ClaseFacturador.ObtenerXmlDTE(tipodte, folio)
        Catch ex As Exception
            correoxml = ""
            MsgBox("No es posible Obtener DTE XML")
        Finally
        End Try

        ' Only non-empty paths are attached, so the mail can go out with the PDF, the XML, both or
        ' neither.
        Dim files As New List(Of String)()

        If correoarchivo <> "" Then
            files.Add(correoarchivo)
        End If

        If correoxml <> "" Then
            files.Add(correoxml)
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Envia Correo
            remitente = Lee_Opciones("CorreoSaliente")
            smtp = Lee_Opciones("SMTPSaliente")
            clavesaliente = Lee_Opciones("ClaveSaliente")
            msgasunto = "Adjunta " & ComboTipoDoc.Text & " " & TxtNroDoc.Text.Trim & " " & razonsocial_emisor
            mensaje = "Estimado(s): " & TxtNombre.Text.Trim & "<br>"
            mensaje &= "Atención: " & txtcontacto.Text.Trim & "<br><br>"
            mensaje &= "Adjunto encontrará " & ComboTipoDoc.Text & " Nro. " & TxtNroDoc.Text.Trim & " emitido por: <br>"
            mensaje &= razonsocial_emisor.Trim & "<br><br>"
            mensaje &= "El PDF adjunto, es solo informativo ya que los archivos legales fueron enviados mediante el sistema de facturación electrónica.<br>"
            mensaje &= "Atentamente.<br><br>"
            mensaje &= nombre_usuario & "<br>"
            mensaje &= "Telefono :" & fono_usuario & "<br><br>"
            mensaje &= "Este documento ha sido generado mediante <b><a href='www.erp-gestion.example'>E.R.P. Gestión, Constructoras e Inmobiliaria</a> </b><br>"

            ' The contact copy is sent first. If the user copy then fails, the contact has already
            ' received the mail, and the Catch shows only the error text.
            Envia_CorreoAdjuntos(remitente, smtp, clavesaliente, correocontacto.Text, msgasunto, mensaje, files)
            ' The user copy reuses the same body and files, and its subject gets a "COPIA - "
            ' prefix. It is sent only when the user record has an email address.
            If correo_usuario.Trim <> "" Then
                ' Envia Correo
                msgasunto = "COPIA - Adjunta " & ComboTipoDoc.Text & " " & TxtNroDoc.Text.Trim & " " & razonsocial_emisor
                Envia_CorreoAdjuntos(remitente, smtp, clavesaliente, correo_usuario, msgasunto, mensaje, files)
            End If

            MsgBox("Se envio Documento Electronico a Contacto")

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
