<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUtilBodega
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormUtilBodega))
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TxtNombre1 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaRecurso1 = New System.Windows.Forms.Button()
        Me.TxtIdRec1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ButtonAyudaObra1 = New System.Windows.Forms.Button()
        Me.TxtNombreObra1 = New System.Windows.Forms.TextBox()
        Me.TxtObra1 = New System.Windows.Forms.TextBox()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonGrabar1 = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboTipo2 = New System.Windows.Forms.ComboBox()
        Me.TxtNombreA2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaRecursoA2 = New System.Windows.Forms.Button()
        Me.TxtIdRecA2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtNombreN2 = New System.Windows.Forms.TextBox()
        Me.TxtNombreObra2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaRecursoN2 = New System.Windows.Forms.Button()
        Me.ButtonAyudaObra2 = New System.Windows.Forms.Button()
        Me.TxtIdRecN2 = New System.Windows.Forms.TextBox()
        Me.TxtObra2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelObraRecursos = New System.Windows.Forms.Label()
        Me.LabelRecursos = New System.Windows.Forms.Label()
        Me.ButtonGrabar2 = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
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
        Me.ButtonAyuda.Location = New System.Drawing.Point(690, 7)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 420
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(-2, 39)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(726, 302)
        Me.TabControl1.TabIndex = 419
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TxtNombre1)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaRecurso1)
        Me.TabPage1.Controls.Add(Me.TxtIdRec1)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaObra1)
        Me.TabPage1.Controls.Add(Me.TxtNombreObra1)
        Me.TabPage1.Controls.Add(Me.TxtObra1)
        Me.TabPage1.Controls.Add(Me.LabelObra)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.ButtonGrabar1)
        Me.TabPage1.Controls.Add(Me.PictureBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(718, 276)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Correccion de Precios"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TxtNombre1
        '
        Me.TxtNombre1.Location = New System.Drawing.Point(274, 128)
        Me.TxtNombre1.MaxLength = 10
        Me.TxtNombre1.Multiline = True
        Me.TxtNombre1.Name = "TxtNombre1"
        Me.TxtNombre1.ReadOnly = True
        Me.TxtNombre1.Size = New System.Drawing.Size(319, 20)
        Me.TxtNombre1.TabIndex = 320
        '
        'ButtonAyudaRecurso1
        '
        Me.ButtonAyudaRecurso1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso1.Location = New System.Drawing.Point(250, 128)
        Me.ButtonAyudaRecurso1.Name = "ButtonAyudaRecurso1"
        Me.ButtonAyudaRecurso1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecurso1.TabIndex = 319
        Me.ButtonAyudaRecurso1.Text = "?"
        Me.ButtonAyudaRecurso1.UseVisualStyleBackColor = True
        '
        'TxtIdRec1
        '
        Me.TxtIdRec1.Location = New System.Drawing.Point(182, 128)
        Me.TxtIdRec1.MaxLength = 10
        Me.TxtIdRec1.Multiline = True
        Me.TxtIdRec1.Name = "TxtIdRec1"
        Me.TxtIdRec1.ReadOnly = True
        Me.TxtIdRec1.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdRec1.TabIndex = 318
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(42, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 317
        Me.Label8.Text = "Recurso Actual"
        '
        'ButtonAyudaObra1
        '
        Me.ButtonAyudaObra1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra1.Location = New System.Drawing.Point(250, 92)
        Me.ButtonAyudaObra1.Name = "ButtonAyudaObra1"
        Me.ButtonAyudaObra1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra1.TabIndex = 309
        Me.ButtonAyudaObra1.Text = "?"
        Me.ButtonAyudaObra1.UseVisualStyleBackColor = True
        '
        'TxtNombreObra1
        '
        Me.TxtNombreObra1.Location = New System.Drawing.Point(274, 91)
        Me.TxtNombreObra1.MaxLength = 10
        Me.TxtNombreObra1.Multiline = True
        Me.TxtNombreObra1.Name = "TxtNombreObra1"
        Me.TxtNombreObra1.ReadOnly = True
        Me.TxtNombreObra1.Size = New System.Drawing.Size(319, 20)
        Me.TxtNombreObra1.TabIndex = 307
        '
        'TxtObra1
        '
        Me.TxtObra1.Location = New System.Drawing.Point(182, 91)
        Me.TxtObra1.MaxLength = 10
        Me.TxtObra1.Multiline = True
        Me.TxtObra1.Name = "TxtObra1"
        Me.TxtObra1.ReadOnly = True
        Me.TxtObra1.Size = New System.Drawing.Size(61, 20)
        Me.TxtObra1.TabIndex = 304
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(42, 94)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 302
        Me.LabelObra.Text = "Obra"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(577, 13)
        Me.Label4.TabIndex = 301
        Me.Label4.Text = "Corrige precio de movimientos de bodega segun precio promedio de compras para uno " & _
            "o todos los Recursos de una obra"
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
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.ComboTipo2)
        Me.TabPage2.Controls.Add(Me.TxtNombreA2)
        Me.TabPage2.Controls.Add(Me.ButtonAyudaRecursoA2)
        Me.TabPage2.Controls.Add(Me.TxtIdRecA2)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.TxtNombreN2)
        Me.TabPage2.Controls.Add(Me.TxtNombreObra2)
        Me.TabPage2.Controls.Add(Me.ButtonAyudaRecursoN2)
        Me.TabPage2.Controls.Add(Me.ButtonAyudaObra2)
        Me.TabPage2.Controls.Add(Me.TxtIdRecN2)
        Me.TabPage2.Controls.Add(Me.TxtObra2)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.LabelObraRecursos)
        Me.TabPage2.Controls.Add(Me.LabelRecursos)
        Me.TabPage2.Controls.Add(Me.ButtonGrabar2)
        Me.TabPage2.Controls.Add(Me.PictureBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(718, 276)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Cambio de Recursos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(45, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 323
        Me.Label5.Text = "Tipo Movimiento"
        '
        'ComboTipo2
        '
        Me.ComboTipo2.FormattingEnabled = True
        Me.ComboTipo2.Location = New System.Drawing.Point(185, 191)
        Me.ComboTipo2.Name = "ComboTipo2"
        Me.ComboTipo2.Size = New System.Drawing.Size(182, 21)
        Me.ComboTipo2.TabIndex = 322
        '
        'TxtNombreA2
        '
        Me.TxtNombreA2.Location = New System.Drawing.Point(281, 139)
        Me.TxtNombreA2.MaxLength = 10
        Me.TxtNombreA2.Multiline = True
        Me.TxtNombreA2.Name = "TxtNombreA2"
        Me.TxtNombreA2.ReadOnly = True
        Me.TxtNombreA2.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombreA2.TabIndex = 321
        '
        'ButtonAyudaRecursoA2
        '
        Me.ButtonAyudaRecursoA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecursoA2.Location = New System.Drawing.Point(257, 139)
        Me.ButtonAyudaRecursoA2.Name = "ButtonAyudaRecursoA2"
        Me.ButtonAyudaRecursoA2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecursoA2.TabIndex = 320
        Me.ButtonAyudaRecursoA2.Text = "?"
        Me.ButtonAyudaRecursoA2.UseVisualStyleBackColor = True
        '
        'TxtIdRecA2
        '
        Me.TxtIdRecA2.Location = New System.Drawing.Point(185, 139)
        Me.TxtIdRecA2.MaxLength = 10
        Me.TxtIdRecA2.Multiline = True
        Me.TxtIdRecA2.Name = "TxtIdRecA2"
        Me.TxtIdRecA2.ReadOnly = True
        Me.TxtIdRecA2.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecA2.TabIndex = 319
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 318
        Me.Label2.Text = "Recurso Actual"
        '
        'TxtNombreN2
        '
        Me.TxtNombreN2.Location = New System.Drawing.Point(281, 165)
        Me.TxtNombreN2.MaxLength = 10
        Me.TxtNombreN2.Multiline = True
        Me.TxtNombreN2.Name = "TxtNombreN2"
        Me.TxtNombreN2.ReadOnly = True
        Me.TxtNombreN2.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombreN2.TabIndex = 317
        '
        'TxtNombreObra2
        '
        Me.TxtNombreObra2.Location = New System.Drawing.Point(281, 90)
        Me.TxtNombreObra2.MaxLength = 10
        Me.TxtNombreObra2.Multiline = True
        Me.TxtNombreObra2.Name = "TxtNombreObra2"
        Me.TxtNombreObra2.ReadOnly = True
        Me.TxtNombreObra2.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombreObra2.TabIndex = 316
        '
        'ButtonAyudaRecursoN2
        '
        Me.ButtonAyudaRecursoN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecursoN2.Location = New System.Drawing.Point(257, 165)
        Me.ButtonAyudaRecursoN2.Name = "ButtonAyudaRecursoN2"
        Me.ButtonAyudaRecursoN2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecursoN2.TabIndex = 315
        Me.ButtonAyudaRecursoN2.Text = "?"
        Me.ButtonAyudaRecursoN2.UseVisualStyleBackColor = True
        '
        'ButtonAyudaObra2
        '
        Me.ButtonAyudaObra2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra2.Location = New System.Drawing.Point(257, 90)
        Me.ButtonAyudaObra2.Name = "ButtonAyudaObra2"
        Me.ButtonAyudaObra2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra2.TabIndex = 314
        Me.ButtonAyudaObra2.Text = "?"
        Me.ButtonAyudaObra2.UseVisualStyleBackColor = True
        '
        'TxtIdRecN2
        '
        Me.TxtIdRecN2.Location = New System.Drawing.Point(185, 165)
        Me.TxtIdRecN2.MaxLength = 10
        Me.TxtIdRecN2.Multiline = True
        Me.TxtIdRecN2.Name = "TxtIdRecN2"
        Me.TxtIdRecN2.ReadOnly = True
        Me.TxtIdRecN2.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecN2.TabIndex = 313
        '
        'TxtObra2
        '
        Me.TxtObra2.Location = New System.Drawing.Point(185, 90)
        Me.TxtObra2.MaxLength = 10
        Me.TxtObra2.Multiline = True
        Me.TxtObra2.Name = "TxtObra2"
        Me.TxtObra2.ReadOnly = True
        Me.TxtObra2.Size = New System.Drawing.Size(66, 20)
        Me.TxtObra2.TabIndex = 312
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 311
        Me.Label3.Text = "Recurso Nueva"
        '
        'LabelObraRecursos
        '
        Me.LabelObraRecursos.AutoSize = True
        Me.LabelObraRecursos.Location = New System.Drawing.Point(45, 93)
        Me.LabelObraRecursos.Name = "LabelObraRecursos"
        Me.LabelObraRecursos.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraRecursos.TabIndex = 310
        Me.LabelObraRecursos.Text = "Obra"
        '
        'LabelRecursos
        '
        Me.LabelRecursos.AutoSize = True
        Me.LabelRecursos.Location = New System.Drawing.Point(45, 42)
        Me.LabelRecursos.Name = "LabelRecursos"
        Me.LabelRecursos.Size = New System.Drawing.Size(408, 13)
        Me.LabelRecursos.TabIndex = 309
        Me.LabelRecursos.Text = "Cambia Recurso de Actual a Nuevo en los movimientos indicados para la actual obra"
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
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(479, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(198, 23)
        Me.Label12.TabIndex = 417
        Me.Label12.Text = "Utilidades de Bodega"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-5, 339)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(739, 31)
        Me.PictureBox1.TabIndex = 418
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(739, 45)
        Me.PictureBox2.TabIndex = 416
        Me.PictureBox2.TabStop = False
        '
        'FormUtilBodega
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 368)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormUtilBodega"
        Me.Text = "Utilidades de Bodega"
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
    Friend WithEvents ButtonAyudaObra1 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtObra1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TxtNombreN2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreObra2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecursoN2 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaObra2 As System.Windows.Forms.Button
    Friend WithEvents TxtIdRecN2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtObra2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelObraRecursos As System.Windows.Forms.Label
    Friend WithEvents LabelRecursos As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNombreA2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecursoA2 As System.Windows.Forms.Button
    Friend WithEvents TxtIdRecA2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboTipo2 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNombre1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecurso1 As System.Windows.Forms.Button
    Friend WithEvents TxtIdRec1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
