Partial Class FormERemFicha
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub DisenoAPVVacaciones()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormERemFicha))
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label100.Location = New System.Drawing.Point(3, 9)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(126, 13)
        Me.Label100.TabIndex = 551
        Me.Label100.Text = "Fecha Inicio 1er Contrato"
        Me.TxtidContratof.Location = New System.Drawing.Point(149, 4)
        Me.TxtidContratof.Name = "TxtidContratof"
        Me.TxtidContratof.Size = New System.Drawing.Size(40, 20)
        Me.TxtidContratof.TabIndex = 1526
        Me.TxtidContratof.Visible = False
        Me.PictureBox1.BackColor = System.Drawing.Color.Silver
        Me.PictureBox1.Location = New System.Drawing.Point(-22, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(986, 28)
        Me.PictureBox1.TabIndex = 1530
        Me.PictureBox1.TabStop = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.PanelApv)
        Me.TabPage9.Controls.Add(Me.PanelAPVBotones)
        Me.TabPage9.Controls.Add(Me.Label83)
        Me.TabPage9.Controls.Add(Me.PanelApvc)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage9.TabIndex = 9
        Me.TabPage9.Text = "APV"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'PanelApv
        '
        Me.PanelApv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelApv.Controls.Add(Me.DGVApv)
        Me.PanelApv.Location = New System.Drawing.Point(23, 286)
        Me.PanelApv.Name = "PanelApv"
        Me.PanelApv.Size = New System.Drawing.Size(755, 145)
        Me.PanelApv.TabIndex = 545
        Me.PanelApv.Visible = False
        '
        'DGVApv
        '
        Me.DGVApv.AllowUserToAddRows = False
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVApv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DGVApv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVApv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdfichaAPV, Me.ClienteAVP, Me.EmpresaAPV, Me.IdremApv, Me.CodIntsAPV, Me.NombreIavp, Me.NumContratoAPV, Me.FormaPagoApv, Me.MontoAPV, Me.MontoAPVUF, Me.MontoAPVPorc, Me.TipoAPV, Me.MontoApvConv, Me.MontoApvEmpleador})
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVApv.DefaultCellStyle = DataGridViewCellStyle34
        Me.DGVApv.Location = New System.Drawing.Point(20, 3)
        Me.DGVApv.Name = "DGVApv"
        Me.DGVApv.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVApv.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVApv.RowHeadersWidth = 21
        Me.DGVApv.Size = New System.Drawing.Size(688, 132)
        Me.DGVApv.TabIndex = 527
        Me.DGVApv.Visible = False
        '
        'IdfichaAPV
        '
        Me.IdfichaAPV.DataPropertyName = "IdfichaAPV"
        Me.IdfichaAPV.HeaderText = "IdfichaAPV"
        Me.IdfichaAPV.Name = "IdfichaAPV"
        Me.IdfichaAPV.ReadOnly = True
        Me.IdfichaAPV.Visible = False
        '
        'ClienteAVP
        '
        Me.ClienteAVP.DataPropertyName = "ClienteAVP"
        Me.ClienteAVP.HeaderText = "ClienteAVP"
        Me.ClienteAVP.Name = "ClienteAVP"
        Me.ClienteAVP.ReadOnly = True
        Me.ClienteAVP.Visible = False
        '
        'EmpresaAPV
        '
        Me.EmpresaAPV.DataPropertyName = "EmpresaAPV"
        Me.EmpresaAPV.HeaderText = "EmpresaAPV"
        Me.EmpresaAPV.Name = "EmpresaAPV"
        Me.EmpresaAPV.ReadOnly = True
        Me.EmpresaAPV.Visible = False
        '
        'IdremApv
        '
        Me.IdremApv.DataPropertyName = "IdremApv"
        Me.IdremApv.HeaderText = "IdremApv"
        Me.IdremApv.Name = "IdremApv"
        Me.IdremApv.ReadOnly = True
        Me.IdremApv.Visible = False
        '
        'CodIntsAPV
        '
        Me.CodIntsAPV.DataPropertyName = "CodIntsAPV"
        Me.CodIntsAPV.HeaderText = "Cod. Inst."
        Me.CodIntsAPV.Name = "CodIntsAPV"
        Me.CodIntsAPV.ReadOnly = True
        '
        'NombreIavp
        '
        Me.NombreIavp.DataPropertyName = "NombreIavp"
        Me.NombreIavp.HeaderText = "Nombre Ist. APV"
        Me.NombreIavp.Name = "NombreIavp"
        Me.NombreIavp.ReadOnly = True
        '
        'NumContratoAPV
        '
        Me.NumContratoAPV.DataPropertyName = "NumContratoAPV"
        Me.NumContratoAPV.HeaderText = "N° Contrato"
        Me.NumContratoAPV.Name = "NumContratoAPV"
        Me.NumContratoAPV.ReadOnly = True
        '
        'FormaPagoApv
        '
        Me.FormaPagoApv.DataPropertyName = "FormaPagoApv"
        Me.FormaPagoApv.HeaderText = "Forma Pago"
        Me.FormaPagoApv.Name = "FormaPagoApv"
        Me.FormaPagoApv.ReadOnly = True
        '
        'MontoAPV
        '
        Me.MontoAPV.DataPropertyName = "MontoAPV"
        Me.MontoAPV.HeaderText = "Monto"
        Me.MontoAPV.Name = "MontoAPV"
        Me.MontoAPV.ReadOnly = True
        '
        'MontoAPVUF
        '
        Me.MontoAPVUF.DataPropertyName = "MontoAPVUF"
        Me.MontoAPVUF.HeaderText = "Monto(UF)"
        Me.MontoAPVUF.Name = "MontoAPVUF"
        Me.MontoAPVUF.ReadOnly = True
        '
        'MontoAPVPorc
        '
        Me.MontoAPVPorc.DataPropertyName = "MontoAPVPorc"
        Me.MontoAPVPorc.HeaderText = "Monto (%)"
        Me.MontoAPVPorc.Name = "MontoAPVPorc"
        Me.MontoAPVPorc.ReadOnly = True
        '
        'TipoAPV
        '
        Me.TipoAPV.DataPropertyName = "TipoAPV"
        Me.TipoAPV.HeaderText = "TipoAPV"
        Me.TipoAPV.Name = "TipoAPV"
        Me.TipoAPV.ReadOnly = True
        '
        'MontoApvConv
        '
        Me.MontoApvConv.DataPropertyName = "MontoApvConv"
        Me.MontoApvConv.HeaderText = "Monto $ APV Conv"
        Me.MontoApvConv.Name = "MontoApvConv"
        Me.MontoApvConv.ReadOnly = True
        '
        'MontoApvEmpleador
        '
        Me.MontoApvEmpleador.DataPropertyName = "MontoApvEmpleador"
        Me.MontoApvEmpleador.HeaderText = "Monto $ Emplador"
        Me.MontoApvEmpleador.Name = "MontoApvEmpleador"
        Me.MontoApvEmpleador.ReadOnly = True
        '
        'PanelAPVBotones
        '
        Me.PanelAPVBotones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAPVBotones.Controls.Add(Me.ButtonEliminarAPV)
        Me.PanelAPVBotones.Controls.Add(Me.ButtonEditarAPV)
        Me.PanelAPVBotones.Controls.Add(Me.ButtonNuevoAPV)
        Me.PanelAPVBotones.Location = New System.Drawing.Point(784, 286)
        Me.PanelAPVBotones.Name = "PanelAPVBotones"
        Me.PanelAPVBotones.Size = New System.Drawing.Size(100, 109)
        Me.PanelAPVBotones.TabIndex = 544
        Me.PanelAPVBotones.Visible = False
        '
        'ButtonEliminarAPV
        '
        Me.ButtonEliminarAPV.Location = New System.Drawing.Point(10, 73)
        Me.ButtonEliminarAPV.Name = "ButtonEliminarAPV"
        Me.ButtonEliminarAPV.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminarAPV.TabIndex = 116
        Me.ButtonEliminarAPV.Text = "Eliminar"
        Me.ButtonEliminarAPV.UseVisualStyleBackColor = True
        Me.ButtonEliminarAPV.Visible = False
        '
        'ButtonEditarAPV
        '
        Me.ButtonEditarAPV.Location = New System.Drawing.Point(10, 47)
        Me.ButtonEditarAPV.Name = "ButtonEditarAPV"
        Me.ButtonEditarAPV.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditarAPV.TabIndex = 114
        Me.ButtonEditarAPV.Text = "Editar"
        Me.ButtonEditarAPV.UseVisualStyleBackColor = True
        Me.ButtonEditarAPV.Visible = False
        '
        'ButtonNuevoAPV
        '
        Me.ButtonNuevoAPV.Location = New System.Drawing.Point(10, 21)
        Me.ButtonNuevoAPV.Name = "ButtonNuevoAPV"
        Me.ButtonNuevoAPV.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevoAPV.TabIndex = 112
        Me.ButtonNuevoAPV.Text = "Nuevo"
        Me.ButtonNuevoAPV.UseVisualStyleBackColor = True
        Me.ButtonNuevoAPV.Visible = False
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(42, 7)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(171, 13)
        Me.Label83.TabIndex = 497
        Me.Label83.Text = "Ahorro Previsional Voluntario"
        '
        'PanelApvc
        '
        Me.PanelApvc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelApvc.Controls.Add(Me.Button5)
        Me.PanelApvc.Controls.Add(Me.Label30)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVPorcIndiv2)
        Me.PanelApvc.Controls.Add(Me.TxtInstitucionAPVIndiv2)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVUFIndiv2)
        Me.PanelApvc.Controls.Add(Me.TxtNumContratoAPVIndiv2)
        Me.PanelApvc.Controls.Add(Me.TxtCodIntsAPVIndiv2)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVIndiv2)
        Me.PanelApvc.Controls.Add(Me.ComboFormaPagoApvIndiv2)
        Me.PanelApvc.Controls.Add(Me.Label82)
        Me.PanelApvc.Controls.Add(Me.Label81)
        Me.PanelApvc.Controls.Add(Me.Label80)
        Me.PanelApvc.Controls.Add(Me.Convenido)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVPorcDepConv)
        Me.PanelApvc.Controls.Add(Me.TxtInstitucionAPVDepConv)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVUFDepConv)
        Me.PanelApvc.Controls.Add(Me.TxtNumContratoAPVDepConv)
        Me.PanelApvc.Controls.Add(Me.TxtCodIntsAPVDepConv)
        Me.PanelApvc.Controls.Add(Me.ComboFormaPagoAPVDepConv)
        Me.PanelApvc.Controls.Add(Me.Button2)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVPorcColecEmp)
        Me.PanelApvc.Controls.Add(Me.TxtInstitucionAPVColecEmp)
        Me.PanelApvc.Controls.Add(Me.txtMontoAPVUFColecEmp)
        Me.PanelApvc.Controls.Add(Me.TxtNumContratoAPVColecEmp)
        Me.PanelApvc.Controls.Add(Me.TxtCodIntsAPVColecEmp)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVColecEmp)
        Me.PanelApvc.Controls.Add(Me.ComboFormaPagoAPVColecEmp)
        Me.PanelApvc.Controls.Add(Me.Button1)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVPorcIndiv)
        Me.PanelApvc.Controls.Add(Me.TxtInstitucionAPVIndiv)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVUFIndiv)
        Me.PanelApvc.Controls.Add(Me.TxtNumContratoAPVIndiv)
        Me.PanelApvc.Controls.Add(Me.TxtCodIntsAPVIndiv)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVIndiv)
        Me.PanelApvc.Controls.Add(Me.ComboFormaPagoApvIndiv)
        Me.PanelApvc.Controls.Add(Me.ButtonAyudaInstApv)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVDepConv)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVPorcColecTraba)
        Me.PanelApvc.Controls.Add(Me.Label101)
        Me.PanelApvc.Controls.Add(Me.Label96)
        Me.PanelApvc.Controls.Add(Me.txtMontoAPVUFColecTraba)
        Me.PanelApvc.Controls.Add(Me.Label102)
        Me.PanelApvc.Controls.Add(Me.TxtCodIntsAPVColecTraba)
        Me.PanelApvc.Controls.Add(Me.TxtMontoAPVColecTraba)
        Me.PanelApvc.Controls.Add(Me.lblSignoMoneda)
        Me.PanelApvc.Controls.Add(Me.ComboFormaPagoApvColecTraba)
        Me.PanelApvc.Controls.Add(Me.Label92)
        Me.PanelApvc.Controls.Add(Me.Label93)
        Me.PanelApvc.Controls.Add(Me.TxtNumContratoAPVColecTraba)
        Me.PanelApvc.Controls.Add(Me.Label94)
        Me.PanelApvc.Controls.Add(Me.ButtonAyudaInstaApv2)
        Me.PanelApvc.Controls.Add(Me.TxtInstitucionAPVColecTraba)
        Me.PanelApvc.Location = New System.Drawing.Point(22, 23)
        Me.PanelApvc.Name = "PanelApvc"
        Me.PanelApvc.Size = New System.Drawing.Size(886, 247)
        Me.PanelApvc.TabIndex = 524
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(414, 36)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(18, 19)
        Me.Button5.TabIndex = 589
        Me.Button5.Text = "?"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(318, 19)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(74, 13)
        Me.Label30.TabIndex = 588
        Me.Label30.Text = "Individual B"
        '
        'TxtMontoAPVPorcIndiv2
        '
        Me.TxtMontoAPVPorcIndiv2.Location = New System.Drawing.Point(299, 206)
        Me.TxtMontoAPVPorcIndiv2.MaxLength = 30
        Me.TxtMontoAPVPorcIndiv2.Name = "TxtMontoAPVPorcIndiv2"
        Me.TxtMontoAPVPorcIndiv2.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVPorcIndiv2.TabIndex = 586
        '
        'TxtInstitucionAPVIndiv2
        '
        Me.TxtInstitucionAPVIndiv2.Location = New System.Drawing.Point(299, 35)
        Me.TxtInstitucionAPVIndiv2.MaxLength = 30
        Me.TxtInstitucionAPVIndiv2.Multiline = True
        Me.TxtInstitucionAPVIndiv2.Name = "TxtInstitucionAPVIndiv2"
        Me.TxtInstitucionAPVIndiv2.ReadOnly = True
        Me.TxtInstitucionAPVIndiv2.Size = New System.Drawing.Size(114, 34)
        Me.TxtInstitucionAPVIndiv2.TabIndex = 587
        '
        'TxtMontoAPVUFIndiv2
        '
        Me.TxtMontoAPVUFIndiv2.Location = New System.Drawing.Point(299, 180)
        Me.TxtMontoAPVUFIndiv2.MaxLength = 30
        Me.TxtMontoAPVUFIndiv2.Name = "TxtMontoAPVUFIndiv2"
        Me.TxtMontoAPVUFIndiv2.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVUFIndiv2.TabIndex = 585
        '
        'TxtNumContratoAPVIndiv2
        '
        Me.TxtNumContratoAPVIndiv2.Location = New System.Drawing.Point(299, 101)
        Me.TxtNumContratoAPVIndiv2.MaxLength = 30
        Me.TxtNumContratoAPVIndiv2.Name = "TxtNumContratoAPVIndiv2"
        Me.TxtNumContratoAPVIndiv2.Size = New System.Drawing.Size(114, 20)
        Me.TxtNumContratoAPVIndiv2.TabIndex = 582
        '
        'TxtCodIntsAPVIndiv2
        '
        Me.TxtCodIntsAPVIndiv2.Location = New System.Drawing.Point(299, 75)
        Me.TxtCodIntsAPVIndiv2.MaxLength = 30
        Me.TxtCodIntsAPVIndiv2.Name = "TxtCodIntsAPVIndiv2"
        Me.TxtCodIntsAPVIndiv2.Size = New System.Drawing.Size(114, 20)
        Me.TxtCodIntsAPVIndiv2.TabIndex = 581
        '
        'TxtMontoAPVIndiv2
        '
        Me.TxtMontoAPVIndiv2.Location = New System.Drawing.Point(299, 156)
        Me.TxtMontoAPVIndiv2.MaxLength = 30
        Me.TxtMontoAPVIndiv2.Name = "TxtMontoAPVIndiv2"
        Me.TxtMontoAPVIndiv2.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVIndiv2.TabIndex = 584
        '
        'ComboFormaPagoApvIndiv2
        '
        Me.ComboFormaPagoApvIndiv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormaPagoApvIndiv2.FormattingEnabled = True
        Me.ComboFormaPagoApvIndiv2.Location = New System.Drawing.Point(299, 127)
        Me.ComboFormaPagoApvIndiv2.Name = "ComboFormaPagoApvIndiv2"
        Me.ComboFormaPagoApvIndiv2.Size = New System.Drawing.Size(114, 21)
        Me.ComboFormaPagoApvIndiv2.TabIndex = 583
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(426, 19)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(127, 13)
        Me.Label82.TabIndex = 579
        Me.Label82.Text = "Depositos Convenido"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(714, 19)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(123, 13)
        Me.Label81.TabIndex = 578
        Me.Label81.Text = "Colectivo Empleador"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(174, 19)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(74, 13)
        Me.Label80.TabIndex = 577
        Me.Label80.Text = "Individual A"
        '
        'Convenido
        '
        Me.Convenido.AutoSize = True
        Me.Convenido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Convenido.Location = New System.Drawing.Point(574, 20)
        Me.Convenido.Name = "Convenido"
        Me.Convenido.Size = New System.Drawing.Size(125, 13)
        Me.Convenido.TabIndex = 576
        Me.Convenido.Text = "Colectivo Trabajador"
        '
        'TxtMontoAPVPorcDepConv
        '
        Me.TxtMontoAPVPorcDepConv.Location = New System.Drawing.Point(433, 207)
        Me.TxtMontoAPVPorcDepConv.MaxLength = 30
        Me.TxtMontoAPVPorcDepConv.Name = "TxtMontoAPVPorcDepConv"
        Me.TxtMontoAPVPorcDepConv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVPorcDepConv.TabIndex = 574
        '
        'TxtInstitucionAPVDepConv
        '
        Me.TxtInstitucionAPVDepConv.Location = New System.Drawing.Point(433, 37)
        Me.TxtInstitucionAPVDepConv.MaxLength = 30
        Me.TxtInstitucionAPVDepConv.Multiline = True
        Me.TxtInstitucionAPVDepConv.Name = "TxtInstitucionAPVDepConv"
        Me.TxtInstitucionAPVDepConv.ReadOnly = True
        Me.TxtInstitucionAPVDepConv.Size = New System.Drawing.Size(114, 34)
        Me.TxtInstitucionAPVDepConv.TabIndex = 575
        '
        'TxtMontoAPVUFDepConv
        '
        Me.TxtMontoAPVUFDepConv.Location = New System.Drawing.Point(433, 182)
        Me.TxtMontoAPVUFDepConv.MaxLength = 30
        Me.TxtMontoAPVUFDepConv.Name = "TxtMontoAPVUFDepConv"
        Me.TxtMontoAPVUFDepConv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVUFDepConv.TabIndex = 573
        '
        'TxtNumContratoAPVDepConv
        '
        Me.TxtNumContratoAPVDepConv.Location = New System.Drawing.Point(433, 103)
        Me.TxtNumContratoAPVDepConv.MaxLength = 30
        Me.TxtNumContratoAPVDepConv.Name = "TxtNumContratoAPVDepConv"
        Me.TxtNumContratoAPVDepConv.Size = New System.Drawing.Size(114, 20)
        Me.TxtNumContratoAPVDepConv.TabIndex = 570
        '
        'TxtCodIntsAPVDepConv
        '
        Me.TxtCodIntsAPVDepConv.Location = New System.Drawing.Point(433, 77)
        Me.TxtCodIntsAPVDepConv.MaxLength = 30
        Me.TxtCodIntsAPVDepConv.Name = "TxtCodIntsAPVDepConv"
        Me.TxtCodIntsAPVDepConv.Size = New System.Drawing.Size(114, 20)
        Me.TxtCodIntsAPVDepConv.TabIndex = 569
        '
        'ComboFormaPagoAPVDepConv
        '
        Me.ComboFormaPagoAPVDepConv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormaPagoAPVDepConv.FormattingEnabled = True
        Me.ComboFormaPagoAPVDepConv.Location = New System.Drawing.Point(433, 129)
        Me.ComboFormaPagoAPVDepConv.Name = "ComboFormaPagoAPVDepConv"
        Me.ComboFormaPagoAPVDepConv.Size = New System.Drawing.Size(114, 21)
        Me.ComboFormaPagoAPVDepConv.TabIndex = 571
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(553, 36)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(18, 19)
        Me.Button2.TabIndex = 568
        Me.Button2.Text = "?"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'TxtMontoAPVPorcColecEmp
        '
        Me.TxtMontoAPVPorcColecEmp.Location = New System.Drawing.Point(720, 208)
        Me.TxtMontoAPVPorcColecEmp.MaxLength = 30
        Me.TxtMontoAPVPorcColecEmp.Name = "TxtMontoAPVPorcColecEmp"
        Me.TxtMontoAPVPorcColecEmp.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVPorcColecEmp.TabIndex = 566
        '
        'TxtInstitucionAPVColecEmp
        '
        Me.TxtInstitucionAPVColecEmp.Location = New System.Drawing.Point(720, 37)
        Me.TxtInstitucionAPVColecEmp.MaxLength = 30
        Me.TxtInstitucionAPVColecEmp.Multiline = True
        Me.TxtInstitucionAPVColecEmp.Name = "TxtInstitucionAPVColecEmp"
        Me.TxtInstitucionAPVColecEmp.ReadOnly = True
        Me.TxtInstitucionAPVColecEmp.Size = New System.Drawing.Size(114, 34)
        Me.TxtInstitucionAPVColecEmp.TabIndex = 567
        Me.TxtInstitucionAPVColecEmp.Visible = False
        '
        'txtMontoAPVUFColecEmp
        '
        Me.txtMontoAPVUFColecEmp.Location = New System.Drawing.Point(720, 182)
        Me.txtMontoAPVUFColecEmp.MaxLength = 30
        Me.txtMontoAPVUFColecEmp.Name = "txtMontoAPVUFColecEmp"
        Me.txtMontoAPVUFColecEmp.Size = New System.Drawing.Size(114, 20)
        Me.txtMontoAPVUFColecEmp.TabIndex = 565
        '
        'TxtNumContratoAPVColecEmp
        '
        Me.TxtNumContratoAPVColecEmp.Location = New System.Drawing.Point(720, 103)
        Me.TxtNumContratoAPVColecEmp.MaxLength = 30
        Me.TxtNumContratoAPVColecEmp.Name = "TxtNumContratoAPVColecEmp"
        Me.TxtNumContratoAPVColecEmp.Size = New System.Drawing.Size(114, 20)
        Me.TxtNumContratoAPVColecEmp.TabIndex = 562
        Me.TxtNumContratoAPVColecEmp.Visible = False
        '
        'TxtCodIntsAPVColecEmp
        '
        Me.TxtCodIntsAPVColecEmp.Location = New System.Drawing.Point(720, 77)
        Me.TxtCodIntsAPVColecEmp.MaxLength = 30
        Me.TxtCodIntsAPVColecEmp.Name = "TxtCodIntsAPVColecEmp"
        Me.TxtCodIntsAPVColecEmp.Size = New System.Drawing.Size(114, 20)
        Me.TxtCodIntsAPVColecEmp.TabIndex = 561
        Me.TxtCodIntsAPVColecEmp.Visible = False
        '
        'TxtMontoAPVColecEmp
        '
        Me.TxtMontoAPVColecEmp.Location = New System.Drawing.Point(720, 158)
        Me.TxtMontoAPVColecEmp.MaxLength = 30
        Me.TxtMontoAPVColecEmp.Name = "TxtMontoAPVColecEmp"
        Me.TxtMontoAPVColecEmp.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVColecEmp.TabIndex = 564
        '
        'ComboFormaPagoAPVColecEmp
        '
        Me.ComboFormaPagoAPVColecEmp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormaPagoAPVColecEmp.FormattingEnabled = True
        Me.ComboFormaPagoAPVColecEmp.Location = New System.Drawing.Point(720, 129)
        Me.ComboFormaPagoAPVColecEmp.Name = "ComboFormaPagoAPVColecEmp"
        Me.ComboFormaPagoAPVColecEmp.Size = New System.Drawing.Size(114, 21)
        Me.ComboFormaPagoAPVColecEmp.TabIndex = 563
        Me.ComboFormaPagoAPVColecEmp.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(837, 38)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(18, 19)
        Me.Button1.TabIndex = 560
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'TxtMontoAPVPorcIndiv
        '
        Me.TxtMontoAPVPorcIndiv.Location = New System.Drawing.Point(155, 206)
        Me.TxtMontoAPVPorcIndiv.MaxLength = 30
        Me.TxtMontoAPVPorcIndiv.Name = "TxtMontoAPVPorcIndiv"
        Me.TxtMontoAPVPorcIndiv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVPorcIndiv.TabIndex = 558
        '
        'TxtInstitucionAPVIndiv
        '
        Me.TxtInstitucionAPVIndiv.Location = New System.Drawing.Point(155, 35)
        Me.TxtInstitucionAPVIndiv.MaxLength = 30
        Me.TxtInstitucionAPVIndiv.Multiline = True
        Me.TxtInstitucionAPVIndiv.Name = "TxtInstitucionAPVIndiv"
        Me.TxtInstitucionAPVIndiv.ReadOnly = True
        Me.TxtInstitucionAPVIndiv.Size = New System.Drawing.Size(114, 34)
        Me.TxtInstitucionAPVIndiv.TabIndex = 559
        '
        'TxtMontoAPVUFIndiv
        '
        Me.TxtMontoAPVUFIndiv.Location = New System.Drawing.Point(155, 180)
        Me.TxtMontoAPVUFIndiv.MaxLength = 30
        Me.TxtMontoAPVUFIndiv.Name = "TxtMontoAPVUFIndiv"
        Me.TxtMontoAPVUFIndiv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVUFIndiv.TabIndex = 557
        '
        'TxtNumContratoAPVIndiv
        '
        Me.TxtNumContratoAPVIndiv.Location = New System.Drawing.Point(155, 101)
        Me.TxtNumContratoAPVIndiv.MaxLength = 30
        Me.TxtNumContratoAPVIndiv.Name = "TxtNumContratoAPVIndiv"
        Me.TxtNumContratoAPVIndiv.Size = New System.Drawing.Size(114, 20)
        Me.TxtNumContratoAPVIndiv.TabIndex = 554
        '
        'TxtCodIntsAPVIndiv
        '
        Me.TxtCodIntsAPVIndiv.Location = New System.Drawing.Point(155, 75)
        Me.TxtCodIntsAPVIndiv.MaxLength = 30
        Me.TxtCodIntsAPVIndiv.Name = "TxtCodIntsAPVIndiv"
        Me.TxtCodIntsAPVIndiv.Size = New System.Drawing.Size(114, 20)
        Me.TxtCodIntsAPVIndiv.TabIndex = 553
        '
        'TxtMontoAPVIndiv
        '
        Me.TxtMontoAPVIndiv.Location = New System.Drawing.Point(155, 156)
        Me.TxtMontoAPVIndiv.MaxLength = 30
        Me.TxtMontoAPVIndiv.Name = "TxtMontoAPVIndiv"
        Me.TxtMontoAPVIndiv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVIndiv.TabIndex = 556
        '
        'ComboFormaPagoApvIndiv
        '
        Me.ComboFormaPagoApvIndiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormaPagoApvIndiv.FormattingEnabled = True
        Me.ComboFormaPagoApvIndiv.Location = New System.Drawing.Point(155, 127)
        Me.ComboFormaPagoApvIndiv.Name = "ComboFormaPagoApvIndiv"
        Me.ComboFormaPagoApvIndiv.Size = New System.Drawing.Size(114, 21)
        Me.ComboFormaPagoApvIndiv.TabIndex = 555
        '
        'ButtonAyudaInstApv
        '
        Me.ButtonAyudaInstApv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaInstApv.Location = New System.Drawing.Point(275, 37)
        Me.ButtonAyudaInstApv.Name = "ButtonAyudaInstApv"
        Me.ButtonAyudaInstApv.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaInstApv.TabIndex = 549
        Me.ButtonAyudaInstApv.Text = "?"
        Me.ButtonAyudaInstApv.UseVisualStyleBackColor = True
        '
        'TxtMontoAPVDepConv
        '
        Me.TxtMontoAPVDepConv.Location = New System.Drawing.Point(433, 156)
        Me.TxtMontoAPVDepConv.MaxLength = 30
        Me.TxtMontoAPVDepConv.Name = "TxtMontoAPVDepConv"
        Me.TxtMontoAPVDepConv.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVDepConv.TabIndex = 545
        '
        'TxtMontoAPVPorcColecTraba
        '
        Me.TxtMontoAPVPorcColecTraba.Location = New System.Drawing.Point(577, 209)
        Me.TxtMontoAPVPorcColecTraba.MaxLength = 30
        Me.TxtMontoAPVPorcColecTraba.Name = "TxtMontoAPVPorcColecTraba"
        Me.TxtMontoAPVPorcColecTraba.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVPorcColecTraba.TabIndex = 168
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(9, 205)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(48, 13)
        Me.Label101.TabIndex = 532
        Me.Label101.Text = "Monto %"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(11, 78)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(114, 13)
        Me.Label96.TabIndex = 517
        Me.Label96.Text = "Cod Intitución Previred"
        '
        'txtMontoAPVUFColecTraba
        '
        Me.txtMontoAPVUFColecTraba.Location = New System.Drawing.Point(577, 183)
        Me.txtMontoAPVUFColecTraba.MaxLength = 30
        Me.txtMontoAPVUFColecTraba.Name = "txtMontoAPVUFColecTraba"
        Me.txtMontoAPVUFColecTraba.Size = New System.Drawing.Size(114, 20)
        Me.txtMontoAPVUFColecTraba.TabIndex = 164
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(8, 179)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(54, 13)
        Me.Label102.TabIndex = 530
        Me.Label102.Text = "Monto UF"
        '
        'TxtCodIntsAPVColecTraba
        '
        Me.TxtCodIntsAPVColecTraba.Location = New System.Drawing.Point(578, 76)
        Me.TxtCodIntsAPVColecTraba.MaxLength = 30
        Me.TxtCodIntsAPVColecTraba.Name = "TxtCodIntsAPVColecTraba"
        Me.TxtCodIntsAPVColecTraba.Size = New System.Drawing.Size(114, 20)
        Me.TxtCodIntsAPVColecTraba.TabIndex = 156
        '
        'TxtMontoAPVColecTraba
        '
        Me.TxtMontoAPVColecTraba.Location = New System.Drawing.Point(577, 157)
        Me.TxtMontoAPVColecTraba.MaxLength = 30
        Me.TxtMontoAPVColecTraba.Name = "TxtMontoAPVColecTraba"
        Me.TxtMontoAPVColecTraba.Size = New System.Drawing.Size(114, 20)
        Me.TxtMontoAPVColecTraba.TabIndex = 162
        '
        'lblSignoMoneda
        '
        Me.lblSignoMoneda.AutoSize = True
        Me.lblSignoMoneda.Location = New System.Drawing.Point(9, 154)
        Me.lblSignoMoneda.Name = "lblSignoMoneda"
        Me.lblSignoMoneda.Size = New System.Drawing.Size(83, 13)
        Me.lblSignoMoneda.TabIndex = 510
        Me.lblSignoMoneda.Text = "lblSignoMoneda"
        '
        'ComboFormaPagoApvColecTraba
        '
        Me.ComboFormaPagoApvColecTraba.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormaPagoApvColecTraba.FormattingEnabled = True
        Me.ComboFormaPagoApvColecTraba.Location = New System.Drawing.Point(577, 128)
        Me.ComboFormaPagoApvColecTraba.Name = "ComboFormaPagoApvColecTraba"
        Me.ComboFormaPagoApvColecTraba.Size = New System.Drawing.Size(116, 21)
        Me.ComboFormaPagoApvColecTraba.TabIndex = 160
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(11, 41)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(50, 13)
        Me.Label92.TabIndex = 502
        Me.Label92.Text = "Intitución"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(10, 130)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(78, 13)
        Me.Label93.TabIndex = 485
        Me.Label93.Text = "Forma de pago"
        '
        'TxtNumContratoAPVColecTraba
        '
        Me.TxtNumContratoAPVColecTraba.Location = New System.Drawing.Point(577, 102)
        Me.TxtNumContratoAPVColecTraba.MaxLength = 30
        Me.TxtNumContratoAPVColecTraba.Name = "TxtNumContratoAPVColecTraba"
        Me.TxtNumContratoAPVColecTraba.Size = New System.Drawing.Size(114, 20)
        Me.TxtNumContratoAPVColecTraba.TabIndex = 158
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(10, 105)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(102, 13)
        Me.Label94.TabIndex = 483
        Me.Label94.Text = "Número de Contrato"
        '
        'ButtonAyudaInstaApv2
        '
        Me.ButtonAyudaInstaApv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaInstaApv2.Location = New System.Drawing.Point(696, 36)
        Me.ButtonAyudaInstaApv2.Name = "ButtonAyudaInstaApv2"
        Me.ButtonAyudaInstaApv2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaInstaApv2.TabIndex = 154
        Me.ButtonAyudaInstaApv2.Text = "?"
        Me.ButtonAyudaInstaApv2.UseVisualStyleBackColor = True
        '
        'TxtInstitucionAPVColecTraba
        '
        Me.TxtInstitucionAPVColecTraba.Location = New System.Drawing.Point(578, 36)
        Me.TxtInstitucionAPVColecTraba.MaxLength = 30
        Me.TxtInstitucionAPVColecTraba.Multiline = True
        Me.TxtInstitucionAPVColecTraba.Name = "TxtInstitucionAPVColecTraba"
        Me.TxtInstitucionAPVColecTraba.ReadOnly = True
        Me.TxtInstitucionAPVColecTraba.Size = New System.Drawing.Size(114, 35)
        Me.TxtInstitucionAPVColecTraba.TabIndex = 488
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabPage12.Controls.Add(Me.Label123)
        Me.TabPage12.Controls.Add(Me.Label118)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage12.TabIndex = 13
        Me.TabPage12.Text = "Vacaciones"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelVacaCabeza)
        Me.FlowLayoutPanel1.Controls.Add(Me.DGVVaca)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelVacaBoton)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel5)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(10, 27)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(676, 410)
        Me.FlowLayoutPanel1.TabIndex = 593
        '
        'PanelVacaCabeza
        '
        Me.PanelVacaCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelVacaCabeza.Controls.Add(Me.Label177)
        Me.PanelVacaCabeza.Controls.Add(Me.Label157)
        Me.PanelVacaCabeza.Controls.Add(Me.Label121)
        Me.PanelVacaCabeza.Controls.Add(Me.DtpIngresoVacaciones)
        Me.PanelVacaCabeza.Controls.Add(Me.DtpFhastaVacaciones)
        Me.PanelVacaCabeza.Controls.Add(Me.Label119)
        Me.PanelVacaCabeza.Controls.Add(Me.Label155)
        Me.PanelVacaCabeza.Controls.Add(Me.Label156)
        Me.PanelVacaCabeza.Controls.Add(Me.DtpVacProg)
        Me.PanelVacaCabeza.Controls.Add(Me.TxtDiasVacaTomados)
        Me.PanelVacaCabeza.Controls.Add(Me.Label75)
        Me.PanelVacaCabeza.Controls.Add(Me.TxtSaldoDiasVaca)
        Me.PanelVacaCabeza.Controls.Add(Me.TxtDiasVacaCorre)
        Me.PanelVacaCabeza.Controls.Add(Me.TxtDiasCorridoVaca)
        Me.PanelVacaCabeza.Controls.Add(Me.TxtdiasOEmp)
        Me.PanelVacaCabeza.Controls.Add(Me.DtpFIVaca)
        Me.PanelVacaCabeza.Controls.Add(Me.Label74)
        Me.PanelVacaCabeza.Controls.Add(Me.Label73)
        Me.PanelVacaCabeza.Location = New System.Drawing.Point(3, 3)
        Me.PanelVacaCabeza.Name = "PanelVacaCabeza"
        Me.PanelVacaCabeza.Size = New System.Drawing.Size(669, 154)
        Me.PanelVacaCabeza.TabIndex = 574
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(20, 36)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(68, 13)
        Me.Label177.TabIndex = 594
        Me.Label177.Text = "Fecha Hasta"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(357, 65)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(119, 13)
        Me.Label157.TabIndex = 593
        Me.Label157.Text = "Días Vaca. Progresivas"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(20, 91)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(102, 13)
        Me.Label121.TabIndex = 583
        Me.Label121.Text = "Días Vac. Tomados"
        '
        'DtpIngresoVacaciones
        '
        Me.DtpIngresoVacaciones.Enabled = False
        Me.DtpIngresoVacaciones.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpIngresoVacaciones.Location = New System.Drawing.Point(135, 7)
        Me.DtpIngresoVacaciones.Name = "DtpIngresoVacaciones"
        Me.DtpIngresoVacaciones.Size = New System.Drawing.Size(91, 20)
        Me.DtpIngresoVacaciones.TabIndex = 0
        '
        'DtpFhastaVacaciones
        '
        Me.DtpFhastaVacaciones.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFhastaVacaciones.Location = New System.Drawing.Point(135, 36)
        Me.DtpFhastaVacaciones.Name = "DtpFhastaVacaciones"
        Me.DtpFhastaVacaciones.Size = New System.Drawing.Size(91, 20)
        Me.DtpFhastaVacaciones.TabIndex = 1
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(20, 11)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(75, 13)
        Me.Label119.TabIndex = 579
        Me.Label119.Text = "Fecha Ingreso"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(20, 65)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(85, 13)
        Me.Label155.TabIndex = 591
        Me.Label155.Text = "Total  Días Vac."
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(20, 121)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(93, 13)
        Me.Label156.TabIndex = 592
        Me.Label156.Text = "Saldo Vacaciones"
        '
        'DtpVacProg
        '
        Me.DtpVacProg.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpVacProg.Location = New System.Drawing.Point(559, 33)
        Me.DtpVacProg.Name = "DtpVacProg"
        Me.DtpVacProg.Size = New System.Drawing.Size(91, 20)
        Me.DtpVacProg.TabIndex = 4
        '
        'TxtDiasVacaTomados
        '
        Me.TxtDiasVacaTomados.Location = New System.Drawing.Point(135, 88)
        Me.TxtDiasVacaTomados.MaxLength = 30
        Me.TxtDiasVacaTomados.Name = "TxtDiasVacaTomados"
        Me.TxtDiasVacaTomados.Size = New System.Drawing.Size(91, 20)
        Me.TxtDiasVacaTomados.TabIndex = 2
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(357, 36)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(148, 13)
        Me.Label75.TabIndex = 590
        Me.Label75.Text = "Fecha Cert.Vaca. Progresivas"
        '
        'TxtSaldoDiasVaca
        '
        Me.TxtSaldoDiasVaca.Location = New System.Drawing.Point(135, 118)
        Me.TxtSaldoDiasVaca.MaxLength = 30
        Me.TxtSaldoDiasVaca.Name = "TxtSaldoDiasVaca"
        Me.TxtSaldoDiasVaca.Size = New System.Drawing.Size(91, 20)
        Me.TxtSaldoDiasVaca.TabIndex = 405
        '
        'TxtDiasVacaCorre
        '
        Me.TxtDiasVacaCorre.Location = New System.Drawing.Point(135, 62)
        Me.TxtDiasVacaCorre.MaxLength = 30
        Me.TxtDiasVacaCorre.Name = "TxtDiasVacaCorre"
        Me.TxtDiasVacaCorre.Size = New System.Drawing.Size(91, 20)
        Me.TxtDiasVacaCorre.TabIndex = 403
        '
        'TxtDiasCorridoVaca
        '
        Me.TxtDiasCorridoVaca.Location = New System.Drawing.Point(559, 122)
        Me.TxtDiasCorridoVaca.MaxLength = 30
        Me.TxtDiasCorridoVaca.Name = "TxtDiasCorridoVaca"
        Me.TxtDiasCorridoVaca.Size = New System.Drawing.Size(91, 20)
        Me.TxtDiasCorridoVaca.TabIndex = 402
        Me.TxtDiasCorridoVaca.Visible = False
        '
        'TxtdiasOEmp
        '
        Me.TxtdiasOEmp.Location = New System.Drawing.Point(559, 65)
        Me.TxtdiasOEmp.MaxLength = 30
        Me.TxtdiasOEmp.Name = "TxtdiasOEmp"
        Me.TxtdiasOEmp.Size = New System.Drawing.Size(91, 20)
        Me.TxtdiasOEmp.TabIndex = 5
        '
        'DtpFIVaca
        '
        Me.DtpFIVaca.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFIVaca.Location = New System.Drawing.Point(559, 7)
        Me.DtpFIVaca.Name = "DtpFIVaca"
        Me.DtpFIVaca.Size = New System.Drawing.Size(91, 20)
        Me.DtpFIVaca.TabIndex = 3
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Enabled = False
        Me.Label74.Location = New System.Drawing.Point(357, 125)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(107, 13)
        Me.Label74.TabIndex = 587
        Me.Label74.Text = "Años Otro Empleador"
        Me.Label74.Visible = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(357, 11)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(182, 13)
        Me.Label73.TabIndex = 586
        Me.Label73.Text = "Fecha Inicio Vacaciones Progresivas"
        '
        'DGVVaca
        '
        Me.DGVVaca.AllowUserToAddRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVVaca.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVVaca.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVVaca.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdVaca, Me.Desde, Me.Hasta, Me.Dias, Me.NumCertificado, Me.ficha})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVVaca.DefaultCellStyle = DataGridViewCellStyle9
        Me.DGVVaca.Location = New System.Drawing.Point(3, 163)
        Me.DGVVaca.Name = "DGVVaca"
        Me.DGVVaca.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVVaca.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGVVaca.RowHeadersWidth = 21
        Me.DGVVaca.Size = New System.Drawing.Size(564, 184)
        Me.DGVVaca.TabIndex = 0
        '
        'IdVaca
        '
        Me.IdVaca.DataPropertyName = "IdVaca"
        Me.IdVaca.HeaderText = "IdVaca"
        Me.IdVaca.Name = "IdVaca"
        Me.IdVaca.ReadOnly = True
        Me.IdVaca.Visible = False
        '
        'Desde
        '
        Me.Desde.DataPropertyName = "Desde"
        Me.Desde.HeaderText = "Fecha Desde"
        Me.Desde.Name = "Desde"
        Me.Desde.ReadOnly = True
        '
        'Hasta
        '
        Me.Hasta.DataPropertyName = "Hasta"
        Me.Hasta.HeaderText = "Fecha Hasta"
        Me.Hasta.Name = "Hasta"
        Me.Hasta.ReadOnly = True
        '
        'Dias
        '
        Me.Dias.DataPropertyName = "Dias"
        DataGridViewCellStyle32.Format = "N1"
        DataGridViewCellStyle32.NullValue = Nothing
        Me.Dias.DefaultCellStyle = DataGridViewCellStyle32
        Me.Dias.HeaderText = "Dias Tomados"
        Me.Dias.Name = "Dias"
        Me.Dias.ReadOnly = True
        '
        'NumCertificado
        '
        Me.NumCertificado.DataPropertyName = "NumCertificado"
        DataGridViewCellStyle4.Format = "n0"
        Me.NumCertificado.DefaultCellStyle = DataGridViewCellStyle4
        Me.NumCertificado.HeaderText = "Certificado"
        Me.NumCertificado.Name = "NumCertificado"
        Me.NumCertificado.ReadOnly = True
        '
        'ficha
        '
        Me.ficha.DataPropertyName = "NFicha"
        Me.ficha.HeaderText = "NFicha"
        Me.ficha.Name = "ficha"
        Me.ficha.ReadOnly = True
        Me.ficha.Visible = False
        '
        'PanelVacaBoton
        '
        Me.PanelVacaBoton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelVacaBoton.Controls.Add(Me.BTNIMPVACA)
        Me.PanelVacaBoton.Controls.Add(Me.ButtonEliminarVaca)
        Me.PanelVacaBoton.Controls.Add(Me.ButtonEditarVaca)
        Me.PanelVacaBoton.Controls.Add(Me.ButtonNuevaVac)
        Me.PanelVacaBoton.Location = New System.Drawing.Point(573, 163)
        Me.PanelVacaBoton.Name = "PanelVacaBoton"
        Me.PanelVacaBoton.Size = New System.Drawing.Size(100, 184)
        Me.PanelVacaBoton.TabIndex = 563
        '
        'BTNIMPVACA
        '
        Me.BTNIMPVACA.Location = New System.Drawing.Point(10, 99)
        Me.BTNIMPVACA.Name = "BTNIMPVACA"
        Me.BTNIMPVACA.Size = New System.Drawing.Size(64, 20)
        Me.BTNIMPVACA.TabIndex = 138
        Me.BTNIMPVACA.Text = "Importar"
        Me.BTNIMPVACA.UseVisualStyleBackColor = True
        '
        'ButtonEliminarVaca
        '
        Me.ButtonEliminarVaca.Location = New System.Drawing.Point(10, 73)
        Me.ButtonEliminarVaca.Name = "ButtonEliminarVaca"
        Me.ButtonEliminarVaca.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminarVaca.TabIndex = 2
        Me.ButtonEliminarVaca.Text = "Eliminar"
        Me.ButtonEliminarVaca.UseVisualStyleBackColor = True
        '
        'ButtonEditarVaca
        '
        Me.ButtonEditarVaca.Location = New System.Drawing.Point(10, 47)
        Me.ButtonEditarVaca.Name = "ButtonEditarVaca"
        Me.ButtonEditarVaca.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditarVaca.TabIndex = 1
        Me.ButtonEditarVaca.Text = "Editar"
        Me.ButtonEditarVaca.UseVisualStyleBackColor = True
        '
        'ButtonNuevaVac
        '
        Me.ButtonNuevaVac.Location = New System.Drawing.Point(10, 21)
        Me.ButtonNuevaVac.Name = "ButtonNuevaVac"
        Me.ButtonNuevaVac.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevaVac.TabIndex = 0
        Me.ButtonNuevaVac.Text = "Nuevo"
        Me.ButtonNuevaVac.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Location = New System.Drawing.Point(3, 353)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(669, 33)
        Me.Panel5.TabIndex = 575
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(527, 3)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(139, 20)
        Me.Button11.TabIndex = 594
        Me.Button11.Text = "Certificado de Vacaciones"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(11, 8)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(153, 16)
        Me.Label123.TabIndex = 575
        Me.Label123.Text = "Registro Vacaciones"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(565, 424)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(75, 13)
        Me.Label118.TabIndex = 0
        Me.Label118.Text = "Fecha Ingreso"
        Me.Label118.Visible = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label65)
        Me.TabPage7.Controls.Add(Me.PanelPuestoP)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage7.TabIndex = 10
        Me.TabPage7.Text = "Trabajo Pesado"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(19, 17)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(139, 13)
        Me.Label65.TabIndex = 499
        Me.Label65.Text = "Puesto Trabajo Pesado"
        '
        'PanelPuestoP
        '
        Me.PanelPuestoP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPuestoP.Controls.Add(Me.txtPorcenPTP)
        Me.PanelPuestoP.Controls.Add(Me.TextBox2)
        Me.PanelPuestoP.Controls.Add(Me.Label89)
        Me.PanelPuestoP.Controls.Add(Me.txtNombrePTP)
        Me.PanelPuestoP.Controls.Add(Me.Label95)
        Me.PanelPuestoP.Location = New System.Drawing.Point(14, 33)
        Me.PanelPuestoP.Name = "PanelPuestoP"
        Me.PanelPuestoP.Size = New System.Drawing.Size(865, 351)
        Me.PanelPuestoP.TabIndex = 498
        '
        'txtPorcenPTP
        '
        Me.txtPorcenPTP.Location = New System.Drawing.Point(212, 36)
        Me.txtPorcenPTP.MaxLength = 30
        Me.txtPorcenPTP.Name = "txtPorcenPTP"
        Me.txtPorcenPTP.Size = New System.Drawing.Size(114, 20)
        Me.txtPorcenPTP.TabIndex = 174
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(6, 134)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(773, 135)
        Me.TextBox2.TabIndex = 514
        Me.TextBox2.Text = resources.GetString("TextBox2.Text")
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(3, 39)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(151, 13)
        Me.Label89.TabIndex = 485
        Me.Label89.Text = "Cotizacion Trabajo Pesado (%)"
        '
        'txtNombrePTP
        '
        Me.txtNombrePTP.Location = New System.Drawing.Point(212, 11)
        Me.txtNombrePTP.MaxLength = 30
        Me.txtNombrePTP.Name = "txtNombrePTP"
        Me.txtNombrePTP.Size = New System.Drawing.Size(267, 20)
        Me.txtNombrePTP.TabIndex = 172
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(3, 14)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(190, 13)
        Me.Label95.TabIndex = 483
        Me.Label95.Text = "Nombre del Puesto de Trabajo Pesado"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.PanelSubsidio)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage10.TabIndex = 11
        Me.TabPage10.Text = "Pagador Subsidios"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'PanelSubsidio
        '
        Me.PanelSubsidio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelSubsidio.Controls.Add(Me.Label109)
        Me.PanelSubsidio.Controls.Add(Me.TxtRutPagadorSub)
        Me.PanelSubsidio.Controls.Add(Me.lblRutPagadores)
        Me.PanelSubsidio.Controls.Add(Me.ButtonAyudaPagadorSub)
        Me.PanelSubsidio.Controls.Add(Me.TxtPagadorSubsidio)
        Me.PanelSubsidio.Location = New System.Drawing.Point(8, 20)
        Me.PanelSubsidio.Name = "PanelSubsidio"
        Me.PanelSubsidio.Size = New System.Drawing.Size(470, 83)
        Me.PanelSubsidio.TabIndex = 508
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(9, 15)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(167, 13)
        Me.Label109.TabIndex = 512
        Me.Label109.Text = "Institución Pagadores de Subsidio"
        '
        'TxtRutPagadorSub
        '
        Me.TxtRutPagadorSub.Location = New System.Drawing.Point(192, 39)
        Me.TxtRutPagadorSub.MaxLength = 30
        Me.TxtRutPagadorSub.Name = "TxtRutPagadorSub"
        Me.TxtRutPagadorSub.ReadOnly = True
        Me.TxtRutPagadorSub.Size = New System.Drawing.Size(212, 20)
        Me.TxtRutPagadorSub.TabIndex = 511
        '
        'lblRutPagadores
        '
        Me.lblRutPagadores.AutoSize = True
        Me.lblRutPagadores.Location = New System.Drawing.Point(9, 42)
        Me.lblRutPagadores.Name = "lblRutPagadores"
        Me.lblRutPagadores.Size = New System.Drawing.Size(136, 13)
        Me.lblRutPagadores.TabIndex = 510
        Me.lblRutPagadores.Text = "Rut Pagadores de Subsidio"
        '
        'ButtonAyudaPagadorSub
        '
        Me.ButtonAyudaPagadorSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPagadorSub.Location = New System.Drawing.Point(410, 15)
        Me.ButtonAyudaPagadorSub.Name = "ButtonAyudaPagadorSub"
        Me.ButtonAyudaPagadorSub.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPagadorSub.TabIndex = 178
        Me.ButtonAyudaPagadorSub.Text = "?"
        Me.ButtonAyudaPagadorSub.UseVisualStyleBackColor = True
        '
        'TxtPagadorSubsidio
        '
        Me.TxtPagadorSubsidio.Location = New System.Drawing.Point(192, 13)
        Me.TxtPagadorSubsidio.MaxLength = 30
        Me.TxtPagadorSubsidio.Name = "TxtPagadorSubsidio"
        Me.TxtPagadorSubsidio.ReadOnly = True
        Me.TxtPagadorSubsidio.Size = New System.Drawing.Size(212, 20)
        Me.TxtPagadorSubsidio.TabIndex = 508
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Label108)
        Me.TabPage11.Controls.Add(Me.PanelRentas)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage11.TabIndex = 12
        Me.TabPage11.Text = "Renta Sustituta"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(19, 19)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(218, 13)
        Me.Label108.TabIndex = 501
        Me.Label108.Text = "Aporte Sustituto Indemnización Legal"
        '
        'PanelRentas
        '
        Me.PanelRentas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRentas.Controls.Add(Me.DtpAporSustDesde)
        Me.PanelRentas.Controls.Add(Me.DtpAporSustHasta)
        Me.PanelRentas.Controls.Add(Me.Label113)
        Me.PanelRentas.Controls.Add(Me.TextBox4)
        Me.PanelRentas.Controls.Add(Me.Label112)
        Me.PanelRentas.Controls.Add(Me.TxtAporSustNumPer)
        Me.PanelRentas.Controls.Add(Me.Label110)
        Me.PanelRentas.Controls.Add(Me.TxtAporSustTasa)
        Me.PanelRentas.Controls.Add(Me.Label111)
        Me.PanelRentas.Location = New System.Drawing.Point(14, 35)
        Me.PanelRentas.Name = "PanelRentas"
        Me.PanelRentas.Size = New System.Drawing.Size(789, 367)
        Me.PanelRentas.TabIndex = 500
        '
        'DtpAporSustDesde
        '
        Me.DtpAporSustDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAporSustDesde.Location = New System.Drawing.Point(240, 59)
        Me.DtpAporSustDesde.Name = "DtpAporSustDesde"
        Me.DtpAporSustDesde.Size = New System.Drawing.Size(91, 20)
        Me.DtpAporSustDesde.TabIndex = 186
        '
        'DtpAporSustHasta
        '
        Me.DtpAporSustHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAporSustHasta.Location = New System.Drawing.Point(240, 84)
        Me.DtpAporSustHasta.Name = "DtpAporSustHasta"
        Me.DtpAporSustHasta.Size = New System.Drawing.Size(91, 20)
        Me.DtpAporSustHasta.TabIndex = 188
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(5, 85)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(229, 13)
        Me.Label113.TabIndex = 514
        Me.Label113.Text = "Fecha de término Aporte Sustitutivo Convenido"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(9, 125)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(773, 135)
        Me.TextBox4.TabIndex = 513
        Me.TextBox4.Text = resources.GetString("TextBox4.Text")
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(5, 61)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(204, 13)
        Me.Label112.TabIndex = 512
        Me.Label112.Text = "Fecha inicio Aporte Sustitutivo Convenido"
        '
        'TxtAporSustNumPer
        '
        Me.TxtAporSustNumPer.Location = New System.Drawing.Point(241, 34)
        Me.TxtAporSustNumPer.MaxLength = 30
        Me.TxtAporSustNumPer.Name = "TxtAporSustNumPer"
        Me.TxtAporSustNumPer.Size = New System.Drawing.Size(90, 20)
        Me.TxtAporSustNumPer.TabIndex = 184
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(6, 38)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(219, 13)
        Me.Label110.TabIndex = 485
        Me.Label110.Text = "N° períodos de Aporte Sustitutivo Convenido"
        '
        'TxtAporSustTasa
        '
        Me.TxtAporSustTasa.Location = New System.Drawing.Point(241, 10)
        Me.TxtAporSustTasa.MaxLength = 30
        Me.TxtAporSustTasa.Name = "TxtAporSustTasa"
        Me.TxtAporSustTasa.Size = New System.Drawing.Size(90, 20)
        Me.TxtAporSustTasa.TabIndex = 182
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(5, 14)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(85, 13)
        Me.Label111.TabIndex = 483
        Me.Label111.Text = "Tasa Pactada %"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.PanelPersonal2)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage13.TabIndex = 14
        Me.TabPage13.Text = "Otros"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'PanelPersonal2
        '
        Me.PanelPersonal2.Controls.Add(Me.txtCertSueldo)
        Me.PanelPersonal2.Controls.Add(Me.Label64)
        Me.PanelPersonal2.Controls.Add(Me.Label23)
        Me.PanelPersonal2.Controls.Add(Me.TxtCerHonSA)
        Me.PanelPersonal2.Controls.Add(Me.TxtCertHono)
        Me.PanelPersonal2.Controls.Add(Me.ComboFichaPrivada)
        Me.PanelPersonal2.Controls.Add(Me.Label72)
    End Sub

End Class
