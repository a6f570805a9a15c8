<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBAreaPartidaRec2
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
        Me.ListBArea = New System.Windows.Forms.ListBox()
        Me.ListBpartida = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonConsultarRec2 = New System.Windows.Forms.Button()
        Me.ButtonSeleccionar2 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PanelRec = New System.Windows.Forms.Panel()
        Me.ListBRecurso = New System.Windows.Forms.ListBox()
        Me.TxtBPartida = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Buscar = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRec.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBArea
        '
        Me.ListBArea.FormattingEnabled = True
        Me.ListBArea.HorizontalScrollbar = True
        Me.ListBArea.Location = New System.Drawing.Point(6, 84)
        Me.ListBArea.Name = "ListBArea"
        Me.ListBArea.Size = New System.Drawing.Size(362, 303)
        Me.ListBArea.TabIndex = 573
        '
        'ListBpartida
        '
        Me.ListBpartida.FormattingEnabled = True
        Me.ListBpartida.HorizontalScrollbar = True
        Me.ListBpartida.Location = New System.Drawing.Point(374, 84)
        Me.ListBpartida.Name = "ListBpartida"
        Me.ListBpartida.Size = New System.Drawing.Size(335, 303)
        Me.ListBpartida.TabIndex = 628
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(775, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 23)
        Me.Label1.TabIndex = 630
        Me.Label1.Text = "Ayuda Area y Partida"
        '
        'ButtonConsultarRec2
        '
        Me.ButtonConsultarRec2.Location = New System.Drawing.Point(625, 57)
        Me.ButtonConsultarRec2.Name = "ButtonConsultarRec2"
        Me.ButtonConsultarRec2.Size = New System.Drawing.Size(116, 21)
        Me.ButtonConsultarRec2.TabIndex = 631
        Me.ButtonConsultarRec2.Text = "Consultar Recursos"
        Me.ButtonConsultarRec2.UseVisualStyleBackColor = True
        '
        'ButtonSeleccionar2
        '
        Me.ButtonSeleccionar2.Location = New System.Drawing.Point(521, 58)
        Me.ButtonSeleccionar2.Name = "ButtonSeleccionar2"
        Me.ButtonSeleccionar2.Size = New System.Drawing.Size(90, 21)
        Me.ButtonSeleccionar2.TabIndex = 632
        Me.ButtonSeleccionar2.Text = "Seleccionar"
        Me.ButtonSeleccionar2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-22, 619)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1254, 33)
        Me.PictureBox1.TabIndex = 626
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Silver
        Me.PictureBox2.Location = New System.Drawing.Point(-6, 43)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1254, 37)
        Me.PictureBox2.TabIndex = 625
        Me.PictureBox2.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-6, -9)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(1254, 53)
        Me.PictureBox5.TabIndex = 627
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-106, 391)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1254, 33)
        Me.PictureBox4.TabIndex = 623
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-227, -72)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1254, 29)
        Me.PictureBox3.TabIndex = 622
        Me.PictureBox3.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox8.Location = New System.Drawing.Point(-227, -124)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(1254, 76)
        Me.PictureBox8.TabIndex = 624
        Me.PictureBox8.TabStop = False
        '
        'PanelRec
        '
        Me.PanelRec.Controls.Add(Me.ListBRecurso)
        Me.PanelRec.Location = New System.Drawing.Point(713, 83)
        Me.PanelRec.Name = "PanelRec"
        Me.PanelRec.Size = New System.Drawing.Size(429, 304)
        Me.PanelRec.TabIndex = 633
        '
        'ListBRecurso
        '
        Me.ListBRecurso.FormattingEnabled = True
        Me.ListBRecurso.HorizontalScrollbar = True
        Me.ListBRecurso.Location = New System.Drawing.Point(3, 2)
        Me.ListBRecurso.Name = "ListBRecurso"
        Me.ListBRecurso.Size = New System.Drawing.Size(425, 303)
        Me.ListBRecurso.TabIndex = 630
        '
        'TxtBPartida
        '
        Me.TxtBPartida.Location = New System.Drawing.Point(246, 58)
        Me.TxtBPartida.Name = "TxtBPartida"
        Me.TxtBPartida.Size = New System.Drawing.Size(185, 20)
        Me.TxtBPartida.TabIndex = 634
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(245, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 635
        Me.Label2.Text = "Partida"
        '
        'Buscar
        '
        Me.Buscar.Location = New System.Drawing.Point(437, 57)
        Me.Buscar.Name = "Buscar"
        Me.Buscar.Size = New System.Drawing.Size(65, 21)
        Me.Buscar.TabIndex = 636
        Me.Buscar.Text = "Buscar"
        Me.Buscar.UseVisualStyleBackColor = True
        '
        'FormBAreaPartidaRec2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1142, 421)
        Me.Controls.Add(Me.Buscar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtBPartida)
        Me.Controls.Add(Me.PanelRec)
        Me.Controls.Add(Me.ButtonSeleccionar2)
        Me.Controls.Add(Me.ButtonConsultarRec2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListBpartida)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.ListBArea)
        Me.Name = "FormBAreaPartidaRec2"
        Me.Text = "Ayuda"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRec.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBArea As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBpartida As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonConsultarRec2 As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar2 As System.Windows.Forms.Button
    Friend WithEvents PanelRec As System.Windows.Forms.Panel
    Friend WithEvents ListBRecurso As System.Windows.Forms.ListBox
    Friend WithEvents TxtBPartida As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Buscar As System.Windows.Forms.Button
End Class
