<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraOCEditMaq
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormECompraOCEditMaq))
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TxtIdOCabeza = New System.Windows.Forms.TextBox
        Me.TxtIdODetalle = New System.Windows.Forms.TextBox
        Me.ComboPeriodoFac = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboCColacion = New System.Windows.Forms.ComboBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.ComboCAlojamiento = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.ComboCMovilizacion = New System.Windows.Forms.ComboBox
        Me.ComboCFlete = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.ComboCCombustible = New System.Windows.Forms.ComboBox
        Me.ComboTipoMinimo = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtCantMinimo = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(423, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 413
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TxtIdOCabeza)
        Me.Panel1.Controls.Add(Me.TxtIdODetalle)
        Me.Panel1.Controls.Add(Me.ComboPeriodoFac)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ComboCColacion)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.ComboCAlojamiento)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.ComboCMovilizacion)
        Me.Panel1.Controls.Add(Me.ComboCFlete)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.ComboCCombustible)
        Me.Panel1.Controls.Add(Me.ComboTipoMinimo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtCantMinimo)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Location = New System.Drawing.Point(3, 72)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(465, 147)
        Me.Panel1.TabIndex = 410
        '
        'TxtIdOCabeza
        '
        Me.TxtIdOCabeza.Enabled = False
        Me.TxtIdOCabeza.Location = New System.Drawing.Point(407, 18)
        Me.TxtIdOCabeza.MaxLength = 100
        Me.TxtIdOCabeza.Name = "TxtIdOCabeza"
        Me.TxtIdOCabeza.ReadOnly = True
        Me.TxtIdOCabeza.Size = New System.Drawing.Size(51, 20)
        Me.TxtIdOCabeza.TabIndex = 261
        Me.TxtIdOCabeza.Visible = False
        '
        'TxtIdODetalle
        '
        Me.TxtIdODetalle.Enabled = False
        Me.TxtIdODetalle.Location = New System.Drawing.Point(407, 3)
        Me.TxtIdODetalle.MaxLength = 100
        Me.TxtIdODetalle.Name = "TxtIdODetalle"
        Me.TxtIdODetalle.ReadOnly = True
        Me.TxtIdODetalle.Size = New System.Drawing.Size(51, 20)
        Me.TxtIdODetalle.TabIndex = 260
        Me.TxtIdODetalle.Visible = False
        '
        'ComboPeriodoFac
        '
        Me.ComboPeriodoFac.FormattingEnabled = True
        Me.ComboPeriodoFac.Location = New System.Drawing.Point(112, 41)
        Me.ComboPeriodoFac.Name = "ComboPeriodoFac"
        Me.ComboPeriodoFac.Size = New System.Drawing.Size(100, 21)
        Me.ComboPeriodoFac.TabIndex = 259
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 258
        Me.Label1.Text = "Periodo Facturación"
        '
        'ComboCColacion
        '
        Me.ComboCColacion.FormattingEnabled = True
        Me.ComboCColacion.Location = New System.Drawing.Point(305, 93)
        Me.ComboCColacion.Name = "ComboCColacion"
        Me.ComboCColacion.Size = New System.Drawing.Size(84, 21)
        Me.ComboCColacion.TabIndex = 257
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(217, 96)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(79, 13)
        Me.Label50.TabIndex = 256
        Me.Label50.Text = "Incl.Colaciones"
        '
        'ComboCAlojamiento
        '
        Me.ComboCAlojamiento.FormattingEnabled = True
        Me.ComboCAlojamiento.Location = New System.Drawing.Point(305, 68)
        Me.ComboCAlojamiento.Name = "ComboCAlojamiento"
        Me.ComboCAlojamiento.Size = New System.Drawing.Size(84, 21)
        Me.ComboCAlojamiento.TabIndex = 255
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(217, 71)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(84, 13)
        Me.Label49.TabIndex = 254
        Me.Label49.Text = "Incl. Alojamiento"
        '
        'ComboCMovilizacion
        '
        Me.ComboCMovilizacion.FormattingEnabled = True
        Me.ComboCMovilizacion.Location = New System.Drawing.Point(112, 93)
        Me.ComboCMovilizacion.Name = "ComboCMovilizacion"
        Me.ComboCMovilizacion.Size = New System.Drawing.Size(100, 21)
        Me.ComboCMovilizacion.TabIndex = 253
        '
        'ComboCFlete
        '
        Me.ComboCFlete.FormattingEnabled = True
        Me.ComboCFlete.Location = New System.Drawing.Point(305, 41)
        Me.ComboCFlete.Name = "ComboCFlete"
        Me.ComboCFlete.Size = New System.Drawing.Size(84, 21)
        Me.ComboCFlete.TabIndex = 252
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(217, 44)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(67, 13)
        Me.Label48.TabIndex = 251
        Me.Label48.Text = "Incluye Flete"
        '
        'ComboCCombustible
        '
        Me.ComboCCombustible.FormattingEnabled = True
        Me.ComboCCombustible.Location = New System.Drawing.Point(112, 68)
        Me.ComboCCombustible.Name = "ComboCCombustible"
        Me.ComboCCombustible.Size = New System.Drawing.Size(100, 21)
        Me.ComboCCombustible.TabIndex = 250
        '
        'ComboTipoMinimo
        '
        Me.ComboTipoMinimo.FormattingEnabled = True
        Me.ComboTipoMinimo.Location = New System.Drawing.Point(112, 15)
        Me.ComboTipoMinimo.Name = "ComboTipoMinimo"
        Me.ComboTipoMinimo.Size = New System.Drawing.Size(100, 21)
        Me.ComboTipoMinimo.TabIndex = 249
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(220, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 248
        Me.Label3.Text = "Cant Mínimo"
        '
        'TxtCantMinimo
        '
        Me.TxtCantMinimo.Location = New System.Drawing.Point(305, 15)
        Me.TxtCantMinimo.MaxLength = 100
        Me.TxtCantMinimo.Name = "TxtCantMinimo"
        Me.TxtCantMinimo.Size = New System.Drawing.Size(84, 20)
        Me.TxtCantMinimo.TabIndex = 247
        Me.TxtCantMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 72)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(101, 13)
        Me.Label44.TabIndex = 246
        Me.Label44.Text = "Incluye Combustible"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(8, 18)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 13)
        Me.Label46.TabIndex = 245
        Me.Label46.Text = "Tipo Mínimo"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(10, 96)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(99, 13)
        Me.Label47.TabIndex = 244
        Me.Label47.Text = "Incl.Movil.Operador"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(12, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(396, 23)
        Me.Label12.TabIndex = 408
        Me.Label12.Text = "Datos Orden de Compra Maquinaria Edición"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(380, 43)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 405
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 42)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(504, 29)
        Me.PictureBox3.TabIndex = 409
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-2, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(504, 45)
        Me.PictureBox2.TabIndex = 407
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-2, 497)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(619, 45)
        Me.PictureBox1.TabIndex = 406
        Me.PictureBox1.TabStop = False
        '
        'FormECompraOCEditMaq
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 227)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "FormECompraOCEditMaq"
        Me.Text = "Datos OC Maquinaria"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboPeriodoFac As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboCColacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents ComboCAlojamiento As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ComboCMovilizacion As System.Windows.Forms.ComboBox
    Friend WithEvents ComboCFlete As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents ComboCCombustible As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTipoMinimo As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCantMinimo As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TxtIdODetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdOCabeza As System.Windows.Forms.TextBox
End Class
