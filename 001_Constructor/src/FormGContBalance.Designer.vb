<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGContBalance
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonVouchers = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboMes = New System.Windows.Forms.ComboBox()
        Me.TxtAno = New System.Windows.Forms.TextBox()
        Me.ComboTipo = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button()
        Me.TxtCResultado = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonAnalisis = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.ButtonExportar = New System.Windows.Forms.Button()
        Me.TextC1 = New System.Windows.Forms.TextBox()
        Me.TextC2 = New System.Windows.Forms.TextBox()
        Me.TextC3 = New System.Windows.Forms.TextBox()
        Me.TextC4 = New System.Windows.Forms.TextBox()
        Me.TextC5 = New System.Windows.Forms.TextBox()
        Me.TextC6 = New System.Windows.Forms.TextBox()
        Me.TextC7 = New System.Windows.Forms.TextBox()
        Me.TextC8 = New System.Windows.Forms.TextBox()
        Me.TextG = New System.Windows.Forms.TextBox()
        Me.TextP = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCuentaA = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtCorrelativo = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCuenta = New System.Windows.Forms.Button()
        Me.TxtNombreCuenta = New System.Windows.Forms.TextBox()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ButtomAcercar = New System.Windows.Forms.Button()
        Me.Grilla = New Constructor.Grilla()
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoBalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Deudor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acreedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Activo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pasivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Perdida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ganancia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NATDEBE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NATHABER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FUNDEBE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FUNHABER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AJUDEBE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AJUHABER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonVouchers
        '
        Me.ButtonVouchers.Location = New System.Drawing.Point(620, 50)
        Me.ButtonVouchers.Name = "ButtonVouchers"
        Me.ButtonVouchers.Size = New System.Drawing.Size(104, 23)
        Me.ButtonVouchers.TabIndex = 12
        Me.ButtonVouchers.Text = "Libro Mayor"
        Me.ButtonVouchers.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 514)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1240, 71)
        Me.PictureBox4.TabIndex = 469
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(979, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 23)
        Me.Label1.TabIndex = 467
        Me.Label1.Text = "Contabilidad - Balance"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1240, 45)
        Me.PictureBox2.TabIndex = 466
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(224, 50)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 10
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(558, 120)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 8
        Me.ButtonBuscar.Text = "Filtrar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(4, 82)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1224, 70)
        Me.PictureBox1.TabIndex = 460
        Me.PictureBox1.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cuenta, Me.Nombre, Me.TipoBalance, Me.Debe, Me.Haber, Me.Deudor, Me.Acreedor, Me.Activo, Me.Pasivo, Me.Perdida, Me.Ganancia, Me.NATDEBE, Me.NATHABER, Me.FUNDEBE, Me.FUNHABER, Me.AJUDEBE, Me.AJUHABER})
        Me.DGVBuscar.Location = New System.Drawing.Point(4, 159)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 15
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(1236, 349)
        Me.DGVBuscar.TabIndex = 458
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1290, 31)
        Me.PictureBox3.TabIndex = 468
        Me.PictureBox3.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(122, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 485
        Me.Label6.Text = "Año"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 484
        Me.Label5.Text = "Mes"
        '
        'ComboMes
        '
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(45, 91)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(72, 21)
        Me.ComboMes.TabIndex = 2
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(151, 91)
        Me.TxtAno.MaxLength = 50
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(72, 20)
        Me.TxtAno.TabIndex = 483
        '
        'ComboTipo
        '
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(505, 93)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(142, 21)
        Me.ComboTipo.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(471, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 487
        Me.Label2.Text = "Tipo"
        '
        'ButtonAyudaCResultado
        '
        Me.ButtonAyudaCResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(444, 94)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaCResultado.TabIndex = 6
        Me.ButtonAyudaCResultado.Text = "?"
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(314, 93)
        Me.TxtCResultado.MaxLength = 10
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(124, 20)
        Me.TxtCResultado.TabIndex = 489
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(246, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 490
        Me.Label3.Text = "C.Resultado"
        '
        'ButtonAnalisis
        '
        Me.ButtonAnalisis.Location = New System.Drawing.Point(734, 50)
        Me.ButtonAnalisis.Name = "ButtonAnalisis"
        Me.ButtonAnalisis.Size = New System.Drawing.Size(120, 23)
        Me.ButtonAnalisis.TabIndex = 14
        Me.ButtonAnalisis.Text = "Análisis de Cuenta"
        Me.ButtonAnalisis.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.PowderBlue
        Me.Label4.Location = New System.Drawing.Point(42, 523)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 13)
        Me.Label4.TabIndex = 491
        Me.Label4.Text = "Doble Clic Para ver Libro Mayor"
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExportar.Location = New System.Drawing.Point(315, 50)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(104, 23)
        Me.ButtonExportar.TabIndex = 613
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'TextC1
        '
        Me.TextC1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextC1.Location = New System.Drawing.Point(335, 523)
        Me.TextC1.MaxLength = 10
        Me.TextC1.Name = "TextC1"
        Me.TextC1.ReadOnly = True
        Me.TextC1.Size = New System.Drawing.Size(105, 20)
        Me.TextC1.TabIndex = 614
        '
        'TextC2
        '
        Me.TextC2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextC2.Location = New System.Drawing.Point(447, 523)
        Me.TextC2.MaxLength = 10
        Me.TextC2.Name = "TextC2"
        Me.TextC2.ReadOnly = True
        Me.TextC2.Size = New System.Drawing.Size(105, 20)
        Me.TextC2.TabIndex = 615
        '
        'TextC3
        '
        Me.TextC3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextC3.Location = New System.Drawing.Point(558, 523)
        Me.TextC3.MaxLength = 10
        Me.TextC3.Name = "TextC3"
        Me.TextC3.ReadOnly = True
        Me.TextC3.Size = New System.Drawing.Size(105, 20)
        Me.TextC3.TabIndex = 616
        '
        'TextC4
        '
        Me.TextC4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextC4.Location = New System.Drawing.Point(669, 523)
        Me.TextC4.MaxLength = 10
        Me.TextC4.Name = "TextC4"
        Me.TextC4.ReadOnly = True
        Me.TextC4.Size = New System.Drawing.Size(105, 20)
        Me.TextC4.TabIndex = 617
        '
        'TextC5
        '
        Me.TextC5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextC5.Location = New System.Drawing.Point(780, 523)
        Me.TextC5.MaxLength = 10
        Me.TextC5.Name = "TextC5"
        Me.TextC5.ReadOnly = True
        Me.TextC5.Size = New System.Drawing.Size(105, 20)
        Me.TextC5.TabIndex = 618
        '
        'TextC6
        '
        Me.TextC6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextC6.Location = New System.Drawing.Point(891, 523)
        Me.TextC6.MaxLength = 10
        Me.TextC6.Name = "TextC6"
        Me.TextC6.ReadOnly = True
        Me.TextC6.Size = New System.Drawing.Size(105, 20)
        Me.TextC6.TabIndex = 619
        '
        'TextC7
        '
        Me.TextC7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextC7.Location = New System.Drawing.Point(1001, 523)
        Me.TextC7.MaxLength = 10
        Me.TextC7.Name = "TextC7"
        Me.TextC7.ReadOnly = True
        Me.TextC7.Size = New System.Drawing.Size(105, 20)
        Me.TextC7.TabIndex = 620
        '
        'TextC8
        '
        Me.TextC8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextC8.Location = New System.Drawing.Point(1111, 523)
        Me.TextC8.MaxLength = 10
        Me.TextC8.Name = "TextC8"
        Me.TextC8.ReadOnly = True
        Me.TextC8.Size = New System.Drawing.Size(105, 20)
        Me.TextC8.TabIndex = 621
        '
        'TextG
        '
        Me.TextG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextG.Location = New System.Drawing.Point(1111, 547)
        Me.TextG.MaxLength = 10
        Me.TextG.Name = "TextG"
        Me.TextG.ReadOnly = True
        Me.TextG.Size = New System.Drawing.Size(105, 20)
        Me.TextG.TabIndex = 622
        '
        'TextP
        '
        Me.TextP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextP.Location = New System.Drawing.Point(1001, 547)
        Me.TextP.MaxLength = 10
        Me.TextP.Name = "TextP"
        Me.TextP.ReadOnly = True
        Me.TextP.Size = New System.Drawing.Size(105, 20)
        Me.TextP.TabIndex = 623
        '
        'ButtonAyudaCuentaA
        '
        Me.ButtonAyudaCuentaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuentaA.Location = New System.Drawing.Point(930, 92)
        Me.ButtonAyudaCuentaA.Name = "ButtonAyudaCuentaA"
        Me.ButtonAyudaCuentaA.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuentaA.TabIndex = 628
        Me.ButtonAyudaCuentaA.Text = "?"
        Me.ButtonAyudaCuentaA.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(686, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 630
        Me.Label7.Text = "Correlativo"
        '
        'TxtCorrelativo
        '
        Me.TxtCorrelativo.Location = New System.Drawing.Point(747, 93)
        Me.TxtCorrelativo.MaxLength = 10
        Me.TxtCorrelativo.Name = "TxtCorrelativo"
        Me.TxtCorrelativo.Size = New System.Drawing.Size(40, 20)
        Me.TxtCorrelativo.TabIndex = 624
        '
        'ButtonAyudaCuenta
        '
        Me.ButtonAyudaCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta.Location = New System.Drawing.Point(907, 92)
        Me.ButtonAyudaCuenta.Name = "ButtonAyudaCuenta"
        Me.ButtonAyudaCuenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta.TabIndex = 627
        Me.ButtonAyudaCuenta.Text = "?"
        Me.ButtonAyudaCuenta.UseVisualStyleBackColor = True
        '
        'TxtNombreCuenta
        '
        Me.TxtNombreCuenta.Location = New System.Drawing.Point(953, 93)
        Me.TxtNombreCuenta.MaxLength = 20
        Me.TxtNombreCuenta.Name = "TxtNombreCuenta"
        Me.TxtNombreCuenta.ReadOnly = True
        Me.TxtNombreCuenta.Size = New System.Drawing.Size(269, 20)
        Me.TxtNombreCuenta.TabIndex = 625
        Me.TxtNombreCuenta.TabStop = False
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(837, 93)
        Me.TxtCuenta.MaxLength = 10
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(65, 20)
        Me.TxtCuenta.TabIndex = 626
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(788, 95)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 629
        Me.Label8.Text = "Cod.Cta"
        '
        'ButtomAcercar
        '
        Me.ButtomAcercar.Location = New System.Drawing.Point(1041, 122)
        Me.ButtomAcercar.Name = "ButtomAcercar"
        Me.ButtomAcercar.Size = New System.Drawing.Size(83, 23)
        Me.ButtomAcercar.TabIndex = 631
        Me.ButtomAcercar.Text = "Buscar Cta."
        Me.ButtomAcercar.UseVisualStyleBackColor = True
        '
        'Grilla
        '
        Me.Grilla.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla.DisplayLayout.Appearance = Appearance1
        Me.Grilla.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.Grilla.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.Grilla.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance8
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance11
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla.Location = New System.Drawing.Point(12, 232)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(1137, 151)
        Me.Grilla.TabIndex = 612
        Me.Grilla.Text = "Grilla1"
        Me.Grilla.Visible = False
        '
        'Cuenta
        '
        Me.Cuenta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.Name = "Cuenta"
        Me.Cuenta.ReadOnly = True
        Me.Cuenta.Width = 80
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 300
        '
        'TipoBalance
        '
        Me.TipoBalance.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoBalance.DataPropertyName = "TipoBalance"
        Me.TipoBalance.HeaderText = "TipoBalance"
        Me.TipoBalance.Name = "TipoBalance"
        Me.TipoBalance.ReadOnly = True
        Me.TipoBalance.Visible = False
        '
        'Debe
        '
        Me.Debe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Debe.DataPropertyName = "Debe"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.Debe.DefaultCellStyle = DataGridViewCellStyle1
        Me.Debe.HeaderText = "Debe"
        Me.Debe.Name = "Debe"
        Me.Debe.ReadOnly = True
        Me.Debe.Width = 110
        '
        'Haber
        '
        Me.Haber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Haber.DataPropertyName = "Haber"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.Haber.DefaultCellStyle = DataGridViewCellStyle2
        Me.Haber.HeaderText = "Haber"
        Me.Haber.Name = "Haber"
        Me.Haber.ReadOnly = True
        Me.Haber.Width = 110
        '
        'Deudor
        '
        Me.Deudor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Deudor.DataPropertyName = "Deudor"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.Deudor.DefaultCellStyle = DataGridViewCellStyle3
        Me.Deudor.HeaderText = "Deudor"
        Me.Deudor.Name = "Deudor"
        Me.Deudor.ReadOnly = True
        Me.Deudor.Width = 110
        '
        'Acreedor
        '
        Me.Acreedor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Acreedor.DataPropertyName = "Acreedor"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.Acreedor.DefaultCellStyle = DataGridViewCellStyle4
        Me.Acreedor.HeaderText = "Acreedor"
        Me.Acreedor.Name = "Acreedor"
        Me.Acreedor.ReadOnly = True
        Me.Acreedor.Width = 110
        '
        'Activo
        '
        Me.Activo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Activo.DataPropertyName = "Activo"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.Activo.DefaultCellStyle = DataGridViewCellStyle5
        Me.Activo.HeaderText = "Activo"
        Me.Activo.Name = "Activo"
        Me.Activo.ReadOnly = True
        Me.Activo.Width = 110
        '
        'Pasivo
        '
        Me.Pasivo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Pasivo.DataPropertyName = "Pasivo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.Pasivo.DefaultCellStyle = DataGridViewCellStyle6
        Me.Pasivo.HeaderText = "Pasivo"
        Me.Pasivo.Name = "Pasivo"
        Me.Pasivo.ReadOnly = True
        Me.Pasivo.Width = 110
        '
        'Perdida
        '
        Me.Perdida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Perdida.DataPropertyName = "Perdida"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.Perdida.DefaultCellStyle = DataGridViewCellStyle7
        Me.Perdida.HeaderText = "Perdida"
        Me.Perdida.Name = "Perdida"
        Me.Perdida.ReadOnly = True
        Me.Perdida.Width = 110
        '
        'Ganancia
        '
        Me.Ganancia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ganancia.DataPropertyName = "Ganancia"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.Ganancia.DefaultCellStyle = DataGridViewCellStyle8
        Me.Ganancia.HeaderText = "Ganancia"
        Me.Ganancia.Name = "Ganancia"
        Me.Ganancia.ReadOnly = True
        Me.Ganancia.Width = 110
        '
        'NATDEBE
        '
        Me.NATDEBE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NATDEBE.DataPropertyName = "NATDEBE"
        Me.NATDEBE.HeaderText = "PerdidaNat"
        Me.NATDEBE.Name = "NATDEBE"
        Me.NATDEBE.ReadOnly = True
        Me.NATDEBE.Width = 110
        '
        'NATHABER
        '
        Me.NATHABER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NATHABER.DataPropertyName = "NATHABER"
        Me.NATHABER.HeaderText = "GananciaNat"
        Me.NATHABER.Name = "NATHABER"
        Me.NATHABER.ReadOnly = True
        Me.NATHABER.Width = 110
        '
        'FUNDEBE
        '
        Me.FUNDEBE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FUNDEBE.DataPropertyName = "FUNDEBE"
        Me.FUNDEBE.HeaderText = "PerdidaFun"
        Me.FUNDEBE.Name = "FUNDEBE"
        Me.FUNDEBE.ReadOnly = True
        Me.FUNDEBE.Width = 110
        '
        'FUNHABER
        '
        Me.FUNHABER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FUNHABER.DataPropertyName = "FUNHABER"
        Me.FUNHABER.HeaderText = "GananciaFun"
        Me.FUNHABER.Name = "FUNHABER"
        Me.FUNHABER.ReadOnly = True
        Me.FUNHABER.Width = 110
        '
        'AJUDEBE
        '
        Me.AJUDEBE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AJUDEBE.DataPropertyName = "AJUDEBE"
        Me.AJUDEBE.HeaderText = "PerdidaAju"
        Me.AJUDEBE.Name = "AJUDEBE"
        Me.AJUDEBE.ReadOnly = True
        Me.AJUDEBE.Width = 110
        '
        'AJUHABER
        '
        Me.AJUHABER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AJUHABER.DataPropertyName = "AJUHABER"
        Me.AJUHABER.HeaderText = "GananciaAju"
        Me.AJUHABER.Name = "AJUHABER"
        Me.AJUHABER.ReadOnly = True
        Me.AJUHABER.Width = 110
        '
        'FormGContBalance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 585)
        Me.Controls.Add(Me.ButtomAcercar)
        Me.Controls.Add(Me.ButtonAyudaCuentaA)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtCorrelativo)
        Me.Controls.Add(Me.ButtonAyudaCuenta)
        Me.Controls.Add(Me.TxtNombreCuenta)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextP)
        Me.Controls.Add(Me.TextG)
        Me.Controls.Add(Me.TextC8)
        Me.Controls.Add(Me.TextC7)
        Me.Controls.Add(Me.TextC6)
        Me.Controls.Add(Me.TextC5)
        Me.Controls.Add(Me.TextC4)
        Me.Controls.Add(Me.TextC3)
        Me.Controls.Add(Me.TextC2)
        Me.Controls.Add(Me.TextC1)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonAnalisis)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonAyudaCResultado)
        Me.Controls.Add(Me.TxtCResultado)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboTipo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.ButtonVouchers)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Grilla)
        Me.Name = "FormGContBalance"
        Me.Text = "Contabilidad - Balance"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonVouchers As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents ComboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaCResultado As System.Windows.Forms.Button
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonAnalisis As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Grilla As Constructor.Grilla
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents TextC1 As System.Windows.Forms.TextBox
    Friend WithEvents TextC2 As System.Windows.Forms.TextBox
    Friend WithEvents TextC3 As System.Windows.Forms.TextBox
    Friend WithEvents TextC4 As System.Windows.Forms.TextBox
    Friend WithEvents TextC5 As System.Windows.Forms.TextBox
    Friend WithEvents TextC6 As System.Windows.Forms.TextBox
    Friend WithEvents TextC7 As System.Windows.Forms.TextBox
    Friend WithEvents TextC8 As System.Windows.Forms.TextBox
    Friend WithEvents TextG As System.Windows.Forms.TextBox
    Friend WithEvents TextP As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCuentaA As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCorrelativo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCuenta As System.Windows.Forms.Button
    Friend WithEvents TxtNombreCuenta As System.Windows.Forms.TextBox
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtomAcercar As System.Windows.Forms.Button
    Friend WithEvents Cuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Deudor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Acreedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Activo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pasivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Perdida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ganancia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NATDEBE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NATHABER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FUNDEBE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FUNHABER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AJUDEBE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AJUHABER As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
