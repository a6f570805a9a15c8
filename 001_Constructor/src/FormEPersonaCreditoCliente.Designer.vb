Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPersonaCreditoCliente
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEPersonaCreditoCliente))
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyudaBanco = New System.Windows.Forms.Button()
        Me.ButtonAyudaOPago = New System.Windows.Forms.Button()
        Me.ButtonAyudaFPago = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtTipoSeguro = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtTipoCliente = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtCrDisponible = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtVendedor = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtDiaVcto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtFormaPago = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtEstadoSeguro = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaEstadoSeguro = New System.Windows.Forms.Button()
        Me.txtLineaCrAsignada = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.buttonVendedor = New System.Windows.Forms.Button()
        Me.ButtonDocPendiente = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtDiasMora = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker()
        Me.idper = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(479, 6)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(24, 23)
        Me.ButtonAyuda.TabIndex = 438
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(493, 42)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(82, 26)
        Me.ButtonGrabar.TabIndex = 420
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-4, 35)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(638, 36)
        Me.PictureBox3.TabIndex = 437
        Me.PictureBox3.TabStop = False
        '
        'ButtonAyudaBanco
        '
        Me.ButtonAyudaBanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBanco.Location = New System.Drawing.Point(295, 140)
        Me.ButtonAyudaBanco.Name = "ButtonAyudaBanco"
        Me.ButtonAyudaBanco.Size = New System.Drawing.Size(24, 19)
        Me.ButtonAyudaBanco.TabIndex = 415
        Me.ButtonAyudaBanco.Text = "?"
        Me.ButtonAyudaBanco.UseVisualStyleBackColor = True
        '
        'ButtonAyudaOPago
        '
        Me.ButtonAyudaOPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaOPago.Location = New System.Drawing.Point(295, 115)
        Me.ButtonAyudaOPago.Name = "ButtonAyudaOPago"
        Me.ButtonAyudaOPago.Size = New System.Drawing.Size(24, 19)
        Me.ButtonAyudaOPago.TabIndex = 413
        Me.ButtonAyudaOPago.Text = "?"
        Me.ButtonAyudaOPago.UseVisualStyleBackColor = True
        '
        'ButtonAyudaFPago
        '
        Me.ButtonAyudaFPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFPago.Location = New System.Drawing.Point(295, 89)
        Me.ButtonAyudaFPago.Name = "ButtonAyudaFPago"
        Me.ButtonAyudaFPago.Size = New System.Drawing.Size(24, 19)
        Me.ButtonAyudaFPago.TabIndex = 407
        Me.ButtonAyudaFPago.Text = "?"
        Me.ButtonAyudaFPago.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(18, 195)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 13)
        Me.Label14.TabIndex = 434
        Me.Label14.Text = "Estado Seguro"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 169)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 435
        Me.Label11.Text = "Fecha Seguro"
        '
        'TxtTipoSeguro
        '
        Me.TxtTipoSeguro.Location = New System.Drawing.Point(148, 140)
        Me.TxtTipoSeguro.MaxLength = 20
        Me.TxtTipoSeguro.Name = "TxtTipoSeguro"
        Me.TxtTipoSeguro.ReadOnly = True
        Me.TxtTipoSeguro.Size = New System.Drawing.Size(141, 20)
        Me.TxtTipoSeguro.TabIndex = 414
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(18, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 432
        Me.Label9.Text = "Seguro"
        '
        'TxtTipoCliente
        '
        Me.TxtTipoCliente.Location = New System.Drawing.Point(148, 114)
        Me.TxtTipoCliente.MaxLength = 40
        Me.TxtTipoCliente.Name = "TxtTipoCliente"
        Me.TxtTipoCliente.ReadOnly = True
        Me.TxtTipoCliente.Size = New System.Drawing.Size(141, 20)
        Me.TxtTipoCliente.TabIndex = 412
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 430
        Me.Label7.Text = "Tipo Cliente"
        '
        'TxtCrDisponible
        '
        Me.TxtCrDisponible.Location = New System.Drawing.Point(468, 193)
        Me.TxtCrDisponible.MaxLength = 30
        Me.TxtCrDisponible.Name = "TxtCrDisponible"
        Me.TxtCrDisponible.ReadOnly = True
        Me.TxtCrDisponible.Size = New System.Drawing.Size(80, 20)
        Me.TxtCrDisponible.TabIndex = 417
        Me.TxtCrDisponible.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(354, 197)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 428
        Me.Label5.Text = "Crédito Disponible"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 220)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 13)
        Me.Label4.TabIndex = 427
        Me.Label4.Text = "Linea de Credito Asignada"
        '
        'TxtVendedor
        '
        Me.TxtVendedor.Location = New System.Drawing.Point(413, 110)
        Me.TxtVendedor.MaxLength = 20
        Me.TxtVendedor.Name = "TxtVendedor"
        Me.TxtVendedor.ReadOnly = True
        Me.TxtVendedor.Size = New System.Drawing.Size(175, 20)
        Me.TxtVendedor.TabIndex = 409
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(354, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 426
        Me.Label3.Text = "Vendedor"
        '
        'TxtDiaVcto
        '
        Me.TxtDiaVcto.Location = New System.Drawing.Point(468, 84)
        Me.TxtDiaVcto.Multiline = True
        Me.TxtDiaVcto.Name = "TxtDiaVcto"
        Me.TxtDiaVcto.ReadOnly = True
        Me.TxtDiaVcto.Size = New System.Drawing.Size(68, 20)
        Me.TxtDiaVcto.TabIndex = 408
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(354, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 425
        Me.Label1.Text = "Dias Vencimiento"
        '
        'TxtFormaPago
        '
        Me.TxtFormaPago.Location = New System.Drawing.Point(148, 88)
        Me.TxtFormaPago.MaxLength = 40
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.ReadOnly = True
        Me.TxtFormaPago.Size = New System.Drawing.Size(141, 20)
        Me.TxtFormaPago.TabIndex = 406
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 424
        Me.Label2.Text = "Forma de Pago"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-4, 269)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(638, 31)
        Me.PictureBox1.TabIndex = 423
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(229, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(138, 23)
        Me.Label12.TabIndex = 422
        Me.Label12.Text = "Datos Clientes"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-4, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(659, 39)
        Me.PictureBox2.TabIndex = 421
        Me.PictureBox2.TabStop = False
        '
        'txtEstadoSeguro
        '
        Me.txtEstadoSeguro.Location = New System.Drawing.Point(148, 192)
        Me.txtEstadoSeguro.MaxLength = 12
        Me.txtEstadoSeguro.Name = "txtEstadoSeguro"
        Me.txtEstadoSeguro.ReadOnly = True
        Me.txtEstadoSeguro.Size = New System.Drawing.Size(141, 20)
        Me.txtEstadoSeguro.TabIndex = 440
        '
        'ButtonAyudaEstadoSeguro
        '
        Me.ButtonAyudaEstadoSeguro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaEstadoSeguro.Location = New System.Drawing.Point(295, 193)
        Me.ButtonAyudaEstadoSeguro.Name = "ButtonAyudaEstadoSeguro"
        Me.ButtonAyudaEstadoSeguro.Size = New System.Drawing.Size(24, 19)
        Me.ButtonAyudaEstadoSeguro.TabIndex = 441
        Me.ButtonAyudaEstadoSeguro.Text = "?"
        Me.ButtonAyudaEstadoSeguro.UseVisualStyleBackColor = True
        '
        'txtLineaCrAsignada
        '
        Me.txtLineaCrAsignada.Location = New System.Drawing.Point(148, 217)
        Me.txtLineaCrAsignada.MaxLength = 12
        Me.txtLineaCrAsignada.Name = "txtLineaCrAsignada"
        Me.txtLineaCrAsignada.Size = New System.Drawing.Size(141, 20)
        Me.txtLineaCrAsignada.TabIndex = 442
        Me.txtLineaCrAsignada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(542, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 13)
        Me.Label15.TabIndex = 443
        Me.Label15.Text = "Dias"
        '
        'buttonVendedor
        '
        Me.buttonVendedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonVendedor.Location = New System.Drawing.Point(595, 111)
        Me.buttonVendedor.Name = "buttonVendedor"
        Me.buttonVendedor.Size = New System.Drawing.Size(24, 19)
        Me.buttonVendedor.TabIndex = 444
        Me.buttonVendedor.Text = "?"
        Me.buttonVendedor.UseVisualStyleBackColor = True
        '
        'ButtonDocPendiente
        '
        Me.ButtonDocPendiente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDocPendiente.Location = New System.Drawing.Point(358, 142)
        Me.ButtonDocPendiente.Name = "ButtonDocPendiente"
        Me.ButtonDocPendiente.Size = New System.Drawing.Size(231, 19)
        Me.ButtonDocPendiente.TabIndex = 445
        Me.ButtonDocPendiente.Text = "Documentos Pendientes"
        Me.ButtonDocPendiente.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(554, 220)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 448
        Me.Label6.Text = "Dias"
        '
        'TxtDiasMora
        '
        Me.TxtDiasMora.Location = New System.Drawing.Point(468, 214)
        Me.TxtDiasMora.Multiline = True
        Me.TxtDiasMora.Name = "TxtDiasMora"
        Me.TxtDiasMora.ReadOnly = True
        Me.TxtDiasMora.Size = New System.Drawing.Size(80, 20)
        Me.TxtDiasMora.TabIndex = 446
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(360, 216)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 13)
        Me.Label16.TabIndex = 447
        Me.Label16.Text = "Dias Mora"
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(148, 166)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(141, 20)
        Me.DTPDesde.TabIndex = 449
        '
        'idper
        '
        Me.idper.Location = New System.Drawing.Point(56, 42)
        Me.idper.MaxLength = 30
        Me.idper.Name = "idper"
        Me.idper.Size = New System.Drawing.Size(13, 20)
        Me.idper.TabIndex = 450
        Me.idper.Visible = False
        '
        'FormEPersonaCreditoCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 296)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtDiasMora)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ButtonDocPendiente)
        Me.Controls.Add(Me.buttonVendedor)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtLineaCrAsignada)
        Me.Controls.Add(Me.ButtonAyudaEstadoSeguro)
        Me.Controls.Add(Me.txtEstadoSeguro)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.ButtonAyudaBanco)
        Me.Controls.Add(Me.ButtonAyudaOPago)
        Me.Controls.Add(Me.ButtonAyudaFPago)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtTipoSeguro)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtTipoCliente)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtCrDisponible)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtVendedor)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtDiaVcto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtFormaPago)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.idper)
        Me.Name = "FormEPersonaCreditoCliente"
        Me.Text = "Datos Clientes"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyudaBanco As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaOPago As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaFPago As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtTipoSeguro As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtTipoCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCrDisponible As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtVendedor As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtDiaVcto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtFormaPago As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtEstadoSeguro As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaEstadoSeguro As System.Windows.Forms.Button
    Friend WithEvents txtLineaCrAsignada As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents buttonVendedor As System.Windows.Forms.Button
    Friend WithEvents ButtonDocPendiente As Windows.Forms.Button
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents TxtDiasMora As Windows.Forms.TextBox
    Friend WithEvents Label16 As Windows.Forms.Label
    Friend WithEvents DTPDesde As Windows.Forms.DateTimePicker
    Friend WithEvents idper As Windows.Forms.TextBox
End Class
