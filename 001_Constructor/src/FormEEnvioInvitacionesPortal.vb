' Collects the details of a portal invitation, checks them and records them through the
' PORTAL_Invitacion_EnviarERP stored procedure. On load, "Nuevo" mode clears the invitee fields
' and fills in the current user and company as the inviter. Grabar runs Enviar, which stops at the
' first missing field and only then calls graba_registro. graba_registro works on the shared
' connection Conn opened by Abre_Coneccion and closes it on both success and failure. Option
' Compare Text makes each text comparison here case-insensitive, so "empresa" counts as EMPRESA.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormEEnvioInvitacionesPortal

    Public VELTEVIK_Email, VELTEVIK_RazSocInv, VELTEVIK_NomInv, VELTEVIK_TipoInv As String
    Private Sub IniciaCampos()
        ' Only "Nuevo" clears and prefills the fields; in any other mode they keep whatever values
        ' they already hold.
        If VELTEVIK_AccionActual = "Nuevo" Then
            cboTipoInvitacion.Text = "EMPRESA"
            txtEmail.Text = ""
            txtNombreInvitado.Text = ""
            txtRazSocInvitado.Text = ""
            txtUsuarioInvitador.Text = VELTEVIK_Usuario
            txtRazSocInvitador.Text = VELTEVIK_Empresa
        End If
    End Sub

    Private Sub FormEEnvioInvitacionesPortal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IniciaCampos()
    End Sub

    Private Sub ButtonAyudaObra1_Click(sender As Object, e As EventArgs) Handles ButtonAyudaObra1.Click
        Dim Formu As New FormBEnvioInvitacionesPortal
        ' Opens the invitation list modally in selection mode, with editing and creation hidden
        ' and this form passed as FormAct.
        Formu.MOD_AccionActual = "Seleccionar"

        Formu.ButtonEditar.Visible = False
        Formu.ButtonNuevo.Visible = False

        Formu.FormAct = Me.FindForm

        Formu.ShowDialog()
    End Sub

    Private Sub Enviar()
        If txtEmail.Text = "" Then
            MsgBox("Debe especificar email de la invitación")
            Exit Sub
        End If

        ' The invitee's company name is required only for EMPRESA invitations; other types may
        ' leave it blank.
        If cboTipoInvitacion.Text = "EMPRESA" And txtRazSocInvitado.Text = "" Then
            MsgBox("Debe especificar Razón Social del invitado(a)")
            Exit Sub
        End If

        If txtNombreInvitado.Text = "" Then
            MsgBox("Debe especifcar Nombre del invitado(a)")
            Exit Sub
        End If

        If txtRazSocInvitador.Text = "" Then
            MsgBox("Debe especificar Razón Social del invitador")
            Exit Sub
        End If

        If txtUsuarioInvitador.Text = "" Then
            MsgBox("Debe especifcar usuario invitador")
            Exit Sub
        End If

        graba_registro()

    End Sub
    ''' <summary>
    ''' Sends all six fields as typed, including a blank invitee company name for non-EMPRESA
    ''' invitations.
    ''' </summary>
    Private Sub graba_registro()

        Try

            Abre_Coneccion(False)

            Dim cmd_OC As New SqlCommand("PORTAL_Invitacion_EnviarERP", Conn)
            cmd_OC.CommandType = CommandType.StoredProcedure

            Dim sqlParam1 As New SqlParameter("@Email", SqlDbType.VarChar, 50)
            sqlParam1.Value = txtEmail.Text
            cmd_OC.Parameters.Add(sqlParam1)

            Dim sqlParam2 As New SqlParameter("@Tipo", SqlDbType.VarChar, 10)
            sqlParam2.Value = cboTipoInvitacion.Text
            cmd_OC.Parameters.Add(sqlParam2)

            Dim sqlParam3 As New SqlParameter("@RazonInvitado", SqlDbType.VarChar, 100)
            sqlParam3.Value = txtRazSocInvitado.Text
            cmd_OC.Parameters.Add(sqlParam3)

            Dim sqlParam4 As New SqlParameter("@NombreInvitado", SqlDbType.VarChar, 100)
            sqlParam4.Value = txtNombreInvitado.Text
            cmd_OC.Parameters.Add(sqlParam4)

            Dim sqlParam5 As New SqlParameter("@RazonInvitador", SqlDbType.VarChar, 100)
            sqlParam5.Value = txtRazSocInvitador.Text
            cmd_OC.Parameters.Add(sqlParam5)

            Dim sqlParam6 As New SqlParameter("@NombreInvitador", SqlDbType.VarChar, 100)
            sqlParam6.Value = txtUsuarioInvitador.Text
            cmd_OC.Parameters.Add(sqlParam6)

            ' Runs the procedure and closes the reader at once; any rows it returns are ignored.
            cmd_OC.ExecuteReader().Close()

            Cierra_Coneccion()

            ' The form is closed before the confirmation message is shown.
            Me.Close()
            MsgBox("Su invitación se envió satisfactoriamente.")

        Catch ex As Exception
            ' Any error, including one from opening the connection, closes the connection and
            ' shows the full exception text; the form stays open so the user can try again.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        Enviar()
    End Sub
End Class
