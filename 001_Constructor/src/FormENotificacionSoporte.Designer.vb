<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormENotificacionSoporte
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelSoporteDet = New System.Windows.Forms.Panel()
        Me.ButtonDarPorResuelto = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtFecha = New System.Windows.Forms.TextBox()
        Me.ButtonVerSoporte = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtSoporteResp = New System.Windows.Forms.TextBox()
        Me.TxtSoporteCab = New System.Windows.Forms.TextBox()
        Me.ButtonAceptar = New System.Windows.Forms.Button()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PanelSoporteDet.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelSoporteDet
        '
        Me.PanelSoporteDet.Controls.Add(Me.ButtonDarPorResuelto)
        Me.PanelSoporteDet.Controls.Add(Me.Label1)
        Me.PanelSoporteDet.Controls.Add(Me.TxtFecha)
        Me.PanelSoporteDet.Controls.Add(Me.ButtonVerSoporte)
        Me.PanelSoporteDet.Controls.Add(Me.Label8)
        Me.PanelSoporteDet.Controls.Add(Me.TxtSoporteResp)
        Me.PanelSoporteDet.Controls.Add(Me.TxtSoporteCab)
        Me.PanelSoporteDet.Controls.Add(Me.ButtonAceptar)
        Me.PanelSoporteDet.Controls.Add(Me.PictureBox9)
        Me.PanelSoporteDet.Controls.Add(Me.PictureBox10)
        Me.PanelSoporteDet.Location = New System.Drawing.Point(-2, 1)
        Me.PanelSoporteDet.Name = "PanelSoporteDet"
        Me.PanelSoporteDet.Size = New System.Drawing.Size(745, 323)
        Me.PanelSoporteDet.TabIndex = 660
        '
        'ButtonDarPorResuelto
        '
        Me.ButtonDarPorResuelto.ForeColor = System.Drawing.Color.Black
        Me.ButtonDarPorResuelto.Location = New System.Drawing.Point(274, 251)
        Me.ButtonDarPorResuelto.Name = "ButtonDarPorResuelto"
        Me.ButtonDarPorResuelto.Size = New System.Drawing.Size(137, 23)
        Me.ButtonDarPorResuelto.TabIndex = 510
        Me.ButtonDarPorResuelto.Text = "Dar por Resuelto"
        Me.ButtonDarPorResuelto.UseVisualStyleBackColor = True
        Me.ButtonDarPorResuelto.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 279)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 509
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'TxtFecha
        '
        Me.TxtFecha.Enabled = False
        Me.TxtFecha.Location = New System.Drawing.Point(629, 34)
        Me.TxtFecha.Name = "TxtFecha"
        Me.TxtFecha.Size = New System.Drawing.Size(100, 20)
        Me.TxtFecha.TabIndex = 508
        '
        'ButtonVerSoporte
        '
        Me.ButtonVerSoporte.ForeColor = System.Drawing.Color.Black
        Me.ButtonVerSoporte.Location = New System.Drawing.Point(427, 251)
        Me.ButtonVerSoporte.Name = "ButtonVerSoporte"
        Me.ButtonVerSoporte.Size = New System.Drawing.Size(137, 23)
        Me.ButtonVerSoporte.TabIndex = 507
        Me.ButtonVerSoporte.Text = "Ver Soporte"
        Me.ButtonVerSoporte.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(18, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 15)
        Me.Label8.TabIndex = 506
        Me.Label8.Text = "Mensaje o Respuesta"
        '
        'TxtSoporteResp
        '
        Me.TxtSoporteResp.Location = New System.Drawing.Point(21, 165)
        Me.TxtSoporteResp.Multiline = True
        Me.TxtSoporteResp.Name = "TxtSoporteResp"
        Me.TxtSoporteResp.Size = New System.Drawing.Size(708, 71)
        Me.TxtSoporteResp.TabIndex = 505
        '
        'TxtSoporteCab
        '
        Me.TxtSoporteCab.Location = New System.Drawing.Point(21, 68)
        Me.TxtSoporteCab.Multiline = True
        Me.TxtSoporteCab.Name = "TxtSoporteCab"
        Me.TxtSoporteCab.Size = New System.Drawing.Size(708, 67)
        Me.TxtSoporteCab.TabIndex = 504
        '
        'ButtonAceptar
        '
        Me.ButtonAceptar.ForeColor = System.Drawing.Color.Black
        Me.ButtonAceptar.Location = New System.Drawing.Point(590, 251)
        Me.ButtonAceptar.Name = "ButtonAceptar"
        Me.ButtonAceptar.Size = New System.Drawing.Size(137, 23)
        Me.ButtonAceptar.TabIndex = 502
        Me.ButtonAceptar.Text = "Aceptar"
        Me.ButtonAceptar.UseVisualStyleBackColor = True
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox9.Location = New System.Drawing.Point(0, 298)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(745, 25)
        Me.PictureBox9.TabIndex = 491
        Me.PictureBox9.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox10.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(745, 28)
        Me.PictureBox10.TabIndex = 487
        Me.PictureBox10.TabStop = False
        '
        'FormENotificacionSoporte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 323)
        Me.Controls.Add(Me.PanelSoporteDet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FormENotificacionSoporte"
        Me.Text = "Detalle Soporte"
        Me.PanelSoporteDet.ResumeLayout(False)
        Me.PanelSoporteDet.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelSoporteDet As System.Windows.Forms.Panel
    Friend WithEvents ButtonVerSoporte As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtSoporteResp As System.Windows.Forms.TextBox
    Friend WithEvents TxtSoporteCab As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAceptar As System.Windows.Forms.Button
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtFecha As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonDarPorResuelto As System.Windows.Forms.Button
End Class
