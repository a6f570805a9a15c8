<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEContTraspasaCFlujo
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtTotalDebe = New System.Windows.Forms.TextBox()
        Me.TxtCResultado = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtTotalHaber = New System.Windows.Forms.TextBox()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtMovto = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtGlosa = New System.Windows.Forms.TextBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtHaber = New System.Windows.Forms.TextBox()
        Me.TxtDebe = New System.Windows.Forms.TextBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdMovtoDetCR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdMovtoDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Glosa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtSumaDebe = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtSumaHaber = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonBorrar = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TxtIdMovtoDet = New System.Windows.Forms.TextBox()
        Me.TxtIdMovto = New System.Windows.Forms.TextBox()
        Me.LblAviso = New System.Windows.Forms.Label()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(377, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(230, 23)
        Me.Label1.TabIndex = 357
        Me.Label1.Text = "Distribuir C.Flujo Efectivo"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 498)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(616, 32)
        Me.PictureBox4.TabIndex = 356
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(616, 45)
        Me.PictureBox2.TabIndex = 353
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(616, 31)
        Me.PictureBox3.TabIndex = 358
        Me.PictureBox3.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtTotalDebe)
        Me.Panel1.Controls.Add(Me.TxtCResultado)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.TxtTotalHaber)
        Me.Panel1.Controls.Add(Me.TxtCuenta)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TxtMovto)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(12, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(596, 64)
        Me.Panel1.TabIndex = 359
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(482, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 395
        Me.Label7.Text = "Haber"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(367, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 394
        Me.Label6.Text = "Debe"
        '
        'TxtTotalDebe
        '
        Me.TxtTotalDebe.Location = New System.Drawing.Point(406, 6)
        Me.TxtTotalDebe.MaxLength = 15
        Me.TxtTotalDebe.Name = "TxtTotalDebe"
        Me.TxtTotalDebe.ReadOnly = True
        Me.TxtTotalDebe.Size = New System.Drawing.Size(54, 20)
        Me.TxtTotalDebe.TabIndex = 2
        Me.TxtTotalDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(268, 35)
        Me.TxtCResultado.MaxLength = 10
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(89, 20)
        Me.TxtCResultado.TabIndex = 5
        Me.TxtCResultado.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(197, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 392
        Me.Label12.Text = "C.Resultado"
        '
        'TxtTotalHaber
        '
        Me.TxtTotalHaber.Location = New System.Drawing.Point(524, 6)
        Me.TxtTotalHaber.MaxLength = 15
        Me.TxtTotalHaber.Name = "TxtTotalHaber"
        Me.TxtTotalHaber.ReadOnly = True
        Me.TxtTotalHaber.Size = New System.Drawing.Size(56, 20)
        Me.TxtTotalHaber.TabIndex = 3
        Me.TxtTotalHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(95, 35)
        Me.TxtCuenta.MaxLength = 10
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.ReadOnly = True
        Me.TxtCuenta.Size = New System.Drawing.Size(89, 20)
        Me.TxtCuenta.TabIndex = 4
        Me.TxtCuenta.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 13)
        Me.Label9.TabIndex = 390
        Me.Label9.Text = "Cuenta Contable"
        '
        'TxtMovto
        '
        Me.TxtMovto.Location = New System.Drawing.Point(94, 6)
        Me.TxtMovto.MaxLength = 20
        Me.TxtMovto.Name = "TxtMovto"
        Me.TxtMovto.ReadOnly = True
        Me.TxtMovto.Size = New System.Drawing.Size(263, 20)
        Me.TxtMovto.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 388
        Me.Label11.Text = "Tipo Movimiento"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.TreeView1)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.TxtGlosa)
        Me.Panel2.Controls.Add(Me.ButtonGrabar)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TxtHaber)
        Me.Panel2.Controls.Add(Me.TxtDebe)
        Me.Panel2.Location = New System.Drawing.Point(12, 152)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(596, 105)
        Me.Panel2.TabIndex = 360
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(3, 3)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(354, 95)
        Me.TreeView1.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(367, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 398
        Me.Label10.Text = "Glosa"
        '
        'TxtGlosa
        '
        Me.TxtGlosa.Location = New System.Drawing.Point(367, 27)
        Me.TxtGlosa.MaxLength = 100
        Me.TxtGlosa.Name = "TxtGlosa"
        Me.TxtGlosa.Size = New System.Drawing.Size(213, 20)
        Me.TxtGlosa.TabIndex = 7
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(503, 63)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(77, 23)
        Me.ButtonGrabar.TabIndex = 10
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(440, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 396
        Me.Label13.Text = "Haber"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(368, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 393
        Me.Label3.Text = "Debe"
        '
        'TxtHaber
        '
        Me.TxtHaber.Location = New System.Drawing.Point(443, 66)
        Me.TxtHaber.MaxLength = 30
        Me.TxtHaber.Name = "TxtHaber"
        Me.TxtHaber.Size = New System.Drawing.Size(54, 20)
        Me.TxtHaber.TabIndex = 9
        Me.TxtHaber.TabStop = False
        Me.TxtHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDebe
        '
        Me.TxtDebe.Location = New System.Drawing.Point(367, 66)
        Me.TxtDebe.MaxLength = 30
        Me.TxtDebe.Name = "TxtDebe"
        Me.TxtDebe.Size = New System.Drawing.Size(54, 20)
        Me.TxtDebe.TabIndex = 8
        Me.TxtDebe.TabStop = False
        Me.TxtDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdMovtoDetCR, Me.IdMovtoDet, Me.CResultado, Me.Glosa, Me.Debe, Me.Haber})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 263)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 14
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(490, 174)
        Me.DGVBuscar.TabIndex = 11
        '
        'IdMovtoDetCR
        '
        Me.IdMovtoDetCR.DataPropertyName = "IdMovtoDetCR"
        Me.IdMovtoDetCR.HeaderText = "IdMovtoDetCR"
        Me.IdMovtoDetCR.Name = "IdMovtoDetCR"
        Me.IdMovtoDetCR.ReadOnly = True
        Me.IdMovtoDetCR.Visible = False
        '
        'IdMovtoDet
        '
        Me.IdMovtoDet.DataPropertyName = "IdMovtoDet"
        Me.IdMovtoDet.HeaderText = "IdMovtoDet"
        Me.IdMovtoDet.Name = "IdMovtoDet"
        Me.IdMovtoDet.ReadOnly = True
        Me.IdMovtoDet.Visible = False
        '
        'CResultado
        '
        Me.CResultado.DataPropertyName = "CResultado"
        Me.CResultado.HeaderText = "CResultado"
        Me.CResultado.Name = "CResultado"
        Me.CResultado.ReadOnly = True
        Me.CResultado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Glosa
        '
        Me.Glosa.DataPropertyName = "Glosa"
        Me.Glosa.HeaderText = "Glosa"
        Me.Glosa.Name = "Glosa"
        Me.Glosa.ReadOnly = True
        Me.Glosa.Width = 150
        '
        'Debe
        '
        Me.Debe.DataPropertyName = "Debe"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        Me.Debe.DefaultCellStyle = DataGridViewCellStyle6
        Me.Debe.HeaderText = "Debe"
        Me.Debe.Name = "Debe"
        Me.Debe.ReadOnly = True
        Me.Debe.Width = 80
        '
        'Haber
        '
        Me.Haber.DataPropertyName = "Haber"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        Me.Haber.DefaultCellStyle = DataGridViewCellStyle7
        Me.Haber.HeaderText = "Haber"
        Me.Haber.Name = "Haber"
        Me.Haber.ReadOnly = True
        Me.Haber.Width = 80
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(229, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 391
        Me.Label8.Text = "Debe"
        '
        'TxtSumaDebe
        '
        Me.TxtSumaDebe.Location = New System.Drawing.Point(268, 6)
        Me.TxtSumaDebe.MaxLength = 30
        Me.TxtSumaDebe.Name = "TxtSumaDebe"
        Me.TxtSumaDebe.ReadOnly = True
        Me.TxtSumaDebe.Size = New System.Drawing.Size(89, 20)
        Me.TxtSumaDebe.TabIndex = 13
        Me.TxtSumaDebe.TabStop = False
        Me.TxtSumaDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 389
        Me.Label5.Text = "Sumas"
        '
        'TxtSumaHaber
        '
        Me.TxtSumaHaber.Location = New System.Drawing.Point(399, 6)
        Me.TxtSumaHaber.MaxLength = 30
        Me.TxtSumaHaber.Name = "TxtSumaHaber"
        Me.TxtSumaHaber.ReadOnly = True
        Me.TxtSumaHaber.Size = New System.Drawing.Size(89, 20)
        Me.TxtSumaHaber.TabIndex = 14
        Me.TxtSumaHaber.TabStop = False
        Me.TxtSumaHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(357, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 387
        Me.Label4.Text = "Haber"
        '
        'ButtonBorrar
        '
        Me.ButtonBorrar.Location = New System.Drawing.Point(3, 3)
        Me.ButtonBorrar.Name = "ButtonBorrar"
        Me.ButtonBorrar.Size = New System.Drawing.Size(91, 23)
        Me.ButtonBorrar.TabIndex = 12
        Me.ButtonBorrar.Text = "Eliminar"
        Me.ButtonBorrar.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.TxtSumaDebe)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.TxtSumaHaber)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Location = New System.Drawing.Point(12, 442)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(596, 34)
        Me.Panel3.TabIndex = 393
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.ButtonBorrar)
        Me.Panel4.Location = New System.Drawing.Point(508, 263)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(100, 174)
        Me.Panel4.TabIndex = 394
        '
        'TxtIdMovtoDet
        '
        Me.TxtIdMovtoDet.Location = New System.Drawing.Point(17, 45)
        Me.TxtIdMovtoDet.Name = "TxtIdMovtoDet"
        Me.TxtIdMovtoDet.ReadOnly = True
        Me.TxtIdMovtoDet.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdMovtoDet.TabIndex = 396
        Me.TxtIdMovtoDet.TabStop = False
        Me.TxtIdMovtoDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdMovtoDet.Visible = False
        '
        'TxtIdMovto
        '
        Me.TxtIdMovto.Location = New System.Drawing.Point(76, 45)
        Me.TxtIdMovto.Name = "TxtIdMovto"
        Me.TxtIdMovto.ReadOnly = True
        Me.TxtIdMovto.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdMovto.TabIndex = 395
        Me.TxtIdMovto.TabStop = False
        Me.TxtIdMovto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdMovto.Visible = False
        '
        'LblAviso
        '
        Me.LblAviso.AutoSize = True
        Me.LblAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAviso.ForeColor = System.Drawing.Color.Red
        Me.LblAviso.Location = New System.Drawing.Point(17, 481)
        Me.LblAviso.Name = "LblAviso"
        Me.LblAviso.Size = New System.Drawing.Size(0, 13)
        Me.LblAviso.TabIndex = 397
        '
        'FormEContTraspasaCFlujo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 530)
        Me.Controls.Add(Me.LblAviso)
        Me.Controls.Add(Me.TxtIdMovtoDet)
        Me.Controls.Add(Me.TxtIdMovto)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormEContTraspasaCFlujo"
        Me.Text = "FormEContTraspasaCFlujo"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalDebe As System.Windows.Forms.TextBox
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalHaber As System.Windows.Forms.TextBox
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtMovto As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtGlosa As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtHaber As System.Windows.Forms.TextBox
    Friend WithEvents TxtDebe As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdMovtoDetCR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMovtoDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaDebe As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaHaber As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonBorrar As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TxtIdMovtoDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdMovto As System.Windows.Forms.TextBox
    Friend WithEvents LblAviso As System.Windows.Forms.Label
End Class
