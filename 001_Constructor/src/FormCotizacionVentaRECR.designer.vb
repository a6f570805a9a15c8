Partial Class FormCotizacionVentaRECR
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCotizacionVentaRECR))
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PanelSeñalInf = New System.Windows.Forms.Panel()
        Me.chckcrearrec = New System.Windows.Forms.CheckBox()
        Me.ComboEspesor = New System.Windows.Forms.ComboBox()
        Me.ButtonGloTipo = New System.Windows.Forms.Button()
        Me.TxtDiametro = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboTratamiento = New System.Windows.Forms.ComboBox()
        Me.TxtAlto = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ButtonGloTratamiento = New System.Windows.Forms.Button()
        Me.TxtAncho = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ButtonGloColor = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboTipoSeñal = New System.Windows.Forms.ComboBox()
        Me.ComboArmado = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ButtonGloEspesor = New System.Windows.Forms.Button()
        Me.ButtonGloArmado = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboColor = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ButtonOrigen = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboTipo = New System.Windows.Forms.ComboBox()
        Me.PanelAreaPartida = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtNombrePartida = New System.Windows.Forms.TextBox()
        Me.txtNombreArea = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtNombrePpto = New System.Windows.Forms.TextBox()
        Me.txtIdArea = New System.Windows.Forms.TextBox()
        Me.txtPartida = New System.Windows.Forms.TextBox()
        Me.txtIdPpto = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtCostoMoneda = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtCosto = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtPorcMargen1 = New System.Windows.Forms.TextBox()
        Me.TxtMargen2 = New System.Windows.Forms.TextBox()
        Me.TxtPorcMargen2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtMargen1 = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TxtPrecio = New System.Windows.Forms.TextBox()
        Me.TxtSubTot = New System.Windows.Forms.TextBox()
        Me.LabelMoneda = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtDescDet = New System.Windows.Forms.TextBox()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblMoneda = New System.Windows.Forms.Label()
        Me.CheckSeñalInfor = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.PanelRecursosS = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.CHKReceta = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ListBClaseN3 = New System.Windows.Forms.ListBox()
        Me.CHKVendible = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ListBClaseN1 = New System.Windows.Forms.ListBox()
        Me.TxtClaseS = New System.Windows.Forms.TextBox()
        Me.TxtNombreClaseS = New System.Windows.Forms.TextBox()
        Me.TxtIdRecS = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.CHKComprable = New System.Windows.Forms.CheckBox()
        Me.ButtonAyudaRec = New System.Windows.Forms.Button()
        Me.ButtonBuscarS = New System.Windows.Forms.Button()
        Me.TxtNombreS = New System.Windows.Forms.TextBox()
        Me.ListBClaseN2 = New System.Windows.Forms.ListBox()
        Me.txtCotDetalle = New System.Windows.Forms.TextBox()
        Me.DGVBuscarS = New System.Windows.Forms.DataGridView()
        Me.IdrecS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TarifaNetaS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaseS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClaseS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboTipoUso = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TxtObraS = New System.Windows.Forms.TextBox()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.ButtonSeleccionarS = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker()
        Me.DTPFFVcto = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBoxHabitacion = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelSeñalInf.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelAreaPartida.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRecursosS.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.DGVBuscarS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1172, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 458
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(1, 707)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1360, 27)
        Me.PictureBox1.TabIndex = 451
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Controls.Add(Me.CheckSeñalInfor)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtUnidad)
        Me.Panel1.Controls.Add(Me.TxtIdRec)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtCantidad)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(974, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(364, 622)
        Me.Panel1.TabIndex = 455
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelSeñalInf)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelAreaPartida)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel5)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 108)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(352, 516)
        Me.FlowLayoutPanel1.TabIndex = 633
        '
        'PanelSeñalInf
        '
        Me.PanelSeñalInf.Controls.Add(Me.chckcrearrec)
        Me.PanelSeñalInf.Controls.Add(Me.ComboEspesor)
        Me.PanelSeñalInf.Controls.Add(Me.ButtonGloTipo)
        Me.PanelSeñalInf.Controls.Add(Me.TxtDiametro)
        Me.PanelSeñalInf.Controls.Add(Me.Label24)
        Me.PanelSeñalInf.Controls.Add(Me.ComboTratamiento)
        Me.PanelSeñalInf.Controls.Add(Me.TxtAlto)
        Me.PanelSeñalInf.Controls.Add(Me.Label15)
        Me.PanelSeñalInf.Controls.Add(Me.Label23)
        Me.PanelSeñalInf.Controls.Add(Me.ButtonGloTratamiento)
        Me.PanelSeñalInf.Controls.Add(Me.TxtAncho)
        Me.PanelSeñalInf.Controls.Add(Me.Label16)
        Me.PanelSeñalInf.Controls.Add(Me.Label22)
        Me.PanelSeñalInf.Controls.Add(Me.ButtonGloColor)
        Me.PanelSeñalInf.Controls.Add(Me.Label17)
        Me.PanelSeñalInf.Controls.Add(Me.ComboTipoSeñal)
        Me.PanelSeñalInf.Controls.Add(Me.ComboArmado)
        Me.PanelSeñalInf.Controls.Add(Me.Label19)
        Me.PanelSeñalInf.Controls.Add(Me.ButtonGloEspesor)
        Me.PanelSeñalInf.Controls.Add(Me.ButtonGloArmado)
        Me.PanelSeñalInf.Controls.Add(Me.Label18)
        Me.PanelSeñalInf.Controls.Add(Me.ComboColor)
        Me.PanelSeñalInf.Location = New System.Drawing.Point(3, 3)
        Me.PanelSeñalInf.Name = "PanelSeñalInf"
        Me.PanelSeñalInf.Size = New System.Drawing.Size(339, 161)
        Me.PanelSeñalInf.TabIndex = 498
        '
        'chckcrearrec
        '
        Me.chckcrearrec.AutoSize = True
        Me.chckcrearrec.Location = New System.Drawing.Point(10, 1)
        Me.chckcrearrec.Name = "chckcrearrec"
        Me.chckcrearrec.Size = New System.Drawing.Size(94, 17)
        Me.chckcrearrec.TabIndex = 634
        Me.chckcrearrec.Text = "Crear Recurso"
        Me.chckcrearrec.UseVisualStyleBackColor = True
        '
        'ComboEspesor
        '
        Me.ComboEspesor.FormattingEnabled = True
        Me.ComboEspesor.Location = New System.Drawing.Point(104, 65)
        Me.ComboEspesor.Name = "ComboEspesor"
        Me.ComboEspesor.Size = New System.Drawing.Size(204, 21)
        Me.ComboEspesor.TabIndex = 665
        '
        'ButtonGloTipo
        '
        Me.ButtonGloTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGloTipo.Location = New System.Drawing.Point(313, 134)
        Me.ButtonGloTipo.Name = "ButtonGloTipo"
        Me.ButtonGloTipo.Size = New System.Drawing.Size(18, 19)
        Me.ButtonGloTipo.TabIndex = 16
        Me.ButtonGloTipo.Text = "?"
        Me.ButtonGloTipo.UseVisualStyleBackColor = True
        '
        'TxtDiametro
        '
        Me.TxtDiametro.Location = New System.Drawing.Point(290, 19)
        Me.TxtDiametro.MaxLength = 15
        Me.TxtDiametro.Name = "TxtDiametro"
        Me.TxtDiametro.Size = New System.Drawing.Size(42, 20)
        Me.TxtDiametro.TabIndex = 11
        Me.TxtDiametro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(231, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 13)
        Me.Label24.TabIndex = 663
        Me.Label24.Text = "Diámetro"
        '
        'ComboTratamiento
        '
        Me.ComboTratamiento.FormattingEnabled = True
        Me.ComboTratamiento.Location = New System.Drawing.Point(104, 42)
        Me.ComboTratamiento.Name = "ComboTratamiento"
        Me.ComboTratamiento.Size = New System.Drawing.Size(204, 21)
        Me.ComboTratamiento.TabIndex = 643
        '
        'TxtAlto
        '
        Me.TxtAlto.Location = New System.Drawing.Point(167, 19)
        Me.TxtAlto.MaxLength = 15
        Me.TxtAlto.Name = "TxtAlto"
        Me.TxtAlto.Size = New System.Drawing.Size(42, 20)
        Me.TxtAlto.TabIndex = 10
        Me.TxtAlto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(63, 13)
        Me.Label15.TabIndex = 644
        Me.Label15.Text = "Tratamiento"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(125, 23)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(25, 13)
        Me.Label23.TabIndex = 661
        Me.Label23.Text = "Alto"
        '
        'ButtonGloTratamiento
        '
        Me.ButtonGloTratamiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGloTratamiento.Location = New System.Drawing.Point(313, 42)
        Me.ButtonGloTratamiento.Name = "ButtonGloTratamiento"
        Me.ButtonGloTratamiento.Size = New System.Drawing.Size(18, 19)
        Me.ButtonGloTratamiento.TabIndex = 12
        Me.ButtonGloTratamiento.Text = "?"
        Me.ButtonGloTratamiento.UseVisualStyleBackColor = True
        '
        'TxtAncho
        '
        Me.TxtAncho.Location = New System.Drawing.Point(64, 20)
        Me.TxtAncho.MaxLength = 15
        Me.TxtAncho.Name = "TxtAncho"
        Me.TxtAncho.Size = New System.Drawing.Size(42, 20)
        Me.TxtAncho.TabIndex = 9
        Me.TxtAncho.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 68)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 647
        Me.Label16.Text = "Espesor"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(38, 13)
        Me.Label22.TabIndex = 659
        Me.Label22.Text = "Ancho"
        '
        'ButtonGloColor
        '
        Me.ButtonGloColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGloColor.Location = New System.Drawing.Point(313, 111)
        Me.ButtonGloColor.Name = "ButtonGloColor"
        Me.ButtonGloColor.Size = New System.Drawing.Size(18, 19)
        Me.ButtonGloColor.TabIndex = 15
        Me.ButtonGloColor.Text = "?"
        Me.ButtonGloColor.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 91)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 649
        Me.Label17.Text = "Armado"
        '
        'ComboTipoSeñal
        '
        Me.ComboTipoSeñal.FormattingEnabled = True
        Me.ComboTipoSeñal.Location = New System.Drawing.Point(104, 136)
        Me.ComboTipoSeñal.Name = "ComboTipoSeñal"
        Me.ComboTipoSeñal.Size = New System.Drawing.Size(204, 21)
        Me.ComboTipoSeñal.TabIndex = 656
        '
        'ComboArmado
        '
        Me.ComboArmado.FormattingEnabled = True
        Me.ComboArmado.Location = New System.Drawing.Point(104, 88)
        Me.ComboArmado.Name = "ComboArmado"
        Me.ComboArmado.Size = New System.Drawing.Size(204, 21)
        Me.ComboArmado.TabIndex = 650
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 137)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 655
        Me.Label19.Text = "Tipo Señal"
        '
        'ButtonGloEspesor
        '
        Me.ButtonGloEspesor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGloEspesor.Location = New System.Drawing.Point(313, 65)
        Me.ButtonGloEspesor.Name = "ButtonGloEspesor"
        Me.ButtonGloEspesor.Size = New System.Drawing.Size(18, 19)
        Me.ButtonGloEspesor.TabIndex = 13
        Me.ButtonGloEspesor.Text = "?"
        Me.ButtonGloEspesor.UseVisualStyleBackColor = True
        '
        'ButtonGloArmado
        '
        Me.ButtonGloArmado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGloArmado.Location = New System.Drawing.Point(313, 88)
        Me.ButtonGloArmado.Name = "ButtonGloArmado"
        Me.ButtonGloArmado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonGloArmado.TabIndex = 14
        Me.ButtonGloArmado.Text = "?"
        Me.ButtonGloArmado.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 114)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 652
        Me.Label18.Text = "Color"
        '
        'ComboColor
        '
        Me.ComboColor.FormattingEnabled = True
        Me.ComboColor.Location = New System.Drawing.Point(104, 112)
        Me.ComboColor.Name = "ComboColor"
        Me.ComboColor.Size = New System.Drawing.Size(204, 21)
        Me.ComboColor.TabIndex = 653
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ButtonOrigen)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.ComboTipo)
        Me.Panel3.Location = New System.Drawing.Point(3, 170)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(339, 27)
        Me.Panel3.TabIndex = 498
        '
        'ButtonOrigen
        '
        Me.ButtonOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOrigen.Location = New System.Drawing.Point(245, 3)
        Me.ButtonOrigen.Name = "ButtonOrigen"
        Me.ButtonOrigen.Size = New System.Drawing.Size(88, 21)
        Me.ButtonOrigen.TabIndex = 18
        Me.ButtonOrigen.Text = "Ver Origen"
        Me.ButtonOrigen.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 632
        Me.Label4.Text = "Tipo"
        '
        'ComboTipo
        '
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(104, 3)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(135, 21)
        Me.ComboTipo.TabIndex = 17
        '
        'PanelAreaPartida
        '
        Me.PanelAreaPartida.Controls.Add(Me.Label34)
        Me.PanelAreaPartida.Controls.Add(Me.txtNombrePartida)
        Me.PanelAreaPartida.Controls.Add(Me.txtNombreArea)
        Me.PanelAreaPartida.Controls.Add(Me.Label27)
        Me.PanelAreaPartida.Controls.Add(Me.txtNombrePpto)
        Me.PanelAreaPartida.Controls.Add(Me.txtIdArea)
        Me.PanelAreaPartida.Controls.Add(Me.txtPartida)
        Me.PanelAreaPartida.Controls.Add(Me.txtIdPpto)
        Me.PanelAreaPartida.Controls.Add(Me.Label29)
        Me.PanelAreaPartida.Controls.Add(Me.Label28)
        Me.PanelAreaPartida.Location = New System.Drawing.Point(3, 203)
        Me.PanelAreaPartida.Name = "PanelAreaPartida"
        Me.PanelAreaPartida.Size = New System.Drawing.Size(339, 74)
        Me.PanelAreaPartida.TabIndex = 633
        Me.PanelAreaPartida.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(5, 6)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(66, 13)
        Me.Label34.TabIndex = 2156
        Me.Label34.Text = "Presupuesto"
        '
        'txtNombrePartida
        '
        Me.txtNombrePartida.Location = New System.Drawing.Point(103, 48)
        Me.txtNombrePartida.MaxLength = 15
        Me.txtNombrePartida.Name = "txtNombrePartida"
        Me.txtNombrePartida.ReadOnly = True
        Me.txtNombrePartida.Size = New System.Drawing.Size(229, 20)
        Me.txtNombrePartida.TabIndex = 2155
        '
        'txtNombreArea
        '
        Me.txtNombreArea.Location = New System.Drawing.Point(103, 26)
        Me.txtNombreArea.MaxLength = 15
        Me.txtNombreArea.Name = "txtNombreArea"
        Me.txtNombreArea.ReadOnly = True
        Me.txtNombreArea.Size = New System.Drawing.Size(228, 20)
        Me.txtNombreArea.TabIndex = 2022
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 276)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 13)
        Me.Label27.TabIndex = 252
        Me.Label27.Text = "Nombre Ppto."
        '
        'txtNombrePpto
        '
        Me.txtNombrePpto.Location = New System.Drawing.Point(104, 3)
        Me.txtNombrePpto.MaxLength = 15
        Me.txtNombrePpto.Name = "txtNombrePpto"
        Me.txtNombrePpto.ReadOnly = True
        Me.txtNombrePpto.Size = New System.Drawing.Size(228, 20)
        Me.txtNombrePpto.TabIndex = 1922
        '
        'txtIdArea
        '
        Me.txtIdArea.Location = New System.Drawing.Point(101, 25)
        Me.txtIdArea.MaxLength = 15
        Me.txtIdArea.Name = "txtIdArea"
        Me.txtIdArea.Size = New System.Drawing.Size(45, 20)
        Me.txtIdArea.TabIndex = 259
        Me.txtIdArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdArea.Visible = False
        '
        'txtPartida
        '
        Me.txtPartida.Location = New System.Drawing.Point(100, 47)
        Me.txtPartida.MaxLength = 15
        Me.txtPartida.Name = "txtPartida"
        Me.txtPartida.Size = New System.Drawing.Size(45, 20)
        Me.txtPartida.TabIndex = 258
        Me.txtPartida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPartida.Visible = False
        '
        'txtIdPpto
        '
        Me.txtIdPpto.Location = New System.Drawing.Point(100, 3)
        Me.txtIdPpto.MaxLength = 15
        Me.txtIdPpto.Name = "txtIdPpto"
        Me.txtIdPpto.Size = New System.Drawing.Size(45, 20)
        Me.txtIdPpto.TabIndex = 257
        Me.txtIdPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdPpto.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(5, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 13)
        Me.Label29.TabIndex = 256
        Me.Label29.Text = "Partida"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(5, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 13)
        Me.Label28.TabIndex = 254
        Me.Label28.Text = "Area"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Controls.Add(Me.TxtCambio)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.TxtCostoMoneda)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.TxtCosto)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.TxtPorcMargen1)
        Me.Panel5.Controls.Add(Me.TxtMargen2)
        Me.Panel5.Controls.Add(Me.TxtPorcMargen2)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.TxtMargen1)
        Me.Panel5.Location = New System.Drawing.Point(3, 283)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(339, 99)
        Me.Panel5.TabIndex = 634
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(206, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 13)
        Me.Label31.TabIndex = 647
        Me.Label31.Text = "Paridad"
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(255, 5)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(71, 20)
        Me.TxtCambio.TabIndex = 646
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(5, 31)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(76, 13)
        Me.Label30.TabIndex = 645
        Me.Label30.Text = "Costo Moneda"
        '
        'TxtCostoMoneda
        '
        Me.TxtCostoMoneda.Location = New System.Drawing.Point(116, 27)
        Me.TxtCostoMoneda.MaxLength = 15
        Me.TxtCostoMoneda.Name = "TxtCostoMoneda"
        Me.TxtCostoMoneda.Size = New System.Drawing.Size(135, 20)
        Me.TxtCostoMoneda.TabIndex = 644
        Me.TxtCostoMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 250
        Me.Label2.Text = "Costo"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(147, 81)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(15, 13)
        Me.Label26.TabIndex = 643
        Me.Label26.Text = "%"
        '
        'TxtCosto
        '
        Me.TxtCosto.Location = New System.Drawing.Point(116, 5)
        Me.TxtCosto.MaxLength = 15
        Me.TxtCosto.Name = "TxtCosto"
        Me.TxtCosto.Size = New System.Drawing.Size(84, 20)
        Me.TxtCosto.TabIndex = 249
        Me.TxtCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(146, 58)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 13)
        Me.Label25.TabIndex = 642
        Me.Label25.Text = "%"
        '
        'TxtPorcMargen1
        '
        Me.TxtPorcMargen1.Location = New System.Drawing.Point(116, 50)
        Me.TxtPorcMargen1.MaxLength = 15
        Me.TxtPorcMargen1.Name = "TxtPorcMargen1"
        Me.TxtPorcMargen1.Size = New System.Drawing.Size(29, 20)
        Me.TxtPorcMargen1.TabIndex = 18
        Me.TxtPorcMargen1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMargen2
        '
        Me.TxtMargen2.Location = New System.Drawing.Point(174, 73)
        Me.TxtMargen2.MaxLength = 15
        Me.TxtMargen2.Name = "TxtMargen2"
        Me.TxtMargen2.Size = New System.Drawing.Size(77, 20)
        Me.TxtMargen2.TabIndex = 641
        Me.TxtMargen2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPorcMargen2
        '
        Me.TxtPorcMargen2.Location = New System.Drawing.Point(116, 73)
        Me.TxtPorcMargen2.MaxLength = 15
        Me.TxtPorcMargen2.Name = "TxtPorcMargen2"
        Me.TxtPorcMargen2.Size = New System.Drawing.Size(29, 20)
        Me.TxtPorcMargen2.TabIndex = 19
        Me.TxtPorcMargen2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 636
        Me.Label11.Text = "Utilidades"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 635
        Me.Label10.Text = "Gastos Generales"
        '
        'TxtMargen1
        '
        Me.TxtMargen1.Location = New System.Drawing.Point(174, 50)
        Me.TxtMargen1.MaxLength = 15
        Me.TxtMargen1.Name = "TxtMargen1"
        Me.TxtMargen1.Size = New System.Drawing.Size(77, 20)
        Me.TxtMargen1.TabIndex = 640
        Me.TxtMargen1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TxtPrecio)
        Me.Panel4.Controls.Add(Me.TxtSubTot)
        Me.Panel4.Controls.Add(Me.LabelMoneda)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.ButtonGrabar)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.TxtDescDet)
        Me.Panel4.Controls.Add(Me.TxtNotas)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.LblMoneda)
        Me.Panel4.Location = New System.Drawing.Point(3, 388)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(339, 125)
        Me.Panel4.TabIndex = 499
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(103, 5)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio.TabIndex = 3
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Location = New System.Drawing.Point(103, 48)
        Me.TxtSubTot.MaxLength = 15
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.ReadOnly = True
        Me.TxtSubTot.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubTot.TabIndex = 247
        Me.TxtSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelMoneda
        '
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(5, 12)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(37, 13)
        Me.LabelMoneda.TabIndex = 233
        Me.LabelMoneda.Text = "Precio"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 232
        Me.Label8.Text = "Notas"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(215, 93)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 28)
        Me.ButtonGrabar.TabIndex = 22
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 52)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 233
        Me.Label14.Text = "SubTotal"
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Location = New System.Drawing.Point(103, 27)
        Me.TxtDescDet.MaxLength = 15
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescDet.TabIndex = 20
        Me.TxtDescDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(103, 70)
        Me.TxtNotas.MaxLength = 60
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(200, 20)
        Me.TxtNotas.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "Descuento %"
        '
        'LblMoneda
        '
        Me.LblMoneda.AutoSize = True
        Me.LblMoneda.Location = New System.Drawing.Point(215, 8)
        Me.LblMoneda.Name = "LblMoneda"
        Me.LblMoneda.Size = New System.Drawing.Size(46, 13)
        Me.LblMoneda.TabIndex = 248
        Me.LblMoneda.Text = "Moneda"
        '
        'CheckSeñalInfor
        '
        Me.CheckSeñalInfor.AutoSize = True
        Me.CheckSeñalInfor.Location = New System.Drawing.Point(15, 89)
        Me.CheckSeñalInfor.Name = "CheckSeñalInfor"
        Me.CheckSeñalInfor.Size = New System.Drawing.Size(124, 17)
        Me.CheckSeñalInfor.TabIndex = 8
        Me.CheckSeñalInfor.Text = "Señales Informativas"
        Me.CheckSeñalInfor.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 230
        Me.Label3.Text = "Nombre"
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(219, 4)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(22, 19)
        Me.ButtonAyudaRecurso.TabIndex = 6
        Me.ButtonAyudaRecurso.Text = "? "
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        Me.ButtonAyudaRecurso.Visible = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(107, 25)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(238, 20)
        Me.TxtNombre.TabIndex = 225
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 240
        Me.Label5.Text = "Unidad"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(107, 47)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtUnidad.TabIndex = 239
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(107, 3)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 228
        Me.Label1.Text = "Codigo Recurso"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(107, 69)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 7
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 231
        Me.Label7.Text = "Cantidad"
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(1, 38)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1351, 35)
        Me.PictureBox3.TabIndex = 454
        Me.PictureBox3.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(16, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(174, 23)
        Me.Label12.TabIndex = 453
        Me.Label12.Text = "Cotización Edición"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(1, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1351, 45)
        Me.PictureBox2.TabIndex = 452
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(110, 42)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 26
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Visible = False
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(16, 42)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 25
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(210, 42)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 27
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PanelRecursosS
        '
        Me.PanelRecursosS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRecursosS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursosS.Controls.Add(Me.Panel6)
        Me.PanelRecursosS.Controls.Add(Me.txtCotDetalle)
        Me.PanelRecursosS.Controls.Add(Me.DGVBuscarS)
        Me.PanelRecursosS.Location = New System.Drawing.Point(11, 79)
        Me.PanelRecursosS.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelRecursosS.Name = "PanelRecursosS"
        Me.PanelRecursosS.Size = New System.Drawing.Size(958, 608)
        Me.PanelRecursosS.TabIndex = 481
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.ComboVigente)
        Me.Panel6.Controls.Add(Me.Label37)
        Me.Panel6.Controls.Add(Me.CHKReceta)
        Me.Panel6.Controls.Add(Me.Label36)
        Me.Panel6.Controls.Add(Me.ListBClaseN3)
        Me.Panel6.Controls.Add(Me.CHKVendible)
        Me.Panel6.Controls.Add(Me.Label32)
        Me.Panel6.Controls.Add(Me.ListBClaseN1)
        Me.Panel6.Controls.Add(Me.TxtClaseS)
        Me.Panel6.Controls.Add(Me.TxtNombreClaseS)
        Me.Panel6.Controls.Add(Me.TxtIdRecS)
        Me.Panel6.Controls.Add(Me.Label33)
        Me.Panel6.Controls.Add(Me.Label35)
        Me.Panel6.Controls.Add(Me.CHKComprable)
        Me.Panel6.Controls.Add(Me.ButtonAyudaRec)
        Me.Panel6.Controls.Add(Me.ButtonBuscarS)
        Me.Panel6.Controls.Add(Me.TxtNombreS)
        Me.Panel6.Controls.Add(Me.ListBClaseN2)
        Me.Panel6.Location = New System.Drawing.Point(3, 5)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(260, 596)
        Me.Panel6.TabIndex = 637
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(71, 112)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(52, 21)
        Me.ComboVigente.TabIndex = 636
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(5, 117)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(43, 13)
        Me.Label37.TabIndex = 637
        Me.Label37.Text = "Vigente"
        '
        'CHKReceta
        '
        Me.CHKReceta.AutoSize = True
        Me.CHKReceta.Location = New System.Drawing.Point(157, 151)
        Me.CHKReceta.Name = "CHKReceta"
        Me.CHKReceta.Size = New System.Drawing.Size(61, 17)
        Me.CHKReceta.TabIndex = 635
        Me.CHKReceta.Text = "Receta"
        Me.CHKReceta.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(3, 11)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 13)
        Me.Label36.TabIndex = 333
        Me.Label36.Text = "Nombre"
        '
        'ListBClaseN3
        '
        Me.ListBClaseN3.FormattingEnabled = True
        Me.ListBClaseN3.Location = New System.Drawing.Point(10, 382)
        Me.ListBClaseN3.Name = "ListBClaseN3"
        Me.ListBClaseN3.Size = New System.Drawing.Size(225, 121)
        Me.ListBClaseN3.TabIndex = 8
        '
        'CHKVendible
        '
        Me.CHKVendible.AutoSize = True
        Me.CHKVendible.Location = New System.Drawing.Point(84, 151)
        Me.CHKVendible.Name = "CHKVendible"
        Me.CHKVendible.Size = New System.Drawing.Size(67, 17)
        Me.CHKVendible.TabIndex = 634
        Me.CHKVendible.Text = "Vendible"
        Me.CHKVendible.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(3, 37)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(58, 13)
        Me.Label32.TabIndex = 337
        Me.Label32.Text = "Clase Cod."
        '
        'ListBClaseN1
        '
        Me.ListBClaseN1.FormattingEnabled = True
        Me.ListBClaseN1.Location = New System.Drawing.Point(10, 178)
        Me.ListBClaseN1.Name = "ListBClaseN1"
        Me.ListBClaseN1.Size = New System.Drawing.Size(225, 82)
        Me.ListBClaseN1.TabIndex = 6
        '
        'TxtClaseS
        '
        Me.TxtClaseS.Location = New System.Drawing.Point(71, 34)
        Me.TxtClaseS.Name = "TxtClaseS"
        Me.TxtClaseS.Size = New System.Drawing.Size(140, 20)
        Me.TxtClaseS.TabIndex = 1
        '
        'TxtNombreClaseS
        '
        Me.TxtNombreClaseS.Location = New System.Drawing.Point(71, 60)
        Me.TxtNombreClaseS.Name = "TxtNombreClaseS"
        Me.TxtNombreClaseS.Size = New System.Drawing.Size(164, 20)
        Me.TxtNombreClaseS.TabIndex = 3
        '
        'TxtIdRecS
        '
        Me.TxtIdRecS.Location = New System.Drawing.Point(71, 86)
        Me.TxtIdRecS.Name = "TxtIdRecS"
        Me.TxtIdRecS.Size = New System.Drawing.Size(164, 20)
        Me.TxtIdRecS.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(3, 63)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(67, 13)
        Me.Label33.TabIndex = 336
        Me.Label33.Text = "Clase Nomb."
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(3, 89)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 13)
        Me.Label35.TabIndex = 334
        Me.Label35.Text = "Codigo"
        '
        'CHKComprable
        '
        Me.CHKComprable.AutoSize = True
        Me.CHKComprable.Location = New System.Drawing.Point(6, 151)
        Me.CHKComprable.Name = "CHKComprable"
        Me.CHKComprable.Size = New System.Drawing.Size(76, 17)
        Me.CHKComprable.TabIndex = 633
        Me.CHKComprable.Text = "Comprable"
        Me.CHKComprable.UseVisualStyleBackColor = True
        '
        'ButtonAyudaRec
        '
        Me.ButtonAyudaRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRec.Location = New System.Drawing.Point(217, 33)
        Me.ButtonAyudaRec.Name = "ButtonAyudaRec"
        Me.ButtonAyudaRec.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRec.TabIndex = 2
        Me.ButtonAyudaRec.Text = "?"
        Me.ButtonAyudaRec.UseVisualStyleBackColor = True
        '
        'ButtonBuscarS
        '
        Me.ButtonBuscarS.Location = New System.Drawing.Point(81, 517)
        Me.ButtonBuscarS.Name = "ButtonBuscarS"
        Me.ButtonBuscarS.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscarS.TabIndex = 5
        Me.ButtonBuscarS.Text = "Buscar"
        Me.ButtonBuscarS.UseVisualStyleBackColor = True
        '
        'TxtNombreS
        '
        Me.TxtNombreS.Location = New System.Drawing.Point(71, 8)
        Me.TxtNombreS.Name = "TxtNombreS"
        Me.TxtNombreS.Size = New System.Drawing.Size(164, 20)
        Me.TxtNombreS.TabIndex = 0
        '
        'ListBClaseN2
        '
        Me.ListBClaseN2.FormattingEnabled = True
        Me.ListBClaseN2.Location = New System.Drawing.Point(10, 266)
        Me.ListBClaseN2.Name = "ListBClaseN2"
        Me.ListBClaseN2.Size = New System.Drawing.Size(225, 108)
        Me.ListBClaseN2.TabIndex = 7
        '
        'txtCotDetalle
        '
        Me.txtCotDetalle.Location = New System.Drawing.Point(661, -1)
        Me.txtCotDetalle.Name = "txtCotDetalle"
        Me.txtCotDetalle.Size = New System.Drawing.Size(34, 20)
        Me.txtCotDetalle.TabIndex = 632
        Me.txtCotDetalle.Visible = False
        '
        'DGVBuscarS
        '
        Me.DGVBuscarS.AllowUserToAddRows = False
        Me.DGVBuscarS.AllowUserToDeleteRows = False
        Me.DGVBuscarS.AllowUserToOrderColumns = True
        Me.DGVBuscarS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscarS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscarS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdrecS, Me.NombreS, Me.UnidadS, Me.TarifaNetaS, Me.ClaseS, Me.NombreClaseS})
        Me.DGVBuscarS.Location = New System.Drawing.Point(269, 18)
        Me.DGVBuscarS.Name = "DGVBuscarS"
        Me.DGVBuscarS.ReadOnly = True
        Me.DGVBuscarS.RowHeadersWidth = 11
        Me.DGVBuscarS.RowTemplate.Height = 15
        Me.DGVBuscarS.Size = New System.Drawing.Size(682, 583)
        Me.DGVBuscarS.TabIndex = 9
        '
        'IdrecS
        '
        Me.IdrecS.DataPropertyName = "IdRec"
        Me.IdrecS.HeaderText = "Codigo"
        Me.IdrecS.Name = "IdrecS"
        Me.IdrecS.ReadOnly = True
        Me.IdrecS.Width = 70
        '
        'NombreS
        '
        Me.NombreS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreS.DataPropertyName = "Nombre"
        Me.NombreS.HeaderText = "Nombre"
        Me.NombreS.Name = "NombreS"
        Me.NombreS.ReadOnly = True
        '
        'UnidadS
        '
        Me.UnidadS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.UnidadS.DataPropertyName = "Unidad"
        Me.UnidadS.HeaderText = "Unidad"
        Me.UnidadS.MinimumWidth = 40
        Me.UnidadS.Name = "UnidadS"
        Me.UnidadS.ReadOnly = True
        '
        'TarifaNetaS
        '
        Me.TarifaNetaS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TarifaNetaS.DataPropertyName = "TarifaNeta"
        Me.TarifaNetaS.HeaderText = "TarifaNeta"
        Me.TarifaNetaS.MinimumWidth = 80
        Me.TarifaNetaS.Name = "TarifaNetaS"
        Me.TarifaNetaS.ReadOnly = True
        Me.TarifaNetaS.Visible = False
        '
        'ClaseS
        '
        Me.ClaseS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ClaseS.DataPropertyName = "Clase"
        Me.ClaseS.HeaderText = "Clase"
        Me.ClaseS.Name = "ClaseS"
        Me.ClaseS.ReadOnly = True
        Me.ClaseS.Visible = False
        '
        'NombreClaseS
        '
        Me.NombreClaseS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreClaseS.DataPropertyName = "NombreClase"
        Me.NombreClaseS.HeaderText = "Nombre Clase"
        Me.NombreClaseS.MinimumWidth = 100
        Me.NombreClaseS.Name = "NombreClaseS"
        Me.NombreClaseS.ReadOnly = True
        '
        'ComboTipoUso
        '
        Me.ComboTipoUso.FormattingEnabled = True
        Me.ComboTipoUso.Location = New System.Drawing.Point(821, 11)
        Me.ComboTipoUso.Name = "ComboTipoUso"
        Me.ComboTipoUso.Size = New System.Drawing.Size(52, 21)
        Me.ComboTipoUso.TabIndex = 496
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(744, 12)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(50, 13)
        Me.Label43.TabIndex = 497
        Me.Label43.Text = "Tipo Uso"
        '
        'TxtObraS
        '
        Me.TxtObraS.Location = New System.Drawing.Point(778, 9)
        Me.TxtObraS.Name = "TxtObraS"
        Me.TxtObraS.ReadOnly = True
        Me.TxtObraS.Size = New System.Drawing.Size(95, 20)
        Me.TxtObraS.TabIndex = 331
        Me.TxtObraS.TabStop = False
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(764, 7)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 335
        Me.LabelObra.Text = "Obra"
        '
        'ButtonSeleccionarS
        '
        Me.ButtonSeleccionarS.Location = New System.Drawing.Point(515, 42)
        Me.ButtonSeleccionarS.Name = "ButtonSeleccionarS"
        Me.ButtonSeleccionarS.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionarS.TabIndex = 482
        Me.ButtonSeleccionarS.Text = "Seleccionar"
        Me.ButtonSeleccionarS.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(871, 762)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 252
        Me.Label9.Text = "Hasta"
        Me.Label9.Visible = False
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(968, 823)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(277, 20)
        Me.DTPHasta.TabIndex = 7
        Me.DTPHasta.Visible = False
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(974, 760)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(277, 20)
        Me.DTPDesde.TabIndex = 6
        Me.DTPDesde.Visible = False
        '
        'DTPFFVcto
        '
        Me.DTPFFVcto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFFVcto.Location = New System.Drawing.Point(1095, 819)
        Me.DTPFFVcto.Name = "DTPFFVcto"
        Me.DTPFFVcto.Size = New System.Drawing.Size(277, 20)
        Me.DTPFFVcto.TabIndex = 8
        Me.DTPFFVcto.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(890, 760)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 251
        Me.Label6.Text = "Desde"
        Me.Label6.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(878, 762)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 13)
        Me.Label21.TabIndex = 257
        Me.Label21.Text = "Fecha Vcto"
        Me.Label21.Visible = False
        '
        'ComboBoxHabitacion
        '
        Me.ComboBoxHabitacion.FormattingEnabled = True
        Me.ComboBoxHabitacion.Location = New System.Drawing.Point(874, 822)
        Me.ComboBoxHabitacion.Name = "ComboBoxHabitacion"
        Me.ComboBoxHabitacion.Size = New System.Drawing.Size(409, 21)
        Me.ComboBoxHabitacion.TabIndex = 9
        Me.ComboBoxHabitacion.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(890, 762)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 254
        Me.Label20.Text = "Habitación"
        Me.Label20.Visible = False
        '
        'FormCotizacionVentaRECR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 734)
        Me.Controls.Add(Me.PanelRecursosS)
        Me.Controls.Add(Me.ButtonSeleccionarS)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DTPFFVcto)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.ComboBoxHabitacion)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.ComboTipoUso)
        Me.Controls.Add(Me.TxtObraS)
        Me.Controls.Add(Me.LabelObra)
        Me.Name = "FormCotizacionVentaRECR"
        Me.Text = "Cotización Edición"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.PanelSeñalInf.ResumeLayout(False)
        Me.PanelSeñalInf.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelAreaPartida.ResumeLayout(False)
        Me.PanelAreaPartida.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRecursosS.ResumeLayout(False)
        Me.PanelRecursosS.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.DGVBuscarS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
