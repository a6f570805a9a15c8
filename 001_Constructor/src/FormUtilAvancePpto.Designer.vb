<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUtilAvancePpto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormUtilAvancePpto))
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.LabelPartida = New System.Windows.Forms.Label
        Me.ButtonGrabar1 = New System.Windows.Forms.Button
        Me.TxtNombreObra1 = New System.Windows.Forms.TextBox
        Me.TxtObra1 = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LabelRecursos = New System.Windows.Forms.Label
        Me.TxtNombreObra2 = New System.Windows.Forms.TextBox
        Me.TxtObra2 = New System.Windows.Forms.TextBox
        Me.LabelObraRecursos = New System.Windows.Forms.Label
        Me.ButtonGrabar2 = New System.Windows.Forms.Button
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.LabelEstado = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(692, 8)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 410
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(726, 302)
        Me.TabControl1.TabIndex = 409
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LabelPartida)
        Me.TabPage1.Controls.Add(Me.ButtonGrabar1)
        Me.TabPage1.Controls.Add(Me.TxtNombreObra1)
        Me.TabPage1.Controls.Add(Me.TxtObra1)
        Me.TabPage1.Controls.Add(Me.LabelObra)
        Me.TabPage1.Controls.Add(Me.PictureBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(718, 276)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Vincula Partidas en Pptos."
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LabelPartida
        '
        Me.LabelPartida.AutoSize = True
        Me.LabelPartida.Location = New System.Drawing.Point(39, 45)
        Me.LabelPartida.Name = "LabelPartida"
        Me.LabelPartida.Size = New System.Drawing.Size(327, 13)
        Me.LabelPartida.TabIndex = 301
        Me.LabelPartida.Text = "Vincula Partidas desalineadas entre ambos presupuestos de la Obra"
        '
        'ButtonGrabar1
        '
        Me.ButtonGrabar1.Image = CType(resources.GetObject("ButtonGrabar1.Image"), System.Drawing.Image)
        Me.ButtonGrabar1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar1.Location = New System.Drawing.Point(598, 0)
        Me.ButtonGrabar1.Name = "ButtonGrabar1"
        Me.ButtonGrabar1.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar1.TabIndex = 300
        Me.ButtonGrabar1.Text = "Grabar"
        Me.ButtonGrabar1.UseVisualStyleBackColor = True
        '
        'TxtNombreObra1
        '
        Me.TxtNombreObra1.Location = New System.Drawing.Point(272, 81)
        Me.TxtNombreObra1.MaxLength = 50
        Me.TxtNombreObra1.Name = "TxtNombreObra1"
        Me.TxtNombreObra1.ReadOnly = True
        Me.TxtNombreObra1.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombreObra1.TabIndex = 298
        '
        'TxtObra1
        '
        Me.TxtObra1.Location = New System.Drawing.Point(179, 81)
        Me.TxtObra1.MaxLength = 10
        Me.TxtObra1.Multiline = True
        Me.TxtObra1.Name = "TxtObra1"
        Me.TxtObra1.ReadOnly = True
        Me.TxtObra1.Size = New System.Drawing.Size(61, 20)
        Me.TxtObra1.TabIndex = 297
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(32, 84)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 299
        Me.LabelObra.Text = "Obra"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Silver
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox4.TabIndex = 294
        Me.PictureBox4.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LabelRecursos)
        Me.TabPage2.Controls.Add(Me.TxtNombreObra2)
        Me.TabPage2.Controls.Add(Me.TxtObra2)
        Me.TabPage2.Controls.Add(Me.LabelObraRecursos)
        Me.TabPage2.Controls.Add(Me.ButtonGrabar2)
        Me.TabPage2.Controls.Add(Me.PictureBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(718, 276)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Vincula Recursos en Pptos."
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LabelRecursos
        '
        Me.LabelRecursos.AutoSize = True
        Me.LabelRecursos.Location = New System.Drawing.Point(39, 45)
        Me.LabelRecursos.Name = "LabelRecursos"
        Me.LabelRecursos.Size = New System.Drawing.Size(405, 13)
        Me.LabelRecursos.TabIndex = 301
        Me.LabelRecursos.Text = "Vincula Recursos de las partidas desalineadas entre ambos presupuestos de la Obra"
        '
        'TxtNombreObra2
        '
        Me.TxtNombreObra2.Location = New System.Drawing.Point(272, 81)
        Me.TxtNombreObra2.MaxLength = 50
        Me.TxtNombreObra2.Name = "TxtNombreObra2"
        Me.TxtNombreObra2.ReadOnly = True
        Me.TxtNombreObra2.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombreObra2.TabIndex = 298
        '
        'TxtObra2
        '
        Me.TxtObra2.Location = New System.Drawing.Point(179, 81)
        Me.TxtObra2.MaxLength = 10
        Me.TxtObra2.Multiline = True
        Me.TxtObra2.Name = "TxtObra2"
        Me.TxtObra2.ReadOnly = True
        Me.TxtObra2.Size = New System.Drawing.Size(61, 20)
        Me.TxtObra2.TabIndex = 297
        '
        'LabelObraRecursos
        '
        Me.LabelObraRecursos.AutoSize = True
        Me.LabelObraRecursos.Location = New System.Drawing.Point(32, 84)
        Me.LabelObraRecursos.Name = "LabelObraRecursos"
        Me.LabelObraRecursos.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraRecursos.TabIndex = 299
        Me.LabelObraRecursos.Text = "Obra"
        '
        'ButtonGrabar2
        '
        Me.ButtonGrabar2.Image = CType(resources.GetObject("ButtonGrabar2.Image"), System.Drawing.Image)
        Me.ButtonGrabar2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar2.Location = New System.Drawing.Point(595, 0)
        Me.ButtonGrabar2.Name = "ButtonGrabar2"
        Me.ButtonGrabar2.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar2.TabIndex = 300
        Me.ButtonGrabar2.Text = "Grabar"
        Me.ButtonGrabar2.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Silver
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox5.TabIndex = 294
        Me.PictureBox5.TabStop = False
        '
        'LabelEstado
        '
        Me.LabelEstado.AutoSize = True
        Me.LabelEstado.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelEstado.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEstado.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelEstado.Location = New System.Drawing.Point(383, 8)
        Me.LabelEstado.Name = "LabelEstado"
        Me.LabelEstado.Size = New System.Drawing.Size(243, 23)
        Me.LabelEstado.TabIndex = 407
        Me.LabelEstado.Text = "Utilidades Avance de Obra"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-3, 340)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(739, 31)
        Me.PictureBox1.TabIndex = 408
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(739, 45)
        Me.PictureBox2.TabIndex = 406
        Me.PictureBox2.TabStop = False
        '
        'FormUtilAvancePpto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 369)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LabelEstado)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormUtilAvancePpto"
        Me.Text = "Utilidades Avance de Obra"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LabelPartida As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar1 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtObra1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LabelRecursos As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar2 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtObra2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraRecursos As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelEstado As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
