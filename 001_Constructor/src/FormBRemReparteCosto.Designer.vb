Partial Class FormBRemReparteCosto
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        ButtonAyuda = New System.Windows.Forms.Button()
        ButtonSeleccionar = New System.Windows.Forms.Button()
        Label1 = New System.Windows.Forms.Label()
        PictureBox2 = New System.Windows.Forms.PictureBox()
        ButtonBuscar = New System.Windows.Forms.Button()
        TxtApellido1 = New System.Windows.Forms.TextBox()
        Label2 = New System.Windows.Forms.Label()
        PictureBox1 = New System.Windows.Forms.PictureBox()
        ButtonEditar = New System.Windows.Forms.Button()
        DGVBuscar = New System.Windows.Forms.DataGridView()
        Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        IdFicha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Nficha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Apellido1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Apellido2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        obra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Cargo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Labor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        cresultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Asignar = New System.Windows.Forms.DataGridViewButtonColumn()
        estratero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CostoEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        PictureBox3 = New System.Windows.Forms.PictureBox()
        TxtApellido2 = New System.Windows.Forms.TextBox()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        TxtCargo1 = New System.Windows.Forms.TextBox()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        ComboBoxestado = New System.Windows.Forms.ComboBox()
        ComboCResultado = New System.Windows.Forms.ComboBox()
        txtRut = New System.Windows.Forms.TextBox()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        ComboMes = New System.Windows.Forms.ComboBox()
        ComboAno = New System.Windows.Forms.ComboBox()
        Label11 = New System.Windows.Forms.Label()
        ComboBoxNomina = New System.Windows.Forms.ComboBox()
        ComboBoxOrden = New System.Windows.Forms.ComboBox()
        Label10 = New System.Windows.Forms.Label()
        LabelDescuadrado = New System.Windows.Forms.Label()
        ButtonEliminarLinea = New System.Windows.Forms.Button()
        txtSumaCant = New System.Windows.Forms.TextBox()
        Label12 = New System.Windows.Forms.Label()
        DGVdetalle = New System.Windows.Forms.DataGridView()
        Iddet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Id2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Area = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NombreAreaAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        NombrePartidaAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        idrec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        recurso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        unidadB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CantidadB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CostoEmpresaB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Iddetpar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Idanalisis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Factor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Cresultado1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        PanelGrabar = New System.Windows.Forms.Panel()
        LblNombre = New System.Windows.Forms.Label()
        TextBox1 = New System.Windows.Forms.TextBox()
        TxtIddet = New System.Windows.Forms.TextBox()
        TxtFactor = New System.Windows.Forms.TextBox()
        TxtNombreArea = New System.Windows.Forms.TextBox()
        TxtId = New System.Windows.Forms.TextBox()
        TxtCargo2 = New System.Windows.Forms.TextBox()
        TxtIdFicha = New System.Windows.Forms.TextBox()
        TxtApellidoM1 = New System.Windows.Forms.TextBox()
        TxtApellidoP1 = New System.Windows.Forms.TextBox()
        TxtNombre = New System.Windows.Forms.TextBox()
        TxtNombrePartida = New System.Windows.Forms.TextBox()
        TxtCodigoArea = New System.Windows.Forms.TextBox()
        Label13 = New System.Windows.Forms.Label()
        TxtPartida = New System.Windows.Forms.TextBox()
        Label14 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        LabelMoneda = New System.Windows.Forms.Label()
        TxtValorPorRepartir = New System.Windows.Forms.TextBox()
        TxtPorcejePorRepartir = New System.Windows.Forms.TextBox()
        TxtIdAnalisis = New System.Windows.Forms.TextBox()
        TxtCantidadPorRepartir = New System.Windows.Forms.TextBox()
        Label18 = New System.Windows.Forms.Label()
        TxtUnidad = New System.Windows.Forms.TextBox()
        Label19 = New System.Windows.Forms.Label()
        TxtNombrerec = New System.Windows.Forms.TextBox()
        TxtIdRec = New System.Windows.Forms.TextBox()
        Label24 = New System.Windows.Forms.Label()
        ButtonGrabar = New System.Windows.Forms.Button()
        TxtIdDet1 = New System.Windows.Forms.TextBox()
        ComboBoxObra = New System.Windows.Forms.ComboBox()
        Label21 = New System.Windows.Forms.Label()
        Panel2 = New System.Windows.Forms.Panel()
        ButtonBuscaP = New System.Windows.Forms.Button()
        Label26 = New System.Windows.Forms.Label()
        TxtBPartida = New System.Windows.Forms.TextBox()
        PanelRec = New System.Windows.Forms.Panel()
        ListBRecurso = New System.Windows.Forms.ListBox()
        ButtonSeleccionar2 = New System.Windows.Forms.Button()
        ListBpartida = New System.Windows.Forms.ListBox()
        ListBArea = New System.Windows.Forms.ListBox()
        ButtonElimCentr = New System.Windows.Forms.Button()
        BtnImportar = New System.Windows.Forms.Button()
        Panel1 = New System.Windows.Forms.Panel()
        Label20 = New System.Windows.Forms.Label()
        TxtCantRepartido = New System.Windows.Forms.TextBox()
        Label15 = New System.Windows.Forms.Label()
        TxtPorcRepartido = New System.Windows.Forms.TextBox()
        Label17 = New System.Windows.Forms.Label()
        TxtValorRepartido = New System.Windows.Forms.TextBox()
        LblDescuadre = New System.Windows.Forms.Label()
        ButtonImportaRem = New System.Windows.Forms.Button()
        CType(PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DGVdetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        PanelGrabar.SuspendLayout()
        Panel2.SuspendLayout()
        PanelRec.SuspendLayout()
        Panel1.SuspendLayout()
        SuspendLayout()
        '
        'ButtonAyuda
        '
        ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        ButtonAyuda.Location = New System.Drawing.Point(968, 12)
        ButtonAyuda.Name = "ButtonAyuda"
        ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        ButtonAyuda.TabIndex = 89
        ButtonAyuda.Text = "?"
        ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonSeleccionar
        '
        ButtonSeleccionar.Location = New System.Drawing.Point(5, 49)
        ButtonSeleccionar.Name = "ButtonSeleccionar"
        ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        ButtonSeleccionar.TabIndex = 85
        ButtonSeleccionar.Text = "Ver Ficha"
        ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.BackColor = System.Drawing.Color.PowderBlue
        Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Label1.Location = New System.Drawing.Point(700, 12)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(279, 23)
        Label1.TabIndex = 93
        Label1.Text = "Centralización a Costo Edición"
        '
        'PictureBox2
        '
        PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        PictureBox2.Location = New System.Drawing.Point(0, 0)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New System.Drawing.Size(1097, 45)
        PictureBox2.TabIndex = 92
        PictureBox2.TabStop = False
        '
        'ButtonBuscar
        '
        ButtonBuscar.Location = New System.Drawing.Point(1062, 83)
        ButtonBuscar.Name = "ButtonBuscar"
        ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        ButtonBuscar.TabIndex = 83
        ButtonBuscar.Text = "Buscar"
        ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtApellido1
        '
        TxtApellido1.Location = New System.Drawing.Point(103, 85)
        TxtApellido1.Name = "TxtApellido1"
        TxtApellido1.Size = New System.Drawing.Size(104, 20)
        TxtApellido1.TabIndex = 82
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(13, 88)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(66, 13)
        Label2.TabIndex = 91
        Label2.Text = "Apellido Pat."
        '
        'PictureBox1
        '
        PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        PictureBox1.Location = New System.Drawing.Point(3, 80)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(1211, 37)
        PictureBox1.TabIndex = 90
        PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        ButtonEditar.Location = New System.Drawing.Point(1131, 50)
        ButtonEditar.Name = "ButtonEditar"
        ButtonEditar.Size = New System.Drawing.Size(83, 23)
        ButtonEditar.TabIndex = 86
        ButtonEditar.Text = "Editar"
        ButtonEditar.UseVisualStyleBackColor = True
        ButtonEditar.Visible = False
        '
        'DGVBuscar
        '
        DGVBuscar.AllowUserToAddRows = False
        DGVBuscar.AllowUserToDeleteRows = False
        DGVBuscar.AllowUserToOrderColumns = True
        DGVBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DGVBuscar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Id, Estado, IdFicha, Nficha, IdPer, Rut, Apellido1, Apellido2, Nombre, obra, Cargo, Labor, cresultado, Asignar, estratero, Unidad, Cantidad, CostoEmpresa})
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DGVBuscar.DefaultCellStyle = DataGridViewCellStyle27
        DGVBuscar.Location = New System.Drawing.Point(5, 120)
        DGVBuscar.Name = "DGVBuscar"
        DGVBuscar.ReadOnly = True
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DGVBuscar.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        DGVBuscar.RowHeadersWidth = 15
        DGVBuscar.RowTemplate.Height = 15
        DGVBuscar.Size = New System.Drawing.Size(1090, 76)
        DGVBuscar.TabIndex = 84
        '
        'Id
        '
        Id.DataPropertyName = "Id"
        Id.HeaderText = "Id"
        Id.Name = "Id"
        Id.ReadOnly = True
        Id.Visible = False
        '
        'Estado
        '
        Estado.DataPropertyName = "Estado"
        Estado.HeaderText = "Estado"
        Estado.Name = "Estado"
        Estado.ReadOnly = True
        Estado.Visible = False
        Estado.Width = 50
        '
        'IdFicha
        '
        IdFicha.DataPropertyName = "IdFicha"
        IdFicha.HeaderText = "IdFicha"
        IdFicha.Name = "IdFicha"
        IdFicha.ReadOnly = True
        IdFicha.Visible = False
        IdFicha.Width = 50
        '
        'Nficha
        '
        Nficha.DataPropertyName = "Nficha"
        Nficha.HeaderText = "N°Cont."
        Nficha.Name = "Nficha"
        Nficha.ReadOnly = True
        Nficha.Width = 50
        '
        'IdPer
        '
        IdPer.DataPropertyName = "IdPer"
        IdPer.HeaderText = "IdPer"
        IdPer.Name = "IdPer"
        IdPer.ReadOnly = True
        IdPer.Visible = False
        '
        'Rut
        '
        Rut.DataPropertyName = "Rut"
        Rut.HeaderText = "Rut"
        Rut.Name = "Rut"
        Rut.ReadOnly = True
        '
        'Apellido1
        '
        Apellido1.DataPropertyName = "Apellido1"
        Apellido1.HeaderText = "Apellido Pat."
        Apellido1.Name = "Apellido1"
        Apellido1.ReadOnly = True
        Apellido1.Width = 200
        '
        'Apellido2
        '
        Apellido2.DataPropertyName = "Apellido2"
        Apellido2.HeaderText = "Apellido Mat."
        Apellido2.Name = "Apellido2"
        Apellido2.ReadOnly = True
        Apellido2.Width = 200
        '
        'Nombre
        '
        Nombre.DataPropertyName = "Nombre"
        Nombre.HeaderText = "Nombres"
        Nombre.Name = "Nombre"
        Nombre.ReadOnly = True
        '
        'obra
        '
        obra.DataPropertyName = "obra"
        obra.HeaderText = "obra"
        obra.Name = "obra"
        obra.ReadOnly = True
        obra.Visible = False
        '
        'Cargo
        '
        Cargo.DataPropertyName = "Cargo1"
        Cargo.HeaderText = "Cargo"
        Cargo.Name = "Cargo"
        Cargo.ReadOnly = True
        Cargo.Width = 200
        '
        'Labor
        '
        Labor.DataPropertyName = "Labor"
        Labor.HeaderText = "Labor"
        Labor.Name = "Labor"
        Labor.ReadOnly = True
        Labor.Visible = False
        '
        'cresultado
        '
        cresultado.DataPropertyName = "cresultado"
        cresultado.HeaderText = "CResultado"
        cresultado.Name = "cresultado"
        cresultado.ReadOnly = True
        '
        'Asignar
        '
        Asignar.HeaderText = "Asignar"
        Asignar.Name = "Asignar"
        Asignar.ReadOnly = True
        Asignar.Text = "Asignar"
        Asignar.UseColumnTextForButtonValue = True
        Asignar.Visible = False
        '
        'estratero
        '
        estratero.DataPropertyName = "estratero"
        estratero.HeaderText = "Tratero"
        estratero.Name = "estratero"
        estratero.ReadOnly = True
        estratero.Width = 45
        '
        'Unidad
        '
        Unidad.DataPropertyName = "Unidad"
        Unidad.HeaderText = "Unidad"
        Unidad.Name = "Unidad"
        Unidad.ReadOnly = True
        Unidad.Visible = False
        '
        'Cantidad
        '
        Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        Cantidad.DefaultCellStyle = DataGridViewCellStyle29
        Cantidad.HeaderText = "Cantidad"
        Cantidad.Name = "Cantidad"
        Cantidad.ReadOnly = True
        '
        'CostoEmpresa
        '
        CostoEmpresa.DataPropertyName = "CostoEmpresa"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        CostoEmpresa.DefaultCellStyle = DataGridViewCellStyle30
        CostoEmpresa.HeaderText = "CostoEmpresa"
        CostoEmpresa.Name = "CostoEmpresa"
        CostoEmpresa.ReadOnly = True
        '
        'PictureBox3
        '
        PictureBox3.BackColor = System.Drawing.Color.Silver
        PictureBox3.Location = New System.Drawing.Point(0, 46)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New System.Drawing.Size(1689, 31)
        PictureBox3.TabIndex = 94
        PictureBox3.TabStop = False
        '
        'TxtApellido2
        '
        TxtApellido2.Location = New System.Drawing.Point(294, 85)
        TxtApellido2.Name = "TxtApellido2"
        TxtApellido2.Size = New System.Drawing.Size(104, 20)
        TxtApellido2.TabIndex = 96
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(220, 88)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(68, 13)
        Label3.TabIndex = 97
        Label3.Text = "Apellido Mat."
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.BackColor = System.Drawing.Color.Silver
        Label4.Location = New System.Drawing.Point(523, 57)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(53, 13)
        Label4.TabIndex = 99
        Label4.Text = "C. Result."
        '
        'TxtCargo1
        '
        TxtCargo1.Location = New System.Drawing.Point(445, 85)
        TxtCargo1.Name = "TxtCargo1"
        TxtCargo1.Size = New System.Drawing.Size(154, 20)
        TxtCargo1.TabIndex = 100
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(404, 88)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(35, 13)
        Label5.TabIndex = 101
        Label5.Text = "Cargo"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(1018, 22)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(43, 13)
        Label6.TabIndex = 102
        Label6.Text = "Vigente"
        Label6.Visible = False
        '
        'ComboBoxestado
        '
        ComboBoxestado.FormattingEnabled = True
        ComboBoxestado.Location = New System.Drawing.Point(1087, 19)
        ComboBoxestado.Name = "ComboBoxestado"
        ComboBoxestado.Size = New System.Drawing.Size(104, 21)
        ComboBoxestado.TabIndex = 104
        ComboBoxestado.Visible = False
        '
        'ComboCResultado
        '
        ComboCResultado.Enabled = False
        ComboCResultado.FormattingEnabled = True
        ComboCResultado.Location = New System.Drawing.Point(582, 53)
        ComboCResultado.Name = "ComboCResultado"
        ComboCResultado.Size = New System.Drawing.Size(160, 21)
        ComboCResultado.TabIndex = 105
        '
        'txtRut
        '
        txtRut.Location = New System.Drawing.Point(635, 85)
        txtRut.Name = "txtRut"
        txtRut.Size = New System.Drawing.Size(104, 20)
        txtRut.TabIndex = 106
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(605, 88)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(24, 13)
        Label7.TabIndex = 107
        Label7.Text = "Rut"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.BackColor = System.Drawing.Color.Silver
        Label8.Location = New System.Drawing.Point(955, 54)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(27, 13)
        Label8.TabIndex = 135
        Label8.Text = "Mes"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.BackColor = System.Drawing.Color.Silver
        Label9.Location = New System.Drawing.Point(1034, 54)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(26, 13)
        Label9.TabIndex = 136
        Label9.Text = "Año"
        '
        'ComboMes
        '
        ComboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboMes.Enabled = False
        ComboMes.FormattingEnabled = True
        ComboMes.Location = New System.Drawing.Point(988, 51)
        ComboMes.Name = "ComboMes"
        ComboMes.Size = New System.Drawing.Size(40, 21)
        ComboMes.TabIndex = 137
        '
        'ComboAno
        '
        ComboAno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboAno.Enabled = False
        ComboAno.FormattingEnabled = True
        ComboAno.Location = New System.Drawing.Point(1062, 52)
        ComboAno.Name = "ComboAno"
        ComboAno.Size = New System.Drawing.Size(51, 21)
        ComboAno.TabIndex = 138
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.BackColor = System.Drawing.Color.Silver
        Label11.Location = New System.Drawing.Point(748, 58)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(43, 13)
        Label11.TabIndex = 140
        Label11.Text = "Nómina"
        Label11.Visible = False
        '
        'ComboBoxNomina
        '
        ComboBoxNomina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBoxNomina.FormattingEnabled = True
        ComboBoxNomina.Location = New System.Drawing.Point(797, 54)
        ComboBoxNomina.Name = "ComboBoxNomina"
        ComboBoxNomina.Size = New System.Drawing.Size(151, 21)
        ComboBoxNomina.TabIndex = 141
        ComboBoxNomina.Visible = False
        '
        'ComboBoxOrden
        '
        ComboBoxOrden.FormattingEnabled = True
        ComboBoxOrden.Location = New System.Drawing.Point(876, 85)
        ComboBoxOrden.Name = "ComboBoxOrden"
        ComboBoxOrden.Size = New System.Drawing.Size(171, 21)
        ComboBoxOrden.TabIndex = 143
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.Location = New System.Drawing.Point(745, 88)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(125, 13)
        Label10.TabIndex = 142
        Label10.Text = "Ordenar Pantalla Por"
        '
        'LabelDescuadrado
        '
        LabelDescuadrado.AutoSize = True
        LabelDescuadrado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelDescuadrado.ForeColor = System.Drawing.Color.Red
        LabelDescuadrado.Location = New System.Drawing.Point(-259, 77)
        LabelDescuadrado.Name = "LabelDescuadrado"
        LabelDescuadrado.Size = New System.Drawing.Size(177, 20)
        LabelDescuadrado.TabIndex = 324
        LabelDescuadrado.Text = "Consumo Descuadrado"
        '
        'ButtonEliminarLinea
        '
        ButtonEliminarLinea.Location = New System.Drawing.Point(1115, 44)
        ButtonEliminarLinea.Name = "ButtonEliminarLinea"
        ButtonEliminarLinea.Size = New System.Drawing.Size(83, 20)
        ButtonEliminarLinea.TabIndex = 407
        ButtonEliminarLinea.Text = "Eliminar"
        ButtonEliminarLinea.UseVisualStyleBackColor = True
        '
        'txtSumaCant
        '
        txtSumaCant.Location = New System.Drawing.Point(747, 58)
        txtSumaCant.MaxLength = 15
        txtSumaCant.Name = "txtSumaCant"
        txtSumaCant.ReadOnly = True
        txtSumaCant.Size = New System.Drawing.Size(83, 20)
        txtSumaCant.TabIndex = 330
        txtSumaCant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        txtSumaCant.Visible = False
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(-70, 77)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(42, 13)
        Label12.TabIndex = 332
        Label12.Text = "Totales"
        '
        'DGVdetalle
        '
        DGVdetalle.AllowUserToAddRows = False
        DGVdetalle.AllowUserToDeleteRows = False
        DGVdetalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DGVdetalle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        DGVdetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DGVdetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Iddet, Id2, Area, NombreAreaAct, Partida, NombrePartidaAct, idrec, recurso, unidadB, CantidadB, CostoEmpresaB, Iddetpar, Idanalisis, Factor, Cresultado1})
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DGVdetalle.DefaultCellStyle = DataGridViewCellStyle32
        DGVdetalle.Location = New System.Drawing.Point(3, 423)
        DGVdetalle.Name = "DGVdetalle"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DGVdetalle.RowHeadersDefaultCellStyle = DataGridViewCellStyle33
        DGVdetalle.RowHeadersWidth = 12
        DGVdetalle.Size = New System.Drawing.Size(1087, 130)
        DGVdetalle.TabIndex = 328
        '
        'Iddet
        '
        Iddet.DataPropertyName = "Iddet"
        Iddet.HeaderText = "Iddet"
        Iddet.Name = "Iddet"
        Iddet.Visible = False
        '
        'Id2
        '
        Id2.DataPropertyName = "Id"
        Id2.HeaderText = "Id2"
        Id2.Name = "Id2"
        Id2.Visible = False
        '
        'Area
        '
        Area.DataPropertyName = "Area"
        Area.HeaderText = "Area"
        Area.Name = "Area"
        '
        'NombreAreaAct
        '
        NombreAreaAct.DataPropertyName = "NombreAreaAct"
        NombreAreaAct.HeaderText = "Nombre Area"
        NombreAreaAct.Name = "NombreAreaAct"
        NombreAreaAct.Visible = False
        '
        'Partida
        '
        Partida.DataPropertyName = "Partida"
        Partida.HeaderText = "Cod.Part"
        Partida.Name = "Partida"
        Partida.Width = 75
        '
        'NombrePartidaAct
        '
        NombrePartidaAct.DataPropertyName = "NombrePartidaAct"
        NombrePartidaAct.HeaderText = "Nombre Part."
        NombrePartidaAct.Name = "NombrePartidaAct"
        NombrePartidaAct.Width = 250
        '
        'idrec
        '
        idrec.DataPropertyName = "idrec"
        idrec.HeaderText = "Cod.Rec"
        idrec.Name = "idrec"
        idrec.Width = 75
        '
        'recurso
        '
        recurso.DataPropertyName = "recurso"
        recurso.HeaderText = "Nombre.Rec"
        recurso.Name = "recurso"
        recurso.Width = 200
        '
        'unidadB
        '
        unidadB.DataPropertyName = "unidad"
        unidadB.HeaderText = "Unidad"
        unidadB.Name = "unidadB"
        unidadB.Width = 65
        '
        'CantidadB
        '
        CantidadB.DataPropertyName = "Cantidad"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "n2"
        CantidadB.DefaultCellStyle = DataGridViewCellStyle34
        CantidadB.HeaderText = "Cantidad"
        CantidadB.Name = "CantidadB"
        CantidadB.Width = 65
        '
        'CostoEmpresaB
        '
        CostoEmpresaB.DataPropertyName = "CostoEmpresa"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N0"
        CostoEmpresaB.DefaultCellStyle = DataGridViewCellStyle1
        CostoEmpresaB.HeaderText = "CostoEmpresa"
        CostoEmpresaB.Name = "CostoEmpresaB"
        CostoEmpresaB.Width = 85
        '
        'Iddetpar
        '
        Iddetpar.DataPropertyName = "Iddetpar"
        Iddetpar.HeaderText = "Iddetpar"
        Iddetpar.Name = "Iddetpar"
        Iddetpar.Visible = False
        '
        'Idanalisis
        '
        Idanalisis.DataPropertyName = "Idanalisis"
        Idanalisis.HeaderText = "IdAnalisis"
        Idanalisis.Name = "Idanalisis"
        Idanalisis.Visible = False
        '
        'Factor
        '
        Factor.DataPropertyName = "Factor"
        Factor.HeaderText = "Factor"
        Factor.Name = "Factor"
        Factor.Visible = False
        '
        'Cresultado1
        '
        Cresultado1.DataPropertyName = "Cresultado"
        Cresultado1.HeaderText = "C Resultado"
        Cresultado1.Name = "Cresultado1"
        '
        'PanelGrabar
        '
        PanelGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        PanelGrabar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        PanelGrabar.Controls.Add(LblNombre)
        PanelGrabar.Controls.Add(TextBox1)
        PanelGrabar.Controls.Add(TxtIddet)
        PanelGrabar.Controls.Add(TxtFactor)
        PanelGrabar.Controls.Add(ButtonEliminarLinea)
        PanelGrabar.Controls.Add(TxtNombreArea)
        PanelGrabar.Controls.Add(TxtId)
        PanelGrabar.Controls.Add(TxtCargo2)
        PanelGrabar.Controls.Add(TxtIdFicha)
        PanelGrabar.Controls.Add(TxtApellidoM1)
        PanelGrabar.Controls.Add(TxtApellidoP1)
        PanelGrabar.Controls.Add(TxtNombre)
        PanelGrabar.Controls.Add(txtSumaCant)
        PanelGrabar.Controls.Add(LabelDescuadrado)
        PanelGrabar.Controls.Add(Label12)
        PanelGrabar.Controls.Add(TxtNombrePartida)
        PanelGrabar.Controls.Add(TxtCodigoArea)
        PanelGrabar.Controls.Add(Label13)
        PanelGrabar.Controls.Add(TxtPartida)
        PanelGrabar.Controls.Add(Label14)
        PanelGrabar.Controls.Add(Label16)
        PanelGrabar.Controls.Add(LabelMoneda)
        PanelGrabar.Controls.Add(TxtValorPorRepartir)
        PanelGrabar.Controls.Add(TxtPorcejePorRepartir)
        PanelGrabar.Controls.Add(TxtIdAnalisis)
        PanelGrabar.Controls.Add(TxtCantidadPorRepartir)
        PanelGrabar.Controls.Add(Label18)
        PanelGrabar.Controls.Add(TxtUnidad)
        PanelGrabar.Controls.Add(Label19)
        PanelGrabar.Controls.Add(TxtNombrerec)
        PanelGrabar.Controls.Add(TxtIdRec)
        PanelGrabar.Controls.Add(Label24)
        PanelGrabar.Controls.Add(ButtonGrabar)
        PanelGrabar.Controls.Add(TxtIdDet1)
        PanelGrabar.Location = New System.Drawing.Point(5, 339)
        PanelGrabar.Name = "PanelGrabar"
        PanelGrabar.Size = New System.Drawing.Size(1205, 79)
        PanelGrabar.TabIndex = 640
        '
        'LblNombre
        '
        LblNombre.AutoSize = True
        LblNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblNombre.Location = New System.Drawing.Point(78, 5)
        LblNombre.Name = "LblNombre"
        LblNombre.Size = New System.Drawing.Size(63, 16)
        LblNombre.TabIndex = 650
        LblNombre.Text = "Nombre"
        '
        'TextBox1
        '
        TextBox1.Location = New System.Drawing.Point(655, 60)
        TextBox1.MaxLength = 100
        TextBox1.Name = "TextBox1"
        TextBox1.ReadOnly = True
        TextBox1.Size = New System.Drawing.Size(274, 20)
        TextBox1.TabIndex = 648
        TextBox1.TabStop = False
        TextBox1.Visible = False
        '
        'TxtIddet
        '
        TxtIddet.Location = New System.Drawing.Point(747, 51)
        TxtIddet.MaxLength = 15
        TxtIddet.Name = "TxtIddet"
        TxtIddet.Size = New System.Drawing.Size(91, 20)
        TxtIddet.TabIndex = 647
        TxtIddet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TxtIddet.Visible = False
        '
        'TxtFactor
        '
        TxtFactor.Location = New System.Drawing.Point(762, 60)
        TxtFactor.MaxLength = 15
        TxtFactor.Name = "TxtFactor"
        TxtFactor.Size = New System.Drawing.Size(91, 20)
        TxtFactor.TabIndex = 646
        TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TxtFactor.Visible = False
        '
        'TxtNombreArea
        '
        TxtNombreArea.Location = New System.Drawing.Point(792, 60)
        TxtNombreArea.MaxLength = 100
        TxtNombreArea.Name = "TxtNombreArea"
        TxtNombreArea.ReadOnly = True
        TxtNombreArea.Size = New System.Drawing.Size(93, 20)
        TxtNombreArea.TabIndex = 645
        TxtNombreArea.TabStop = False
        TxtNombreArea.Visible = False
        '
        'TxtId
        '
        TxtId.Location = New System.Drawing.Point(747, 60)
        TxtId.MaxLength = 100
        TxtId.Name = "TxtId"
        TxtId.Size = New System.Drawing.Size(38, 20)
        TxtId.TabIndex = 644
        TxtId.TabStop = False
        TxtId.Visible = False
        '
        'TxtCargo2
        '
        TxtCargo2.Location = New System.Drawing.Point(731, 60)
        TxtCargo2.Name = "TxtCargo2"
        TxtCargo2.Size = New System.Drawing.Size(154, 20)
        TxtCargo2.TabIndex = 642
        TxtCargo2.Visible = False
        '
        'TxtIdFicha
        '
        TxtIdFicha.Location = New System.Drawing.Point(734, 60)
        TxtIdFicha.MaxLength = 100
        TxtIdFicha.Name = "TxtIdFicha"
        TxtIdFicha.Size = New System.Drawing.Size(38, 20)
        TxtIdFicha.TabIndex = 339
        TxtIdFicha.TabStop = False
        TxtIdFicha.Visible = False
        '
        'TxtApellidoM1
        '
        TxtApellidoM1.Location = New System.Drawing.Point(747, 56)
        TxtApellidoM1.MaxLength = 100
        TxtApellidoM1.Name = "TxtApellidoM1"
        TxtApellidoM1.Size = New System.Drawing.Size(158, 20)
        TxtApellidoM1.TabIndex = 337
        TxtApellidoM1.TabStop = False
        TxtApellidoM1.Visible = False
        '
        'TxtApellidoP1
        '
        TxtApellidoP1.Location = New System.Drawing.Point(734, 60)
        TxtApellidoP1.MaxLength = 100
        TxtApellidoP1.Name = "TxtApellidoP1"
        TxtApellidoP1.Size = New System.Drawing.Size(163, 20)
        TxtApellidoP1.TabIndex = 335
        TxtApellidoP1.TabStop = False
        TxtApellidoP1.Visible = False
        '
        'TxtNombre
        '
        TxtNombre.Location = New System.Drawing.Point(745, 60)
        TxtNombre.MaxLength = 100
        TxtNombre.Name = "TxtNombre"
        TxtNombre.Size = New System.Drawing.Size(140, 20)
        TxtNombre.TabIndex = 333
        TxtNombre.TabStop = False
        TxtNombre.Visible = False
        '
        'TxtNombrePartida
        '
        TxtNombrePartida.Location = New System.Drawing.Point(218, 27)
        TxtNombrePartida.MaxLength = 100
        TxtNombrePartida.Name = "TxtNombrePartida"
        TxtNombrePartida.ReadOnly = True
        TxtNombrePartida.Size = New System.Drawing.Size(274, 20)
        TxtNombrePartida.TabIndex = 297
        TxtNombrePartida.TabStop = False
        '
        'TxtCodigoArea
        '
        TxtCodigoArea.Location = New System.Drawing.Point(76, 27)
        TxtCodigoArea.MaxLength = 100
        TxtCodigoArea.Name = "TxtCodigoArea"
        TxtCodigoArea.ReadOnly = True
        TxtCodigoArea.Size = New System.Drawing.Size(93, 20)
        TxtCodigoArea.TabIndex = 296
        TxtCodigoArea.TabStop = False
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(8, 30)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(65, 13)
        Label13.TabIndex = 295
        Label13.Text = "Codigo Area"
        '
        'TxtPartida
        '
        TxtPartida.Location = New System.Drawing.Point(728, 60)
        TxtPartida.MaxLength = 100
        TxtPartida.Name = "TxtPartida"
        TxtPartida.ReadOnly = True
        TxtPartida.Size = New System.Drawing.Size(68, 20)
        TxtPartida.TabIndex = 294
        TxtPartida.TabStop = False
        TxtPartida.Visible = False
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Location = New System.Drawing.Point(173, 30)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(40, 13)
        Label14.TabIndex = 293
        Label14.Text = "Partida"
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(955, 30)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(50, 13)
        Label16.TabIndex = 257
        Label16.Text = "SubTotal"
        '
        'LabelMoneda
        '
        LabelMoneda.AutoSize = True
        LabelMoneda.Location = New System.Drawing.Point(987, 5)
        LabelMoneda.Name = "LabelMoneda"
        LabelMoneda.Size = New System.Drawing.Size(15, 13)
        LabelMoneda.TabIndex = 256
        LabelMoneda.Text = "%"
        '
        'TxtValorPorRepartir
        '
        TxtValorPorRepartir.Location = New System.Drawing.Point(1012, 28)
        TxtValorPorRepartir.MaxLength = 15
        TxtValorPorRepartir.Multiline = True
        TxtValorPorRepartir.Name = "TxtValorPorRepartir"
        TxtValorPorRepartir.ReadOnly = True
        TxtValorPorRepartir.Size = New System.Drawing.Size(88, 20)
        TxtValorPorRepartir.TabIndex = 238
        TxtValorPorRepartir.TabStop = False
        TxtValorPorRepartir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPorcejePorRepartir
        '
        TxtPorcejePorRepartir.Location = New System.Drawing.Point(1012, 5)
        TxtPorcejePorRepartir.MaxLength = 15
        TxtPorcejePorRepartir.Name = "TxtPorcejePorRepartir"
        TxtPorcejePorRepartir.Size = New System.Drawing.Size(60, 20)
        TxtPorcejePorRepartir.TabIndex = 234
        TxtPorcejePorRepartir.TabStop = False
        TxtPorcejePorRepartir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdAnalisis
        '
        TxtIdAnalisis.Location = New System.Drawing.Point(873, 60)
        TxtIdAnalisis.Name = "TxtIdAnalisis"
        TxtIdAnalisis.ReadOnly = True
        TxtIdAnalisis.Size = New System.Drawing.Size(53, 20)
        TxtIdAnalisis.TabIndex = 233
        TxtIdAnalisis.TabStop = False
        TxtIdAnalisis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TxtIdAnalisis.Visible = False
        '
        'TxtCantidadPorRepartir
        '
        TxtCantidadPorRepartir.Location = New System.Drawing.Point(1010, 51)
        TxtCantidadPorRepartir.MaxLength = 15
        TxtCantidadPorRepartir.Name = "TxtCantidadPorRepartir"
        TxtCantidadPorRepartir.ReadOnly = True
        TxtCantidadPorRepartir.Size = New System.Drawing.Size(91, 20)
        TxtCantidadPorRepartir.TabIndex = 9
        TxtCantidadPorRepartir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Location = New System.Drawing.Point(955, 53)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(49, 13)
        Label18.TabIndex = 224
        Label18.Text = "Cantidad"
        '
        'TxtUnidad
        '
        TxtUnidad.Location = New System.Drawing.Point(869, 27)
        TxtUnidad.MaxLength = 10
        TxtUnidad.Name = "TxtUnidad"
        TxtUnidad.ReadOnly = True
        TxtUnidad.Size = New System.Drawing.Size(61, 20)
        TxtUnidad.TabIndex = 218
        TxtUnidad.TabStop = False
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.Location = New System.Drawing.Point(822, 30)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(41, 13)
        Label19.TabIndex = 219
        Label19.Text = "Unidad"
        '
        'TxtNombrerec
        '
        TxtNombrerec.Location = New System.Drawing.Point(551, 27)
        TxtNombrerec.MaxLength = 30
        TxtNombrerec.Name = "TxtNombrerec"
        TxtNombrerec.ReadOnly = True
        TxtNombrerec.Size = New System.Drawing.Size(265, 20)
        TxtNombrerec.TabIndex = 214
        TxtNombrerec.TabStop = False
        '
        'TxtIdRec
        '
        TxtIdRec.Location = New System.Drawing.Point(891, 60)
        TxtIdRec.MaxLength = 20
        TxtIdRec.Name = "TxtIdRec"
        TxtIdRec.ReadOnly = True
        TxtIdRec.Size = New System.Drawing.Size(53, 20)
        TxtIdRec.TabIndex = 213
        TxtIdRec.TabStop = False
        TxtIdRec.Visible = False
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(498, 30)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(47, 13)
        Label24.TabIndex = 215
        Label24.Text = "Recurso"
        '
        'ButtonGrabar
        '
        ButtonGrabar.Location = New System.Drawing.Point(1115, 15)
        ButtonGrabar.Name = "ButtonGrabar"
        ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        ButtonGrabar.TabIndex = 12
        ButtonGrabar.Text = "Grabar"
        ButtonGrabar.UseVisualStyleBackColor = True
        '
        'TxtIdDet1
        '
        TxtIdDet1.Location = New System.Drawing.Point(665, 60)
        TxtIdDet1.Name = "TxtIdDet1"
        TxtIdDet1.ReadOnly = True
        TxtIdDet1.Size = New System.Drawing.Size(67, 20)
        TxtIdDet1.TabIndex = 299
        TxtIdDet1.TabStop = False
        TxtIdDet1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TxtIdDet1.Visible = False
        '
        'ComboBoxObra
        '
        ComboBoxObra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBoxObra.FormattingEnabled = True
        ComboBoxObra.Location = New System.Drawing.Point(98, 5)
        ComboBoxObra.Name = "ComboBoxObra"
        ComboBoxObra.Size = New System.Drawing.Size(139, 21)
        ComboBoxObra.TabIndex = 652
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Location = New System.Drawing.Point(10, 10)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(89, 13)
        Label21.TabIndex = 651
        Label21.Text = "Centro Resultado"
        '
        'Panel2
        '
        Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel2.Controls.Add(ComboBoxObra)
        Panel2.Controls.Add(ButtonBuscaP)
        Panel2.Controls.Add(Label21)
        Panel2.Controls.Add(Label26)
        Panel2.Controls.Add(TxtBPartida)
        Panel2.Controls.Add(PanelRec)
        Panel2.Controls.Add(ButtonSeleccionar2)
        Panel2.Controls.Add(ListBpartida)
        Panel2.Controls.Add(ListBArea)
        Panel2.Location = New System.Drawing.Point(5, 202)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(1218, 137)
        Panel2.TabIndex = 641
        '
        'ButtonBuscaP
        '
        ButtonBuscaP.Location = New System.Drawing.Point(493, 7)
        ButtonBuscaP.Name = "ButtonBuscaP"
        ButtonBuscaP.Size = New System.Drawing.Size(75, 23)
        ButtonBuscaP.TabIndex = 640
        ButtonBuscaP.Text = "Buscar"
        ButtonBuscaP.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.BackColor = System.Drawing.SystemColors.Control
        Label26.Location = New System.Drawing.Point(249, 10)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(40, 13)
        Label26.TabIndex = 649
        Label26.Text = "Partida"
        '
        'TxtBPartida
        '
        TxtBPartida.Location = New System.Drawing.Point(302, 7)
        TxtBPartida.Name = "TxtBPartida"
        TxtBPartida.Size = New System.Drawing.Size(185, 20)
        TxtBPartida.TabIndex = 648
        '
        'PanelRec
        '
        PanelRec.Controls.Add(ListBRecurso)
        PanelRec.Location = New System.Drawing.Point(652, 29)
        PanelRec.Name = "PanelRec"
        PanelRec.Size = New System.Drawing.Size(554, 101)
        PanelRec.TabIndex = 638
        '
        'ListBRecurso
        '
        ListBRecurso.FormattingEnabled = True
        ListBRecurso.Location = New System.Drawing.Point(5, 4)
        ListBRecurso.Name = "ListBRecurso"
        ListBRecurso.Size = New System.Drawing.Size(546, 95)
        ListBRecurso.TabIndex = 630
        '
        'ButtonSeleccionar2
        '
        ButtonSeleccionar2.Location = New System.Drawing.Point(974, 3)
        ButtonSeleccionar2.Name = "ButtonSeleccionar2"
        ButtonSeleccionar2.Size = New System.Drawing.Size(83, 23)
        ButtonSeleccionar2.TabIndex = 637
        ButtonSeleccionar2.Text = "Seleccionar"
        ButtonSeleccionar2.UseVisualStyleBackColor = True
        '
        'ListBpartida
        '
        ListBpartida.FormattingEnabled = True
        ListBpartida.Location = New System.Drawing.Point(243, 33)
        ListBpartida.Name = "ListBpartida"
        ListBpartida.Size = New System.Drawing.Size(406, 95)
        ListBpartida.TabIndex = 635
        '
        'ListBArea
        '
        ListBArea.FormattingEnabled = True
        ListBArea.Location = New System.Drawing.Point(9, 34)
        ListBArea.Name = "ListBArea"
        ListBArea.Size = New System.Drawing.Size(228, 95)
        ListBArea.TabIndex = 634
        '
        'ButtonElimCentr
        '
        ButtonElimCentr.Location = New System.Drawing.Point(390, 50)
        ButtonElimCentr.Name = "ButtonElimCentr"
        ButtonElimCentr.Size = New System.Drawing.Size(127, 23)
        ButtonElimCentr.TabIndex = 653
        ButtonElimCentr.Text = "Eliminar Centralización"
        ButtonElimCentr.UseVisualStyleBackColor = True
        '
        'BtnImportar
        '
        BtnImportar.Location = New System.Drawing.Point(94, 49)
        BtnImportar.Name = "BtnImportar"
        BtnImportar.Size = New System.Drawing.Size(144, 24)
        BtnImportar.TabIndex = 648
        BtnImportar.Text = "Importar Libro desde Excel"
        BtnImportar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Panel1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel1.Controls.Add(Label20)
        Panel1.Controls.Add(TxtCantRepartido)
        Panel1.Controls.Add(Label15)
        Panel1.Controls.Add(TxtPorcRepartido)
        Panel1.Controls.Add(Label17)
        Panel1.Controls.Add(TxtValorRepartido)
        Panel1.Location = New System.Drawing.Point(570, 558)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(579, 34)
        Panel1.TabIndex = 649
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.Location = New System.Drawing.Point(402, 10)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(81, 13)
        Label20.TabIndex = 656
        Label20.Text = "Cant. Repartido"
        Label20.Visible = False
        '
        'TxtCantRepartido
        '
        TxtCantRepartido.Location = New System.Drawing.Point(489, 7)
        TxtCantRepartido.MaxLength = 15
        TxtCantRepartido.Name = "TxtCantRepartido"
        TxtCantRepartido.ReadOnly = True
        TxtCantRepartido.Size = New System.Drawing.Size(83, 20)
        TxtCantRepartido.TabIndex = 655
        TxtCantRepartido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TxtCantRepartido.Visible = False
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Location = New System.Drawing.Point(196, 10)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(107, 13)
        Label15.TabIndex = 654
        Label15.Text = "Porcentaje Repartido"
        '
        'TxtPorcRepartido
        '
        TxtPorcRepartido.Location = New System.Drawing.Point(311, 7)
        TxtPorcRepartido.MaxLength = 15
        TxtPorcRepartido.Name = "TxtPorcRepartido"
        TxtPorcRepartido.ReadOnly = True
        TxtPorcRepartido.Size = New System.Drawing.Size(87, 20)
        TxtPorcRepartido.TabIndex = 653
        TxtPorcRepartido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Location = New System.Drawing.Point(8, 10)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(80, 13)
        Label17.TabIndex = 652
        Label17.Text = "Total Repartido"
        '
        'TxtValorRepartido
        '
        TxtValorRepartido.Location = New System.Drawing.Point(100, 7)
        TxtValorRepartido.MaxLength = 15
        TxtValorRepartido.Name = "TxtValorRepartido"
        TxtValorRepartido.ReadOnly = True
        TxtValorRepartido.Size = New System.Drawing.Size(87, 20)
        TxtValorRepartido.TabIndex = 651
        TxtValorRepartido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblDescuadre
        '
        LblDescuadre.AutoSize = True
        LblDescuadre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblDescuadre.Location = New System.Drawing.Point(80, 612)
        LblDescuadre.Name = "LblDescuadre"
        LblDescuadre.Size = New System.Drawing.Size(105, 16)
        LblDescuadre.TabIndex = 651
        LblDescuadre.Text = "LblDescaudre"
        '
        'ButtonImportaRem
        '
        ButtonImportaRem.Location = New System.Drawing.Point(244, 49)
        ButtonImportaRem.Name = "ButtonImportaRem"
        ButtonImportaRem.Size = New System.Drawing.Size(140, 24)
        ButtonImportaRem.TabIndex = 652
        ButtonImportaRem.Text = "Importar Libro desde Rem."
        ButtonImportaRem.UseVisualStyleBackColor = True
        '
        'FormBRemReparteCosto
        '
        AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(1097, 595)
        Controls.Add(ButtonElimCentr)
        Controls.Add(ButtonImportaRem)
        Controls.Add(LblDescuadre)
        Controls.Add(BtnImportar)
        Controls.Add(DGVdetalle)
        Controls.Add(PanelGrabar)
        Controls.Add(Panel2)
        Controls.Add(ComboBoxOrden)
        Controls.Add(Label10)
        Controls.Add(ComboBoxNomina)
        Controls.Add(Label11)
        Controls.Add(ComboAno)
        Controls.Add(ComboMes)
        Controls.Add(Label9)
        Controls.Add(Label8)
        Controls.Add(txtRut)
        Controls.Add(Label7)
        Controls.Add(ComboCResultado)
        Controls.Add(ComboBoxestado)
        Controls.Add(Label6)
        Controls.Add(TxtCargo1)
        Controls.Add(Label5)
        Controls.Add(Label4)
        Controls.Add(TxtApellido2)
        Controls.Add(Label3)
        Controls.Add(ButtonAyuda)
        Controls.Add(ButtonSeleccionar)
        Controls.Add(Label1)
        Controls.Add(PictureBox2)
        Controls.Add(ButtonBuscar)
        Controls.Add(TxtApellido1)
        Controls.Add(Label2)
        Controls.Add(PictureBox1)
        Controls.Add(ButtonEditar)
        Controls.Add(DGVBuscar)
        Controls.Add(PictureBox3)
        Controls.Add(Panel1)
        Name = "FormBRemReparteCosto"
        Text = "Ficha Empleado"
        WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DGVdetalle, System.ComponentModel.ISupportInitialize).EndInit()
        PanelGrabar.ResumeLayout(False)
        PanelGrabar.PerformLayout()
        Panel2.ResumeLayout(False)
        Panel2.PerformLayout()
        PanelRec.ResumeLayout(False)
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()

    End Sub

End Class
