' Lets the signed-in user replace their own password. Load shows the user name read-only and masks
' the three password boxes. Grabar checks the new value on the form, then a stored procedure
' checks the current password and stores the new one. The form closes only when that procedure
' reports success.
Imports System.Data.SqlClient
''' <summary>
''' Changes the password of the user signed in. The current password must be given; the
''' procedure answers "Si" in @Resultado when it matched and the new one was stored.
''' </summary>
Public Class FormECambioClave

    Private Sub FormECambioClave_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECambioClave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtUsuario.Text = VELTEVIK_Usuario
        TxtUsuario.ReadOnly = True
        TxtClaveActual.UseSystemPasswordChar = True
        TxtClaveNueva.UseSystemPasswordChar = True
        TxtClaveConfirma.UseSystemPasswordChar = True
        TxtClaveActual.Text = ""
        TxtClaveNueva.Text = ""
        TxtClaveConfirma.Text = ""
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' An empty new password is refused here, but an empty current password is still sent to
        ' the procedure.
        If TxtClaveNueva.Text = "" Then
            MsgBox("Debe ingresar la clave nueva.")
            Exit Sub
        End If
        ' Compared with the project's binary comparison, so the case of the letters counts.
        If TxtClaveNueva.Text <> TxtClaveConfirma.Text Then
            MsgBox("La clave nueva y su confirmación no coinciden.")
            Exit Sub
        End If
        Dim Resultado As String = "No"
        Try
            Abre_Coneccion(False)
            Dim Comando As New SqlCommand("TORVEREX_admin_usuarios_CambiaClave", Conn)
            Comando.CommandType = CommandType.StoredProcedure
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Comando.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            Comando.Parameters.AddWithValue("@ClaveActual", TxtClaveActual.Text)
            Comando.Parameters.AddWithValue("@ClaveNueva", TxtClaveNueva.Text)
            ' The VarChar size of 2 fits "Si" or "No". A longer output value would be cut to two
            ' characters.
            Dim pResultado As New SqlParameter("@Resultado", SqlDbType.VarChar, 2)
            pResultado.Direction = ParameterDirection.Output
            Comando.Parameters.Add(pResultado)
            Comando.ExecuteNonQuery()
            Resultado = pResultado.Value & ""
            Cierra_Coneccion()
        Catch ex As Exception
            ' Any failure, including opening the connection, shows the exception text and leaves
            ' the form open with the typed values.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Any other value, including a null or empty output, is reported as a wrong current
        ' password.
        If Resultado = "Si" Then
            MsgBox("Clave cambiada.")
            Me.Close()
        Else
            MsgBox("La clave actual no es correcta.")
        End If
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
