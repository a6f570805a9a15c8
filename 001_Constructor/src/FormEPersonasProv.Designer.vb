<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPersonasProv
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblTxtIdPer = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.LblTxtRut = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.LblTxtNombre = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LblTxtFormaPago = New System.Windows.Forms.Label
        Me.TxtFormaPago = New System.Windows.Forms.TextBox
        Me.ButtonAyudaFPago = New System.Windows.Forms.Button
        Me.LblTxtOpcionPago = New System.Windows.Forms.Label
        Me.TxtOpcionPago = New System.Windows.Forms.TextBox
        Me.ButtonAyudaOPago = New System.Windows.Forms.Button
        Me.LblTxtBanco = New System.Windows.Forms.Label
        Me.TxtBanco = New System.Windows.Forms.TextBox
        Me.ButtonAyudaBanco = New System.Windows.Forms.Button
        Me.LblTxtCtaCorriente = New System.Windows.Forms.Label
        Me.TxtCtaCorriente = New System.Windows.Forms.TextBox
        Me.LblTxtEMailPago = New System.Windows.Forms.Label
        Me.TxtEMailPago = New System.Windows.Forms.TextBox
        Me.LblTxtDiasVcto = New System.Windows.Forms.Label
        Me.TxtDiasVcto = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtIdPer.AutoSize = True
        Me.LblTxtIdPer.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdPer.Name = "LblTxtIdPer"
        Me.LblTxtIdPer.Text = "Id Persona"
        Me.TxtIdPer.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtRut.AutoSize = True
        Me.LblTxtRut.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtRut.Name = "LblTxtRut"
        Me.LblTxtRut.Text = "Rut"
        Me.TxtRut.Location = New System.Drawing.Point(142, 38)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtNombre.AutoSize = True
        Me.LblTxtNombre.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtNombre.Name = "LblTxtNombre"
        Me.LblTxtNombre.Text = "Nombre"
        Me.TxtNombre.Location = New System.Drawing.Point(142, 64)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtFormaPago.AutoSize = True
        Me.LblTxtFormaPago.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtFormaPago.Name = "LblTxtFormaPago"
        Me.LblTxtFormaPago.Text = "Forma de Pago"
        Me.TxtFormaPago.Location = New System.Drawing.Point(142, 90)
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.Size = New System.Drawing.Size(200, 20)
        Me.ButtonAyudaFPago.Location = New System.Drawing.Point(348, 90)
        Me.ButtonAyudaFPago.Name = "ButtonAyudaFPago"
        Me.ButtonAyudaFPago.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaFPago.Text = "..."
        Me.ButtonAyudaFPago.UseVisualStyleBackColor = True
        Me.LblTxtOpcionPago.AutoSize = True
        Me.LblTxtOpcionPago.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtOpcionPago.Name = "LblTxtOpcionPago"
        Me.LblTxtOpcionPago.Text = "Opcion de Pago"
        Me.TxtOpcionPago.Location = New System.Drawing.Point(142, 116)
        Me.TxtOpcionPago.Name = "TxtOpcionPago"
        Me.TxtOpcionPago.Size = New System.Drawing.Size(200, 20)
        Me.ButtonAyudaOPago.Location = New System.Drawing.Point(348, 116)
        Me.ButtonAyudaOPago.Name = "ButtonAyudaOPago"
        Me.ButtonAyudaOPago.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaOPago.Text = "..."
        Me.ButtonAyudaOPago.UseVisualStyleBackColor = True
        Me.LblTxtBanco.AutoSize = True
        Me.LblTxtBanco.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtBanco.Name = "LblTxtBanco"
        Me.LblTxtBanco.Text = "Banco"
        Me.TxtBanco.Location = New System.Drawing.Point(142, 142)
        Me.TxtBanco.Name = "TxtBanco"
        Me.TxtBanco.Size = New System.Drawing.Size(200, 20)
        Me.ButtonAyudaBanco.Location = New System.Drawing.Point(348, 142)
        Me.ButtonAyudaBanco.Name = "ButtonAyudaBanco"
        Me.ButtonAyudaBanco.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaBanco.Text = "..."
        Me.ButtonAyudaBanco.UseVisualStyleBackColor = True
        Me.LblTxtCtaCorriente.AutoSize = True
        Me.LblTxtCtaCorriente.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtCtaCorriente.Name = "LblTxtCtaCorriente"
        Me.LblTxtCtaCorriente.Text = "Cuenta Corriente"
        Me.TxtCtaCorriente.Location = New System.Drawing.Point(142, 168)
        Me.TxtCtaCorriente.Name = "TxtCtaCorriente"
        Me.TxtCtaCorriente.Size = New System.Drawing.Size(200, 20)
        Me.LblTxtEMailPago.AutoSize = True
        Me.LblTxtEMailPago.Location = New System.Drawing.Point(12, 197)
        Me.LblTxtEMailPago.Name = "LblTxtEMailPago"
        Me.LblTxtEMailPago.Text = "E-Mail Pagos"
        Me.TxtEMailPago.Location = New System.Drawing.Point(142, 194)
        Me.TxtEMailPago.Name = "TxtEMailPago"
        Me.TxtEMailPago.Size = New System.Drawing.Size(250, 20)
        Me.LblTxtDiasVcto.AutoSize = True
        Me.LblTxtDiasVcto.Location = New System.Drawing.Point(12, 223)
        Me.LblTxtDiasVcto.Name = "LblTxtDiasVcto"
        Me.LblTxtDiasVcto.Text = "Dias Vencimiento"
        Me.TxtDiasVcto.Location = New System.Drawing.Point(142, 220)
        Me.TxtDiasVcto.Name = "TxtDiasVcto"
        Me.TxtDiasVcto.Size = New System.Drawing.Size(80, 20)
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 252)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 252)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 302)
        Me.Controls.Add(Me.LblTxtIdPer)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.LblTxtRut)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.LblTxtNombre)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LblTxtFormaPago)
        Me.Controls.Add(Me.TxtFormaPago)
        Me.Controls.Add(Me.ButtonAyudaFPago)
        Me.Controls.Add(Me.LblTxtOpcionPago)
        Me.Controls.Add(Me.TxtOpcionPago)
        Me.Controls.Add(Me.ButtonAyudaOPago)
        Me.Controls.Add(Me.LblTxtBanco)
        Me.Controls.Add(Me.TxtBanco)
        Me.Controls.Add(Me.ButtonAyudaBanco)
        Me.Controls.Add(Me.LblTxtCtaCorriente)
        Me.Controls.Add(Me.TxtCtaCorriente)
        Me.Controls.Add(Me.LblTxtEMailPago)
        Me.Controls.Add(Me.TxtEMailPago)
        Me.Controls.Add(Me.LblTxtDiasVcto)
        Me.Controls.Add(Me.TxtDiasVcto)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEPersonasProv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos de Proveedor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdPer As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtFormaPago As System.Windows.Forms.Label
    Friend WithEvents TxtFormaPago As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaFPago As System.Windows.Forms.Button
    Friend WithEvents LblTxtOpcionPago As System.Windows.Forms.Label
    Friend WithEvents TxtOpcionPago As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaOPago As System.Windows.Forms.Button
    Friend WithEvents LblTxtBanco As System.Windows.Forms.Label
    Friend WithEvents TxtBanco As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaBanco As System.Windows.Forms.Button
    Friend WithEvents LblTxtCtaCorriente As System.Windows.Forms.Label
    Friend WithEvents TxtCtaCorriente As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtEMailPago As System.Windows.Forms.Label
    Friend WithEvents TxtEMailPago As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtDiasVcto As System.Windows.Forms.Label
    Friend WithEvents TxtDiasVcto As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
