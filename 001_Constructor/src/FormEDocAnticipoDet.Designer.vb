<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEDocAnticipoDet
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEDocAnticipoDet))
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.TxtMonto = New System.Windows.Forms.TextBox
    Me.TxtTotalDoc = New System.Windows.Forms.TextBox
    Me.Label13 = New System.Windows.Forms.Label
    Me.Label14 = New System.Windows.Forms.Label
    Me.TxtIdAnticipo = New System.Windows.Forms.TextBox
    Me.TxtIdAnticipoDet = New System.Windows.Forms.TextBox
    Me.ButtonAyudaNroDoc = New System.Windows.Forms.Button
    Me.Label24 = New System.Windows.Forms.Label
    Me.ComboTipoDoc = New System.Windows.Forms.ComboBox
    Me.TxtNroDoc = New System.Windows.Forms.TextBox
    Me.Label23 = New System.Windows.Forms.Label
    Me.TxtIdCabeza = New System.Windows.Forms.TextBox
    Me.ButtonAyudaPersona = New System.Windows.Forms.Button
    Me.TxtNombre = New System.Windows.Forms.TextBox
    Me.TxtRut = New System.Windows.Forms.TextBox
    Me.Label6 = New System.Windows.Forms.Label
    Me.TxtIdPer = New System.Windows.Forms.TextBox
    Me.Label12 = New System.Windows.Forms.Label
    Me.ButtonGrabar = New System.Windows.Forms.Button
    Me.PictureBox3 = New System.Windows.Forms.PictureBox
    Me.PictureBox2 = New System.Windows.Forms.PictureBox
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.ButtonAyuda = New System.Windows.Forms.Button
    Me.Panel1.SuspendLayout()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel1.Controls.Add(Me.TxtMonto)
    Me.Panel1.Controls.Add(Me.TxtTotalDoc)
    Me.Panel1.Controls.Add(Me.Label13)
    Me.Panel1.Controls.Add(Me.Label14)
    Me.Panel1.Controls.Add(Me.TxtIdAnticipo)
    Me.Panel1.Controls.Add(Me.TxtIdAnticipoDet)
    Me.Panel1.Controls.Add(Me.ButtonAyudaNroDoc)
    Me.Panel1.Controls.Add(Me.Label24)
    Me.Panel1.Controls.Add(Me.ComboTipoDoc)
    Me.Panel1.Controls.Add(Me.TxtNroDoc)
    Me.Panel1.Controls.Add(Me.Label23)
    Me.Panel1.Controls.Add(Me.TxtIdCabeza)
    Me.Panel1.Controls.Add(Me.ButtonAyudaPersona)
    Me.Panel1.Controls.Add(Me.TxtNombre)
    Me.Panel1.Controls.Add(Me.TxtRut)
    Me.Panel1.Controls.Add(Me.Label6)
    Me.Panel1.Controls.Add(Me.TxtIdPer)
    Me.Panel1.Location = New System.Drawing.Point(4, 75)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(581, 170)
    Me.Panel1.TabIndex = 264
    '
    'TxtMonto
    '
    Me.TxtMonto.Location = New System.Drawing.Point(95, 126)
    Me.TxtMonto.MaxLength = 15
    Me.TxtMonto.Name = "TxtMonto"
    Me.TxtMonto.Size = New System.Drawing.Size(106, 20)
    Me.TxtMonto.TabIndex = 251
    Me.TxtMonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TxtTotalDoc
    '
    Me.TxtTotalDoc.Location = New System.Drawing.Point(95, 99)
    Me.TxtTotalDoc.MaxLength = 15
    Me.TxtTotalDoc.Name = "TxtTotalDoc"
    Me.TxtTotalDoc.ReadOnly = True
    Me.TxtTotalDoc.Size = New System.Drawing.Size(106, 20)
    Me.TxtTotalDoc.TabIndex = 248
    Me.TxtTotalDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Location = New System.Drawing.Point(24, 102)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(60, 13)
    Me.Label13.TabIndex = 249
    Me.Label13.Text = "Total Doct."
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Location = New System.Drawing.Point(24, 129)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(37, 13)
    Me.Label14.TabIndex = 250
    Me.Label14.Text = "Monto"
    '
    'TxtIdAnticipo
    '
    Me.TxtIdAnticipo.Enabled = False
    Me.TxtIdAnticipo.Location = New System.Drawing.Point(513, 16)
    Me.TxtIdAnticipo.MaxLength = 15
    Me.TxtIdAnticipo.Name = "TxtIdAnticipo"
    Me.TxtIdAnticipo.ReadOnly = True
    Me.TxtIdAnticipo.Size = New System.Drawing.Size(45, 20)
    Me.TxtIdAnticipo.TabIndex = 222
    Me.TxtIdAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.TxtIdAnticipo.Visible = False
    '
    'TxtIdAnticipoDet
    '
    Me.TxtIdAnticipoDet.Enabled = False
    Me.TxtIdAnticipoDet.Location = New System.Drawing.Point(493, 16)
    Me.TxtIdAnticipoDet.MaxLength = 15
    Me.TxtIdAnticipoDet.Name = "TxtIdAnticipoDet"
    Me.TxtIdAnticipoDet.ReadOnly = True
    Me.TxtIdAnticipoDet.Size = New System.Drawing.Size(45, 20)
    Me.TxtIdAnticipoDet.TabIndex = 221
    Me.TxtIdAnticipoDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.TxtIdAnticipoDet.Visible = False
    '
    'ButtonAyudaNroDoc
    '
    Me.ButtonAyudaNroDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ButtonAyudaNroDoc.Location = New System.Drawing.Point(191, 73)
    Me.ButtonAyudaNroDoc.Name = "ButtonAyudaNroDoc"
    Me.ButtonAyudaNroDoc.Size = New System.Drawing.Size(18, 19)
    Me.ButtonAyudaNroDoc.TabIndex = 158
    Me.ButtonAyudaNroDoc.Text = "?"
    Me.ButtonAyudaNroDoc.UseVisualStyleBackColor = True
    '
    'Label24
    '
    Me.Label24.AutoSize = True
    Me.Label24.Location = New System.Drawing.Point(24, 48)
    Me.Label24.Name = "Label24"
    Me.Label24.Size = New System.Drawing.Size(57, 13)
    Me.Label24.TabIndex = 157
    Me.Label24.Text = "Tipo Doct."
    '
    'ComboTipoDoc
    '
    Me.ComboTipoDoc.FormattingEnabled = True
    Me.ComboTipoDoc.Location = New System.Drawing.Point(95, 43)
    Me.ComboTipoDoc.Name = "ComboTipoDoc"
    Me.ComboTipoDoc.Size = New System.Drawing.Size(114, 21)
    Me.ComboTipoDoc.TabIndex = 154
    '
    'TxtNroDoc
    '
    Me.TxtNroDoc.Location = New System.Drawing.Point(95, 73)
    Me.TxtNroDoc.MaxLength = 15
    Me.TxtNroDoc.Name = "TxtNroDoc"
    Me.TxtNroDoc.ReadOnly = True
    Me.TxtNroDoc.Size = New System.Drawing.Size(91, 20)
    Me.TxtNroDoc.TabIndex = 155
    Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label23
    '
    Me.Label23.AutoSize = True
    Me.Label23.Location = New System.Drawing.Point(24, 76)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(45, 13)
    Me.Label23.TabIndex = 156
    Me.Label23.Text = "NºDoct."
    '
    'TxtIdCabeza
    '
    Me.TxtIdCabeza.Location = New System.Drawing.Point(87, 73)
    Me.TxtIdCabeza.MaxLength = 15
    Me.TxtIdCabeza.Name = "TxtIdCabeza"
    Me.TxtIdCabeza.ReadOnly = True
    Me.TxtIdCabeza.Size = New System.Drawing.Size(57, 20)
    Me.TxtIdCabeza.TabIndex = 159
    Me.TxtIdCabeza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.TxtIdCabeza.Visible = False
    '
    'ButtonAyudaPersona
    '
    Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ButtonAyudaPersona.Location = New System.Drawing.Point(197, 15)
    Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
    Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
    Me.ButtonAyudaPersona.TabIndex = 134
    Me.ButtonAyudaPersona.Text = "?"
    Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
    '
    'TxtNombre
    '
    Me.TxtNombre.Location = New System.Drawing.Point(221, 16)
    Me.TxtNombre.MaxLength = 100
    Me.TxtNombre.Name = "TxtNombre"
    Me.TxtNombre.ReadOnly = True
    Me.TxtNombre.Size = New System.Drawing.Size(228, 20)
    Me.TxtNombre.TabIndex = 137
    '
    'TxtRut
    '
    Me.TxtRut.Location = New System.Drawing.Point(95, 16)
    Me.TxtRut.MaxLength = 15
    Me.TxtRut.Name = "TxtRut"
    Me.TxtRut.Size = New System.Drawing.Size(96, 20)
    Me.TxtRut.TabIndex = 133
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(24, 19)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(49, 13)
    Me.Label6.TabIndex = 135
    Me.Label6.Text = "Prov.Rut"
    '
    'TxtIdPer
    '
    Me.TxtIdPer.Location = New System.Drawing.Point(86, 16)
    Me.TxtIdPer.Name = "TxtIdPer"
    Me.TxtIdPer.ReadOnly = True
    Me.TxtIdPer.Size = New System.Drawing.Size(57, 20)
    Me.TxtIdPer.TabIndex = 136
    Me.TxtIdPer.Visible = False
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
    Me.Label12.Location = New System.Drawing.Point(283, 9)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(247, 23)
    Me.Label12.TabIndex = 262
    Me.Label12.Text = "Anticipo Proveedor Edición"
    '
    'ButtonGrabar
    '
    Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
    Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ButtonGrabar.Location = New System.Drawing.Point(456, 47)
    Me.ButtonGrabar.Name = "ButtonGrabar"
    Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
    Me.ButtonGrabar.TabIndex = 259
    Me.ButtonGrabar.Text = "Grabar"
    Me.ButtonGrabar.UseVisualStyleBackColor = True
    '
    'PictureBox3
    '
    Me.PictureBox3.BackColor = System.Drawing.Color.Silver
    Me.PictureBox3.Location = New System.Drawing.Point(-1, 45)
    Me.PictureBox3.Name = "PictureBox3"
    Me.PictureBox3.Size = New System.Drawing.Size(594, 29)
    Me.PictureBox3.TabIndex = 263
    Me.PictureBox3.TabStop = False
    '
    'PictureBox2
    '
    Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(594, 45)
    Me.PictureBox2.TabIndex = 261
    Me.PictureBox2.TabStop = False
    '
    'PictureBox1
    '
    Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.PictureBox1.Location = New System.Drawing.Point(-1, 251)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(619, 45)
    Me.PictureBox1.TabIndex = 260
    Me.PictureBox1.TabStop = False
    '
    'ButtonAyuda
    '
    Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
    Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
    Me.ButtonAyuda.Location = New System.Drawing.Point(544, 9)
    Me.ButtonAyuda.Name = "ButtonAyuda"
    Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
    Me.ButtonAyuda.TabIndex = 404
    Me.ButtonAyuda.Text = "?"
    Me.ButtonAyuda.UseVisualStyleBackColor = False
    '
    'FormEDocAnticipoDet
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(586, 293)
    Me.Controls.Add(Me.ButtonAyuda)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.ButtonGrabar)
    Me.Controls.Add(Me.PictureBox3)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.PictureBox2)
    Me.Controls.Add(Me.PictureBox1)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FormEDocAnticipoDet"
    Me.Text = "Anticipo Proveedor"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
  Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents ButtonAyudaPersona As System.Windows.Forms.Button
  Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
  Friend WithEvents TxtRut As System.Windows.Forms.TextBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
  Friend WithEvents TxtIdAnticipoDet As System.Windows.Forms.TextBox
  Friend WithEvents ButtonAyudaNroDoc As System.Windows.Forms.Button
  Friend WithEvents Label24 As System.Windows.Forms.Label
  Friend WithEvents ComboTipoDoc As System.Windows.Forms.ComboBox
  Friend WithEvents TxtNroDoc As System.Windows.Forms.TextBox
  Friend WithEvents Label23 As System.Windows.Forms.Label
  Friend WithEvents TxtIdCabeza As System.Windows.Forms.TextBox
  Friend WithEvents TxtMonto As System.Windows.Forms.TextBox
  Friend WithEvents TxtTotalDoc As System.Windows.Forms.TextBox
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents TxtIdAnticipo As System.Windows.Forms.TextBox
  Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
End Class
