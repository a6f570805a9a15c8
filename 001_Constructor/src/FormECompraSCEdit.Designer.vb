<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraSCEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormECompraSCEdit))
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButtonAyudaUniEmbalaje = New System.Windows.Forms.Button
        Me.ButtonAyudaRecurso1 = New System.Windows.Forms.Button
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button
        Me.TxtIdSCotDetalle = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtFactor = New System.Windows.Forms.TextBox
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonAyudaRecurso2 = New System.Windows.Forms.Button
        Me.TxtIdSDetalle = New System.Windows.Forms.TextBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(260, 119)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(196, 13)
        Me.Label10.TabIndex = 243
        Me.Label10.Text = "Ayuda desde Recursos del Presupuesto"
        Me.Label10.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(260, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(172, 13)
        Me.Label6.TabIndex = 242
        Me.Label6.Text = "Ayuda desde maestro de Recursos"
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(124, 208)
        Me.TxtUniEmbalaje.MaxLength = 20
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.ReadOnly = True
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(105, 20)
        Me.TxtUniEmbalaje.TabIndex = 238
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 241
        Me.Label2.Text = "Unidad Embalaje"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(123, 169)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtUnidad.TabIndex = 239
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 240
        Me.Label5.Text = "Unidad"
        '
        'ButtonAyudaUniEmbalaje
        '
        Me.ButtonAyudaUniEmbalaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUniEmbalaje.Location = New System.Drawing.Point(235, 209)
        Me.ButtonAyudaUniEmbalaje.Name = "ButtonAyudaUniEmbalaje"
        Me.ButtonAyudaUniEmbalaje.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUniEmbalaje.TabIndex = 218
        Me.ButtonAyudaUniEmbalaje.Text = "?"
        Me.ButtonAyudaUniEmbalaje.UseVisualStyleBackColor = True
        '
        'ButtonAyudaRecurso1
        '
        Me.ButtonAyudaRecurso1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso1.Location = New System.Drawing.Point(237, 116)
        Me.ButtonAyudaRecurso1.Name = "ButtonAyudaRecurso1"
        Me.ButtonAyudaRecurso1.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso1.TabIndex = 217
        Me.ButtonAyudaRecurso1.Text = "?"
        Me.ButtonAyudaRecurso1.UseVisualStyleBackColor = True
        Me.ButtonAyudaRecurso1.Visible = False
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(237, 97)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso.TabIndex = 216
        Me.ButtonAyudaRecurso.Text = "? "
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        '
        'TxtIdSCotDetalle
        '
        Me.TxtIdSCotDetalle.Location = New System.Drawing.Point(123, 75)
        Me.TxtIdSCotDetalle.Name = "TxtIdSCotDetalle"
        Me.TxtIdSCotDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSCotDetalle.TabIndex = 236
        Me.TxtIdSCotDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSCotDetalle.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(120, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(282, 23)
        Me.Label12.TabIndex = 235
        Me.Label12.Text = "Solicitud de Cotizacion Edición"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(124, 260)
        Me.TxtNotas.MaxLength = 60
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(322, 20)
        Me.TxtNotas.TabIndex = 221
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 263)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 232
        Me.Label8.Text = "Notas"
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(334, 231)
        Me.TxtFactor.MaxLength = 15
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.Size = New System.Drawing.Size(89, 20)
        Me.TxtFactor.TabIndex = 220
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtFactor.Visible = False
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(124, 234)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 219
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 238)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 231
        Me.Label7.Text = "Cantidad"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(123, 143)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(322, 20)
        Me.TxtNombre.TabIndex = 225
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 230
        Me.Label3.Text = "Nombre"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(123, 96)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec.TabIndex = 215
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 228
        Me.Label1.Text = "Codigo Recurso"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(357, 45)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 224
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(474, 29)
        Me.PictureBox3.TabIndex = 237
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(474, 45)
        Me.PictureBox2.TabIndex = 234
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 286)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(474, 45)
        Me.PictureBox1.TabIndex = 227
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(260, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 13)
        Me.Label4.TabIndex = 245
        Me.Label4.Text = "Ayuda desde Solicitud de Recursos"
        Me.Label4.Visible = False
        '
        'ButtonAyudaRecurso2
        '
        Me.ButtonAyudaRecurso2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso2.Location = New System.Drawing.Point(237, 75)
        Me.ButtonAyudaRecurso2.Name = "ButtonAyudaRecurso2"
        Me.ButtonAyudaRecurso2.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso2.TabIndex = 244
        Me.ButtonAyudaRecurso2.Text = "?"
        Me.ButtonAyudaRecurso2.UseVisualStyleBackColor = True
        Me.ButtonAyudaRecurso2.Visible = False
        '
        'TxtIdSDetalle
        '
        Me.TxtIdSDetalle.Location = New System.Drawing.Point(123, 117)
        Me.TxtIdSDetalle.Name = "TxtIdSDetalle"
        Me.TxtIdSDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSDetalle.TabIndex = 246
        Me.TxtIdSDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSDetalle.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(425, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormECompraSCEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(469, 330)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtIdSDetalle)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonAyudaRecurso2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtUniEmbalaje)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonAyudaUniEmbalaje)
        Me.Controls.Add(Me.ButtonAyudaRecurso1)
        Me.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtIdSCotDetalle)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtFactor)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormECompraSCEdit"
        Me.Text = "Solicitud de Cotizacion"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaUniEmbalaje As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaRecurso1 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaRecurso As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdSCotDetalle As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaRecurso2 As System.Windows.Forms.Button
    Friend WithEvents TxtIdSDetalle As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
End Class
