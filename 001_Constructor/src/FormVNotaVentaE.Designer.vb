Partial Class FormVNotaVentaE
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyleA As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnverhisoco = New System.Windows.Forms.Button()
        Me.ButtonCuadro = New System.Windows.Forms.Button()
        Me.ButtonCuadroComparativo = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonRecRecibidos = New System.Windows.Forms.Button()
        Me.ButtonTerminar = New System.Windows.Forms.Button()
        Me.ButtonRecTerminar = New System.Windows.Forms.Button()
        Me.ButtonDuplicar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.ButtonAprobado = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.TxtEstadoOC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btncorreowpay = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtcorreocontacto = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboTipoOC = New System.Windows.Forms.ComboBox()
        Me.PanelTotales = New System.Windows.Forms.Panel()
        Me.TxtTituloIva = New System.Windows.Forms.TextBox()
        Me.TxtNotasOC = New System.Windows.Forms.RichTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtIva = New System.Windows.Forms.TextBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.TxtExento = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtSuma = New System.Windows.Forms.TextBox()
        Me.ButtonLlenarPptoMult = New System.Windows.Forms.Button()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.PanelRecursos = New System.Windows.Forms.Panel()
        Me.ButtonDesdeInv = New System.Windows.Forms.Button()
        Me.ButtonDesdeRec = New System.Windows.Forms.Button()
        Me.btnduplicarln = New System.Windows.Forms.Button()
        Me.ButtonRecBorrar = New System.Windows.Forms.Button()
        Me.ButtonRecEditar = New System.Windows.Forms.Button()
        Me.ButtonRecNueva = New System.Windows.Forms.Button()
        Me.ButtonLlenarSCMult = New System.Windows.Forms.Button()
        Me.ButtonLlenarSRMult = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pnFechaVence = New System.Windows.Forms.Panel()
        Me.DTPFechaVence = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtSolicita = New System.Windows.Forms.TextBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.lblRut = New System.Windows.Forms.Label()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtNombreSucursal = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaSuc = New System.Windows.Forms.Button()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.TxtAtencion = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaAtencion = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtIdAtencion = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnNotaVenta = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtFormaPago = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaFormaPago = New System.Windows.Forms.Button()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.PnCambio = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.TxtMoneda = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button()
        Me.pnTipoNV = New System.Windows.Forms.Panel()
        Me.lblTipoNV = New System.Windows.Forms.Label()
        Me.ComboTipoNV = New System.Windows.Forms.ComboBox()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.pnNroOC = New System.Windows.Forms.Panel()
        Me.lblOC = New System.Windows.Forms.Label()
        Me.txtNroOC = New System.Windows.Forms.TextBox()
        Me.PnCCostos = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCentroCosto = New System.Windows.Forms.TextBox()
        Me.pnNombreDD = New System.Windows.Forms.Panel()
        Me.ButtonAyudaDP = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtNombreDD = New System.Windows.Forms.TextBox()
        Me.txtNumDD = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtObra = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtNroOCObra = New System.Windows.Forms.TextBox()
        Me.pnpagowp = New System.Windows.Forms.Panel()
        Me.pnflete = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtcabfleteunit = New System.Windows.Forms.TextBox()
        Me.pnmedioinf = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtMedioInf = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PnCostoEsperado = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCostoEsperado = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.PnModo = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboModoOC = New System.Windows.Forms.ComboBox()
        Me.TxtIdOCabeza = New System.Windows.Forms.TextBox()
        Me.TxtSucursal = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonContrato = New System.Windows.Forms.Button()
        Me.ButtonActCompra = New System.Windows.Forms.Button()
        Me.PanelIncremeto = New System.Windows.Forms.Panel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtLineas = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtIncremento = New System.Windows.Forms.TextBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.BotonAceptarIncremento = New System.Windows.Forms.Button()
        Me.pnContrato = New System.Windows.Forms.Panel()
        Me.btnEliminarSel = New System.Windows.Forms.Button()
        Me.txtProvidenciaDD = New System.Windows.Forms.TextBox()
        Me.txtComunaDD = New System.Windows.Forms.TextBox()
        Me.ButtonDSel = New System.Windows.Forms.Button()
        Me.ButtonSel = New System.Windows.Forms.Button()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.IdODetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Habitacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hasta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ffacturacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FleteUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorFlete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModoOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroSRObra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaldoCant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btndesdecotiza = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.PanelTotales.SuspendLayout()
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnFechaVence.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.pnNotaVenta.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.PnCambio.SuspendLayout()
        Me.pnTipoNV.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.pnNroOC.SuspendLayout()
        Me.PnCCostos.SuspendLayout()
        Me.pnNombreDD.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnpagowp.SuspendLayout()
        Me.pnflete.SuspendLayout()
        Me.pnmedioinf.SuspendLayout()
        Me.PnCostoEsperado.SuspendLayout()
        Me.PnModo.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIncremeto.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnContrato.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnverhisoco
        '
        Me.btnverhisoco.Location = New System.Drawing.Point(763, 631)
        Me.btnverhisoco.Name = "btnverhisoco"
        Me.btnverhisoco.Size = New System.Drawing.Size(103, 21)
        Me.btnverhisoco.TabIndex = 433
        Me.btnverhisoco.Text = "Ver Historial"
        Me.btnverhisoco.UseVisualStyleBackColor = True
        Me.btnverhisoco.Visible = False
        '
        'ButtonCuadro
        '
        Me.ButtonCuadro.Location = New System.Drawing.Point(435, 54)
        Me.ButtonCuadro.Name = "ButtonCuadro"
        Me.ButtonCuadro.Size = New System.Drawing.Size(86, 20)
        Me.ButtonCuadro.TabIndex = 432
        Me.ButtonCuadro.Text = "Compara Pto."
        Me.ButtonCuadro.UseVisualStyleBackColor = True
        Me.ButtonCuadro.Visible = False
        '
        'ButtonCuadroComparativo
        '
        Me.ButtonCuadroComparativo.Location = New System.Drawing.Point(789, 634)
        Me.ButtonCuadroComparativo.Name = "ButtonCuadroComparativo"
        Me.ButtonCuadroComparativo.Size = New System.Drawing.Size(103, 21)
        Me.ButtonCuadroComparativo.TabIndex = 431
        Me.ButtonCuadroComparativo.Text = "Cuadro Compara."
        Me.ButtonCuadroComparativo.UseVisualStyleBackColor = True
        Me.ButtonCuadroComparativo.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1103, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 430
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonRecRecibidos
        '
        Me.ButtonRecRecibidos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRecRecibidos.Location = New System.Drawing.Point(1249, 523)
        Me.ButtonRecRecibidos.Name = "ButtonRecRecibidos"
        Me.ButtonRecRecibidos.Size = New System.Drawing.Size(103, 21)
        Me.ButtonRecRecibidos.TabIndex = 429
        Me.ButtonRecRecibidos.Text = "Detalle Facturado"
        Me.ButtonRecRecibidos.UseVisualStyleBackColor = True
        '
        'ButtonTerminar
        '
        Me.ButtonTerminar.Location = New System.Drawing.Point(527, 54)
        Me.ButtonTerminar.Name = "ButtonTerminar"
        Me.ButtonTerminar.Size = New System.Drawing.Size(76, 20)
        Me.ButtonTerminar.TabIndex = 428
        Me.ButtonTerminar.Text = "Terminar"
        Me.ButtonTerminar.UseVisualStyleBackColor = True
        '
        'ButtonRecTerminar
        '
        Me.ButtonRecTerminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRecTerminar.Location = New System.Drawing.Point(1249, 496)
        Me.ButtonRecTerminar.Name = "ButtonRecTerminar"
        Me.ButtonRecTerminar.Size = New System.Drawing.Size(103, 21)
        Me.ButtonRecTerminar.TabIndex = 427
        Me.ButtonRecTerminar.Text = "Dar Terminada"
        Me.ButtonRecTerminar.UseVisualStyleBackColor = True
        Me.ButtonRecTerminar.Visible = False
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(776, 54)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 426
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.TxtEstadoOC)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(1177, 81)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(193, 216)
        Me.Panel1.TabIndex = 425
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(167, 16)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 134
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(167, 45)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 133
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(77, 45)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 132
        '
        'TxtEstadoOC
        '
        Me.TxtEstadoOC.Location = New System.Drawing.Point(77, 16)
        Me.TxtEstadoOC.Name = "TxtEstadoOC"
        Me.TxtEstadoOC.ReadOnly = True
        Me.TxtEstadoOC.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoOC.TabIndex = 130
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        '
        'btncorreowpay
        '
        Me.btncorreowpay.Location = New System.Drawing.Point(236, 3)
        Me.btncorreowpay.Name = "btncorreowpay"
        Me.btncorreowpay.Size = New System.Drawing.Size(81, 24)
        Me.btncorreowpay.TabIndex = 434
        Me.btncorreowpay.Text = "Enviar Pago"
        Me.btncorreowpay.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(21, 5)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 619
        Me.Label25.Text = "Correo "
        '
        'txtcorreocontacto
        '
        Me.txtcorreocontacto.Location = New System.Drawing.Point(94, 5)
        Me.txtcorreocontacto.MaxLength = 30
        Me.txtcorreocontacto.Name = "txtcorreocontacto"
        Me.txtcorreocontacto.Size = New System.Drawing.Size(132, 20)
        Me.txtcorreocontacto.TabIndex = 618
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 13)
        Me.Label24.TabIndex = 151
        Me.Label24.Text = "Tipo NV"
        Me.Label24.Visible = False
        '
        'ComboTipoOC
        '
        Me.ComboTipoOC.FormattingEnabled = True
        Me.ComboTipoOC.Location = New System.Drawing.Point(104, 6)
        Me.ComboTipoOC.Name = "ComboTipoOC"
        Me.ComboTipoOC.Size = New System.Drawing.Size(85, 21)
        Me.ComboTipoOC.TabIndex = 7
        Me.ComboTipoOC.Visible = False
        '
        'PanelTotales
        '
        Me.PanelTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelTotales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTotales.Controls.Add(Me.TxtTituloIva)
        Me.PanelTotales.Controls.Add(Me.TxtNotasOC)
        Me.PanelTotales.Controls.Add(Me.Label13)
        Me.PanelTotales.Controls.Add(Me.Label20)
        Me.PanelTotales.Controls.Add(Me.Label17)
        Me.PanelTotales.Controls.Add(Me.Label11)
        Me.PanelTotales.Controls.Add(Me.TxtIva)
        Me.PanelTotales.Controls.Add(Me.TxtTotal)
        Me.PanelTotales.Controls.Add(Me.TxtNeto)
        Me.PanelTotales.Controls.Add(Me.TxtExento)
        Me.PanelTotales.Controls.Add(Me.Label10)
        Me.PanelTotales.Controls.Add(Me.TxtSuma)
        Me.PanelTotales.Location = New System.Drawing.Point(3, 656)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(1011, 55)
        Me.PanelTotales.TabIndex = 424
        '
        'TxtTituloIva
        '
        Me.TxtTituloIva.Location = New System.Drawing.Point(771, 5)
        Me.TxtTituloIva.MaxLength = 15
        Me.TxtTituloIva.Name = "TxtTituloIva"
        Me.TxtTituloIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtTituloIva.TabIndex = 152
        '
        'TxtNotasOC
        '
        Me.TxtNotasOC.Location = New System.Drawing.Point(39, 8)
        Me.TxtNotasOC.Name = "TxtNotasOC"
        Me.TxtNotasOC.Size = New System.Drawing.Size(448, 44)
        Me.TxtNotasOC.TabIndex = 151
        Me.TxtNotasOC.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 150
        Me.Label13.Text = "Notas"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(861, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Total"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(586, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Neto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(677, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Exento"
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(771, 28)
        Me.TxtIva.MaxLength = 15
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtIva.TabIndex = 13
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(864, 28)
        Me.TxtTotal.MaxLength = 15
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotal.TabIndex = 36
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(589, 28)
        Me.TxtNeto.MaxLength = 15
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNeto.TabIndex = 34
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtExento
        '
        Me.TxtExento.Location = New System.Drawing.Point(680, 28)
        Me.TxtExento.MaxLength = 15
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.ReadOnly = True
        Me.TxtExento.Size = New System.Drawing.Size(85, 20)
        Me.TxtExento.TabIndex = 33
        Me.TxtExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(496, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Suma"
        '
        'TxtSuma
        '
        Me.TxtSuma.Location = New System.Drawing.Point(498, 29)
        Me.TxtSuma.MaxLength = 15
        Me.TxtSuma.Name = "TxtSuma"
        Me.TxtSuma.ReadOnly = True
        Me.TxtSuma.Size = New System.Drawing.Size(85, 20)
        Me.TxtSuma.TabIndex = 1
        Me.TxtSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLlenarPptoMult
        '
        Me.ButtonLlenarPptoMult.Location = New System.Drawing.Point(655, 634)
        Me.ButtonLlenarPptoMult.Name = "ButtonLlenarPptoMult"
        Me.ButtonLlenarPptoMult.Size = New System.Drawing.Size(102, 23)
        Me.ButtonLlenarPptoMult.TabIndex = 14
        Me.ButtonLlenarPptoMult.Text = "Selec.Mult.Ppto."
        Me.ButtonLlenarPptoMult.UseVisualStyleBackColor = True
        Me.ButtonLlenarPptoMult.Visible = False
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(991, 54)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 410
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(336, 54)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 416
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(266, 55)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 415
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelRecursos
        '
        Me.PanelRecursos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonDesdeInv)
        Me.PanelRecursos.Controls.Add(Me.ButtonDesdeRec)
        Me.PanelRecursos.Controls.Add(Me.btnduplicarln)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1243, 303)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(115, 187)
        Me.PanelRecursos.TabIndex = 423
        '
        'ButtonDesdeInv
        '
        Me.ButtonDesdeInv.Location = New System.Drawing.Point(7, 66)
        Me.ButtonDesdeInv.Name = "ButtonDesdeInv"
        Me.ButtonDesdeInv.Size = New System.Drawing.Size(102, 29)
        Me.ButtonDesdeInv.TabIndex = 432
        Me.ButtonDesdeInv.Text = "Desde Inventario"
        Me.ButtonDesdeInv.UseVisualStyleBackColor = True
        '
        'ButtonDesdeRec
        '
        Me.ButtonDesdeRec.Location = New System.Drawing.Point(6, 31)
        Me.ButtonDesdeRec.Name = "ButtonDesdeRec"
        Me.ButtonDesdeRec.Size = New System.Drawing.Size(102, 29)
        Me.ButtonDesdeRec.TabIndex = 431
        Me.ButtonDesdeRec.Text = "Desde Recursos"
        Me.ButtonDesdeRec.UseVisualStyleBackColor = True
        '
        'btnduplicarln
        '
        Me.btnduplicarln.Location = New System.Drawing.Point(7, 148)
        Me.btnduplicarln.Name = "btnduplicarln"
        Me.btnduplicarln.Size = New System.Drawing.Size(101, 20)
        Me.btnduplicarln.TabIndex = 430
        Me.btnduplicarln.Text = "Duplicar Linea"
        Me.btnduplicarln.UseVisualStyleBackColor = True
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(7, 125)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(101, 20)
        Me.ButtonRecBorrar.TabIndex = 10
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(7, 102)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(101, 20)
        Me.ButtonRecEditar.TabIndex = 9
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(6, 7)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(102, 20)
        Me.ButtonRecNueva.TabIndex = 8
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        Me.ButtonRecNueva.Visible = False
        '
        'ButtonLlenarSCMult
        '
        Me.ButtonLlenarSCMult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonLlenarSCMult.Location = New System.Drawing.Point(1248, 684)
        Me.ButtonLlenarSCMult.Name = "ButtonLlenarSCMult"
        Me.ButtonLlenarSCMult.Size = New System.Drawing.Size(103, 22)
        Me.ButtonLlenarSCMult.TabIndex = 16
        Me.ButtonLlenarSCMult.Text = "Selec.Mult.SC."
        Me.ButtonLlenarSCMult.UseVisualStyleBackColor = True
        Me.ButtonLlenarSCMult.Visible = False
        '
        'ButtonLlenarSRMult
        '
        Me.ButtonLlenarSRMult.Location = New System.Drawing.Point(722, 634)
        Me.ButtonLlenarSRMult.Name = "ButtonLlenarSRMult"
        Me.ButtonLlenarSRMult.Size = New System.Drawing.Size(102, 23)
        Me.ButtonLlenarSRMult.TabIndex = 15
        Me.ButtonLlenarSRMult.Text = "Selec.Mult.SR."
        Me.ButtonLlenarSRMult.UseVisualStyleBackColor = True
        Me.ButtonLlenarSRMult.Visible = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Location = New System.Drawing.Point(1, 80)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1231, 217)
        Me.PanelCabeza.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(9, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1173, 184)
        Me.FlowLayoutPanel1.TabIndex = 632
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel6)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel20)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel24)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel25)
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel28)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(352, 180)
        Me.FlowLayoutPanel4.TabIndex = 634
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.pnFechaVence)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.DTPFEmision)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(350, 30)
        Me.Panel4.TabIndex = 17
        '
        'pnFechaVence
        '
        Me.pnFechaVence.Controls.Add(Me.DTPFechaVence)
        Me.pnFechaVence.Controls.Add(Me.Label3)
        Me.pnFechaVence.Location = New System.Drawing.Point(173, 4)
        Me.pnFechaVence.Name = "pnFechaVence"
        Me.pnFechaVence.Size = New System.Drawing.Size(153, 26)
        Me.pnFechaVence.TabIndex = 621
        '
        'DTPFechaVence
        '
        Me.DTPFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVence.Location = New System.Drawing.Point(56, 5)
        Me.DTPFechaVence.Name = "DTPFechaVence"
        Me.DTPFechaVence.Size = New System.Drawing.Size(91, 20)
        Me.DTPFechaVence.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "F.Vence"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "F.Emision"
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(76, 10)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(91, 20)
        Me.DTPFEmision.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.TxtSolicita)
        Me.Panel6.Location = New System.Drawing.Point(0, 30)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(350, 30)
        Me.Panel6.TabIndex = 18
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Solicita"
        '
        'TxtSolicita
        '
        Me.TxtSolicita.Location = New System.Drawing.Point(76, 7)
        Me.TxtSolicita.Name = "TxtSolicita"
        Me.TxtSolicita.Size = New System.Drawing.Size(242, 20)
        Me.TxtSolicita.TabIndex = 3
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.lblRut)
        Me.Panel20.Controls.Add(Me.TxtRut)
        Me.Panel20.Controls.Add(Me.ButtonAyudaPersona)
        Me.Panel20.Controls.Add(Me.TxtIdPer)
        Me.Panel20.Location = New System.Drawing.Point(0, 60)
        Me.Panel20.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(350, 30)
        Me.Panel20.TabIndex = 19
        '
        'lblRut
        '
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(10, 10)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(24, 13)
        Me.lblRut.TabIndex = 130
        Me.lblRut.Text = "Rut"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(76, 7)
        Me.TxtRut.MaxLength = 15
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(242, 20)
        Me.TxtRut.TabIndex = 4
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(324, 7)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 5
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(76, 7)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer.TabIndex = 131
        Me.TxtIdPer.Visible = False
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.TxtNombre)
        Me.Panel24.Controls.Add(Me.Label7)
        Me.Panel24.Location = New System.Drawing.Point(0, 90)
        Me.Panel24.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(350, 30)
        Me.Panel24.TabIndex = 20
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(76, 7)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(242, 20)
        Me.TxtNombre.TabIndex = 132
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "Nombre"
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.Label9)
        Me.Panel25.Controls.Add(Me.TxtNombreSucursal)
        Me.Panel25.Controls.Add(Me.ButtonAyudaSuc)
        Me.Panel25.Location = New System.Drawing.Point(0, 120)
        Me.Panel25.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(350, 30)
        Me.Panel25.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 140
        Me.Label9.Text = "Direccion"
        '
        'TxtNombreSucursal
        '
        Me.TxtNombreSucursal.Location = New System.Drawing.Point(76, 7)
        Me.TxtNombreSucursal.MaxLength = 100
        Me.TxtNombreSucursal.Name = "TxtNombreSucursal"
        Me.TxtNombreSucursal.ReadOnly = True
        Me.TxtNombreSucursal.Size = New System.Drawing.Size(242, 20)
        Me.TxtNombreSucursal.TabIndex = 139
        '
        'ButtonAyudaSuc
        '
        Me.ButtonAyudaSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaSuc.Location = New System.Drawing.Point(324, 8)
        Me.ButtonAyudaSuc.Name = "ButtonAyudaSuc"
        Me.ButtonAyudaSuc.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaSuc.TabIndex = 613
        Me.ButtonAyudaSuc.Text = "?"
        Me.ButtonAyudaSuc.UseVisualStyleBackColor = True
        '
        'Panel28
        '
        Me.Panel28.Controls.Add(Me.TxtAtencion)
        Me.Panel28.Controls.Add(Me.ButtonAyudaAtencion)
        Me.Panel28.Controls.Add(Me.Label8)
        Me.Panel28.Controls.Add(Me.TxtIdAtencion)
        Me.Panel28.Location = New System.Drawing.Point(0, 150)
        Me.Panel28.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(350, 30)
        Me.Panel28.TabIndex = 15
        '
        'TxtAtencion
        '
        Me.TxtAtencion.Location = New System.Drawing.Point(76, 7)
        Me.TxtAtencion.Name = "TxtAtencion"
        Me.TxtAtencion.ReadOnly = True
        Me.TxtAtencion.Size = New System.Drawing.Size(242, 20)
        Me.TxtAtencion.TabIndex = 137
        '
        'ButtonAyudaAtencion
        '
        Me.ButtonAyudaAtencion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAtencion.Location = New System.Drawing.Point(324, 8)
        Me.ButtonAyudaAtencion.Name = "ButtonAyudaAtencion"
        Me.ButtonAyudaAtencion.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAtencion.TabIndex = 6
        Me.ButtonAyudaAtencion.Text = "?"
        Me.ButtonAyudaAtencion.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "Atencion"
        '
        'TxtIdAtencion
        '
        Me.TxtIdAtencion.Location = New System.Drawing.Point(76, 4)
        Me.TxtIdAtencion.Name = "TxtIdAtencion"
        Me.TxtIdAtencion.ReadOnly = True
        Me.TxtIdAtencion.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAtencion.TabIndex = 135
        Me.TxtIdAtencion.Visible = False
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.pnNotaVenta)
        Me.FlowLayoutPanel3.Controls.Add(Me.Panel19)
        Me.FlowLayoutPanel3.Controls.Add(Me.Panel21)
        Me.FlowLayoutPanel3.Controls.Add(Me.pnTipoNV)
        Me.FlowLayoutPanel3.Controls.Add(Me.Panel23)
        Me.FlowLayoutPanel3.Controls.Add(Me.pnNombreDD)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(352, 0)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(468, 180)
        Me.FlowLayoutPanel3.TabIndex = 633
        '
        'pnNotaVenta
        '
        Me.pnNotaVenta.Controls.Add(Me.Label24)
        Me.pnNotaVenta.Controls.Add(Me.ComboTipoOC)
        Me.pnNotaVenta.Location = New System.Drawing.Point(0, 0)
        Me.pnNotaVenta.Margin = New System.Windows.Forms.Padding(0)
        Me.pnNotaVenta.Name = "pnNotaVenta"
        Me.pnNotaVenta.Size = New System.Drawing.Size(466, 30)
        Me.pnNotaVenta.TabIndex = 17
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.Label21)
        Me.Panel19.Controls.Add(Me.TxtFormaPago)
        Me.Panel19.Controls.Add(Me.ButtonAyudaFormaPago)
        Me.Panel19.Location = New System.Drawing.Point(0, 30)
        Me.Panel19.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(466, 30)
        Me.Panel19.TabIndex = 18
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 13)
        Me.Label21.TabIndex = 142
        Me.Label21.Text = "Forma de Pago"
        '
        'TxtFormaPago
        '
        Me.TxtFormaPago.Location = New System.Drawing.Point(102, 5)
        Me.TxtFormaPago.MaxLength = 40
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.ReadOnly = True
        Me.TxtFormaPago.Size = New System.Drawing.Size(321, 20)
        Me.TxtFormaPago.TabIndex = 143
        '
        'ButtonAyudaFormaPago
        '
        Me.ButtonAyudaFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFormaPago.Location = New System.Drawing.Point(429, 3)
        Me.ButtonAyudaFormaPago.Name = "ButtonAyudaFormaPago"
        Me.ButtonAyudaFormaPago.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaFormaPago.TabIndex = 9
        Me.ButtonAyudaFormaPago.Text = "?"
        Me.ButtonAyudaFormaPago.UseVisualStyleBackColor = True
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.PnCambio)
        Me.Panel21.Controls.Add(Me.TxtMoneda)
        Me.Panel21.Controls.Add(Me.Label22)
        Me.Panel21.Controls.Add(Me.ButtonAyudaMoneda)
        Me.Panel21.Location = New System.Drawing.Point(0, 60)
        Me.Panel21.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(466, 30)
        Me.Panel21.TabIndex = 19
        '
        'PnCambio
        '
        Me.PnCambio.Controls.Add(Me.Label23)
        Me.PnCambio.Controls.Add(Me.TxtCambio)
        Me.PnCambio.Location = New System.Drawing.Point(269, 2)
        Me.PnCambio.Name = "PnCambio"
        Me.PnCambio.Size = New System.Drawing.Size(184, 26)
        Me.PnCambio.TabIndex = 624
        Me.PnCambio.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 149
        Me.Label23.Text = "Cambio"
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(60, 3)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(94, 20)
        Me.TxtCambio.TabIndex = 11
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(102, 3)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(122, 20)
        Me.TxtMoneda.TabIndex = 146
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 145
        Me.Label22.Text = "Moneda"
        '
        'ButtonAyudaMoneda
        '
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(230, 2)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMoneda.TabIndex = 10
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        '
        'pnTipoNV
        '
        Me.pnTipoNV.Controls.Add(Me.lblTipoNV)
        Me.pnTipoNV.Controls.Add(Me.ComboTipoNV)
        Me.pnTipoNV.Location = New System.Drawing.Point(0, 90)
        Me.pnTipoNV.Margin = New System.Windows.Forms.Padding(0)
        Me.pnTipoNV.Name = "pnTipoNV"
        Me.pnTipoNV.Size = New System.Drawing.Size(466, 30)
        Me.pnTipoNV.TabIndex = 20
        '
        'lblTipoNV
        '
        Me.lblTipoNV.AutoSize = True
        Me.lblTipoNV.Location = New System.Drawing.Point(10, 7)
        Me.lblTipoNV.Name = "lblTipoNV"
        Me.lblTipoNV.Size = New System.Drawing.Size(85, 13)
        Me.lblTipoNV.TabIndex = 619
        Me.lblTipoNV.Text = "Tipo Nota Venta"
        '
        'ComboTipoNV
        '
        Me.ComboTipoNV.FormattingEnabled = True
        Me.ComboTipoNV.Location = New System.Drawing.Point(102, 3)
        Me.ComboTipoNV.Name = "ComboTipoNV"
        Me.ComboTipoNV.Size = New System.Drawing.Size(321, 21)
        Me.ComboTipoNV.TabIndex = 618
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.pnNroOC)
        Me.Panel23.Controls.Add(Me.PnCCostos)
        Me.Panel23.Location = New System.Drawing.Point(0, 120)
        Me.Panel23.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(466, 30)
        Me.Panel23.TabIndex = 21
        '
        'pnNroOC
        '
        Me.pnNroOC.Controls.Add(Me.lblOC)
        Me.pnNroOC.Controls.Add(Me.txtNroOC)
        Me.pnNroOC.Location = New System.Drawing.Point(335, 4)
        Me.pnNroOC.Margin = New System.Windows.Forms.Padding(0)
        Me.pnNroOC.Name = "pnNroOC"
        Me.pnNroOC.Size = New System.Drawing.Size(128, 26)
        Me.pnNroOC.TabIndex = 623
        Me.pnNroOC.Visible = False
        '
        'lblOC
        '
        Me.lblOC.AutoSize = True
        Me.lblOC.Location = New System.Drawing.Point(7, 6)
        Me.lblOC.Name = "lblOC"
        Me.lblOC.Size = New System.Drawing.Size(37, 13)
        Me.lblOC.TabIndex = 620
        Me.lblOC.Text = "Nº OC"
        '
        'txtNroOC
        '
        Me.txtNroOC.Location = New System.Drawing.Point(46, 3)
        Me.txtNroOC.Name = "txtNroOC"
        Me.txtNroOC.Size = New System.Drawing.Size(42, 20)
        Me.txtNroOC.TabIndex = 617
        Me.txtNroOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnCCostos
        '
        Me.PnCCostos.Controls.Add(Me.Label30)
        Me.PnCCostos.Controls.Add(Me.txtCentroCosto)
        Me.PnCCostos.Location = New System.Drawing.Point(0, 4)
        Me.PnCCostos.Margin = New System.Windows.Forms.Padding(0)
        Me.PnCCostos.Name = "PnCCostos"
        Me.PnCCostos.Size = New System.Drawing.Size(335, 26)
        Me.PnCCostos.TabIndex = 632
        Me.PnCCostos.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(10, 6)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(73, 13)
        Me.Label30.TabIndex = 620
        Me.Label30.Text = "Centro Costos"
        '
        'txtCentroCosto
        '
        Me.txtCentroCosto.Location = New System.Drawing.Point(101, 0)
        Me.txtCentroCosto.Name = "txtCentroCosto"
        Me.txtCentroCosto.Size = New System.Drawing.Size(219, 20)
        Me.txtCentroCosto.TabIndex = 617
        Me.txtCentroCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnNombreDD
        '
        Me.pnNombreDD.Controls.Add(Me.ButtonAyudaDP)
        Me.pnNombreDD.Controls.Add(Me.Label28)
        Me.pnNombreDD.Controls.Add(Me.txtNombreDD)
        Me.pnNombreDD.Controls.Add(Me.txtNumDD)
        Me.pnNombreDD.Location = New System.Drawing.Point(0, 150)
        Me.pnNombreDD.Margin = New System.Windows.Forms.Padding(0)
        Me.pnNombreDD.Name = "pnNombreDD"
        Me.pnNombreDD.Size = New System.Drawing.Size(466, 30)
        Me.pnNombreDD.TabIndex = 15
        '
        'ButtonAyudaDP
        '
        Me.ButtonAyudaDP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaDP.Location = New System.Drawing.Point(429, 3)
        Me.ButtonAyudaDP.Name = "ButtonAyudaDP"
        Me.ButtonAyudaDP.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaDP.TabIndex = 631
        Me.ButtonAyudaDP.Text = "?"
        Me.ButtonAyudaDP.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(71, 13)
        Me.Label28.TabIndex = 629
        Me.Label28.Text = "Despachar a:"
        '
        'txtNombreDD
        '
        Me.txtNombreDD.Location = New System.Drawing.Point(101, 5)
        Me.txtNombreDD.MaxLength = 100
        Me.txtNombreDD.Name = "txtNombreDD"
        Me.txtNombreDD.ReadOnly = True
        Me.txtNombreDD.Size = New System.Drawing.Size(322, 20)
        Me.txtNombreDD.TabIndex = 628
        '
        'txtNumDD
        '
        Me.txtNumDD.Location = New System.Drawing.Point(104, 6)
        Me.txtNumDD.Name = "txtNumDD"
        Me.txtNumDD.ReadOnly = True
        Me.txtNumDD.Size = New System.Drawing.Size(53, 20)
        Me.txtNumDD.TabIndex = 630
        Me.txtNumDD.Visible = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnpagowp)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnflete)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnmedioinf)
        Me.FlowLayoutPanel2.Controls.Add(Me.PnCostoEsperado)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(820, 0)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(342, 180)
        Me.FlowLayoutPanel2.TabIndex = 632
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtObra)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.TxtNroOCObra)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(379, 30)
        Me.Panel2.TabIndex = 17
        '
        'txtObra
        '
        Me.txtObra.Location = New System.Drawing.Point(94, 5)
        Me.txtObra.Name = "txtObra"
        Me.txtObra.ReadOnly = True
        Me.txtObra.Size = New System.Drawing.Size(132, 20)
        Me.txtObra.TabIndex = 621
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(237, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Obra"
        '
        'TxtNroOCObra
        '
        Me.TxtNroOCObra.Enabled = False
        Me.TxtNroOCObra.Location = New System.Drawing.Point(287, 5)
        Me.TxtNroOCObra.MaxLength = 15
        Me.TxtNroOCObra.Name = "TxtNroOCObra"
        Me.TxtNroOCObra.Size = New System.Drawing.Size(55, 20)
        Me.TxtNroOCObra.TabIndex = 0
        Me.TxtNroOCObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnpagowp
        '
        Me.pnpagowp.Controls.Add(Me.btncorreowpay)
        Me.pnpagowp.Controls.Add(Me.Label25)
        Me.pnpagowp.Controls.Add(Me.txtcorreocontacto)
        Me.pnpagowp.Location = New System.Drawing.Point(0, 30)
        Me.pnpagowp.Margin = New System.Windows.Forms.Padding(0)
        Me.pnpagowp.Name = "pnpagowp"
        Me.pnpagowp.Size = New System.Drawing.Size(379, 30)
        Me.pnpagowp.TabIndex = 18
        '
        'pnflete
        '
        Me.pnflete.Controls.Add(Me.Label29)
        Me.pnflete.Controls.Add(Me.txtcabfleteunit)
        Me.pnflete.Location = New System.Drawing.Point(0, 60)
        Me.pnflete.Margin = New System.Windows.Forms.Padding(0)
        Me.pnflete.Name = "pnflete"
        Me.pnflete.Size = New System.Drawing.Size(339, 30)
        Me.pnflete.TabIndex = 19
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(21, 5)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(69, 13)
        Me.Label29.TabIndex = 620
        Me.Label29.Text = "Flete Unitario"
        '
        'txtcabfleteunit
        '
        Me.txtcabfleteunit.Location = New System.Drawing.Point(94, 5)
        Me.txtcabfleteunit.Name = "txtcabfleteunit"
        Me.txtcabfleteunit.Size = New System.Drawing.Size(132, 20)
        Me.txtcabfleteunit.TabIndex = 617
        Me.txtcabfleteunit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnmedioinf
        '
        Me.pnmedioinf.Controls.Add(Me.Label19)
        Me.pnmedioinf.Controls.Add(Me.TxtMedioInf)
        Me.pnmedioinf.Controls.Add(Me.Button1)
        Me.pnmedioinf.Location = New System.Drawing.Point(3, 93)
        Me.pnmedioinf.Name = "pnmedioinf"
        Me.pnmedioinf.Size = New System.Drawing.Size(336, 26)
        Me.pnmedioinf.TabIndex = 630
        Me.pnmedioinf.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(18, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 13)
        Me.Label19.TabIndex = 615
        Me.Label19.Text = "Medio Inf."
        '
        'TxtMedioInf
        '
        Me.TxtMedioInf.Location = New System.Drawing.Point(91, 4)
        Me.TxtMedioInf.Name = "TxtMedioInf"
        Me.TxtMedioInf.ReadOnly = True
        Me.TxtMedioInf.Size = New System.Drawing.Size(168, 20)
        Me.TxtMedioInf.TabIndex = 616
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(268, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(18, 19)
        Me.Button1.TabIndex = 614
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PnCostoEsperado
        '
        Me.PnCostoEsperado.Controls.Add(Me.Label6)
        Me.PnCostoEsperado.Controls.Add(Me.txtCostoEsperado)
        Me.PnCostoEsperado.Location = New System.Drawing.Point(0, 122)
        Me.PnCostoEsperado.Margin = New System.Windows.Forms.Padding(0)
        Me.PnCostoEsperado.Name = "PnCostoEsperado"
        Me.PnCostoEsperado.Size = New System.Drawing.Size(339, 30)
        Me.PnCostoEsperado.TabIndex = 631
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 620
        Me.Label6.Text = "C. Esperado"
        '
        'txtCostoEsperado
        '
        Me.txtCostoEsperado.Location = New System.Drawing.Point(94, 5)
        Me.txtCostoEsperado.Name = "txtCostoEsperado"
        Me.txtCostoEsperado.Size = New System.Drawing.Size(127, 20)
        Me.txtCostoEsperado.TabIndex = 617
        Me.txtCostoEsperado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(19, 190)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Descripcion"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(85, 187)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(717, 20)
        Me.TxtDescripcion.TabIndex = 8
        '
        'PnModo
        '
        Me.PnModo.Controls.Add(Me.Label18)
        Me.PnModo.Controls.Add(Me.ComboModoOC)
        Me.PnModo.Location = New System.Drawing.Point(1201, 13)
        Me.PnModo.Name = "PnModo"
        Me.PnModo.Size = New System.Drawing.Size(162, 25)
        Me.PnModo.TabIndex = 631
        Me.PnModo.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 13)
        Me.Label18.TabIndex = 153
        Me.Label18.Text = "Modo"
        '
        'ComboModoOC
        '
        Me.ComboModoOC.FormattingEnabled = True
        Me.ComboModoOC.Location = New System.Drawing.Point(65, 1)
        Me.ComboModoOC.Name = "ComboModoOC"
        Me.ComboModoOC.Size = New System.Drawing.Size(82, 21)
        Me.ComboModoOC.TabIndex = 152
        '
        'TxtIdOCabeza
        '
        Me.TxtIdOCabeza.Location = New System.Drawing.Point(171, 7)
        Me.TxtIdOCabeza.Name = "TxtIdOCabeza"
        Me.TxtIdOCabeza.ReadOnly = True
        Me.TxtIdOCabeza.Size = New System.Drawing.Size(30, 20)
        Me.TxtIdOCabeza.TabIndex = 125
        Me.TxtIdOCabeza.Visible = False
        '
        'TxtSucursal
        '
        Me.TxtSucursal.Location = New System.Drawing.Point(218, 7)
        Me.TxtSucursal.Name = "TxtSucursal"
        Me.TxtSucursal.ReadOnly = True
        Me.TxtSucursal.Size = New System.Drawing.Size(57, 20)
        Me.TxtSucursal.TabIndex = 141
        Me.TxtSucursal.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(374, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(86, 20)
        Me.Button2.TabIndex = 617
        Me.Button2.Text = "Compara Pto."
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 11)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 421
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(82, 54)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 413
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(152, 54)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 414
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(12, 54)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 412
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(863, 54)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 411
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 718)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1370, 29)
        Me.PictureBox4.TabIndex = 420
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1061, 54)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 409
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(843, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(214, 23)
        Me.Label1.TabIndex = 417
        Me.Label1.Text = "Notas de Venta Edición"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 48)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1370, 29)
        Me.PictureBox3.TabIndex = 419
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1370, 48)
        Me.PictureBox2.TabIndex = 418
        Me.PictureBox2.TabStop = False
        '
        'ButtonContrato
        '
        Me.ButtonContrato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonContrato.Location = New System.Drawing.Point(7, 4)
        Me.ButtonContrato.Name = "ButtonContrato"
        Me.ButtonContrato.Size = New System.Drawing.Size(103, 44)
        Me.ButtonContrato.TabIndex = 431
        Me.ButtonContrato.Text = "Contrato"
        Me.ButtonContrato.UseVisualStyleBackColor = True
        '
        'ButtonActCompra
        '
        Me.ButtonActCompra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonActCompra.Location = New System.Drawing.Point(1248, 550)
        Me.ButtonActCompra.Name = "ButtonActCompra"
        Me.ButtonActCompra.Size = New System.Drawing.Size(103, 21)
        Me.ButtonActCompra.TabIndex = 431
        Me.ButtonActCompra.Text = "Act.Recibido"
        Me.ButtonActCompra.UseVisualStyleBackColor = True
        Me.ButtonActCompra.Visible = False
        '
        'PanelIncremeto
        '
        Me.PanelIncremeto.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelIncremeto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIncremeto.Controls.Add(Me.PictureBox9)
        Me.PanelIncremeto.Controls.Add(Me.Button3)
        Me.PanelIncremeto.Controls.Add(Me.Label27)
        Me.PanelIncremeto.Controls.Add(Me.TxtLineas)
        Me.PanelIncremeto.Controls.Add(Me.Label26)
        Me.PanelIncremeto.Controls.Add(Me.TxtIncremento)
        Me.PanelIncremeto.Controls.Add(Me.PictureBox10)
        Me.PanelIncremeto.Controls.Add(Me.BotonAceptarIncremento)
        Me.PanelIncremeto.Location = New System.Drawing.Point(368, 407)
        Me.PanelIncremeto.Name = "PanelIncremeto"
        Me.PanelIncremeto.Size = New System.Drawing.Size(316, 145)
        Me.PanelIncremeto.TabIndex = 618
        Me.PanelIncremeto.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox9.Location = New System.Drawing.Point(-18, -6)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox9.TabIndex = 181
        Me.PictureBox9.TabStop = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(278, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(31, 20)
        Me.Button3.TabIndex = 188
        Me.Button3.Text = "X"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(20, 58)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 13)
        Me.Label27.TabIndex = 187
        Me.Label27.Text = "Lineas"
        '
        'TxtLineas
        '
        Me.TxtLineas.Location = New System.Drawing.Point(125, 55)
        Me.TxtLineas.MaxLength = 15
        Me.TxtLineas.Name = "TxtLineas"
        Me.TxtLineas.Size = New System.Drawing.Size(91, 20)
        Me.TxtLineas.TabIndex = 186
        Me.TxtLineas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(18, 36)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 13)
        Me.Label26.TabIndex = 185
        Me.Label26.Text = "Incremento (mes)"
        '
        'TxtIncremento
        '
        Me.TxtIncremento.Location = New System.Drawing.Point(125, 33)
        Me.TxtIncremento.MaxLength = 15
        Me.TxtIncremento.Name = "TxtIncremento"
        Me.TxtIncremento.Size = New System.Drawing.Size(93, 20)
        Me.TxtIncremento.TabIndex = 183
        Me.TxtIncremento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Location = New System.Drawing.Point(-4, 114)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox10.TabIndex = 182
        Me.PictureBox10.TabStop = False
        '
        'BotonAceptarIncremento
        '
        Me.BotonAceptarIncremento.Location = New System.Drawing.Point(226, 88)
        Me.BotonAceptarIncremento.Name = "BotonAceptarIncremento"
        Me.BotonAceptarIncremento.Size = New System.Drawing.Size(64, 20)
        Me.BotonAceptarIncremento.TabIndex = 179
        Me.BotonAceptarIncremento.Text = "Aceptar"
        Me.BotonAceptarIncremento.UseVisualStyleBackColor = True
        '
        'pnContrato
        '
        Me.pnContrato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnContrato.Controls.Add(Me.ButtonContrato)
        Me.pnContrato.Location = New System.Drawing.Point(1061, 661)
        Me.pnContrato.Name = "pnContrato"
        Me.pnContrato.Size = New System.Drawing.Size(113, 51)
        Me.pnContrato.TabIndex = 619
        '
        'btnEliminarSel
        '
        Me.btnEliminarSel.Location = New System.Drawing.Point(203, 303)
        Me.btnEliminarSel.Name = "btnEliminarSel"
        Me.btnEliminarSel.Size = New System.Drawing.Size(103, 21)
        Me.btnEliminarSel.TabIndex = 620
        Me.btnEliminarSel.Text = "Eliminar Seleccion"
        Me.btnEliminarSel.UseVisualStyleBackColor = True
        '
        'txtProvidenciaDD
        '
        Me.txtProvidenciaDD.Location = New System.Drawing.Point(492, 12)
        Me.txtProvidenciaDD.MaxLength = 100
        Me.txtProvidenciaDD.Name = "txtProvidenciaDD"
        Me.txtProvidenciaDD.ReadOnly = True
        Me.txtProvidenciaDD.Size = New System.Drawing.Size(83, 20)
        Me.txtProvidenciaDD.TabIndex = 629
        '
        'txtComunaDD
        '
        Me.txtComunaDD.Location = New System.Drawing.Point(581, 12)
        Me.txtComunaDD.MaxLength = 100
        Me.txtComunaDD.Name = "txtComunaDD"
        Me.txtComunaDD.ReadOnly = True
        Me.txtComunaDD.Size = New System.Drawing.Size(83, 20)
        Me.txtComunaDD.TabIndex = 630
        '
        'ButtonDSel
        '
        Me.ButtonDSel.Location = New System.Drawing.Point(96, 303)
        Me.ButtonDSel.Name = "ButtonDSel"
        Me.ButtonDSel.Size = New System.Drawing.Size(101, 21)
        Me.ButtonDSel.TabIndex = 634
        Me.ButtonDSel.Text = "Desmarcar Selec."
        Me.ButtonDSel.UseVisualStyleBackColor = True
        '
        'ButtonSel
        '
        Me.ButtonSel.Location = New System.Drawing.Point(8, 303)
        Me.ButtonSel.Name = "ButtonSel"
        Me.ButtonSel.Size = New System.Drawing.Size(82, 21)
        Me.ButtonSel.TabIndex = 633
        Me.ButtonSel.Text = "Selec.Todo"
        Me.ButtonSel.UseVisualStyleBackColor = True
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdODetalle, Me.Sel, Me.IdRec, Me.Nombre, Me.Unidad, Me.UniEmbalaje, Me.Habitacion, Me.Desde, Me.Hasta, Me.ffacturacion, Me.Cantidad, Me.Precio, Me.DescDet, Me.FleteUnitario, Me.SubTot, Me.ValorFlete, Me.CantCompra, Me.TotalCompra, Me.Saldo, Me.ModoOC, Me.Notas, Me.EstadoLinea, Me.NroSRObra, Me.SaldoCant})
        Me.DGVRecursos.Location = New System.Drawing.Point(7, 330)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.RowHeadersWidth = 11
        Me.DGVRecursos.Size = New System.Drawing.Size(1230, 281)
        Me.DGVRecursos.TabIndex = 409
        '
        'IdODetalle
        '
        Me.IdODetalle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdODetalle.DataPropertyName = "IdODetalle"
        Me.IdODetalle.HeaderText = "IdODetalle"
        Me.IdODetalle.MinimumWidth = 100
        Me.IdODetalle.Name = "IdODetalle"
        Me.IdODetalle.Visible = False
        '
        'Sel
        '
        Me.Sel.HeaderText = "Sel"
        Me.Sel.MinimumWidth = 25
        Me.Sel.Name = "Sel"
        Me.Sel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.FillWeight = 91.37058!
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.MinimumWidth = 60
        Me.IdRec.Name = "IdRec"
        Me.IdRec.Width = 60
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.FillWeight = 296.9763!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 195
        Me.Nombre.Name = "Nombre"
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.FillWeight = 61.49236!
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.MinimumWidth = 60
        Me.Unidad.Name = "Unidad"
        Me.Unidad.Width = 60
        '
        'UniEmbalaje
        '
        Me.UniEmbalaje.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UniEmbalaje.DataPropertyName = "UniEmbalaje"
        Me.UniEmbalaje.HeaderText = "U.Emb."
        Me.UniEmbalaje.MinimumWidth = 40
        Me.UniEmbalaje.Name = "UniEmbalaje"
        Me.UniEmbalaje.Visible = False
        Me.UniEmbalaje.Width = 50
        '
        'Habitacion
        '
        Me.Habitacion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Habitacion.DataPropertyName = "Habitacion"
        Me.Habitacion.FillWeight = 85.09196!
        Me.Habitacion.HeaderText = "Habitacion"
        Me.Habitacion.MinimumWidth = 70
        Me.Habitacion.Name = "Habitacion"
        Me.Habitacion.Visible = False
        Me.Habitacion.Width = 70
        '
        'Desde
        '
        Me.Desde.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Desde.DataPropertyName = "Desde"
        Me.Desde.FillWeight = 117.7549!
        Me.Desde.HeaderText = "Desde"
        Me.Desde.MinimumWidth = 78
        Me.Desde.Name = "Desde"
        Me.Desde.Width = 78
        '
        'Hasta
        '
        Me.Hasta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Hasta.DataPropertyName = "Hasta"
        Me.Hasta.FillWeight = 77.31281!
        Me.Hasta.HeaderText = "Hasta"
        Me.Hasta.MinimumWidth = 78
        Me.Hasta.Name = "Hasta"
        Me.Hasta.Width = 78
        '
        'ffacturacion
        '
        Me.ffacturacion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ffacturacion.DataPropertyName = "ffacturacion"
        Me.ffacturacion.FillWeight = 107.3541!
        Me.ffacturacion.HeaderText = "Vcto"
        Me.ffacturacion.MinimumWidth = 71
        Me.ffacturacion.Name = "ffacturacion"
        Me.ffacturacion.Width = 71
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.FillWeight = 70.79438!
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.MinimumWidth = 65
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.Width = 65
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle2
        Me.Precio.FillWeight = 78.8881!
        Me.Precio.HeaderText = "Precio"
        Me.Precio.MinimumWidth = 85
        Me.Precio.Name = "Precio"
        Me.Precio.Width = 85
        '
        'DescDet
        '
        Me.DescDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DescDet.DataPropertyName = "DescDet"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.DescDet.DefaultCellStyle = DataGridViewCellStyle3
        Me.DescDet.FillWeight = 47.68352!
        Me.DescDet.HeaderText = "Desc.%"
        Me.DescDet.MinimumWidth = 65
        Me.DescDet.Name = "DescDet"
        Me.DescDet.Width = 65
        '
        'FleteUnitario
        '
        Me.FleteUnitario.DataPropertyName = "FleteUnitario"
        DataGridViewCellStyle4.Format = "N2"
        Me.FleteUnitario.DefaultCellStyle = DataGridViewCellStyle4
        Me.FleteUnitario.HeaderText = "Flete Unit."
        Me.FleteUnitario.MinimumWidth = 80
        Me.FleteUnitario.Name = "FleteUnitario"
        '
        'SubTot
        '
        Me.SubTot.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTot.DataPropertyName = "SubTot"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.SubTot.DefaultCellStyle = DataGridViewCellStyle5
        Me.SubTot.FillWeight = 76.35808!
        Me.SubTot.HeaderText = "SubTotal"
        Me.SubTot.MinimumWidth = 100
        Me.SubTot.Name = "SubTot"
        '
        'ValorFlete
        '
        Me.ValorFlete.DataPropertyName = "ValorFlete"
        DataGridViewCellStyle6.Format = "N2"
        Me.ValorFlete.DefaultCellStyle = DataGridViewCellStyle6
        Me.ValorFlete.HeaderText = "ValorFlete"
        Me.ValorFlete.MinimumWidth = 80
        Me.ValorFlete.Name = "ValorFlete"
        '
        'CantCompra
        '
        Me.CantCompra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantCompra.DataPropertyName = "CantCompra"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.CantCompra.DefaultCellStyle = DataGridViewCellStyle7
        Me.CantCompra.FillWeight = 64.8139!
        Me.CantCompra.HeaderText = "#Fact."
        Me.CantCompra.MinimumWidth = 65
        Me.CantCompra.Name = "CantCompra"
        Me.CantCompra.Width = 65
        '
        'TotalCompra
        '
        Me.TotalCompra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalCompra.DataPropertyName = "TotalCompra"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.TotalCompra.DefaultCellStyle = DataGridViewCellStyle8
        Me.TotalCompra.FillWeight = 91.08614!
        Me.TotalCompra.HeaderText = "$ Fact"
        Me.TotalCompra.MinimumWidth = 65
        Me.TotalCompra.Name = "TotalCompra"
        Me.TotalCompra.Width = 65
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle9.Format = "N2"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle9
        Me.Saldo.HeaderText = "$ Saldo"
        Me.Saldo.MinimumWidth = 80
        Me.Saldo.Name = "Saldo"
        '
        'ModoOC
        '
        Me.ModoOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ModoOC.DataPropertyName = "ModoOC"
        Me.ModoOC.HeaderText = "Modo"
        Me.ModoOC.MinimumWidth = 40
        Me.ModoOC.Name = "ModoOC"
        Me.ModoOC.Visible = False
        Me.ModoOC.Width = 40
        '
        'Notas
        '
        Me.Notas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.FillWeight = 173.8466!
        Me.Notas.HeaderText = "Notas"
        Me.Notas.MinimumWidth = 114
        Me.Notas.Name = "Notas"
        Me.Notas.Width = 114
        '
        'EstadoLinea
        '
        Me.EstadoLinea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EstadoLinea.DataPropertyName = "EstadoLinea"
        Me.EstadoLinea.FillWeight = 59.17643!
        Me.EstadoLinea.HeaderText = "Estado"
        Me.EstadoLinea.MinimumWidth = 65
        Me.EstadoLinea.Name = "EstadoLinea"
        Me.EstadoLinea.Width = 65
        '
        'NroSRObra
        '
        Me.NroSRObra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NroSRObra.DataPropertyName = "NroSRObra"
        DataGridViewCellStyleA.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NroSRObra.DefaultCellStyle = DataGridViewCellStyleA
        Me.NroSRObra.HeaderText = "NºS.Rec"
        Me.NroSRObra.MinimumWidth = 100
        Me.NroSRObra.Name = "NroSRObra"
        Me.NroSRObra.Visible = False
        '
        'SaldoCant
        '
        Me.SaldoCant.DataPropertyName = "CantSaldo"
        Me.SaldoCant.HeaderText = "#Saldo"
        Me.SaldoCant.MinimumWidth = 65
        Me.SaldoCant.Name = "SaldoCant"
        '
        'btndesdecotiza
        '
        Me.btndesdecotiza.Location = New System.Drawing.Point(672, 54)
        Me.btndesdecotiza.Name = "btndesdecotiza"
        Me.btndesdecotiza.Size = New System.Drawing.Size(98, 20)
        Me.btndesdecotiza.TabIndex = 635
        Me.btndesdecotiza.Text = "Desde Cotizacion"
        Me.btndesdecotiza.UseVisualStyleBackColor = True
        '
        'FormVNotaVentaE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 747)
        Me.Controls.Add(Me.btndesdecotiza)
        Me.Controls.Add(Me.PanelIncremeto)
        Me.Controls.Add(Me.btnEliminarSel)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.ButtonDSel)
        Me.Controls.Add(Me.ButtonSel)
        Me.Controls.Add(Me.pnContrato)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ButtonActCompra)
        Me.Controls.Add(Me.PnModo)
        Me.Controls.Add(Me.ButtonLlenarSCMult)
        Me.Controls.Add(Me.btnverhisoco)
        Me.Controls.Add(Me.ButtonRecTerminar)
        Me.Controls.Add(Me.ButtonLlenarPptoMult)
        Me.Controls.Add(Me.ButtonLlenarSRMult)
        Me.Controls.Add(Me.ButtonRecRecibidos)
        Me.Controls.Add(Me.ButtonCuadro)
        Me.Controls.Add(Me.ButtonCuadroComparativo)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonTerminar)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.TxtIdOCabeza)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtSucursal)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.txtProvidenciaDD)
        Me.Controls.Add(Me.txtComunaDD)
        Me.Name = "FormVNotaVentaE"
        Me.Text = "Notas de Venta"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnFechaVence.ResumeLayout(False)
        Me.pnFechaVence.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.pnNotaVenta.ResumeLayout(False)
        Me.pnNotaVenta.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.PnCambio.ResumeLayout(False)
        Me.PnCambio.PerformLayout()
        Me.pnTipoNV.ResumeLayout(False)
        Me.pnTipoNV.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.pnNroOC.ResumeLayout(False)
        Me.pnNroOC.PerformLayout()
        Me.PnCCostos.ResumeLayout(False)
        Me.PnCCostos.PerformLayout()
        Me.pnNombreDD.ResumeLayout(False)
        Me.pnNombreDD.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnpagowp.ResumeLayout(False)
        Me.pnpagowp.PerformLayout()
        Me.pnflete.ResumeLayout(False)
        Me.pnflete.PerformLayout()
        Me.pnmedioinf.ResumeLayout(False)
        Me.pnmedioinf.PerformLayout()
        Me.PnCostoEsperado.ResumeLayout(False)
        Me.PnCostoEsperado.PerformLayout()
        Me.PnModo.ResumeLayout(False)
        Me.PnModo.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIncremeto.ResumeLayout(False)
        Me.PanelIncremeto.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnContrato.ResumeLayout(False)
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
