Partial Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InicializaControlesPantalla()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMenuPpal))
        ToolStripMenuItem5.Text = "--------------------------------"
        'ParamContToolStripMenuItem2
        ParamContToolStripMenuItem2.Name = "ParamContToolStripMenuItem2"
        ParamContToolStripMenuItem2.Size = New System.Drawing.Size(234, 22)
        ParamContToolStripMenuItem2.Text = "Parametros"
        'CrearVouchersDeAperturaToolStripMenuItem
        CrearVouchersDeAperturaToolStripMenuItem.Name = "CrearVouchersDeAperturaToolStripMenuItem"
        CrearVouchersDeAperturaToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        CrearVouchersDeAperturaToolStripMenuItem.Text = "Crear Vouchers de Apertura"
        'ConfiguraBalancesToolStripMenuItem
        ConfiguraBalancesToolStripMenuItem.Name = "ConfiguraBalancesToolStripMenuItem"
        ConfiguraBalancesToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        ConfiguraBalancesToolStripMenuItem.Text = "Configura Balances"
        'Mov2ToolStripMenuItem
        Mov2ToolStripMenuItem.Name = "Mov2ToolStripMenuItem"
        Mov2ToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Mov2ToolStripMenuItem.Text = "Mov2"
        'Label5
        Label5.AutoSize = True
        Label5.BackColor = System.Drawing.Color.White
        Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.DimGray
        Label5.Location = New System.Drawing.Point(58, 174)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(50, 13)
        Label5.TabIndex = 9
        Label5.Text = "Periodo"
        'LblEmpresa
        LblEmpresa.AutoSize = True
        LblEmpresa.BackColor = System.Drawing.Color.White
        LblEmpresa.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblEmpresa.ForeColor = System.Drawing.Color.Gray
        LblEmpresa.Location = New System.Drawing.Point(134, 113)
        LblEmpresa.Name = "LblEmpresa"
        LblEmpresa.Size = New System.Drawing.Size(44, 13)
        LblEmpresa.TabIndex = 10
        LblEmpresa.Text = "Label6"
        'LblUsuario
        LblUsuario.AutoSize = True
        LblUsuario.BackColor = System.Drawing.Color.White
        LblUsuario.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblUsuario.ForeColor = System.Drawing.Color.Gray
        LblUsuario.Location = New System.Drawing.Point(134, 96)
        LblUsuario.Name = "LblUsuario"
        LblUsuario.Size = New System.Drawing.Size(44, 13)
        LblUsuario.TabIndex = 11
        LblUsuario.Text = "Label7"
        'LblPeriodo
        LblPeriodo.AutoSize = True
        LblPeriodo.BackColor = System.Drawing.Color.Transparent
        LblPeriodo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblPeriodo.ForeColor = System.Drawing.Color.Gray
        LblPeriodo.Location = New System.Drawing.Point(134, 176)
        LblPeriodo.Name = "LblPeriodo"
        LblPeriodo.Size = New System.Drawing.Size(44, 13)
        LblPeriodo.TabIndex = 12
        LblPeriodo.Text = "Label8"
        'LblFecha
        LblFecha.AutoSize = True
        LblFecha.BackColor = System.Drawing.Color.White
        LblFecha.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblFecha.ForeColor = System.Drawing.Color.Gray
        LblFecha.Location = New System.Drawing.Point(134, 190)
        LblFecha.Name = "LblFecha"
        LblFecha.Size = New System.Drawing.Size(44, 13)
        LblFecha.TabIndex = 14
        LblFecha.Text = "Label8"
        'LblObra
        LblObra.AutoSize = True
        LblObra.BackColor = System.Drawing.Color.White
        LblObra.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblObra.ForeColor = System.Drawing.Color.Gray
        LblObra.Location = New System.Drawing.Point(134, 129)
        LblObra.Name = "LblObra"
        LblObra.Size = New System.Drawing.Size(44, 13)
        LblObra.TabIndex = 14
        LblObra.Text = "Label8"
        'ButtonEmpresaObra
        ButtonEmpresaObra.ForeColor = System.Drawing.Color.Gray
        ButtonEmpresaObra.Location = New System.Drawing.Point(628, 69)
        ButtonEmpresaObra.Name = "ButtonEmpresaObra"
        ButtonEmpresaObra.Size = New System.Drawing.Size(129, 25)
        ButtonEmpresaObra.TabIndex = 15
        ButtonEmpresaObra.Text = "Cambio Empresa/Obra"
        ButtonEmpresaObra.UseVisualStyleBackColor = True
        'ButtonPeriodosCont
        ButtonPeriodosCont.ForeColor = System.Drawing.Color.Gray
        ButtonPeriodosCont.Location = New System.Drawing.Point(396, 69)
        ButtonPeriodosCont.Name = "ButtonPeriodosCont"
        ButtonPeriodosCont.Size = New System.Drawing.Size(113, 25)
        ButtonPeriodosCont.TabIndex = 16
        ButtonPeriodosCont.Text = "Periodos Contables"
        ButtonPeriodosCont.UseVisualStyleBackColor = True
        'ButtonUsuario
        ButtonUsuario.ForeColor = System.Drawing.Color.Gray
        ButtonUsuario.Location = New System.Drawing.Point(517, 69)
        ButtonUsuario.Name = "ButtonUsuario"
        ButtonUsuario.Size = New System.Drawing.Size(105, 25)
        ButtonUsuario.TabIndex = 19
        ButtonUsuario.Text = "Cambia Usuarios"
        ButtonUsuario.UseVisualStyleBackColor = True
        'Label11
        Label11.AutoSize = True
        Label11.BackColor = System.Drawing.Color.White
        Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.DimGray
        Label11.Location = New System.Drawing.Point(57, 111)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(57, 13)
        Label11.TabIndex = 7
        Label11.Text = "Empresa"
        'Label12
        Label12.AutoSize = True
        Label12.BackColor = System.Drawing.Color.White
        Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.DimGray
        Label12.Location = New System.Drawing.Point(57, 96)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(50, 13)
        Label12.TabIndex = 8
        Label12.Text = "Usuario"
        'Label17
        Label17.AutoSize = True
        Label17.BackColor = System.Drawing.Color.White
        Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.Color.DimGray
        Label17.Location = New System.Drawing.Point(58, 190)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(40, 13)
        Label17.TabIndex = 13
        Label17.Text = "Fecha"
        'LabelObra
        LabelObra.AutoSize = True
        LabelObra.BackColor = System.Drawing.Color.White
        LabelObra.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelObra.ForeColor = System.Drawing.Color.DimGray
        LabelObra.Location = New System.Drawing.Point(57, 127)
        LabelObra.Name = "LabelObra"
        LabelObra.Size = New System.Drawing.Size(35, 13)
        LabelObra.TabIndex = 13
        LabelObra.Text = "Obra"
        'Label21
        Label21.AutoSize = True
        Label21.BackColor = System.Drawing.Color.White
        Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label21.ForeColor = System.Drawing.Color.DimGray
        Label21.Location = New System.Drawing.Point(58, 205)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(49, 13)
        Label21.TabIndex = 17
        Label21.Text = "Version"
        'RTxtTextoTorverex
        RTxtTextoTorverex.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        RTxtTextoTorverex.BorderStyle = System.Windows.Forms.BorderStyle.None
        RTxtTextoTorverex.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RTxtTextoTorverex.ForeColor = System.Drawing.Color.DimGray
        RTxtTextoTorverex.Location = New System.Drawing.Point(43, 525)
        RTxtTextoTorverex.MaxLength = 1000
        RTxtTextoTorverex.Name = "RTxtTextoTorverex"
        RTxtTextoTorverex.ReadOnly = True
        RTxtTextoTorverex.Size = New System.Drawing.Size(231, 151)
        RTxtTextoTorverex.TabIndex = 28
        RTxtTextoTorverex.Text = ""
        RTxtTextoTorverex.Visible = False
        'TxtTituloTorverex
        TxtTituloTorverex.BorderStyle = System.Windows.Forms.BorderStyle.None
        TxtTituloTorverex.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtTituloTorverex.ForeColor = System.Drawing.Color.DimGray
        TxtTituloTorverex.Location = New System.Drawing.Point(1127, 565)
        TxtTituloTorverex.Name = "TxtTituloTorverex"
        TxtTituloTorverex.Size = New System.Drawing.Size(231, 14)
        TxtTituloTorverex.TabIndex = 33
        TxtTituloTorverex.Visible = False
        'TxtTituloEmpresa
        TxtTituloEmpresa.BackColor = System.Drawing.Color.White
        TxtTituloEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.None
        TxtTituloEmpresa.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtTituloEmpresa.ForeColor = System.Drawing.Color.DimGray
        TxtTituloEmpresa.Location = New System.Drawing.Point(41, 515)
        TxtTituloEmpresa.Name = "TxtTituloEmpresa"
        TxtTituloEmpresa.Size = New System.Drawing.Size(264, 14)
        TxtTituloEmpresa.TabIndex = 34
        TxtTituloEmpresa.Visible = False
        'Rtxttextoempresa
        Rtxttextoempresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Rtxttextoempresa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Rtxttextoempresa.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Rtxttextoempresa.ForeColor = System.Drawing.Color.DimGray
        Rtxttextoempresa.Location = New System.Drawing.Point(1163, 567)
        Rtxttextoempresa.MaxLength = 1000
        Rtxttextoempresa.Name = "Rtxttextoempresa"
        Rtxttextoempresa.ReadOnly = True
        Rtxttextoempresa.Size = New System.Drawing.Size(207, 96)
        Rtxttextoempresa.TabIndex = 36
        Rtxttextoempresa.Text = "Nuevo Módulo de Control de maquinaria Arrendada, digitación diaria de reporte, l" & _
    "iquidación y facturación sencilla. Controla combustible y sus rendimientos, cost" & _
    "os al instante."
        Rtxttextoempresa.Visible = False
        'ButtonSoporte
        ButtonSoporte.ForeColor = System.Drawing.Color.Gray
        ButtonSoporte.Location = New System.Drawing.Point(885, 69)
        ButtonSoporte.Name = "ButtonSoporte"
        ButtonSoporte.Size = New System.Drawing.Size(103, 25)
        ButtonSoporte.TabIndex = 40
        ButtonSoporte.Text = "Soporte On Line"
        ButtonSoporte.UseVisualStyleBackColor = True
        'ButtonNovedades
        ButtonNovedades.ForeColor = System.Drawing.Color.Gray
        ButtonNovedades.Location = New System.Drawing.Point(451, 68)
        ButtonNovedades.Name = "ButtonNovedades"
        ButtonNovedades.Size = New System.Drawing.Size(88, 25)
        ButtonNovedades.TabIndex = 41
        ButtonNovedades.Text = "Novedades"
        ButtonNovedades.UseVisualStyleBackColor = True
        ButtonNovedades.Visible = False
        'ButtonCambioClave
        ButtonCambioClave.ForeColor = System.Drawing.Color.Gray
        ButtonCambioClave.Location = New System.Drawing.Point(763, 69)
        ButtonCambioClave.Name = "ButtonCambioClave"
        ButtonCambioClave.Size = New System.Drawing.Size(113, 25)
        ButtonCambioClave.TabIndex = 42
        ButtonCambioClave.Text = "Cambio de Clave"
        ButtonCambioClave.UseVisualStyleBackColor = True
        'Label1
        Label1.AutoSize = True
        Label1.BackColor = System.Drawing.Color.White
        Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.DimGray
        Label1.Location = New System.Drawing.Point(57, 160)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(72, 13)
        Label1.TabIndex = 43
        Label1.Text = "CResultado"
        'LblCr
        LblCr.AutoSize = True
        LblCr.BackColor = System.Drawing.Color.White
        LblCr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblCr.ForeColor = System.Drawing.Color.Gray
        LblCr.Location = New System.Drawing.Point(134, 161)
        LblCr.Name = "LblCr"
        LblCr.Size = New System.Drawing.Size(44, 13)
        LblCr.TabIndex = 44
        LblCr.Text = "Label8"
        'ButtonSoportePriririx
        ButtonSoportePriririx.ForeColor = System.Drawing.Color.Gray
        ButtonSoportePriririx.Location = New System.Drawing.Point(1208, 625)
        ButtonSoportePriririx.Name = "ButtonSoportePriririx"
        ButtonSoportePriririx.Size = New System.Drawing.Size(150, 25)
        ButtonSoportePriririx.TabIndex = 45
        ButtonSoportePriririx.Text = "Soporte On Line Torverex"
        ButtonSoportePriririx.UseVisualStyleBackColor = True
        'ButtonAprobadores
        ButtonAprobadores.ForeColor = System.Drawing.Color.Gray
        ButtonAprobadores.Location = New System.Drawing.Point(993, 69)
        ButtonAprobadores.Name = "ButtonAprobadores"
        ButtonAprobadores.Size = New System.Drawing.Size(101, 25)
        ButtonAprobadores.TabIndex = 47
        ButtonAprobadores.Text = "Aprobaciones"
        ButtonAprobadores.UseVisualStyleBackColor = True
        'ButtonMantenedorPartidas
        ButtonMantenedorPartidas.ForeColor = System.Drawing.Color.Gray
        ButtonMantenedorPartidas.Location = New System.Drawing.Point(1208, 625)
        ButtonMantenedorPartidas.Name = "ButtonMantenedorPartidas"
        ButtonMantenedorPartidas.Size = New System.Drawing.Size(150, 25)
        ButtonMantenedorPartidas.TabIndex = 48
        ButtonMantenedorPartidas.Text = "Mantenedor Partidas"
        ButtonMantenedorPartidas.UseVisualStyleBackColor = True
        'LinkLabel1
        LinkLabel1.AutoSize = True
        LinkLabel1.Location = New System.Drawing.Point(206, 596)
        LinkLabel1.Name = "LinkLabel1"
        LinkLabel1.Size = New System.Drawing.Size(81, 13)
        LinkLabel1.TabIndex = 49
        LinkLabel1.TabStop = True
        LinkLabel1.Text = "www.vendor.example"
        LinkLabel1.Visible = False
        'Button2
        Button2.ForeColor = System.Drawing.Color.Gray
        Button2.Location = New System.Drawing.Point(600, 101)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(88, 25)
        Button2.TabIndex = 52
        Button2.Text = "Gantt"
        Button2.UseVisualStyleBackColor = True
        Button2.Visible = False
        'LblProyecto
        LblProyecto.AutoSize = True
        LblProyecto.BackColor = System.Drawing.Color.White
        LblProyecto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblProyecto.ForeColor = System.Drawing.Color.Gray
        LblProyecto.Location = New System.Drawing.Point(134, 145)
        LblProyecto.Name = "LblProyecto"
        LblProyecto.Size = New System.Drawing.Size(44, 13)
        LblProyecto.TabIndex = 54
        LblProyecto.Text = "Label8"
        'Label4
        Label4.AutoSize = True
        Label4.BackColor = System.Drawing.Color.White
        Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.DimGray
        Label4.Location = New System.Drawing.Point(57, 143)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(57, 13)
        Label4.TabIndex = 53
        Label4.Text = "Proyecto"
        'LblCliente
        LblCliente.AutoSize = True
        LblCliente.BackColor = System.Drawing.Color.White
        LblCliente.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblCliente.ForeColor = System.Drawing.Color.Gray
        LblCliente.Location = New System.Drawing.Point(135, 81)
        LblCliente.Name = "LblCliente"
        LblCliente.Size = New System.Drawing.Size(44, 13)
        LblCliente.TabIndex = 56
        LblCliente.Text = "Label7"
        'Label6
        Label6.AutoSize = True
        Label6.BackColor = System.Drawing.Color.White
        Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.DimGray
        Label6.Location = New System.Drawing.Point(58, 81)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(47, 13)
        Label6.TabIndex = 55
        Label6.Text = "Cliente"
        'DGVRecursos
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.AllowUserToDeleteRows = False
        Me.DGVRecursos.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DGVRecursos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVRecursos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVRecursos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVRecursos.BackgroundColor = System.Drawing.Color.White
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGVRecursos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.RaisedHorizontal
        Me.DGVRecursos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Fecha, Me.Descripcion, Me.Menu1, Me.Version})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGVRecursos.GridColor = System.Drawing.Color.White
        Me.DGVRecursos.Location = New System.Drawing.Point(383, 718)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVRecursos.RowHeadersVisible = False
        Me.DGVRecursos.RowHeadersWidth = 10
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DGVRecursos.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGVRecursos.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.Size = New System.Drawing.Size(596, 135)
        Me.DGVRecursos.TabIndex = 523
        Me.DGVRecursos.Visible = False
        'Id
        Me.Id.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Id.DataPropertyName = "Id"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        Me.Id.DefaultCellStyle = DataGridViewCellStyle6
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        Me.Id.Width = 30
        'Fecha
        Me.Fecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fecha.DataPropertyName = "Fecha"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.Format = "D"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Fecha.DefaultCellStyle = DataGridViewCellStyle7
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Visible = False
        Me.Fecha.Width = 200
        'Descripcion
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Descripcion.DataPropertyName = "Descripcion"
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        Me.Descripcion.DefaultCellStyle = DataGridViewCellStyle8
        Me.Descripcion.HeaderText = "Detalle de Actualizaciones"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        'Menu1
        Me.Menu1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Menu1.DataPropertyName = "Menu"
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Gray
        Me.Menu1.DefaultCellStyle = DataGridViewCellStyle9
        Me.Menu1.HeaderText = "Menu"
        Me.Menu1.Name = "Menu1"
        Me.Menu1.ReadOnly = True
        'Version
        Me.Version.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Version.DataPropertyName = "Version"
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Gray
        Me.Version.DefaultCellStyle = DataGridViewCellStyle10
        Me.Version.HeaderText = "Version"
        Me.Version.Name = "Version"
        Me.Version.ReadOnly = True
        Me.Version.Width = 60
        'LblBDatos
        LblBDatos.AutoSize = True
        LblBDatos.BackColor = System.Drawing.Color.White
        LblBDatos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblBDatos.ForeColor = System.Drawing.Color.Gray
        LblBDatos.Location = New System.Drawing.Point(188, 205)
        LblBDatos.Name = "LblBDatos"
        LblBDatos.Size = New System.Drawing.Size(31, 13)
        LblBDatos.TabIndex = 527
        LblBDatos.Text = "XXX"
        LblBDatos.Visible = False
        'Label9
        Label9.AutoSize = True
        Label9.BackColor = System.Drawing.Color.White
        Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.DimGray
        Label9.Location = New System.Drawing.Point(188, 190)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(52, 13)
        Label9.TabIndex = 526
        Label9.Text = "B.Datos"
        Label9.Visible = False
        'ButtonCobranzaTorverex
        ButtonCobranzaTorverex.ForeColor = System.Drawing.Color.Gray
        ButtonCobranzaTorverex.Location = New System.Drawing.Point(504, 101)
        ButtonCobranzaTorverex.Name = "ButtonCobranzaTorverex"
        ButtonCobranzaTorverex.Size = New System.Drawing.Size(88, 25)
        ButtonCobranzaTorverex.TabIndex = 528
        ButtonCobranzaTorverex.Text = "Cobranza Torverex"
        ButtonCobranzaTorverex.UseVisualStyleBackColor = True
        ButtonCobranzaTorverex.Visible = False
        'Panel5
        Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel5.Controls.Add(Me.Panel10)
        Panel5.Controls.Add(Me.Panel9)
        Panel5.Controls.Add(Me.Label18)
        Panel5.Controls.Add(Me.Label20)
        Panel5.Controls.Add(Me.PictureBox3)
        Panel5.Controls.Add(Me.Label22)
        Panel5.Controls.Add(Me.ButtonNovedades)
        Panel5.Controls.Add(Me.PictureBox1)
        Panel5.Location = New System.Drawing.Point(12, 567)
        Panel5.Name = "Panel5"
        Panel5.Size = New System.Drawing.Size(102, 94)
        Panel5.TabIndex = 532
        Panel5.Visible = False
        'Panel10
        Panel10.Controls.Add(Me.BtnNoMastrarNunca)
        Panel10.Controls.Add(Me.BtnEncueResMaTarde)
        Panel10.Controls.Add(Me.BtnEncueSinEnviar)
        Panel10.Controls.Add(Me.BtnEncueEnviar)
        Panel10.Location = New System.Drawing.Point(1164, 73)
        Panel10.Name = "Panel10"
        Panel10.Size = New System.Drawing.Size(100, 361)
        Panel10.TabIndex = 532
        'BtnNoMastrarNunca
        BtnNoMastrarNunca.ForeColor = System.Drawing.Color.Black
        BtnNoMastrarNunca.Location = New System.Drawing.Point(13, 302)
        BtnNoMastrarNunca.Name = "BtnNoMastrarNunca"
        BtnNoMastrarNunca.Size = New System.Drawing.Size(75, 56)
        BtnNoMastrarNunca.TabIndex = 4
        BtnNoMastrarNunca.Text = "No mostrar más Encuestas "
        BtnNoMastrarNunca.UseVisualStyleBackColor = True
        'BtnEncueResMaTarde
        BtnEncueResMaTarde.ForeColor = System.Drawing.Color.Black
        BtnEncueResMaTarde.Location = New System.Drawing.Point(13, 96)
        BtnEncueResMaTarde.Name = "BtnEncueResMaTarde"
        BtnEncueResMaTarde.Size = New System.Drawing.Size(75, 56)
        BtnEncueResMaTarde.TabIndex = 2
        BtnEncueResMaTarde.Text = "Enviar Mas Tarde"
        BtnEncueResMaTarde.UseVisualStyleBackColor = True
        'BtnEncueSinEnviar
        BtnEncueSinEnviar.ForeColor = System.Drawing.Color.Black
        BtnEncueSinEnviar.Location = New System.Drawing.Point(13, 190)
        BtnEncueSinEnviar.Name = "BtnEncueSinEnviar"
        BtnEncueSinEnviar.Size = New System.Drawing.Size(75, 56)
        BtnEncueSinEnviar.TabIndex = 1
        BtnEncueSinEnviar.Text = "Enviar Sin Responder"
        BtnEncueSinEnviar.UseVisualStyleBackColor = True
        'BtnEncueEnviar
        BtnEncueEnviar.ForeColor = System.Drawing.Color.Black
        BtnEncueEnviar.Location = New System.Drawing.Point(13, 15)
        BtnEncueEnviar.Name = "BtnEncueEnviar"
        BtnEncueEnviar.Size = New System.Drawing.Size(75, 56)
        BtnEncueEnviar.TabIndex = 0
        BtnEncueEnviar.Text = "Enviar"
        BtnEncueEnviar.UseVisualStyleBackColor = True
        'Panel9
        Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel9.Controls.Add(Me.DgImportacab)
        Panel9.Location = New System.Drawing.Point(3, 71)
        Panel9.Name = "Panel9"
        Panel9.Size = New System.Drawing.Size(1141, 369)
        Panel9.TabIndex = 4
        'DgImportacab
        Me.DgImportacab.AllowUserToAddRows = False
        Me.DgImportacab.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        Me.DgImportacab.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DgImportacab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgImportacab.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgImportacab.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DgImportacab.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgImportacab.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idsoporte, Me.TextoOriginal, Me.Respuesta1, Me.Respuesta2, Me.Respuesta3, Me.Respuesta4, Me.Respuesta5, Me.ComentarioEncuesta})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgImportacab.DefaultCellStyle = DataGridViewCellStyle13
        Me.DgImportacab.Location = New System.Drawing.Point(3, 1)
        Me.DgImportacab.MultiSelect = False
        Me.DgImportacab.Name = "DgImportacab"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgImportacab.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DgImportacab.RowHeadersWidth = 11
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        Me.DgImportacab.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DgImportacab.Size = New System.Drawing.Size(1121, 361)
        Me.DgImportacab.TabIndex = 531
        'idsoporte
        Me.idsoporte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.idsoporte.DataPropertyName = "idsoporte"
        Me.idsoporte.HeaderText = "Soporte"
        Me.idsoporte.Name = "idsoporte"
        Me.idsoporte.Width = 69
        'TextoOriginal
        Me.TextoOriginal.DataPropertyName = "texto"
        Me.TextoOriginal.HeaderText = "Texto Original del Soporte"
        Me.TextoOriginal.Name = "TextoOriginal"
        Me.TextoOriginal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TextoOriginal.Width = 1000
        'Respuesta1
        Me.Respuesta1.DataPropertyName = "Respuesta1"
        Me.Respuesta1.HeaderText = "Muy Bueno"
        Me.Respuesta1.Name = "Respuesta1"
        Me.Respuesta1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Respuesta1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        'Respuesta2
        Me.Respuesta2.DataPropertyName = "Respuesta2"
        Me.Respuesta2.HeaderText = "Bueno"
        Me.Respuesta2.Name = "Respuesta2"
        Me.Respuesta2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Respuesta2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        'Respuesta3
        Me.Respuesta3.DataPropertyName = "Respuesta3"
        Me.Respuesta3.HeaderText = "Regular"
        Me.Respuesta3.Name = "Respuesta3"
        Me.Respuesta3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Respuesta3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        'Respuesta4
        Me.Respuesta4.DataPropertyName = "Respuesta4"
        Me.Respuesta4.HeaderText = "Malo"
        Me.Respuesta4.Name = "Respuesta4"
        Me.Respuesta4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Respuesta4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        'Respuesta5
        Me.Respuesta5.DataPropertyName = "Respuesta5"
        Me.Respuesta5.HeaderText = "Muy Malo"
        Me.Respuesta5.Name = "Respuesta5"
        Me.Respuesta5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Respuesta5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        'ComentarioEncuesta
        Me.ComentarioEncuesta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ComentarioEncuesta.DataPropertyName = "ComentarioEncuesta"
        Me.ComentarioEncuesta.HeaderText = "Comentario"
        Me.ComentarioEncuesta.Name = "ComentarioEncuesta"
        Me.ComentarioEncuesta.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        'Label18
        Label18.AutoSize = True
        Label18.ForeColor = System.Drawing.Color.Black
        Label18.Location = New System.Drawing.Point(311, 27)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(276, 13)
        Label18.TabIndex = 3
        Label18.Text = "Su opinión es muy importante, Favor ayudenos a mejorar."
        'Label20
        Label20.AutoSize = True
        Label20.ForeColor = System.Drawing.Color.Black
        Label20.Location = New System.Drawing.Point(311, 27)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(0, 13)
        Label20.TabIndex = 2
        'PictureBox3
        PictureBox3.Location = New System.Drawing.Point(3, 6)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New System.Drawing.Size(302, 61)
        PictureBox3.TabIndex = 1
        PictureBox3.TabStop = False
        'Label22
        Label22.AutoSize = True
        Label22.ForeColor = System.Drawing.Color.Black
        Label22.Location = New System.Drawing.Point(311, 6)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(228, 13)
        Label22.TabIndex = 0
        Label22.Text = "Tenemos un  compromiso hacia la excelencia ."
        'PictureBox1
        PictureBox1.BackColor = System.Drawing.Color.LightSteelBlue
        PictureBox1.Location = New System.Drawing.Point(60, -33)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(127, 74)
        PictureBox1.TabIndex = 37
        PictureBox1.TabStop = False
        PictureBox1.Visible = False
        'ButtonVerUsuario
        ButtonVerUsuario.ForeColor = System.Drawing.Color.Gray
        ButtonVerUsuario.Location = New System.Drawing.Point(694, 101)
        ButtonVerUsuario.Name = "ButtonVerUsuario"
        ButtonVerUsuario.Size = New System.Drawing.Size(88, 25)
        ButtonVerUsuario.TabIndex = 533
        ButtonVerUsuario.Text = "Ver Usuario"
        ButtonVerUsuario.UseVisualStyleBackColor = True
        ButtonVerUsuario.Visible = False
        'Button1
        Button1.ForeColor = System.Drawing.Color.Gray
        Button1.Location = New System.Drawing.Point(788, 101)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(88, 25)
        Button1.TabIndex = 534
        Button1.Text = "encriptar"
        Button1.UseVisualStyleBackColor = True
        Button1.Visible = False
        'LKLBLVERSION
        LKLBLVERSION.AutoSize = True
        LKLBLVERSION.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LKLBLVERSION.Location = New System.Drawing.Point(134, 205)
        LKLBLVERSION.Name = "LKLBLVERSION"
        LKLBLVERSION.Size = New System.Drawing.Size(31, 13)
        LKLBLVERSION.TabIndex = 536
        LKLBLVERSION.TabStop = True
        LKLBLVERSION.Text = "XXX"
        'btnadmtipodoc
        btnadmtipodoc.ForeColor = System.Drawing.Color.Gray
        btnadmtipodoc.Location = New System.Drawing.Point(882, 101)
        btnadmtipodoc.Name = "btnadmtipodoc"
        btnadmtipodoc.Size = New System.Drawing.Size(88, 25)
        btnadmtipodoc.TabIndex = 537
        btnadmtipodoc.Text = "Admin Tipodoc"
        btnadmtipodoc.UseVisualStyleBackColor = True
        btnadmtipodoc.Visible = False
        'LblServidor
        LblServidor.AutoSize = True
        LblServidor.BackColor = System.Drawing.Color.White
        LblServidor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblServidor.ForeColor = System.Drawing.Color.Gray
        LblServidor.Location = New System.Drawing.Point(184, 176)
        LblServidor.Name = "LblServidor"
        LblServidor.Size = New System.Drawing.Size(31, 13)
        LblServidor.TabIndex = 525
        LblServidor.Text = "XXX"
        LblServidor.Visible = False
        'Label7
        Label7.AutoSize = True
        Label7.BackColor = System.Drawing.Color.White
        Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.DimGray
        Label7.Location = New System.Drawing.Point(184, 160)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(56, 13)
        Label7.TabIndex = 524
        Label7.Text = "Servidor"
        Label7.Visible = False
        'lblTelefono
        lblTelefono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTelefono.ForeColor = System.Drawing.Color.DimGray
        lblTelefono.Location = New System.Drawing.Point(55, 222)
        lblTelefono.Name = "lblTelefono"
        lblTelefono.Size = New System.Drawing.Size(190, 26)
        lblTelefono.TabIndex = 46
        lblTelefono.Text = "Soporte Telefónico: 2000 0000 Anexo 100"
        lblTelefono.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblHorario
        lblHorario.ForeColor = System.Drawing.Color.DimGray
        lblHorario.Location = New System.Drawing.Point(70, 250)
        lblHorario.Name = "lblHorario"
        lblHorario.Size = New System.Drawing.Size(154, 13)
        lblHorario.TabIndex = 544
        lblHorario.Text = "Horario: 8:00 - 17:00"
        lblHorario.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lnkWeb
        lnkWeb.Location = New System.Drawing.Point(70, 264)
        lnkWeb.Name = "lnkWeb"
        lnkWeb.Size = New System.Drawing.Size(154, 13)
        lnkWeb.TabIndex = 545
        lnkWeb.TabStop = True
        lnkWeb.Text = "https://vendor.example/"
        lnkWeb.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'PanelNovedades
        PanelNovedades.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        PanelNovedades.Controls.Add(Me.GroupBox1)
        PanelNovedades.Location = New System.Drawing.Point(306, 470)
        PanelNovedades.Name = "PanelNovedades"
        PanelNovedades.Size = New System.Drawing.Size(917, 210)
        PanelNovedades.TabIndex = 546
        PanelNovedades.Visible = False
        'GroupBox1
        GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox1.Controls.Add(Me.TxtNovedades)
        GroupBox1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.Gray
        GroupBox1.Location = New System.Drawing.Point(21, 10)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(866, 196)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        GroupBox1.Text = "Novedades"
        'TxtNovedades
        TxtNovedades.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        TxtNovedades.BackColor = System.Drawing.Color.White
        TxtNovedades.BorderStyle = System.Windows.Forms.BorderStyle.None
        TxtNovedades.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtNovedades.ForeColor = System.Drawing.Color.Gray
        TxtNovedades.Location = New System.Drawing.Point(6, 30)
        TxtNovedades.Multiline = True
        TxtNovedades.Name = "TxtNovedades"
        TxtNovedades.ReadOnly = True
        TxtNovedades.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TxtNovedades.Size = New System.Drawing.Size(840, 160)
        TxtNovedades.TabIndex = 0
        'PanelNotSoporte
        PanelNotSoporte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        PanelNotSoporte.Controls.Add(Me.ButtonOmitirTodo)
        PanelNotSoporte.Controls.Add(Me.DGVNotSoporte)
        PanelNotSoporte.Location = New System.Drawing.Point(643, 145)
        PanelNotSoporte.Name = "PanelNotSoporte"
        PanelNotSoporte.Size = New System.Drawing.Size(360, 217)
        PanelNotSoporte.TabIndex = 547
        PanelNotSoporte.Visible = False
        'ButtonOmitirTodo
        ButtonOmitirTodo.ForeColor = System.Drawing.Color.Black
        ButtonOmitirTodo.Location = New System.Drawing.Point(244, 22)
        ButtonOmitirTodo.Name = "ButtonOmitirTodo"
        ButtonOmitirTodo.Size = New System.Drawing.Size(76, 20)
        ButtonOmitirTodo.TabIndex = 2
        ButtonOmitirTodo.Text = "Omitir Todo"
        ButtonOmitirTodo.UseVisualStyleBackColor = True
        'DGVNotSoporte
        Me.DGVNotSoporte.AllowUserToAddRows = False
        Me.DGVNotSoporte.AllowUserToDeleteRows = False
        Me.DGVNotSoporte.BackgroundColor = System.Drawing.Color.White
        Me.DGVNotSoporte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGVNotSoporte.ColumnHeadersHeight = 28
        Me.DGVNotSoporte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVNotSoporte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Soporte, Me.IdSoporteDet, Me.Ver, Me.Omitir})
        Me.DGVNotSoporte.Location = New System.Drawing.Point(12, 16)
        Me.DGVNotSoporte.Name = "DGVNotSoporte"
        Me.DGVNotSoporte.ReadOnly = True
        Me.DGVNotSoporte.RowHeadersVisible = False
        Me.DGVNotSoporte.RowHeadersWidth = 11
        Me.DGVNotSoporte.Size = New System.Drawing.Size(345, 177)
        Me.DGVNotSoporte.TabIndex = 0
        'Soporte
        Me.Soporte.DataPropertyName = "Soporte"
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        Me.Soporte.DefaultCellStyle = DataGridViewCellStyle16
        Me.Soporte.FillWeight = 240.0!
        Me.Soporte.HeaderText = "Notificaciones Soporte"
        Me.Soporte.MinimumWidth = 220
        Me.Soporte.Name = "Soporte"
        Me.Soporte.ReadOnly = True
        Me.Soporte.Width = 220
        'IdSoporteDet
        Me.IdSoporteDet.DataPropertyName = "IdSoporteDet"
        Me.IdSoporteDet.HeaderText = "IdSoporteDet"
        Me.IdSoporteDet.Name = "IdSoporteDet"
        Me.IdSoporteDet.ReadOnly = True
        Me.IdSoporteDet.Visible = False
        'Ver
        Me.Ver.DataPropertyName = "Ver"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ver.DefaultCellStyle = DataGridViewCellStyle17
        Me.Ver.FillWeight = 45.0!
        Me.Ver.HeaderText = ""
        Me.Ver.Name = "Ver"
        Me.Ver.ReadOnly = True
        Me.Ver.Text = "Ver"
        Me.Ver.Width = 45
        'Omitir
        Me.Omitir.DataPropertyName = "Omitir"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Omitir.DefaultCellStyle = DataGridViewCellStyle18
        Me.Omitir.FillWeight = 80.0!
        Me.Omitir.HeaderText = ""
        Me.Omitir.Name = "Omitir"
        Me.Omitir.ReadOnly = True
        Me.Omitir.Text = "Omitir"
        Me.Omitir.Width = 60
        'PictureEmpresa
        PictureEmpresa.Image = CType(resources.GetObject("PictureEmpresa.Image"), System.Drawing.Image)
        PictureEmpresa.Location = New System.Drawing.Point(40, 298)
        PictureEmpresa.Name = "PictureEmpresa"
        PictureEmpresa.Size = New System.Drawing.Size(260, 196)
        PictureEmpresa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureEmpresa.TabIndex = 20
        PictureEmpresa.TabStop = False
        'PictureBox4
        PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        PictureBox4.InitialImage = Nothing
        PictureBox4.Location = New System.Drawing.Point(43, 71)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(209, 215)
        PictureBox4.TabIndex = 32
        PictureBox4.TabStop = False
        'PictureSuperior
        PictureSuperior.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        PictureSuperior.Image = CType(resources.GetObject("PictureSuperior.Image"), System.Drawing.Image)
        PictureSuperior.Location = New System.Drawing.Point(306, 44)
        PictureSuperior.Name = "PictureSuperior"
        PictureSuperior.Size = New System.Drawing.Size(886, 515)
        PictureSuperior.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        PictureSuperior.TabIndex = 31
        PictureSuperior.TabStop = False
        'InformeINEToolStripMenuItem
        InformeINEToolStripMenuItem.Name = "InformeINEToolStripMenuItem"
        InformeINEToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        InformeINEToolStripMenuItem.Text = "Informe INE"
        'FormMenuPpal
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1028, 609)
        Me.Controls.Add(PanelNotSoporte)
        Me.Controls.Add(PanelNovedades)
        Me.Controls.Add(lnkWeb)
        Me.Controls.Add(lblHorario)
        Me.Controls.Add(lblTelefono)
        Me.Controls.Add(btnadmtipodoc)
        Me.Controls.Add(PictureEmpresa)
        Me.Controls.Add(LKLBLVERSION)
        Me.Controls.Add(Button1)
        Me.Controls.Add(ButtonVerUsuario)
        Me.Controls.Add(ButtonCobranzaTorverex)
        Me.Controls.Add(LblBDatos)
        Me.Controls.Add(Label9)
        Me.Controls.Add(LblServidor)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(LblCliente)
        Me.Controls.Add(Label6)
        Me.Controls.Add(LblProyecto)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Button2)
        Me.Controls.Add(LinkLabel1)
        Me.Controls.Add(ButtonMantenedorPartidas)
        Me.Controls.Add(ButtonAprobadores)
        Me.Controls.Add(ButtonSoportePriririx)
        Me.Controls.Add(LblCr)
        Me.Controls.Add(Label1)
        Me.Controls.Add(ButtonCambioClave)
        Me.Controls.Add(ButtonSoporte)
        Me.Controls.Add(Rtxttextoempresa)
        Me.Controls.Add(TxtTituloEmpresa)
        Me.Controls.Add(TxtTituloTorverex)
        Me.Controls.Add(RTxtTextoTorverex)
        Me.Controls.Add(ButtonUsuario)
        Me.Controls.Add(Label21)
        Me.Controls.Add(ButtonPeriodosCont)
        Me.Controls.Add(ButtonEmpresaObra)
        Me.Controls.Add(LblObra)
        Me.Controls.Add(LabelObra)
        Me.Controls.Add(LblFecha)
        Me.Controls.Add(Label17)
        Me.Controls.Add(LblPeriodo)
        Me.Controls.Add(LblUsuario)
        Me.Controls.Add(LblEmpresa)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label12)
        Me.Controls.Add(Label11)
        Me.Controls.Add(MenuStrip1)
        Me.Controls.Add(PictureBox4)
        Me.Controls.Add(PictureSuperior)
        Me.Controls.Add(Panel5)
        Me.ForeColor = System.Drawing.Color.White
        Me.MainMenuStrip = MenuStrip1
        Me.Name = "FormMenuPpal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema Constructor 1.0"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Panel5.ResumeLayout(False)
        Panel5.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Panel9.ResumeLayout(False)
        CType(Me.DgImportacab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        PanelNovedades.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        PanelNotSoporte.ResumeLayout(False)
        CType(Me.DGVNotSoporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureSuperior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
