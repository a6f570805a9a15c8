<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDTEOpciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDTEOpciones))
        Me.TabControlOpc = New System.Windows.Forms.TabControl()
        Me.TPGeneral = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Chk_ssl = New System.Windows.Forms.CheckBox()
        Me.txtpuertoentrante = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtPOPEntrante = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtpuertosaliente = New System.Windows.Forms.TextBox()
        Me.TxtClaveSaliente = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TxtSMTPSaliente = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtCorreoSaliente = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TPCertificado = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn_subircert = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtclavecertificado = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtfilecertificado = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtemision = New System.Windows.Forms.TextBox()
        Me.txtvencimiento = New System.Windows.Forms.TextBox()
        Me.TabControlOpc.SuspendLayout()
        Me.TPGeneral.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TPCertificado.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControlOpc
        '
        Me.TabControlOpc.Controls.Add(Me.TPGeneral)
        Me.TabControlOpc.Controls.Add(Me.TPCertificado)
        Me.TabControlOpc.Location = New System.Drawing.Point(9, 78)
        Me.TabControlOpc.Name = "TabControlOpc"
        Me.TabControlOpc.SelectedIndex = 0
        Me.TabControlOpc.Size = New System.Drawing.Size(612, 292)
        Me.TabControlOpc.TabIndex = 0
        '
        'TPGeneral
        '
        Me.TPGeneral.Controls.Add(Me.Panel1)
        Me.TPGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TPGeneral.Name = "TPGeneral"
        Me.TPGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TPGeneral.Size = New System.Drawing.Size(604, 266)
        Me.TPGeneral.TabIndex = 0
        Me.TPGeneral.Text = "General"
        Me.TPGeneral.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Chk_ssl)
        Me.Panel1.Controls.Add(Me.txtpuertoentrante)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TxtPOPEntrante)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label82)
        Me.Panel1.Controls.Add(Me.txtpuertosaliente)
        Me.Panel1.Controls.Add(Me.TxtClaveSaliente)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.TxtSMTPSaliente)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.TxtCorreoSaliente)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(588, 253)
        Me.Panel1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(35, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "TLS/SSL"
        '
        'Chk_ssl
        '
        Me.Chk_ssl.AutoSize = True
        Me.Chk_ssl.Location = New System.Drawing.Point(140, 148)
        Me.Chk_ssl.Name = "Chk_ssl"
        Me.Chk_ssl.Size = New System.Drawing.Size(15, 14)
        Me.Chk_ssl.TabIndex = 43
        Me.Chk_ssl.UseVisualStyleBackColor = True
        '
        'txtpuertoentrante
        '
        Me.txtpuertoentrante.Location = New System.Drawing.Point(409, 114)
        Me.txtpuertoentrante.MaxLength = 50
        Me.txtpuertoentrante.Name = "txtpuertoentrante"
        Me.txtpuertoentrante.Size = New System.Drawing.Size(52, 20)
        Me.txtpuertoentrante.TabIndex = 42
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(362, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Puerto "
        '
        'TxtPOPEntrante
        '
        Me.TxtPOPEntrante.Location = New System.Drawing.Point(140, 114)
        Me.TxtPOPEntrante.MaxLength = 50
        Me.TxtPOPEntrante.Name = "TxtPOPEntrante"
        Me.TxtPOPEntrante.Size = New System.Drawing.Size(212, 20)
        Me.TxtPOPEntrante.TabIndex = 34
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(36, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 13)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Servidor Entrante"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(303, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Datos para Recepcion e Intercambio de Informacion"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(362, 82)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(41, 13)
        Me.Label82.TabIndex = 23
        Me.Label82.Text = "Puerto "
        '
        'txtpuertosaliente
        '
        Me.txtpuertosaliente.Location = New System.Drawing.Point(409, 79)
        Me.txtpuertosaliente.MaxLength = 50
        Me.txtpuertosaliente.Name = "txtpuertosaliente"
        Me.txtpuertosaliente.Size = New System.Drawing.Size(52, 20)
        Me.txtpuertosaliente.TabIndex = 22
        '
        'TxtClaveSaliente
        '
        Me.TxtClaveSaliente.Location = New System.Drawing.Point(140, 177)
        Me.TxtClaveSaliente.MaxLength = 50
        Me.TxtClaveSaliente.Name = "TxtClaveSaliente"
        Me.TxtClaveSaliente.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtClaveSaliente.Size = New System.Drawing.Size(212, 20)
        Me.TxtClaveSaliente.TabIndex = 4
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(36, 180)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(37, 13)
        Me.Label43.TabIndex = 20
        Me.Label43.Text = "Clave "
        '
        'TxtSMTPSaliente
        '
        Me.TxtSMTPSaliente.Location = New System.Drawing.Point(140, 79)
        Me.TxtSMTPSaliente.MaxLength = 50
        Me.TxtSMTPSaliente.Name = "TxtSMTPSaliente"
        Me.TxtSMTPSaliente.Size = New System.Drawing.Size(212, 20)
        Me.TxtSMTPSaliente.TabIndex = 3
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(35, 82)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(87, 13)
        Me.Label42.TabIndex = 18
        Me.Label42.Text = "Servidor Saliente"
        '
        'TxtCorreoSaliente
        '
        Me.TxtCorreoSaliente.Location = New System.Drawing.Point(140, 43)
        Me.TxtCorreoSaliente.MaxLength = 50
        Me.TxtCorreoSaliente.Name = "TxtCorreoSaliente"
        Me.TxtCorreoSaliente.Size = New System.Drawing.Size(321, 20)
        Me.TxtCorreoSaliente.TabIndex = 2
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(36, 46)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(38, 13)
        Me.Label41.TabIndex = 16
        Me.Label41.Text = "Correo"
        '
        'TPCertificado
        '
        Me.TPCertificado.Controls.Add(Me.Panel2)
        Me.TPCertificado.Location = New System.Drawing.Point(4, 22)
        Me.TPCertificado.Name = "TPCertificado"
        Me.TPCertificado.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCertificado.Size = New System.Drawing.Size(604, 266)
        Me.TPCertificado.TabIndex = 1
        Me.TPCertificado.Text = "Certificado"
        Me.TPCertificado.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtvencimiento)
        Me.Panel2.Controls.Add(Me.txtemision)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.btn_subircert)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txtclavecertificado)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txtfilecertificado)
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(592, 254)
        Me.Panel2.TabIndex = 12
        '
        'btn_subircert
        '
        Me.btn_subircert.Location = New System.Drawing.Point(417, 55)
        Me.btn_subircert.Name = "btn_subircert"
        Me.btn_subircert.Size = New System.Drawing.Size(51, 20)
        Me.btn_subircert.TabIndex = 406
        Me.btn_subircert.Text = "Subir"
        Me.btn_subircert.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(36, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Clave Certificado"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "Certificado Digital"
        '
        'txtclavecertificado
        '
        Me.txtclavecertificado.Location = New System.Drawing.Point(136, 90)
        Me.txtclavecertificado.Name = "txtclavecertificado"
        Me.txtclavecertificado.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtclavecertificado.Size = New System.Drawing.Size(143, 20)
        Me.txtclavecertificado.TabIndex = 68
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(163, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Datos de Certificado Digital"
        '
        'txtfilecertificado
        '
        Me.txtfilecertificado.Location = New System.Drawing.Point(136, 55)
        Me.txtfilecertificado.Name = "txtfilecertificado"
        Me.txtfilecertificado.ReadOnly = True
        Me.txtfilecertificado.Size = New System.Drawing.Size(275, 20)
        Me.txtfilecertificado.TabIndex = 10
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(10, 11)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 229
        Me.LblAccion.Text = "Accion"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(525, 43)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 26)
        Me.ButtonGrabar.TabIndex = 10
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(455, 46)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 9
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 39)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(666, 34)
        Me.PictureBox3.TabIndex = 227
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 375)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(630, 28)
        Me.PictureBox1.TabIndex = 226
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(419, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(176, 23)
        Me.Label12.TabIndex = 223
        Me.Label12.Text = "Configuracion DTE"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(630, 39)
        Me.PictureBox2.TabIndex = 222
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(601, 8)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 405
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(36, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 407
        Me.Label6.Text = "Emision"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 205)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 408
        Me.Label7.Text = "Vencimiento"
        '
        'txtemision
        '
        Me.txtemision.Location = New System.Drawing.Point(136, 173)
        Me.txtemision.Name = "txtemision"
        Me.txtemision.ReadOnly = True
        Me.txtemision.Size = New System.Drawing.Size(143, 20)
        Me.txtemision.TabIndex = 409
        '
        'txtvencimiento
        '
        Me.txtvencimiento.Location = New System.Drawing.Point(136, 202)
        Me.txtvencimiento.Name = "txtvencimiento"
        Me.txtvencimiento.ReadOnly = True
        Me.txtvencimiento.Size = New System.Drawing.Size(143, 20)
        Me.txtvencimiento.TabIndex = 410
        '
        'FormDTEOpciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 403)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TabControlOpc)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDTEOpciones"
        Me.Text = "Configuracion DTE"
        Me.TabControlOpc.ResumeLayout(False)
        Me.TPGeneral.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TPCertificado.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControlOpc As System.Windows.Forms.TabControl
    Friend WithEvents TPGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TPCertificado As System.Windows.Forms.TabPage
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtfilecertificado As System.Windows.Forms.TextBox
    Friend WithEvents TxtSMTPSaliente As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TxtCorreoSaliente As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TxtClaveSaliente As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents txtpuertosaliente As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Chk_ssl As System.Windows.Forms.CheckBox
    Friend WithEvents txtpuertoentrante As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtPOPEntrante As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_subircert As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtclavecertificado As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtvencimiento As System.Windows.Forms.TextBox
    Friend WithEvents txtemision As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
