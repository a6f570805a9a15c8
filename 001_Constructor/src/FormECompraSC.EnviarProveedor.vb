' Sends a quote request to the supplier selected in DGVProveedores and handles a few other form
' events; because of Option Compare Text, every string comparison here, such as "All", "Si" or
' "Vista", ignores case. Button1_Click reads the selected row's contact, checks it, renders a
' Crystal report to PDF, mails it, logs a note and then runs the portal invitation and
' registration. Each query opens the shared Conn with Abre_Coneccion and closes it with
' Cierra_Coneccion. MostrarToken fills the Token field that the portal button then uses.
' FlagInvitacion persists across sends on the form.
Option Compare Text

Imports System.Math
Imports System.Convert
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports CrystalDecisions

Partial Public Class FormECompraSC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in a fixed order: confirmation, contact id, contact email, then approval
    ''' state. Each failure shows a message and exits before any report or mail work. Only the code
    ''' from the report onward is inside Try.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim helpprov As String = ""

        If MsgBox("¿ Esta Seguro de Enviar la Solicitud de Cotización al Proveedor ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim MisCabLocal As SqlCommand
        Dim Drcab As SqlDataReader : Dim IdContacto As Long = 0 : Dim EMailContacto As String = "" : Dim Nombre As String = "" : Dim Contacto As String = ""

        Abre_Coneccion()
        MisCabLocal = New SqlCommand
        MisCabLocal.CommandText = "exec TORVEREX_compsccabezaprov_editar @IdSCotCabezaProv"
        ' The supplier header is looked up by the IdSCotCabezaProv of the grid's current row, and
        ' only the first returned row is read.
        MisCabLocal.Parameters.AddWithValue("@IdSCotCabezaProv", DGVProveedores.Item("IdSCotCabezaProv", DGVProveedores.CurrentCell.RowIndex).Value)
        MisCabLocal.Connection = Conn
        Drcab = MisCabLocal.ExecuteReader
        If Drcab.Read Then
            ' DBNull becomes 0 or an empty string, so a missing contact or email falls into the
            ' checks below instead of failing the cast.
            IdContacto = IIf(DBNull.Value.Equals(Drcab("IdContacto")), 0, Drcab("IdContacto"))
            EMailContacto = IIf(DBNull.Value.Equals(Drcab("EMail")), "", Drcab("EMail"))  ' Email
            Nombre = IIf(DBNull.Value.Equals(Drcab("Nombre")), "", Drcab("Nombre"))  ' Nombre
            Contacto = IIf(DBNull.Value.Equals(Drcab("Contacto")), "", Drcab("Contacto"))
        End If
        Drcab.Close()
        ' The connection is closed before validating, so the early Exit Sub paths never leave it
        ' open.
        Cierra_Coneccion()
        If Val(IdContacto) = 0 Then
            MsgBox("Debe Seleccionar Atencion")
            Exit Sub
        End If

        If EMailContacto = "" Then
            MsgBox("El Contacto de Atencion no tiene correo asociado")
            Exit Sub
        End If

        ' The document only goes out when its state text matches element 2 of aEstadoAprobado.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            MsgBox("Documento debe Estar Aprobado")
            Exit Sub
        End If
        If VELTEVIK_Cliente = "CYRILIX" Then
            If MsgBox("¿ Envia con EMPRESA CYRILIX ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                helpprov = "CYRILIX"
            Else
                helpprov = "BRIDALIX"
            End If
        ElseIf VELTEVIK_Cliente = "BRALERIX" Then
            If MsgBox("¿ Envia con EMPRESA BRALERIX ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                helpprov = "BRALERIX"
            Else
                helpprov = "PELROLIX"
            End If
        End If

        Dim aNombreEmisor As String = ""
        Dim aCorreoEmisor As String = ""
        Dim aFonoEmisor As String = ""

        ' The sender's name, mail and phone are loaded only when VELTEVIK_Obra is set. Otherwise the
        ' signature and the confirmation address are blank, and no copy is sent. If several rows
        ' come back, the last one wins.
        If VELTEVIK_Obra <> "" Then
            Dim DtsContactos As New DataTable
            Abre_Coneccion()
            Dim CmdContactos As New SqlCommand
            CmdContactos.CommandText = "exec TORVEREX_admin_usuarios_Editar @Cliente,@Usuario"
            CmdContactos.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            CmdContactos.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
            CmdContactos.Connection = Conn
            Dim DaContactos As New SqlDataAdapter(CmdContactos)
            DaContactos.Fill(DtsContactos)
            Cierra_Coneccion()
            For Each Rw As DataRow In DtsContactos.Rows
                aNombreEmisor = Rw.Item("Nombre").ToString
                aCorreoEmisor = Rw.Item("Email").ToString
                aFonoEmisor = Rw.Item("Fono").ToString
            Next
        End If

        '-----------------------------------------------------------------------
        Dim aNomRptGeneraPV As String = ""
        Dim aArchivo As String = ""
        Dim ArchivoPDF As String = ""
        Try

            ' The Finally block restores the cursor on every path out of Try, including the Exit
            ' Sub after a failed export.
            Cursor = Cursors.WaitCursor
            ' Builds the report path, for example VELTEVIK_RutaInformes & "\Imp_SCotizacionProvCF.rpt".
            aArchivo = VELTEVIK_RutaInformes & "\" & "Imp_" & "SCotizacionProvCF" & ".rpt"
            Dim aReportDoc = New ReportDocument
            aReportDoc.Load(aArchivo)
            ' Logon is set for the whole document and again for each table. Table.Location is
            ' rewritten as database.dbo.table, so with VELTEVIK_Conn_bdatos "X" a table named "Y"
            ' is read from "X.dbo.Y", whatever database the .rpt file names.
            aReportDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim aConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
            For Each Table As CrystalDecisions.CrystalReports.Engine.Table In aReportDoc.Database.Tables
                With aConnectionInfo
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With

                Dim TableLogOnInfo As TableLogOnInfo = Table.LogOnInfo
                TableLogOnInfo.ConnectionInfo = aConnectionInfo
                Table.ApplyLogOnInfo(TableLogOnInfo)

                Table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                Table.Location = VELTEVIK_Conn_bdatos & ".dbo." & Table.Name
            Next

            ' These names must match the parameters defined in the .rpt file, or SetParameterValue
            ' throws into the Catch.
            aReportDoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            aReportDoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            aReportDoc.SetParameterValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
            aReportDoc.SetParameterValue("@IdSCotCabezaProv", DGVProveedores.Item("IdSCotCabezaProv", DGVProveedores.CurrentCell.RowIndex).Value)
            ' With IdSCotCabeza "15" and quote number "A-3", this yields VELTEVIK_RutaTemporales &
            ' "\SC15_A-3.pdf".
            ArchivoPDF = VELTEVIK_RutaTemporales & "\" & "SC" & TxtIdSCotCabeza.Text.Trim & "_" & TxtNroCotObra.Text.Trim & ".pdf"
            ArchivoPDF = EXPORTARCRYSTAL(aReportDoc, ArchivoPDF)
            ' An empty path from EXPORTARCRYSTAL means no PDF, so nothing is mailed, logged or
            ' registered.
            If ArchivoPDF = "" Then Exit Sub

            Dim aSMTPSaliente, aCorreoSaliente, aClaveCorreoSaliente As String
            ' The outgoing SMTP server, account and password are read by key through Lee_Opciones
            ' on every send.
            aCorreoSaliente = Lee_Opciones("CorreoSaliente")
            aSMTPSaliente = Lee_Opciones("SMTPSaliente")
            aClaveCorreoSaliente = Lee_Opciones("ClaveSaliente")

            Dim ASubject As String = ""
            Dim aMsj As String = ""

            ' The body is HTML built with <br> and <b> tags. The same text is used for the copy to
            ' the sender.
            aMsj = "<b>Estimado(s) " & Nombre & "</b><br>"
            aMsj = aMsj & "<b>Atención :" & Contacto & "</b><br><br>"
            aMsj = aMsj & "Tengo el agrado de adjuntar a usted solicitud de cotización Nro." & TxtNroCotObra.Text.Trim
            aMsj = aMsj & " de " & VELTEVIK_NombreCR.Trim & " " & TxtObra.Text & " Para su proceso.<br><br>"
            aMsj = aMsj & " Favor confirmar recepción de documento al correo : <b>" & aCorreoEmisor & "</b><br><br>"
            aMsj = aMsj & "Atentamente.<br><br>"
            aMsj = aMsj & "<b>" & aNombreEmisor & "</b><br>"
            aMsj = aMsj & "<b>E-Mail : " & aCorreoEmisor & "</b><br>"
            aMsj = aMsj & "<b>Telefono :" & aFonoEmisor & "</b><br>"


            ' If Envia_Correo throws, control jumps to Catch, so no note, copy or portal step runs
            ' for this send.
            Envia_Correo(aCorreoSaliente, aSMTPSaliente, aClaveCorreoSaliente, EMailContacto, "SOLICITUD DE COTIZACION " & TxtNroCotObra.Text.Trim, aMsj, ArchivoPDF)
            Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Enviar Proveedor", "Envia Mail a Proveedores - Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
            If aCorreoEmisor.Trim <> "" Then
                ' The copy differs from the supplier mail only in the "COPIA - " subject prefix
                ' and its recipient.
                ASubject = "COPIA - SOLICITUD DE COTIZACION " & TxtNroCotObra.Text.Trim
                Envia_Correo(aCorreoSaliente, aSMTPSaliente, aClaveCorreoSaliente, aCorreoEmisor, ASubject, aMsj, ArchivoPDF)
            End If
            MsgBox("Se envio Solicitud de Cotización al Proveedor")

            '----------------------------------------------------------------------------------
            If FlagInvitacion = False Then
                FlagInvitacion = INVITAPORTAL("Select")
            End If
            GRABAR_PORTALPROVEEDORES_SC(TxtIdSCotCabeza.Text)
            '----------------------------------------------------------------------------------


        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The phone box takes the combo's SelectedValue. In "Vista" mode the edit handler runs before
    ''' the save handler, so the new requester is stored right away.
    ''' </summary>
    Private Sub cboSolicita_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSolicita.SelectedIndexChanged

        TxtFono.Text = cboSolicita.SelectedValue.ToString

        LlmarSolicitanteDatos()

        If LblAccion.Text = "Vista" Then
            ButtonEditar_Click(e, e)
            ButtonGrabar_Click(e, e)
        End If


    End Sub
    ''' <summary>
    ''' A fixed 'busqueda_proveedor' argument is passed. IdSCotCabeza is sent as CStr(Val(text)), so
    ''' non-numeric text becomes "0". If no row comes back, Token keeps its previous value.
    ''' </summary>
    Private Sub MostrarToken()
        Abre_Coneccion()
        Dim MiComando As New SqlCommand
        MiComando.CommandText = String.Format("exec APortal_PPProveedores_CreaPriririx @Cliente,@Empresa,@Usuario,'busqueda_proveedor',@IdSCotCabeza")
        MiComando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        MiComando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        MiComando.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        MiComando.Parameters.AddWithValue("@IdSCotCabeza", CStr(Val(TxtIdSCotCabeza.Text)))
        MiComando.Connection = Conn
        Dim Dr As SqlDataReader = MiComando.ExecuteReader
        If Dr.Read Then
            Token = IIf(DBNull.Value.Equals(Dr("TOKENDESESION")), "", Dr("TOKENDESESION"))
        End If
        Dr.Close()
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' MostrarToken runs first so the login address carries a current Token. Process.Start hands
    ''' the address to the shell.
    ''' </summary>
    Private Sub btnBuscarProveedorPriririx_Click(sender As Object, e As EventArgs) Handles btnBuscarProveedorPriririx.Click
        MostrarToken()
        Dim cadena As String = "www.portalproveedores.example/index.html#/login?token=" & Token
        System.Diagnostics.Process.Start(cadena)
    End Sub
    ''' <summary>
    ''' The result defaults to False. The value "All" invites through ENVIAR_INVITACIONES_SC. Any
    ''' other type invites only the current grid row's supplier, and only when
    ''' CLIENTE_CHEQUEACONTROL(1) returns "Si" or "EO".
    ''' </summary>
    Public Function INVITAPORTAL(type As String) As Boolean
        Dim mipermiso As String = CLIENTE_CHEQUEACONTROL(1)

        INVITAPORTAL = False

        If type = "All" Then
            INVITAPORTAL = ENVIAR_INVITACIONES_SC(TxtIdSCotCabeza.Text)
        Else
            If mipermiso = "Si" Or mipermiso = "EO" Then
                ' The invitator globals are cleared and the origin is set before VerificaInvitador
                ' runs.
                VELTEVIK_NombreInvitador = "" : VELTEVIK_RazonSocialInvitador = ""
                VELTEVIK_OrigenTipoTexto = "EmpDesdeOC"
                VerificaInvitador()
                VELTEVIK_ConfirmaEnvioInvitacion = "NO"

                Dim helprut As String = "" : Dim helpid As Long = 0

                helprut = DGVProveedores.Item("Rut", DGVProveedores.CurrentCell.RowIndex).Value
                helpid = DGVProveedores.Item("IdPer", DGVProveedores.CurrentCell.RowIndex).Value

                ' A null NombrePer gives the default greeting " Sr. Proveedor ". Otherwise the
                ' name is trimmed and upper-cased.
                VelteVik_DesdeParametros = IIf(DBNull.Value.Equals(DGVProveedores.Item("NombrePer", DGVProveedores.CurrentCell.RowIndex).Value), " Sr. Proveedor ", DGVProveedores.Item("NombrePer", DGVProveedores.CurrentCell.RowIndex).Value.ToString.Trim.ToUpper)

                ' The permission value is passed on, so INVITA_PORTAL receives the same "Si" or
                ' "EO" checked above.
                INVITAPORTAL = INVITA_PORTAL(helprut, helpid, 4, "Empresa", mipermiso)
            End If

        End If

    End Function

    ''' <summary>
    ''' Every change to the emission date recalls Calculacambio.
    ''' </summary>
    Private Sub DTPFEmision_ValueChanged(sender As Object, e As EventArgs) Handles DTPFEmision.ValueChanged
        Calculacambio()
    End Sub

End Class
