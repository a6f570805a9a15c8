<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEContTraspasaCResultado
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
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdMovtoDetCR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdMovtoDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Glosa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtDebe = New System.Windows.Forms.TextBox()
        Me.TxtCResultadoNew = New System.Windows.Forms.TextBox()
        Me.TxtIdMovtoDet = New System.Windows.Forms.TextBox()
        Me.TxtCResultado = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtTotalHaber = New System.Windows.Forms.TextBox()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtIdMovto = New System.Windows.Forms.TextBox()
        Me.TxtMovto = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonBorrar = New System.Windows.Forms.Button()
        Me.TxtSumaHaber = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtSumaDebe = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.TxtTotalDebe = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtHaber = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblAviso = New System.Windows.Forms.Label()
        Me.TxtGlosa = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdMovtoDetCR, Me.IdMovtoDet, Me.CResultado, Me.Glosa, Me.Debe, Me.Haber})
        Me.DGVBuscar.Location = New System.Drawing.Point(0, 262)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 14
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(427, 174)
        Me.DGVBuscar.TabIndex = 345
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
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N0"
        Me.Debe.DefaultCellStyle = DataGridViewCellStyle17
        Me.Debe.HeaderText = "Debe"
        Me.Debe.Name = "Debe"
        Me.Debe.ReadOnly = True
        Me.Debe.Width = 80
        '
        'Haber
        '
        Me.Haber.DataPropertyName = "Haber"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N0"
        Me.Haber.DefaultCellStyle = DataGridViewCellStyle18
        Me.Haber.HeaderText = "Haber"
        Me.Haber.Name = "Haber"
        Me.Haber.ReadOnly = True
        Me.Haber.Width = 80
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(433, 226)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(60, 23)
        Me.ButtonGrabar.TabIndex = 18
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 488)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(505, 32)
        Me.PictureBox4.TabIndex = 355
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(292, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 23)
        Me.Label1.TabIndex = 353
        Me.Label1.Text = "Distribuir C.Resultado"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(505, 45)
        Me.PictureBox2.TabIndex = 352
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(505, 31)
        Me.PictureBox3.TabIndex = 354
        Me.PictureBox3.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 177)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 357
        Me.Label2.Text = "C.Resultado"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(237, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 358
        Me.Label3.Text = "Debe"
        '
        'TxtDebe
        '
        Me.TxtDebe.Location = New System.Drawing.Point(240, 192)
        Me.TxtDebe.MaxLength = 30
        Me.TxtDebe.Name = "TxtDebe"
        Me.TxtDebe.Size = New System.Drawing.Size(89, 20)
        Me.TxtDebe.TabIndex = 360
        Me.TxtDebe.TabStop = False
        Me.TxtDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCResultadoNew
        '
        Me.TxtCResultadoNew.Location = New System.Drawing.Point(12, 193)
        Me.TxtCResultadoNew.MaxLength = 20
        Me.TxtCResultadoNew.Name = "TxtCResultadoNew"
        Me.TxtCResultadoNew.ReadOnly = True
        Me.TxtCResultadoNew.Size = New System.Drawing.Size(178, 20)
        Me.TxtCResultadoNew.TabIndex = 359
        '
        'TxtIdMovtoDet
        '
        Me.TxtIdMovtoDet.Location = New System.Drawing.Point(42, 49)
        Me.TxtIdMovtoDet.Name = "TxtIdMovtoDet"
        Me.TxtIdMovtoDet.ReadOnly = True
        Me.TxtIdMovtoDet.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdMovtoDet.TabIndex = 372
        Me.TxtIdMovtoDet.TabStop = False
        Me.TxtIdMovtoDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdMovtoDet.Visible = False
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(101, 132)
        Me.TxtCResultado.MaxLength = 10
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(89, 20)
        Me.TxtCResultado.TabIndex = 370
        Me.TxtCResultado.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 371
        Me.Label12.Text = "C.Resultado"
        '
        'TxtTotalHaber
        '
        Me.TxtTotalHaber.Location = New System.Drawing.Point(338, 133)
        Me.TxtTotalHaber.MaxLength = 15
        Me.TxtTotalHaber.Name = "TxtTotalHaber"
        Me.TxtTotalHaber.ReadOnly = True
        Me.TxtTotalHaber.Size = New System.Drawing.Size(89, 20)
        Me.TxtTotalHaber.TabIndex = 362
        Me.TxtTotalHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(101, 106)
        Me.TxtCuenta.MaxLength = 10
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.ReadOnly = True
        Me.TxtCuenta.Size = New System.Drawing.Size(89, 20)
        Me.TxtCuenta.TabIndex = 367
        Me.TxtCuenta.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 13)
        Me.Label9.TabIndex = 368
        Me.Label9.Text = "Cuenta Contable"
        '
        'TxtIdMovto
        '
        Me.TxtIdMovto.Location = New System.Drawing.Point(56, 49)
        Me.TxtIdMovto.Name = "TxtIdMovto"
        Me.TxtIdMovto.ReadOnly = True
        Me.TxtIdMovto.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdMovto.TabIndex = 366
        Me.TxtIdMovto.TabStop = False
        Me.TxtIdMovto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdMovto.Visible = False
        '
        'TxtMovto
        '
        Me.TxtMovto.Location = New System.Drawing.Point(101, 80)
        Me.TxtMovto.MaxLength = 20
        Me.TxtMovto.Name = "TxtMovto"
        Me.TxtMovto.ReadOnly = True
        Me.TxtMovto.Size = New System.Drawing.Size(304, 20)
        Me.TxtMovto.TabIndex = 361
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 364
        Me.Label11.Text = "Tipo Movimiento"
        '
        'ButtonBorrar
        '
        Me.ButtonBorrar.Location = New System.Drawing.Point(433, 293)
        Me.ButtonBorrar.Name = "ButtonBorrar"
        Me.ButtonBorrar.Size = New System.Drawing.Size(60, 23)
        Me.ButtonBorrar.TabIndex = 373
        Me.ButtonBorrar.Text = "Eliminar"
        Me.ButtonBorrar.UseVisualStyleBackColor = True
        '
        'TxtSumaHaber
        '
        Me.TxtSumaHaber.Location = New System.Drawing.Point(316, 442)
        Me.TxtSumaHaber.MaxLength = 30
        Me.TxtSumaHaber.Name = "TxtSumaHaber"
        Me.TxtSumaHaber.ReadOnly = True
        Me.TxtSumaHaber.Size = New System.Drawing.Size(89, 20)
        Me.TxtSumaHaber.TabIndex = 375
        Me.TxtSumaHaber.TabStop = False
        Me.TxtSumaHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(277, 445)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 374
        Me.Label4.Text = "Haber"
        '
        'TxtSumaDebe
        '
        Me.TxtSumaDebe.Location = New System.Drawing.Point(161, 441)
        Me.TxtSumaDebe.MaxLength = 30
        Me.TxtSumaDebe.Name = "TxtSumaDebe"
        Me.TxtSumaDebe.ReadOnly = True
        Me.TxtSumaDebe.Size = New System.Drawing.Size(89, 20)
        Me.TxtSumaDebe.TabIndex = 377
        Me.TxtSumaDebe.TabStop = False
        Me.TxtSumaDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 445)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 376
        Me.Label5.Text = "Sumas"
        '
        'ButtonAyudaCResultado
        '
        Me.ButtonAyudaCResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(191, 192)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCResultado.TabIndex = 378
        Me.ButtonAyudaCResultado.Text = "?"
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(428, 262)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(77, 174)
        Me.PictureBox1.TabIndex = 379
        Me.PictureBox1.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Location = New System.Drawing.Point(0, 439)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(505, 25)
        Me.PictureBox5.TabIndex = 380
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Location = New System.Drawing.Point(3, 173)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(502, 83)
        Me.PictureBox6.TabIndex = 381
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Location = New System.Drawing.Point(3, 75)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(502, 92)
        Me.PictureBox7.TabIndex = 382
        Me.PictureBox7.TabStop = False
        '
        'TxtTotalDebe
        '
        Me.TxtTotalDebe.Location = New System.Drawing.Point(240, 133)
        Me.TxtTotalDebe.MaxLength = 15
        Me.TxtTotalDebe.Name = "TxtTotalDebe"
        Me.TxtTotalDebe.ReadOnly = True
        Me.TxtTotalDebe.Size = New System.Drawing.Size(89, 20)
        Me.TxtTotalDebe.TabIndex = 383
        Me.TxtTotalDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(237, 117)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 384
        Me.Label6.Text = "Debe"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(335, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 385
        Me.Label7.Text = "Haber"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(121, 445)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 386
        Me.Label8.Text = "Debe"
        '
        'TxtHaber
        '
        Me.TxtHaber.Location = New System.Drawing.Point(338, 192)
        Me.TxtHaber.MaxLength = 30
        Me.TxtHaber.Name = "TxtHaber"
        Me.TxtHaber.Size = New System.Drawing.Size(89, 20)
        Me.TxtHaber.TabIndex = 387
        Me.TxtHaber.TabStop = False
        Me.TxtHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(335, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 388
        Me.Label13.Text = "Haber"
        '
        'LblAviso
        '
        Me.LblAviso.AutoSize = True
        Me.LblAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAviso.ForeColor = System.Drawing.Color.Red
        Me.LblAviso.Location = New System.Drawing.Point(18, 468)
        Me.LblAviso.Name = "LblAviso"
        Me.LblAviso.Size = New System.Drawing.Size(0, 13)
        Me.LblAviso.TabIndex = 389
        '
        'TxtGlosa
        '
        Me.TxtGlosa.Location = New System.Drawing.Point(12, 229)
        Me.TxtGlosa.MaxLength = 100
        Me.TxtGlosa.Name = "TxtGlosa"
        Me.TxtGlosa.Size = New System.Drawing.Size(295, 20)
        Me.TxtGlosa.TabIndex = 390
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 214)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 391
        Me.Label10.Text = "Glosa"
        '
        'FormEContTraspasaCResultado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 513)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtGlosa)
        Me.Controls.Add(Me.LblAviso)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtHaber)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtTotalDebe)
        Me.Controls.Add(Me.ButtonAyudaCResultado)
        Me.Controls.Add(Me.TxtSumaDebe)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtSumaHaber)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonBorrar)
        Me.Controls.Add(Me.TxtIdMovtoDet)
        Me.Controls.Add(Me.TxtCResultado)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtTotalHaber)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtIdMovto)
        Me.Controls.Add(Me.TxtMovto)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtDebe)
        Me.Controls.Add(Me.TxtCResultadoNew)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox7)
        Me.Name = "FormEContTraspasaCResultado"
        Me.Text = "Distribuir C.Resultado"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtDebe As System.Windows.Forms.TextBox
    Friend WithEvents TxtCResultadoNew As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdMovtoDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalHaber As System.Windows.Forms.TextBox
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtIdMovto As System.Windows.Forms.TextBox
    Friend WithEvents TxtMovto As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonBorrar As System.Windows.Forms.Button
    Friend WithEvents TxtSumaHaber As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaDebe As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaCResultado As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtTotalDebe As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtHaber As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LblAviso As System.Windows.Forms.Label
    Friend WithEvents TxtGlosa As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents IdMovtoDetCR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMovtoDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haber As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
