<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBAreaPartidaRec3
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelRec = New System.Windows.Forms.Panel()
        Me.ListBRecurso = New System.Windows.Forms.ListBox()
        Me.ButtonSeleccionar2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListBpartida = New System.Windows.Forms.ListBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ListBArea = New System.Windows.Forms.ListBox()
        Me.Buscar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtBPartida = New System.Windows.Forms.TextBox()
        Me.PanelRec.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelRec
        '
        Me.PanelRec.Controls.Add(Me.ListBRecurso)
        Me.PanelRec.Location = New System.Drawing.Point(538, 93)
        Me.PanelRec.Name = "PanelRec"
        Me.PanelRec.Size = New System.Drawing.Size(521, 304)
        Me.PanelRec.TabIndex = 642
        '
        'ListBRecurso
        '
        Me.ListBRecurso.FormattingEnabled = True
        Me.ListBRecurso.Location = New System.Drawing.Point(3, 1)
        Me.ListBRecurso.Name = "ListBRecurso"
        Me.ListBRecurso.Size = New System.Drawing.Size(513, 303)
        Me.ListBRecurso.TabIndex = 630
        '
        'ButtonSeleccionar2
        '
        Me.ButtonSeleccionar2.Location = New System.Drawing.Point(719, 60)
        Me.ButtonSeleccionar2.Name = "ButtonSeleccionar2"
        Me.ButtonSeleccionar2.Size = New System.Drawing.Size(90, 21)
        Me.ButtonSeleccionar2.TabIndex = 641
        Me.ButtonSeleccionar2.Text = "Seleccionar"
        Me.ButtonSeleccionar2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(773, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(281, 23)
        Me.Label1.TabIndex = 639
        Me.Label1.Text = "Ayuda Area , Partida y Recurso"
        '
        'ListBpartida
        '
        Me.ListBpartida.FormattingEnabled = True
        Me.ListBpartida.Location = New System.Drawing.Point(246, 92)
        Me.ListBpartida.Name = "ListBpartida"
        Me.ListBpartida.Size = New System.Drawing.Size(286, 303)
        Me.ListBpartida.TabIndex = 638
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Silver
        Me.PictureBox2.Location = New System.Drawing.Point(-8, 50)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1254, 37)
        Me.PictureBox2.TabIndex = 636
        Me.PictureBox2.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-8, -2)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(1254, 52)
        Me.PictureBox5.TabIndex = 637
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-108, 398)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1254, 33)
        Me.PictureBox4.TabIndex = 635
        Me.PictureBox4.TabStop = False
        '
        'ListBArea
        '
        Me.ListBArea.FormattingEnabled = True
        Me.ListBArea.Location = New System.Drawing.Point(12, 91)
        Me.ListBArea.Name = "ListBArea"
        Me.ListBArea.Size = New System.Drawing.Size(228, 303)
        Me.ListBArea.TabIndex = 634
        '
        'Buscar
        '
        Me.Buscar.Location = New System.Drawing.Point(437, 63)
        Me.Buscar.Name = "Buscar"
        Me.Buscar.Size = New System.Drawing.Size(65, 21)
        Me.Buscar.TabIndex = 645
        Me.Buscar.Text = "Buscar"
        Me.Buscar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(245, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 644
        Me.Label2.Text = "Partida"
        '
        'TxtBPartida
        '
        Me.TxtBPartida.Location = New System.Drawing.Point(246, 64)
        Me.TxtBPartida.Name = "TxtBPartida"
        Me.TxtBPartida.Size = New System.Drawing.Size(185, 20)
        Me.TxtBPartida.TabIndex = 643
        '
        'FormBAreaPartidaRec3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1088, 421)
        Me.Controls.Add(Me.Buscar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtBPartida)
        Me.Controls.Add(Me.PanelRec)
        Me.Controls.Add(Me.ButtonSeleccionar2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListBpartida)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ListBArea)
        Me.Name = "FormBAreaPartidaRec3"
        Me.Text = "Area Partida Recursos"
        Me.PanelRec.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelRec As System.Windows.Forms.Panel
    Friend WithEvents ListBRecurso As System.Windows.Forms.ListBox
    Friend WithEvents ButtonSeleccionar2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBpartida As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBArea As System.Windows.Forms.ListBox
    Friend WithEvents Buscar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtBPartida As System.Windows.Forms.TextBox
End Class
