Partial Class FormInfContCtasCorrP
    Inherits System.Windows.Forms.Form

    'AVISO: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ButtonVerCC = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ButtonBuscarNroDoc = New System.Windows.Forms.Button
        Me.TxtBuscarNroDoc = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtCResultado = New System.Windows.Forms.TextBox
        Me.DTPFechaFin = New System.Windows.Forms.DateTimePicker
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.DTPFechaInicio = New System.Windows.Forms.DateTimePicker
        Me.Label16 = New System.Windows.Forms.Label
        Me.ButtonAyudaCuentaA1 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtCorrelativo1 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuenta1 = New System.Windows.Forms.Button
        Me.TxtNombreCuenta1 = New System.Windows.Forms.TextBox
        Me.TxtCuenta1 = New System.Windows.Forms.TextBox
        Me.TxtNombreClasificador = New System.Windows.Forms.TextBox
        Me.TxtMes = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuentaA = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.ComboOrden = New System.Windows.Forms.ComboBox
        Me.ButtonAyudaClasificador = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtCorrelativo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtClasificador = New System.Windows.Forms.TextBox
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.CheckBoxFolio = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboTipo = New System.Windows.Forms.ComboBox
        Me.ButtonAyudaRut = New System.Windows.Forms.Button
        Me.ButtonAyudaCuenta = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.TxtNombreCuenta = New System.Windows.Forms.TextBox
        Me.TxtCuenta = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonExportar = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonVoucher = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdMovtoDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdMovto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoMovto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroMovto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdLibroCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaVence = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Debe = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Haber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Glosa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GlosaDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clasificador = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoCont = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDigitacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalDebe = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalHaber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RazonSocial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RutEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Giro = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Direccion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ciudad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.ButtonAlinea = New System.Windows.Forms.Button
        Me.ButtonVerMovimiento = New System.Windows.Forms.Button
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtSumaHaber = New System.Windows.Forms.TextBox
        Me.TxtSumaDebe = New System.Windows.Forms.TextBox
        Me.LabelAviso = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.PanelCuentas = New System.Windows.Forms.Panel
        Me.uttonExportarCtasDeuda = New System.Windows.Forms.Button
        Me.DGVCuentasC = New System.Windows.Forms.DataGridView
        Me.CuentaC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreCta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DebeC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HaberC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiferenciaC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button3 = New System.Windows.Forms.Button
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.Grilla = New Constructor.Grilla
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCuentas.SuspendLayout()
        CType(Me.DGVCuentasC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1118, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 411
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ButtonVerCC)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.ButtonBuscarNroDoc)
        Me.PanelCabeza.Controls.Add(Me.TxtBuscarNroDoc)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCResultado)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.TxtCResultado)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaFin)
        Me.PanelCabeza.Controls.Add(Me.ButtonBuscar)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaInicio)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCuentaA1)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtCorrelativo1)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCuenta1)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta1)
        Me.PanelCabeza.Controls.Add(Me.TxtCuenta1)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreClasificador)
        Me.PanelCabeza.Controls.Add(Me.TxtMes)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCuentaA)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.ComboOrden)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaClasificador)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.TxtCorrelativo)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtClasificador)
        Me.PanelCabeza.Controls.Add(Me.TxtAno)
        Me.PanelCabeza.Controls.Add(Me.CheckBoxFolio)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Controls.Add(Me.ComboTipo)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaRut)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCuenta)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta)
        Me.PanelCabeza.Controls.Add(Me.TxtCuenta)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Location = New System.Drawing.Point(1, 54)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1046, 142)
        Me.PanelCabeza.TabIndex = 410
        '
        'ButtonVerCC
        '
        Me.ButtonVerCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonVerCC.Location = New System.Drawing.Point(359, 84)
        Me.ButtonVerCC.Name = "ButtonVerCC"
        Me.ButtonVerCC.Size = New System.Drawing.Size(141, 22)
        Me.ButtonVerCC.TabIndex = 436
        Me.ButtonVerCC.Text = "Ver Cuentas con Deuda."
        Me.ButtonVerCC.UseVisualStyleBackColor = True
        Me.ButtonVerCC.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(593, 122)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(228, 13)
        Me.Label9.TabIndex = 434
        Me.Label9.Text = "Para Actualizar haga click en BUSCAR"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(108, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 433
        Me.Label8.Text = "Cod.Cta"
        '
        'ButtonBuscarNroDoc
        '
        Me.ButtonBuscarNroDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBuscarNroDoc.Location = New System.Drawing.Point(166, 84)
        Me.ButtonBuscarNroDoc.Name = "ButtonBuscarNroDoc"
        Me.ButtonBuscarNroDoc.Size = New System.Drawing.Size(84, 22)
        Me.ButtonBuscarNroDoc.TabIndex = 432
        Me.ButtonBuscarNroDoc.Text = "Buscar Sgte."
        Me.ButtonBuscarNroDoc.UseVisualStyleBackColor = True
        '
        'TxtBuscarNroDoc
        '
        Me.TxtBuscarNroDoc.Location = New System.Drawing.Point(67, 84)
        Me.TxtBuscarNroDoc.MaxLength = 50
        Me.TxtBuscarNroDoc.Name = "TxtBuscarNroDoc"
        Me.TxtBuscarNroDoc.Size = New System.Drawing.Size(95, 20)
        Me.TxtBuscarNroDoc.TabIndex = 430
        Me.TxtBuscarNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 13)
        Me.Label18.TabIndex = 431
        Me.Label18.Text = "N°Doc."
        '
        'ButtonAyudaCResultado
        '
        Me.ButtonAyudaCResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(538, 58)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaCResultado.TabIndex = 427
        Me.ButtonAyudaCResultado.Text = "?"
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(306, 62)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 429
        Me.Label21.Text = "C.Resultado"
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(374, 58)
        Me.TxtCResultado.MaxLength = 10
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(158, 20)
        Me.TxtCResultado.TabIndex = 428
        Me.TxtCResultado.TabStop = False
        '
        'DTPFechaFin
        '
        Me.DTPFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaFin.Location = New System.Drawing.Point(822, 59)
        Me.DTPFechaFin.Name = "DTPFechaFin"
        Me.DTPFechaFin.Size = New System.Drawing.Size(85, 20)
        Me.DTPFechaFin.TabIndex = 425
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBuscar.Location = New System.Drawing.Point(885, 102)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(106, 33)
        Me.ButtonBuscar.TabIndex = 11
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(735, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 13)
        Me.Label17.TabIndex = 426
        Me.Label17.Text = "F.Emisión Fin"
        '
        'DTPFechaInicio
        '
        Me.DTPFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaInicio.Location = New System.Drawing.Point(644, 59)
        Me.DTPFechaInicio.Name = "DTPFechaInicio"
        Me.DTPFechaInicio.Size = New System.Drawing.Size(85, 20)
        Me.DTPFechaInicio.TabIndex = 423
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(561, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 13)
        Me.Label16.TabIndex = 424
        Me.Label16.Text = "F.Emisión Inicio"
        '
        'ButtonAyudaCuentaA1
        '
        Me.ButtonAyudaCuentaA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuentaA1.Location = New System.Drawing.Point(279, 33)
        Me.ButtonAyudaCuentaA1.Name = "ButtonAyudaCuentaA1"
        Me.ButtonAyudaCuentaA1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuentaA1.TabIndex = 14
        Me.ButtonAyudaCuentaA1.Text = "?"
        Me.ButtonAyudaCuentaA1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 415
        Me.Label14.Text = "Correlativo"
        '
        'TxtCorrelativo1
        '
        Me.TxtCorrelativo1.Location = New System.Drawing.Point(67, 33)
        Me.TxtCorrelativo1.MaxLength = 10
        Me.TxtCorrelativo1.Name = "TxtCorrelativo1"
        Me.TxtCorrelativo1.Size = New System.Drawing.Size(40, 20)
        Me.TxtCorrelativo1.TabIndex = 11
        '
        'ButtonAyudaCuenta1
        '
        Me.ButtonAyudaCuenta1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta1.Location = New System.Drawing.Point(255, 33)
        Me.ButtonAyudaCuenta1.Name = "ButtonAyudaCuenta1"
        Me.ButtonAyudaCuenta1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta1.TabIndex = 13
        Me.ButtonAyudaCuenta1.Text = "?"
        Me.ButtonAyudaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtNombreCuenta1
        '
        Me.TxtNombreCuenta1.Location = New System.Drawing.Point(306, 33)
        Me.TxtNombreCuenta1.MaxLength = 20
        Me.TxtNombreCuenta1.Name = "TxtNombreCuenta1"
        Me.TxtNombreCuenta1.ReadOnly = True
        Me.TxtNombreCuenta1.Size = New System.Drawing.Size(250, 20)
        Me.TxtNombreCuenta1.TabIndex = 409
        Me.TxtNombreCuenta1.TabStop = False
        '
        'TxtCuenta1
        '
        Me.TxtCuenta1.Location = New System.Drawing.Point(154, 33)
        Me.TxtCuenta1.MaxLength = 10
        Me.TxtCuenta1.Name = "TxtCuenta1"
        Me.TxtCuenta1.Size = New System.Drawing.Size(98, 20)
        Me.TxtCuenta1.TabIndex = 12
        '
        'TxtNombreClasificador
        '
        Me.TxtNombreClasificador.Location = New System.Drawing.Point(190, 58)
        Me.TxtNombreClasificador.MaxLength = 10
        Me.TxtNombreClasificador.Name = "TxtNombreClasificador"
        Me.TxtNombreClasificador.ReadOnly = True
        Me.TxtNombreClasificador.Size = New System.Drawing.Size(111, 20)
        Me.TxtNombreClasificador.TabIndex = 408
        '
        'TxtMes
        '
        Me.TxtMes.Location = New System.Drawing.Point(956, 33)
        Me.TxtMes.MaxLength = 50
        Me.TxtMes.Name = "TxtMes"
        Me.TxtMes.Size = New System.Drawing.Size(60, 20)
        Me.TxtMes.TabIndex = 9
        Me.TxtMes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonAyudaCuentaA
        '
        Me.ButtonAyudaCuentaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuentaA.Location = New System.Drawing.Point(279, 7)
        Me.ButtonAyudaCuentaA.Name = "ButtonAyudaCuentaA"
        Me.ButtonAyudaCuentaA.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuentaA.TabIndex = 8
        Me.ButtonAyudaCuentaA.Text = "?"
        Me.ButtonAyudaCuentaA.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(702, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 13)
        Me.Label10.TabIndex = 335
        Me.Label10.Text = "Orden"
        '
        'ComboOrden
        '
        Me.ComboOrden.FormattingEnabled = True
        Me.ComboOrden.Location = New System.Drawing.Point(748, 33)
        Me.ComboOrden.Name = "ComboOrden"
        Me.ComboOrden.Size = New System.Drawing.Size(122, 21)
        Me.ComboOrden.TabIndex = 10
        '
        'ButtonAyudaClasificador
        '
        Me.ButtonAyudaClasificador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClasificador.Location = New System.Drawing.Point(166, 58)
        Me.ButtonAyudaClasificador.Name = "ButtonAyudaClasificador"
        Me.ButtonAyudaClasificador.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClasificador.TabIndex = 5
        Me.ButtonAyudaClasificador.Text = "?"
        Me.ButtonAyudaClasificador.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 331
        Me.Label6.Text = "Correlativo"
        '
        'TxtCorrelativo
        '
        Me.TxtCorrelativo.Location = New System.Drawing.Point(67, 7)
        Me.TxtCorrelativo.MaxLength = 10
        Me.TxtCorrelativo.Name = "TxtCorrelativo"
        Me.TxtCorrelativo.Size = New System.Drawing.Size(40, 20)
        Me.TxtCorrelativo.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 330
        Me.Label7.Text = "Clasificador"
        '
        'TxtClasificador
        '
        Me.TxtClasificador.Location = New System.Drawing.Point(67, 58)
        Me.TxtClasificador.MaxLength = 10
        Me.TxtClasificador.Name = "TxtClasificador"
        Me.TxtClasificador.ReadOnly = True
        Me.TxtClasificador.Size = New System.Drawing.Size(93, 20)
        Me.TxtClasificador.TabIndex = 329
        Me.TxtClasificador.TabStop = False
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(956, 58)
        Me.TxtAno.MaxLength = 50
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(60, 20)
        Me.TxtAno.TabIndex = 15
        Me.TxtAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBoxFolio
        '
        Me.CheckBoxFolio.AutoSize = True
        Me.CheckBoxFolio.Location = New System.Drawing.Point(258, 87)
        Me.CheckBoxFolio.Name = "CheckBoxFolio"
        Me.CheckBoxFolio.Size = New System.Drawing.Size(95, 17)
        Me.CheckBoxFolio.TabIndex = 16
        Me.CheckBoxFolio.Text = "Hojas Foliadas"
        Me.CheckBoxFolio.UseVisualStyleBackColor = True
        Me.CheckBoxFolio.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(561, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 226
        Me.Label5.Text = "Tipo"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(722, 7)
        Me.TxtNombre.MaxLength = 20
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(294, 20)
        Me.TxtNombre.TabIndex = 224
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(919, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 222
        Me.Label1.Text = "Año"
        '
        'ComboTipo
        '
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(591, 33)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(105, 21)
        Me.ComboTipo.TabIndex = 8
        '
        'ButtonAyudaRut
        '
        Me.ButtonAyudaRut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRut.Location = New System.Drawing.Point(698, 8)
        Me.ButtonAyudaRut.Name = "ButtonAyudaRut"
        Me.ButtonAyudaRut.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRut.TabIndex = 7
        Me.ButtonAyudaRut.Text = "?"
        Me.ButtonAyudaRut.UseVisualStyleBackColor = True
        '
        'ButtonAyudaCuenta
        '
        Me.ButtonAyudaCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta.Location = New System.Drawing.Point(256, 7)
        Me.ButtonAyudaCuenta.Name = "ButtonAyudaCuenta"
        Me.ButtonAyudaCuenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta.TabIndex = 6
        Me.ButtonAyudaCuenta.Text = "?"
        Me.ButtonAyudaCuenta.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(880, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 206
        Me.Label11.Text = "Mes de Corte"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(561, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 198
        Me.Label4.Text = "Rut"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(591, 7)
        Me.TxtRut.MaxLength = 50
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(101, 20)
        Me.TxtRut.TabIndex = 6
        '
        'TxtNombreCuenta
        '
        Me.TxtNombreCuenta.Location = New System.Drawing.Point(306, 7)
        Me.TxtNombreCuenta.MaxLength = 20
        Me.TxtNombreCuenta.Name = "TxtNombreCuenta"
        Me.TxtNombreCuenta.ReadOnly = True
        Me.TxtNombreCuenta.Size = New System.Drawing.Size(250, 20)
        Me.TxtNombreCuenta.TabIndex = 2
        Me.TxtNombreCuenta.TabStop = False
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(154, 7)
        Me.TxtCuenta.MaxLength = 10
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(99, 20)
        Me.TxtCuenta.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(108, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 191
        Me.Label2.Text = "Cod.Cta"
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExportar.Location = New System.Drawing.Point(1054, 75)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(106, 23)
        Me.ButtonExportar.TabIndex = 612
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 13)
        Me.Label3.TabIndex = 422
        Me.Label3.Text = "Doble Clic para ver Voucher"
        '
        'ButtonVoucher
        '
        Me.ButtonVoucher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonVoucher.Location = New System.Drawing.Point(1054, 101)
        Me.ButtonVoucher.Name = "ButtonVoucher"
        Me.ButtonVoucher.Size = New System.Drawing.Size(106, 23)
        Me.ButtonVoucher.TabIndex = 13
        Me.ButtonVoucher.Text = "Voucher Nuevo"
        Me.ButtonVoucher.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonImprimir.Location = New System.Drawing.Point(1053, 51)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(106, 21)
        Me.ButtonImprimir.TabIndex = 12
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(914, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(185, 23)
        Me.Label12.TabIndex = 407
        Me.Label12.Text = "Análisis de Cuentas"
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cuenta, Me.NombreCuenta, Me.IdMovtoDet, Me.IdMovto, Me.Rut, Me.IdPer, Me.Nombre, Me.TipoMovto, Me.NroMovto, Me.Fecha, Me.IdLibroCabeza, Me.FechaDoc, Me.FechaVence, Me.TipoDoc, Me.NroDoc, Me.Debe, Me.Haber, Me.Glosa, Me.GlosaDetalle, Me.CResultado, Me.Clasificador, Me.EstadoCont, Me.TipoDigitacion, Me.TotalDebe, Me.TotalHaber, Me.RazonSocial, Me.RutEmpresa, Me.Giro, Me.Direccion, Me.Ciudad})
        Me.DGVBuscar.Location = New System.Drawing.Point(13, 231)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowHeadersWidth = 15
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(1151, 298)
        Me.DGVBuscar.TabIndex = 17
        '
        'Cuenta
        '
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.MinimumWidth = 45
        Me.Cuenta.Name = "Cuenta"
        Me.Cuenta.Width = 66
        '
        'NombreCuenta
        '
        Me.NombreCuenta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreCuenta.DataPropertyName = "NombreCuenta"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NombreCuenta.DefaultCellStyle = DataGridViewCellStyle1
        Me.NombreCuenta.FillWeight = 150.0!
        Me.NombreCuenta.HeaderText = "NombreCuenta"
        Me.NombreCuenta.MinimumWidth = 85
        Me.NombreCuenta.Name = "NombreCuenta"
        '
        'IdMovtoDet
        '
        Me.IdMovtoDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdMovtoDet.DataPropertyName = "IdMovtoDet"
        Me.IdMovtoDet.HeaderText = "IdMovtoDet"
        Me.IdMovtoDet.Name = "IdMovtoDet"
        Me.IdMovtoDet.Visible = False
        '
        'IdMovto
        '
        Me.IdMovto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdMovto.DataPropertyName = "IdMovto"
        Me.IdMovto.HeaderText = "IdMovto"
        Me.IdMovto.Name = "IdMovto"
        Me.IdMovto.Visible = False
        '
        'Rut
        '
        Me.Rut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.MinimumWidth = 65
        Me.Rut.Name = "Rut"
        Me.Rut.Width = 65
        '
        'IdPer
        '
        Me.IdPer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.MinimumWidth = 65
        Me.IdPer.Name = "IdPer"
        Me.IdPer.Visible = False
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Nombre.DefaultCellStyle = DataGridViewCellStyle2
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 100
        Me.Nombre.Name = "Nombre"
        '
        'TipoMovto
        '
        Me.TipoMovto.DataPropertyName = "TipoMovto"
        Me.TipoMovto.HeaderText = "Tipo Vou."
        Me.TipoMovto.MinimumWidth = 65
        Me.TipoMovto.Name = "TipoMovto"
        Me.TipoMovto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TipoMovto.Width = 78
        '
        'NroMovto
        '
        Me.NroMovto.DataPropertyName = "NroMovto"
        Me.NroMovto.HeaderText = "N°Vou."
        Me.NroMovto.MinimumWidth = 55
        Me.NroMovto.Name = "NroMovto"
        Me.NroMovto.Width = 66
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.FillWeight = 75.0!
        Me.Fecha.HeaderText = "Fecha Vou."
        Me.Fecha.MinimumWidth = 75
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Width = 87
        '
        'IdLibroCabeza
        '
        Me.IdLibroCabeza.DataPropertyName = "IdLibroCabeza"
        Me.IdLibroCabeza.HeaderText = "IdLibroCabeza"
        Me.IdLibroCabeza.Name = "IdLibroCabeza"
        Me.IdLibroCabeza.Visible = False
        '
        'FechaDoc
        '
        Me.FechaDoc.DataPropertyName = "FechaDoc"
        Me.FechaDoc.FillWeight = 75.0!
        Me.FechaDoc.HeaderText = "FEmisión"
        Me.FechaDoc.MinimumWidth = 75
        Me.FechaDoc.Name = "FechaDoc"
        Me.FechaDoc.Width = 75
        '
        'FechaVence
        '
        Me.FechaVence.DataPropertyName = "FechaVence"
        Me.FechaVence.FillWeight = 85.0!
        Me.FechaVence.HeaderText = "FVence"
        Me.FechaVence.MinimumWidth = 75
        Me.FechaVence.Name = "FechaVence"
        Me.FechaVence.Width = 75
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "TipoDoc."
        Me.TipoDoc.MinimumWidth = 65
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TipoDoc.Width = 76
        '
        'NroDoc
        '
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "N°Doc."
        Me.NroDoc.MinimumWidth = 65
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.Width = 67
        '
        'Debe
        '
        Me.Debe.DataPropertyName = "Debe"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Debe.DefaultCellStyle = DataGridViewCellStyle3
        Me.Debe.HeaderText = "Debe"
        Me.Debe.MinimumWidth = 75
        Me.Debe.Name = "Debe"
        Me.Debe.Width = 75
        '
        'Haber
        '
        Me.Haber.DataPropertyName = "Haber"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Haber.DefaultCellStyle = DataGridViewCellStyle4
        Me.Haber.HeaderText = "Haber"
        Me.Haber.MinimumWidth = 75
        Me.Haber.Name = "Haber"
        Me.Haber.Width = 75
        '
        'Glosa
        '
        Me.Glosa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Glosa.DataPropertyName = "Glosa"
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Glosa.DefaultCellStyle = DataGridViewCellStyle5
        Me.Glosa.FillWeight = 300.0!
        Me.Glosa.HeaderText = "Glosa"
        Me.Glosa.MinimumWidth = 150
        Me.Glosa.Name = "Glosa"
        '
        'GlosaDetalle
        '
        Me.GlosaDetalle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.GlosaDetalle.DataPropertyName = "GlosaDetalle"
        Me.GlosaDetalle.HeaderText = "GlosaDetalle"
        Me.GlosaDetalle.MinimumWidth = 150
        Me.GlosaDetalle.Name = "GlosaDetalle"
        '
        'CResultado
        '
        Me.CResultado.DataPropertyName = "CResultado"
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CResultado.DefaultCellStyle = DataGridViewCellStyle6
        Me.CResultado.FillWeight = 120.0!
        Me.CResultado.HeaderText = "CResultado"
        Me.CResultado.MinimumWidth = 65
        Me.CResultado.Name = "CResultado"
        Me.CResultado.Width = 87
        '
        'Clasificador
        '
        Me.Clasificador.DataPropertyName = "Clasificador"
        Me.Clasificador.HeaderText = "Clasificador"
        Me.Clasificador.MinimumWidth = 65
        Me.Clasificador.Name = "Clasificador"
        Me.Clasificador.Width = 86
        '
        'EstadoCont
        '
        Me.EstadoCont.DataPropertyName = "Ciudad"
        Me.EstadoCont.FillWeight = 75.0!
        Me.EstadoCont.HeaderText = "EstadoCont"
        Me.EstadoCont.MinimumWidth = 65
        Me.EstadoCont.Name = "EstadoCont"
        Me.EstadoCont.Visible = False
        Me.EstadoCont.Width = 87
        '
        'TipoDigitacion
        '
        Me.TipoDigitacion.DataPropertyName = "TipoDigitacion"
        Me.TipoDigitacion.FillWeight = 75.0!
        Me.TipoDigitacion.HeaderText = "TipoDigitacion"
        Me.TipoDigitacion.MinimumWidth = 65
        Me.TipoDigitacion.Name = "TipoDigitacion"
        Me.TipoDigitacion.Visible = False
        '
        'TotalDebe
        '
        Me.TotalDebe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalDebe.DataPropertyName = "TotalDebe"
        Me.TotalDebe.HeaderText = "TotalDebe"
        Me.TotalDebe.Name = "TotalDebe"
        Me.TotalDebe.Visible = False
        '
        'TotalHaber
        '
        Me.TotalHaber.DataPropertyName = "TotalHaber"
        Me.TotalHaber.HeaderText = "TotalHaber"
        Me.TotalHaber.Name = "TotalHaber"
        Me.TotalHaber.Visible = False
        Me.TotalHaber.Width = 85
        '
        'RazonSocial
        '
        Me.RazonSocial.DataPropertyName = "RazonSocial"
        Me.RazonSocial.HeaderText = "RazonSocial"
        Me.RazonSocial.Name = "RazonSocial"
        Me.RazonSocial.Visible = False
        Me.RazonSocial.Width = 92
        '
        'RutEmpresa
        '
        Me.RutEmpresa.DataPropertyName = "RutEmpresa"
        Me.RutEmpresa.HeaderText = "RutEmpresa"
        Me.RutEmpresa.Name = "RutEmpresa"
        Me.RutEmpresa.Visible = False
        Me.RutEmpresa.Width = 90
        '
        'Giro
        '
        Me.Giro.DataPropertyName = "Giro"
        Me.Giro.HeaderText = "Giro"
        Me.Giro.Name = "Giro"
        Me.Giro.Visible = False
        Me.Giro.Width = 51
        '
        'Direccion
        '
        Me.Direccion.DataPropertyName = "Direccion"
        Me.Direccion.HeaderText = "Direccion"
        Me.Direccion.Name = "Direccion"
        Me.Direccion.Visible = False
        Me.Direccion.Width = 77
        '
        'Ciudad
        '
        Me.Ciudad.DataPropertyName = "Ciudad"
        Me.Ciudad.HeaderText = "Ciudad"
        Me.Ciudad.Name = "Ciudad"
        Me.Ciudad.Visible = False
        Me.Ciudad.Width = 65
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 531)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1172, 34)
        Me.PictureBox1.TabIndex = 408
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1172, 36)
        Me.PictureBox2.TabIndex = 406
        Me.PictureBox2.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 15)
        Me.Label13.TabIndex = 421
        Me.Label13.Text = "Filtros"
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(1002, 202)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(157, 23)
        Me.ButtonSeleccionar.TabIndex = 14
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'ButtonAlinea
        '
        Me.ButtonAlinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAlinea.Location = New System.Drawing.Point(1053, 128)
        Me.ButtonAlinea.Name = "ButtonAlinea"
        Me.ButtonAlinea.Size = New System.Drawing.Size(106, 21)
        Me.ButtonAlinea.TabIndex = 422
        Me.ButtonAlinea.Text = "Editar Línea"
        Me.ButtonAlinea.UseVisualStyleBackColor = True
        '
        'ButtonVerMovimiento
        '
        Me.ButtonVerMovimiento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonVerMovimiento.Location = New System.Drawing.Point(1053, 154)
        Me.ButtonVerMovimiento.Name = "ButtonVerMovimiento"
        Me.ButtonVerMovimiento.Size = New System.Drawing.Size(106, 21)
        Me.ButtonVerMovimiento.TabIndex = 423
        Me.ButtonVerMovimiento.Text = "Ver Voucher"
        Me.ButtonVerMovimiento.UseVisualStyleBackColor = True
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(596, 208)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 13)
        Me.Label15.TabIndex = 655
        Me.Label15.Text = "Suma DEBE"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(783, 208)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 13)
        Me.Label19.TabIndex = 654
        Me.Label19.Text = "Sumas HABER"
        '
        'TxtSumaHaber
        '
        Me.TxtSumaHaber.Location = New System.Drawing.Point(865, 205)
        Me.TxtSumaHaber.MaxLength = 10
        Me.TxtSumaHaber.Name = "TxtSumaHaber"
        Me.TxtSumaHaber.ReadOnly = True
        Me.TxtSumaHaber.Size = New System.Drawing.Size(104, 20)
        Me.TxtSumaHaber.TabIndex = 653
        Me.TxtSumaHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSumaDebe
        '
        Me.TxtSumaDebe.Location = New System.Drawing.Point(664, 205)
        Me.TxtSumaDebe.MaxLength = 10
        Me.TxtSumaDebe.Name = "TxtSumaDebe"
        Me.TxtSumaDebe.ReadOnly = True
        Me.TxtSumaDebe.Size = New System.Drawing.Size(104, 20)
        Me.TxtSumaDebe.TabIndex = 652
        Me.TxtSumaDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelAviso
        '
        Me.LabelAviso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelAviso.AutoSize = True
        Me.LabelAviso.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelAviso.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelAviso.Location = New System.Drawing.Point(10, 535)
        Me.LabelAviso.Name = "LabelAviso"
        Me.LabelAviso.Size = New System.Drawing.Size(10, 13)
        Me.LabelAviso.TabIndex = 656
        Me.LabelAviso.Text = " "
        Me.LabelAviso.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label20.Location = New System.Drawing.Point(844, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(255, 23)
        Me.Label20.TabIndex = 657
        Me.Label20.Text = "Análisis de Cuentas con CR"
        '
        'PanelCuentas
        '
        Me.PanelCuentas.Controls.Add(Me.uttonExportarCtasDeuda)
        Me.PanelCuentas.Controls.Add(Me.DGVCuentasC)
        Me.PanelCuentas.Controls.Add(Me.Button3)
        Me.PanelCuentas.Controls.Add(Me.PictureBox9)
        Me.PanelCuentas.Controls.Add(Me.PictureBox10)
        Me.PanelCuentas.Location = New System.Drawing.Point(348, 277)
        Me.PanelCuentas.Name = "PanelCuentas"
        Me.PanelCuentas.Size = New System.Drawing.Size(659, 227)
        Me.PanelCuentas.TabIndex = 658
        Me.PanelCuentas.Visible = False
        '
        'uttonExportarCtasDeuda
        '
        Me.uttonExportarCtasDeuda.Location = New System.Drawing.Point(509, 173)
        Me.uttonExportarCtasDeuda.Name = "uttonExportarCtasDeuda"
        Me.uttonExportarCtasDeuda.Size = New System.Drawing.Size(137, 23)
        Me.uttonExportarCtasDeuda.TabIndex = 502
        Me.uttonExportarCtasDeuda.Text = "Exportar"
        Me.uttonExportarCtasDeuda.UseVisualStyleBackColor = True
        '
        'DGVCuentasC
        '
        Me.DGVCuentasC.AllowUserToAddRows = False
        Me.DGVCuentasC.AllowUserToDeleteRows = False
        Me.DGVCuentasC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCuentasC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CuentaC, Me.NombreCta, Me.DebeC, Me.HaberC, Me.DiferenciaC})
        Me.DGVCuentasC.Location = New System.Drawing.Point(14, 42)
        Me.DGVCuentasC.Name = "DGVCuentasC"
        Me.DGVCuentasC.ReadOnly = True
        Me.DGVCuentasC.Size = New System.Drawing.Size(632, 125)
        Me.DGVCuentasC.TabIndex = 501
        '
        'CuentaC
        '
        Me.CuentaC.DataPropertyName = "Cuenta"
        Me.CuentaC.HeaderText = "Cuenta"
        Me.CuentaC.Name = "CuentaC"
        Me.CuentaC.ReadOnly = True
        '
        'NombreCta
        '
        Me.NombreCta.DataPropertyName = "Nombre"
        Me.NombreCta.HeaderText = "Nombre"
        Me.NombreCta.Name = "NombreCta"
        Me.NombreCta.ReadOnly = True
        Me.NombreCta.Width = 200
        '
        'DebeC
        '
        Me.DebeC.DataPropertyName = "Debe"
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DebeC.DefaultCellStyle = DataGridViewCellStyle10
        Me.DebeC.HeaderText = "Debe"
        Me.DebeC.Name = "DebeC"
        Me.DebeC.ReadOnly = True
        '
        'HaberC
        '
        Me.HaberC.DataPropertyName = "Haber"
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.HaberC.DefaultCellStyle = DataGridViewCellStyle11
        Me.HaberC.HeaderText = "Haber"
        Me.HaberC.Name = "HaberC"
        Me.HaberC.ReadOnly = True
        '
        'DiferenciaC
        '
        Me.DiferenciaC.DataPropertyName = "Saldo"
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DiferenciaC.DefaultCellStyle = DataGridViewCellStyle7
        Me.DiferenciaC.HeaderText = "Diferencia"
        Me.DiferenciaC.Name = "DiferenciaC"
        Me.DiferenciaC.ReadOnly = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Red
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(624, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(22, 20)
        Me.Button3.TabIndex = 500
        Me.Button3.Text = "X"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox9.Location = New System.Drawing.Point(0, 202)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(659, 25)
        Me.PictureBox9.TabIndex = 491
        Me.PictureBox9.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox10.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(659, 28)
        Me.PictureBox10.TabIndex = 487
        Me.PictureBox10.TabStop = False
        '
        'Grilla
        '
        Me.Grilla.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla.DisplayLayout.Appearance = Appearance5
        Me.Grilla.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance6
        Appearance7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance7
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.Control
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance1
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Appearance2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance2
        Appearance12.BackColor = System.Drawing.SystemColors.Highlight
        Appearance12.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance12
        Me.Grilla.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.Grilla.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance3.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance3
        Appearance17.BorderColor = System.Drawing.Color.Silver
        Appearance17.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance17
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Appearance4.BackColor = System.Drawing.SystemColors.Control
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance4
        Appearance20.TextHAlignAsString = "Left"
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance20
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.BorderColor = System.Drawing.Color.Silver
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance16
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance8
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla.Location = New System.Drawing.Point(13, 383)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(1160, 146)
        Me.Grilla.TabIndex = 611
        Me.Grilla.Text = "Grilla1"
        Me.Grilla.Visible = False
        '
        'FormInfContCtasCorrP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1172, 565)
        Me.Controls.Add(Me.PanelCuentas)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.LabelAviso)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TxtSumaHaber)
        Me.Controls.Add(Me.TxtSumaDebe)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.ButtonVerMovimiento)
        Me.Controls.Add(Me.ButtonAlinea)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonVoucher)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Grilla)
        Me.Name = "FormInfContCtasCorrP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Análisis de Cuenta"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCuentas.ResumeLayout(False)
        CType(Me.DGVCuentasC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
