Partial Class FormERemFicha
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub DisenoLicenciasDesplegables()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormERemFicha))
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelPersonal2.Controls.Add(Me.Label71)
        Me.PanelPersonal2.Controls.Add(Me.TxtNumTarjeta)
        Me.PanelPersonal2.Location = New System.Drawing.Point(9, 18)
        Me.PanelPersonal2.Name = "PanelPersonal2"
        Me.PanelPersonal2.Size = New System.Drawing.Size(859, 106)
        Me.PanelPersonal2.TabIndex = 529
        '
        'txtCertSueldo
        '
        Me.txtCertSueldo.AutoSize = True
        Me.txtCertSueldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertSueldo.Location = New System.Drawing.Point(117, 60)
        Me.txtCertSueldo.Name = "txtCertSueldo"
        Me.txtCertSueldo.Size = New System.Drawing.Size(131, 18)
        Me.txtCertSueldo.TabIndex = 36
        Me.txtCertSueldo.Text = "Certificado de Sueldo"
        Me.txtCertSueldo.UseCompatibleTextRendering = True
        Me.txtCertSueldo.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(479, 63)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(144, 13)
        Me.Label64.TabIndex = 40
        Me.Label64.Text = "Certif. Honorarios y Part. S.A."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(312, 62)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(111, 13)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "Certificado Honorarios"
        '
        'TxtCerHonSA
        '
        Me.TxtCerHonSA.AutoSize = True
        Me.TxtCerHonSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCerHonSA.Location = New System.Drawing.Point(466, 61)
        Me.TxtCerHonSA.Name = "TxtCerHonSA"
        Me.TxtCerHonSA.Size = New System.Drawing.Size(172, 18)
        Me.TxtCerHonSA.TabIndex = 533
        Me.TxtCerHonSA.Text = "Certif. Honorarios y Part. S.A."
        Me.TxtCerHonSA.UseCompatibleTextRendering = True
        Me.TxtCerHonSA.UseVisualStyleBackColor = True
        '
        'TxtCertHono
        '
        Me.TxtCertHono.AutoSize = True
        Me.TxtCertHono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCertHono.Location = New System.Drawing.Point(295, 61)
        Me.TxtCertHono.Name = "TxtCertHono"
        Me.TxtCertHono.Size = New System.Drawing.Size(136, 18)
        Me.TxtCertHono.TabIndex = 532
        Me.TxtCertHono.Text = "Certificado Honorarios"
        Me.TxtCertHono.UseCompatibleTextRendering = True
        Me.TxtCertHono.UseVisualStyleBackColor = True
        '
        'ComboFichaPrivada
        '
        Me.ComboFichaPrivada.FormattingEnabled = True
        Me.ComboFichaPrivada.Location = New System.Drawing.Point(295, 11)
        Me.ComboFichaPrivada.Name = "ComboFichaPrivada"
        Me.ComboFichaPrivada.Size = New System.Drawing.Size(58, 21)
        Me.ComboFichaPrivada.TabIndex = 34
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(214, 15)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(76, 13)
        Me.Label72.TabIndex = 529
        Me.Label72.Text = "Ficha Privada*"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(13, 15)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(96, 13)
        Me.Label71.TabIndex = 528
        Me.Label71.Text = "N° Tarjeta Horario*"
        '
        'TxtNumTarjeta
        '
        Me.TxtNumTarjeta.Location = New System.Drawing.Point(117, 12)
        Me.TxtNumTarjeta.MaxLength = 30
        Me.TxtNumTarjeta.Name = "TxtNumTarjeta"
        Me.TxtNumTarjeta.Size = New System.Drawing.Size(91, 20)
        Me.TxtNumTarjeta.TabIndex = 32
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Label174)
        Me.TabPage15.Controls.Add(Me.panelNuevaLicencia)
        Me.TabPage15.Controls.Add(Me.PanelLicencia)
        Me.TabPage15.Controls.Add(Me.DgvLicencia)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage15.TabIndex = 17
        Me.TabPage15.Text = "Licencias"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.Location = New System.Drawing.Point(25, 11)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(74, 16)
        Me.Label174.TabIndex = 553
        Me.Label174.Text = "Licencias"
        '
        'panelNuevaLicencia
        '
        Me.panelNuevaLicencia.Controls.Add(Me.dtpkLicFechahasta)
        Me.panelNuevaLicencia.Controls.Add(Me.dtpkLicFechadesde)
        Me.panelNuevaLicencia.Controls.Add(Me.dtpLicFecha)
        Me.panelNuevaLicencia.Controls.Add(Me.Label168)
        Me.panelNuevaLicencia.Controls.Add(Me.txtLicDias)
        Me.panelNuevaLicencia.Controls.Add(Me.Label175)
        Me.panelNuevaLicencia.Controls.Add(Me.cmbLicAno)
        Me.panelNuevaLicencia.Controls.Add(Me.cmbLicMes)
        Me.panelNuevaLicencia.Controls.Add(Me.txtLicId)
        Me.panelNuevaLicencia.Controls.Add(Me.Button17)
        Me.panelNuevaLicencia.Controls.Add(Me.Button18)
        Me.panelNuevaLicencia.Controls.Add(Me.txtLicDescripcion)
        Me.panelNuevaLicencia.Controls.Add(Me.Label169)
        Me.panelNuevaLicencia.Controls.Add(Me.Label170)
        Me.panelNuevaLicencia.Controls.Add(Me.Label171)
        Me.panelNuevaLicencia.Controls.Add(Me.Label172)
        Me.panelNuevaLicencia.Controls.Add(Me.Label173)
        Me.panelNuevaLicencia.Controls.Add(Me.PictureBox7)
        Me.panelNuevaLicencia.Controls.Add(Me.PictureBox8)
        Me.panelNuevaLicencia.Location = New System.Drawing.Point(352, 44)
        Me.panelNuevaLicencia.Name = "panelNuevaLicencia"
        Me.panelNuevaLicencia.Size = New System.Drawing.Size(463, 190)
        Me.panelNuevaLicencia.TabIndex = 552
        Me.panelNuevaLicencia.Visible = False
        '
        'dtpkLicFechahasta
        '
        Me.dtpkLicFechahasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpkLicFechahasta.Location = New System.Drawing.Point(103, 139)
        Me.dtpkLicFechahasta.Name = "dtpkLicFechahasta"
        Me.dtpkLicFechahasta.Size = New System.Drawing.Size(91, 20)
        Me.dtpkLicFechahasta.TabIndex = 554
        '
        'dtpkLicFechadesde
        '
        Me.dtpkLicFechadesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpkLicFechadesde.Location = New System.Drawing.Point(103, 114)
        Me.dtpkLicFechadesde.Name = "dtpkLicFechadesde"
        Me.dtpkLicFechadesde.Size = New System.Drawing.Size(91, 20)
        Me.dtpkLicFechadesde.TabIndex = 553
        '
        'dtpLicFecha
        '
        Me.dtpLicFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpLicFecha.Location = New System.Drawing.Point(103, 89)
        Me.dtpLicFecha.Name = "dtpLicFecha"
        Me.dtpLicFecha.Size = New System.Drawing.Size(91, 20)
        Me.dtpLicFecha.TabIndex = 552
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(17, 144)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(66, 13)
        Me.Label168.TabIndex = 509
        Me.Label168.Text = "Fecha hasta"
        '
        'txtLicDias
        '
        Me.txtLicDias.Location = New System.Drawing.Point(103, 36)
        Me.txtLicDias.MaxLength = 40
        Me.txtLicDias.Name = "txtLicDias"
        Me.txtLicDias.ReadOnly = True
        Me.txtLicDias.Size = New System.Drawing.Size(43, 20)
        Me.txtLicDias.TabIndex = 508
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(16, 39)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(86, 13)
        Me.Label175.TabIndex = 507
        Me.Label175.Text = "Dias de Licencia"
        '
        'cmbLicAno
        '
        Me.cmbLicAno.FormattingEnabled = True
        Me.cmbLicAno.Location = New System.Drawing.Point(345, 89)
        Me.cmbLicAno.Name = "cmbLicAno"
        Me.cmbLicAno.Size = New System.Drawing.Size(76, 21)
        Me.cmbLicAno.TabIndex = 506
        '
        'cmbLicMes
        '
        Me.cmbLicMes.FormattingEnabled = True
        Me.cmbLicMes.Location = New System.Drawing.Point(295, 89)
        Me.cmbLicMes.Name = "cmbLicMes"
        Me.cmbLicMes.Size = New System.Drawing.Size(44, 21)
        Me.cmbLicMes.TabIndex = 505
        '
        'txtLicId
        '
        Me.txtLicId.Location = New System.Drawing.Point(415, 31)
        Me.txtLicId.Name = "txtLicId"
        Me.txtLicId.ReadOnly = True
        Me.txtLicId.Size = New System.Drawing.Size(34, 20)
        Me.txtLicId.TabIndex = 504
        Me.txtLicId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLicId.Visible = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Red
        Me.Button17.ForeColor = System.Drawing.Color.Black
        Me.Button17.Location = New System.Drawing.Point(438, 3)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(22, 20)
        Me.Button17.TabIndex = 500
        Me.Button17.Text = "X"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(357, 133)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(64, 20)
        Me.Button18.TabIndex = 499
        Me.Button18.Text = "Grabar"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'txtLicDescripcion
        '
        Me.txtLicDescripcion.Location = New System.Drawing.Point(103, 61)
        Me.txtLicDescripcion.MaxLength = 40
        Me.txtLicDescripcion.Name = "txtLicDescripcion"
        Me.txtLicDescripcion.Size = New System.Drawing.Size(319, 20)
        Me.txtLicDescripcion.TabIndex = 493
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(244, 92)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(43, 13)
        Me.Label169.TabIndex = 498
        Me.Label169.Text = "Periodo"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(16, 93)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(37, 13)
        Me.Label170.TabIndex = 498
        Me.Label170.Text = "Fecha"
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(17, 119)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(69, 13)
        Me.Label171.TabIndex = 497
        Me.Label171.Text = "Fecha desde"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(17, 64)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(63, 13)
        Me.Label172.TabIndex = 496
        Me.Label172.Text = "Descripción"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label173.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label173.Location = New System.Drawing.Point(277, 5)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(146, 23)
        Me.Label173.TabIndex = 492
        Me.Label173.Text = "Nueva Licencia"
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox7.Location = New System.Drawing.Point(0, 165)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(463, 25)
        Me.PictureBox7.TabIndex = 491
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(463, 28)
        Me.PictureBox8.TabIndex = 487
        Me.PictureBox8.TabStop = False
        '
        'PanelLicencia
        '
        Me.PanelLicencia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLicencia.Controls.Add(Me.BtnLicEliminar)
        Me.PanelLicencia.Controls.Add(Me.btnLicEditar)
        Me.PanelLicencia.Controls.Add(Me.btnLicNuevo)
        Me.PanelLicencia.Location = New System.Drawing.Point(807, 30)
        Me.PanelLicencia.Name = "PanelLicencia"
        Me.PanelLicencia.Size = New System.Drawing.Size(100, 335)
        Me.PanelLicencia.TabIndex = 550
        '
        'BtnLicEliminar
        '
        Me.BtnLicEliminar.Location = New System.Drawing.Point(12, 65)
        Me.BtnLicEliminar.Name = "BtnLicEliminar"
        Me.BtnLicEliminar.Size = New System.Drawing.Size(64, 20)
        Me.BtnLicEliminar.TabIndex = 134
        Me.BtnLicEliminar.Text = "Eliminar"
        Me.BtnLicEliminar.UseVisualStyleBackColor = True
        '
        'btnLicEditar
        '
        Me.btnLicEditar.Location = New System.Drawing.Point(12, 39)
        Me.btnLicEditar.Name = "btnLicEditar"
        Me.btnLicEditar.Size = New System.Drawing.Size(64, 20)
        Me.btnLicEditar.TabIndex = 132
        Me.btnLicEditar.Text = "Editar"
        Me.btnLicEditar.UseVisualStyleBackColor = True
        '
        'btnLicNuevo
        '
        Me.btnLicNuevo.Location = New System.Drawing.Point(12, 13)
        Me.btnLicNuevo.Name = "btnLicNuevo"
        Me.btnLicNuevo.Size = New System.Drawing.Size(64, 20)
        Me.btnLicNuevo.TabIndex = 130
        Me.btnLicNuevo.Text = "Nuevo"
        Me.btnLicNuevo.UseVisualStyleBackColor = True
        '
        'DgvLicencia
        '
        Me.DgvLicencia.AllowUserToAddRows = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvLicencia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DgvLicencia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvLicencia.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.fechaLicencia, Me.FechaDesde, Me.FechaHasta, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvLicencia.DefaultCellStyle = DataGridViewCellStyle13
        Me.DgvLicencia.Location = New System.Drawing.Point(22, 30)
        Me.DgvLicencia.Name = "DgvLicencia"
        Me.DgvLicencia.ReadOnly = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvLicencia.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DgvLicencia.RowHeadersWidth = 21
        Me.DgvLicencia.Size = New System.Drawing.Size(779, 336)
        Me.DgvLicencia.TabIndex = 549
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Cliente"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Empresa"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Empresa"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "NFicha"
        Me.DataGridViewTextBoxColumn4.HeaderText = "NFicha"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "NDiasLicencia"
        DataGridViewCellStyle15.Format = "N0"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn5.HeaderText = "Dias Licencia"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Descripcion"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Descripcion"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 320
        '
        'fechaLicencia
        '
        Me.fechaLicencia.DataPropertyName = "Fecha"
        Me.fechaLicencia.HeaderText = "Fecha Licencia"
        Me.fechaLicencia.Name = "fechaLicencia"
        Me.fechaLicencia.ReadOnly = True
        Me.fechaLicencia.Width = 105
        '
        'FechaDesde
        '
        Me.FechaDesde.DataPropertyName = "Desde"
        Me.FechaDesde.HeaderText = "Fecha Desde"
        Me.FechaDesde.Name = "FechaDesde"
        Me.FechaDesde.ReadOnly = True
        '
        'FechaHasta
        '
        Me.FechaHasta.DataPropertyName = "Hasta"
        Me.FechaHasta.HeaderText = "Fecha Hasta"
        Me.FechaHasta.Name = "FechaHasta"
        Me.FechaHasta.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Ano"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Año"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Mes"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Mes"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 40
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Panel9)
        Me.TabPage16.Controls.Add(Me.Panel8)
        Me.TabPage16.Controls.Add(Me.Panel7)
        Me.TabPage16.Controls.Add(Me.Panel6)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage16.TabIndex = 18
        Me.TabPage16.Text = "Desplegables Varios"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.cboMotivoBaja)
        Me.Panel9.Controls.Add(Me.Label203)
        Me.Panel9.Controls.Add(Me.cboTipoComprobantePago)
        Me.Panel9.Controls.Add(Me.Label219)
        Me.Panel9.Controls.Add(Me.cboIngresoTributoDescuento)
        Me.Panel9.Controls.Add(Me.Label220)
        Me.Panel9.Controls.Add(Me.cboTipoSuspensionLaboral)
        Me.Panel9.Controls.Add(Me.Label221)
        Me.Panel9.Controls.Add(Me.cboTipoDocVinculoFam)
        Me.Panel9.Controls.Add(Me.Label222)
        Me.Panel9.Location = New System.Drawing.Point(917, 6)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(293, 547)
        Me.Panel9.TabIndex = 11
        '
        'cboMotivoBaja
        '
        Me.cboMotivoBaja.FormattingEnabled = True
        Me.cboMotivoBaja.Location = New System.Drawing.Point(12, 41)
        Me.cboMotivoBaja.Name = "cboMotivoBaja"
        Me.cboMotivoBaja.Size = New System.Drawing.Size(255, 21)
        Me.cboMotivoBaja.TabIndex = 21
        '
        'Label203
        '
        Me.Label203.Location = New System.Drawing.Point(13, 24)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(273, 36)
        Me.Label203.TabIndex = 20
        Me.Label203.Text = "MOTIVO DE BAJA COMO DERECHOHABIENTE"
        '
        'cboTipoComprobantePago
        '
        Me.cboTipoComprobantePago.FormattingEnabled = True
        Me.cboTipoComprobantePago.Location = New System.Drawing.Point(12, 268)
        Me.cboTipoComprobantePago.Name = "cboTipoComprobantePago"
        Me.cboTipoComprobantePago.Size = New System.Drawing.Size(255, 21)
        Me.cboTipoComprobantePago.TabIndex = 7
        '
        'Label219
        '
        Me.Label219.Location = New System.Drawing.Point(13, 251)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(259, 20)
        Me.Label219.TabIndex = 6
        Me.Label219.Text = "TIPO DE COMPROBANTE DE PAGO"
        '
        'cboIngresoTributoDescuento
        '
        Me.cboIngresoTributoDescuento.FormattingEnabled = True
        Me.cboIngresoTributoDescuento.Location = New System.Drawing.Point(12, 213)
        Me.cboIngresoTributoDescuento.Name = "cboIngresoTributoDescuento"
        Me.cboIngresoTributoDescuento.Size = New System.Drawing.Size(255, 21)
        Me.cboIngresoTributoDescuento.TabIndex = 5
        '
        'Label220
        '
        Me.Label220.Location = New System.Drawing.Point(13, 197)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(259, 19)
        Me.Label220.TabIndex = 4
        Me.Label220.Text = "INGRESOS, TRIBUTOS Y  DESCUENTOS"
        '
        'cboTipoSuspensionLaboral
        '
        Me.cboTipoSuspensionLaboral.FormattingEnabled = True
        Me.cboTipoSuspensionLaboral.Location = New System.Drawing.Point(12, 165)
        Me.cboTipoSuspensionLaboral.Name = "cboTipoSuspensionLaboral"
        Me.cboTipoSuspensionLaboral.Size = New System.Drawing.Size(255, 21)
        Me.cboTipoSuspensionLaboral.TabIndex = 3
        '
        'Label221
        '
        Me.Label221.Location = New System.Drawing.Point(13, 134)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(259, 28)
        Me.Label221.TabIndex = 2
        Me.Label221.Text = "TIPO DE SUSPENSIÓN DE LA RELACIÓN LABORAL"
        '
        'cboTipoDocVinculoFam
        '
        Me.cboTipoDocVinculoFam.FormattingEnabled = True
        Me.cboTipoDocVinculoFam.Location = New System.Drawing.Point(12, 103)
        Me.cboTipoDocVinculoFam.Name = "cboTipoDocVinculoFam"
        Me.cboTipoDocVinculoFam.Size = New System.Drawing.Size(255, 21)
        Me.cboTipoDocVinculoFam.TabIndex = 1
        '
        'Label222
        '
        Me.Label222.Location = New System.Drawing.Point(13, 73)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(259, 32)
        Me.Label222.TabIndex = 0
        Me.Label222.Text = "TIPO DE DOCUMENTO QUE ACREDITA VÍNCULO FAMILIAR"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.cboUbigeoTR)
        Me.Panel8.Controls.Add(Me.Label193)
        Me.Panel8.Controls.Add(Me.cboVinculoFamiliar)
        Me.Panel8.Controls.Add(Me.Label204)
        Me.Panel8.Controls.Add(Me.cboEntidadBancaria)
        Me.Panel8.Controls.Add(Me.Label205)
        Me.Panel8.Controls.Add(Me.cboSituacionEspecial)
        Me.Panel8.Controls.Add(Me.Label206)
        Me.Panel8.Controls.Add(Me.cboCentrosEducativos)
        Me.Panel8.Controls.Add(Me.Label207)
        Me.Panel8.Controls.Add(Me.cboRegimenLaboral)
        Me.Panel8.Controls.Add(Me.Label208)
        Me.Panel8.Controls.Add(Me.cboRegimenSalud)
        Me.Panel8.Controls.Add(Me.Label209)
        Me.Panel8.Controls.Add(Me.cboPliegoPresupuestal)
        Me.Panel8.Controls.Add(Me.Label210)
        Me.Panel8.Controls.Add(Me.cboOcupacionAplicable)
        Me.Panel8.Controls.Add(Me.Label211)
        Me.Panel8.Controls.Add(Me.cboCodigoLDN)
        Me.Panel8.Controls.Add(Me.Label212)
        Me.Panel8.Location = New System.Drawing.Point(614, 6)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(293, 547)
        Me.Panel8.TabIndex = 10
        '
        'cboUbigeoTR
        '
        Me.cboUbigeoTR.FormattingEnabled = True
        Me.cboUbigeoTR.Location = New System.Drawing.Point(14, 42)
        Me.cboUbigeoTR.Name = "cboUbigeoTR"
        Me.cboUbigeoTR.Size = New System.Drawing.Size(255, 21)
        Me.cboUbigeoTR.TabIndex = 21
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(13, 25)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(117, 13)
        Me.Label193.TabIndex = 20
        Me.Label193.Text = "UBIGEO T-REGISTRO"
        '
        'cboVinculoFamiliar
        '
        Me.cboVinculoFamiliar.FormattingEnabled = True
        Me.cboVinculoFamiliar.Location = New System.Drawing.Point(14, 493)
        Me.cboVinculoFamiliar.Name = "cboVinculoFamiliar"
        Me.cboVinculoFamiliar.Size = New System.Drawing.Size(255, 21)
        Me.cboVinculoFamiliar.TabIndex = 17
        '
        'Label204
        '
        Me.Label204.Location = New System.Drawing.Point(13, 478)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(227, 12)
        Me.Label204.TabIndex = 16
        Me.Label204.Text = "VÍNCULO FAMILIAR"
        '
        'cboEntidadBancaria
        '
        Me.cboEntidadBancaria.FormattingEnabled = True
        Me.cboEntidadBancaria.Location = New System.Drawing.Point(14, 442)
        Me.cboEntidadBancaria.Name = "cboEntidadBancaria"
        Me.cboEntidadBancaria.Size = New System.Drawing.Size(255, 21)
        Me.cboEntidadBancaria.TabIndex = 15
        '
        'Label205
        '
        Me.Label205.Location = New System.Drawing.Point(13, 426)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(244, 25)
        Me.Label205.TabIndex = 14
        Me.Label205.Text = "ENTIDADES BANCARIA"
        '
        'cboSituacionEspecial
        '
        Me.cboSituacionEspecial.FormattingEnabled = True
        Me.cboSituacionEspecial.Location = New System.Drawing.Point(14, 396)
        Me.cboSituacionEspecial.Name = "cboSituacionEspecial"
        Me.cboSituacionEspecial.Size = New System.Drawing.Size(255, 21)
        Me.cboSituacionEspecial.TabIndex = 13
        '
        'Label206
        '
        Me.Label206.Location = New System.Drawing.Point(13, 381)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(253, 13)
        Me.Label206.TabIndex = 12
        Me.Label206.Text = "SITUACIÓN ESPECIAL"
        '
        'cboCentrosEducativos
        '
        Me.cboCentrosEducativos.FormattingEnabled = True
        Me.cboCentrosEducativos.Location = New System.Drawing.Point(14, 343)
        Me.cboCentrosEducativos.Name = "cboCentrosEducativos"
        Me.cboCentrosEducativos.Size = New System.Drawing.Size(255, 21)
        Me.cboCentrosEducativos.TabIndex = 11
        '
        'Label207
        '
        Me.Label207.Location = New System.Drawing.Point(13, 327)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(264, 31)
        Me.Label207.TabIndex = 10
        Me.Label207.Text = "INSTITUCIONES EDUCATIVAS Y SUS CARRERAS"
        '
        'cboRegimenLaboral
        '
        Me.cboRegimenLaboral.FormattingEnabled = True
        Me.cboRegimenLaboral.Location = New System.Drawing.Point(14, 295)
        Me.cboRegimenLaboral.Name = "cboRegimenLaboral"
        Me.cboRegimenLaboral.Size = New System.Drawing.Size(255, 21)
        Me.cboRegimenLaboral.TabIndex = 9
        '
        'Label208
        '
        Me.Label208.Location = New System.Drawing.Point(13, 276)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(227, 25)
        Me.Label208.TabIndex = 8
        Me.Label208.Text = "REGIMEN LABORAL"
        '
        'cboRegimenSalud
        '
        Me.cboRegimenSalud.FormattingEnabled = True
        Me.cboRegimenSalud.Location = New System.Drawing.Point(14, 242)
        Me.cboRegimenSalud.Name = "cboRegimenSalud"
        Me.cboRegimenSalud.Size = New System.Drawing.Size(255, 21)
        Me.cboRegimenSalud.TabIndex = 7
        '
        'Label209
        '
        Me.Label209.Location = New System.Drawing.Point(13, 223)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(273, 25)
        Me.Label209.TabIndex = 6
        Me.Label209.Text = "REGIMEN DE ASEGURAMIENTO DE SALUD"
        '
        'cboPliegoPresupuestal
        '
        Me.cboPliegoPresupuestal.FormattingEnabled = True
        Me.cboPliegoPresupuestal.Location = New System.Drawing.Point(14, 189)
        Me.cboPliegoPresupuestal.Name = "cboPliegoPresupuestal"
        Me.cboPliegoPresupuestal.Size = New System.Drawing.Size(255, 21)
        Me.cboPliegoPresupuestal.TabIndex = 5
        '
        'Label210
        '
        Me.Label210.Location = New System.Drawing.Point(13, 169)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(264, 24)
        Me.Label210.TabIndex = 4
        Me.Label210.Text = "PLIEGO PRESUPUESTAL"
        '
        'cboOcupacionAplicable
        '
        Me.cboOcupacionAplicable.FormattingEnabled = True
        Me.cboOcupacionAplicable.Location = New System.Drawing.Point(14, 139)
        Me.cboOcupacionAplicable.Name = "cboOcupacionAplicable"
        Me.cboOcupacionAplicable.Size = New System.Drawing.Size(255, 21)
        Me.cboOcupacionAplicable.TabIndex = 3
        '
        'Label211
        '
        Me.Label211.Location = New System.Drawing.Point(13, 124)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(253, 26)
        Me.Label211.TabIndex = 2
        Me.Label211.Text = "OCUPACIÓN APLICABLE AL SECTOR PRIVADO"
        '
        'cboCodigoLDN
        '
        Me.cboCodigoLDN.FormattingEnabled = True
        Me.cboCodigoLDN.Location = New System.Drawing.Point(14, 92)
        Me.cboCodigoLDN.Name = "cboCodigoLDN"
        Me.cboCodigoLDN.Size = New System.Drawing.Size(255, 21)
        Me.cboCodigoLDN.TabIndex = 1
        '
        'Label212
        '
        Me.Label212.Location = New System.Drawing.Point(13, 73)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(253, 26)
        Me.Label212.TabIndex = 0
        Me.Label212.Text = "CÓDIGOS DE LARGA DISTANCIA NACIONAL"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.cboPaisEmisorDoc)
        Me.Panel7.Controls.Add(Me.Label194)
        Me.Panel7.Controls.Add(Me.cboConvenios)
        Me.Panel7.Controls.Add(Me.Label195)
        Me.Panel7.Controls.Add(Me.cboCategoriaOcupacional)
        Me.Panel7.Controls.Add(Me.Label196)
        Me.Panel7.Controls.Add(Me.cboTipoModalidad)
        Me.Panel7.Controls.Add(Me.Label197)
        Me.Panel7.Controls.Add(Me.cboMotivoFinContrato)
        Me.Panel7.Controls.Add(Me.Label198)
        Me.Panel7.Controls.Add(Me.cboTipoPago)
        Me.Panel7.Controls.Add(Me.Label199)
        Me.Panel7.Controls.Add(Me.cboSituacionTrabajador)
        Me.Panel7.Controls.Add(Me.Label200)
        Me.Panel7.Controls.Add(Me.cboEntidadesPrestadoras)
        Me.Panel7.Controls.Add(Me.Label201)
        Me.Panel7.Controls.Add(Me.cboPeriodicidad)
        Me.Panel7.Controls.Add(Me.Label202)
        Me.Panel7.Location = New System.Drawing.Point(311, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(293, 547)
        Me.Panel7.TabIndex = 9
        '
        'cboPaisEmisorDoc
        '
        Me.cboPaisEmisorDoc.FormattingEnabled = True
        Me.cboPaisEmisorDoc.Location = New System.Drawing.Point(17, 494)
        Me.cboPaisEmisorDoc.Name = "cboPaisEmisorDoc"
        Me.cboPaisEmisorDoc.Size = New System.Drawing.Size(255, 21)
        Me.cboPaisEmisorDoc.TabIndex = 17
        '
        'Label194
        '
        Me.Label194.Location = New System.Drawing.Point(15, 473)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(245, 13)
        Me.Label194.TabIndex = 16
        Me.Label194.Text = "PAÍS EMISOR DEL DOCUMENTO"
        '
        'cboConvenios
        '
        Me.cboConvenios.FormattingEnabled = True
        Me.cboConvenios.Location = New System.Drawing.Point(17, 434)
        Me.cboConvenios.Name = "cboConvenios"
        Me.cboConvenios.Size = New System.Drawing.Size(255, 21)
        Me.cboConvenios.TabIndex = 15
        '
        'Label195
        '
        Me.Label195.Location = New System.Drawing.Point(15, 405)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(255, 29)
        Me.Label195.TabIndex = 14
        Me.Label195.Text = "CONVENIOS PARA EVITAR LA DOBLE TRIBUTACIÓN"
        '
        'cboCategoriaOcupacional
        '
        Me.cboCategoriaOcupacional.FormattingEnabled = True
        Me.cboCategoriaOcupacional.Location = New System.Drawing.Point(17, 376)
        Me.cboCategoriaOcupacional.Name = "cboCategoriaOcupacional"
        Me.cboCategoriaOcupacional.Size = New System.Drawing.Size(255, 21)
        Me.cboCategoriaOcupacional.TabIndex = 13
        '
        'Label196
        '
        Me.Label196.Location = New System.Drawing.Point(15, 348)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(255, 26)
        Me.Label196.TabIndex = 12
        Me.Label196.Text = "CATEGORIA OCUPACIONAL DEL TRABAJADOR"
        '
        'cboTipoModalidad
        '
        Me.cboTipoModalidad.FormattingEnabled = True
        Me.cboTipoModalidad.Location = New System.Drawing.Point(17, 316)
        Me.cboTipoModalidad.Name = "cboTipoModalidad"
        Me.cboTipoModalidad.Size = New System.Drawing.Size(255, 21)
        Me.cboTipoModalidad.TabIndex = 11
        '
        'Label197
        '
        Me.Label197.Location = New System.Drawing.Point(15, 288)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(255, 35)
        Me.Label197.TabIndex = 10
        Me.Label197.Text = "TIPO DE MODALIDAD FORMATIVA LABORAL Y OTROS"
        '
        'cboMotivoFinContrato
        '
        Me.cboMotivoFinContrato.FormattingEnabled = True
        Me.cboMotivoFinContrato.Location = New System.Drawing.Point(17, 257)
        Me.cboMotivoFinContrato.Name = "cboMotivoFinContrato"
        Me.cboMotivoFinContrato.Size = New System.Drawing.Size(255, 21)
        Me.cboMotivoFinContrato.TabIndex = 9
        '
        'Label198
        '
        Me.Label198.Location = New System.Drawing.Point(15, 229)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(255, 33)
        Me.Label198.TabIndex = 8
        Me.Label198.Text = "MOTIVO DEL FIN DEL CONTRATO O DE LA BAJA DEL T-REGISTRO"
        '
        'cboTipoPago
        '
        Me.cboTipoPago.FormattingEnabled = True
        Me.cboTipoPago.Location = New System.Drawing.Point(17, 200)
        Me.cboTipoPago.Name = "cboTipoPago"
        Me.cboTipoPago.Size = New System.Drawing.Size(255, 21)
        Me.cboTipoPago.TabIndex = 7
        '
        'Label199
        '
        Me.Label199.Location = New System.Drawing.Point(15, 182)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(233, 13)
        Me.Label199.TabIndex = 6
        Me.Label199.Text = "TIPO DE PAGO"
        '
        'cboSituacionTrabajador
        '
        Me.cboSituacionTrabajador.FormattingEnabled = True
        Me.cboSituacionTrabajador.Location = New System.Drawing.Point(17, 147)
        Me.cboSituacionTrabajador.Name = "cboSituacionTrabajador"
        Me.cboSituacionTrabajador.Size = New System.Drawing.Size(255, 21)
        Me.cboSituacionTrabajador.TabIndex = 5
        '
        'Label200
        '
        Me.Label200.Location = New System.Drawing.Point(15, 130)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(271, 31)
        Me.Label200.TabIndex = 4
        Me.Label200.Text = "SITUACIÓN DEL TRABAJADOR O PENSIONISTA"
        '
        'cboEntidadesPrestadoras
        '
        Me.cboEntidadesPrestadoras.FormattingEnabled = True
        Me.cboEntidadesPrestadoras.Location = New System.Drawing.Point(17, 102)
        Me.cboEntidadesPrestadoras.Name = "cboEntidadesPrestadoras"
        Me.cboEntidadesPrestadoras.Size = New System.Drawing.Size(255, 21)
        Me.cboEntidadesPrestadoras.TabIndex = 3
        '
        'Label201
        '
        Me.Label201.Location = New System.Drawing.Point(15, 74)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(271, 31)
        Me.Label201.TabIndex = 2
        Me.Label201.Text = "ENTIDADES PRESTADORAS DE SALUD-EPS/SERVICIOS PROPIOS"
        '
        'cboPeriodicidad
        '
        Me.cboPeriodicidad.FormattingEnabled = True
        Me.cboPeriodicidad.Location = New System.Drawing.Point(17, 43)
        Me.cboPeriodicidad.Name = "cboPeriodicidad"
        Me.cboPeriodicidad.Size = New System.Drawing.Size(255, 21)
        Me.cboPeriodicidad.TabIndex = 1
        '
        'Label202
        '
        Me.Label202.Location = New System.Drawing.Point(15, 10)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(271, 30)
        Me.Label202.TabIndex = 0
        Me.Label202.Text = "PERIODICIDAD DE LA REMUNERACIÓN O INGRESO"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.cboTipoContrato)
        Me.Panel6.Controls.Add(Me.Label192)
        Me.Panel6.Controls.Add(Me.cboRegimenPensionario)
        Me.Panel6.Controls.Add(Me.Label191)
        Me.Panel6.Controls.Add(Me.cboOcupacion)
        Me.Panel6.Controls.Add(Me.Label190)
        Me.Panel6.Controls.Add(Me.cboSituacionEducativa)
        Me.Panel6.Controls.Add(Me.Label189)
        Me.Panel6.Controls.Add(Me.cboTipoTrabajador)
        Me.Panel6.Controls.Add(Me.Label188)
        Me.Panel6.Controls.Add(Me.cboZona)
        Me.Panel6.Controls.Add(Me.Label187)
        Me.Panel6.Controls.Add(Me.cboVia)
        Me.Panel6.Controls.Add(Me.Label186)
        Me.Panel6.Controls.Add(Me.cboNacionalidad)
        Me.Panel6.Controls.Add(Me.Label185)
        Me.Panel6.Controls.Add(Me.cboTipoDocIdentidad)
        Me.Panel6.Controls.Add(Me.Label213)
        Me.Panel6.Controls.Add(Me.cboTipoActividad)
        Me.Panel6.Controls.Add(Me.Label214)
        Me.Panel6.Location = New System.Drawing.Point(8, 5)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(293, 548)
        Me.Panel6.TabIndex = 8
        '
        'cboTipoContrato
        '
        Me.cboTipoContrato.FormattingEnabled = True
        Me.cboTipoContrato.Location = New System.Drawing.Point(14, 503)
        Me.cboTipoContrato.Name = "cboTipoContrato"
        Me.cboTipoContrato.Size = New System.Drawing.Size(255, 21)
        Me.cboTipoContrato.TabIndex = 19
        '
        'Label192
        '
        Me.Label192.Location = New System.Drawing.Point(13, 468)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(258, 36)
        Me.Label192.TabIndex = 18
        Me.Label192.Text = "TIPO DE CONTRATO DE TRABAJO/CONDICIÓN LABORAL"
        '
        'cboRegimenPensionario
        '
        Me.cboRegimenPensionario.FormattingEnabled = True
        Me.cboRegimenPensionario.Location = New System.Drawing.Point(14, 435)
        Me.cboRegimenPensionario.Name = "cboRegimenPensionario"
        Me.cboRegimenPensionario.Size = New System.Drawing.Size(255, 21)
        Me.cboRegimenPensionario.TabIndex = 17
        '
        'Label191
        '
        Me.Label191.Location = New System.Drawing.Point(14, 419)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(246, 13)
        Me.Label191.TabIndex = 16
        Me.Label191.Text = "RÉGIMEN PENSIONARIO"
        '
        'cboOcupacion
        '
        Me.cboOcupacion.FormattingEnabled = True
        Me.cboOcupacion.Location = New System.Drawing.Point(14, 388)
        Me.cboOcupacion.Name = "cboOcupacion"
        Me.cboOcupacion.Size = New System.Drawing.Size(255, 21)
        Me.cboOcupacion.TabIndex = 15
        '
        'Label190
        '
        Me.Label190.Location = New System.Drawing.Point(15, 346)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(256, 46)
        Me.Label190.TabIndex = 14
        Me.Label190.Text = "OCUPACIÓN APLICABLE A TRABAJ DE SÉCTOR PÚBLICO, OTRAS ENTIDADES  Y PERS EN FORMAC" & _
            "IÓN"
        '
        'cboSituacionEducativa
        '
        Me.cboSituacionEducativa.FormattingEnabled = True
        Me.cboSituacionEducativa.Location = New System.Drawing.Point(16, 312)
        Me.cboSituacionEducativa.Name = "cboSituacionEducativa"
        Me.cboSituacionEducativa.Size = New System.Drawing.Size(255, 21)
        Me.cboSituacionEducativa.TabIndex = 13
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(15, 296)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(129, 13)
        Me.Label189.TabIndex = 12
        Me.Label189.Text = "SITUACIÓN EDUCATIVA"
        '
        'cboTipoTrabajador
        '
        Me.cboTipoTrabajador.FormattingEnabled = True
        Me.cboTipoTrabajador.Location = New System.Drawing.Point(16, 267)
        Me.cboTipoTrabajador.Name = "cboTipoTrabajador"
        Me.cboTipoTrabajador.Size = New System.Drawing.Size(255, 21)
        Me.cboTipoTrabajador.TabIndex = 11
        '
        'Label188
        '
        Me.Label188.Location = New System.Drawing.Point(16, 239)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(255, 34)
        Me.Label188.TabIndex = 10
        Me.Label188.Text = "TIPO DE TRABAJADOR, PENSIONISTA O PRESTADOR DE SERVICIOS"
        '
        'cboZona
        '
        Me.cboZona.FormattingEnabled = True
        Me.cboZona.Location = New System.Drawing.Point(16, 211)
        Me.cboZona.Name = "cboZona"
        Me.cboZona.Size = New System.Drawing.Size(255, 21)
        Me.cboZona.TabIndex = 9
        '
        'Label187
        '
        Me.Label187.Location = New System.Drawing.Point(15, 195)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(221, 13)
        Me.Label187.TabIndex = 8
        Me.Label187.Text = "ZONA"
        '
        'cboVia
        '
        Me.cboVia.FormattingEnabled = True
        Me.cboVia.Location = New System.Drawing.Point(14, 162)
        Me.cboVia.Name = "cboVia"
        Me.cboVia.Size = New System.Drawing.Size(255, 21)
        Me.cboVia.TabIndex = 7
        '
        'Label186
        '
        Me.Label186.Location = New System.Drawing.Point(13, 146)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(213, 13)
        Me.Label186.TabIndex = 6
        Me.Label186.Text = "VÍA"
        '
        'cboNacionalidad
        '
        Me.cboNacionalidad.FormattingEnabled = True
        Me.cboNacionalidad.Location = New System.Drawing.Point(16, 112)
        Me.cboNacionalidad.Name = "cboNacionalidad"
        Me.cboNacionalidad.Size = New System.Drawing.Size(255, 21)
        Me.cboNacionalidad.TabIndex = 5
        '
        'Label185
        '
        Me.Label185.Location = New System.Drawing.Point(15, 96)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(237, 28)
        Me.Label185.TabIndex = 4
        Me.Label185.Text = "NACIONALIDAD"
        '
        'cboTipoDocIdentidad
        '
        Me.cboTipoDocIdentidad.FormattingEnabled = True
        Me.cboTipoDocIdentidad.Location = New System.Drawing.Point(16, 68)
        Me.cboTipoDocIdentidad.Name = "cboTipoDocIdentidad"
        Me.cboTipoDocIdentidad.Size = New System.Drawing.Size(255, 21)
        Me.cboTipoDocIdentidad.TabIndex = 3
        '
        'Label213
        '
        Me.Label213.Location = New System.Drawing.Point(11, 52)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(260, 13)
        Me.Label213.TabIndex = 2
        Me.Label213.Text = "TIPO DE DOCUMENTO DE IDENTIFICACIÓN"
        '
        'cboTipoActividad
        '
        Me.cboTipoActividad.FormattingEnabled = True
        Me.cboTipoActividad.Location = New System.Drawing.Point(16, 26)
        Me.cboTipoActividad.Name = "cboTipoActividad"
        Me.cboTipoActividad.Size = New System.Drawing.Size(255, 21)
        Me.cboTipoActividad.TabIndex = 1
        '
        'Label214
        '
        Me.Label214.Location = New System.Drawing.Point(15, 10)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(256, 13)
        Me.Label214.TabIndex = 0
        Me.Label214.Text = "TIPO DE ACTIVIDAD"
        '
        'ComboEstado
        '
        Me.ComboEstado.FormattingEnabled = True
        Me.ComboEstado.Location = New System.Drawing.Point(109, 8)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(219, 21)
        Me.ComboEstado.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(4, 11)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(99, 13)
        Me.Label33.TabIndex = 466
        Me.Label33.Text = "Estado de Vigencia"
        '
        'ComboMes
        '
        Me.ComboMes.Enabled = False
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(451, 8)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(66, 21)
        Me.ComboMes.TabIndex = 494
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtAno)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Controls.Add(Me.ComboMes)
        Me.PanelCabeza.Controls.Add(Me.ComboEstado)
        Me.PanelCabeza.Controls.Add(Me.Label33)
        Me.PanelCabeza.Location = New System.Drawing.Point(4, 91)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(918, 38)
        Me.PanelCabeza.TabIndex = 495
        '
        'TxtAno
        '
        Me.TxtAno.Enabled = False
        Me.TxtAno.Location = New System.Drawing.Point(523, 9)
        Me.TxtAno.MaxLength = 30
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.Size = New System.Drawing.Size(55, 20)
        Me.TxtAno.TabIndex = 496
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(346, 11)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(84, 13)
        Me.Label29.TabIndex = 495
        Me.Label29.Text = "Mes de Proceso"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(163, 51)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 496
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(233, 51)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 497
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox6.Location = New System.Drawing.Point(0, 724)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(1254, 25)
        Me.PictureBox6.TabIndex = 490
        Me.PictureBox6.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(766, 51)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 230
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 48)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1254, 40)
        Me.PictureBox3.TabIndex = 487
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1254, 48)
        Me.PictureBox2.TabIndex = 486
        Me.PictureBox2.TabStop = False
        '
        'FormERemFicha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1254, 749)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.TabControlFicha)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormERemFicha"
        Me.Text = "Ficha Persona"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControlFicha.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.PboxFotoEmpleado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRut.ResumeLayout(False)
        Me.PanelRut.PerformLayout()
        Me.PanelPersonal.ResumeLayout(False)
        Me.PanelPersonal.PerformLayout()
        Me.PanelPersonal1.ResumeLayout(False)
        Me.PanelPersonal1.PerformLayout()
        Me.PanelCambioCR.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.PanelPago4.ResumeLayout(False)
        Me.PanelPago4.PerformLayout()
        Me.PanelPago3.ResumeLayout(False)
        Me.PanelPago3.PerformLayout()
        Me.PanelFPago2.ResumeLayout(False)
        Me.PanelFPago2.PerformLayout()
        Me.PanelFPago.ResumeLayout(False)
        Me.PanelFPago.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.pnlvolafpnafp.ResumeLayout(False)
        Me.pnlvolafpnafp.PerformLayout()
        Me.Panelprevision.ResumeLayout(False)
        Me.Panelprevision.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelCaja.ResumeLayout(False)
        Me.PanelCaja.PerformLayout()
        Me.PanelAFP.ResumeLayout(False)
        Me.PanelAFP.PerformLayout()
        Me.PanelIsapre1.ResumeLayout(False)
        Me.PanelIsapre1.PerformLayout()
        Me.PanelINP.ResumeLayout(False)
        Me.PanelINP.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.PanelCentraliza.ResumeLayout(False)
        Me.PanelCentraliza.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.PanelTramoAsigna.ResumeLayout(False)
        Me.PanelTramoAsigna.PerformLayout()
        Me.PanelAsignacionFam.ResumeLayout(False)
        CType(Me.DVDcargas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.PanelContratos.ResumeLayout(False)
        Me.PanelContratos.PerformLayout()
        CType(Me.DGVContrato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelContrato.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.PanelNuevoPrestamo.ResumeLayout(False)
        Me.PanelNuevoPrestamo.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVPrestamos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPrestamo.ResumeLayout(False)
        Me.tabFiniquito.ResumeLayout(False)
        Me.tabFiniquito.PerformLayout()
        Me.PanelFiniquitoDetalle.ResumeLayout(False)
        Me.PanelFiniquitoDetalle.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.DGVParam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DGVBuscarV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFiniquitoCabeza.ResumeLayout(False)
        Me.PanelFiniquitoCabeza.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelHaberesPorObraOFaena.ResumeLayout(False)
        Me.PanelHaberesPorObraOFaena.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.PanelIndemNormal.ResumeLayout(False)
        Me.PanelIndemNormal.PerformLayout()
        Me.PanelxObraOFaena.ResumeLayout(False)
        Me.PanelxObraOFaena.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.PanelApv.ResumeLayout(False)
        CType(Me.DGVApv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAPVBotones.ResumeLayout(False)
        Me.PanelApvc.ResumeLayout(False)
        Me.PanelApvc.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.PanelVacaCabeza.ResumeLayout(False)
        Me.PanelVacaCabeza.PerformLayout()
        CType(Me.DGVVaca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVacaBoton.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.PanelPuestoP.ResumeLayout(False)
        Me.PanelPuestoP.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.PanelSubsidio.ResumeLayout(False)
        Me.PanelSubsidio.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.PanelRentas.ResumeLayout(False)
        Me.PanelRentas.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.PanelPersonal2.ResumeLayout(False)
        Me.PanelPersonal2.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.panelNuevaLicencia.ResumeLayout(False)
        Me.panelNuevaLicencia.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLicencia.ResumeLayout(False)
        CType(Me.DgvLicencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
