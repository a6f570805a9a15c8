' Sends the approval-workflow e-mails for documents and reports a document's approval state. Each
' notification routine first reads the outgoing-mail settings (sender address, SMTP host, password
' and the approver-mail flag) from TORVEREX_opciones_Editar on the shared Conn. It stops if the
' sender or host is empty. Otherwise it runs a second procedure to find the recipients and calls
' Envia_Correo once per recipient. Envia_Correo and Envia_CorreoAdjuntos build an HTML
' MailMessage, take the port and SSL from Lee_Opciones, and show send errors in a message box
' instead of raising them. With Option Compare Text, every string "=" and "<>" here ignores case,
' so "si" matches "Si".
Option Compare Text
Imports System.Data.SqlClient
Imports System.Net.Mail
Partial Module ModuloConstructor
#Region "APROBACIONES"

    ''' <summary>
    ''' Sends one reminder to the next approver. When orden is 0 it reads the approver setup for the
    ''' obra and document type and picks a slot by amount; otherwise it reads this document's
    ''' approval state and picks the slot of usuarioaprob that has no date yet. Both the options
    ''' query and the recipient query use the module-level VELTEVIK_Cliente and VELTEVIK_Empresa,
    ''' not the cliente and empresa arguments.
    ''' </summary>
    Sub Lee_Aprobador_Mail_orden(ByVal cliente, ByVal empresa, ByVal wobra, ByVal wtipodoc, ByVal wnrodoc, ByVal usuarioaprob, ByVal orden, ByVal wmonto)
        ' This check runs before any connection is opened, so the early exit needs no
        ' Cierra_Coneccion.
        If Lee_Opciones("MailAprobador") = "No" Then Exit Sub

        Dim rror As String
        Call Abre_Coneccion(False)

        Dim CommandOpciones As New SqlCommand
        CommandOpciones.CommandText = "exec TORVEREX_opciones_Editar @Cliente, @Empresa"
        ' If(x, "") turns Nothing into an empty string, so AddWithValue always gets a value.
        CommandOpciones.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        CommandOpciones.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' CommandTimeout is in seconds, so 15000 allows about 4 hours 10 minutes.
        CommandOpciones.CommandTimeout = 15000

        CommandOpciones.Connection = Conn
        Dim dr As SqlDataReader
        Dim wcorreosaliente As String
        Dim wsmtpsaliente As String
        Dim wclavesaliente As String
        Dim wenviamailaprobador As String
        dr = CommandOpciones.ExecuteReader
        ' Only the first row counts. When there is no row, every setting becomes empty, and the
        ' exit below is taken.
        If dr.Read Then
            wcorreosaliente = IIf(DBNull.Value.Equals(dr.Item("CorreoSaliente")) = True, "", dr.Item("CorreoSaliente"))
            wsmtpsaliente = IIf(DBNull.Value.Equals(dr.Item("SMTPSaliente")) = True, "", dr.Item("SMTPSaliente"))
            wclavesaliente = IIf(DBNull.Value.Equals(dr.Item("ClaveSaliente")) = True, "", dr.Item("ClaveSaliente"))
            wenviamailaprobador = IIf(DBNull.Value.Equals(dr.Item("MailAprobador")) = True, "", dr.Item("MailAprobador"))
        Else
            wcorreosaliente = ""
            wsmtpsaliente = ""
            wclavesaliente = ""
            wenviamailaprobador = ""
        End If
        dr.Close()

        ' Mail goes out only if the sender and host are set and MailAprobador is "Si". The
        ' password may be empty. The connection opened above must be closed on this exit path.
        If wcorreosaliente = "" Or wsmtpsaliente = "" Or wenviamailaprobador <> "Si" Then Call Cierra_Coneccion() : Exit Sub
        Dim walt2doc As String = convertirtipodoc(wtipodoc)
        Dim O As Integer = 0

        Dim Command As New SqlCommand
        ' orden 0 means no approval has been recorded yet, so the slot comes from the configured
        ' ranges. Any other orden looks up the live state by document number.
        If orden = 0 Then
            Command.CommandText = "exec TORVEREX_maprobaciones_EnviaMail @Cliente, @Empresa, @Obra, @TipoDoc"
            Command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Command.Parameters.AddWithValue("@Obra", If(wobra, ""))
            Command.Parameters.AddWithValue("@TipoDoc", If(wtipodoc, ""))
        Else
            Command.CommandText = "exec TORVEREX_mestadosaprobaciones_EnviaMail @Cliente, @Empresa, @TipoDoc, @NroDoc"
            Command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Command.Parameters.AddWithValue("@TipoDoc", If(wtipodoc, ""))
            Command.Parameters.AddWithValue("@NroDoc", wnrodoc)
        End If
        Command.CommandTimeout = 15000

        Command.Connection = Conn

        Dim walt As String
        Dim wfecha As String
        Dim wuser As String
        Dim wemail As String
        Dim wnombre As String
        Dim wdesde As Double
        Dim whasta As Double
        Dim wmensaje As String

        dr = Command.ExecuteReader
        If dr.Read Then
            Dim i As Integer
            i = 1
            ' i runs from 1 to 4, matching the column suffixes Usuario1 to Usuario4, Desde1 to
            ' Desde4, and so on.
            Do While i < 5
                If orden = 0 Then
                    wuser = IIf(DBNull.Value.Equals(dr.Item("Usuario" & i.ToString)) = True, "", dr.Item("Usuario" & i.ToString))
                    wdesde = IIf(DBNull.Value.Equals(dr.Item("Desde" & i.ToString)) = True, 0, dr.Item("Desde" & i.ToString))
                    whasta = IIf(DBNull.Value.Equals(dr.Item("Hasta" & i.ToString)) = True, 0, dr.Item("Hasta" & i.ToString))
                    ' Both ends of the range are inclusive, and a slot with both limits 0 (or
                    ' null) accepts any amount. Example: for wmonto 1500, slot 1 with 0–1000 fails
                    ' and slot 2 with 1001–5000 matches, so only slot 2 is mailed.
                    If (wdesde <= wmonto And whasta >= wmonto) Or (wdesde = 0 And whasta = 0) Then
                        wnombre = IIf(DBNull.Value.Equals(dr.Item("Nombre" & i.ToString)) = True, "", dr.Item("Nombre" & i.ToString))
                        wemail = IIf(DBNull.Value.Equals(dr.Item("EMail" & i.ToString)) = True, "", dr.Item("EMail" & i.ToString))
                        wmensaje = wnombre & ": Recuerde aprobar " & wtipodoc & " Nº" & wnrodoc & " de " & VELTEVIK_NombreCR.Trim & " " & wobra & ", empresa " & VELTEVIK_Empresa & ". Su orden de aprobacion es 1"
                        ' Exit Do is reached even when the e-mail is empty, so a matching slot
                        ' without an address stops the search. The text always says order 1,
                        ' whatever slot matched.
                        If wemail <> "" Then Envia_Correo(wcorreosaliente, wsmtpsaliente, wclavesaliente, wemail, wtipodoc & " por aprobar", wmensaje, "")
                        Exit Do
                    End If
                Else
                    wuser = IIf(DBNull.Value.Equals(dr.Item("Usuario" & i.ToString)) = True, "", dr.Item("Usuario" & i.ToString))
                    wfecha = IIf(DBNull.Value.Equals(dr.Item("Fecha" & i.ToString)) = True, "", dr.Item("Fecha" & i.ToString))
                    ' Only a slot whose user equals usuarioaprob and has no Fecha is mailed. If
                    ' that user's slot is already dated, the loop goes on to later slots.
                    If usuarioaprob = wuser Then
                        If wfecha = "" Then
                            wnombre = IIf(DBNull.Value.Equals(dr.Item("Nombre" & i.ToString)) = True, "", dr.Item("Nombre" & i.ToString))
                            wemail = IIf(DBNull.Value.Equals(dr.Item("EMail" & i.ToString)) = True, "", dr.Item("EMail" & i.ToString))
                            wmensaje = wnombre & ": Recuerde aprobar " & wtipodoc & " Nº" & wnrodoc & " de " & VELTEVIK_NombreCR.Trim & " " & wobra & ", empresa " & VELTEVIK_Empresa & ". Su orden de aprobacion es " & orden
                            If wemail <> "" Then Envia_Correo(wcorreosaliente, wsmtpsaliente, wclavesaliente, wemail, wtipodoc & " por aprobar", wmensaje, "")
                            Exit Do
                        End If
                    End If
                End If
                i = i + 1
            Loop
        End If
        ' The reader must be closed before the shared connection is closed.
        dr.Close()
        Call Cierra_Coneccion()

    End Sub


    ''' <summary>
    ''' Tells every user in slots 1–4 of TORVEREX_mnotificaaprobaciones_EnviaMail that approval has
    ''' finished, adding texto in bold. Whether it sends depends only on the sender and host; the
    ''' MailAprobador flag is not checked here.
    ''' </summary>
    Sub NotificarAprobacion(ByVal Cliente As String, ByVal Empresa As String, ByVal Obra As String, ByVal TipoDoc As String, ByVal NroDoc As String, ByVal texto As String, ByVal ID As Long)

        Dim rror As String
        Call Abre_Coneccion(False)

        Dim CommandOpciones As New SqlCommand
        CommandOpciones.CommandText = "exec TORVEREX_opciones_Editar @Cliente, @Empresa"
        CommandOpciones.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        CommandOpciones.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        CommandOpciones.CommandTimeout = 15000

        CommandOpciones.Connection = Conn
        Dim dr As SqlDataReader
        Dim wcorreosaliente As String
        Dim wsmtpsaliente As String
        Dim wclavesaliente As String
        Dim wenviamailaprobador As String
        dr = CommandOpciones.ExecuteReader
        If dr.Read Then
            wcorreosaliente = IIf(DBNull.Value.Equals(dr.Item("CorreoSaliente")) = True, "", dr.Item("CorreoSaliente"))
            wsmtpsaliente = IIf(DBNull.Value.Equals(dr.Item("SMTPSaliente")) = True, "", dr.Item("SMTPSaliente"))
            wclavesaliente = IIf(DBNull.Value.Equals(dr.Item("ClaveSaliente")) = True, "", dr.Item("ClaveSaliente"))
            wenviamailaprobador = IIf(DBNull.Value.Equals(dr.Item("MailAprobador")) = True, "", dr.Item("MailAprobador"))
        Else
            wcorreosaliente = ""
            wsmtpsaliente = ""
            wclavesaliente = ""
            wenviamailaprobador = ""
        End If
        dr.Close()
        ' The connection is closed right after the options are read, so the exit below needs no
        ' close. It is reopened before the recipient query.
        Call Cierra_Coneccion()

        If wcorreosaliente = "" Or wsmtpsaliente = "" Then Exit Sub

        ' For "Nota de Venta" the obra is cleared, both for the query and for the message.
        If TipoDoc = "Nota de Venta" Then Obra = ""

        ' For these document types the obra is looked up again from ID. On a mismatch the passed
        ' and found values are logged through Graba_Notas, and the found value is used from then
        ' on. Example: passed "A" and found "B" gives a note, and "B" goes into the query and the
        ' message.
        If TipoDoc = aTipoDocAprobadores(17) Or TipoDoc = "S.Recursos" Or TipoDoc = aTipoDocAprobadores(11) Or TipoDoc = "Estado de Pago" Then
            Dim wobra As String = BUSCA_OBRA(TipoDoc, ID)
            If wobra <> Obra Then
                Graba_Notas("ERROR", 0, "Not.Aprob", "Obra equivocada al notificar. Dice" & Obra & " Debe decir:" & wobra & "(" & Cliente & "/" & Empresa & "/" & TipoDoc & "/" & NroDoc & ")")
                Obra = wobra
            End If
        End If
        Call Abre_Coneccion(False)
        Dim Command As New SqlCommand
        Command.CommandText = "exec TORVEREX_mnotificaaprobaciones_EnviaMail @Cliente, @Empresa, @Obra, @TipoDoc"
        Command.Parameters.AddWithValue("@Cliente", If(Cliente, ""))
        Command.Parameters.AddWithValue("@Empresa", If(Empresa, ""))
        Command.Parameters.AddWithValue("@Obra", If(Obra, ""))
        Command.Parameters.AddWithValue("@TipoDoc", If(TipoDoc, ""))
        Command.CommandTimeout = 15000

        Command.Connection = Conn

        Dim walt As String
        Dim wfecha As String
        Dim wuser As String
        Dim wemail As String
        Dim wnombre As String
        Dim wdesde As Double
        Dim whasta As Double
        Dim wmensaje As String

        dr = Command.ExecuteReader
        If dr.Read Then
            Dim i As Integer
            i = 1
            ' There is no Exit Do here, so every slot with an address gets its own message.
            Do While i < 5

                wuser = IIf(DBNull.Value.Equals(dr.Item("Usuario" & i.ToString)) = True, "", dr.Item("Usuario" & i.ToString))
                wnombre = IIf(DBNull.Value.Equals(dr.Item("Nombre" & i.ToString)) = True, "", dr.Item("Nombre" & i.ToString))
                wemail = IIf(DBNull.Value.Equals(dr.Item("EMail" & i.ToString)) = True, "", dr.Item("EMail" & i.ToString))
                ' The body uses <br> and <b>, which render because Envia_Correo sets IsBodyHtml.
                wmensaje = wnombre & ": <br> Se Notifica a Ud. que ha concluido el proceso aprobatorio de <b>" & TipoDoc & " Nº" & NroDoc & " de " & VELTEVIK_NombreCR.Trim & " " & Obra & ", empresa " & VELTEVIK_Empresa & ", " & texto & "</b>."
                If wemail <> "" Then Envia_Correo(wcorreosaliente, wsmtpsaliente, wclavesaliente, wemail, TipoDoc & " Aprobada", wmensaje, "")
                i = i + 1
            Loop
        End If
        dr.Close()
        Call Cierra_Coneccion()

    End Sub


    ''' <summary>
    ''' Sends one rejection notice to the user returned by TORVEREX_mauditoriausuariocrea_editar for
    ''' TipoDoc and Nrodocgenerico. The body shows TipoDoctraducido and NroDoc, while the subject
    ''' uses TipoDoc.
    ''' </summary>
    Sub NotificarRechazo(ByVal Cliente As String, ByVal Empresa As String, ByVal Obra As String, ByVal TipoDoctraducido As String, ByVal TipoDoc As String, ByVal NroDoc As String, ByVal Nrodocgenerico As String)

        Dim rror As String
        Call Abre_Coneccion(False)

        Dim CommandOpciones As New SqlCommand
        CommandOpciones.CommandText = "exec TORVEREX_opciones_Editar @Cliente, @Empresa"
        CommandOpciones.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        CommandOpciones.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        CommandOpciones.CommandTimeout = 15000

        CommandOpciones.Connection = Conn
        Dim dr As SqlDataReader
        Dim wcorreosaliente As String
        Dim wsmtpsaliente As String
        Dim wclavesaliente As String
        Dim wenviamailaprobador As String
        dr = CommandOpciones.ExecuteReader
        If dr.Read Then
            wcorreosaliente = IIf(DBNull.Value.Equals(dr.Item("CorreoSaliente")) = True, "", dr.Item("CorreoSaliente"))
            wsmtpsaliente = IIf(DBNull.Value.Equals(dr.Item("SMTPSaliente")) = True, "", dr.Item("SMTPSaliente"))
            wclavesaliente = IIf(DBNull.Value.Equals(dr.Item("ClaveSaliente")) = True, "", dr.Item("ClaveSaliente"))
            wenviamailaprobador = IIf(DBNull.Value.Equals(dr.Item("MailAprobador")) = True, "", dr.Item("MailAprobador"))
        Else
            wcorreosaliente = ""
            wsmtpsaliente = ""
            wclavesaliente = ""
            wenviamailaprobador = ""
        End If
        dr.Close()

        ' The connection is still open at this point, so this exit closes it.
        If wcorreosaliente = "" Or wsmtpsaliente = "" Then Call Cierra_Coneccion() : Exit Sub


        Dim Command As New SqlCommand
        Command.CommandText = "exec TORVEREX_mauditoriausuariocrea_editar @Cliente, @Empresa, @TipoDoc, @NroDoc"
        Command.Parameters.AddWithValue("@Cliente", If(Cliente, ""))
        Command.Parameters.AddWithValue("@Empresa", If(Empresa, ""))
        Command.Parameters.AddWithValue("@TipoDoc", If(TipoDoc, ""))
        Command.Parameters.AddWithValue("@NroDoc", If(Nrodocgenerico, ""))
        Command.CommandTimeout = 15000

        Command.Connection = Conn

        Dim walt As String
        Dim wfecha As String
        Dim wuser As String
        Dim wemail As String
        Dim wnombre As String
        Dim wdesde As Double
        Dim whasta As Double
        Dim wmensaje As String

        dr = Command.ExecuteReader
        ' Only the first row is used, and a single recipient is notified.
        If dr.Read Then

            wuser = IIf(DBNull.Value.Equals(dr.Item("Usuario")) = True, "", dr.Item("Usuario"))
            wnombre = IIf(DBNull.Value.Equals(dr.Item("Nombre")) = True, "", dr.Item("Nombre"))
            wemail = IIf(DBNull.Value.Equals(dr.Item("EMail")) = True, "", dr.Item("EMail"))
            wmensaje = wnombre & ": <br> Se Notifica a Ud. que ha sido rechazado el documento  <b>" & TipoDoctraducido & " Nº" & NroDoc & " de " & VELTEVIK_NombreCR.Trim & " " & Obra & ", empresa " & VELTEVIK_Empresa & "</b>."
            If wemail <> "" Then Envia_Correo(wcorreosaliente, wsmtpsaliente, wclavesaliente, wemail, TipoDoc & " Rechazado", wmensaje, "")
        End If
        dr.Close()
        Call Cierra_Coneccion()

    End Sub


    ''' <summary>
    ''' Sends one HTML message, with an optional attachment when rutaadjunto is not empty. The
    ''' MailMessage and SmtpClient constructors run before the Try, so a bad address there reaches
    ''' the caller instead of the message box.
    ''' </summary>
    Sub Envia_Correo(ByVal origen As String, ByVal smtp As String, ByVal clave As String, ByVal destino As String, ByVal Asunto As String, ByVal texto As String, ByVal rutaadjunto As String)

        Dim mail As New MailMessage(origen, destino, Asunto, texto)
        Dim smtpp As String = ""
        Dim ssl As String = ""
        smtpp = Lee_Opciones("PuertoCsaliente")
        ssl = Lee_Opciones("Ssl")

        ' The port defaults to 25 when the option is empty; otherwise Val converts the text, so
        ' "587" gives 587.
        Dim SmtpMail As New SmtpClient(smtp, Val(IIf(smtpp = "", 25, smtpp)))

        Try
            If rutaadjunto <> "" Then
                ' The file is opened here, so a missing path raises inside the Try and ends up in
                ' the message box.
                Dim adjunto As New Attachment(rutaadjunto)
                ' Agregando archivo adjunto
                mail.Attachments.Add(adjunto)
            End If

            mail.IsBodyHtml = True 'Habilita el contenido del mensaje en formato HTML
            SmtpMail.UseDefaultCredentials = False
            ' An empty option means no SSL. Otherwise the text is converted to Boolean, so "True"
            ' or "False" work, and text that cannot convert raises inside the Try.
            SmtpMail.EnableSsl = IIf(ssl = "", False, ssl)

            ' The sender address doubles as the SMTP user name.
            SmtpMail.Credentials = New System.Net.NetworkCredential(origen, clave)

            ' Enviando mensaje
            SmtpMail.Send(mail)
        Catch ex As Exception
            ' The exception is shown and not raised again, so callers carry on as if the mail had
            ' been sent.
            MsgBox(ex.ToString)
        Finally
            ' The Finally disposes the message, together with its attachments, and the client on
            ' every path.
            mail.Dispose()
            SmtpMail.Dispose()
            SmtpMail = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works like Envia_Correo but attaches each non-empty path in the list. A Nothing list raises
    ''' inside the Try and is shown in the message box.
    ''' </summary>
    Sub Envia_CorreoAdjuntos(ByVal origen As String, ByVal smtp As String, ByVal clave As String, ByVal destino As String, ByVal Asunto As String, ByVal texto As String, ByVal rutaadjunto As List(Of String))

        Dim mail As New MailMessage(origen, destino, Asunto, texto)
        Dim smtpp As String = ""
        Dim ssl As String = ""
        smtpp = Lee_Opciones("PuertoCsaliente")
        ssl = Lee_Opciones("Ssl")

        Dim SmtpMail As New SmtpClient(smtp, Val(IIf(smtpp = "", 25, smtpp)))

        Try
            For Each adj In rutaadjunto
                If adj <> "" Then
                    Dim adjunto As New Attachment(adj)
                    ' Agregando archivo adjunto
                    mail.Attachments.Add(adjunto)
                End If
            Next
            mail.IsBodyHtml = True 'Habilita el contenido del mensaje en formato HTML
            SmtpMail.UseDefaultCredentials = False
            SmtpMail.EnableSsl = IIf(ssl = "", False, ssl)

            SmtpMail.Credentials = New System.Net.NetworkCredential(origen, clave)

            ' Enviando mensaje
            SmtpMail.Send(mail)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            mail.Dispose()
            SmtpMail.Dispose()
            SmtpMail = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Returns "Aprobado" or "Por Aprobar" by checking the date of the highest-numbered filled user
    ''' slot. With no row it returns "Aprobado". This command sets no CommandTimeout, so it uses the
    ''' 30-second default.
    ''' </summary>
    Public Function CHEQUEA_ESTADOAPROBADO(ByVal VCLIENTE As String, ByVal VEMPRESA As String, ByVal VTIPODOC As String, ByVal VNRODOC As Long) As String

        Dim rror As String
        Dim X As Integer = 0

        Call Abre_Coneccion(False)
        Dim Command As New SqlCommand
        Command.CommandText = "exec TORVEREX_mestadosaprob_buscar @Cliente, @Empresa, @TipoDoc, @NroDoc"
        Command.Parameters.AddWithValue("@Cliente", If(VCLIENTE, ""))
        Command.Parameters.AddWithValue("@Empresa", If(VEMPRESA, ""))
        Command.Parameters.AddWithValue("@TipoDoc", If(VTIPODOC, ""))
        Command.Parameters.AddWithValue("@NroDoc", VNRODOC)

        Command.Connection = Conn
        Dim dr As SqlDataReader
        dr = Command.ExecuteReader
        Dim W_CANTIDAD As Integer = 0
        If dr.Read Then
            ' Each later check overwrites the count, so W_CANTIDAD ends as the last non-empty
            ' slot. Example: Usuario1 and Usuario2 set gives 2, and then only Fecha2 decides.
            If IIf(DBNull.Value.Equals(dr.Item("Usuario1")) = True, "", dr.Item("Usuario1")) <> "" Then W_CANTIDAD = 1
            If IIf(DBNull.Value.Equals(dr.Item("Usuario2")) = True, "", dr.Item("Usuario2")) <> "" Then W_CANTIDAD = 2
            If IIf(DBNull.Value.Equals(dr.Item("Usuario3")) = True, "", dr.Item("Usuario3")) <> "" Then W_CANTIDAD = 3
            If IIf(DBNull.Value.Equals(dr.Item("Usuario4")) = True, "", dr.Item("Usuario4")) <> "" Then W_CANTIDAD = 4
            ' The Else belongs to the inner If, so for any other count nothing is assigned. If
            ' every Usuario column is empty, no line matches and the function returns Nothing.
            If W_CANTIDAD = 1 Then If IIf(DBNull.Value.Equals(dr.Item("Fecha1")) = True, "", dr.Item("Fecha1")) <> "" Then CHEQUEA_ESTADOAPROBADO = "Aprobado" Else CHEQUEA_ESTADOAPROBADO = "Por Aprobar"
            If W_CANTIDAD = 2 Then If IIf(DBNull.Value.Equals(dr.Item("Fecha2")) = True, "", dr.Item("Fecha2")) <> "" Then CHEQUEA_ESTADOAPROBADO = "Aprobado" Else CHEQUEA_ESTADOAPROBADO = "Por Aprobar"
            If W_CANTIDAD = 3 Then If IIf(DBNull.Value.Equals(dr.Item("Fecha3")) = True, "", dr.Item("Fecha3")) <> "" Then CHEQUEA_ESTADOAPROBADO = "Aprobado" Else CHEQUEA_ESTADOAPROBADO = "Por Aprobar"
            If W_CANTIDAD = 4 Then If IIf(DBNull.Value.Equals(dr.Item("Fecha4")) = True, "", dr.Item("Fecha4")) <> "" Then CHEQUEA_ESTADOAPROBADO = "Aprobado" Else CHEQUEA_ESTADOAPROBADO = "Por Aprobar"
        Else
            CHEQUEA_ESTADOAPROBADO = "Aprobado"
        End If

        dr.Close()
        Call Cierra_Coneccion()

    End Function

#End Region

End Module
