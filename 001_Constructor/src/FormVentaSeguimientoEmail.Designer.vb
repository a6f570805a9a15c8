<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVentaSeguimientoEmail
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
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.LabelId = New System.Windows.Forms.Label()
        Me.TxtId = New System.Windows.Forms.TextBox()
        Me.LabelAsunto = New System.Windows.Forms.Label()
        Me.TxtAsunto = New System.Windows.Forms.TextBox()
        Me.LabelEstado = New System.Windows.Forms.Label()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.LabelParrafo1 = New System.Windows.Forms.Label()
        Me.TxtParrafo1 = New System.Windows.Forms.TextBox()
        Me.LabelParrafo2 = New System.Windows.Forms.Label()
        Me.TxtParrafo2 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 12)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 0
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(101, 12)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.TabIndex = 1
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'LabelId
        '
        Me.LabelId.Location = New System.Drawing.Point(12, 51)
        Me.LabelId.Name = "LabelId"
        Me.LabelId.AutoSize = True
        Me.LabelId.TabIndex = 2
        Me.LabelId.Text = "Nº"
        '
        'TxtId
        '
        Me.TxtId.Location = New System.Drawing.Point(110, 48)
        Me.TxtId.Name = "TxtId"
        Me.TxtId.Size = New System.Drawing.Size(80, 20)
        Me.TxtId.TabIndex = 3
        Me.TxtId.ReadOnly = True
        '
        'LabelAsunto
        '
        Me.LabelAsunto.Location = New System.Drawing.Point(12, 77)
        Me.LabelAsunto.Name = "LabelAsunto"
        Me.LabelAsunto.AutoSize = True
        Me.LabelAsunto.TabIndex = 4
        Me.LabelAsunto.Text = "Asunto"
        '
        'TxtAsunto
        '
        Me.TxtAsunto.Location = New System.Drawing.Point(110, 74)
        Me.TxtAsunto.Name = "TxtAsunto"
        Me.TxtAsunto.Size = New System.Drawing.Size(300, 20)
        Me.TxtAsunto.TabIndex = 5
        '
        'LabelEstado
        '
        Me.LabelEstado.Location = New System.Drawing.Point(12, 103)
        Me.LabelEstado.Name = "LabelEstado"
        Me.LabelEstado.AutoSize = True
        Me.LabelEstado.TabIndex = 6
        Me.LabelEstado.Text = "Estado"
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(110, 100)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(300, 20)
        Me.TxtEstado.TabIndex = 7
        '
        'LabelParrafo1
        '
        Me.LabelParrafo1.Location = New System.Drawing.Point(12, 129)
        Me.LabelParrafo1.Name = "LabelParrafo1"
        Me.LabelParrafo1.AutoSize = True
        Me.LabelParrafo1.TabIndex = 8
        Me.LabelParrafo1.Text = "Párrafo 1"
        '
        'TxtParrafo1
        '
        Me.TxtParrafo1.Location = New System.Drawing.Point(110, 126)
        Me.TxtParrafo1.Name = "TxtParrafo1"
        Me.TxtParrafo1.Size = New System.Drawing.Size(360, 80)
        Me.TxtParrafo1.TabIndex = 9
        Me.TxtParrafo1.Multiline = True
        Me.TxtParrafo1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'LabelParrafo2
        '
        Me.LabelParrafo2.Location = New System.Drawing.Point(12, 215)
        Me.LabelParrafo2.Name = "LabelParrafo2"
        Me.LabelParrafo2.AutoSize = True
        Me.LabelParrafo2.TabIndex = 10
        Me.LabelParrafo2.Text = "Párrafo 2"
        '
        'TxtParrafo2
        '
        Me.TxtParrafo2.Location = New System.Drawing.Point(110, 212)
        Me.TxtParrafo2.Name = "TxtParrafo2"
        Me.TxtParrafo2.Size = New System.Drawing.Size(360, 80)
        Me.TxtParrafo2.TabIndex = 11
        Me.TxtParrafo2.Multiline = True
        Me.TxtParrafo2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'FormVentaSeguimientoEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 308)
        Me.Controls.Add(Me.TxtParrafo2)
        Me.Controls.Add(Me.LabelParrafo2)
        Me.Controls.Add(Me.TxtParrafo1)
        Me.Controls.Add(Me.LabelParrafo1)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.LabelEstado)
        Me.Controls.Add(Me.TxtAsunto)
        Me.Controls.Add(Me.LabelAsunto)
        Me.Controls.Add(Me.TxtId)
        Me.Controls.Add(Me.LabelId)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Name = "FormVentaSeguimientoEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Correo de Seguimiento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents LabelId As System.Windows.Forms.Label
    Friend WithEvents TxtId As System.Windows.Forms.TextBox
    Friend WithEvents LabelAsunto As System.Windows.Forms.Label
    Friend WithEvents TxtAsunto As System.Windows.Forms.TextBox
    Friend WithEvents LabelEstado As System.Windows.Forms.Label
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents LabelParrafo1 As System.Windows.Forms.Label
    Friend WithEvents TxtParrafo1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelParrafo2 As System.Windows.Forms.Label
    Friend WithEvents TxtParrafo2 As System.Windows.Forms.TextBox
End Class
