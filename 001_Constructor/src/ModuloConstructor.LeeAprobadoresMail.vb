' Sends reminder emails to the approvers of a document, for a given obra and document type, once
' approval mail is turned on. Settings come from two switches, first Lee_Opciones and then the row
' returned by TORVEREX_opciones_Editar, which also supplies the outgoing mail account. One row
' from TORVEREX_maprobaciones_EnviaMail then gives up to four approver slots, each with an amount
' range. A message goes to each slot whose range fits the amount. Both readers run on the shared
' Conn, which this routine opens and closes itself. Option Compare Text makes the "No" and "Si"
' checks below case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Web
Imports Newtonsoft


Partial Module ModuloConstructor

    ''' <summary>
    ''' wtipodoc is passed to the stored procedure and used in the mail subject, while wtipodoc1 is
    ''' only used in the body text. wmonto is late-bound under Option Strict Off and is compared
    ''' numerically against each slot's range.
    ''' </summary>
    Public Sub Lee_Aprobadores_Mail(ByVal wobra As Object, ByVal wtipodoc As Object, ByVal wtipodoc1 As Object, ByVal wnrodoc As Object, ByVal wmonto As Object)
        Dim dr1 As SqlClient.SqlDataReader
        Dim cmd1 As SqlClient.SqlCommand
        Dim watend As String
        Dim wmailsaliente As String
        Dim wsmtpsaliente As String
        Dim wclavesaliente As String
        Dim wauto As String

        ' This switch is checked before any connection is opened, so returning here leaves nothing
        ' to clean up.
        If Lee_Opciones("MailAprobador") = "No" Then
            Exit Sub
        End If

        ' Every exit after this point must call Cierra_Coneccion, as both exits further down do.
        Abre_Coneccion(False)

        cmd1 = New SqlClient.SqlCommand
        'Direccion de envio de mail
        cmd1.CommandText = "exec TORVEREX_opciones_Editar @Cliente, @Empresa"
        cmd1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd1.CommandTimeout = 15000
        cmd1.Connection = Conn
        dr1 = cmd1.ExecuteReader
        ' Only the first row is read. If no row comes back, all four values become empty, and the
        ' check below then exits.
        If dr1.Read Then
            wmailsaliente = IIf(System.DBNull.Value.Equals(dr1.Item("CorreoSaliente")) = True, "", dr1.Item("CorreoSaliente"))
            wsmtpsaliente = IIf(System.DBNull.Value.Equals(dr1.Item("SMTPSaliente")) = True, "", dr1.Item("SMTPSaliente"))
            wclavesaliente = IIf(System.DBNull.Value.Equals(dr1.Item("ClaveSaliente")) = True, "", dr1.Item("ClaveSaliente"))
            wauto = IIf(System.DBNull.Value.Equals(dr1.Item("MailAprobador")) = True, "", dr1.Item("MailAprobador"))
        Else
            wmailsaliente = ""
            wsmtpsaliente = ""
            wclavesaliente = ""
            wauto = ""
        End If
        dr1.Close()
        ' Sending needs a sender address and an SMTP server, and the row's own MailAprobador flag
        ' must equal "Si". An empty ClaveSaliente is still allowed through to Envia_Correo.
        If wmailsaliente = "" Or wsmtpsaliente = "" Or wauto <> "Si" Then
            Cierra_Coneccion()
            Exit Sub
        End If

        Dim dr As SqlClient.SqlDataReader
        Dim cmd As SqlClient.SqlCommand
        Dim wusuario As String
        Dim wnombre As String
        Dim wmailaprobador As String
        Dim cuerpo As String
        Dim worden As Integer
        Dim wdesde As Double
        Dim whasta As Double
        Dim wcuenta As Integer


        ' wcuenta counts the slots whose range matched so far, and the approval order in each
        ' message comes from it.
        wcuenta = 0

        cmd = New SqlClient.SqlCommand
        cmd.CommandText = "exec TORVEREX_maprobaciones_EnviaMail @Cliente, @Empresa, @Obra, @TipoDoc"
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@Obra", wobra & "")
        cmd.Parameters.AddWithValue("@TipoDoc", wtipodoc & "")
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn
        dr = cmd.ExecuteReader
        ' Only the first row of approver data is used. If there is no row, no mail is sent.
        If dr.Read Then
            wdesde = IIf(System.DBNull.Value.Equals(dr.Item("Desde1")) = True, 0, dr.Item("Desde1"))
            whasta = IIf(System.DBNull.Value.Equals(dr.Item("Hasta1")) = True, 0, dr.Item("Hasta1"))

            ' The range is inclusive at both ends. For example, with Desde1 = 1000 and Hasta1 =
            ' 5000, amounts of 1000, 3000 and 5000 all match, while 6000 does not. When both
            ' bounds are 0 or NULL, the slot matches any amount.
            If (wdesde <= wmonto And whasta >= wmonto) Or (wdesde = 0 And whasta = 0) Then
                wusuario = IIf(System.DBNull.Value.Equals(dr.Item("Usuario1")) = True, "", dr.Item("Usuario1"))
                wnombre = IIf(System.DBNull.Value.Equals(dr.Item("Nombre1")) = True, "", dr.Item("Nombre1"))
                wmailaprobador = IIf(System.DBNull.Value.Equals(dr.Item("EMail1")) = True, "", dr.Item("EMail1"))
                ' The order number counts matched slots, not the slot position. If slot 1 does not
                ' match and slot 2 does, the approver in slot 2 is told their order is 1.
                worden = wcuenta + 1

                wcuenta = wcuenta + 1
                cuerpo = "Estimado " & wnombre & ": Recuerde aprobar " & wtipodoc1 & " Nº " & wnrodoc & " de " & VELTEVIK_NombreCR.Trim & " " & VELTEVIK_Obra & ", empresa " & VELTEVIK_Empresa & ". Su orden de aprobacion es " & worden

                ' An approver with no address gets no mail, but wcuenta has already gone up. The
                ' next matched slot's order therefore still counts this approver.
                If wmailaprobador <> "" Then
                    Envia_Correo(wmailsaliente, wsmtpsaliente, wclavesaliente, wmailaprobador, wtipodoc & " por aprobar", cuerpo, "")
                End If
            End If

            ' Slot 2 repeats slot 1's range test and message. Its order continues from however
            ' many slots have matched so far.
            wdesde = IIf(System.DBNull.Value.Equals(dr.Item("Desde2")) = True, 0, dr.Item("Desde2"))
            whasta = IIf(System.DBNull.Value.Equals(dr.Item("Hasta2")) = True, 0, dr.Item("Hasta2"))

            If (wdesde <= wmonto And whasta >= wmonto) Or (wdesde = 0 And whasta = 0) Then
                wusuario = IIf(System.DBNull.Value.Equals(dr.Item("Usuario2")) = True, "", dr.Item("Usuario2"))
                wnombre = IIf(System.DBNull.Value.Equals(dr.Item("Nombre2")) = True, "", dr.Item("Nombre2"))
                wmailaprobador = IIf(System.DBNull.Value.Equals(dr.Item("EMail2")) = True, "", dr.Item("EMail2"))
                worden = wcuenta + 1

                wcuenta = wcuenta + 1
                cuerpo = "Estimado " & wnombre & ": Recuerde aprobar " & wtipodoc1 & " Nº " & wnrodoc & " de " & VELTEVIK_NombreCR.Trim & " " & VELTEVIK_Obra & ", empresa " & VELTEVIK_Empresa & ". Su orden de aprobacion es " & worden

                If wmailaprobador <> "" Then
                    Envia_Correo(wmailsaliente, wsmtpsaliente, wclavesaliente, wmailaprobador, wtipodoc & " por aprobar", cuerpo, "")
                End If
            End If

            ' Slot 3 follows the same rules. If it is the first match, its order is 1.
            wdesde = IIf(System.DBNull.Value.Equals(dr.Item("Desde3")) = True, 0, dr.Item("Desde3"))
            whasta = IIf(System.DBNull.Value.Equals(dr.Item("Hasta3")) = True, 0, dr.Item("Hasta3"))

            If (wdesde <= wmonto And whasta >= wmonto) Or (wdesde = 0 And whasta = 0) Then
                wusuario = IIf(System.DBNull.Value.Equals(dr.Item("Usuario3")) = True, "", dr.Item("Usuario3"))
                wnombre = IIf(System.DBNull.Value.Equals(dr.Item("Nombre3")) = True, "", dr.Item("Nombre3"))
                wmailaprobador = IIf(System.DBNull.Value.Equals(dr.Item("EMail3")) = True, "", dr.Item("EMail3"))
                worden = wcuenta + 1

                wcuenta = wcuenta + 1
                cuerpo = "Estimado " & wnombre & ": Recuerde aprobar " & wtipodoc1 & " Nº " & wnrodoc & " de " & VELTEVIK_NombreCR.Trim & " " & VELTEVIK_Obra & ", empresa " & VELTEVIK_Empresa & ". Su orden de aprobacion es " & worden

                If wmailaprobador <> "" Then
                    Envia_Correo(wmailsaliente, wsmtpsaliente, wclavesaliente, wmailaprobador, wtipodoc & " por aprobar", cuerpo, "")
                End If
            End If

            ' Slot 4 is the last slot read. At most four mails can be sent per call, with orders 1
            ' to 4.
            wdesde = IIf(System.DBNull.Value.Equals(dr.Item("Desde4")) = True, 0, dr.Item("Desde4"))
            whasta = IIf(System.DBNull.Value.Equals(dr.Item("Hasta4")) = True, 0, dr.Item("Hasta4"))

            If (wdesde <= wmonto And whasta >= wmonto) Or (wdesde = 0 And whasta = 0) Then
                wusuario = IIf(System.DBNull.Value.Equals(dr.Item("Usuario4")) = True, "", dr.Item("Usuario4"))
                wnombre = IIf(System.DBNull.Value.Equals(dr.Item("Nombre4")) = True, "", dr.Item("Nombre4"))
                wmailaprobador = IIf(System.DBNull.Value.Equals(dr.Item("EMail4")) = True, "", dr.Item("EMail4"))
                worden = wcuenta + 1

                wcuenta = wcuenta + 1
                cuerpo = "Estimado " & wnombre & ": Recuerde aprobar " & wtipodoc1 & " Nº " & wnrodoc & " de " & VELTEVIK_NombreCR.Trim & " " & VELTEVIK_Obra & ", empresa " & VELTEVIK_Empresa & ". Su orden de aprobacion es " & worden

                If wmailaprobador <> "" Then
                    Envia_Correo(wmailsaliente, wsmtpsaliente, wclavesaliente, wmailaprobador, wtipodoc & " por aprobar", cuerpo, "")
                End If
            End If
        End If


        ' The reader is closed before the connection, including when no row was read.
        dr.Close()

        Cierra_Coneccion()
    End Sub


End Module
