<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPPInvitacion
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelMensaje = New System.Windows.Forms.Label()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonNoEnviar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelMensaje
        '
        Me.LabelMensaje.Location = New System.Drawing.Point(12, 15)
        Me.LabelMensaje.Name = "LabelMensaje"
        Me.LabelMensaje.AutoSize = True
        Me.LabelMensaje.TabIndex = 0
        Me.LabelMensaje.Text = ""
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(110, 130)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(100, 25)
        Me.ButtonEnviar.TabIndex = 1
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonNoEnviar
        '
        Me.ButtonNoEnviar.Location = New System.Drawing.Point(220, 130)
        Me.ButtonNoEnviar.Name = "ButtonNoEnviar"
        Me.ButtonNoEnviar.Size = New System.Drawing.Size(100, 25)
        Me.ButtonNoEnviar.TabIndex = 2
        Me.ButtonNoEnviar.Text = "No Enviar"
        Me.ButtonNoEnviar.UseVisualStyleBackColor = True
        '
        'FormPPInvitacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 170)
        Me.Controls.Add(Me.ButtonNoEnviar)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.LabelMensaje)
        Me.Name = "FormPPInvitacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invitación al Portal de Proveedores"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelMensaje As System.Windows.Forms.Label
    Friend WithEvents ButtonEnviar As System.Windows.Forms.Button
    Friend WithEvents ButtonNoEnviar As System.Windows.Forms.Button
End Class
