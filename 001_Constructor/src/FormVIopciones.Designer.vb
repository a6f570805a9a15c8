<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIopciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVIopciones))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TabControlOpc = New System.Windows.Forms.TabControl()
        Me.TPRecursos = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ComboRecCta = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtRecNiv5 = New System.Windows.Forms.TextBox()
        Me.TxtRecNiv4 = New System.Windows.Forms.TextBox()
        Me.TxtRecNiv3 = New System.Windows.Forms.TextBox()
        Me.TxtRecNiv2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboRecNiv = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtRecNiv1 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlOpc.SuspendLayout()
        Me.TPRecursos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-2, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(679, 45)
        Me.PictureBox2.TabIndex = 223
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 40)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(679, 40)
        Me.PictureBox3.TabIndex = 228
        Me.PictureBox3.TabStop = False
        '
        'TabControlOpc
        '
        Me.TabControlOpc.Controls.Add(Me.TPRecursos)
        Me.TabControlOpc.Location = New System.Drawing.Point(13, 79)
        Me.TabControlOpc.Name = "TabControlOpc"
        Me.TabControlOpc.SelectedIndex = 0
        Me.TabControlOpc.Size = New System.Drawing.Size(638, 396)
        Me.TabControlOpc.TabIndex = 229
        '
        'TPRecursos
        '
        Me.TPRecursos.Controls.Add(Me.Panel2)
        Me.TPRecursos.Location = New System.Drawing.Point(4, 22)
        Me.TPRecursos.Name = "TPRecursos"
        Me.TPRecursos.Padding = New System.Windows.Forms.Padding(3)
        Me.TPRecursos.Size = New System.Drawing.Size(630, 370)
        Me.TPRecursos.TabIndex = 1
        Me.TPRecursos.Text = "Recursos"
        Me.TPRecursos.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ComboRecCta)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.TxtRecNiv5)
        Me.Panel2.Controls.Add(Me.TxtRecNiv4)
        Me.Panel2.Controls.Add(Me.TxtRecNiv3)
        Me.Panel2.Controls.Add(Me.TxtRecNiv2)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.ComboRecNiv)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TxtRecNiv1)
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(618, 358)
        Me.Panel2.TabIndex = 12
        '
        'ComboRecCta
        '
        Me.ComboRecCta.FormattingEnabled = True
        Me.ComboRecCta.Location = New System.Drawing.Point(311, 223)
        Me.ComboRecCta.Name = "ComboRecCta"
        Me.ComboRecCta.Size = New System.Drawing.Size(47, 21)
        Me.ComboRecCta.TabIndex = 15
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(111, 226)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(194, 13)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "Nivel de validacion de Cuenta Contable"
        '
        'TxtRecNiv5
        '
        Me.TxtRecNiv5.Location = New System.Drawing.Point(189, 172)
        Me.TxtRecNiv5.Name = "TxtRecNiv5"
        Me.TxtRecNiv5.Size = New System.Drawing.Size(54, 20)
        Me.TxtRecNiv5.TabIndex = 14
        Me.TxtRecNiv5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRecNiv4
        '
        Me.TxtRecNiv4.Location = New System.Drawing.Point(189, 146)
        Me.TxtRecNiv4.Name = "TxtRecNiv4"
        Me.TxtRecNiv4.Size = New System.Drawing.Size(54, 20)
        Me.TxtRecNiv4.TabIndex = 13
        Me.TxtRecNiv4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRecNiv3
        '
        Me.TxtRecNiv3.Location = New System.Drawing.Point(189, 120)
        Me.TxtRecNiv3.Name = "TxtRecNiv3"
        Me.TxtRecNiv3.Size = New System.Drawing.Size(54, 20)
        Me.TxtRecNiv3.TabIndex = 12
        Me.TxtRecNiv3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRecNiv2
        '
        Me.TxtRecNiv2.Location = New System.Drawing.Point(189, 94)
        Me.TxtRecNiv2.Name = "TxtRecNiv2"
        Me.TxtRecNiv2.Size = New System.Drawing.Size(54, 20)
        Me.TxtRecNiv2.TabIndex = 11
        Me.TxtRecNiv2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(36, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Cantidad de digitos Nivel 5"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Cantidad de digitos Nivel 4"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(36, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Cantidad de digitos Nivel 3"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(36, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Cantidad de digitos Nivel 2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Cantidad de digitos Nivel 1"
        '
        'ComboRecNiv
        '
        Me.ComboRecNiv.FormattingEnabled = True
        Me.ComboRecNiv.Location = New System.Drawing.Point(259, 31)
        Me.ComboRecNiv.Name = "ComboRecNiv"
        Me.ComboRecNiv.Size = New System.Drawing.Size(47, 21)
        Me.ComboRecNiv.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(207, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Cantidad de niveles de Clases de Recurso"
        '
        'TxtRecNiv1
        '
        Me.TxtRecNiv1.Location = New System.Drawing.Point(189, 69)
        Me.TxtRecNiv1.Name = "TxtRecNiv1"
        Me.TxtRecNiv1.Size = New System.Drawing.Size(54, 20)
        Me.TxtRecNiv1.TabIndex = 10
        Me.TxtRecNiv1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(631, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 408
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(20, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 407
        Me.LblAccion.Text = "Accion"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(445, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(165, 23)
        Me.Label12.TabIndex = 406
        Me.Label12.Text = "Opciones Edicion"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(558, 47)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 26)
        Me.ButtonGrabar.TabIndex = 410
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(462, 50)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 409
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'FormVIopciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 534)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TabControlOpc)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormVIopciones"
        Me.Text = "Opciones"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlOpc.ResumeLayout(False)
        Me.TPRecursos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControlOpc As System.Windows.Forms.TabControl
    Friend WithEvents TPRecursos As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboRecCta As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtRecNiv5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRecNiv4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRecNiv3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRecNiv2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboRecNiv As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtRecNiv1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
End Class
