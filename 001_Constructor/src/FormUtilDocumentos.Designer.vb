<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUtilDocumentos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormUtilDocumentos))
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TxtNombreA1 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecursoA1 = New System.Windows.Forms.Button
        Me.TxtIdRecA1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtNombreN1 = New System.Windows.Forms.TextBox
        Me.TxtNombreObra1 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecursoN1 = New System.Windows.Forms.Button
        Me.ButtonAyudaObra1 = New System.Windows.Forms.Button
        Me.TxtIdRecN1 = New System.Windows.Forms.TextBox
        Me.TxtObra1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelObra = New System.Windows.Forms.Label
        Me.LabelRecursos = New System.Windows.Forms.Label
        Me.ButtonGrabar1 = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ButtonAyuda.TabIndex = 430
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(726, 302)
        Me.TabControl1.TabIndex = 429
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TxtNombreA1)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaRecursoA1)
        Me.TabPage1.Controls.Add(Me.TxtIdRecA1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtNombreN1)
        Me.TabPage1.Controls.Add(Me.TxtNombreObra1)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaRecursoN1)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaObra1)
        Me.TabPage1.Controls.Add(Me.TxtIdRecN1)
        Me.TabPage1.Controls.Add(Me.TxtObra1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.LabelObra)
        Me.TabPage1.Controls.Add(Me.LabelRecursos)
        Me.TabPage1.Controls.Add(Me.ButtonGrabar1)
        Me.TabPage1.Controls.Add(Me.PictureBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(718, 276)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Cambio de Recursos"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TxtNombreA1
        '
        Me.TxtNombreA1.Location = New System.Drawing.Point(293, 144)
        Me.TxtNombreA1.MaxLength = 10
        Me.TxtNombreA1.Multiline = True
        Me.TxtNombreA1.Name = "TxtNombreA1"
        Me.TxtNombreA1.ReadOnly = True
        Me.TxtNombreA1.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombreA1.TabIndex = 336
        '
        'ButtonAyudaRecursoA1
        '
        Me.ButtonAyudaRecursoA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecursoA1.Location = New System.Drawing.Point(269, 144)
        Me.ButtonAyudaRecursoA1.Name = "ButtonAyudaRecursoA1"
        Me.ButtonAyudaRecursoA1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecursoA1.TabIndex = 335
        Me.ButtonAyudaRecursoA1.Text = "?"
        Me.ButtonAyudaRecursoA1.UseVisualStyleBackColor = True
        '
        'TxtIdRecA1
        '
        Me.TxtIdRecA1.Location = New System.Drawing.Point(197, 144)
        Me.TxtIdRecA1.MaxLength = 10
        Me.TxtIdRecA1.Multiline = True
        Me.TxtIdRecA1.Name = "TxtIdRecA1"
        Me.TxtIdRecA1.ReadOnly = True
        Me.TxtIdRecA1.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecA1.TabIndex = 334
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(57, 147)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 333
        Me.Label2.Text = "Recurso Actual"
        '
        'TxtNombreN1
        '
        Me.TxtNombreN1.Location = New System.Drawing.Point(293, 170)
        Me.TxtNombreN1.MaxLength = 10
        Me.TxtNombreN1.Multiline = True
        Me.TxtNombreN1.Name = "TxtNombreN1"
        Me.TxtNombreN1.ReadOnly = True
        Me.TxtNombreN1.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombreN1.TabIndex = 332
        '
        'TxtNombreObra1
        '
        Me.TxtNombreObra1.Location = New System.Drawing.Point(293, 95)
        Me.TxtNombreObra1.MaxLength = 10
        Me.TxtNombreObra1.Multiline = True
        Me.TxtNombreObra1.Name = "TxtNombreObra1"
        Me.TxtNombreObra1.ReadOnly = True
        Me.TxtNombreObra1.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombreObra1.TabIndex = 331
        '
        'ButtonAyudaRecursoN1
        '
        Me.ButtonAyudaRecursoN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecursoN1.Location = New System.Drawing.Point(269, 170)
        Me.ButtonAyudaRecursoN1.Name = "ButtonAyudaRecursoN1"
        Me.ButtonAyudaRecursoN1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecursoN1.TabIndex = 330
        Me.ButtonAyudaRecursoN1.Text = "?"
        Me.ButtonAyudaRecursoN1.UseVisualStyleBackColor = True
        '
        'ButtonAyudaObra1
        '
        Me.ButtonAyudaObra1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra1.Location = New System.Drawing.Point(269, 95)
        Me.ButtonAyudaObra1.Name = "ButtonAyudaObra1"
        Me.ButtonAyudaObra1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra1.TabIndex = 329
        Me.ButtonAyudaObra1.Text = "?"
        Me.ButtonAyudaObra1.UseVisualStyleBackColor = True
        '
        'TxtIdRecN1
        '
        Me.TxtIdRecN1.Location = New System.Drawing.Point(197, 170)
        Me.TxtIdRecN1.MaxLength = 10
        Me.TxtIdRecN1.Multiline = True
        Me.TxtIdRecN1.Name = "TxtIdRecN1"
        Me.TxtIdRecN1.ReadOnly = True
        Me.TxtIdRecN1.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecN1.TabIndex = 328
        '
        'TxtObra1
        '
        Me.TxtObra1.Location = New System.Drawing.Point(197, 95)
        Me.TxtObra1.MaxLength = 10
        Me.TxtObra1.Multiline = True
        Me.TxtObra1.Name = "TxtObra1"
        Me.TxtObra1.ReadOnly = True
        Me.TxtObra1.Size = New System.Drawing.Size(66, 20)
        Me.TxtObra1.TabIndex = 327
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(57, 173)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 326
        Me.Label3.Text = "Recurso Nueva"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(57, 98)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 325
        Me.LabelObra.Text = "Obra"
        '
        'LabelRecursos
        '
        Me.LabelRecursos.AutoSize = True
        Me.LabelRecursos.Location = New System.Drawing.Point(57, 47)
        Me.LabelRecursos.Name = "LabelRecursos"
        Me.LabelRecursos.Size = New System.Drawing.Size(456, 13)
        Me.LabelRecursos.TabIndex = 324
        Me.LabelRecursos.Text = "Cambia Recurso de Actual a Nuevo en los documentos tributarios indicados para la " & _
            "actual obra"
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
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Silver
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox4.TabIndex = 294
        Me.PictureBox4.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(436, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(241, 23)
        Me.Label12.TabIndex = 427
        Me.Label12.Text = "Utilidades de Documentos"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-3, 340)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(739, 31)
        Me.PictureBox1.TabIndex = 428
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(739, 45)
        Me.PictureBox2.TabIndex = 426
        Me.PictureBox2.TabStop = False
        '
        'FormUtilDocumentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 368)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormUtilDocumentos"
        Me.Text = "Utilidades de Documentos"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TxtNombreA1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecursoA1 As System.Windows.Forms.Button
    Friend WithEvents TxtIdRecA1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreN1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreObra1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecursoN1 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaObra1 As System.Windows.Forms.Button
    Friend WithEvents TxtIdRecN1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtObra1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents LabelRecursos As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
