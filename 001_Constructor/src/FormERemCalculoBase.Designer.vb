<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemCalculoBase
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
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtval3 = New System.Windows.Forms.TextBox
        Me.txtval1 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtval2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtNombre2 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCodVar1 = New System.Windows.Forms.Button
        Me.TxtCodVar2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtnomficha = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.ButtonAyudaCodVar = New System.Windows.Forms.Button
        Me.TxtCodVar = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtnficha = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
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
        Me.PanelCabeza.Controls.Add(Me.txtval1)
        Me.PanelCabeza.Controls.Add(Me.Button2)
        Me.PanelCabeza.Controls.Add(Me.txtval2)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre2)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCodVar1)
        Me.PanelCabeza.Controls.Add(Me.TxtCodVar2)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.txtnomficha)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCodVar)
        Me.PanelCabeza.Controls.Add(Me.TxtCodVar)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Controls.Add(Me.txtnficha)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Location = New System.Drawing.Point(2, 76)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(555, 152)
        Me.PanelCabeza.TabIndex = 454
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(321, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 546
        Me.Label4.Text = "Liquido Resultante"
        '
        'txtval3
        '
        Me.txtval3.Location = New System.Drawing.Point(435, 90)
        Me.txtval3.Multiline = True
        Me.txtval3.Name = "txtval3"
        Me.txtval3.ReadOnly = True
        Me.txtval3.Size = New System.Drawing.Size(108, 20)
        Me.txtval3.TabIndex = 545
        '
        'txtval1
        '
        Me.txtval1.Location = New System.Drawing.Point(120, 94)
        Me.txtval1.Multiline = True
        Me.txtval1.Name = "txtval1"
        Me.txtval1.Size = New System.Drawing.Size(89, 20)
        Me.txtval1.TabIndex = 544
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(215, 94)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(79, 20)
        Me.Button2.TabIndex = 455
        Me.Button2.Text = "Calcular"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtval2
        '
        Me.txtval2.Location = New System.Drawing.Point(436, 120)
        Me.txtval2.Multiline = True
        Me.txtval2.Name = "txtval2"
        Me.txtval2.ReadOnly = True
        Me.txtval2.Size = New System.Drawing.Size(107, 20)
        Me.txtval2.TabIndex = 543
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(321, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 13)
        Me.Label2.TabIndex = 542
        Me.Label2.Text = "Imponible Resultante"
        '
        'TxtNombre2
        '
        Me.TxtNombre2.Location = New System.Drawing.Point(215, 61)
        Me.TxtNombre2.Multiline = True
        Me.TxtNombre2.Name = "TxtNombre2"
        Me.TxtNombre2.ReadOnly = True
        Me.TxtNombre2.Size = New System.Drawing.Size(328, 20)
        Me.TxtNombre2.TabIndex = 541
        '
        'ButtonAyudaCodVar1
        '
        Me.ButtonAyudaCodVar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCodVar1.Location = New System.Drawing.Point(191, 64)
        Me.ButtonAyudaCodVar1.Name = "ButtonAyudaCodVar1"
        Me.ButtonAyudaCodVar1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCodVar1.TabIndex = 540
        Me.ButtonAyudaCodVar1.Text = "?"
        Me.ButtonAyudaCodVar1.UseVisualStyleBackColor = True
        '
        'TxtCodVar2
        '
        Me.TxtCodVar2.Location = New System.Drawing.Point(120, 64)
        Me.TxtCodVar2.Multiline = True
        Me.TxtCodVar2.Name = "TxtCodVar2"
        Me.TxtCodVar2.ReadOnly = True
        Me.TxtCodVar2.Size = New System.Drawing.Size(65, 20)
        Me.TxtCodVar2.TabIndex = 539
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 538
        Me.Label3.Text = "Imponible a Calcular"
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
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 97)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 13)
        Me.Label21.TabIndex = 534
        Me.Label21.Text = "Valor Liquido "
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
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 529
        Me.Label1.Text = "Liquido a Pagar"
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
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(483, 48)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 448
        Me.ButtonImprimir.Text = "Salir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(570, 29)
        Me.PictureBox3.TabIndex = 453
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(2, 234)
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
        Me.Label12.Location = New System.Drawing.Point(225, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(298, 23)
        Me.Label12.TabIndex = 451
        Me.Label12.Text = "Cálculo Imponible desde Líquido"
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
        'FormERemCalculoBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 258)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormERemCalculoBase"
        Me.Text = "Cálculo Imponible desde Líquido"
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
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtnomficha As System.Windows.Forms.TextBox
    Friend WithEvents txtval1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtval2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCodVar1 As System.Windows.Forms.Button
    Friend WithEvents TxtCodVar2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtval3 As System.Windows.Forms.TextBox
End Class
