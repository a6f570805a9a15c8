Partial Class FormVITesoreriaE2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.PanelPagos = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.LblMonTotPag = New System.Windows.Forms.Label
        Me.PanelDatosPagos = New System.Windows.Forms.Panel
        Me.TxtValorCambioInicial = New System.Windows.Forms.TextBox
        Me.TxtFechaParidadInicial = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LblMontoMaxParidad = New System.Windows.Forms.Label
        Me.lblFMaxParidad = New System.Windows.Forms.Label
        Me.TxtIdDetTesoreria = New System.Windows.Forms.TextBox
        Me.TxtFormaPago = New System.Windows.Forms.TextBox
        Me.TxtTipoMov = New System.Windows.Forms.TextBox
        Me.txtIdDetFinanciamiento = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.LblMonedaPais = New System.Windows.Forms.Label
        Me.TxtTotalPesosCobro = New System.Windows.Forms.TextBox
        Me.txtparidadcobro = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.DTPFechaCobro = New System.Windows.Forms.DateTimePicker
        Me.LblMonedaProy = New System.Windows.Forms.Label
        Me.txtSaldoPagar = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtConcepto = New System.Windows.Forms.TextBox
        Me.DTPFVctoPago = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtTotalPagosPesos = New System.Windows.Forms.TextBox
        Me.TxtTotalPagos = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.DGVPagos = New System.Windows.Forms.DataGridView
        Me.ButtonPagosBorrar = New System.Windows.Forms.Button
        Me.ButtonPagoEditar = New System.Windows.Forms.Button
        Me.ButtonPagoNuevo = New System.Windows.Forms.Button
        Me.TxtTotalPagado = New System.Windows.Forms.TextBox
        Me.totalUF = New System.Windows.Forms.TextBox
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ButtonAyudaAdmin = New System.Windows.Forms.Button
        Me.TxtNroAdmin = New System.Windows.Forms.TextBox
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.LblMonedaTOTPais = New System.Windows.Forms.Label
        Me.lblMonedaTotProy = New System.Windows.Forms.Label
        Me.TxtTotal1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtTipo = New System.Windows.Forms.Label
        Me.CbTipoMov = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtNroMovto = New System.Windows.Forms.TextBox
        Me.TxTGlos = New System.Windows.Forms.Label
        Me.LblAvisoRec = New System.Windows.Forms.Label
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker
        Me.txtGlosa = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblAvisoSaldo = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtIdFinanciamiento = New System.Windows.Forms.TextBox
        Me.TxtIdTesoreria = New System.Windows.Forms.TextBox
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.ButtonDoctoNuevo = New System.Windows.Forms.Button
        Me.ButtonDoctoEditar = New System.Windows.Forms.Button
        Me.ButtonDoctoBorrar = New System.Windows.Forms.Button
        Me.PanelDoctos = New System.Windows.Forms.Panel
        Me.Label26 = New System.Windows.Forms.Label
        Me.PanelDatosDoctos = New System.Windows.Forms.Panel
        Me.CmbBanco = New System.Windows.Forms.ComboBox
        Me.CmbTipoDoc = New System.Windows.Forms.ComboBox
        Me.TxtNotasDocto = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtTotalufs = New System.Windows.Forms.TextBox
        Me.txtTotalPesos = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txttotalNegocio = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Txt_totalpagado = New System.Windows.Forms.TextBox
        Me.TxtSaldoNegocio = New System.Windows.Forms.TextBox
        Me.TxtMontodoc = New System.Windows.Forms.TextBox
        Me.TxtNumDoc = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtbancodoc = New System.Windows.Forms.TextBox
        Me.Buttonayudabancos = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.txttipodoc = New System.Windows.Forms.TextBox
        Me.ButtonAyudaFichas = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.DTPFVcto = New System.Windows.Forms.DateTimePicker
        Me.LblMonDif = New System.Windows.Forms.Label
        Me.LblMonTotDocto = New System.Windows.Forms.Label
        Me.TxtTotalDoctos = New System.Windows.Forms.TextBox
        Me.TxtTotalDoctosPesos = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDiferenciaDoctos = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtIdDetPago = New System.Windows.Forms.TextBox
        Me.DGVDoctos = New System.Windows.Forms.DataGridView
        Me.IdDetPago = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdTesoreria = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FVcto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BancoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Monto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelFinanciamiento = New System.Windows.Forms.Panel
        Me.TxtSaldoFin = New System.Windows.Forms.TextBox
        Me.TxtPagadoFin = New System.Windows.Forms.TextBox
        Me.TxtTotalFin = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.DGVParametros = New System.Windows.Forms.DataGridView
        Me.lblaviso = New System.Windows.Forms.Label
        Me.TxtNroFinanciamiento = New System.Windows.Forms.TextBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.BtnRecalcular = New System.Windows.Forms.Button
        Me.IdFinanciamiento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDetFinanciamiento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaVcto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.valorpagado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FormaPago = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tipomov = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDetTesoreria = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdTesoreria1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDetFinan = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaVctoFin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaParidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Paridad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorCuotaMProy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorCuotaMPais = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaParidadInicial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorCambioInicial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelPagos.SuspendLayout()
        Me.PanelDatosPagos.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGVPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelDoctos.SuspendLayout()
        Me.PanelDatosDoctos.SuspendLayout()
        CType(Me.DGVDoctos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFinanciamiento.SuspendLayout()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(1049, 8)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 14
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(435, 8)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 12
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelPagos
        '
        Me.PanelPagos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPagos.Controls.Add(Me.Label23)
        Me.PanelPagos.Controls.Add(Me.LblMonTotPag)
        Me.PanelPagos.Controls.Add(Me.PanelDatosPagos)
        Me.PanelPagos.Controls.Add(Me.TxtTotalPagosPesos)
        Me.PanelPagos.Controls.Add(Me.TxtTotalPagos)
        Me.PanelPagos.Controls.Add(Me.Label29)
        Me.PanelPagos.Controls.Add(Me.DGVPagos)
        Me.PanelPagos.Controls.Add(Me.ButtonPagosBorrar)
        Me.PanelPagos.Controls.Add(Me.ButtonPagoEditar)
        Me.PanelPagos.Controls.Add(Me.ButtonPagoNuevo)
        Me.PanelPagos.Location = New System.Drawing.Point(6, 321)
        Me.PanelPagos.Name = "PanelPagos"
        Me.PanelPagos.Size = New System.Drawing.Size(626, 356)
        Me.PanelPagos.TabIndex = 170
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 13)
        Me.Label23.TabIndex = 771
        Me.Label23.Text = "Cuotas a Pagar"
        '
        'LblMonTotPag
        '
        Me.LblMonTotPag.AutoSize = True
        Me.LblMonTotPag.Location = New System.Drawing.Point(319, 332)
        Me.LblMonTotPag.Name = "LblMonTotPag"
        Me.LblMonTotPag.Size = New System.Drawing.Size(21, 13)
        Me.LblMonTotPag.TabIndex = 770
        Me.LblMonTotPag.Text = "UF"
        Me.LblMonTotPag.Visible = False
        '
        'PanelDatosPagos
        '
        Me.PanelDatosPagos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDatosPagos.Controls.Add(Me.BtnRecalcular)
        Me.PanelDatosPagos.Controls.Add(Me.TxtValorCambioInicial)
        Me.PanelDatosPagos.Controls.Add(Me.TxtFechaParidadInicial)
        Me.PanelDatosPagos.Controls.Add(Me.GroupBox1)
        Me.PanelDatosPagos.Controls.Add(Me.TxtIdDetTesoreria)
        Me.PanelDatosPagos.Controls.Add(Me.TxtFormaPago)
        Me.PanelDatosPagos.Controls.Add(Me.TxtTipoMov)
        Me.PanelDatosPagos.Controls.Add(Me.txtIdDetFinanciamiento)
        Me.PanelDatosPagos.Controls.Add(Me.Label20)
        Me.PanelDatosPagos.Controls.Add(Me.TxtNotas)
        Me.PanelDatosPagos.Controls.Add(Me.Label13)
        Me.PanelDatosPagos.Controls.Add(Me.LblMonedaPais)
        Me.PanelDatosPagos.Controls.Add(Me.TxtTotalPesosCobro)
        Me.PanelDatosPagos.Controls.Add(Me.txtparidadcobro)
        Me.PanelDatosPagos.Controls.Add(Me.Label14)
        Me.PanelDatosPagos.Controls.Add(Me.Label21)
        Me.PanelDatosPagos.Controls.Add(Me.DTPFechaCobro)
        Me.PanelDatosPagos.Controls.Add(Me.LblMonedaProy)
        Me.PanelDatosPagos.Controls.Add(Me.txtSaldoPagar)
        Me.PanelDatosPagos.Controls.Add(Me.Label24)
        Me.PanelDatosPagos.Controls.Add(Me.txtConcepto)
        Me.PanelDatosPagos.Controls.Add(Me.DTPFVctoPago)
        Me.PanelDatosPagos.Controls.Add(Me.Label11)
        Me.PanelDatosPagos.Location = New System.Drawing.Point(9, 18)
        Me.PanelDatosPagos.Name = "PanelDatosPagos"
        Me.PanelDatosPagos.Size = New System.Drawing.Size(608, 134)
        Me.PanelDatosPagos.TabIndex = 762
        '
        'TxtValorCambioInicial
        '
        Me.TxtValorCambioInicial.BackColor = System.Drawing.SystemColors.Control
        Me.TxtValorCambioInicial.Enabled = False
        Me.TxtValorCambioInicial.Location = New System.Drawing.Point(283, 112)
        Me.TxtValorCambioInicial.Name = "TxtValorCambioInicial"
        Me.TxtValorCambioInicial.ReadOnly = True
        Me.TxtValorCambioInicial.Size = New System.Drawing.Size(92, 20)
        Me.TxtValorCambioInicial.TabIndex = 783
        Me.TxtValorCambioInicial.Visible = False
        '
        'TxtFechaParidadInicial
        '
        Me.TxtFechaParidadInicial.BackColor = System.Drawing.SystemColors.Control
        Me.TxtFechaParidadInicial.Enabled = False
        Me.TxtFechaParidadInicial.Location = New System.Drawing.Point(259, 112)
        Me.TxtFechaParidadInicial.Name = "TxtFechaParidadInicial"
        Me.TxtFechaParidadInicial.ReadOnly = True
        Me.TxtFechaParidadInicial.Size = New System.Drawing.Size(92, 20)
        Me.TxtFechaParidadInicial.TabIndex = 782
        Me.TxtFechaParidadInicial.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblMontoMaxParidad)
        Me.GroupBox1.Controls.Add(Me.lblFMaxParidad)
        Me.GroupBox1.Location = New System.Drawing.Point(457, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(138, 80)
        Me.GroupBox1.TabIndex = 781
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ultima Paridad Disponible"
        '
        'LblMontoMaxParidad
        '
        Me.LblMontoMaxParidad.AutoSize = True
        Me.LblMontoMaxParidad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMontoMaxParidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMontoMaxParidad.Location = New System.Drawing.Point(9, 52)
        Me.LblMontoMaxParidad.Name = "LblMontoMaxParidad"
        Me.LblMontoMaxParidad.Size = New System.Drawing.Size(107, 15)
        Me.LblMontoMaxParidad.TabIndex = 757
        Me.LblMontoMaxParidad.Text = "Mto    Max    Paridad"
        Me.LblMontoMaxParidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFMaxParidad
        '
        Me.lblFMaxParidad.AutoSize = True
        Me.lblFMaxParidad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFMaxParidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFMaxParidad.Location = New System.Drawing.Point(9, 30)
        Me.lblFMaxParidad.Name = "lblFMaxParidad"
        Me.lblFMaxParidad.Size = New System.Drawing.Size(101, 15)
        Me.lblFMaxParidad.TabIndex = 754
        Me.lblFMaxParidad.Text = "Fecha Max Paridad"
        '
        'TxtIdDetTesoreria
        '
        Me.TxtIdDetTesoreria.Enabled = False
        Me.TxtIdDetTesoreria.Location = New System.Drawing.Point(357, 114)
        Me.TxtIdDetTesoreria.MaxLength = 20
        Me.TxtIdDetTesoreria.Name = "TxtIdDetTesoreria"
        Me.TxtIdDetTesoreria.ReadOnly = True
        Me.TxtIdDetTesoreria.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdDetTesoreria.TabIndex = 780
        Me.TxtIdDetTesoreria.Visible = False
        '
        'TxtFormaPago
        '
        Me.TxtFormaPago.Enabled = False
        Me.TxtFormaPago.Location = New System.Drawing.Point(357, 112)
        Me.TxtFormaPago.MaxLength = 20
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.ReadOnly = True
        Me.TxtFormaPago.Size = New System.Drawing.Size(39, 20)
        Me.TxtFormaPago.TabIndex = 777
        Me.TxtFormaPago.Visible = False
        '
        'TxtTipoMov
        '
        Me.TxtTipoMov.Enabled = False
        Me.TxtTipoMov.Location = New System.Drawing.Point(357, 114)
        Me.TxtTipoMov.MaxLength = 20
        Me.TxtTipoMov.Name = "TxtTipoMov"
        Me.TxtTipoMov.ReadOnly = True
        Me.TxtTipoMov.Size = New System.Drawing.Size(39, 20)
        Me.TxtTipoMov.TabIndex = 776
        Me.TxtTipoMov.Visible = False
        '
        'txtIdDetFinanciamiento
        '
        Me.txtIdDetFinanciamiento.Enabled = False
        Me.txtIdDetFinanciamiento.Location = New System.Drawing.Point(433, 107)
        Me.txtIdDetFinanciamiento.MaxLength = 20
        Me.txtIdDetFinanciamiento.Name = "txtIdDetFinanciamiento"
        Me.txtIdDetFinanciamiento.ReadOnly = True
        Me.txtIdDetFinanciamiento.Size = New System.Drawing.Size(39, 20)
        Me.txtIdDetFinanciamiento.TabIndex = 775
        Me.txtIdDetFinanciamiento.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(256, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 13)
        Me.Label20.TabIndex = 772
        Me.Label20.Text = "Notas"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(259, 23)
        Me.TxtNotas.MaxLength = 300
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(176, 85)
        Me.TxtNotas.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 770
        Me.Label13.Text = "Saldo"
        '
        'LblMonedaPais
        '
        Me.LblMonedaPais.AutoSize = True
        Me.LblMonedaPais.Location = New System.Drawing.Point(60, 107)
        Me.LblMonedaPais.Name = "LblMonedaPais"
        Me.LblMonedaPais.Size = New System.Drawing.Size(80, 13)
        Me.LblMonedaPais.TabIndex = 769
        Me.LblMonedaPais.Text = "LblMonedaPais"
        Me.LblMonedaPais.Visible = False
        '
        'TxtTotalPesosCobro
        '
        Me.TxtTotalPesosCobro.Location = New System.Drawing.Point(149, 103)
        Me.TxtTotalPesosCobro.Name = "TxtTotalPesosCobro"
        Me.TxtTotalPesosCobro.Size = New System.Drawing.Size(93, 20)
        Me.TxtTotalPesosCobro.TabIndex = 13
        '
        'txtparidadcobro
        '
        Me.txtparidadcobro.BackColor = System.Drawing.SystemColors.Window
        Me.txtparidadcobro.Location = New System.Drawing.Point(149, 77)
        Me.txtparidadcobro.Name = "txtparidadcobro"
        Me.txtparidadcobro.Size = New System.Drawing.Size(93, 20)
        Me.txtparidadcobro.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 81)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 767
        Me.Label14.Text = "Paridad"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(16, 58)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 13)
        Me.Label21.TabIndex = 765
        Me.Label21.Text = "Fecha Paridad"
        '
        'DTPFechaCobro
        '
        Me.DTPFechaCobro.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaCobro.Location = New System.Drawing.Point(149, 53)
        Me.DTPFechaCobro.Name = "DTPFechaCobro"
        Me.DTPFechaCobro.Size = New System.Drawing.Size(93, 20)
        Me.DTPFechaCobro.TabIndex = 11
        '
        'LblMonedaProy
        '
        Me.LblMonedaProy.AutoSize = True
        Me.LblMonedaProy.Location = New System.Drawing.Point(58, 33)
        Me.LblMonedaProy.Name = "LblMonedaProy"
        Me.LblMonedaProy.Size = New System.Drawing.Size(81, 13)
        Me.LblMonedaProy.TabIndex = 763
        Me.LblMonedaProy.Text = "LblMonedaProy"
        '
        'txtSaldoPagar
        '
        Me.txtSaldoPagar.BackColor = System.Drawing.SystemColors.Window
        Me.txtSaldoPagar.Location = New System.Drawing.Point(149, 29)
        Me.txtSaldoPagar.Name = "txtSaldoPagar"
        Me.txtSaldoPagar.Size = New System.Drawing.Size(93, 20)
        Me.txtSaldoPagar.TabIndex = 10
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(15, 33)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 13)
        Me.Label24.TabIndex = 761
        Me.Label24.Text = "Saldo"
        '
        'txtConcepto
        '
        Me.txtConcepto.Enabled = False
        Me.txtConcepto.Location = New System.Drawing.Point(513, 117)
        Me.txtConcepto.MaxLength = 20
        Me.txtConcepto.Name = "txtConcepto"
        Me.txtConcepto.ReadOnly = True
        Me.txtConcepto.Size = New System.Drawing.Size(39, 20)
        Me.txtConcepto.TabIndex = 760
        Me.txtConcepto.Visible = False
        '
        'DTPFVctoPago
        '
        Me.DTPFVctoPago.Enabled = False
        Me.DTPFVctoPago.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFVctoPago.Location = New System.Drawing.Point(149, 6)
        Me.DTPFVctoPago.Name = "DTPFVctoPago"
        Me.DTPFVctoPago.Size = New System.Drawing.Size(93, 20)
        Me.DTPFVctoPago.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 758
        Me.Label11.Text = "Fecha  Vcto."
        '
        'TxtTotalPagosPesos
        '
        Me.TxtTotalPagosPesos.Location = New System.Drawing.Point(452, 329)
        Me.TxtTotalPagosPesos.MaxLength = 10
        Me.TxtTotalPagosPesos.Name = "TxtTotalPagosPesos"
        Me.TxtTotalPagosPesos.ReadOnly = True
        Me.TxtTotalPagosPesos.Size = New System.Drawing.Size(96, 20)
        Me.TxtTotalPagosPesos.TabIndex = 767
        Me.TxtTotalPagosPesos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalPagos
        '
        Me.TxtTotalPagos.Location = New System.Drawing.Point(350, 329)
        Me.TxtTotalPagos.MaxLength = 10
        Me.TxtTotalPagos.Name = "TxtTotalPagos"
        Me.TxtTotalPagos.ReadOnly = True
        Me.TxtTotalPagos.Size = New System.Drawing.Size(96, 20)
        Me.TxtTotalPagos.TabIndex = 764
        Me.TxtTotalPagos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(282, 332)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(31, 13)
        Me.Label29.TabIndex = 763
        Me.Label29.Text = "Total"
        '
        'DGVPagos
        '
        Me.DGVPagos.AllowUserToAddRows = False
        Me.DGVPagos.AllowUserToDeleteRows = False
        Me.DGVPagos.AllowUserToOrderColumns = True
        Me.DGVPagos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPagos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVPagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDetTesoreria, Me.IdTesoreria1, Me.IdDetFinan, Me.Notas1, Me.FechaVctoFin, Me.FechaParidad, Me.Paridad, Me.ValorCuotaMProy, Me.ValorCuotaMPais, Me.FechaParidadInicial, Me.ValorCambioInicial})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVPagos.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVPagos.Location = New System.Drawing.Point(9, 158)
        Me.DGVPagos.MultiSelect = False
        Me.DGVPagos.Name = "DGVPagos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPagos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVPagos.RowHeadersWidth = 10
        Me.DGVPagos.RowTemplate.Height = 15
        Me.DGVPagos.Size = New System.Drawing.Size(539, 165)
        Me.DGVPagos.TabIndex = 18
        '
        'ButtonPagosBorrar
        '
        Me.ButtonPagosBorrar.Location = New System.Drawing.Point(553, 226)
        Me.ButtonPagosBorrar.Name = "ButtonPagosBorrar"
        Me.ButtonPagosBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonPagosBorrar.TabIndex = 17
        Me.ButtonPagosBorrar.Text = "Eliminar"
        Me.ButtonPagosBorrar.UseVisualStyleBackColor = True
        '
        'ButtonPagoEditar
        '
        Me.ButtonPagoEditar.Location = New System.Drawing.Point(553, 201)
        Me.ButtonPagoEditar.Name = "ButtonPagoEditar"
        Me.ButtonPagoEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonPagoEditar.TabIndex = 16
        Me.ButtonPagoEditar.Text = "Editar"
        Me.ButtonPagoEditar.UseVisualStyleBackColor = True
        '
        'ButtonPagoNuevo
        '
        Me.ButtonPagoNuevo.Location = New System.Drawing.Point(553, 177)
        Me.ButtonPagoNuevo.Name = "ButtonPagoNuevo"
        Me.ButtonPagoNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonPagoNuevo.TabIndex = 15
        Me.ButtonPagoNuevo.Text = "Grabar"
        Me.ButtonPagoNuevo.UseVisualStyleBackColor = True
        '
        'TxtTotalPagado
        '
        Me.TxtTotalPagado.BackColor = System.Drawing.SystemColors.Control
        Me.TxtTotalPagado.Enabled = False
        Me.TxtTotalPagado.Location = New System.Drawing.Point(459, 144)
        Me.TxtTotalPagado.Name = "TxtTotalPagado"
        Me.TxtTotalPagado.ReadOnly = True
        Me.TxtTotalPagado.Size = New System.Drawing.Size(92, 20)
        Me.TxtTotalPagado.TabIndex = 774
        Me.TxtTotalPagado.Visible = False
        '
        'totalUF
        '
        Me.totalUF.BackColor = System.Drawing.SystemColors.Control
        Me.totalUF.Enabled = False
        Me.totalUF.Location = New System.Drawing.Point(324, 144)
        Me.totalUF.Name = "totalUF"
        Me.totalUF.Size = New System.Drawing.Size(92, 20)
        Me.totalUF.TabIndex = 773
        Me.totalUF.Visible = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaAdmin)
        Me.PanelCabeza.Controls.Add(Me.TxtNroAdmin)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.LblMonedaTOTPais)
        Me.PanelCabeza.Controls.Add(Me.lblMonedaTotProy)
        Me.PanelCabeza.Controls.Add(Me.TxtTotal1)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtTotal)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.TxtTipo)
        Me.PanelCabeza.Controls.Add(Me.CbTipoMov)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtNroMovto)
        Me.PanelCabeza.Controls.Add(Me.TxTGlos)
        Me.PanelCabeza.Controls.Add(Me.LblAvisoRec)
        Me.PanelCabeza.Controls.Add(Me.DTPFecha)
        Me.PanelCabeza.Controls.Add(Me.txtGlosa)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Location = New System.Drawing.Point(6, 38)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(962, 58)
        Me.PanelCabeza.TabIndex = 169
        '
        'ButtonAyudaAdmin
        '
        Me.ButtonAyudaAdmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAdmin.Location = New System.Drawing.Point(95, 5)
        Me.ButtonAyudaAdmin.Name = "ButtonAyudaAdmin"
        Me.ButtonAyudaAdmin.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAdmin.TabIndex = 1
        Me.ButtonAyudaAdmin.Text = "?"
        Me.ButtonAyudaAdmin.UseVisualStyleBackColor = True
        '
        'TxtNroAdmin
        '
        Me.TxtNroAdmin.Location = New System.Drawing.Point(63, 6)
        Me.TxtNroAdmin.Name = "TxtNroAdmin"
        Me.TxtNroAdmin.ReadOnly = True
        Me.TxtNroAdmin.Size = New System.Drawing.Size(30, 20)
        Me.TxtNroAdmin.TabIndex = 0
        Me.TxtNroAdmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Enabled = False
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(246, 5)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 3
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(270, 5)
        Me.TxtNombre.MaxLength = 120
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(298, 20)
        Me.TxtNombre.TabIndex = 4
        '
        'TxtRut
        '
        Me.TxtRut.Enabled = False
        Me.TxtRut.Location = New System.Drawing.Point(159, 5)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.ReadOnly = True
        Me.TxtRut.Size = New System.Drawing.Size(85, 20)
        Me.TxtRut.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 767
        Me.Label6.Text = "NºAdmin."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(111, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 766
        Me.Label10.Text = "Rut Clte."
        '
        'LblMonedaTOTPais
        '
        Me.LblMonedaTOTPais.AutoSize = True
        Me.LblMonedaTOTPais.Location = New System.Drawing.Point(762, 34)
        Me.LblMonedaTOTPais.Name = "LblMonedaTOTPais"
        Me.LblMonedaTOTPais.Size = New System.Drawing.Size(13, 13)
        Me.LblMonedaTOTPais.TabIndex = 765
        Me.LblMonedaTOTPais.Text = "$"
        '
        'lblMonedaTotProy
        '
        Me.lblMonedaTotProy.AutoSize = True
        Me.lblMonedaTotProy.Location = New System.Drawing.Point(602, 34)
        Me.lblMonedaTotProy.Name = "lblMonedaTotProy"
        Me.lblMonedaTotProy.Size = New System.Drawing.Size(27, 13)
        Me.lblMonedaTotProy.TabIndex = 764
        Me.lblMonedaTotProy.Text = "U.F."
        '
        'TxtTotal1
        '
        Me.TxtTotal1.Enabled = False
        Me.TxtTotal1.Location = New System.Drawing.Point(783, 30)
        Me.TxtTotal1.MaxLength = 500
        Me.TxtTotal1.Multiline = True
        Me.TxtTotal1.Name = "TxtTotal1"
        Me.TxtTotal1.ReadOnly = True
        Me.TxtTotal1.Size = New System.Drawing.Size(87, 21)
        Me.TxtTotal1.TabIndex = 729
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(734, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 728
        Me.Label7.Text = "Total"
        '
        'TxtTotal
        '
        Me.TxtTotal.Enabled = False
        Me.TxtTotal.Location = New System.Drawing.Point(637, 30)
        Me.TxtTotal.MaxLength = 500
        Me.TxtTotal.Multiline = True
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(87, 21)
        Me.TxtTotal.TabIndex = 727
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(574, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 726
        Me.Label3.Text = "Total"
        '
        'TxtTipo
        '
        Me.TxtTipo.AutoSize = True
        Me.TxtTipo.Location = New System.Drawing.Point(574, 9)
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.Size = New System.Drawing.Size(55, 13)
        Me.TxtTipo.TabIndex = 725
        Me.TxtTipo.Text = "Tipo Mov."
        '
        'CbTipoMov
        '
        Me.CbTipoMov.FormattingEnabled = True
        Me.CbTipoMov.Location = New System.Drawing.Point(630, 5)
        Me.CbTipoMov.Name = "CbTipoMov"
        Me.CbTipoMov.Size = New System.Drawing.Size(78, 21)
        Me.CbTipoMov.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(732, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 723
        Me.Label2.Text = "Nro.Mov"
        '
        'TxtNroMovto
        '
        Me.TxtNroMovto.Enabled = False
        Me.TxtNroMovto.Location = New System.Drawing.Point(783, 2)
        Me.TxtNroMovto.MaxLength = 500
        Me.TxtNroMovto.Multiline = True
        Me.TxtNroMovto.Name = "TxtNroMovto"
        Me.TxtNroMovto.ReadOnly = True
        Me.TxtNroMovto.Size = New System.Drawing.Size(87, 21)
        Me.TxtNroMovto.TabIndex = 5
        Me.TxtNroMovto.Text = "TxtNroMovto"
        '
        'TxTGlos
        '
        Me.TxTGlos.AutoSize = True
        Me.TxTGlos.Location = New System.Drawing.Point(156, 32)
        Me.TxTGlos.Name = "TxTGlos"
        Me.TxTGlos.Size = New System.Drawing.Size(34, 13)
        Me.TxTGlos.TabIndex = 721
        Me.TxTGlos.Text = "Glosa"
        '
        'LblAvisoRec
        '
        Me.LblAvisoRec.AutoSize = True
        Me.LblAvisoRec.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoRec.Location = New System.Drawing.Point(75, 178)
        Me.LblAvisoRec.Name = "LblAvisoRec"
        Me.LblAvisoRec.Size = New System.Drawing.Size(0, 13)
        Me.LblAvisoRec.TabIndex = 295
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(63, 29)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(84, 20)
        Me.DTPFecha.TabIndex = 5
        '
        'txtGlosa
        '
        Me.txtGlosa.Location = New System.Drawing.Point(199, 28)
        Me.txtGlosa.MaxLength = 500
        Me.txtGlosa.Multiline = True
        Me.txtGlosa.Name = "txtGlosa"
        Me.txtGlosa.Size = New System.Drawing.Size(369, 21)
        Me.txtGlosa.TabIndex = 6
        Me.txtGlosa.Text = "txtGlosa"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Fecha"
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Enabled = False
        Me.TxtIdAdmin.Location = New System.Drawing.Point(345, 11)
        Me.TxtIdAdmin.MaxLength = 20
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.ReadOnly = True
        Me.TxtIdAdmin.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdAdmin.TabIndex = 665
        Me.TxtIdAdmin.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(646, 14)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 168
        Me.LblAccion.Text = "Accion"
        Me.LblAccion.Visible = False
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(103, 8)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 10
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(173, 8)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 11
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(28, 8)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 9
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(920, 8)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 8
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1127, 8)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 18
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(739, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 23)
        Me.Label1.TabIndex = 164
        Me.Label1.Text = "Tesoreria Edicion"
        Me.Label1.Visible = False
        '
        'LblAvisoSaldo
        '
        Me.LblAvisoSaldo.AutoSize = True
        Me.LblAvisoSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoSaldo.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoSaldo.Location = New System.Drawing.Point(14, 617)
        Me.LblAvisoSaldo.Name = "LblAvisoSaldo"
        Me.LblAvisoSaldo.Size = New System.Drawing.Size(0, 13)
        Me.LblAvisoSaldo.TabIndex = 279
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1198, 6)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ButtonEstado)
        Me.Panel2.Controls.Add(Me.ButtonAprobado)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel2.Controls.Add(Me.TxtEstado)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(974, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(251, 56)
        Me.Panel2.TabIndex = 301
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(156, 3)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 7
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(156, 31)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 8
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 291
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(66, 30)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 292
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(66, 5)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstado.TabIndex = 290
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 289
        Me.Label4.Text = "Estado"
        '
        'TxtIdFinanciamiento
        '
        Me.TxtIdFinanciamiento.Enabled = False
        Me.TxtIdFinanciamiento.Location = New System.Drawing.Point(390, 11)
        Me.TxtIdFinanciamiento.MaxLength = 20
        Me.TxtIdFinanciamiento.Name = "TxtIdFinanciamiento"
        Me.TxtIdFinanciamiento.ReadOnly = True
        Me.TxtIdFinanciamiento.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdFinanciamiento.TabIndex = 666
        Me.TxtIdFinanciamiento.Visible = False
        '
        'TxtIdTesoreria
        '
        Me.TxtIdTesoreria.Enabled = False
        Me.TxtIdTesoreria.Location = New System.Drawing.Point(507, 11)
        Me.TxtIdTesoreria.MaxLength = 20
        Me.TxtIdTesoreria.Name = "TxtIdTesoreria"
        Me.TxtIdTesoreria.ReadOnly = True
        Me.TxtIdTesoreria.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdTesoreria.TabIndex = 664
        Me.TxtIdTesoreria.Visible = False
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Enabled = False
        Me.TxtIdPer.Location = New System.Drawing.Point(552, 11)
        Me.TxtIdPer.MaxLength = 20
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdPer.TabIndex = 667
        Me.TxtIdPer.Visible = False
        '
        'ButtonDoctoNuevo
        '
        Me.ButtonDoctoNuevo.Location = New System.Drawing.Point(528, 241)
        Me.ButtonDoctoNuevo.Name = "ButtonDoctoNuevo"
        Me.ButtonDoctoNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDoctoNuevo.TabIndex = 27
        Me.ButtonDoctoNuevo.Text = "Grabar"
        Me.ButtonDoctoNuevo.UseVisualStyleBackColor = True
        '
        'ButtonDoctoEditar
        '
        Me.ButtonDoctoEditar.Location = New System.Drawing.Point(528, 267)
        Me.ButtonDoctoEditar.Name = "ButtonDoctoEditar"
        Me.ButtonDoctoEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDoctoEditar.TabIndex = 28
        Me.ButtonDoctoEditar.Text = "Editar"
        Me.ButtonDoctoEditar.UseVisualStyleBackColor = True
        '
        'ButtonDoctoBorrar
        '
        Me.ButtonDoctoBorrar.Location = New System.Drawing.Point(528, 293)
        Me.ButtonDoctoBorrar.Name = "ButtonDoctoBorrar"
        Me.ButtonDoctoBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDoctoBorrar.TabIndex = 29
        Me.ButtonDoctoBorrar.Text = "Eliminar"
        Me.ButtonDoctoBorrar.UseVisualStyleBackColor = True
        '
        'PanelDoctos
        '
        Me.PanelDoctos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDoctos.Controls.Add(Me.Label26)
        Me.PanelDoctos.Controls.Add(Me.PanelDatosDoctos)
        Me.PanelDoctos.Controls.Add(Me.LblMonDif)
        Me.PanelDoctos.Controls.Add(Me.LblMonTotDocto)
        Me.PanelDoctos.Controls.Add(Me.TxtTotalDoctos)
        Me.PanelDoctos.Controls.Add(Me.TxtTotalDoctosPesos)
        Me.PanelDoctos.Controls.Add(Me.Label8)
        Me.PanelDoctos.Controls.Add(Me.txtDiferenciaDoctos)
        Me.PanelDoctos.Controls.Add(Me.Label22)
        Me.PanelDoctos.Controls.Add(Me.TxtIdDetPago)
        Me.PanelDoctos.Controls.Add(Me.DGVDoctos)
        Me.PanelDoctos.Controls.Add(Me.ButtonDoctoBorrar)
        Me.PanelDoctos.Controls.Add(Me.ButtonDoctoEditar)
        Me.PanelDoctos.Controls.Add(Me.ButtonDoctoNuevo)
        Me.PanelDoctos.Location = New System.Drawing.Point(636, 100)
        Me.PanelDoctos.Name = "PanelDoctos"
        Me.PanelDoctos.Size = New System.Drawing.Size(599, 530)
        Me.PanelDoctos.TabIndex = 176
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(9, 2)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 13)
        Me.Label26.TabIndex = 785
        Me.Label26.Text = "Documentos de Pago"
        '
        'PanelDatosDoctos
        '
        Me.PanelDatosDoctos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDatosDoctos.Controls.Add(Me.CmbBanco)
        Me.PanelDatosDoctos.Controls.Add(Me.CmbTipoDoc)
        Me.PanelDatosDoctos.Controls.Add(Me.TxtNotasDocto)
        Me.PanelDatosDoctos.Controls.Add(Me.Label33)
        Me.PanelDatosDoctos.Controls.Add(Me.Label28)
        Me.PanelDatosDoctos.Controls.Add(Me.TxtTotalufs)
        Me.PanelDatosDoctos.Controls.Add(Me.TxtTotalPagado)
        Me.PanelDatosDoctos.Controls.Add(Me.txtTotalPesos)
        Me.PanelDatosDoctos.Controls.Add(Me.totalUF)
        Me.PanelDatosDoctos.Controls.Add(Me.Label32)
        Me.PanelDatosDoctos.Controls.Add(Me.Label31)
        Me.PanelDatosDoctos.Controls.Add(Me.txttotalNegocio)
        Me.PanelDatosDoctos.Controls.Add(Me.Label30)
        Me.PanelDatosDoctos.Controls.Add(Me.Txt_totalpagado)
        Me.PanelDatosDoctos.Controls.Add(Me.TxtSaldoNegocio)
        Me.PanelDatosDoctos.Controls.Add(Me.TxtMontodoc)
        Me.PanelDatosDoctos.Controls.Add(Me.TxtNumDoc)
        Me.PanelDatosDoctos.Controls.Add(Me.Label17)
        Me.PanelDatosDoctos.Controls.Add(Me.Label18)
        Me.PanelDatosDoctos.Controls.Add(Me.Label19)
        Me.PanelDatosDoctos.Controls.Add(Me.txtbancodoc)
        Me.PanelDatosDoctos.Controls.Add(Me.Buttonayudabancos)
        Me.PanelDatosDoctos.Controls.Add(Me.Label16)
        Me.PanelDatosDoctos.Controls.Add(Me.txttipodoc)
        Me.PanelDatosDoctos.Controls.Add(Me.ButtonAyudaFichas)
        Me.PanelDatosDoctos.Controls.Add(Me.Label25)
        Me.PanelDatosDoctos.Controls.Add(Me.DTPFVcto)
        Me.PanelDatosDoctos.Location = New System.Drawing.Point(10, 19)
        Me.PanelDatosDoctos.Name = "PanelDatosDoctos"
        Me.PanelDatosDoctos.Size = New System.Drawing.Size(582, 188)
        Me.PanelDatosDoctos.TabIndex = 759
        '
        'CmbBanco
        '
        Me.CmbBanco.FormattingEnabled = True
        Me.CmbBanco.Location = New System.Drawing.Point(91, 53)
        Me.CmbBanco.Name = "CmbBanco"
        Me.CmbBanco.Size = New System.Drawing.Size(194, 21)
        Me.CmbBanco.TabIndex = 22
        '
        'CmbTipoDoc
        '
        Me.CmbTipoDoc.FormattingEnabled = True
        Me.CmbTipoDoc.Location = New System.Drawing.Point(91, 27)
        Me.CmbTipoDoc.Name = "CmbTipoDoc"
        Me.CmbTipoDoc.Size = New System.Drawing.Size(195, 21)
        Me.CmbTipoDoc.TabIndex = 20
        '
        'TxtNotasDocto
        '
        Me.TxtNotasDocto.Location = New System.Drawing.Point(91, 130)
        Me.TxtNotasDocto.MaxLength = 300
        Me.TxtNotasDocto.Multiline = True
        Me.TxtNotasDocto.Name = "TxtNotasDocto"
        Me.TxtNotasDocto.Size = New System.Drawing.Size(194, 34)
        Me.TxtNotasDocto.TabIndex = 26
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(9, 132)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(35, 13)
        Me.Label33.TabIndex = 775
        Me.Label33.Text = "Notas"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(353, 95)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(98, 13)
        Me.Label28.TabIndex = 763
        Me.Label28.Text = "Saldo por Financiar"
        Me.Label28.Visible = False
        '
        'TxtTotalufs
        '
        Me.TxtTotalufs.Location = New System.Drawing.Point(452, 144)
        Me.TxtTotalufs.Name = "TxtTotalufs"
        Me.TxtTotalufs.ReadOnly = True
        Me.TxtTotalufs.Size = New System.Drawing.Size(116, 20)
        Me.TxtTotalufs.TabIndex = 756
        Me.TxtTotalufs.Visible = False
        '
        'txtTotalPesos
        '
        Me.txtTotalPesos.Location = New System.Drawing.Point(446, 144)
        Me.txtTotalPesos.Name = "txtTotalPesos"
        Me.txtTotalPesos.ReadOnly = True
        Me.txtTotalPesos.Size = New System.Drawing.Size(116, 20)
        Me.txtTotalPesos.TabIndex = 757
        Me.txtTotalPesos.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(358, 94)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(71, 13)
        Me.Label32.TabIndex = 755
        Me.Label32.Text = "Total Pagado"
        Me.Label32.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(355, 88)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(74, 13)
        Me.Label31.TabIndex = 758
        Me.Label31.Text = "Total Negocio"
        Me.Label31.Visible = False
        '
        'txttotalNegocio
        '
        Me.txttotalNegocio.Location = New System.Drawing.Point(452, 96)
        Me.txttotalNegocio.Name = "txttotalNegocio"
        Me.txttotalNegocio.ReadOnly = True
        Me.txttotalNegocio.Size = New System.Drawing.Size(116, 20)
        Me.txttotalNegocio.TabIndex = 759
        Me.txttotalNegocio.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(353, 91)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 13)
        Me.Label30.TabIndex = 760
        Me.Label30.Text = "Saldo Por Pagar"
        Me.Label30.Visible = False
        '
        'Txt_totalpagado
        '
        Me.Txt_totalpagado.Location = New System.Drawing.Point(441, 91)
        Me.Txt_totalpagado.Name = "Txt_totalpagado"
        Me.Txt_totalpagado.ReadOnly = True
        Me.Txt_totalpagado.Size = New System.Drawing.Size(116, 20)
        Me.Txt_totalpagado.TabIndex = 761
        Me.Txt_totalpagado.Visible = False
        '
        'TxtSaldoNegocio
        '
        Me.TxtSaldoNegocio.Location = New System.Drawing.Point(452, 98)
        Me.TxtSaldoNegocio.Name = "TxtSaldoNegocio"
        Me.TxtSaldoNegocio.ReadOnly = True
        Me.TxtSaldoNegocio.Size = New System.Drawing.Size(116, 20)
        Me.TxtSaldoNegocio.TabIndex = 764
        Me.TxtSaldoNegocio.Visible = False
        '
        'TxtMontodoc
        '
        Me.TxtMontodoc.Location = New System.Drawing.Point(91, 104)
        Me.TxtMontodoc.Name = "TxtMontodoc"
        Me.TxtMontodoc.Size = New System.Drawing.Size(195, 20)
        Me.TxtMontodoc.TabIndex = 25
        '
        'TxtNumDoc
        '
        Me.TxtNumDoc.Location = New System.Drawing.Point(91, 79)
        Me.TxtNumDoc.Name = "TxtNumDoc"
        Me.TxtNumDoc.Size = New System.Drawing.Size(195, 20)
        Me.TxtNumDoc.TabIndex = 24
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 773
        Me.Label17.Text = "N° Doc."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 106)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 13)
        Me.Label18.TabIndex = 774
        Me.Label18.Text = "Monto Doc." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 13)
        Me.Label19.TabIndex = 769
        Me.Label19.Text = "Banco Doc." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtbancodoc
        '
        Me.txtbancodoc.Location = New System.Drawing.Point(422, 58)
        Me.txtbancodoc.MaxLength = 120
        Me.txtbancodoc.Name = "txtbancodoc"
        Me.txtbancodoc.ReadOnly = True
        Me.txtbancodoc.Size = New System.Drawing.Size(151, 20)
        Me.txtbancodoc.TabIndex = 22
        Me.txtbancodoc.Visible = False
        '
        'Buttonayudabancos
        '
        Me.Buttonayudabancos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonayudabancos.Location = New System.Drawing.Point(304, 56)
        Me.Buttonayudabancos.Name = "Buttonayudabancos"
        Me.Buttonayudabancos.Size = New System.Drawing.Size(18, 19)
        Me.Buttonayudabancos.TabIndex = 23
        Me.Buttonayudabancos.Text = "?"
        Me.Buttonayudabancos.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 767
        Me.Label16.Text = "Tipo Doc."
        '
        'txttipodoc
        '
        Me.txttipodoc.Location = New System.Drawing.Point(446, 32)
        Me.txttipodoc.MaxLength = 120
        Me.txttipodoc.Name = "txttipodoc"
        Me.txttipodoc.ReadOnly = True
        Me.txttipodoc.Size = New System.Drawing.Size(53, 20)
        Me.txttipodoc.TabIndex = 20
        Me.txttipodoc.Visible = False
        '
        'ButtonAyudaFichas
        '
        Me.ButtonAyudaFichas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFichas.Location = New System.Drawing.Point(304, 27)
        Me.ButtonAyudaFichas.Name = "ButtonAyudaFichas"
        Me.ButtonAyudaFichas.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaFichas.TabIndex = 21
        Me.ButtonAyudaFichas.Text = "?"
        Me.ButtonAyudaFichas.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(9, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 13)
        Me.Label25.TabIndex = 763
        Me.Label25.Text = "Fec.Vcto."
        '
        'DTPFVcto
        '
        Me.DTPFVcto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFVcto.Location = New System.Drawing.Point(91, 4)
        Me.DTPFVcto.Name = "DTPFVcto"
        Me.DTPFVcto.Size = New System.Drawing.Size(80, 20)
        Me.DTPFVcto.TabIndex = 19
        '
        'LblMonDif
        '
        Me.LblMonDif.AutoSize = True
        Me.LblMonDif.Location = New System.Drawing.Point(136, 482)
        Me.LblMonDif.Name = "LblMonDif"
        Me.LblMonDif.Size = New System.Drawing.Size(21, 13)
        Me.LblMonDif.TabIndex = 784
        Me.LblMonDif.Text = "UF"
        Me.LblMonDif.Visible = False
        '
        'LblMonTotDocto
        '
        Me.LblMonTotDocto.AutoSize = True
        Me.LblMonTotDocto.Location = New System.Drawing.Point(136, 459)
        Me.LblMonTotDocto.Name = "LblMonTotDocto"
        Me.LblMonTotDocto.Size = New System.Drawing.Size(21, 13)
        Me.LblMonTotDocto.TabIndex = 783
        Me.LblMonTotDocto.Text = "UF"
        Me.LblMonTotDocto.Visible = False
        '
        'TxtTotalDoctos
        '
        Me.TxtTotalDoctos.Enabled = False
        Me.TxtTotalDoctos.Location = New System.Drawing.Point(14, 479)
        Me.TxtTotalDoctos.Name = "TxtTotalDoctos"
        Me.TxtTotalDoctos.Size = New System.Drawing.Size(126, 20)
        Me.TxtTotalDoctos.TabIndex = 782
        Me.TxtTotalDoctos.Visible = False
        '
        'TxtTotalDoctosPesos
        '
        Me.TxtTotalDoctosPesos.Enabled = False
        Me.TxtTotalDoctosPesos.Location = New System.Drawing.Point(295, 457)
        Me.TxtTotalDoctosPesos.Name = "TxtTotalDoctosPesos"
        Me.TxtTotalDoctosPesos.Size = New System.Drawing.Size(126, 20)
        Me.TxtTotalDoctosPesos.TabIndex = 781
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(229, 482)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 780
        Me.Label8.Text = "Diferencia"
        '
        'txtDiferenciaDoctos
        '
        Me.txtDiferenciaDoctos.Enabled = False
        Me.txtDiferenciaDoctos.Location = New System.Drawing.Point(295, 479)
        Me.txtDiferenciaDoctos.Name = "txtDiferenciaDoctos"
        Me.txtDiferenciaDoctos.Size = New System.Drawing.Size(126, 20)
        Me.txtDiferenciaDoctos.TabIndex = 779
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(229, 460)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(31, 13)
        Me.Label22.TabIndex = 777
        Me.Label22.Text = "Total"
        '
        'TxtIdDetPago
        '
        Me.TxtIdDetPago.Enabled = False
        Me.TxtIdDetPago.Location = New System.Drawing.Point(14, 457)
        Me.TxtIdDetPago.MaxLength = 20
        Me.TxtIdDetPago.Name = "TxtIdDetPago"
        Me.TxtIdDetPago.ReadOnly = True
        Me.TxtIdDetPago.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdDetPago.TabIndex = 776
        Me.TxtIdDetPago.Visible = False
        '
        'DGVDoctos
        '
        Me.DGVDoctos.AllowUserToAddRows = False
        Me.DGVDoctos.AllowUserToDeleteRows = False
        Me.DGVDoctos.AllowUserToOrderColumns = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVDoctos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVDoctos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDoctos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDetPago, Me.IdTesoreria, Me.FVcto, Me.TipoDoc, Me.BancoDoc, Me.Monto, Me.NumDoc, Me.Notas})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVDoctos.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGVDoctos.Location = New System.Drawing.Point(10, 220)
        Me.DGVDoctos.MultiSelect = False
        Me.DGVDoctos.Name = "DGVDoctos"
        Me.DGVDoctos.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVDoctos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVDoctos.RowHeadersWidth = 15
        Me.DGVDoctos.RowTemplate.Height = 15
        Me.DGVDoctos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVDoctos.Size = New System.Drawing.Size(513, 230)
        Me.DGVDoctos.TabIndex = 30
        '
        'IdDetPago
        '
        Me.IdDetPago.DataPropertyName = "IdDetPago"
        Me.IdDetPago.Frozen = True
        Me.IdDetPago.HeaderText = "Id Docto."
        Me.IdDetPago.Name = "IdDetPago"
        Me.IdDetPago.ReadOnly = True
        Me.IdDetPago.Visible = False
        Me.IdDetPago.Width = 50
        '
        'IdTesoreria
        '
        Me.IdTesoreria.DataPropertyName = "IdTesoreria"
        Me.IdTesoreria.HeaderText = "IdTesoreria"
        Me.IdTesoreria.Name = "IdTesoreria"
        Me.IdTesoreria.ReadOnly = True
        Me.IdTesoreria.Visible = False
        '
        'FVcto
        '
        Me.FVcto.DataPropertyName = "FVcto"
        Me.FVcto.HeaderText = "F.Vcto."
        Me.FVcto.Name = "FVcto"
        Me.FVcto.ReadOnly = True
        Me.FVcto.Width = 69
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo Doc."
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        '
        'BancoDoc
        '
        Me.BancoDoc.DataPropertyName = "BancoDoc"
        Me.BancoDoc.HeaderText = "Banco"
        Me.BancoDoc.Name = "BancoDoc"
        Me.BancoDoc.ReadOnly = True
        '
        'Monto
        '
        Me.Monto.DataPropertyName = "Monto"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Monto.DefaultCellStyle = DataGridViewCellStyle7
        Me.Monto.HeaderText = "Monto"
        Me.Monto.Name = "Monto"
        Me.Monto.ReadOnly = True
        '
        'NumDoc
        '
        Me.NumDoc.DataPropertyName = "NumDoc"
        Me.NumDoc.HeaderText = "N° Docto"
        Me.NumDoc.Name = "NumDoc"
        Me.NumDoc.ReadOnly = True
        Me.NumDoc.Width = 90
        '
        'Notas
        '
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        '
        'PanelFinanciamiento
        '
        Me.PanelFinanciamiento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFinanciamiento.Controls.Add(Me.TxtSaldoFin)
        Me.PanelFinanciamiento.Controls.Add(Me.TxtPagadoFin)
        Me.PanelFinanciamiento.Controls.Add(Me.TxtTotalFin)
        Me.PanelFinanciamiento.Controls.Add(Me.Label12)
        Me.PanelFinanciamiento.Controls.Add(Me.Label9)
        Me.PanelFinanciamiento.Controls.Add(Me.DGVParametros)
        Me.PanelFinanciamiento.Location = New System.Drawing.Point(6, 100)
        Me.PanelFinanciamiento.Name = "PanelFinanciamiento"
        Me.PanelFinanciamiento.Size = New System.Drawing.Size(626, 219)
        Me.PanelFinanciamiento.TabIndex = 755
        '
        'TxtSaldoFin
        '
        Me.TxtSaldoFin.Location = New System.Drawing.Point(444, 191)
        Me.TxtSaldoFin.Name = "TxtSaldoFin"
        Me.TxtSaldoFin.ReadOnly = True
        Me.TxtSaldoFin.Size = New System.Drawing.Size(99, 20)
        Me.TxtSaldoFin.TabIndex = 769
        '
        'TxtPagadoFin
        '
        Me.TxtPagadoFin.Location = New System.Drawing.Point(339, 191)
        Me.TxtPagadoFin.Name = "TxtPagadoFin"
        Me.TxtPagadoFin.ReadOnly = True
        Me.TxtPagadoFin.Size = New System.Drawing.Size(99, 20)
        Me.TxtPagadoFin.TabIndex = 768
        '
        'TxtTotalFin
        '
        Me.TxtTotalFin.Location = New System.Drawing.Point(236, 191)
        Me.TxtTotalFin.Name = "TxtTotalFin"
        Me.TxtTotalFin.ReadOnly = True
        Me.TxtTotalFin.Size = New System.Drawing.Size(97, 20)
        Me.TxtTotalFin.TabIndex = 767
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(114, 13)
        Me.Label12.TabIndex = 766
        Me.Label12.Text = "Detalle Financiamiento"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(125, 194)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 13)
        Me.Label9.TabIndex = 762
        Me.Label9.Text = "Total Financiamiento"
        '
        'DGVParametros
        '
        Me.DGVParametros.AllowUserToAddRows = False
        Me.DGVParametros.AllowUserToDeleteRows = False
        Me.DGVParametros.AllowUserToOrderColumns = True
        Me.DGVParametros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVParametros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVParametros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParametros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdFinanciamiento, Me.IdDetFinanciamiento, Me.Nombre, Me.FechaVcto, Me.Valor, Me.valorpagado, Me.Saldo, Me.FormaPago, Me.tipomov})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVParametros.DefaultCellStyle = DataGridViewCellStyle9
        Me.DGVParametros.Location = New System.Drawing.Point(5, 16)
        Me.DGVParametros.MultiSelect = False
        Me.DGVParametros.Name = "DGVParametros"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVParametros.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGVParametros.RowHeadersWidth = 10
        Me.DGVParametros.RowTemplate.Height = 15
        Me.DGVParametros.Size = New System.Drawing.Size(619, 169)
        Me.DGVParametros.TabIndex = 8
        '
        'lblaviso
        '
        Me.lblaviso.AutoSize = True
        Me.lblaviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaviso.ForeColor = System.Drawing.Color.Red
        Me.lblaviso.Location = New System.Drawing.Point(644, 637)
        Me.lblaviso.Name = "lblaviso"
        Me.lblaviso.Size = New System.Drawing.Size(80, 24)
        Me.lblaviso.TabIndex = 771
        Me.lblaviso.Text = "lblaviso"
        '
        'TxtNroFinanciamiento
        '
        Me.TxtNroFinanciamiento.Enabled = False
        Me.TxtNroFinanciamiento.Location = New System.Drawing.Point(596, 11)
        Me.TxtNroFinanciamiento.MaxLength = 20
        Me.TxtNroFinanciamiento.Name = "TxtNroFinanciamiento"
        Me.TxtNroFinanciamiento.ReadOnly = True
        Me.TxtNroFinanciamiento.Size = New System.Drawing.Size(39, 20)
        Me.TxtNroFinanciamiento.TabIndex = 756
        Me.TxtNroFinanciamiento.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 683)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1242, 16)
        Me.PictureBox4.TabIndex = 167
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1242, 34)
        Me.PictureBox3.TabIndex = 166
        Me.PictureBox3.TabStop = False
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(246, 8)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 772
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'BtnRecalcular
        '
        Me.BtnRecalcular.Location = New System.Drawing.Point(63, 102)
        Me.BtnRecalcular.Name = "BtnRecalcular"
        Me.BtnRecalcular.Size = New System.Drawing.Size(76, 20)
        Me.BtnRecalcular.TabIndex = 772
        Me.BtnRecalcular.Text = "Recalcular"
        Me.BtnRecalcular.UseVisualStyleBackColor = True
        '
        'IdFinanciamiento
        '
        Me.IdFinanciamiento.DataPropertyName = "IdFinanciamiento"
        Me.IdFinanciamiento.HeaderText = "IdFinanciamiento"
        Me.IdFinanciamiento.Name = "IdFinanciamiento"
        Me.IdFinanciamiento.ReadOnly = True
        Me.IdFinanciamiento.Visible = False
        Me.IdFinanciamiento.Width = 15
        '
        'IdDetFinanciamiento
        '
        Me.IdDetFinanciamiento.DataPropertyName = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento.HeaderText = "Id"
        Me.IdDetFinanciamiento.Name = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento.ReadOnly = True
        Me.IdDetFinanciamiento.Width = 55
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "NombreFinanciamiento"
        Me.Nombre.HeaderText = "Concepto"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'FechaVcto
        '
        Me.FechaVcto.DataPropertyName = "fechavcto"
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.FechaVcto.DefaultCellStyle = DataGridViewCellStyle11
        Me.FechaVcto.HeaderText = "F.Vcto"
        Me.FechaVcto.Name = "FechaVcto"
        Me.FechaVcto.ReadOnly = True
        Me.FechaVcto.Width = 69
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "n2"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle12
        Me.Valor.HeaderText = "Total "
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        '
        'valorpagado
        '
        Me.valorpagado.DataPropertyName = "Valorpagado"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "n2"
        Me.valorpagado.DefaultCellStyle = DataGridViewCellStyle13
        Me.valorpagado.HeaderText = "Pagado"
        Me.valorpagado.Name = "valorpagado"
        Me.valorpagado.ReadOnly = True
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle14.Format = "n6"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle14
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        '
        'FormaPago
        '
        Me.FormaPago.DataPropertyName = "FormaPago"
        Me.FormaPago.HeaderText = "FPago"
        Me.FormaPago.Name = "FormaPago"
        Me.FormaPago.ReadOnly = True
        '
        'tipomov
        '
        Me.tipomov.DataPropertyName = "tipomov"
        Me.tipomov.HeaderText = "tipomov"
        Me.tipomov.Name = "tipomov"
        Me.tipomov.ReadOnly = True
        Me.tipomov.Visible = False
        '
        'IdDetTesoreria
        '
        Me.IdDetTesoreria.DataPropertyName = "IdDetTesoreria"
        Me.IdDetTesoreria.Frozen = True
        Me.IdDetTesoreria.HeaderText = "Id Pago"
        Me.IdDetTesoreria.Name = "IdDetTesoreria"
        Me.IdDetTesoreria.Visible = False
        Me.IdDetTesoreria.Width = 45
        '
        'IdTesoreria1
        '
        Me.IdTesoreria1.DataPropertyName = "IdTesoreria"
        Me.IdTesoreria1.HeaderText = "IdTesoreria"
        Me.IdTesoreria1.Name = "IdTesoreria1"
        Me.IdTesoreria1.Visible = False
        '
        'IdDetFinan
        '
        Me.IdDetFinan.DataPropertyName = "IdDetFinan"
        Me.IdDetFinan.HeaderText = "Id Finan."
        Me.IdDetFinan.Name = "IdDetFinan"
        Me.IdDetFinan.ReadOnly = True
        Me.IdDetFinan.Width = 55
        '
        'Notas1
        '
        Me.Notas1.DataPropertyName = "Notas"
        Me.Notas1.HeaderText = "Notas"
        Me.Notas1.Name = "Notas1"
        '
        'FechaVctoFin
        '
        Me.FechaVctoFin.DataPropertyName = "FechaVctoFin"
        DataGridViewCellStyle15.Format = "d"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.FechaVctoFin.DefaultCellStyle = DataGridViewCellStyle15
        Me.FechaVctoFin.HeaderText = "F.Vcto."
        Me.FechaVctoFin.Name = "FechaVctoFin"
        Me.FechaVctoFin.ReadOnly = True
        Me.FechaVctoFin.Width = 69
        '
        'FechaParidad
        '
        Me.FechaParidad.DataPropertyName = "FechaParidad"
        Me.FechaParidad.HeaderText = "Fec. Paridad"
        Me.FechaParidad.Name = "FechaParidad"
        Me.FechaParidad.Width = 69
        '
        'Paridad
        '
        Me.Paridad.DataPropertyName = "Paridad"
        DataGridViewCellStyle16.Format = "n2"
        Me.Paridad.DefaultCellStyle = DataGridViewCellStyle16
        Me.Paridad.HeaderText = "Paridad"
        Me.Paridad.Name = "Paridad"
        Me.Paridad.Width = 75
        '
        'ValorCuotaMProy
        '
        Me.ValorCuotaMProy.DataPropertyName = "ValorCuotaMProy"
        DataGridViewCellStyle17.Format = "n6"
        Me.ValorCuotaMProy.DefaultCellStyle = DataGridViewCellStyle17
        Me.ValorCuotaMProy.HeaderText = "Pago"
        Me.ValorCuotaMProy.Name = "ValorCuotaMProy"
        Me.ValorCuotaMProy.Width = 80
        '
        'ValorCuotaMPais
        '
        Me.ValorCuotaMPais.DataPropertyName = "ValorCuotaMPais"
        DataGridViewCellStyle18.Format = "n0"
        Me.ValorCuotaMPais.DefaultCellStyle = DataGridViewCellStyle18
        Me.ValorCuotaMPais.HeaderText = "Pago"
        Me.ValorCuotaMPais.Name = "ValorCuotaMPais"
        Me.ValorCuotaMPais.Width = 80
        '
        'FechaParidadInicial
        '
        Me.FechaParidadInicial.DataPropertyName = "FechaParidadInicial"
        Me.FechaParidadInicial.HeaderText = "Fec.Paridad Ini."
        Me.FechaParidadInicial.Name = "FechaParidadInicial"
        Me.FechaParidadInicial.Visible = False
        Me.FechaParidadInicial.Width = 69
        '
        'ValorCambioInicial
        '
        Me.ValorCambioInicial.DataPropertyName = "ValorCambioInicial"
        Me.ValorCambioInicial.HeaderText = "Valor Cambio Ini."
        Me.ValorCambioInicial.Name = "ValorCambioInicial"
        Me.ValorCambioInicial.Visible = False
        '
        'FormVITesoreriaE2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1242, 699)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.lblaviso)
        Me.Controls.Add(Me.PanelDoctos)
        Me.Controls.Add(Me.TxtNroFinanciamiento)
        Me.Controls.Add(Me.PanelFinanciamiento)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.TxtIdFinanciamiento)
        Me.Controls.Add(Me.TxtIdTesoreria)
        Me.Controls.Add(Me.TxtIdAdmin)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAvisoSaldo)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelPagos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PictureBox3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormVITesoreriaE2"
        Me.Text = "Tesoreria"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelPagos.ResumeLayout(False)
        Me.PanelPagos.PerformLayout()
        Me.PanelDatosPagos.ResumeLayout(False)
        Me.PanelDatosPagos.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGVPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelDoctos.ResumeLayout(False)
        Me.PanelDoctos.PerformLayout()
        Me.PanelDatosDoctos.ResumeLayout(False)
        Me.PanelDatosDoctos.PerformLayout()
        CType(Me.DGVDoctos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFinanciamiento.ResumeLayout(False)
        Me.PanelFinanciamiento.PerformLayout()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
