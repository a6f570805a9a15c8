<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERecUnidades
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormERecUnidades))
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ButtonAyudaUnidad = New System.Windows.Forms.Button
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtFactor = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonReparaFactor = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.LblRecurso = New System.Windows.Forms.Label
        Me.LblUnidad = New System.Windows.Forms.Label
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(348, 47)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 3
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(509, 29)
        Me.PictureBox3.TabIndex = 171
        Me.PictureBox3.TabStop = False
        '
        'ButtonAyudaUnidad
        '
        Me.ButtonAyudaUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidad.Location = New System.Drawing.Point(273, 138)
        Me.ButtonAyudaUnidad.Name = "ButtonAyudaUnidad"
        Me.ButtonAyudaUnidad.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidad.TabIndex = 0
        Me.ButtonAyudaUnidad.Text = "?"
        Me.ButtonAyudaUnidad.UseVisualStyleBackColor = True
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(158, 190)
        Me.TxtPrecio.MaxLength = 20
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(109, 20)
        Me.TxtPrecio.TabIndex = 2
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPrecio.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 194)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 161
        Me.Label3.Text = "Precio"
        Me.Label3.Visible = False
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(158, 164)
        Me.TxtFactor.Multiline = True
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.Size = New System.Drawing.Size(109, 20)
        Me.TxtFactor.TabIndex = 1
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 160
        Me.Label1.Text = "Factor"
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(158, 138)
        Me.TxtUniEmbalaje.MaxLength = 20
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.ReadOnly = True
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(109, 20)
        Me.TxtUniEmbalaje.TabIndex = 140
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "Unidad de Embalaje"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 259)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(509, 45)
        Me.PictureBox1.TabIndex = 158
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(163, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(280, 23)
        Me.Label12.TabIndex = 157
        Me.Label12.Text = "Unidades de Embalaje Edición"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(509, 45)
        Me.PictureBox2.TabIndex = 156
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 218)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(465, 13)
        Me.Label4.TabIndex = 161
        Me.Label4.Text = "NOTA :  (Factor es valor que multiplicado por la Unidad da como resultado la Unid" & _
            "ad de embalaje"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(72, 235)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(340, 13)
        Me.Label5.TabIndex = 172
        Me.Label5.Text = "(ejemplo Unidad= Lts.  Unidad Embalaje= Tambor 200 lts. Factor= 200)"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(463, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonReparaFactor
        '
        Me.ButtonReparaFactor.Location = New System.Drawing.Point(340, 184)
        Me.ButtonReparaFactor.Name = "ButtonReparaFactor"
        Me.ButtonReparaFactor.Size = New System.Drawing.Size(98, 23)
        Me.ButtonReparaFactor.TabIndex = 408
        Me.ButtonReparaFactor.Text = "Repara Factor"
        Me.ButtonReparaFactor.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(273, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(165, 13)
        Me.Label6.TabIndex = 409
        Me.Label6.Text = "Para cambiar Factor utilice boton:"
        '
        'LblRecurso
        '
        Me.LblRecurso.AutoSize = True
        Me.LblRecurso.Location = New System.Drawing.Point(12, 76)
        Me.LblRecurso.Name = "LblRecurso"
        Me.LblRecurso.Size = New System.Drawing.Size(102, 13)
        Me.LblRecurso.TabIndex = 410
        Me.LblRecurso.Text = "Unidad de Embalaje"
        '
        'LblUnidad
        '
        Me.LblUnidad.AutoSize = True
        Me.LblUnidad.Location = New System.Drawing.Point(12, 98)
        Me.LblUnidad.Name = "LblUnidad"
        Me.LblUnidad.Size = New System.Drawing.Size(102, 13)
        Me.LblUnidad.TabIndex = 411
        Me.LblUnidad.Text = "Unidad de Embalaje"
        '
        'FormERecUnidades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 283)
        Me.Controls.Add(Me.LblUnidad)
        Me.Controls.Add(Me.LblRecurso)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonReparaFactor)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.ButtonAyudaUnidad)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtFactor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtUniEmbalaje)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormERecUnidades"
        Me.Text = "Unidades de Embalaje"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyudaUnidad As System.Windows.Forms.Button
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonReparaFactor As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblRecurso As System.Windows.Forms.Label
    Friend WithEvents LblUnidad As System.Windows.Forms.Label
End Class
