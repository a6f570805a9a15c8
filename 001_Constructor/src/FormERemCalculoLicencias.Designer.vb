<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemCalculoLicencias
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
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtval3 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtnomficha = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCodVar = New System.Windows.Forms.Button()
        Me.TxtCodVar = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtnficha = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(215, 35)
        Me.TxtNombre.Multiline = True
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(328, 20)
        Me.TxtNombre.TabIndex = 532
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.txtval3)
        Me.PanelCabeza.Controls.Add(Me.Button2)
        Me.PanelCabeza.Controls.Add(Me.txtnomficha)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCodVar)
        Me.PanelCabeza.Controls.Add(Me.TxtCodVar)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Controls.Add(Me.txtnficha)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Location = New System.Drawing.Point(3, 79)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(555, 104)
        Me.PanelCabeza.TabIndex = 454
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 546
        Me.Label4.Text = "Dias Resultante"
        '
        'txtval3
        '
        Me.txtval3.Location = New System.Drawing.Point(120, 61)
        Me.txtval3.Multiline = True
        Me.txtval3.Name = "txtval3"
        Me.txtval3.ReadOnly = True
        Me.txtval3.Size = New System.Drawing.Size(108, 20)
        Me.txtval3.TabIndex = 545
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(449, 66)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(79, 20)
        Me.Button2.TabIndex = 455
        Me.Button2.Text = "Calcular"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtnomficha
        '
        Me.txtnomficha.Location = New System.Drawing.Point(215, 6)
        Me.txtnomficha.MaxLength = 10
        Me.txtnomficha.Multiline = True
        Me.txtnomficha.Name = "txtnomficha"
        Me.txtnomficha.ReadOnly = True
        Me.txtnomficha.Size = New System.Drawing.Size(328, 20)
        Me.txtnomficha.TabIndex = 537
        '
        'ButtonAyudaCodVar
        '
        Me.ButtonAyudaCodVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCodVar.Location = New System.Drawing.Point(191, 36)
        Me.ButtonAyudaCodVar.Name = "ButtonAyudaCodVar"
        Me.ButtonAyudaCodVar.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCodVar.TabIndex = 531
        Me.ButtonAyudaCodVar.Text = "?"
        Me.ButtonAyudaCodVar.UseVisualStyleBackColor = True
        '
        'TxtCodVar
        '
        Me.TxtCodVar.Location = New System.Drawing.Point(120, 35)
        Me.TxtCodVar.Multiline = True
        Me.TxtCodVar.Name = "TxtCodVar"
        Me.TxtCodVar.ReadOnly = True
        Me.TxtCodVar.Size = New System.Drawing.Size(65, 20)
        Me.TxtCodVar.TabIndex = 528
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 529
        Me.Label1.Text = "Variable"
        '
        'txtnficha
        '
        Me.txtnficha.Location = New System.Drawing.Point(120, 6)
        Me.txtnficha.MaxLength = 10
        Me.txtnficha.Multiline = True
        Me.txtnficha.Name = "txtnficha"
        Me.txtnficha.ReadOnly = True
        Me.txtnficha.Size = New System.Drawing.Size(89, 20)
        Me.txtnficha.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 9)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 13)
        Me.Label29.TabIndex = 524
        Me.Label29.Text = "NFicha"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(529, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 449
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(570, 29)
        Me.PictureBox3.TabIndex = 453
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 186)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(593, 27)
        Me.PictureBox1.TabIndex = 452
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(371, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(151, 23)
        Me.Label12.TabIndex = 451
        Me.Label12.Text = "CálculoLicencia"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(570, 45)
        Me.PictureBox2.TabIndex = 450
        Me.PictureBox2.TabStop = False
        '
        'FormERemCalculoLicencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 211)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormERemCalculoLicencias"
        Me.Text = "Cálculo Licencia"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents ButtonAyudaCodVar As System.Windows.Forms.Button
    Friend WithEvents TxtCodVar As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtnficha As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtnomficha As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtval3 As System.Windows.Forms.TextBox
End Class
