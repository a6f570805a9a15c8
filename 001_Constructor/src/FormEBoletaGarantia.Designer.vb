<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEBoletaGarantia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEBoletaGarantia))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonAdjuntar = New System.Windows.Forms.Button()
        Me.ComboBancoEmisor = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dateFechaEmision = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dateFechaVencimiento = New System.Windows.Forms.DateTimePicker()
        Me.txtRutBeneficiario = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRazonSocialBeneficiario = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCuenta = New System.Windows.Forms.Button()
        Me.txtNBoleta = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtFolioServiu = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMonto = New System.Windows.Forms.TextBox()
        Me.ComboMoneda = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ComboCResultado = New System.Windows.Forms.ComboBox()
        Me.TxtUF = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(547, 45)
        Me.PictureBox2.TabIndex = 182
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 314)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(547, 17)
        Me.PictureBox1.TabIndex = 183
        Me.PictureBox1.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(512, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 1
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 23)
        Me.Label1.TabIndex = 187
        Me.Label1.Text = "Accion"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.ButtonGrabar)
        Me.Panel1.Controls.Add(Me.ButtonEditar)
        Me.Panel1.Controls.Add(Me.ButtonEliminar)
        Me.Panel1.Controls.Add(Me.ButtonAdjuntar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 45)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(547, 36)
        Me.Panel1.TabIndex = 192
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(445, 6)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(87, 26)
        Me.ButtonGrabar.TabIndex = 4
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditar.Location = New System.Drawing.Point(352, 6)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(87, 26)
        Me.ButtonEditar.TabIndex = 3
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Enabled = False
        Me.ButtonEliminar.Location = New System.Drawing.Point(12, 6)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(87, 26)
        Me.ButtonEliminar.TabIndex = 1
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntar
        '
        Me.ButtonAdjuntar.Enabled = False
        Me.ButtonAdjuntar.Location = New System.Drawing.Point(105, 6)
        Me.ButtonAdjuntar.Name = "ButtonAdjuntar"
        Me.ButtonAdjuntar.Size = New System.Drawing.Size(87, 26)
        Me.ButtonAdjuntar.TabIndex = 2
        Me.ButtonAdjuntar.Text = "Adjuntar"
        Me.ButtonAdjuntar.UseVisualStyleBackColor = True
        '
        'ComboBancoEmisor
        '
        Me.ComboBancoEmisor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBancoEmisor.FormattingEnabled = True
        Me.ComboBancoEmisor.Location = New System.Drawing.Point(105, 176)
        Me.ComboBancoEmisor.Name = "ComboBancoEmisor"
        Me.ComboBancoEmisor.Size = New System.Drawing.Size(417, 21)
        Me.ComboBancoEmisor.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 246
        Me.Label4.Text = "Banco Emisor"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 243
        Me.Label2.Text = "Moneda"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 241
        Me.Label8.Text = "Monto"
        '
        'dateFechaEmision
        '
        Me.dateFechaEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateFechaEmision.Location = New System.Drawing.Point(105, 150)
        Me.dateFechaEmision.Name = "dateFechaEmision"
        Me.dateFechaEmision.Size = New System.Drawing.Size(153, 20)
        Me.dateFechaEmision.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 249
        Me.Label5.Text = "F. Emisión"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(264, 154)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 251
        Me.Label6.Text = "Fecha Cvto."
        '
        'dateFechaVencimiento
        '
        Me.dateFechaVencimiento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateFechaVencimiento.Location = New System.Drawing.Point(335, 150)
        Me.dateFechaVencimiento.Name = "dateFechaVencimiento"
        Me.dateFechaVencimiento.Size = New System.Drawing.Size(187, 20)
        Me.dateFechaVencimiento.TabIndex = 8
        '
        'txtRutBeneficiario
        '
        Me.txtRutBeneficiario.Location = New System.Drawing.Point(105, 203)
        Me.txtRutBeneficiario.Name = "txtRutBeneficiario"
        Me.txtRutBeneficiario.Size = New System.Drawing.Size(153, 20)
        Me.txtRutBeneficiario.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 206)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 253
        Me.Label3.Text = "Rut Beneficiario"
        '
        'txtRazonSocialBeneficiario
        '
        Me.txtRazonSocialBeneficiario.Location = New System.Drawing.Point(284, 203)
        Me.txtRazonSocialBeneficiario.Name = "txtRazonSocialBeneficiario"
        Me.txtRazonSocialBeneficiario.ReadOnly = True
        Me.txtRazonSocialBeneficiario.Size = New System.Drawing.Size(238, 20)
        Me.txtRazonSocialBeneficiario.TabIndex = 11
        '
        'ButtonAyudaCuenta
        '
        Me.ButtonAyudaCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta.Location = New System.Drawing.Point(260, 203)
        Me.ButtonAyudaCuenta.Name = "ButtonAyudaCuenta"
        Me.ButtonAyudaCuenta.Size = New System.Drawing.Size(20, 20)
        Me.ButtonAyudaCuenta.TabIndex = 12
        Me.ButtonAyudaCuenta.Text = "?"
        Me.ButtonAyudaCuenta.UseVisualStyleBackColor = True
        '
        'txtNBoleta
        '
        Me.txtNBoleta.Location = New System.Drawing.Point(105, 229)
        Me.txtNBoleta.Name = "txtNBoleta"
        Me.txtNBoleta.Size = New System.Drawing.Size(153, 20)
        Me.txtNBoleta.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 232)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 257
        Me.Label7.Text = "N° Boleta"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 258)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 259
        Me.Label9.Text = "C. Resultado"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(260, 255)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 21)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "?"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtFolioServiu
        '
        Me.txtFolioServiu.Location = New System.Drawing.Point(105, 281)
        Me.txtFolioServiu.Name = "txtFolioServiu"
        Me.txtFolioServiu.Size = New System.Drawing.Size(153, 20)
        Me.txtFolioServiu.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 284)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 262
        Me.Label10.Text = "Folio"
        '
        'txtMonto
        '
        Me.txtMonto.Location = New System.Drawing.Point(105, 96)
        Me.txtMonto.Name = "txtMonto"
        Me.txtMonto.Size = New System.Drawing.Size(153, 20)
        Me.txtMonto.TabIndex = 5
        '
        'ComboMoneda
        '
        Me.ComboMoneda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMoneda.FormattingEnabled = True
        Me.ComboMoneda.Location = New System.Drawing.Point(105, 122)
        Me.ComboMoneda.Name = "ComboMoneda"
        Me.ComboMoneda.Size = New System.Drawing.Size(153, 21)
        Me.ComboMoneda.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(524, 176)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 21)
        Me.Button1.TabIndex = 266
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboCResultado
        '
        Me.ComboCResultado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCResultado.FormattingEnabled = True
        Me.ComboCResultado.Location = New System.Drawing.Point(105, 255)
        Me.ComboCResultado.Name = "ComboCResultado"
        Me.ComboCResultado.Size = New System.Drawing.Size(153, 21)
        Me.ComboCResultado.TabIndex = 13
        '
        'TxtUF
        '
        Me.TxtUF.Location = New System.Drawing.Point(335, 96)
        Me.TxtUF.Name = "TxtUF"
        Me.TxtUF.Size = New System.Drawing.Size(153, 20)
        Me.TxtUF.TabIndex = 267
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(275, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 268
        Me.Label11.Text = "Monto UF"
        '
        'FormEBoletaGarantia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 331)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtUF)
        Me.Controls.Add(Me.ComboCResultado)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboMoneda)
        Me.Controls.Add(Me.txtMonto)
        Me.Controls.Add(Me.txtFolioServiu)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNBoleta)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ButtonAyudaCuenta)
        Me.Controls.Add(Me.txtRazonSocialBeneficiario)
        Me.Controls.Add(Me.txtRutBeneficiario)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dateFechaVencimiento)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dateFechaEmision)
        Me.Controls.Add(Me.ComboBancoEmisor)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.Name = "FormEBoletaGarantia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Boleta de Garantia"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonAdjuntar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Public WithEvents txtMonto As System.Windows.Forms.TextBox
    Public WithEvents ComboBancoEmisor As System.Windows.Forms.ComboBox
    Public WithEvents dateFechaEmision As System.Windows.Forms.DateTimePicker
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents dateFechaVencimiento As System.Windows.Forms.DateTimePicker
    Public WithEvents txtRutBeneficiario As System.Windows.Forms.TextBox
    Public WithEvents txtRazonSocialBeneficiario As System.Windows.Forms.TextBox
    Public WithEvents ButtonAyudaCuenta As System.Windows.Forms.Button
    Public WithEvents txtNBoleta As System.Windows.Forms.TextBox
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents txtFolioServiu As System.Windows.Forms.TextBox
    Public WithEvents ComboMoneda As System.Windows.Forms.ComboBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents ComboCResultado As System.Windows.Forms.ComboBox
    Public WithEvents TxtUF As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
