Partial Class FormERemFicha
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub DisenoFiniquitoPrestamos()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormERemFicha))
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelNuevoPrestamo.Controls.Add(Me.Combo1ano)
        Me.PanelNuevoPrestamo.Controls.Add(Me.Combo1mes)
        Me.PanelNuevoPrestamo.Controls.Add(Me.TxtID)
        Me.PanelNuevoPrestamo.Controls.Add(Me.ButtonAyudaCodVar)
        Me.PanelNuevoPrestamo.Controls.Add(Me.TxtCodVar)
        Me.PanelNuevoPrestamo.Controls.Add(Me.Label165)
        Me.PanelNuevoPrestamo.Controls.Add(Me.ButtonSalirPrestamo)
        Me.PanelNuevoPrestamo.Controls.Add(Me.ButtonGrabarPrestamo)
        Me.PanelNuevoPrestamo.Controls.Add(Me.TxtNCuota)
        Me.PanelNuevoPrestamo.Controls.Add(Me.TxtMontoTotal)
        Me.PanelNuevoPrestamo.Controls.Add(Me.TxtDetalle)
        Me.PanelNuevoPrestamo.Controls.Add(Me.Label1Periodo)
        Me.PanelNuevoPrestamo.Controls.Add(Me.Label162)
        Me.PanelNuevoPrestamo.Controls.Add(Me.Label163)
        Me.PanelNuevoPrestamo.Controls.Add(Me.Label164)
        Me.PanelNuevoPrestamo.Controls.Add(Me.Label161)
        Me.PanelNuevoPrestamo.Controls.Add(Me.PictureBox5)
        Me.PanelNuevoPrestamo.Controls.Add(Me.PictureBox4)
        Me.PanelNuevoPrestamo.Location = New System.Drawing.Point(352, 44)
        Me.PanelNuevoPrestamo.Name = "PanelNuevoPrestamo"
        Me.PanelNuevoPrestamo.Size = New System.Drawing.Size(463, 190)
        Me.PanelNuevoPrestamo.TabIndex = 551
        Me.PanelNuevoPrestamo.Visible = False
        '
        'Combo1ano
        '
        Me.Combo1ano.FormattingEnabled = True
        Me.Combo1ano.Location = New System.Drawing.Point(306, 104)
        Me.Combo1ano.Name = "Combo1ano"
        Me.Combo1ano.Size = New System.Drawing.Size(76, 21)
        Me.Combo1ano.TabIndex = 506
        '
        'Combo1mes
        '
        Me.Combo1mes.FormattingEnabled = True
        Me.Combo1mes.Location = New System.Drawing.Point(256, 104)
        Me.Combo1mes.Name = "Combo1mes"
        Me.Combo1mes.Size = New System.Drawing.Size(44, 21)
        Me.Combo1mes.TabIndex = 505
        '
        'TxtID
        '
        Me.TxtID.Location = New System.Drawing.Point(388, 88)
        Me.TxtID.Name = "TxtID"
        Me.TxtID.ReadOnly = True
        Me.TxtID.Size = New System.Drawing.Size(34, 20)
        Me.TxtID.TabIndex = 504
        Me.TxtID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtID.Visible = False
        '
        'ButtonAyudaCodVar
        '
        Me.ButtonAyudaCodVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCodVar.Location = New System.Drawing.Point(183, 69)
        Me.ButtonAyudaCodVar.Name = "ButtonAyudaCodVar"
        Me.ButtonAyudaCodVar.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCodVar.TabIndex = 503
        Me.ButtonAyudaCodVar.Text = "?"
        Me.ButtonAyudaCodVar.UseVisualStyleBackColor = True
        '
        'TxtCodVar
        '
        Me.TxtCodVar.Location = New System.Drawing.Point(102, 69)
        Me.TxtCodVar.Name = "TxtCodVar"
        Me.TxtCodVar.ReadOnly = True
        Me.TxtCodVar.Size = New System.Drawing.Size(75, 20)
        Me.TxtCodVar.TabIndex = 502
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(16, 72)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(85, 13)
        Me.Label165.TabIndex = 501
        Me.Label165.Text = "Variable a Desc."
        '
        'ButtonSalirPrestamo
        '
        Me.ButtonSalirPrestamo.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirPrestamo.ForeColor = System.Drawing.Color.Black
        Me.ButtonSalirPrestamo.Location = New System.Drawing.Point(438, 3)
        Me.ButtonSalirPrestamo.Name = "ButtonSalirPrestamo"
        Me.ButtonSalirPrestamo.Size = New System.Drawing.Size(22, 20)
        Me.ButtonSalirPrestamo.TabIndex = 500
        Me.ButtonSalirPrestamo.Text = "X"
        Me.ButtonSalirPrestamo.UseVisualStyleBackColor = False
        '
        'ButtonGrabarPrestamo
        '
        Me.ButtonGrabarPrestamo.Location = New System.Drawing.Point(358, 139)
        Me.ButtonGrabarPrestamo.Name = "ButtonGrabarPrestamo"
        Me.ButtonGrabarPrestamo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabarPrestamo.TabIndex = 499
        Me.ButtonGrabarPrestamo.Text = "Grabar"
        Me.ButtonGrabarPrestamo.UseVisualStyleBackColor = True
        '
        'TxtNCuota
        '
        Me.TxtNCuota.Location = New System.Drawing.Point(102, 104)
        Me.TxtNCuota.Name = "TxtNCuota"
        Me.TxtNCuota.Size = New System.Drawing.Size(75, 20)
        Me.TxtNCuota.TabIndex = 494
        Me.TxtNCuota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMontoTotal
        '
        Me.TxtMontoTotal.Location = New System.Drawing.Point(102, 130)
        Me.TxtMontoTotal.MaxLength = 10
        Me.TxtMontoTotal.Name = "TxtMontoTotal"
        Me.TxtMontoTotal.Size = New System.Drawing.Size(75, 20)
        Me.TxtMontoTotal.TabIndex = 495
        Me.TxtMontoTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDetalle
        '
        Me.TxtDetalle.Location = New System.Drawing.Point(103, 43)
        Me.TxtDetalle.MaxLength = 40
        Me.TxtDetalle.Name = "TxtDetalle"
        Me.TxtDetalle.Size = New System.Drawing.Size(319, 20)
        Me.TxtDetalle.TabIndex = 493
        '
        'Label1Periodo
        '
        Me.Label1Periodo.AutoSize = True
        Me.Label1Periodo.Location = New System.Drawing.Point(197, 107)
        Me.Label1Periodo.Name = "Label1Periodo"
        Me.Label1Periodo.Size = New System.Drawing.Size(53, 13)
        Me.Label1Periodo.TabIndex = 498
        Me.Label1Periodo.Text = "1°Periodo"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(16, 107)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(67, 13)
        Me.Label162.TabIndex = 498
        Me.Label162.Text = "N°de Cuotas"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(16, 133)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(64, 13)
        Me.Label163.TabIndex = 497
        Me.Label163.Text = "Monto Total"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(17, 46)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(63, 13)
        Me.Label164.TabIndex = 496
        Me.Label164.Text = "Descripción"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label161.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label161.Location = New System.Drawing.Point(213, 5)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(156, 23)
        Me.Label161.TabIndex = 492
        Me.Label161.Text = "Nuevo Prestamo"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox5.Location = New System.Drawing.Point(0, 165)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(463, 25)
        Me.PictureBox5.TabIndex = 491
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(463, 28)
        Me.PictureBox4.TabIndex = 487
        Me.PictureBox4.TabStop = False
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.Location = New System.Drawing.Point(23, 11)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(147, 16)
        Me.Label154.TabIndex = 550
        Me.Label154.Text = "Prestamos empresa"
        '
        'DGVPrestamos
        '
        Me.DGVPrestamos.AllowUserToAddRows = False
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPrestamos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGVPrestamos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPrestamos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID1, Me.Cliente1, Me.Empresa1, Me.NFicha1, Me.CResultado1, Me.Detalle1, Me.CodVar1, Me.Ano1, Me.Mes1, Me.NCuota1, Me.MontoTotal1, Me.Pagado1, Me.Estado1, Me.IdFichaPago1})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVPrestamos.DefaultCellStyle = DataGridViewCellStyle18
        Me.DGVPrestamos.Location = New System.Drawing.Point(23, 30)
        Me.DGVPrestamos.Name = "DGVPrestamos"
        Me.DGVPrestamos.ReadOnly = True
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPrestamos.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DGVPrestamos.RowHeadersWidth = 21
        Me.DGVPrestamos.Size = New System.Drawing.Size(779, 336)
        Me.DGVPrestamos.TabIndex = 548
        '
        'ID1
        '
        Me.ID1.DataPropertyName = "ID"
        Me.ID1.HeaderText = "ID"
        Me.ID1.Name = "ID1"
        Me.ID1.ReadOnly = True
        Me.ID1.Visible = False
        '
        'Cliente1
        '
        Me.Cliente1.DataPropertyName = "Cliente"
        Me.Cliente1.HeaderText = "Cliente"
        Me.Cliente1.Name = "Cliente1"
        Me.Cliente1.ReadOnly = True
        Me.Cliente1.Visible = False
        '
        'Empresa1
        '
        Me.Empresa1.DataPropertyName = "Empresa"
        Me.Empresa1.HeaderText = "Empresa"
        Me.Empresa1.Name = "Empresa1"
        Me.Empresa1.ReadOnly = True
        Me.Empresa1.Visible = False
        '
        'NFicha1
        '
        Me.NFicha1.DataPropertyName = "NFicha"
        Me.NFicha1.HeaderText = "NFicha"
        Me.NFicha1.Name = "NFicha1"
        Me.NFicha1.ReadOnly = True
        Me.NFicha1.Visible = False
        '
        'CResultado1
        '
        Me.CResultado1.DataPropertyName = "CResultado"
        Me.CResultado1.HeaderText = "Cresultado"
        Me.CResultado1.Name = "CResultado1"
        Me.CResultado1.ReadOnly = True
        Me.CResultado1.Width = 80
        '
        'Detalle1
        '
        Me.Detalle1.DataPropertyName = "Detalle"
        Me.Detalle1.HeaderText = "Detalle"
        Me.Detalle1.Name = "Detalle1"
        Me.Detalle1.ReadOnly = True
        Me.Detalle1.Width = 320
        '
        'CodVar1
        '
        Me.CodVar1.DataPropertyName = "CodVar"
        Me.CodVar1.HeaderText = "CodVar"
        Me.CodVar1.Name = "CodVar1"
        Me.CodVar1.ReadOnly = True
        Me.CodVar1.Width = 50
        '
        'Ano1
        '
        Me.Ano1.DataPropertyName = "Ano"
        Me.Ano1.HeaderText = "Ano"
        Me.Ano1.Name = "Ano1"
        Me.Ano1.ReadOnly = True
        Me.Ano1.Width = 50
        '
        'Mes1
        '
        Me.Mes1.DataPropertyName = "Mes"
        Me.Mes1.HeaderText = "Mes"
        Me.Mes1.Name = "Mes1"
        Me.Mes1.ReadOnly = True
        Me.Mes1.Width = 40
        '
        'NCuota1
        '
        Me.NCuota1.DataPropertyName = "NCuota"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NCuota1.DefaultCellStyle = DataGridViewCellStyle20
        Me.NCuota1.HeaderText = "NCuota"
        Me.NCuota1.Name = "NCuota1"
        Me.NCuota1.ReadOnly = True
        Me.NCuota1.Width = 50
        '
        'MontoTotal1
        '
        Me.MontoTotal1.DataPropertyName = "MontoTotal"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.MontoTotal1.DefaultCellStyle = DataGridViewCellStyle21
        Me.MontoTotal1.HeaderText = "MontoTotal"
        Me.MontoTotal1.Name = "MontoTotal1"
        Me.MontoTotal1.ReadOnly = True
        Me.MontoTotal1.Width = 80
        '
        'Pagado1
        '
        Me.Pagado1.DataPropertyName = "Pagado"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N0"
        Me.Pagado1.DefaultCellStyle = DataGridViewCellStyle22
        Me.Pagado1.HeaderText = "Pagado"
        Me.Pagado1.Name = "Pagado1"
        Me.Pagado1.ReadOnly = True
        Me.Pagado1.Width = 80
        '
        'Estado1
        '
        Me.Estado1.DataPropertyName = "Estado"
        Me.Estado1.HeaderText = "Estado"
        Me.Estado1.Name = "Estado1"
        Me.Estado1.ReadOnly = True
        Me.Estado1.Visible = False
        '
        'IdFichaPago1
        '
        Me.IdFichaPago1.DataPropertyName = "IdFichaPago"
        Me.IdFichaPago1.HeaderText = "IdFichaPago"
        Me.IdFichaPago1.Name = "IdFichaPago1"
        Me.IdFichaPago1.ReadOnly = True
        Me.IdFichaPago1.Visible = False
        '
        'PanelPrestamo
        '
        Me.PanelPrestamo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelPrestamo.Controls.Add(Me.ButtonPrestamoImprimir)
        Me.PanelPrestamo.Controls.Add(Me.BTNIMPPRESTAMO)
        Me.PanelPrestamo.Controls.Add(Me.ButtonPrestamoBorrar)
        Me.PanelPrestamo.Controls.Add(Me.ButtonPrestamoEditar)
        Me.PanelPrestamo.Controls.Add(Me.ButtonPrestamoNuevo)
        Me.PanelPrestamo.Location = New System.Drawing.Point(808, 30)
        Me.PanelPrestamo.Name = "PanelPrestamo"
        Me.PanelPrestamo.Size = New System.Drawing.Size(100, 335)
        Me.PanelPrestamo.TabIndex = 549
        '
        'ButtonPrestamoImprimir
        '
        Me.ButtonPrestamoImprimir.Location = New System.Drawing.Point(12, 116)
        Me.ButtonPrestamoImprimir.Name = "ButtonPrestamoImprimir"
        Me.ButtonPrestamoImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonPrestamoImprimir.TabIndex = 138
        Me.ButtonPrestamoImprimir.Text = "Imprimir"
        Me.ButtonPrestamoImprimir.UseVisualStyleBackColor = True
        '
        'BTNIMPPRESTAMO
        '
        Me.BTNIMPPRESTAMO.Location = New System.Drawing.Point(12, 91)
        Me.BTNIMPPRESTAMO.Name = "BTNIMPPRESTAMO"
        Me.BTNIMPPRESTAMO.Size = New System.Drawing.Size(64, 20)
        Me.BTNIMPPRESTAMO.TabIndex = 137
        Me.BTNIMPPRESTAMO.Text = "Importar"
        Me.BTNIMPPRESTAMO.UseVisualStyleBackColor = True
        '
        'ButtonPrestamoBorrar
        '
        Me.ButtonPrestamoBorrar.Location = New System.Drawing.Point(12, 65)
        Me.ButtonPrestamoBorrar.Name = "ButtonPrestamoBorrar"
        Me.ButtonPrestamoBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonPrestamoBorrar.TabIndex = 134
        Me.ButtonPrestamoBorrar.Text = "Eliminar"
        Me.ButtonPrestamoBorrar.UseVisualStyleBackColor = True
        '
        'ButtonPrestamoEditar
        '
        Me.ButtonPrestamoEditar.Location = New System.Drawing.Point(12, 39)
        Me.ButtonPrestamoEditar.Name = "ButtonPrestamoEditar"
        Me.ButtonPrestamoEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonPrestamoEditar.TabIndex = 132
        Me.ButtonPrestamoEditar.Text = "Editar"
        Me.ButtonPrestamoEditar.UseVisualStyleBackColor = True
        '
        'ButtonPrestamoNuevo
        '
        Me.ButtonPrestamoNuevo.Location = New System.Drawing.Point(12, 13)
        Me.ButtonPrestamoNuevo.Name = "ButtonPrestamoNuevo"
        Me.ButtonPrestamoNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonPrestamoNuevo.TabIndex = 130
        Me.ButtonPrestamoNuevo.Text = "Nuevo"
        Me.ButtonPrestamoNuevo.UseVisualStyleBackColor = True
        '
        'tabFiniquito
        '
        Me.tabFiniquito.Controls.Add(Me.PanelFiniquitoDetalle)
        Me.tabFiniquito.Controls.Add(Me.Cheqfiniquito)
        Me.tabFiniquito.Controls.Add(Me.PanelFiniquitoCabeza)
        Me.tabFiniquito.Controls.Add(Me.TxtidContratof)
        Me.tabFiniquito.Controls.Add(Me.PictureBox1)
        Me.tabFiniquito.Location = New System.Drawing.Point(4, 22)
        Me.tabFiniquito.Name = "tabFiniquito"
        Me.tabFiniquito.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFiniquito.Size = New System.Drawing.Size(1243, 559)
        Me.tabFiniquito.TabIndex = 15
        Me.tabFiniquito.Text = "Finiquito"
        Me.tabFiniquito.UseVisualStyleBackColor = True
        '
        'PanelFiniquitoDetalle
        '
        Me.PanelFiniquitoDetalle.Controls.Add(Me.Panel4)
        Me.PanelFiniquitoDetalle.Controls.Add(Me.txttotalfiniquito)
        Me.PanelFiniquitoDetalle.Controls.Add(Me.Label140)
        Me.PanelFiniquitoDetalle.Controls.Add(Me.ButtonImprFini)
        Me.PanelFiniquitoDetalle.Controls.Add(Me.Label149)
        Me.PanelFiniquitoDetalle.Controls.Add(Me.ComboBoxFormato)
        Me.PanelFiniquitoDetalle.Controls.Add(Me.Button7)
        Me.PanelFiniquitoDetalle.Controls.Add(Me.ButtongrabaF)
        Me.PanelFiniquitoDetalle.Controls.Add(Me.DGVParam)
        Me.PanelFiniquitoDetalle.Controls.Add(Me.Panel2)
        Me.PanelFiniquitoDetalle.Controls.Add(Me.DGVBuscarV)
        Me.PanelFiniquitoDetalle.Location = New System.Drawing.Point(6, 336)
        Me.PanelFiniquitoDetalle.Name = "PanelFiniquitoDetalle"
        Me.PanelFiniquitoDetalle.Size = New System.Drawing.Size(822, 221)
        Me.PanelFiniquitoDetalle.TabIndex = 1529
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Button9)
        Me.Panel4.Location = New System.Drawing.Point(551, 102)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(80, 92)
        Me.Panel4.TabIndex = 1609
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(5, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(66, 23)
        Me.Button9.TabIndex = 533
        Me.Button9.Text = "Actualizar"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'txttotalfiniquito
        '
        Me.txttotalfiniquito.Location = New System.Drawing.Point(406, 200)
        Me.txttotalfiniquito.Name = "txttotalfiniquito"
        Me.txttotalfiniquito.ReadOnly = True
        Me.txttotalfiniquito.Size = New System.Drawing.Size(139, 20)
        Me.txttotalfiniquito.TabIndex = 1607
        Me.txttotalfiniquito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txttotalfiniquito.Visible = False
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.Location = New System.Drawing.Point(316, 204)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(84, 13)
        Me.Label140.TabIndex = 1607
        Me.Label140.Text = "Total a Pagar"
        Me.Label140.Visible = False
        '
        'ButtonImprFini
        '
        Me.ButtonImprFini.Location = New System.Drawing.Point(717, 57)
        Me.ButtonImprFini.Name = "ButtonImprFini"
        Me.ButtonImprFini.Size = New System.Drawing.Size(100, 31)
        Me.ButtonImprFini.TabIndex = 1539
        Me.ButtonImprFini.Text = "Imprimir"
        Me.ButtonImprFini.UseVisualStyleBackColor = True
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(632, 180)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(93, 13)
        Me.Label149.TabIndex = 1540
        Me.Label149.Text = "Formato Impresión"
        '
        'ComboBoxFormato
        '
        Me.ComboBoxFormato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFormato.FormattingEnabled = True
        Me.ComboBoxFormato.Location = New System.Drawing.Point(635, 196)
        Me.ComboBoxFormato.Name = "ComboBoxFormato"
        Me.ComboBoxFormato.Size = New System.Drawing.Size(182, 21)
        Me.ComboBoxFormato.TabIndex = 1538
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(717, 94)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.TabIndex = 1537
        Me.Button7.Text = "Eliminar"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'ButtongrabaF
        '
        Me.ButtongrabaF.Image = CType(resources.GetObject("ButtongrabaF.Image"), System.Drawing.Image)
        Me.ButtongrabaF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtongrabaF.Location = New System.Drawing.Point(717, 17)
        Me.ButtongrabaF.Name = "ButtongrabaF"
        Me.ButtongrabaF.Size = New System.Drawing.Size(100, 34)
        Me.ButtongrabaF.TabIndex = 1608
        Me.ButtongrabaF.Text = "Generar"
        Me.ButtongrabaF.UseVisualStyleBackColor = True
        '
        'DGVParam
        '
        Me.DGVParam.AllowUserToAddRows = False
        Me.DGVParam.AllowUserToDeleteRows = False
        Me.DGVParam.AllowUserToOrderColumns = True
        Me.DGVParam.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVParam.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.DGVParam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParam.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.IdContrato3, Me.IdContdet, Me.IdParametro, Me.Cliente, Me.Empresa, Me.Nombre3, Me.TipoDato, Me.Largo, Me.Estado, Me.Uso, Me.Valor, Me.Obligatorio})
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVParam.DefaultCellStyle = DataGridViewCellStyle41
        Me.DGVParam.Location = New System.Drawing.Point(3, 3)
        Me.DGVParam.Name = "DGVParam"
        Me.DGVParam.ReadOnly = True
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVParam.RowHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.DGVParam.RowHeadersWidth = 10
        Me.DGVParam.RowTemplate.Height = 15
        Me.DGVParam.Size = New System.Drawing.Size(542, 98)
        Me.DGVParam.TabIndex = 1529
        '
        'Id
        '
        Me.Id.DataPropertyName = "IdParametro"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        '
        'IdContrato3
        '
        Me.IdContrato3.DataPropertyName = "IdContrato"
        Me.IdContrato3.HeaderText = "IdContrato"
        Me.IdContrato3.Name = "IdContrato3"
        Me.IdContrato3.ReadOnly = True
        Me.IdContrato3.Visible = False
        '
        'IdContdet
        '
        Me.IdContdet.DataPropertyName = "IdContdet"
        Me.IdContdet.HeaderText = "IdContdet"
        Me.IdContdet.Name = "IdContdet"
        Me.IdContdet.ReadOnly = True
        Me.IdContdet.Visible = False
        '
        'IdParametro
        '
        Me.IdParametro.DataPropertyName = "IdParametro"
        Me.IdParametro.HeaderText = "IdParametro"
        Me.IdParametro.Name = "IdParametro"
        Me.IdParametro.ReadOnly = True
        Me.IdParametro.Visible = False
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        Me.Empresa.Visible = False
        '
        'Nombre3
        '
        Me.Nombre3.DataPropertyName = "Nombre"
        Me.Nombre3.HeaderText = "Nombre"
        Me.Nombre3.Name = "Nombre3"
        Me.Nombre3.ReadOnly = True
        Me.Nombre3.Width = 250
        '
        'TipoDato
        '
        Me.TipoDato.DataPropertyName = "TipoDato"
        Me.TipoDato.HeaderText = "TipoDato"
        Me.TipoDato.Name = "TipoDato"
        Me.TipoDato.ReadOnly = True
        Me.TipoDato.Visible = False
        Me.TipoDato.Width = 90
        '
        'Largo
        '
        Me.Largo.DataPropertyName = "Largo"
        Me.Largo.HeaderText = "Largo"
        Me.Largo.Name = "Largo"
        Me.Largo.ReadOnly = True
        Me.Largo.Visible = False
        Me.Largo.Width = 70
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Visible = False
        '
        'Uso
        '
        Me.Uso.DataPropertyName = "Uso"
        Me.Uso.HeaderText = "Uso"
        Me.Uso.Name = "Uso"
        Me.Uso.ReadOnly = True
        Me.Uso.Visible = False
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 350
        '
        'Obligatorio
        '
        Me.Obligatorio.DataPropertyName = "Obligatorio"
        Me.Obligatorio.HeaderText = "Obligatorio"
        Me.Obligatorio.Name = "Obligatorio"
        Me.Obligatorio.ReadOnly = True
        Me.Obligatorio.Visible = False
        Me.Obligatorio.Width = 80
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ButtonActualizar2)
        Me.Panel2.Controls.Add(Me.ButtonLimpiar)
        Me.Panel2.Controls.Add(Me.ButtonEditFini)
        Me.Panel2.Location = New System.Drawing.Point(551, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(80, 98)
        Me.Panel2.TabIndex = 1526
        '
        'ButtonActualizar2
        '
        Me.ButtonActualizar2.Location = New System.Drawing.Point(5, 61)
        Me.ButtonActualizar2.Name = "ButtonActualizar2"
        Me.ButtonActualizar2.Size = New System.Drawing.Size(66, 23)
        Me.ButtonActualizar2.TabIndex = 533
        Me.ButtonActualizar2.Text = "Actualizar"
        Me.ButtonActualizar2.UseVisualStyleBackColor = True
        '
        'ButtonLimpiar
        '
        Me.ButtonLimpiar.Location = New System.Drawing.Point(5, 32)
        Me.ButtonLimpiar.Name = "ButtonLimpiar"
        Me.ButtonLimpiar.Size = New System.Drawing.Size(66, 23)
        Me.ButtonLimpiar.TabIndex = 532
        Me.ButtonLimpiar.Text = "Limpiar"
        Me.ButtonLimpiar.UseVisualStyleBackColor = True
        '
        'ButtonEditFini
        '
        Me.ButtonEditFini.Location = New System.Drawing.Point(5, 3)
        Me.ButtonEditFini.Name = "ButtonEditFini"
        Me.ButtonEditFini.Size = New System.Drawing.Size(66, 23)
        Me.ButtonEditFini.TabIndex = 531
        Me.ButtonEditFini.Text = "Editar"
        Me.ButtonEditFini.UseVisualStyleBackColor = True
        '
        'DGVBuscarV
        '
        Me.DGVBuscarV.AllowUserToAddRows = False
        Me.DGVBuscarV.AllowUserToDeleteRows = False
        Me.DGVBuscarV.AllowUserToOrderColumns = True
        Me.DGVBuscarV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscarV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.DGVBuscarV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodVar, Me.IdCondet, Me.idcontrato2, Me.cliente2, Me.empresa2, Me.nombre2, Me.RemVarEstado, Me.Uso2, Me.Valor2})
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVBuscarV.DefaultCellStyle = DataGridViewCellStyle44
        Me.DGVBuscarV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVBuscarV.Location = New System.Drawing.Point(3, 102)
        Me.DGVBuscarV.Name = "DGVBuscarV"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscarV.RowHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.DGVBuscarV.RowHeadersWidth = 10
        Me.DGVBuscarV.RowTemplate.Height = 15
        Me.DGVBuscarV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVBuscarV.Size = New System.Drawing.Size(542, 92)
        Me.DGVBuscarV.TabIndex = 1528
        '
        'CodVar
        '
        Me.CodVar.DataPropertyName = "CodVar"
        Me.CodVar.HeaderText = "Cod"
        Me.CodVar.Name = "CodVar"
        Me.CodVar.Width = 50
        '
        'IdCondet
        '
        Me.IdCondet.DataPropertyName = "IdCondet"
        Me.IdCondet.HeaderText = "IdCondet"
        Me.IdCondet.Name = "IdCondet"
        Me.IdCondet.Visible = False
        '
        'idcontrato2
        '
        Me.idcontrato2.DataPropertyName = "idcontrato2"
        Me.idcontrato2.HeaderText = "idcontrato2"
        Me.idcontrato2.Name = "idcontrato2"
        Me.idcontrato2.Visible = False
        '
        'cliente2
        '
        Me.cliente2.DataPropertyName = "cliente2"
        Me.cliente2.HeaderText = "cliente2"
        Me.cliente2.Name = "cliente2"
        Me.cliente2.Visible = False
        '
        'empresa2
        '
        Me.empresa2.DataPropertyName = "empresa2"
        Me.empresa2.HeaderText = "empresa2"
        Me.empresa2.Name = "empresa2"
        Me.empresa2.Visible = False
        '
        'nombre2
        '
        Me.nombre2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre2.DataPropertyName = "nombre2"
        Me.nombre2.HeaderText = "Nombre"
        Me.nombre2.Name = "nombre2"
        '
        'RemVarEstado
        '
        Me.RemVarEstado.DataPropertyName = "Estado2"
        Me.RemVarEstado.HeaderText = "Estado"
        Me.RemVarEstado.Name = "RemVarEstado"
        Me.RemVarEstado.Visible = False
        Me.RemVarEstado.Width = 60
        '
        'Uso2
        '
        Me.Uso2.DataPropertyName = "Uso2"
        Me.Uso2.HeaderText = "Uso2"
        Me.Uso2.Name = "Uso2"
        Me.Uso2.Visible = False
        '
        'Valor2
        '
        Me.Valor2.DataPropertyName = "Valor2"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.Format = "N2"
        DataGridViewCellStyle46.NullValue = Nothing
        Me.Valor2.DefaultCellStyle = DataGridViewCellStyle46
        Me.Valor2.HeaderText = "Valor"
        Me.Valor2.Name = "Valor2"
        Me.Valor2.Width = 150
        '
        'Cheqfiniquito
        '
        Me.Cheqfiniquito.AutoSize = True
        Me.Cheqfiniquito.BackColor = System.Drawing.Color.Silver
        Me.Cheqfiniquito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cheqfiniquito.Location = New System.Drawing.Point(9, 7)
        Me.Cheqfiniquito.Name = "Cheqfiniquito"
        Me.Cheqfiniquito.Size = New System.Drawing.Size(132, 17)
        Me.Cheqfiniquito.TabIndex = 400
        Me.Cheqfiniquito.Text = "Clic para Finiquitar"
        Me.Cheqfiniquito.UseVisualStyleBackColor = False
        '
        'PanelFiniquitoCabeza
        '
        Me.PanelFiniquitoCabeza.Controls.Add(Me.Panel3)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.ComboDerechoIndem)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.TxtJustifica)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.Button6)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.TxtCausal)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.DTPFechaFin)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.DTPFecha1Cont)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.Label134)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.Label122)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.Label106)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.Label120)
        Me.PanelFiniquitoCabeza.Controls.Add(Me.Label100)
        Me.PanelFiniquitoCabeza.Location = New System.Drawing.Point(6, 28)
        Me.PanelFiniquitoCabeza.Name = "PanelFiniquitoCabeza"
        Me.PanelFiniquitoCabeza.Size = New System.Drawing.Size(822, 307)
        Me.PanelFiniquitoCabeza.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Label136)
        Me.Panel3.Controls.Add(Me.txtNL)
        Me.Panel3.Controls.Add(Me.btnCacularVacaciones)
        Me.Panel3.Controls.Add(Me.btnCalcularIndeminizaciòn)
        Me.Panel3.Controls.Add(Me.PanelHaberesPorObraOFaena)
        Me.Panel3.Controls.Add(Me.FlowLayoutPanel2)
        Me.Panel3.Controls.Add(Me.Label61)
        Me.Panel3.Controls.Add(Me.TxtdiasOEmpF)
        Me.Panel3.Controls.Add(Me.Label158)
        Me.Panel3.Controls.Add(Me.txtDiasPagar)
        Me.Panel3.Controls.Add(Me.Label152)
        Me.Panel3.Controls.Add(Me.txt_vactomada)
        Me.Panel3.Controls.Add(Me.Label151)
        Me.Panel3.Controls.Add(Me.Label135)
        Me.Panel3.Controls.Add(Me.TxtValorVacaciones)
        Me.Panel3.Controls.Add(Me.TxtDiasVacCorriF)
        Me.Panel3.Controls.Add(Me.ButtonCalcular)
        Me.Panel3.Controls.Add(Me.Label139)
        Me.Panel3.Controls.Add(Me.Label137)
        Me.Panel3.Controls.Add(Me.txtDiasVacHabf)
        Me.Panel3.Controls.Add(Me.Label146)
        Me.Panel3.Controls.Add(Me.Label144)
        Me.Panel3.Controls.Add(Me.Label145)
        Me.Panel3.Controls.Add(Me.TxtHabImpoSGrat)
        Me.Panel3.Controls.Add(Me.TxtHabImpo)
        Me.Panel3.Controls.Add(Me.Label143)
        Me.Panel3.Controls.Add(Me.Label142)
        Me.Panel3.Controls.Add(Me.Label141)
        Me.Panel3.Controls.Add(Me.TXT1S)
        Me.Panel3.Controls.Add(Me.TXT1)
        Me.Panel3.Controls.Add(Me.TXT2S)
        Me.Panel3.Controls.Add(Me.TXT2)
        Me.Panel3.Controls.Add(Me.TXT3S)
        Me.Panel3.Controls.Add(Me.TXT3)
        Me.Panel3.Location = New System.Drawing.Point(4, 61)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(813, 244)
        Me.Panel3.TabIndex = 1570
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(559, 108)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(94, 13)
        Me.Label136.TabIndex = 1621
        Me.Label136.Text = "Dias No Laborales"
        '
        'txtNL
        '
        Me.txtNL.Location = New System.Drawing.Point(687, 105)
        Me.txtNL.Name = "txtNL"
        Me.txtNL.Size = New System.Drawing.Size(51, 20)
        Me.txtNL.TabIndex = 1605
        Me.txtNL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCacularVacaciones
        '
        Me.btnCacularVacaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCacularVacaciones.Location = New System.Drawing.Point(562, 190)
        Me.btnCacularVacaciones.Name = "btnCacularVacaciones"
        Me.btnCacularVacaciones.Size = New System.Drawing.Size(161, 30)
        Me.btnCacularVacaciones.TabIndex = 1619
        Me.btnCacularVacaciones.Text = "Calcular Vacaciones"
        Me.btnCacularVacaciones.UseVisualStyleBackColor = True
        '
        'btnCalcularIndeminizaciòn
        '
        Me.btnCalcularIndeminizaciòn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcularIndeminizaciòn.Location = New System.Drawing.Point(322, 190)
        Me.btnCalcularIndeminizaciòn.Name = "btnCalcularIndeminizaciòn"
        Me.btnCalcularIndeminizaciòn.Size = New System.Drawing.Size(165, 30)
        Me.btnCalcularIndeminizaciòn.TabIndex = 1618
        Me.btnCalcularIndeminizaciòn.Text = "Calcular Indemnización"
        Me.btnCalcularIndeminizaciòn.UseVisualStyleBackColor = True
        '
        'PanelHaberesPorObraOFaena
        '
        Me.PanelHaberesPorObraOFaena.Controls.Add(Me.txtDiasIndem)
        Me.PanelHaberesPorObraOFaena.Controls.Add(Me.Label184)
        Me.PanelHaberesPorObraOFaena.Controls.Add(Me.TxtHaberIndem)
        Me.PanelHaberesPorObraOFaena.Controls.Add(Me.Label183)
        Me.PanelHaberesPorObraOFaena.Location = New System.Drawing.Point(10, 120)
        Me.PanelHaberesPorObraOFaena.Name = "PanelHaberesPorObraOFaena"
        Me.PanelHaberesPorObraOFaena.Size = New System.Drawing.Size(238, 64)
        Me.PanelHaberesPorObraOFaena.TabIndex = 1617
        '
        'txtDiasIndem
        '
        Me.txtDiasIndem.Location = New System.Drawing.Point(149, 33)
        Me.txtDiasIndem.Name = "txtDiasIndem"
        Me.txtDiasIndem.Size = New System.Drawing.Size(79, 20)
        Me.txtDiasIndem.TabIndex = 1572
        Me.txtDiasIndem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(3, 38)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(121, 13)
        Me.Label184.TabIndex = 1571
        Me.Label184.Text = "Valor Dia Indemnización"
        '
        'TxtHaberIndem
        '
        Me.TxtHaberIndem.Location = New System.Drawing.Point(149, 7)
        Me.TxtHaberIndem.Name = "TxtHaberIndem"
        Me.TxtHaberIndem.Size = New System.Drawing.Size(79, 20)
        Me.TxtHaberIndem.TabIndex = 1570
        Me.TxtHaberIndem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(3, 7)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(77, 26)
        Me.Label183.TabIndex = 1569
        Me.Label183.Text = "Total Haberes " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Indemnización"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.PanelIndemNormal)
        Me.FlowLayoutPanel2.Controls.Add(Me.PanelxObraOFaena)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(272, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(267, 181)
        Me.FlowLayoutPanel2.TabIndex = 1616
        '
        'PanelIndemNormal
        '
        Me.PanelIndemNormal.Controls.Add(Me.Label159)
        Me.PanelIndemNormal.Controls.Add(Me.TxtValorIndemnizacion)
        Me.PanelIndemNormal.Controls.Add(Me.Label147)
        Me.PanelIndemNormal.Controls.Add(Me.Label138)
        Me.PanelIndemNormal.Controls.Add(Me.txtAnosIndem)
        Me.PanelIndemNormal.Location = New System.Drawing.Point(3, 3)
        Me.PanelIndemNormal.Name = "PanelIndemNormal"
        Me.PanelIndemNormal.Size = New System.Drawing.Size(262, 81)
        Me.PanelIndemNormal.TabIndex = 0
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.Location = New System.Drawing.Point(3, 10)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(234, 13)
        Me.Label159.TabIndex = 1612
        Me.Label159.Text = "Cálculo Indemnización Años de Servicio"
        '
        'TxtValorIndemnizacion
        '
        Me.TxtValorIndemnizacion.Location = New System.Drawing.Point(129, 52)
        Me.TxtValorIndemnizacion.Name = "TxtValorIndemnizacion"
        Me.TxtValorIndemnizacion.Size = New System.Drawing.Size(95, 20)
        Me.TxtValorIndemnizacion.TabIndex = 1568
        Me.TxtValorIndemnizacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(5, 31)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(87, 13)
        Me.Label147.TabIndex = 1567
        Me.Label147.Text = "Años de Servicio"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.Location = New System.Drawing.Point(3, 55)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(126, 13)
        Me.Label138.TabIndex = 1565
        Me.Label138.Text = "Valor a Pagar Indem."
        '
        'txtAnosIndem
        '
        Me.txtAnosIndem.Location = New System.Drawing.Point(128, 28)
        Me.txtAnosIndem.Name = "txtAnosIndem"
        Me.txtAnosIndem.Size = New System.Drawing.Size(49, 20)
        Me.txtAnosIndem.TabIndex = 418
        Me.txtAnosIndem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelxObraOFaena
        '
        Me.PanelxObraOFaena.Controls.Add(Me.Label160)
        Me.PanelxObraOFaena.Controls.Add(Me.TxtValorIndemnizacionObraoFaena)
        Me.PanelxObraOFaena.Controls.Add(Me.Label181)
        Me.PanelxObraOFaena.Controls.Add(Me.Label182)
        Me.PanelxObraOFaena.Controls.Add(Me.TxtMesesIndem)
        Me.PanelxObraOFaena.Location = New System.Drawing.Point(3, 90)
        Me.PanelxObraOFaena.Name = "PanelxObraOFaena"
        Me.PanelxObraOFaena.Size = New System.Drawing.Size(261, 85)
        Me.PanelxObraOFaena.TabIndex = 1
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.Location = New System.Drawing.Point(7, 12)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(237, 13)
        Me.Label160.TabIndex = 1617
        Me.Label160.Text = "Cálculo Indemnización por Obra o Faena"
        '
        'TxtValorIndemnizacionObraoFaena
        '
        Me.TxtValorIndemnizacionObraoFaena.Location = New System.Drawing.Point(133, 56)
        Me.TxtValorIndemnizacionObraoFaena.Name = "TxtValorIndemnizacionObraoFaena"
        Me.TxtValorIndemnizacionObraoFaena.Size = New System.Drawing.Size(91, 20)
        Me.TxtValorIndemnizacionObraoFaena.TabIndex = 1614
        Me.TxtValorIndemnizacionObraoFaena.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(9, 35)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(94, 13)
        Me.Label181.TabIndex = 1615
        Me.Label181.Text = "Meses de Servicio"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.Location = New System.Drawing.Point(7, 59)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(126, 13)
        Me.Label182.TabIndex = 1614
        Me.Label182.Text = "Valor a Pagar Indem."
        '
        'TxtMesesIndem
        '
        Me.TxtMesesIndem.Location = New System.Drawing.Point(132, 32)
        Me.TxtMesesIndem.Name = "TxtMesesIndem"
        Me.TxtMesesIndem.Size = New System.Drawing.Size(49, 20)
        Me.TxtMesesIndem.TabIndex = 1613
        Me.TxtMesesIndem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(559, 61)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(94, 13)
        Me.Label61.TabIndex = 1615
        Me.Label61.Text = "Días Vac.Progres."
        '
        'TxtdiasOEmpF
        '
        Me.TxtdiasOEmpF.Location = New System.Drawing.Point(687, 58)
        Me.TxtdiasOEmpF.Name = "TxtdiasOEmpF"
        Me.TxtdiasOEmpF.Size = New System.Drawing.Size(52, 20)
        Me.TxtdiasOEmpF.TabIndex = 1602
        Me.TxtdiasOEmpF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(559, 16)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(207, 13)
        Me.Label158.TabIndex = 1611
        Me.Label158.Text = "Cálculo Vacaciones Proporcionales"
        '
        'txtDiasPagar
        '
        Me.txtDiasPagar.Location = New System.Drawing.Point(744, 105)
        Me.txtDiasPagar.Name = "txtDiasPagar"
        Me.txtDiasPagar.Size = New System.Drawing.Size(51, 20)
        Me.txtDiasPagar.TabIndex = 1605
        Me.txtDiasPagar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiasPagar.Visible = False
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(559, 135)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(70, 13)
        Me.Label152.TabIndex = 1609
        Me.Label152.Text = "Días a Pagar"
        '
        'txt_vactomada
        '
        Me.txt_vactomada.Location = New System.Drawing.Point(687, 82)
        Me.txt_vactomada.Name = "txt_vactomada"
        Me.txt_vactomada.Size = New System.Drawing.Size(51, 20)
        Me.txt_vactomada.TabIndex = 1604
        Me.txt_vactomada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(559, 85)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(126, 13)
        Me.Label151.TabIndex = 1607
        Me.Label151.Text = "Dias Vac. Hab. Tomadas"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(8, 224)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(605, 13)
        Me.Label135.TabIndex = 1606
        Me.Label135.Text = "Para el cálculo de Días Corrido, debe llenar el Calendario Laboral en Menú Remune" &
    "raciones/Configuración/Calendario Laboral"
        '
        'TxtValorVacaciones
        '
        Me.TxtValorVacaciones.Location = New System.Drawing.Point(687, 152)
        Me.TxtValorVacaciones.Name = "TxtValorVacaciones"
        Me.TxtValorVacaciones.Size = New System.Drawing.Size(94, 20)
        Me.TxtValorVacaciones.TabIndex = 1607
        Me.TxtValorVacaciones.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDiasVacCorriF
        '
        Me.TxtDiasVacCorriF.Location = New System.Drawing.Point(687, 128)
        Me.TxtDiasVacCorriF.Name = "TxtDiasVacCorriF"
        Me.TxtDiasVacCorriF.Size = New System.Drawing.Size(51, 20)
        Me.TxtDiasVacCorriF.TabIndex = 1606
        Me.TxtDiasVacCorriF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonCalcular
        '
        Me.ButtonCalcular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalcular.Location = New System.Drawing.Point(56, 190)
        Me.ButtonCalcular.Name = "ButtonCalcular"
        Me.ButtonCalcular.Size = New System.Drawing.Size(165, 30)
        Me.ButtonCalcular.TabIndex = 412
        Me.ButtonCalcular.Text = "Ver Datos"
        Me.ButtonCalcular.UseVisualStyleBackColor = True
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.Location = New System.Drawing.Point(559, 156)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(118, 13)
        Me.Label139.TabIndex = 1604
        Me.Label139.Text = "Valor a Pagar Vac. "
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(559, 37)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(93, 13)
        Me.Label137.TabIndex = 1603
        Me.Label137.Text = "Días Vac. Hábiles"
        '
        'txtDiasVacHabf
        '
        Me.txtDiasVacHabf.Enabled = False
        Me.txtDiasVacHabf.Location = New System.Drawing.Point(687, 34)
        Me.txtDiasVacHabf.Name = "txtDiasVacHabf"
        Me.txtDiasVacHabf.Size = New System.Drawing.Size(52, 20)
        Me.txtDiasVacHabf.TabIndex = 1601
        Me.txtDiasVacHabf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(153, 6)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(95, 13)
        Me.Label146.TabIndex = 1571
        Me.Label146.Text = "Haber Vacaciones"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(7, 98)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(51, 13)
        Me.Label144.TabIndex = 1568
        Me.Label144.Text = "Promedio"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(71, 6)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(71, 13)
        Me.Label145.TabIndex = 1560
        Me.Label145.Text = "Haber Indem."
        '
        'TxtHabImpoSGrat
        '
        Me.TxtHabImpoSGrat.Location = New System.Drawing.Point(159, 94)
        Me.TxtHabImpoSGrat.Name = "TxtHabImpoSGrat"
        Me.TxtHabImpoSGrat.Size = New System.Drawing.Size(79, 20)
        Me.TxtHabImpoSGrat.TabIndex = 414
        Me.TxtHabImpoSGrat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtHabImpo
        '
        Me.TxtHabImpo.Location = New System.Drawing.Point(73, 94)
        Me.TxtHabImpo.Name = "TxtHabImpo"
        Me.TxtHabImpo.Size = New System.Drawing.Size(79, 20)
        Me.TxtHabImpo.TabIndex = 416
        Me.TxtHabImpo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(7, 74)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(64, 13)
        Me.Label143.TabIndex = 1561
        Me.Label143.Text = "Hace 3 mes"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(7, 51)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(64, 13)
        Me.Label142.TabIndex = 1559
        Me.Label142.Text = "Hace 2 mes"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(7, 28)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(64, 13)
        Me.Label141.TabIndex = 1558
        Me.Label141.Text = "Hace 1 mes"
        '
        'TXT1S
        '
        Me.TXT1S.Location = New System.Drawing.Point(159, 25)
        Me.TXT1S.Name = "TXT1S"
        Me.TXT1S.Size = New System.Drawing.Size(79, 20)
        Me.TXT1S.TabIndex = 1565
        Me.TXT1S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT1
        '
        Me.TXT1.Location = New System.Drawing.Point(74, 25)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.Size = New System.Drawing.Size(79, 20)
        Me.TXT1.TabIndex = 1562
        Me.TXT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT2S
        '
        Me.TXT2S.Location = New System.Drawing.Point(159, 49)
        Me.TXT2S.Name = "TXT2S"
        Me.TXT2S.Size = New System.Drawing.Size(79, 20)
        Me.TXT2S.TabIndex = 1566
        Me.TXT2S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT2
        '
        Me.TXT2.Location = New System.Drawing.Point(74, 49)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(79, 20)
        Me.TXT2.TabIndex = 1563
        Me.TXT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT3S
        '
        Me.TXT3S.Location = New System.Drawing.Point(159, 71)
        Me.TXT3S.Name = "TXT3S"
        Me.TXT3S.Size = New System.Drawing.Size(79, 20)
        Me.TXT3S.TabIndex = 1567
        Me.TXT3S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT3
        '
        Me.TXT3.Location = New System.Drawing.Point(74, 71)
        Me.TXT3.Name = "TXT3"
        Me.TXT3.Size = New System.Drawing.Size(78, 20)
        Me.TXT3.TabIndex = 1564
        Me.TXT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboDerechoIndem
        '
        Me.ComboDerechoIndem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDerechoIndem.FormattingEnabled = True
        Me.ComboDerechoIndem.Location = New System.Drawing.Point(551, 6)
        Me.ComboDerechoIndem.Name = "ComboDerechoIndem"
        Me.ComboDerechoIndem.Size = New System.Drawing.Size(70, 21)
        Me.ComboDerechoIndem.TabIndex = 406
        '
        'TxtJustifica
        '
        Me.TxtJustifica.Location = New System.Drawing.Point(499, 32)
        Me.TxtJustifica.MaxLength = 85
        Me.TxtJustifica.Multiline = True
        Me.TxtJustifica.Name = "TxtJustifica"
        Me.TxtJustifica.Size = New System.Drawing.Size(273, 22)
        Me.TxtJustifica.TabIndex = 410
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(396, 33)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(18, 19)
        Me.Button6.TabIndex = 408
        Me.Button6.Text = "?"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TxtCausal
        '
        Me.TxtCausal.Location = New System.Drawing.Point(48, 33)
        Me.TxtCausal.MaxLength = 85
        Me.TxtCausal.Multiline = True
        Me.TxtCausal.Name = "TxtCausal"
        Me.TxtCausal.ReadOnly = True
        Me.TxtCausal.Size = New System.Drawing.Size(342, 19)
        Me.TxtCausal.TabIndex = 568
        '
        'DTPFechaFin
        '
        Me.DTPFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaFin.Location = New System.Drawing.Point(323, 7)
        Me.DTPFechaFin.Name = "DTPFechaFin"
        Me.DTPFechaFin.Size = New System.Drawing.Size(91, 20)
        Me.DTPFechaFin.TabIndex = 404
        '
        'DTPFecha1Cont
        '
        Me.DTPFecha1Cont.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha1Cont.Location = New System.Drawing.Point(136, 7)
        Me.DTPFecha1Cont.Name = "DTPFecha1Cont"
        Me.DTPFecha1Cont.Size = New System.Drawing.Size(91, 20)
        Me.DTPFecha1Cont.TabIndex = 402
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(428, 9)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(119, 13)
        Me.Label134.TabIndex = 558
        Me.Label134.Text = "Derecho Indemnización"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(428, 36)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(65, 13)
        Me.Label122.TabIndex = 557
        Me.Label122.Text = "Justificación"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(3, 35)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(39, 13)
        Me.Label106.TabIndex = 556
        Me.Label106.Text = "Causal"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(240, 10)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(79, 13)
        Me.Label120.TabIndex = 555
        Me.Label120.Text = "Fecha Finiquito"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
    End Sub

End Class
