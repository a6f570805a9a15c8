' Sends an approval reminder e-mail to the next approver who has not yet acted on a document. Both
' subs take the same path: check the MailAprobador option, read outgoing mail settings with
' TORVEREX_opciones_Editar, resolve the work (obra) with
' TORVEREX_mestadosaprobaciones_ChequeaObra, then read four approver slots with
' TORVEREX_mestadosaprobaciones_EnviaMail and hand one message to Envia_Correo. They share the
' module connection Conn and the VELTEVIK_Cliente and VELTEVIK_Empresa values, and each reader is
' closed before the next command runs on Conn. Option Compare Text makes every string comparison
' here case-insensitive. Envia_Email_Aprobadores composes the body from document data, while
' Envia_Email_Aprobadores1 takes body text from the caller.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mail
Imports Infragistics.Win.UltraWinEditors
Imports System.Data.OleDb

Partial Module ModuloConstructor

    ''' <summary>
    ''' Builds the reminder body from wtipodoc1 (the document type as shown in the text), wnrodoc,
    ''' VELTEVIK_NombreCR, the resolved obra and VELTEVIK_Empresa, and e-mails it to one pending
    ''' approver at most. wtipodoc and widdoc identify the document to the stored procedures.
    ''' </summary>
    Sub Envia_Email_Aprobadores(ByVal wobra As String, ByVal wtipodoc As String, ByVal wtipodoc1 As String, ByVal wnrodoc As String, ByVal widdoc As Long)
        Dim wemailremitente As String
        Dim wSMTPsaliente As String
        Dim wclavesaliente As String
        Dim wmailaprobador As String

        ' Only a value equal to "No", in any letter case, stops the sub here. Any other value,
        ' including an empty one, lets it continue.
        If Lee_Opciones("MailAprobador") = "No" Then Exit Sub

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        ' Reads the company's outgoing mail settings: sender, SMTP server, password and the
        ' MailAprobador switch.
        cmd.CommandText = "exec TORVEREX_opciones_Editar @Cliente, @Empresa"
        ' If(x, "") passes an empty string in place of Nothing, so the parameter always carries a
        ' value.
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' CommandTimeout is in seconds, so each command may wait up to 15000 seconds.
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim Registro As SqlDataReader
        Registro = cmd.ExecuteReader()
        ' With no settings row, all four values stay blank, and the check after the reader is
        ' closed then exits.
        If Registro.Read Then
            ' IIf evaluates both branches and returns Object; Option Strict Off lets it be
            ' assigned to a String. A DBNull column becomes "".
            wemailremitente = IIf(System.DBNull.Value.Equals(Registro.Item("CorreoSaliente")) = True, "", Registro.Item("CorreoSaliente"))
            wSMTPsaliente = IIf(System.DBNull.Value.Equals(Registro.Item("SMTPSaliente")) = True, "", Registro.Item("SMTPSaliente"))
            wclavesaliente = IIf(System.DBNull.Value.Equals(Registro.Item("ClaveSaliente")) = True, "", Registro.Item("ClaveSaliente"))
            wmailaprobador = IIf(System.DBNull.Value.Equals(Registro.Item("MailAprobador")) = True, "", Registro.Item("MailAprobador"))
        Else
            wemailremitente = ""
            wSMTPsaliente = ""
            wclavesaliente = ""
            wmailaprobador = ""
        End If
        ' The reader must be closed before another command runs on the shared Conn, because the
        ' connection cannot execute a new command while a reader is still open on it.
        Registro.Close()
        ' All three conditions must pass. For example, a sender and server that are both set, with
        ' MailAprobador "si", continue, since the comparison ignores case. MailAprobador "Yes" or
        ' a blank server exits. A blank password does not stop the send.
        If wemailremitente = "" Or wSMTPsaliente = "" Or wmailaprobador <> "Si" Then Exit Sub

        If Lee_Opciones("MailAprobador") = "No" Then Exit Sub
        Abre_Coneccion(False)
        Dim cmd2 As New SqlCommand
        ' Asks the database which obra the document belongs to, given the caller's obra, document
        ' type and id.
        cmd2.CommandText = "exec TORVEREX_mestadosaprobaciones_ChequeaObra @Cliente, @Empresa, @Obra, @TipoDoc, @IdDoc"
        cmd2.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd2.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd2.Parameters.AddWithValue("@Obra", If(wobra, ""))
        cmd2.Parameters.AddWithValue("@TipoDoc", If(wtipodoc, ""))
        cmd2.Parameters.AddWithValue("@IdDoc", widdoc)
        cmd2.CommandTimeout = 15000
        cmd2.Connection = Conn

        Dim Registro2 As SqlDataReader
        Registro2 = cmd2.ExecuteReader()
        Dim wwobra As String
        If Registro2.Read Then
            wwobra = IIf(System.DBNull.Value.Equals(Registro2.Item("Obra")) = True, "", Registro2.Item("Obra"))
        Else
            wwobra = ""
        End If
        Registro2.Close()

        ' The obra from the database replaces the caller's value only when it is not blank. For
        ' example, with the caller passing "A": a result of "B" puts "B" in the body, and a NULL
        ' result leaves "A".
        If wwobra <> "" Then wobra = wwobra

        Dim cmd1 As New SqlCommand
        ' Returns the approval state of the document as a row with four numbered slots. Each slot
        ' holds Usuario, Nombre, EMail and Fecha.
        cmd1.CommandText = "exec TORVEREX_mestadosaprobaciones_EnviaMail @Cliente, @Empresa, @TipoDoc, @IdDoc"
        cmd1.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd1.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd1.Parameters.AddWithValue("@TipoDoc", If(wtipodoc, ""))
        cmd1.Parameters.AddWithValue("@IdDoc", widdoc)
        cmd1.CommandTimeout = 15000
        cmd1.Connection = Conn

        Dim Registro1 As SqlDataReader
        Registro1 = cmd1.ExecuteReader()

        ' Only the first row is read. If there is no row, no mail is sent.
        If Registro1.Read Then
            Dim wusuario As String, wemail As String, wnombre As String, wcuerpomail As String
            ' The slots are checked in order. The first one with a user and no date is the pending
            ' approver. For example, if slot 1 has a user and a date and slot 2 has a user with a
            ' NULL date, slot 2 receives the mail and slots 3 and 4 are ignored. If no slot
            ' qualifies, nothing is sent.
            If IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario1")) = True, "", Registro1.Item("Usuario1")) <> "" And IIf(System.DBNull.Value.Equals(Registro1.Item("Fecha1")) = True, "", Registro1.Item("Fecha1")) = "" Then
                wusuario = IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario1")) = True, "", Registro1.Item("Usuario1"))
                wnombre = IIf(System.DBNull.Value.Equals(Registro1.Item("Nombre1")) = True, "", Registro1.Item("Nombre1"))
                wemail = IIf(System.DBNull.Value.Equals(Registro1.Item("EMail1")) = True, "", Registro1.Item("EMail1"))
                ' VELTEVIK_NombreCR must be set, because Trim on Nothing throws. For example, with
                ' wtipodoc1 "Orden de compra" and wnrodoc "125", the body reads "Estimado <name>:
                ' Recuerde aprobar Orden de compra Nº125 de ...". The final number tells the
                ' approver their place in the chain.
                wcuerpomail = "Estimado " & wnombre & ": Recuerde aprobar " & wtipodoc1 & " Nº" & wnrodoc & " de " & VELTEVIK_NombreCR.Trim() & " " & wobra & ", empresa " & VELTEVIK_Empresa & ". Su orden de aprobacion es el 1"
                ' When the chosen slot has no e-mail address, no message is sent. The branch has
                ' already been chosen, so later slots are not tried.
                If wemail <> "" Then
                    ' The subject uses the wtipodoc code, not the wtipodoc1 text. The last
                    ' argument to Envia_Correo is passed empty.
                    Envia_Correo(wemailremitente, wSMTPsaliente, wclavesaliente, wemail, wtipodoc & " por aprobar", wcuerpomail, "")
                End If

            ElseIf IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario2")) = True, "", Registro1.Item("Usuario2")) <> "" And IIf(System.DBNull.Value.Equals(Registro1.Item("Fecha2")) = True, "", Registro1.Item("Fecha2")) = "" Then
                wusuario = IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario2")) = True, "", Registro1.Item("Usuario2"))
                wnombre = IIf(System.DBNull.Value.Equals(Registro1.Item("Nombre2")) = True, "", Registro1.Item("Nombre2"))
                wemail = IIf(System.DBNull.Value.Equals(Registro1.Item("EMail2")) = True, "", Registro1.Item("EMail2"))
                wcuerpomail = "Estimado " & wnombre & ": Recuerde aprobar " & wtipodoc1 & " Nº" & wnrodoc & " de " & VELTEVIK_NombreCR.Trim() & " " & wobra & ", empresa " & VELTEVIK_Empresa & ". Su orden de aprobacion es el 2"
                If wemail <> "" Then
                    Envia_Correo(wemailremitente, wSMTPsaliente, wclavesaliente, wemail, wtipodoc & " por aprobar", wcuerpomail, "")
                End If
            ElseIf IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario3")) = True, "", Registro1.Item("Usuario3")) <> "" And IIf(System.DBNull.Value.Equals(Registro1.Item("Fecha3")) = True, "", Registro1.Item("Fecha3")) = "" Then
                wusuario = IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario3")) = True, "", Registro1.Item("Usuario3"))
                wnombre = IIf(System.DBNull.Value.Equals(Registro1.Item("Nombre3")) = True, "", Registro1.Item("Nombre3"))
                wemail = IIf(System.DBNull.Value.Equals(Registro1.Item("EMail3")) = True, "", Registro1.Item("EMail3"))
                wcuerpomail = "Estimado " & wnombre & ": Recuerde aprobar " & wtipodoc1 & " Nº" & wnrodoc & " de " & VELTEVIK_NombreCR.Trim() & " " & wobra & ", empresa " & VELTEVIK_Empresa & ". Su orden de aprobacion es el 3"
                If wemail <> "" Then
                    Envia_Correo(wemailremitente, wSMTPsaliente, wclavesaliente, wemail, wtipodoc & " por aprobar", wcuerpomail, "")
                End If
            ElseIf IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario4")) = True, "", Registro1.Item("Usuario4")) <> "" And IIf(System.DBNull.Value.Equals(Registro1.Item("Fecha4")) = True, "", Registro1.Item("Fecha4")) = "" Then
                wusuario = IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario4")) = True, "", Registro1.Item("Usuario4"))
                wnombre = IIf(System.DBNull.Value.Equals(Registro1.Item("Nombre4")) = True, "", Registro1.Item("Nombre4"))
                wemail = IIf(System.DBNull.Value.Equals(Registro1.Item("EMail4")) = True, "", Registro1.Item("EMail4"))
                wcuerpomail = "Estimado " & wnombre & ": Recuerde aprobar " & wtipodoc1 & " Nº" & wnrodoc & " de " & VELTEVIK_NombreCR.Trim() & " " & wobra & ", empresa " & VELTEVIK_Empresa & ". Su orden de aprobacion es el 4"
                If wemail <> "" Then
                    Envia_Correo(wemailremitente, wSMTPsaliente, wclavesaliente, wemail, wtipodoc & " por aprobar", wcuerpomail, "")
                End If
            End If
        End If
        ' Closes the last reader. Conn itself is left as Abre_Coneccion prepared it.
        Registro1.Close()
    End Sub

    ''' <summary>
    ''' Follows the same settings, obra and slot logic as Envia_Email_Aprobadores. The body is
    ''' "Estimado &lt;name&gt;: " followed by the caller's wcuerpo and the approver's position.
    ''' VELTEVIK_NombreCR is not used, and the obra is resolved but does not appear in the message.
    ''' </summary>
    Sub Envia_Email_Aprobadores1(ByVal wobra As String, ByVal wtipodoc As String, ByVal widdoc As Long, ByVal wcuerpo As String)
        Dim wemailremitente As String
        Dim wSMTPsaliente As String
        Dim wclavesaliente As String
        Dim wmailaprobador As String

        ' Only "No", in any letter case, ends the sub before any database access.
        If Lee_Opciones("MailAprobador") = "No" Then Exit Sub

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = "exec TORVEREX_opciones_Editar @Cliente, @Empresa"
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim Registro As SqlDataReader
        ' The same settings row as in Envia_Email_Aprobadores. A missing row leaves every value
        ' blank.
        Registro = cmd.ExecuteReader()
        If Registro.Read Then
            wemailremitente = IIf(System.DBNull.Value.Equals(Registro.Item("CorreoSaliente")) = True, "", Registro.Item("CorreoSaliente"))
            wSMTPsaliente = IIf(System.DBNull.Value.Equals(Registro.Item("SMTPSaliente")) = True, "", Registro.Item("SMTPSaliente"))
            wclavesaliente = IIf(System.DBNull.Value.Equals(Registro.Item("ClaveSaliente")) = True, "", Registro.Item("ClaveSaliente"))
            wmailaprobador = IIf(System.DBNull.Value.Equals(Registro.Item("MailAprobador")) = True, "", Registro.Item("MailAprobador"))
        Else
            wemailremitente = ""
            wSMTPsaliente = ""
            wclavesaliente = ""
            wmailaprobador = ""
        End If
        ' Closed before the next command, which reuses Conn.
        Registro.Close()
        ' A send needs a sender, an SMTP server and MailAprobador equal to "Si", in any case.
        If wemailremitente = "" Or wSMTPsaliente = "" Or wmailaprobador <> "Si" Then Exit Sub

        If Lee_Opciones("MailAprobador") = "No" Then Exit Sub
        Abre_Coneccion(False)
        Dim cmd2 As New SqlCommand
        cmd2.CommandText = "exec TORVEREX_mestadosaprobaciones_ChequeaObra @Cliente, @Empresa, @Obra, @TipoDoc, @IdDoc"
        cmd2.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd2.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd2.Parameters.AddWithValue("@Obra", If(wobra, ""))
        cmd2.Parameters.AddWithValue("@TipoDoc", If(wtipodoc, ""))
        cmd2.Parameters.AddWithValue("@IdDoc", widdoc)
        cmd2.CommandTimeout = 15000
        cmd2.Connection = Conn

        Dim Registro2 As SqlDataReader
        ' The lookup must run with the original caller obra and document id, before the approval
        ' slots are read.
        Registro2 = cmd2.ExecuteReader()
        Dim wwobra As String
        If Registro2.Read Then
            wwobra = IIf(System.DBNull.Value.Equals(Registro2.Item("Obra")) = True, "", Registro2.Item("Obra"))
        Else
            wwobra = ""
        End If
        Registro2.Close()

        ' The database obra replaces the caller's value only when it is not blank.
        If wwobra <> "" Then wobra = wwobra

        Dim cmd1 As New SqlCommand
        cmd1.CommandText = "exec TORVEREX_mestadosaprobaciones_EnviaMail @Cliente, @Empresa, @TipoDoc, @IdDoc"
        cmd1.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd1.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd1.Parameters.AddWithValue("@TipoDoc", If(wtipodoc, ""))
        cmd1.Parameters.AddWithValue("@IdDoc", widdoc)
        cmd1.CommandTimeout = 15000
        cmd1.Connection = Conn

        Dim Registro1 As SqlDataReader
        ' The slots are read the same way as in the first sub. Only the first row and the first
        ' pending slot count.
        Registro1 = cmd1.ExecuteReader()

        If Registro1.Read Then
            Dim wusuario As String, wemail As String, wnombre As String, wcuerpomail As String
            ' A slot is pending when Usuario is not blank and Fecha is NULL or blank.
            If IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario1")) = True, "", Registro1.Item("Usuario1")) <> "" And IIf(System.DBNull.Value.Equals(Registro1.Item("Fecha1")) = True, "", Registro1.Item("Fecha1")) = "" Then
                wusuario = IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario1")) = True, "", Registro1.Item("Usuario1"))
                wnombre = IIf(System.DBNull.Value.Equals(Registro1.Item("Nombre1")) = True, "", Registro1.Item("Nombre1"))
                wemail = IIf(System.DBNull.Value.Equals(Registro1.Item("EMail1")) = True, "", Registro1.Item("EMail1"))
                ' For example, a wcuerpo of "Revise el documento" gives "Estimado <name>: Revise
                ' el documento. Su orden de aprobacion es el 1".
                wcuerpomail = "Estimado " & wnombre & ": " & wcuerpo & ". Su orden de aprobacion es el 1"
                ' A blank address means this call sends nothing, even if a later slot has one.
                If wemail <> "" Then
                    Envia_Correo(wemailremitente, wSMTPsaliente, wclavesaliente, wemail, wtipodoc & " por aprobar", wcuerpomail, "")
                End If

            ElseIf IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario2")) = True, "", Registro1.Item("Usuario2")) <> "" And IIf(System.DBNull.Value.Equals(Registro1.Item("Fecha2")) = True, "", Registro1.Item("Fecha2")) = "" Then
                wusuario = IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario2")) = True, "", Registro1.Item("Usuario2"))
                wnombre = IIf(System.DBNull.Value.Equals(Registro1.Item("Nombre2")) = True, "", Registro1.Item("Nombre2"))
                wemail = IIf(System.DBNull.Value.Equals(Registro1.Item("EMail2")) = True, "", Registro1.Item("EMail2"))
                wcuerpomail = "Estimado " & wnombre & ": " & wcuerpo & ". Su orden de aprobacion es el 2"
                If wemail <> "" Then
                    Envia_Correo(wemailremitente, wSMTPsaliente, wclavesaliente, wemail, wtipodoc & " por aprobar", wcuerpomail, "")
                End If
            ElseIf IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario3")) = True, "", Registro1.Item("Usuario3")) <> "" And IIf(System.DBNull.Value.Equals(Registro1.Item("Fecha3")) = True, "", Registro1.Item("Fecha3")) = "" Then
                wusuario = IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario3")) = True, "", Registro1.Item("Usuario3"))
                wnombre = IIf(System.DBNull.Value.Equals(Registro1.Item("Nombre3")) = True, "", Registro1.Item("Nombre3"))
                wemail = IIf(System.DBNull.Value.Equals(Registro1.Item("EMail3")) = True, "", Registro1.Item("EMail3"))
                wcuerpomail = "Estimado " & wnombre & ": " & wcuerpo & ". Su orden de aprobacion es el 3"
                If wemail <> "" Then
                    Envia_Correo(wemailremitente, wSMTPsaliente, wclavesaliente, wemail, wtipodoc & " por aprobar", wcuerpomail, "")
                End If
            ElseIf IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario4")) = True, "", Registro1.Item("Usuario4")) <> "" And IIf(System.DBNull.Value.Equals(Registro1.Item("Fecha4")) = True, "", Registro1.Item("Fecha4")) = "" Then
                wusuario = IIf(System.DBNull.Value.Equals(Registro1.Item("Usuario4")) = True, "", Registro1.Item("Usuario4"))
                wnombre = IIf(System.DBNull.Value.Equals(Registro1.Item("Nombre4")) = True, "", Registro1.Item("Nombre4"))
                wemail = IIf(System.DBNull.Value.Equals(Registro1.Item("EMail4")) = True, "", Registro1.Item("EMail4"))
                wcuerpomail = "Estimado " & wnombre & ": " & wcuerpo & ". Su orden de aprobacion es el 4"
                If wemail <> "" Then
                    Envia_Correo(wemailremitente, wSMTPsaliente, wclavesaliente, wemail, wtipodoc & " por aprobar", wcuerpomail, "")
                End If
            End If
        End If
        ' The reader is closed whether or not a mail was sent, so Conn is free for later commands.
        Registro1.Close()
    End Sub
End Module
