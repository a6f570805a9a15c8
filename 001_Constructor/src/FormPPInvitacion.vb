Option Compare Text

Public Class FormPPInvitacion
    ' Asks whether the suppliers not yet on the suppliers' portal are invited to it. The answer goes
    ' back in VELTEVIK_ConfirmaEnvioInvitacion ("SI" or "NO"), which the caller reads after the dialog.

    Private Sub FormPPInvitacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VELTEVIK_ConfirmaEnvioInvitacion = "NO"
        LabelMensaje.MaximumSize = New System.Drawing.Size(400, 0)
        LabelMensaje.Text = IIf(VelteVik_DesdeParametros & "" <> "", VelteVik_DesdeParametros & "", "El proveedor") & _
            " no está inscrito en el Portal de Proveedores." & vbCrLf & vbCrLf & _
            "¿Desea enviarle una invitación de " & Trim(VELTEVIK_NombreInvitador & "") & _
            IIf(Trim(VELTEVIK_RazonSocialInvitador & "") <> "", " (" & Trim(VELTEVIK_RazonSocialInvitador & "") & ")", "") & _
            " para inscribirse?"
    End Sub

    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        VELTEVIK_ConfirmaEnvioInvitacion = "SI"
        Me.Close()
    End Sub

    Private Sub ButtonNoEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNoEnviar.Click
        VELTEVIK_ConfirmaEnvioInvitacion = "NO"
        Me.Close()
    End Sub
End Class
