Partial Class FormVIFinanciamientoE
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.TxtNombreProy = New System.Windows.Forms.TextBox()
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.TxtIdContacto = New System.Windows.Forms.TextBox()
        Me.TxtIdDocumento = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonAprobado = New System.Windows.Forms.Button()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.txtMonedaProyecto = New System.Windows.Forms.TextBox()
        Me.LblMonedaProyecto = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNotas = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtNroAdmin = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TxttotalUf = New System.Windows.Forms.TextBox()
        Me.TxtIdFinanciamiento = New System.Windows.Forms.TextBox()
        Me.ofdArchivo = New System.Windows.Forms.OpenFileDialog()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TxtNroFinanciamiento = New System.Windows.Forms.TextBox()
        Me.PanelDetalle = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboBanco = New System.Windows.Forms.ComboBox()
        Me.ButtonElimSelec = New System.Windows.Forms.Button()
        Me.ButonBorrarSelCuotas = New System.Windows.Forms.Button()
        Me.ButtonSelCuotas = New System.Windows.Forms.Button()
        Me.ButtonRecalculo = New System.Windows.Forms.Button()
        Me.TxtMontoPagado = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.txtMontoPie = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtMontoReserva = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnGenerarCuotas = New System.Windows.Forms.Button()
        Me.PanelGenerarCuotas = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboPeriocidad = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFormaPagoCuotas = New System.Windows.Forms.TextBox()
        Me.btnFormPagoCuotas = New System.Windows.Forms.Button()
        Me.dtpFechaCuotas = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbTipoFinanciamientoCuotas = New System.Windows.Forms.ComboBox()
        Me.ButtonSalirCuotas = New System.Windows.Forms.Button()
        Me.btnGrabarCuotas = New System.Windows.Forms.Button()
        Me.txtNumeroCuotas = New System.Windows.Forms.TextBox()
        Me.TxtMontoTotalCuotas = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.lblValorCuota = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.comboTipoFinanciamiento = New System.Windows.Forms.ComboBox()
        Me.VerPagos = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TxtSaldoNegocio = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Txt_totalpagado = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonConBorrar = New System.Windows.Forms.Button()
        Me.ButtonConEditar = New System.Windows.Forms.Button()
        Me.txttotalNegocio = New System.Windows.Forms.TextBox()
        Me.Grabar_Producto = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTotalPesos = New System.Windows.Forms.TextBox()
        Me.TxtTotalufs = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DGVParametros = New System.Windows.Forms.DataGridView()
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IdFinanciamiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDetFinanciamiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVcto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorpagado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipomov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntidadFinanciera = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txttipodoc = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaFichas = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtIdDetFinanciamiento = New System.Windows.Forms.TextBox()
        Me.ButtonDetalleTesoeria = New System.Windows.Forms.Button()
        Me.totalUF = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblaviso = New System.Windows.Forms.Label()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdTesoreria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreFinanciamiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdFinanciamiento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDetFinanciamiento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FPTipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FPNumeroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FPMontoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FPBancoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Paridad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorFi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorMoneda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVcto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPago1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorPagado1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btmEliminar = New System.Windows.Forms.Button()
        Me.ButtonVerTodos = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ButtonEditar2 = New System.Windows.Forms.Button()
        Me.TxtIdTesoreria = New System.Windows.Forms.TextBox()
        Me.txtCodProy = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        Me.PanelDetalle.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelGenerarCuotas.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(503, 9)
        Me.TxtNombre.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNombre.MaxLength = 120
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(303, 22)
        Me.TxtNombre.TabIndex = 105
        '
        'TxtRut
        '
        Me.TxtRut.Enabled = False
        Me.TxtRut.Location = New System.Drawing.Point(361, 9)
        Me.TxtRut.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtRut.MaxLength = 10
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.ReadOnly = True
        Me.TxtRut.Size = New System.Drawing.Size(132, 22)
        Me.TxtRut.TabIndex = 104
        '
        'TxtNombreProy
        '
        Me.TxtNombreProy.Location = New System.Drawing.Point(361, 44)
        Me.TxtNombreProy.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNombreProy.MaxLength = 120
        Me.TxtNombreProy.Name = "TxtNombreProy"
        Me.TxtNombreProy.ReadOnly = True
        Me.TxtNombreProy.Size = New System.Drawing.Size(444, 22)
        Me.TxtNombreProy.TabIndex = 1
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(132, 11)
        Me.DTPFEmision.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(128, 22)
        Me.DTPFEmision.TabIndex = 100
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(203, 15)
        Me.ButtonEstado.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(24, 23)
        Me.ButtonEstado.TabIndex = 589
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(281, 12)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 17)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Cliente"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 17)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 17)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "F.Emision"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(281, 44)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 17)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Proyecto"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 54)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 17)
        Me.Label7.TabIndex = 586
        Me.Label7.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(83, 50)
        Me.TxtEstadoAprobado.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(111, 22)
        Me.TxtEstadoAprobado.TabIndex = 587
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Enabled = False
        Me.TxtIdAdmin.Location = New System.Drawing.Point(924, 52)
        Me.TxtIdAdmin.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtIdAdmin.MaxLength = 20
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.ReadOnly = True
        Me.TxtIdAdmin.Size = New System.Drawing.Size(51, 22)
        Me.TxtIdAdmin.TabIndex = 626
        Me.TxtIdAdmin.Visible = False
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(83, 15)
        Me.TxtEstado.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(112, 22)
        Me.TxtEstado.TabIndex = 585
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 20)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 17)
        Me.Label9.TabIndex = 584
        Me.Label9.Text = "Estado"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(403, 64)
        Me.ButtonImprimir.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(85, 23)
        Me.ButtonImprimir.TabIndex = 648
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'TxtIdContacto
        '
        Me.TxtIdContacto.Enabled = False
        Me.TxtIdContacto.Location = New System.Drawing.Point(804, 52)
        Me.TxtIdContacto.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtIdContacto.MaxLength = 20
        Me.TxtIdContacto.Name = "TxtIdContacto"
        Me.TxtIdContacto.ReadOnly = True
        Me.TxtIdContacto.Size = New System.Drawing.Size(51, 22)
        Me.TxtIdContacto.TabIndex = 622
        Me.TxtIdContacto.Visible = False
        '
        'TxtIdDocumento
        '
        Me.TxtIdDocumento.Enabled = False
        Me.TxtIdDocumento.Location = New System.Drawing.Point(864, 52)
        Me.TxtIdDocumento.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtIdDocumento.MaxLength = 20
        Me.TxtIdDocumento.Name = "TxtIdDocumento"
        Me.TxtIdDocumento.ReadOnly = True
        Me.TxtIdDocumento.Size = New System.Drawing.Size(51, 22)
        Me.TxtIdDocumento.TabIndex = 620
        Me.TxtIdDocumento.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ButtonEstado)
        Me.Panel2.Controls.Add(Me.ButtonAprobado)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel2.Controls.Add(Me.TxtEstado)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(1081, 98)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(263, 130)
        Me.Panel2.TabIndex = 632
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(203, 50)
        Me.ButtonAprobado.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(24, 23)
        Me.ButtonAprobado.TabIndex = 588
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(1175, 63)
        Me.ButtonEnviar.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(85, 25)
        Me.ButtonEnviar.TabIndex = 640
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(309, 64)
        Me.ButtonNotas.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(85, 23)
        Me.ButtonNotas.TabIndex = 639
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1287, 11)
        Me.ButtonAyuda.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(27, 28)
        Me.ButtonAyuda.TabIndex = 638
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.txtMonedaProyecto)
        Me.PanelCabeza.Controls.Add(Me.LblMonedaProyecto)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.txtNotas)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.TxtNroAdmin)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreProy)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Location = New System.Drawing.Point(5, 98)
        Me.PanelCabeza.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1068, 130)
        Me.PanelCabeza.TabIndex = 637
        '
        'txtMonedaProyecto
        '
        Me.txtMonedaProyecto.Enabled = False
        Me.txtMonedaProyecto.Location = New System.Drawing.Point(963, 20)
        Me.txtMonedaProyecto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMonedaProyecto.MaxLength = 20
        Me.txtMonedaProyecto.Name = "txtMonedaProyecto"
        Me.txtMonedaProyecto.ReadOnly = True
        Me.txtMonedaProyecto.Size = New System.Drawing.Size(51, 22)
        Me.txtMonedaProyecto.TabIndex = 627
        Me.txtMonedaProyecto.Visible = False
        '
        'LblMonedaProyecto
        '
        Me.LblMonedaProyecto.AutoSize = True
        Me.LblMonedaProyecto.Location = New System.Drawing.Point(841, 23)
        Me.LblMonedaProyecto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMonedaProyecto.Name = "LblMonedaProyecto"
        Me.LblMonedaProyecto.Size = New System.Drawing.Size(114, 17)
        Me.LblMonedaProyecto.TabIndex = 614
        Me.LblMonedaProyecto.Text = "Valor Cuota (UF)"
        Me.LblMonedaProyecto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 79)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 17)
        Me.Label2.TabIndex = 613
        Me.Label2.Text = "Notas"
        '
        'txtNotas
        '
        Me.txtNotas.Location = New System.Drawing.Point(132, 75)
        Me.txtNotas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNotas.MaxLength = 500
        Me.txtNotas.Multiline = True
        Me.txtNotas.Name = "txtNotas"
        Me.txtNotas.Size = New System.Drawing.Size(673, 43)
        Me.txtNotas.TabIndex = 612
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 48)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 17)
        Me.Label4.TabIndex = 611
        Me.Label4.Text = "NºAdmin.Cliente"
        '
        'TxtNroAdmin
        '
        Me.TxtNroAdmin.Location = New System.Drawing.Point(132, 43)
        Me.TxtNroAdmin.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNroAdmin.Name = "TxtNroAdmin"
        Me.TxtNroAdmin.ReadOnly = True
        Me.TxtNroAdmin.Size = New System.Drawing.Size(127, 22)
        Me.TxtNroAdmin.TabIndex = 610
        Me.TxtNroAdmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Enabled = False
        Me.TxtIdPer.Location = New System.Drawing.Point(379, 9)
        Me.TxtIdPer.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtIdPer.MaxLength = 20
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(51, 22)
        Me.TxtIdPer.TabIndex = 103
        Me.TxtIdPer.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(16, 4)
        Me.LblAccion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(60, 19)
        Me.LblAccion.TabIndex = 636
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(104, 64)
        Me.ButtonEliminar.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(85, 25)
        Me.ButtonEliminar.TabIndex = 630
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(11, 64)
        Me.ButtonNuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(85, 25)
        Me.ButtonNuevo.TabIndex = 628
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(1081, 63)
        Me.ButtonEditar.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(85, 25)
        Me.ButtonEditar.TabIndex = 629
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1264, 63)
        Me.ButtonGrabar.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(85, 25)
        Me.ButtonGrabar.TabIndex = 627
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(957, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(268, 28)
        Me.Label1.TabIndex = 631
        Me.Label1.Text = "Financiamiento  Edición"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(99, 61)
        Me.TextBox1.MaxLength = 500
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(506, 36)
        Me.TextBox1.TabIndex = 612
        '
        'TxttotalUf
        '
        Me.TxttotalUf.Location = New System.Drawing.Point(555, 204)
        Me.TxttotalUf.Name = "TxttotalUf"
        Me.TxttotalUf.Size = New System.Drawing.Size(100, 22)
        Me.TxttotalUf.TabIndex = 656
        '
        'TxtIdFinanciamiento
        '
        Me.TxtIdFinanciamiento.Enabled = False
        Me.TxtIdFinanciamiento.Location = New System.Drawing.Point(744, 52)
        Me.TxtIdFinanciamiento.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtIdFinanciamiento.MaxLength = 20
        Me.TxtIdFinanciamiento.Name = "TxtIdFinanciamiento"
        Me.TxtIdFinanciamiento.ReadOnly = True
        Me.TxtIdFinanciamiento.Size = New System.Drawing.Size(51, 22)
        Me.TxtIdFinanciamiento.TabIndex = 663
        Me.TxtIdFinanciamiento.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(145, 204)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(191, 24)
        Me.ComboBox1.TabIndex = 654
        '
        'TxtNroFinanciamiento
        '
        Me.TxtNroFinanciamiento.Enabled = False
        Me.TxtNroFinanciamiento.Location = New System.Drawing.Point(684, 52)
        Me.TxtNroFinanciamiento.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNroFinanciamiento.MaxLength = 20
        Me.TxtNroFinanciamiento.Name = "TxtNroFinanciamiento"
        Me.TxtNroFinanciamiento.ReadOnly = True
        Me.TxtNroFinanciamiento.Size = New System.Drawing.Size(51, 22)
        Me.TxtNroFinanciamiento.TabIndex = 664
        Me.TxtNroFinanciamiento.Visible = False
        '
        'PanelDetalle
        '
        Me.PanelDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDetalle.Controls.Add(Me.Label26)
        Me.PanelDetalle.Controls.Add(Me.ComboBanco)
        Me.PanelDetalle.Controls.Add(Me.ButtonElimSelec)
        Me.PanelDetalle.Controls.Add(Me.ButonBorrarSelCuotas)
        Me.PanelDetalle.Controls.Add(Me.ButtonSelCuotas)
        Me.PanelDetalle.Controls.Add(Me.ButtonRecalculo)
        Me.PanelDetalle.Controls.Add(Me.TxtMontoPagado)
        Me.PanelDetalle.Controls.Add(Me.Panel4)
        Me.PanelDetalle.Controls.Add(Me.btnGenerarCuotas)
        Me.PanelDetalle.Controls.Add(Me.PanelGenerarCuotas)
        Me.PanelDetalle.Controls.Add(Me.comboTipoFinanciamiento)
        Me.PanelDetalle.Controls.Add(Me.VerPagos)
        Me.PanelDetalle.Controls.Add(Me.Button1)
        Me.PanelDetalle.Controls.Add(Me.TxtSaldoNegocio)
        Me.PanelDetalle.Controls.Add(Me.Label17)
        Me.PanelDetalle.Controls.Add(Me.Label15)
        Me.PanelDetalle.Controls.Add(Me.Txt_totalpagado)
        Me.PanelDetalle.Controls.Add(Me.Label13)
        Me.PanelDetalle.Controls.Add(Me.ButtonConBorrar)
        Me.PanelDetalle.Controls.Add(Me.ButtonConEditar)
        Me.PanelDetalle.Controls.Add(Me.txttotalNegocio)
        Me.PanelDetalle.Controls.Add(Me.Grabar_Producto)
        Me.PanelDetalle.Controls.Add(Me.Label14)
        Me.PanelDetalle.Controls.Add(Me.txtTotalPesos)
        Me.PanelDetalle.Controls.Add(Me.TxtTotalufs)
        Me.PanelDetalle.Controls.Add(Me.Label6)
        Me.PanelDetalle.Controls.Add(Me.DGVParametros)
        Me.PanelDetalle.Controls.Add(Me.txttipodoc)
        Me.PanelDetalle.Controls.Add(Me.ButtonAyudaFichas)
        Me.PanelDetalle.Controls.Add(Me.Label16)
        Me.PanelDetalle.Controls.Add(Me.txtIdDetFinanciamiento)
        Me.PanelDetalle.Controls.Add(Me.ButtonDetalleTesoeria)
        Me.PanelDetalle.Controls.Add(Me.totalUF)
        Me.PanelDetalle.Controls.Add(Me.Label12)
        Me.PanelDetalle.Controls.Add(Me.DTPFecha)
        Me.PanelDetalle.Controls.Add(Me.Label11)
        Me.PanelDetalle.Controls.Add(Me.Label8)
        Me.PanelDetalle.Location = New System.Drawing.Point(5, 233)
        Me.PanelDetalle.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelDetalle.Name = "PanelDetalle"
        Me.PanelDetalle.Size = New System.Drawing.Size(1355, 527)
        Me.PanelDetalle.TabIndex = 687
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(379, 48)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(126, 17)
        Me.Label26.TabIndex = 741
        Me.Label26.Text = "Entidad Financiera"
        '
        'ComboBanco
        '
        Me.ComboBanco.FormattingEnabled = True
        Me.ComboBanco.Location = New System.Drawing.Point(377, 66)
        Me.ComboBanco.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBanco.Name = "ComboBanco"
        Me.ComboBanco.Size = New System.Drawing.Size(320, 24)
        Me.ComboBanco.Sorted = True
        Me.ComboBanco.TabIndex = 740
        '
        'ButtonElimSelec
        '
        Me.ButtonElimSelec.Location = New System.Drawing.Point(1168, 201)
        Me.ButtonElimSelec.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonElimSelec.Name = "ButtonElimSelec"
        Me.ButtonElimSelec.Size = New System.Drawing.Size(168, 28)
        Me.ButtonElimSelec.TabIndex = 739
        Me.ButtonElimSelec.Text = "Eliminar Selección"
        Me.ButtonElimSelec.UseVisualStyleBackColor = True
        '
        'ButonBorrarSelCuotas
        '
        Me.ButonBorrarSelCuotas.Location = New System.Drawing.Point(885, 17)
        Me.ButonBorrarSelCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.ButonBorrarSelCuotas.Name = "ButonBorrarSelCuotas"
        Me.ButonBorrarSelCuotas.Size = New System.Drawing.Size(98, 25)
        Me.ButonBorrarSelCuotas.TabIndex = 734
        Me.ButonBorrarSelCuotas.Text = "Borra Selec."
        Me.ButonBorrarSelCuotas.UseVisualStyleBackColor = True
        '
        'ButtonSelCuotas
        '
        Me.ButtonSelCuotas.Location = New System.Drawing.Point(784, 17)
        Me.ButtonSelCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSelCuotas.Name = "ButtonSelCuotas"
        Me.ButtonSelCuotas.Size = New System.Drawing.Size(97, 25)
        Me.ButtonSelCuotas.TabIndex = 733
        Me.ButtonSelCuotas.Text = "Selec.Todo"
        Me.ButtonSelCuotas.UseVisualStyleBackColor = True
        '
        'ButtonRecalculo
        '
        Me.ButtonRecalculo.Location = New System.Drawing.Point(1170, 165)
        Me.ButtonRecalculo.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonRecalculo.Name = "ButtonRecalculo"
        Me.ButtonRecalculo.Size = New System.Drawing.Size(167, 28)
        Me.ButtonRecalculo.TabIndex = 738
        Me.ButtonRecalculo.Text = "Recalculo"
        Me.ButtonRecalculo.UseVisualStyleBackColor = True
        '
        'TxtMontoPagado
        '
        Me.TxtMontoPagado.Enabled = False
        Me.TxtMontoPagado.Location = New System.Drawing.Point(1170, 231)
        Me.TxtMontoPagado.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtMontoPagado.MaxLength = 120
        Me.TxtMontoPagado.Name = "TxtMontoPagado"
        Me.TxtMontoPagado.ReadOnly = True
        Me.TxtMontoPagado.Size = New System.Drawing.Size(87, 22)
        Me.TxtMontoPagado.TabIndex = 734
        Me.TxtMontoPagado.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.TxtTotal)
        Me.Panel4.Controls.Add(Me.txtMontoPie)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.txtMontoReserva)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Location = New System.Drawing.Point(832, 469)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(470, 48)
        Me.Panel4.TabIndex = 732
        '
        'TxtTotal
        '
        Me.TxtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtTotal.Location = New System.Drawing.Point(317, 17)
        Me.TxtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotal.MaxLength = 100
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(121, 22)
        Me.TxtTotal.TabIndex = 441
        '
        'txtMontoPie
        '
        Me.txtMontoPie.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtMontoPie.Location = New System.Drawing.Point(20, 17)
        Me.txtMontoPie.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMontoPie.Name = "txtMontoPie"
        Me.txtMontoPie.ReadOnly = True
        Me.txtMontoPie.Size = New System.Drawing.Size(128, 22)
        Me.txtMontoPie.TabIndex = 440
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(45, 1)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 17)
        Me.Label25.TabIndex = 439
        Me.Label25.Text = "Monto Pie"
        '
        'txtMontoReserva
        '
        Me.txtMontoReserva.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtMontoReserva.Location = New System.Drawing.Point(169, 17)
        Me.txtMontoReserva.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMontoReserva.Name = "txtMontoReserva"
        Me.txtMontoReserva.ReadOnly = True
        Me.txtMontoReserva.Size = New System.Drawing.Size(128, 22)
        Me.txtMontoReserva.TabIndex = 435
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(352, 0)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 17)
        Me.Label24.TabIndex = 438
        Me.Label24.Text = "Total"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(175, 1)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 17)
        Me.Label23.TabIndex = 436
        Me.Label23.Text = "Monto Reserva"
        '
        'btnGenerarCuotas
        '
        Me.btnGenerarCuotas.Location = New System.Drawing.Point(1170, 93)
        Me.btnGenerarCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerarCuotas.Name = "btnGenerarCuotas"
        Me.btnGenerarCuotas.Size = New System.Drawing.Size(167, 28)
        Me.btnGenerarCuotas.TabIndex = 736
        Me.btnGenerarCuotas.Text = "Generar Cuotas"
        Me.btnGenerarCuotas.UseVisualStyleBackColor = True
        '
        'PanelGenerarCuotas
        '
        Me.PanelGenerarCuotas.Controls.Add(Me.Label22)
        Me.PanelGenerarCuotas.Controls.Add(Me.ComboPeriocidad)
        Me.PanelGenerarCuotas.Controls.Add(Me.Label21)
        Me.PanelGenerarCuotas.Controls.Add(Me.txtFormaPagoCuotas)
        Me.PanelGenerarCuotas.Controls.Add(Me.btnFormPagoCuotas)
        Me.PanelGenerarCuotas.Controls.Add(Me.dtpFechaCuotas)
        Me.PanelGenerarCuotas.Controls.Add(Me.Label20)
        Me.PanelGenerarCuotas.Controls.Add(Me.Label19)
        Me.PanelGenerarCuotas.Controls.Add(Me.cmbTipoFinanciamientoCuotas)
        Me.PanelGenerarCuotas.Controls.Add(Me.ButtonSalirCuotas)
        Me.PanelGenerarCuotas.Controls.Add(Me.btnGrabarCuotas)
        Me.PanelGenerarCuotas.Controls.Add(Me.txtNumeroCuotas)
        Me.PanelGenerarCuotas.Controls.Add(Me.TxtMontoTotalCuotas)
        Me.PanelGenerarCuotas.Controls.Add(Me.Label162)
        Me.PanelGenerarCuotas.Controls.Add(Me.lblValorCuota)
        Me.PanelGenerarCuotas.Controls.Add(Me.Label161)
        Me.PanelGenerarCuotas.Controls.Add(Me.PictureBox5)
        Me.PanelGenerarCuotas.Controls.Add(Me.PictureBox1)
        Me.PanelGenerarCuotas.Location = New System.Drawing.Point(352, 138)
        Me.PanelGenerarCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelGenerarCuotas.Name = "PanelGenerarCuotas"
        Me.PanelGenerarCuotas.Size = New System.Drawing.Size(643, 172)
        Me.PanelGenerarCuotas.TabIndex = 727
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(168, 89)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 17)
        Me.Label22.TabIndex = 734
        Me.Label22.Text = "Periocidad"
        '
        'ComboPeriocidad
        '
        Me.ComboPeriocidad.FormattingEnabled = True
        Me.ComboPeriocidad.Items.AddRange(New Object() {"1 Quincena", "1 Mes"})
        Me.ComboPeriocidad.Location = New System.Drawing.Point(147, 107)
        Me.ComboPeriocidad.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboPeriocidad.Name = "ComboPeriocidad"
        Me.ComboPeriocidad.Size = New System.Drawing.Size(121, 24)
        Me.ComboPeriocidad.TabIndex = 730
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(344, 36)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(85, 17)
        Me.Label21.TabIndex = 732
        Me.Label21.Text = "Forma Pago"
        '
        'txtFormaPagoCuotas
        '
        Me.txtFormaPagoCuotas.Location = New System.Drawing.Point(325, 54)
        Me.txtFormaPagoCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFormaPagoCuotas.MaxLength = 120
        Me.txtFormaPagoCuotas.Name = "txtFormaPagoCuotas"
        Me.txtFormaPagoCuotas.ReadOnly = True
        Me.txtFormaPagoCuotas.Size = New System.Drawing.Size(244, 22)
        Me.txtFormaPagoCuotas.TabIndex = 727
        '
        'btnFormPagoCuotas
        '
        Me.btnFormPagoCuotas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFormPagoCuotas.Location = New System.Drawing.Point(579, 54)
        Me.btnFormPagoCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFormPagoCuotas.Name = "btnFormPagoCuotas"
        Me.btnFormPagoCuotas.Size = New System.Drawing.Size(24, 23)
        Me.btnFormPagoCuotas.TabIndex = 728
        Me.btnFormPagoCuotas.Text = "?"
        Me.btnFormPagoCuotas.UseVisualStyleBackColor = True
        '
        'dtpFechaCuotas
        '
        Me.dtpFechaCuotas.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaCuotas.Location = New System.Drawing.Point(9, 107)
        Me.dtpFechaCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpFechaCuotas.Name = "dtpFechaCuotas"
        Me.dtpFechaCuotas.Size = New System.Drawing.Size(128, 22)
        Me.dtpFechaCuotas.TabIndex = 729
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(23, 89)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 17)
        Me.Label20.TabIndex = 728
        Me.Label20.Text = "Fecha  Vcto."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(23, 36)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(135, 17)
        Me.Label19.TabIndex = 727
        Me.Label19.Text = "Tipo Financiamiento"
        '
        'cmbTipoFinanciamientoCuotas
        '
        Me.cmbTipoFinanciamientoCuotas.FormattingEnabled = True
        Me.cmbTipoFinanciamientoCuotas.Location = New System.Drawing.Point(11, 53)
        Me.cmbTipoFinanciamientoCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipoFinanciamientoCuotas.Name = "cmbTipoFinanciamientoCuotas"
        Me.cmbTipoFinanciamientoCuotas.Size = New System.Drawing.Size(277, 24)
        Me.cmbTipoFinanciamientoCuotas.TabIndex = 726
        '
        'ButtonSalirCuotas
        '
        Me.ButtonSalirCuotas.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirCuotas.ForeColor = System.Drawing.Color.Black
        Me.ButtonSalirCuotas.Location = New System.Drawing.Point(584, 4)
        Me.ButtonSalirCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSalirCuotas.Name = "ButtonSalirCuotas"
        Me.ButtonSalirCuotas.Size = New System.Drawing.Size(29, 25)
        Me.ButtonSalirCuotas.TabIndex = 500
        Me.ButtonSalirCuotas.Text = "X"
        Me.ButtonSalirCuotas.UseVisualStyleBackColor = False
        '
        'btnGrabarCuotas
        '
        Me.btnGrabarCuotas.Location = New System.Drawing.Point(531, 106)
        Me.btnGrabarCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGrabarCuotas.Name = "btnGrabarCuotas"
        Me.btnGrabarCuotas.Size = New System.Drawing.Size(101, 25)
        Me.btnGrabarCuotas.TabIndex = 733
        Me.btnGrabarCuotas.Text = "Grabar"
        Me.btnGrabarCuotas.UseVisualStyleBackColor = True
        '
        'txtNumeroCuotas
        '
        Me.txtNumeroCuotas.Location = New System.Drawing.Point(421, 107)
        Me.txtNumeroCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumeroCuotas.Name = "txtNumeroCuotas"
        Me.txtNumeroCuotas.Size = New System.Drawing.Size(99, 22)
        Me.txtNumeroCuotas.TabIndex = 732
        Me.txtNumeroCuotas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMontoTotalCuotas
        '
        Me.TxtMontoTotalCuotas.Location = New System.Drawing.Point(284, 107)
        Me.TxtMontoTotalCuotas.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtMontoTotalCuotas.MaxLength = 10
        Me.TxtMontoTotalCuotas.Name = "TxtMontoTotalCuotas"
        Me.TxtMontoTotalCuotas.Size = New System.Drawing.Size(120, 22)
        Me.TxtMontoTotalCuotas.TabIndex = 731
        Me.TxtMontoTotalCuotas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(429, 89)
        Me.Label162.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(88, 17)
        Me.Label162.TabIndex = 498
        Me.Label162.Text = "N°de Cuotas"
        '
        'lblValorCuota
        '
        Me.lblValorCuota.AutoSize = True
        Me.lblValorCuota.Location = New System.Drawing.Point(280, 89)
        Me.lblValorCuota.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblValorCuota.Name = "lblValorCuota"
        Me.lblValorCuota.Size = New System.Drawing.Size(114, 17)
        Me.lblValorCuota.TabIndex = 497
        Me.lblValorCuota.Text = "Valor Cuota (UF)"
        Me.lblValorCuota.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label161.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label161.Location = New System.Drawing.Point(307, 6)
        Me.Label161.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(222, 28)
        Me.Label161.TabIndex = 492
        Me.Label161.Text = "Creacion de Cuotas"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox5.Location = New System.Drawing.Point(0, 141)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(643, 31)
        Me.PictureBox5.TabIndex = 491
        Me.PictureBox5.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(643, 34)
        Me.PictureBox1.TabIndex = 487
        Me.PictureBox1.TabStop = False
        '
        'comboTipoFinanciamiento
        '
        Me.comboTipoFinanciamiento.FormattingEnabled = True
        Me.comboTipoFinanciamiento.Location = New System.Drawing.Point(12, 20)
        Me.comboTipoFinanciamiento.Margin = New System.Windows.Forms.Padding(4)
        Me.comboTipoFinanciamiento.Name = "comboTipoFinanciamiento"
        Me.comboTipoFinanciamiento.Size = New System.Drawing.Size(357, 24)
        Me.comboTipoFinanciamiento.TabIndex = 725
        '
        'VerPagos
        '
        Me.VerPagos.Location = New System.Drawing.Point(1170, 295)
        Me.VerPagos.Margin = New System.Windows.Forms.Padding(4)
        Me.VerPagos.Name = "VerPagos"
        Me.VerPagos.Size = New System.Drawing.Size(168, 28)
        Me.VerPagos.TabIndex = 724
        Me.VerPagos.Text = "Ver Pagos"
        Me.VerPagos.UseVisualStyleBackColor = True
        Me.VerPagos.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1172, 331)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(167, 28)
        Me.Button1.TabIndex = 723
        Me.Button1.Text = "Ver Pagos Una Cta"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'TxtSaldoNegocio
        '
        Me.TxtSaldoNegocio.Location = New System.Drawing.Point(352, 490)
        Me.TxtSaldoNegocio.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSaldoNegocio.Name = "TxtSaldoNegocio"
        Me.TxtSaldoNegocio.ReadOnly = True
        Me.TxtSaldoNegocio.Size = New System.Drawing.Size(153, 22)
        Me.TxtSaldoNegocio.TabIndex = 722
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(359, 469)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(131, 17)
        Me.Label17.TabIndex = 721
        Me.Label17.Text = "Saldo por Financiar"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(192, 469)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(139, 17)
        Me.Label15.TabIndex = 720
        Me.Label15.Text = "Total Financiamiento"
        '
        'Txt_totalpagado
        '
        Me.Txt_totalpagado.Location = New System.Drawing.Point(515, 490)
        Me.Txt_totalpagado.Margin = New System.Windows.Forms.Padding(4)
        Me.Txt_totalpagado.Name = "Txt_totalpagado"
        Me.Txt_totalpagado.ReadOnly = True
        Me.Txt_totalpagado.Size = New System.Drawing.Size(153, 22)
        Me.Txt_totalpagado.TabIndex = 719
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(691, 469)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 17)
        Me.Label13.TabIndex = 718
        Me.Label13.Text = "Saldo Por Pagar"
        '
        'ButtonConBorrar
        '
        Me.ButtonConBorrar.Location = New System.Drawing.Point(1235, 17)
        Me.ButtonConBorrar.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonConBorrar.Name = "ButtonConBorrar"
        Me.ButtonConBorrar.Size = New System.Drawing.Size(98, 25)
        Me.ButtonConBorrar.TabIndex = 732
        Me.ButtonConBorrar.Text = "Eliminar"
        Me.ButtonConBorrar.UseVisualStyleBackColor = True
        '
        'ButtonConEditar
        '
        Me.ButtonConEditar.Location = New System.Drawing.Point(1134, 17)
        Me.ButtonConEditar.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonConEditar.Name = "ButtonConEditar"
        Me.ButtonConEditar.Size = New System.Drawing.Size(97, 25)
        Me.ButtonConEditar.TabIndex = 731
        Me.ButtonConEditar.Text = "Editar"
        Me.ButtonConEditar.UseVisualStyleBackColor = True
        '
        'txttotalNegocio
        '
        Me.txttotalNegocio.Location = New System.Drawing.Point(25, 490)
        Me.txttotalNegocio.Margin = New System.Windows.Forms.Padding(4)
        Me.txttotalNegocio.Name = "txttotalNegocio"
        Me.txttotalNegocio.ReadOnly = True
        Me.txttotalNegocio.Size = New System.Drawing.Size(153, 22)
        Me.txttotalNegocio.TabIndex = 716
        '
        'Grabar_Producto
        '
        Me.Grabar_Producto.Location = New System.Drawing.Point(1047, 17)
        Me.Grabar_Producto.Margin = New System.Windows.Forms.Padding(4)
        Me.Grabar_Producto.Name = "Grabar_Producto"
        Me.Grabar_Producto.Size = New System.Drawing.Size(85, 25)
        Me.Grabar_Producto.TabIndex = 730
        Me.Grabar_Producto.Text = "Grabar"
        Me.Grabar_Producto.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(28, 469)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 17)
        Me.Label14.TabIndex = 715
        Me.Label14.Text = "Total Negocio"
        '
        'txtTotalPesos
        '
        Me.txtTotalPesos.Location = New System.Drawing.Point(676, 490)
        Me.txtTotalPesos.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalPesos.Name = "txtTotalPesos"
        Me.txtTotalPesos.ReadOnly = True
        Me.txtTotalPesos.Size = New System.Drawing.Size(144, 22)
        Me.txtTotalPesos.TabIndex = 714
        '
        'TxtTotalufs
        '
        Me.TxtTotalufs.Location = New System.Drawing.Point(189, 490)
        Me.TxtTotalufs.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotalufs.Name = "TxtTotalufs"
        Me.TxtTotalufs.ReadOnly = True
        Me.TxtTotalufs.Size = New System.Drawing.Size(153, 22)
        Me.TxtTotalufs.TabIndex = 713
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(524, 469)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 712
        Me.Label6.Text = "Total Pagado"
        '
        'DGVParametros
        '
        Me.DGVParametros.AllowUserToAddRows = False
        Me.DGVParametros.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVParametros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParametros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sel, Me.IdFinanciamiento, Me.IdDetFinanciamiento, Me.Nombre, Me.FechaVcto, Me.Valor, Me.valorpagado, Me.FormaPago, Me.tipomov, Me.EntidadFinanciera})
        Me.DGVParametros.Location = New System.Drawing.Point(7, 93)
        Me.DGVParametros.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVParametros.Name = "DGVParametros"
        Me.DGVParametros.RowHeadersWidth = 10
        Me.DGVParametros.RowTemplate.Height = 15
        Me.DGVParametros.Size = New System.Drawing.Size(1155, 356)
        Me.DGVParametros.TabIndex = 735
        '
        'Sel
        '
        Me.Sel.HeaderText = "Sel"
        Me.Sel.Name = "Sel"
        Me.Sel.Width = 35
        '
        'IdFinanciamiento
        '
        Me.IdFinanciamiento.DataPropertyName = "IdFinanciamiento"
        Me.IdFinanciamiento.HeaderText = "IdFinanciamiento"
        Me.IdFinanciamiento.Name = "IdFinanciamiento"
        Me.IdFinanciamiento.Visible = False
        '
        'IdDetFinanciamiento
        '
        Me.IdDetFinanciamiento.DataPropertyName = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento.HeaderText = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento.Name = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento.Visible = False
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "NombreFinanciamiento"
        Me.Nombre.HeaderText = "Concepto"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.Width = 300
        '
        'FechaVcto
        '
        Me.FechaVcto.DataPropertyName = "fechavcto"
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.FechaVcto.DefaultCellStyle = DataGridViewCellStyle1
        Me.FechaVcto.HeaderText = "Fecha Vcto."
        Me.FechaVcto.Name = "FechaVcto"
        Me.FechaVcto.Width = 120
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "n4"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle2
        Me.Valor.HeaderText = "Total "
        Me.Valor.Name = "Valor"
        Me.Valor.Width = 150
        '
        'valorpagado
        '
        Me.valorpagado.DataPropertyName = "Valorpagado"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "n4"
        Me.valorpagado.DefaultCellStyle = DataGridViewCellStyle3
        Me.valorpagado.HeaderText = "Total Pagado"
        Me.valorpagado.Name = "valorpagado"
        Me.valorpagado.Width = 130
        '
        'FormaPago
        '
        Me.FormaPago.DataPropertyName = "FormaPago"
        Me.FormaPago.HeaderText = "Forma Pago"
        Me.FormaPago.Name = "FormaPago"
        '
        'tipomov
        '
        Me.tipomov.DataPropertyName = "tipomov"
        Me.tipomov.HeaderText = "tipomov"
        Me.tipomov.Name = "tipomov"
        Me.tipomov.Visible = False
        '
        'EntidadFinanciera
        '
        Me.EntidadFinanciera.DataPropertyName = "EntidadFinanciera"
        Me.EntidadFinanciera.HeaderText = "Entidad Financiera"
        Me.EntidadFinanciera.Name = "EntidadFinanciera"
        '
        'txttipodoc
        '
        Me.txttipodoc.Location = New System.Drawing.Point(16, 68)
        Me.txttipodoc.Margin = New System.Windows.Forms.Padding(4)
        Me.txttipodoc.MaxLength = 120
        Me.txttipodoc.Name = "txttipodoc"
        Me.txttipodoc.ReadOnly = True
        Me.txttipodoc.Size = New System.Drawing.Size(321, 22)
        Me.txttipodoc.TabIndex = 728
        '
        'ButtonAyudaFichas
        '
        Me.ButtonAyudaFichas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFichas.Location = New System.Drawing.Point(345, 68)
        Me.ButtonAyudaFichas.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonAyudaFichas.Name = "ButtonAyudaFichas"
        Me.ButtonAyudaFichas.Size = New System.Drawing.Size(24, 23)
        Me.ButtonAyudaFichas.TabIndex = 729
        Me.ButtonAyudaFichas.Text = "?"
        Me.ButtonAyudaFichas.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 47)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 17)
        Me.Label16.TabIndex = 698
        Me.Label16.Text = "Forma Pago"
        '
        'txtIdDetFinanciamiento
        '
        Me.txtIdDetFinanciamiento.Enabled = False
        Me.txtIdDetFinanciamiento.Location = New System.Drawing.Point(1172, 263)
        Me.txtIdDetFinanciamiento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIdDetFinanciamiento.MaxLength = 20
        Me.txtIdDetFinanciamiento.Name = "txtIdDetFinanciamiento"
        Me.txtIdDetFinanciamiento.ReadOnly = True
        Me.txtIdDetFinanciamiento.Size = New System.Drawing.Size(51, 22)
        Me.txtIdDetFinanciamiento.TabIndex = 696
        Me.txtIdDetFinanciamiento.Visible = False
        '
        'ButtonDetalleTesoeria
        '
        Me.ButtonDetalleTesoeria.Location = New System.Drawing.Point(1170, 129)
        Me.ButtonDetalleTesoeria.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonDetalleTesoeria.Name = "ButtonDetalleTesoeria"
        Me.ButtonDetalleTesoeria.Size = New System.Drawing.Size(167, 28)
        Me.ButtonDetalleTesoeria.TabIndex = 737
        Me.ButtonDetalleTesoeria.Text = "Tesoreria"
        Me.ButtonDetalleTesoeria.UseVisualStyleBackColor = True
        '
        'totalUF
        '
        Me.totalUF.Location = New System.Drawing.Point(542, 22)
        Me.totalUF.Margin = New System.Windows.Forms.Padding(4)
        Me.totalUF.Name = "totalUF"
        Me.totalUF.Size = New System.Drawing.Size(155, 22)
        Me.totalUF.TabIndex = 727
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(539, 1)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 17)
        Me.Label12.TabIndex = 694
        Me.Label12.Text = "Total"
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(377, 22)
        Me.DTPFecha.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(128, 22)
        Me.DTPFecha.TabIndex = 726
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(379, 2)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 17)
        Me.Label11.TabIndex = 691
        Me.Label11.Text = "Fecha  Vcto."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 1)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 17)
        Me.Label8.TabIndex = 690
        Me.Label8.Text = "Tipo Financiamiento"
        '
        'lblaviso
        '
        Me.lblaviso.AutoSize = True
        Me.lblaviso.Location = New System.Drawing.Point(1180, 21)
        Me.lblaviso.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblaviso.Name = "lblaviso"
        Me.lblaviso.Size = New System.Drawing.Size(59, 17)
        Me.lblaviso.TabIndex = 710
        Me.lblaviso.Text = "Label13"
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdTesoreria, Me.Cliente, Me.Empresa, Me.NroAdmin, Me.Fecha, Me.Origen, Me.IdPer, Me.Rut, Me.CodProy, Me.Nombre1, Me.NombreFinanciamiento, Me.IdFinanciamiento1, Me.IdDetFinanciamiento1, Me.FPTipoDoc, Me.FPNumeroDoc, Me.FPMontoDoc, Me.FPBancoDoc, Me.Paridad, Me.Valor1, Me.ValorFi, Me.ValorMoneda, Me.IdAdmin, Me.FechaVcto1, Me.FormaPago1, Me.ValorPagado1})
        Me.DGVBuscar.Location = New System.Drawing.Point(8, 21)
        Me.DGVBuscar.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVBuscar.MultiSelect = False
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 15
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVBuscar.Size = New System.Drawing.Size(1153, 206)
        Me.DGVBuscar.TabIndex = 688
        '
        'IdTesoreria
        '
        Me.IdTesoreria.DataPropertyName = "IdTesoreria"
        Me.IdTesoreria.HeaderText = "IdTesoreria"
        Me.IdTesoreria.Name = "IdTesoreria"
        Me.IdTesoreria.ReadOnly = True
        Me.IdTesoreria.Visible = False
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
        'NroAdmin
        '
        Me.NroAdmin.DataPropertyName = "NroAdmin"
        Me.NroAdmin.HeaderText = "N°Admin"
        Me.NroAdmin.Name = "NroAdmin"
        Me.NroAdmin.ReadOnly = True
        Me.NroAdmin.Width = 55
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 80
        '
        'Origen
        '
        Me.Origen.DataPropertyName = "Origen"
        Me.Origen.HeaderText = "Origen"
        Me.Origen.Name = "Origen"
        Me.Origen.ReadOnly = True
        Me.Origen.Visible = False
        Me.Origen.Width = 70
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        '
        'CodProy
        '
        Me.CodProy.DataPropertyName = "CodProy"
        Me.CodProy.HeaderText = "CodProy"
        Me.CodProy.Name = "CodProy"
        Me.CodProy.ReadOnly = True
        Me.CodProy.Visible = False
        '
        'Nombre1
        '
        Me.Nombre1.DataPropertyName = "Nombre"
        Me.Nombre1.HeaderText = "Nombre"
        Me.Nombre1.Name = "Nombre1"
        Me.Nombre1.ReadOnly = True
        Me.Nombre1.Visible = False
        Me.Nombre1.Width = 200
        '
        'NombreFinanciamiento
        '
        Me.NombreFinanciamiento.DataPropertyName = "NombreFinanciamiento"
        Me.NombreFinanciamiento.HeaderText = "Concepto"
        Me.NombreFinanciamiento.Name = "NombreFinanciamiento"
        Me.NombreFinanciamiento.ReadOnly = True
        Me.NombreFinanciamiento.Width = 120
        '
        'IdFinanciamiento1
        '
        Me.IdFinanciamiento1.DataPropertyName = "IdFinanciamiento"
        Me.IdFinanciamiento1.HeaderText = "IdFinanciamiento"
        Me.IdFinanciamiento1.Name = "IdFinanciamiento1"
        Me.IdFinanciamiento1.ReadOnly = True
        Me.IdFinanciamiento1.Visible = False
        '
        'IdDetFinanciamiento1
        '
        Me.IdDetFinanciamiento1.DataPropertyName = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento1.HeaderText = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento1.Name = "IdDetFinanciamiento1"
        Me.IdDetFinanciamiento1.ReadOnly = True
        Me.IdDetFinanciamiento1.Visible = False
        '
        'FPTipoDoc
        '
        Me.FPTipoDoc.DataPropertyName = "FPTipoDoc"
        Me.FPTipoDoc.HeaderText = "Tipo Doc."
        Me.FPTipoDoc.Name = "FPTipoDoc"
        Me.FPTipoDoc.ReadOnly = True
        '
        'FPNumeroDoc
        '
        Me.FPNumeroDoc.DataPropertyName = "FPNumeroDoc"
        Me.FPNumeroDoc.HeaderText = "N° Doc."
        Me.FPNumeroDoc.Name = "FPNumeroDoc"
        Me.FPNumeroDoc.ReadOnly = True
        Me.FPNumeroDoc.Width = 90
        '
        'FPMontoDoc
        '
        Me.FPMontoDoc.DataPropertyName = "FPMontoDoc"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = "0"
        Me.FPMontoDoc.DefaultCellStyle = DataGridViewCellStyle4
        Me.FPMontoDoc.HeaderText = "Monto $"
        Me.FPMontoDoc.Name = "FPMontoDoc"
        Me.FPMontoDoc.ReadOnly = True
        '
        'FPBancoDoc
        '
        Me.FPBancoDoc.DataPropertyName = "FPBancoDoc"
        Me.FPBancoDoc.HeaderText = "FPBancoDoc"
        Me.FPBancoDoc.Name = "FPBancoDoc"
        Me.FPBancoDoc.ReadOnly = True
        Me.FPBancoDoc.Visible = False
        '
        'Paridad
        '
        Me.Paridad.DataPropertyName = "Paridad"
        DataGridViewCellStyle5.Format = "N2"
        Me.Paridad.DefaultCellStyle = DataGridViewCellStyle5
        Me.Paridad.HeaderText = "Paridad"
        Me.Paridad.Name = "Paridad"
        Me.Paridad.ReadOnly = True
        '
        'Valor1
        '
        Me.Valor1.DataPropertyName = "Valor"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Valor1.DefaultCellStyle = DataGridViewCellStyle6
        Me.Valor1.HeaderText = "Monto (UF)"
        Me.Valor1.Name = "Valor1"
        Me.Valor1.ReadOnly = True
        '
        'ValorFi
        '
        Me.ValorFi.DataPropertyName = "ValorFi"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.ValorFi.DefaultCellStyle = DataGridViewCellStyle7
        Me.ValorFi.HeaderText = "Valor Total"
        Me.ValorFi.Name = "ValorFi"
        Me.ValorFi.ReadOnly = True
        Me.ValorFi.Visible = False
        '
        'ValorMoneda
        '
        Me.ValorMoneda.DataPropertyName = "ValorMoneda"
        Me.ValorMoneda.HeaderText = "ValorMoneda"
        Me.ValorMoneda.Name = "ValorMoneda"
        Me.ValorMoneda.ReadOnly = True
        Me.ValorMoneda.Visible = False
        '
        'IdAdmin
        '
        Me.IdAdmin.DataPropertyName = "IdAdmin"
        Me.IdAdmin.HeaderText = "IdAdmin"
        Me.IdAdmin.Name = "IdAdmin"
        Me.IdAdmin.ReadOnly = True
        Me.IdAdmin.Visible = False
        '
        'FechaVcto1
        '
        Me.FechaVcto1.DataPropertyName = "FechaVcto"
        Me.FechaVcto1.HeaderText = "FechaVcto"
        Me.FechaVcto1.Name = "FechaVcto1"
        Me.FechaVcto1.ReadOnly = True
        Me.FechaVcto1.Visible = False
        '
        'FormaPago1
        '
        Me.FormaPago1.DataPropertyName = "FormaPago"
        Me.FormaPago1.HeaderText = "FormaPago"
        Me.FormaPago1.Name = "FormaPago1"
        Me.FormaPago1.ReadOnly = True
        Me.FormaPago1.Visible = False
        '
        'ValorPagado1
        '
        Me.ValorPagado1.DataPropertyName = "ValorPagado"
        Me.ValorPagado1.HeaderText = "ValorPagado"
        Me.ValorPagado1.Name = "ValorPagado1"
        Me.ValorPagado1.ReadOnly = True
        Me.ValorPagado1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btmEliminar)
        Me.Panel1.Controls.Add(Me.ButtonVerTodos)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.ButtonEditar2)
        Me.Panel1.Controls.Add(Me.DGVBuscar)
        Me.Panel1.Controls.Add(Me.lblaviso)
        Me.Panel1.Location = New System.Drawing.Point(1344, 526)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1355, 242)
        Me.Panel1.TabIndex = 689
        Me.Panel1.Visible = False
        '
        'btmEliminar
        '
        Me.btmEliminar.Location = New System.Drawing.Point(1195, 96)
        Me.btmEliminar.Margin = New System.Windows.Forms.Padding(4)
        Me.btmEliminar.Name = "btmEliminar"
        Me.btmEliminar.Size = New System.Drawing.Size(111, 28)
        Me.btmEliminar.TabIndex = 693
        Me.btmEliminar.Text = "Eliminar"
        Me.btmEliminar.UseVisualStyleBackColor = True
        '
        'ButtonVerTodos
        '
        Me.ButtonVerTodos.Location = New System.Drawing.Point(1193, 128)
        Me.ButtonVerTodos.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonVerTodos.Name = "ButtonVerTodos"
        Me.ButtonVerTodos.Size = New System.Drawing.Size(111, 28)
        Me.ButtonVerTodos.TabIndex = 692
        Me.ButtonVerTodos.Text = "Ver Todos"
        Me.ButtonVerTodos.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(24, 1)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 17)
        Me.Label18.TabIndex = 691
        Me.Label18.Text = "Detalle de Pagos"
        '
        'ButtonEditar2
        '
        Me.ButtonEditar2.Location = New System.Drawing.Point(1195, 63)
        Me.ButtonEditar2.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEditar2.Name = "ButtonEditar2"
        Me.ButtonEditar2.Size = New System.Drawing.Size(111, 28)
        Me.ButtonEditar2.TabIndex = 689
        Me.ButtonEditar2.Text = "Editar"
        Me.ButtonEditar2.UseVisualStyleBackColor = True
        '
        'TxtIdTesoreria
        '
        Me.TxtIdTesoreria.Enabled = False
        Me.TxtIdTesoreria.Location = New System.Drawing.Point(616, 52)
        Me.TxtIdTesoreria.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtIdTesoreria.MaxLength = 20
        Me.TxtIdTesoreria.Name = "TxtIdTesoreria"
        Me.TxtIdTesoreria.ReadOnly = True
        Me.TxtIdTesoreria.Size = New System.Drawing.Size(51, 22)
        Me.TxtIdTesoreria.TabIndex = 690
        Me.TxtIdTesoreria.Visible = False
        '
        'txtCodProy
        '
        Me.txtCodProy.Enabled = False
        Me.txtCodProy.Location = New System.Drawing.Point(532, 52)
        Me.txtCodProy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodProy.MaxLength = 20
        Me.txtCodProy.Name = "txtCodProy"
        Me.txtCodProy.ReadOnly = True
        Me.txtCodProy.Size = New System.Drawing.Size(51, 22)
        Me.txtCodProy.TabIndex = 691
        Me.txtCodProy.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 768)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1375, 38)
        Me.PictureBox4.TabIndex = 635
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 58)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1375, 36)
        Me.PictureBox3.TabIndex = 634
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1375, 58)
        Me.PictureBox2.TabIndex = 633
        Me.PictureBox2.TabStop = False
        '
        'FormVIFinanciamientoE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1375, 806)
        Me.Controls.Add(Me.txtCodProy)
        Me.Controls.Add(Me.TxtIdTesoreria)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelDetalle)
        Me.Controls.Add(Me.TxtNroFinanciamiento)
        Me.Controls.Add(Me.TxtIdFinanciamiento)
        Me.Controls.Add(Me.TxtIdAdmin)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.TxtIdContacto)
        Me.Controls.Add(Me.TxtIdDocumento)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormVIFinanciamientoE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Financiamiento"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.PanelDetalle.ResumeLayout(False)
        Me.PanelDetalle.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanelGenerarCuotas.ResumeLayout(False)
        Me.PanelGenerarCuotas.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
