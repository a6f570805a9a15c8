<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemContratoEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormERemContratoEdit))
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.TxtValor = New System.Windows.Forms.TextBox
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TxValorC = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.DTPValor = New System.Windows.Forms.DateTimePicker
        Me.txtTipoDato = New System.Windows.Forms.TextBox
        Me.TxtIdContdet = New System.Windows.Forms.TextBox
        Me.TxtIdparametro = New System.Windows.Forms.TextBox
        Me.TxtIdContrato = New System.Windows.Forms.TextBox
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(9, 79)
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.ReadOnly = True
        Me.TxtDescripcion.Size = New System.Drawing.Size(426, 20)
        Me.TxtDescripcion.TabIndex = 446
        '
        'TxtValor
        '
        Me.TxtValor.Location = New System.Drawing.Point(68, 108)
        Me.TxtValor.Multiline = True
        Me.TxtValor.Name = "TxtValor"
        Me.TxtValor.Size = New System.Drawing.Size(312, 20)
        Me.TxtValor.TabIndex = 0
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(259, 50)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 444
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 442
        Me.Label2.Text = "Valor"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(415, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 441
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(347, 47)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 435
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-4, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(449, 29)
        Me.PictureBox3.TabIndex = 440
        Me.PictureBox3.TabStop = False
        '
        'TxValorC
        '
        Me.TxValorC.Location = New System.Drawing.Point(65, 108)
        Me.TxValorC.Multiline = True
        Me.TxValorC.Name = "TxValorC"
        Me.TxValorC.Size = New System.Drawing.Size(91, 20)
        Me.TxValorC.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-4, 146)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(449, 26)
        Me.PictureBox1.TabIndex = 438
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(312, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 23)
        Me.Label12.TabIndex = 437
        Me.Label12.Text = "Edición "
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-4, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(460, 45)
        Me.PictureBox2.TabIndex = 436
        Me.PictureBox2.TabStop = False
        '
        'DTPValor
        '
        Me.DTPValor.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPValor.Location = New System.Drawing.Point(66, 108)
        Me.DTPValor.Name = "DTPValor"
        Me.DTPValor.Size = New System.Drawing.Size(91, 20)
        Me.DTPValor.TabIndex = 0
        '
        'txtTipoDato
        '
        Me.txtTipoDato.Location = New System.Drawing.Point(166, 12)
        Me.txtTipoDato.Name = "txtTipoDato"
        Me.txtTipoDato.Size = New System.Drawing.Size(100, 20)
        Me.txtTipoDato.TabIndex = 564
        Me.txtTipoDato.Visible = False
        '
        'TxtIdContdet
        '
        Me.TxtIdContdet.Location = New System.Drawing.Point(125, 13)
        Me.TxtIdContdet.Name = "TxtIdContdet"
        Me.TxtIdContdet.Size = New System.Drawing.Size(100, 20)
        Me.TxtIdContdet.TabIndex = 565
        Me.TxtIdContdet.Visible = False
        '
        'TxtIdparametro
        '
        Me.TxtIdparametro.Location = New System.Drawing.Point(113, 13)
        Me.TxtIdparametro.Name = "TxtIdparametro"
        Me.TxtIdparametro.Size = New System.Drawing.Size(100, 20)
        Me.TxtIdparametro.TabIndex = 566
        Me.TxtIdparametro.Visible = False
        '
        'TxtIdContrato
        '
        Me.TxtIdContrato.Location = New System.Drawing.Point(91, 13)
        Me.TxtIdContrato.Name = "TxtIdContrato"
        Me.TxtIdContrato.Size = New System.Drawing.Size(100, 20)
        Me.TxtIdContrato.TabIndex = 567
        Me.TxtIdContrato.Visible = False
        '
        'FormERemContratoEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 161)
        Me.Controls.Add(Me.TxtIdContrato)
        Me.Controls.Add(Me.TxtIdparametro)
        Me.Controls.Add(Me.TxtIdContdet)
        Me.Controls.Add(Me.txtTipoDato)
        Me.Controls.Add(Me.DTPValor)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.TxtValor)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxValorC)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormERemContratoEdit"
        Me.Text = "Edición Contrato"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxValorC As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DTPValor As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTipoDato As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdContdet As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdparametro As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdContrato As System.Windows.Forms.TextBox
End Class
