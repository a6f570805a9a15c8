Partial Class FormVentaDocE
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
        Me.PanelEditarNro = New System.Windows.Forms.Panel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.ButtonSalirNro = New System.Windows.Forms.Button()
        Me.ButtonGrabarNro = New System.Windows.Forms.Button()
        Me.ComboTipoDocNro = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtNroDocNro = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblConvMoneda = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonVerContab = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonEditarNroDoc = New System.Windows.Forms.Button()
        Me.TxtTotalDoc = New System.Windows.Forms.TextBox()
        Me.LblTotales = New System.Windows.Forms.Label()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.IdDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdGuia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Factor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioMoneda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotaCIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineaExenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CuentaContable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpuestoTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpuestoRecupera = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpuestoValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpuestoPorc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpuestoCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bodega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelTotales = New System.Windows.Forms.Panel()
        Me.LblSuma = New System.Windows.Forms.Label()
        Me.TxtSuma = New System.Windows.Forms.TextBox()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.LblIvaRet = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.TxtIvaRet = New System.Windows.Forms.TextBox()
        Me.LblNeto = New System.Windows.Forms.Label()
        Me.LblExento = New System.Windows.Forms.Label()
        Me.TxtExento = New System.Windows.Forms.TextBox()
        Me.LblEspecifico = New System.Windows.Forms.Label()
        Me.TxtEspecifico = New System.Windows.Forms.TextBox()
        Me.TxtIva = New System.Windows.Forms.TextBox()
        Me.LblIva = New System.Windows.Forms.Label()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.PanelRecursos = New System.Windows.Forms.Panel()
        Me.ButtonVerGuia = New System.Windows.Forms.Button()
        Me.ButtonVerCanc = New System.Windows.Forms.Button()
        Me.ButtonLlenarOCMult = New System.Windows.Forms.Button()
        Me.ButtonRepartirLinea = New System.Windows.Forms.Button()
        Me.ButtonRecBorrar = New System.Windows.Forms.Button()
        Me.ButtonRecEditar = New System.Windows.Forms.Button()
        Me.ButtonRecNueva = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.LabelCom3 = New System.Windows.Forms.Label()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.LabelCom2 = New System.Windows.Forms.Label()
        Me.LabelCom1 = New System.Windows.Forms.Label()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.LabelCom = New System.Windows.Forms.Label()
        Me.TxtIvaCom = New System.Windows.Forms.TextBox()
        Me.TxtExentoCom = New System.Windows.Forms.TextBox()
        Me.TxtNetoCom = New System.Windows.Forms.TextBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.ButtonAyudaUbic = New System.Windows.Forms.Button()
        Me.TxtUbicDocto = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button()
        Me.TxtMoneda = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ButtonAyudaFormaPago = New System.Windows.Forms.Button()
        Me.TxtFormaPago = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.lblRut = New System.Windows.Forms.Label()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.DTPFechaVence = New System.Windows.Forms.DateTimePicker()
        Me.DTPFechaDoc = New System.Windows.Forms.DateTimePicker()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.TxtNroDoc = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdCabeza = New System.Windows.Forms.TextBox()
        Me.TxtFEmision = New System.Windows.Forms.TextBox()
        Me.TxtConvMoneda = New System.Windows.Forms.TextBox()
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblTipoDoc = New System.Windows.Forms.Label()
        Me.TxtSolicita = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtAtencion = New System.Windows.Forms.TextBox()
        Me.TxtNombreSucursal = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaAtencion = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtIdAtencion = New System.Windows.Forms.TextBox()
        Me.TxtSucursal = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtIdLibroCabeza = New System.Windows.Forms.TextBox()
        Me.LblGuia = New System.Windows.Forms.Label()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.ButtonAprobado = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.TxtEstadoDoc = New System.Windows.Forms.TextBox()
        Me.TxtDocCanc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ButtonIVA = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PanelPago = New System.Windows.Forms.Panel()
        Me.DGVPago = New System.Windows.Forms.DataGridView()
        Me.IdDetalle1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoCredito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aprobado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FActualiza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Despacho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpcionPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PanelPagos = New System.Windows.Forms.Panel()
        Me.ButtonEliminarPago = New System.Windows.Forms.Button()
        Me.ButtonNuevoPago = New System.Windows.Forms.Button()
        Me.ButtonEditarPago = New System.Windows.Forms.Button()
        Me.btnTerminar = New System.Windows.Forms.Button()
        Me.PanelEditarNro.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTotales.SuspendLayout()
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelPago.SuspendLayout()
        CType(Me.DGVPago, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPagos.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEditarNro
        '
        Me.PanelEditarNro.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelEditarNro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelEditarNro.Controls.Add(Me.PictureBox5)
        Me.PanelEditarNro.Controls.Add(Me.ButtonSalirNro)
        Me.PanelEditarNro.Controls.Add(Me.ButtonGrabarNro)
        Me.PanelEditarNro.Controls.Add(Me.ComboTipoDocNro)
        Me.PanelEditarNro.Controls.Add(Me.Label11)
        Me.PanelEditarNro.Controls.Add(Me.TxtNroDocNro)
        Me.PanelEditarNro.Controls.Add(Me.Label10)
        Me.PanelEditarNro.Controls.Add(Me.LblConvMoneda)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox1)
        Me.PanelEditarNro.Location = New System.Drawing.Point(603, 338)
        Me.PanelEditarNro.Name = "PanelEditarNro"
        Me.PanelEditarNro.Size = New System.Drawing.Size(421, 182)
        Me.PanelEditarNro.TabIndex = 440
        Me.PanelEditarNro.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-2, 151)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox5.TabIndex = 182
        Me.PictureBox5.TabStop = False
        '
        'ButtonSalirNro
        '
        Me.ButtonSalirNro.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirNro.Location = New System.Drawing.Point(379, 3)
        Me.ButtonSalirNro.Name = "ButtonSalirNro"
        Me.ButtonSalirNro.Size = New System.Drawing.Size(31, 20)
        Me.ButtonSalirNro.TabIndex = 180
        Me.ButtonSalirNro.Text = "X"
        Me.ButtonSalirNro.UseVisualStyleBackColor = False
        '
        'ButtonGrabarNro
        '
        Me.ButtonGrabarNro.Location = New System.Drawing.Point(330, 118)
        Me.ButtonGrabarNro.Name = "ButtonGrabarNro"
        Me.ButtonGrabarNro.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabarNro.TabIndex = 179
        Me.ButtonGrabarNro.Text = "Grabar"
        Me.ButtonGrabarNro.UseVisualStyleBackColor = True
        '
        'ComboTipoDocNro
        '
        Me.ComboTipoDocNro.BackColor = System.Drawing.SystemColors.Window
        Me.ComboTipoDocNro.FormattingEnabled = True
        Me.ComboTipoDocNro.Location = New System.Drawing.Point(107, 63)
        Me.ComboTipoDocNro.Name = "ComboTipoDocNro"
        Me.ComboTipoDocNro.Size = New System.Drawing.Size(218, 21)
        Me.ComboTipoDocNro.TabIndex = 178
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(44, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 177
        Me.Label11.Text = "Tipo Doct."
        '
        'TxtNroDocNro
        '
        Me.TxtNroDocNro.Location = New System.Drawing.Point(107, 94)
        Me.TxtNroDocNro.MaxLength = 15
        Me.TxtNroDocNro.Name = "TxtNroDocNro"
        Me.TxtNroDocNro.Size = New System.Drawing.Size(89, 20)
        Me.TxtNroDocNro.TabIndex = 175
        Me.TxtNroDocNro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(44, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 176
        Me.Label10.Text = "NºDoct."
        '
        'LblConvMoneda
        '
        Me.LblConvMoneda.AutoSize = True
        Me.LblConvMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConvMoneda.Location = New System.Drawing.Point(76, 35)
        Me.LblConvMoneda.Name = "LblConvMoneda"
        Me.LblConvMoneda.Size = New System.Drawing.Size(231, 13)
        Me.LblConvMoneda.TabIndex = 174
        Me.LblConvMoneda.Text = "Indique el Tipo y Nº de Nota de Crédito"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox1.TabIndex = 181
        Me.PictureBox1.TabStop = False
        '
        'ButtonVerContab
        '
        Me.ButtonVerContab.Location = New System.Drawing.Point(485, 55)
        Me.ButtonVerContab.Name = "ButtonVerContab"
        Me.ButtonVerContab.Size = New System.Drawing.Size(109, 20)
        Me.ButtonVerContab.TabIndex = 443
        Me.ButtonVerContab.Text = "Ver Contabilizacion"
        Me.ButtonVerContab.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1065, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 442
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonEditarNroDoc
        '
        Me.ButtonEditarNroDoc.Location = New System.Drawing.Point(669, 55)
        Me.ButtonEditarNroDoc.Name = "ButtonEditarNroDoc"
        Me.ButtonEditarNroDoc.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditarNroDoc.TabIndex = 436
        Me.ButtonEditarNroDoc.Text = "Editar Nº"
        Me.ButtonEditarNroDoc.UseVisualStyleBackColor = True
        Me.ButtonEditarNroDoc.Visible = False
        '
        'TxtTotalDoc
        '
        Me.TxtTotalDoc.Location = New System.Drawing.Point(749, 91)
        Me.TxtTotalDoc.MaxLength = 15
        Me.TxtTotalDoc.Name = "TxtTotalDoc"
        Me.TxtTotalDoc.ReadOnly = True
        Me.TxtTotalDoc.Size = New System.Drawing.Size(89, 20)
        Me.TxtTotalDoc.TabIndex = 6
        Me.TxtTotalDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalDoc.Visible = False
        '
        'LblTotales
        '
        Me.LblTotales.AutoSize = True
        Me.LblTotales.Font = New System.Drawing.Font("Arial Narrow", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotales.ForeColor = System.Drawing.Color.Red
        Me.LblTotales.Location = New System.Drawing.Point(35, 452)
        Me.LblTotales.Name = "LblTotales"
        Me.LblTotales.Size = New System.Drawing.Size(0, 17)
        Me.LblTotales.TabIndex = 435
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDetalle, Me.IdGuia, Me.IdRec, Me.Nombre, Me.Unidad, Me.UniEmbalaje, Me.Factor, Me.Cantidad, Me.PrecioMoneda, Me.Precio, Me.DescDet, Me.SubTot, Me.SubTotaCIva, Me.Notas, Me.ConStock, Me.CodigoArea, Me.Partida, Me.IdDet, Me.NombrePartida, Me.LineaExenta, Me.CResultado, Me.CuentaContable, Me.ImpuestoTipo, Me.ImpuestoRecupera, Me.ImpuestoValor, Me.ImpuestoPorc, Me.ImpuestoCuenta, Me.TotalCosto, Me.Bodega})
        Me.DGVRecursos.Location = New System.Drawing.Point(8, 311)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.RowHeadersWidth = 11
        Me.DGVRecursos.Size = New System.Drawing.Size(1003, 135)
        Me.DGVRecursos.TabIndex = 418
        '
        'IdDetalle
        '
        Me.IdDetalle.DataPropertyName = "IdDetalle"
        Me.IdDetalle.HeaderText = "IdDetalle"
        Me.IdDetalle.Name = "IdDetalle"
        Me.IdDetalle.ReadOnly = True
        Me.IdDetalle.Visible = False
        '
        'IdGuia
        '
        Me.IdGuia.DataPropertyName = "IdGuia"
        Me.IdGuia.HeaderText = "IdGuia"
        Me.IdGuia.Name = "IdGuia"
        Me.IdGuia.ReadOnly = True
        Me.IdGuia.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 70
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 340
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Visible = False
        Me.Unidad.Width = 50
        '
        'UniEmbalaje
        '
        Me.UniEmbalaje.DataPropertyName = "UniEmbalaje"
        Me.UniEmbalaje.HeaderText = "U.Emb."
        Me.UniEmbalaje.Name = "UniEmbalaje"
        Me.UniEmbalaje.ReadOnly = True
        Me.UniEmbalaje.Width = 50
        '
        'Factor
        '
        Me.Factor.DataPropertyName = "Factor"
        Me.Factor.HeaderText = "Factor"
        Me.Factor.Name = "Factor"
        Me.Factor.ReadOnly = True
        Me.Factor.Visible = False
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N4"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 70
        '
        'PrecioMoneda
        '
        Me.PrecioMoneda.DataPropertyName = "PrecioMoneda"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.PrecioMoneda.DefaultCellStyle = DataGridViewCellStyle2
        Me.PrecioMoneda.HeaderText = "Prec.Moneda"
        Me.PrecioMoneda.Name = "PrecioMoneda"
        Me.PrecioMoneda.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle3
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'DescDet
        '
        Me.DescDet.DataPropertyName = "DescDet"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.DescDet.DefaultCellStyle = DataGridViewCellStyle4
        Me.DescDet.HeaderText = "Desc.%"
        Me.DescDet.Name = "DescDet"
        Me.DescDet.ReadOnly = True
        Me.DescDet.Width = 50
        '
        'SubTot
        '
        Me.SubTot.DataPropertyName = "SubTot"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        Me.SubTot.DefaultCellStyle = DataGridViewCellStyle5
        Me.SubTot.HeaderText = "SubTotal"
        Me.SubTot.Name = "SubTot"
        Me.SubTot.ReadOnly = True
        '
        'SubTotaCIva
        '
        Me.SubTotaCIva.DataPropertyName = "SubTotaCIva"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        Me.SubTotaCIva.DefaultCellStyle = DataGridViewCellStyle6
        Me.SubTotaCIva.HeaderText = "Sub Tot c/IVA"
        Me.SubTotaCIva.Name = "SubTotaCIva"
        Me.SubTotaCIva.ReadOnly = True
        '
        'Notas
        '
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        '
        'ConStock
        '
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.HeaderText = "ConStock"
        Me.ConStock.Name = "ConStock"
        Me.ConStock.ReadOnly = True
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "CodigoArea"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Visible = False
        '
        'IdDet
        '
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.ReadOnly = True
        Me.IdDet.Visible = False
        '
        'NombrePartida
        '
        Me.NombrePartida.DataPropertyName = "NombrePartida"
        Me.NombrePartida.HeaderText = "NombrePartida"
        Me.NombrePartida.Name = "NombrePartida"
        Me.NombrePartida.ReadOnly = True
        '
        'LineaExenta
        '
        Me.LineaExenta.DataPropertyName = "LineaExenta"
        Me.LineaExenta.HeaderText = "LineaExenta"
        Me.LineaExenta.Name = "LineaExenta"
        Me.LineaExenta.ReadOnly = True
        '
        'CResultado
        '
        Me.CResultado.DataPropertyName = "CResultado"
        Me.CResultado.HeaderText = "CResultado"
        Me.CResultado.Name = "CResultado"
        Me.CResultado.ReadOnly = True
        '
        'CuentaContable
        '
        Me.CuentaContable.DataPropertyName = "CuentaContable"
        Me.CuentaContable.HeaderText = "CuentaContable"
        Me.CuentaContable.Name = "CuentaContable"
        Me.CuentaContable.ReadOnly = True
        Me.CuentaContable.Visible = False
        '
        'ImpuestoTipo
        '
        Me.ImpuestoTipo.DataPropertyName = "ImpuestoTipo"
        Me.ImpuestoTipo.HeaderText = "ImpuestoTipo"
        Me.ImpuestoTipo.Name = "ImpuestoTipo"
        Me.ImpuestoTipo.ReadOnly = True
        Me.ImpuestoTipo.Visible = False
        '
        'ImpuestoRecupera
        '
        Me.ImpuestoRecupera.DataPropertyName = "ImpuestoRecupera"
        Me.ImpuestoRecupera.HeaderText = "ImpuestoRecupera"
        Me.ImpuestoRecupera.Name = "ImpuestoRecupera"
        Me.ImpuestoRecupera.ReadOnly = True
        Me.ImpuestoRecupera.Visible = False
        '
        'ImpuestoValor
        '
        Me.ImpuestoValor.DataPropertyName = "ImpuestoValor"
        Me.ImpuestoValor.HeaderText = "ImpuestoValor"
        Me.ImpuestoValor.Name = "ImpuestoValor"
        Me.ImpuestoValor.ReadOnly = True
        Me.ImpuestoValor.Visible = False
        '
        'ImpuestoPorc
        '
        Me.ImpuestoPorc.DataPropertyName = "ImpuestoPorc"
        Me.ImpuestoPorc.HeaderText = "ImpuestoPorc"
        Me.ImpuestoPorc.Name = "ImpuestoPorc"
        Me.ImpuestoPorc.ReadOnly = True
        Me.ImpuestoPorc.Visible = False
        '
        'ImpuestoCuenta
        '
        Me.ImpuestoCuenta.DataPropertyName = "ImpuestoCuenta"
        Me.ImpuestoCuenta.HeaderText = "ImpuestoCuenta"
        Me.ImpuestoCuenta.Name = "ImpuestoCuenta"
        Me.ImpuestoCuenta.ReadOnly = True
        Me.ImpuestoCuenta.Visible = False
        '
        'TotalCosto
        '
        Me.TotalCosto.DataPropertyName = "TotalCosto"
        Me.TotalCosto.HeaderText = "TotalCosto"
        Me.TotalCosto.Name = "TotalCosto"
        Me.TotalCosto.ReadOnly = True
        Me.TotalCosto.Visible = False
        '
        'Bodega
        '
        Me.Bodega.DataPropertyName = "Bodega"
        Me.Bodega.HeaderText = "Bodega"
        Me.Bodega.Name = "Bodega"
        Me.Bodega.ReadOnly = True
        '
        'PanelTotales
        '
        Me.PanelTotales.Controls.Add(Me.LblSuma)
        Me.PanelTotales.Controls.Add(Me.TxtSuma)
        Me.PanelTotales.Location = New System.Drawing.Point(703, 452)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(313, 31)
        Me.PanelTotales.TabIndex = 432
        '
        'LblSuma
        '
        Me.LblSuma.AutoSize = True
        Me.LblSuma.Location = New System.Drawing.Point(164, 10)
        Me.LblSuma.Name = "LblSuma"
        Me.LblSuma.Size = New System.Drawing.Size(34, 13)
        Me.LblSuma.TabIndex = 32
        Me.LblSuma.Text = "Suma"
        '
        'TxtSuma
        '
        Me.TxtSuma.Location = New System.Drawing.Point(204, 8)
        Me.TxtSuma.MaxLength = 15
        Me.TxtSuma.Name = "TxtSuma"
        Me.TxtSuma.ReadOnly = True
        Me.TxtSuma.Size = New System.Drawing.Size(85, 20)
        Me.TxtSuma.TabIndex = 50
        Me.TxtSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(784, 27)
        Me.TxtNeto.MaxLength = 15
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNeto.TabIndex = 28
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblIvaRet
        '
        Me.LblIvaRet.AutoSize = True
        Me.LblIvaRet.Location = New System.Drawing.Point(704, 120)
        Me.LblIvaRet.Name = "LblIvaRet"
        Me.LblIvaRet.Size = New System.Drawing.Size(74, 13)
        Me.LblIvaRet.TabIndex = 46
        Me.LblIvaRet.Text = "Retencion Iva"
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Location = New System.Drawing.Point(704, 146)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(31, 13)
        Me.LblTotal.TabIndex = 42
        Me.LblTotal.Text = "Total"
        '
        'TxtIvaRet
        '
        Me.TxtIvaRet.Location = New System.Drawing.Point(784, 119)
        Me.TxtIvaRet.MaxLength = 15
        Me.TxtIvaRet.Name = "TxtIvaRet"
        Me.TxtIvaRet.Size = New System.Drawing.Size(85, 20)
        Me.TxtIvaRet.TabIndex = 31
        Me.TxtIvaRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblNeto
        '
        Me.LblNeto.AutoSize = True
        Me.LblNeto.Location = New System.Drawing.Point(704, 30)
        Me.LblNeto.Name = "LblNeto"
        Me.LblNeto.Size = New System.Drawing.Size(30, 13)
        Me.LblNeto.TabIndex = 39
        Me.LblNeto.Text = "Neto"
        '
        'LblExento
        '
        Me.LblExento.AutoSize = True
        Me.LblExento.Location = New System.Drawing.Point(704, 52)
        Me.LblExento.Name = "LblExento"
        Me.LblExento.Size = New System.Drawing.Size(40, 13)
        Me.LblExento.TabIndex = 38
        Me.LblExento.Text = "Exento"
        '
        'TxtExento
        '
        Me.TxtExento.Location = New System.Drawing.Point(784, 49)
        Me.TxtExento.MaxLength = 15
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.Size = New System.Drawing.Size(85, 20)
        Me.TxtExento.TabIndex = 29
        Me.TxtExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblEspecifico
        '
        Me.LblEspecifico.AutoSize = True
        Me.LblEspecifico.Location = New System.Drawing.Point(704, 74)
        Me.LblEspecifico.Name = "LblEspecifico"
        Me.LblEspecifico.Size = New System.Drawing.Size(76, 13)
        Me.LblEspecifico.TabIndex = 44
        Me.LblEspecifico.Text = "Imp.Especifico"
        '
        'TxtEspecifico
        '
        Me.TxtEspecifico.Location = New System.Drawing.Point(784, 72)
        Me.TxtEspecifico.MaxLength = 15
        Me.TxtEspecifico.Name = "TxtEspecifico"
        Me.TxtEspecifico.Size = New System.Drawing.Size(85, 20)
        Me.TxtEspecifico.TabIndex = 50
        Me.TxtEspecifico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(784, 96)
        Me.TxtIva.MaxLength = 15
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtIva.TabIndex = 30
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblIva
        '
        Me.LblIva.AutoSize = True
        Me.LblIva.Location = New System.Drawing.Point(704, 99)
        Me.LblIva.Name = "LblIva"
        Me.LblIva.Size = New System.Drawing.Size(22, 13)
        Me.LblIva.TabIndex = 41
        Me.LblIva.Text = "Iva"
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(943, 55)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 417
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(359, 56)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 415
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(285, 56)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 414
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelRecursos
        '
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonVerGuia)
        Me.PanelRecursos.Controls.Add(Me.ButtonVerCanc)
        Me.PanelRecursos.Controls.Add(Me.ButtonLlenarOCMult)
        Me.PanelRecursos.Controls.Add(Me.ButtonRepartirLinea)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1025, 291)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(87, 192)
        Me.PanelRecursos.TabIndex = 429
        '
        'ButtonVerGuia
        '
        Me.ButtonVerGuia.Location = New System.Drawing.Point(7, 148)
        Me.ButtonVerGuia.Name = "ButtonVerGuia"
        Me.ButtonVerGuia.Size = New System.Drawing.Size(70, 37)
        Me.ButtonVerGuia.TabIndex = 19
        Me.ButtonVerGuia.Text = "Ver Guia/OC"
        Me.ButtonVerGuia.UseVisualStyleBackColor = True
        Me.ButtonVerGuia.Visible = False
        '
        'ButtonVerCanc
        '
        Me.ButtonVerCanc.Location = New System.Drawing.Point(5, 122)
        Me.ButtonVerCanc.Name = "ButtonVerCanc"
        Me.ButtonVerCanc.Size = New System.Drawing.Size(74, 20)
        Me.ButtonVerCanc.TabIndex = 18
        Me.ButtonVerCanc.Text = "Ver NV"
        Me.ButtonVerCanc.UseVisualStyleBackColor = True
        '
        'ButtonLlenarOCMult
        '
        Me.ButtonLlenarOCMult.Location = New System.Drawing.Point(5, 77)
        Me.ButtonLlenarOCMult.Name = "ButtonLlenarOCMult"
        Me.ButtonLlenarOCMult.Size = New System.Drawing.Size(74, 41)
        Me.ButtonLlenarOCMult.TabIndex = 17
        Me.ButtonLlenarOCMult.Text = "Sel. Mult. Notas V."
        Me.ButtonLlenarOCMult.UseVisualStyleBackColor = True
        '
        'ButtonRepartirLinea
        '
        Me.ButtonRepartirLinea.Location = New System.Drawing.Point(39, 139)
        Me.ButtonRepartirLinea.Name = "ButtonRepartirLinea"
        Me.ButtonRepartirLinea.Size = New System.Drawing.Size(74, 37)
        Me.ButtonRepartirLinea.TabIndex = 16
        Me.ButtonRepartirLinea.Text = "Repartir Linea"
        Me.ButtonRepartirLinea.UseVisualStyleBackColor = True
        Me.ButtonRepartirLinea.Visible = False
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(3, 55)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(74, 20)
        Me.ButtonRecBorrar.TabIndex = 15
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(3, 29)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(74, 20)
        Me.ButtonRecEditar.TabIndex = 14
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(3, 3)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(74, 20)
        Me.ButtonRecNueva.TabIndex = 12
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.LabelCom3)
        Me.PanelCabeza.Controls.Add(Me.TxtTotal)
        Me.PanelCabeza.Controls.Add(Me.LblTotal)
        Me.PanelCabeza.Controls.Add(Me.LabelCom2)
        Me.PanelCabeza.Controls.Add(Me.LblIvaRet)
        Me.PanelCabeza.Controls.Add(Me.TxtNeto)
        Me.PanelCabeza.Controls.Add(Me.LabelCom1)
        Me.PanelCabeza.Controls.Add(Me.RadioButton7)
        Me.PanelCabeza.Controls.Add(Me.LblExento)
        Me.PanelCabeza.Controls.Add(Me.LabelCom)
        Me.PanelCabeza.Controls.Add(Me.TxtIvaRet)
        Me.PanelCabeza.Controls.Add(Me.TxtIva)
        Me.PanelCabeza.Controls.Add(Me.TxtIvaCom)
        Me.PanelCabeza.Controls.Add(Me.LblIva)
        Me.PanelCabeza.Controls.Add(Me.TxtExentoCom)
        Me.PanelCabeza.Controls.Add(Me.LblEspecifico)
        Me.PanelCabeza.Controls.Add(Me.TxtNetoCom)
        Me.PanelCabeza.Controls.Add(Me.TxtEspecifico)
        Me.PanelCabeza.Controls.Add(Me.LblNeto)
        Me.PanelCabeza.Controls.Add(Me.TxtExento)
        Me.PanelCabeza.Controls.Add(Me.RadioButton4)
        Me.PanelCabeza.Controls.Add(Me.RadioButton6)
        Me.PanelCabeza.Controls.Add(Me.RadioButton5)
        Me.PanelCabeza.Controls.Add(Me.RadioButton1)
        Me.PanelCabeza.Controls.Add(Me.RadioButton3)
        Me.PanelCabeza.Controls.Add(Me.RadioButton2)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaUbic)
        Me.PanelCabeza.Controls.Add(Me.TxtUbicDocto)
        Me.PanelCabeza.Controls.Add(Me.Label28)
        Me.PanelCabeza.Controls.Add(Me.TxtCambio)
        Me.PanelCabeza.Controls.Add(Me.Label23)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMoneda)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaFormaPago)
        Me.PanelCabeza.Controls.Add(Me.TxtFormaPago)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.lblRut)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaVence)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaDoc)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtNroDoc)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdCabeza)
        Me.PanelCabeza.Controls.Add(Me.TxtFEmision)
        Me.PanelCabeza.Location = New System.Drawing.Point(8, 120)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(888, 185)
        Me.PanelCabeza.TabIndex = 409
        '
        'LabelCom3
        '
        Me.LabelCom3.AutoSize = True
        Me.LabelCom3.Location = New System.Drawing.Point(593, 144)
        Me.LabelCom3.Name = "LabelCom3"
        Me.LabelCom3.Size = New System.Drawing.Size(22, 13)
        Me.LabelCom3.TabIndex = 508
        Me.LabelCom3.Text = "Iva"
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(784, 143)
        Me.TxtTotal.MaxLength = 15
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotal.TabIndex = 501
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelCom2
        '
        Me.LabelCom2.AutoSize = True
        Me.LabelCom2.Location = New System.Drawing.Point(506, 144)
        Me.LabelCom2.Name = "LabelCom2"
        Me.LabelCom2.Size = New System.Drawing.Size(40, 13)
        Me.LabelCom2.TabIndex = 507
        Me.LabelCom2.Text = "Exento"
        '
        'LabelCom1
        '
        Me.LabelCom1.AutoSize = True
        Me.LabelCom1.Location = New System.Drawing.Point(418, 144)
        Me.LabelCom1.Name = "LabelCom1"
        Me.LabelCom1.Size = New System.Drawing.Size(38, 13)
        Me.LabelCom1.TabIndex = 506
        Me.LabelCom1.Text = "Afecto"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(756, 3)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(123, 17)
        Me.RadioButton7.TabIndex = 176
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Segun Liquidac.Maq"
        Me.RadioButton7.UseVisualStyleBackColor = True
        Me.RadioButton7.Visible = False
        '
        'LabelCom
        '
        Me.LabelCom.AutoSize = True
        Me.LabelCom.Location = New System.Drawing.Point(359, 161)
        Me.LabelCom.Name = "LabelCom"
        Me.LabelCom.Size = New System.Drawing.Size(60, 13)
        Me.LabelCom.TabIndex = 505
        Me.LabelCom.Text = "Comisiones"
        '
        'TxtIvaCom
        '
        Me.TxtIvaCom.Location = New System.Drawing.Point(596, 158)
        Me.TxtIvaCom.MaxLength = 15
        Me.TxtIvaCom.Name = "TxtIvaCom"
        Me.TxtIvaCom.Size = New System.Drawing.Size(85, 20)
        Me.TxtIvaCom.TabIndex = 504
        Me.TxtIvaCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtExentoCom
        '
        Me.TxtExentoCom.Location = New System.Drawing.Point(509, 158)
        Me.TxtExentoCom.MaxLength = 15
        Me.TxtExentoCom.Name = "TxtExentoCom"
        Me.TxtExentoCom.Size = New System.Drawing.Size(85, 20)
        Me.TxtExentoCom.TabIndex = 503
        Me.TxtExentoCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNetoCom
        '
        Me.TxtNetoCom.Location = New System.Drawing.Point(421, 158)
        Me.TxtNetoCom.MaxLength = 15
        Me.TxtNetoCom.Name = "TxtNetoCom"
        Me.TxtNetoCom.Size = New System.Drawing.Size(85, 20)
        Me.TxtNetoCom.TabIndex = 502
        Me.TxtNetoCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(406, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(94, 17)
        Me.RadioButton4.TabIndex = 172
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Segun E.Pago"
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.RadioButton4.Visible = False
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(630, 3)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(125, 17)
        Me.RadioButton6.TabIndex = 171
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Segun Retencion EP"
        Me.RadioButton6.UseVisualStyleBackColor = True
        Me.RadioButton6.Visible = False
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(506, 4)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(118, 17)
        Me.RadioButton5.TabIndex = 170
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Segun Adelanto EP"
        Me.RadioButton5.UseVisualStyleBackColor = True
        Me.RadioButton5.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(95, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Segun Nota V,"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(245, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(151, 17)
        Me.RadioButton3.TabIndex = 166
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Por Cambio Precio Unitario"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(120, 3)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(119, 17)
        Me.RadioButton2.TabIndex = 165
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Segun G.Despacho"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'ButtonAyudaUbic
        '
        Me.ButtonAyudaUbic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUbic.Location = New System.Drawing.Point(663, 94)
        Me.ButtonAyudaUbic.Name = "ButtonAyudaUbic"
        Me.ButtonAyudaUbic.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUbic.TabIndex = 10
        Me.ButtonAyudaUbic.Text = "?"
        Me.ButtonAyudaUbic.UseVisualStyleBackColor = True
        '
        'TxtUbicDocto
        '
        Me.TxtUbicDocto.Location = New System.Drawing.Point(461, 95)
        Me.TxtUbicDocto.Name = "TxtUbicDocto"
        Me.TxtUbicDocto.ReadOnly = True
        Me.TxtUbicDocto.Size = New System.Drawing.Size(196, 20)
        Me.TxtUbicDocto.TabIndex = 50
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(376, 98)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 13)
        Me.Label28.TabIndex = 157
        Me.Label28.Text = "Ubic.Doct."
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(461, 72)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(87, 20)
        Me.TxtCambio.TabIndex = 10
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(378, 75)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 149
        Me.Label23.Text = "Cambio"
        '
        'ButtonAyudaMoneda
        '
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(663, 50)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMoneda.TabIndex = 9
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(461, 50)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(196, 20)
        Me.TxtMoneda.TabIndex = 50
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(377, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 145
        Me.Label22.Text = "Moneda"
        '
        'ButtonAyudaFormaPago
        '
        Me.ButtonAyudaFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFormaPago.Location = New System.Drawing.Point(663, 27)
        Me.ButtonAyudaFormaPago.Name = "ButtonAyudaFormaPago"
        Me.ButtonAyudaFormaPago.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaFormaPago.TabIndex = 8
        Me.ButtonAyudaFormaPago.Text = "?"
        Me.ButtonAyudaFormaPago.UseVisualStyleBackColor = True
        '
        'TxtFormaPago
        '
        Me.TxtFormaPago.Location = New System.Drawing.Point(461, 27)
        Me.TxtFormaPago.MaxLength = 40
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.ReadOnly = True
        Me.TxtFormaPago.Size = New System.Drawing.Size(196, 20)
        Me.TxtFormaPago.TabIndex = 50
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(376, 29)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 13)
        Me.Label21.TabIndex = 142
        Me.Label21.Text = "Forma de Pago"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(21, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 500
        Me.Label16.Text = "Descrip."
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(346, 49)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 5
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(90, 74)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombre.TabIndex = 50
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "Nombre"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(251, 49)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(89, 20)
        Me.TxtRut.TabIndex = 4
        '
        'lblRut
        '
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(193, 52)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(34, 13)
        Me.lblRut.TabIndex = 130
        Me.lblRut.Text = "lblRut"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(251, 51)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer.TabIndex = 131
        Me.TxtIdPer.Visible = False
        '
        'DTPFechaVence
        '
        Me.DTPFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVence.Location = New System.Drawing.Point(251, 25)
        Me.DTPFechaVence.Name = "DTPFechaVence"
        Me.DTPFechaVence.Size = New System.Drawing.Size(115, 20)
        Me.DTPFechaVence.TabIndex = 2
        '
        'DTPFechaDoc
        '
        Me.DTPFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDoc.Location = New System.Drawing.Point(90, 26)
        Me.DTPFechaDoc.Name = "DTPFechaDoc"
        Me.DTPFechaDoc.Size = New System.Drawing.Size(94, 20)
        Me.DTPFechaDoc.TabIndex = 1
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(90, 117)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(592, 20)
        Me.TxtDescripcion.TabIndex = 7
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.Location = New System.Drawing.Point(90, 52)
        Me.TxtNroDoc.MaxLength = 15
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(89, 20)
        Me.TxtNroDoc.TabIndex = 3
        Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(21, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 13)
        Me.Label15.TabIndex = 500
        Me.Label15.Text = "F.Doct."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(197, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "F.Vence"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 500
        Me.Label2.Text = "NºDoct."
        '
        'TxtIdCabeza
        '
        Me.TxtIdCabeza.Location = New System.Drawing.Point(84, 52)
        Me.TxtIdCabeza.Name = "TxtIdCabeza"
        Me.TxtIdCabeza.ReadOnly = True
        Me.TxtIdCabeza.Size = New System.Drawing.Size(62, 20)
        Me.TxtIdCabeza.TabIndex = 125
        Me.TxtIdCabeza.Visible = False
        '
        'TxtFEmision
        '
        Me.TxtFEmision.Location = New System.Drawing.Point(85, 27)
        Me.TxtFEmision.Name = "TxtFEmision"
        Me.TxtFEmision.ReadOnly = True
        Me.TxtFEmision.Size = New System.Drawing.Size(62, 20)
        Me.TxtFEmision.TabIndex = 161
        Me.TxtFEmision.Visible = False
        '
        'TxtConvMoneda
        '
        Me.TxtConvMoneda.Location = New System.Drawing.Point(802, 91)
        Me.TxtConvMoneda.MaxLength = 15
        Me.TxtConvMoneda.Name = "TxtConvMoneda"
        Me.TxtConvMoneda.ReadOnly = True
        Me.TxtConvMoneda.Size = New System.Drawing.Size(87, 20)
        Me.TxtConvMoneda.TabIndex = 173
        Me.TxtConvMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtConvMoneda.Visible = False
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.BackColor = System.Drawing.SystemColors.Window
        Me.ComboTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(98, 91)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(272, 21)
        Me.ComboTipoDoc.TabIndex = 439
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(19, 12)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 426
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(98, 55)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 412
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(168, 55)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 413
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(23, 55)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 13
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(739, 55)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 416
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1022, 55)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 11
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(769, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 23)
        Me.Label1.TabIndex = 420
        Me.Label1.Text = "Documento de Venta"
        '
        'LblTipoDoc
        '
        Me.LblTipoDoc.AutoSize = True
        Me.LblTipoDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoDoc.Location = New System.Drawing.Point(35, 94)
        Me.LblTipoDoc.Name = "LblTipoDoc"
        Me.LblTipoDoc.Size = New System.Drawing.Size(67, 13)
        Me.LblTipoDoc.TabIndex = 437
        Me.LblTipoDoc.Text = "Tipo Doct."
        '
        'TxtSolicita
        '
        Me.TxtSolicita.Location = New System.Drawing.Point(439, 414)
        Me.TxtSolicita.Name = "TxtSolicita"
        Me.TxtSolicita.Size = New System.Drawing.Size(155, 20)
        Me.TxtSolicita.TabIndex = 408
        Me.TxtSolicita.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(374, 365)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 424
        Me.Label8.Text = "Atencion"
        Me.Label8.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(374, 417)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 419
        Me.Label12.Text = "Solicita"
        Me.Label12.Visible = False
        '
        'TxtAtencion
        '
        Me.TxtAtencion.Location = New System.Drawing.Point(526, 362)
        Me.TxtAtencion.Name = "TxtAtencion"
        Me.TxtAtencion.ReadOnly = True
        Me.TxtAtencion.Size = New System.Drawing.Size(155, 20)
        Me.TxtAtencion.TabIndex = 428
        Me.TxtAtencion.Visible = False
        '
        'TxtNombreSucursal
        '
        Me.TxtNombreSucursal.Location = New System.Drawing.Point(502, 388)
        Me.TxtNombreSucursal.MaxLength = 100
        Me.TxtNombreSucursal.Name = "TxtNombreSucursal"
        Me.TxtNombreSucursal.ReadOnly = True
        Me.TxtNombreSucursal.Size = New System.Drawing.Size(155, 20)
        Me.TxtNombreSucursal.TabIndex = 430
        Me.TxtNombreSucursal.Visible = False
        '
        'ButtonAyudaAtencion
        '
        Me.ButtonAyudaAtencion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAtencion.Location = New System.Drawing.Point(502, 363)
        Me.ButtonAyudaAtencion.Name = "ButtonAyudaAtencion"
        Me.ButtonAyudaAtencion.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAtencion.TabIndex = 407
        Me.ButtonAyudaAtencion.Text = "?"
        Me.ButtonAyudaAtencion.UseVisualStyleBackColor = True
        Me.ButtonAyudaAtencion.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(374, 388)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 431
        Me.Label9.Text = "Sucursal"
        Me.Label9.Visible = False
        '
        'TxtIdAtencion
        '
        Me.TxtIdAtencion.Location = New System.Drawing.Point(439, 363)
        Me.TxtIdAtencion.Name = "TxtIdAtencion"
        Me.TxtIdAtencion.ReadOnly = True
        Me.TxtIdAtencion.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAtencion.TabIndex = 427
        Me.TxtIdAtencion.Visible = False
        '
        'TxtSucursal
        '
        Me.TxtSucursal.Location = New System.Drawing.Point(439, 388)
        Me.TxtSucursal.Name = "TxtSucursal"
        Me.TxtSucursal.ReadOnly = True
        Me.TxtSucursal.Size = New System.Drawing.Size(57, 20)
        Me.TxtSucursal.TabIndex = 433
        Me.TxtSucursal.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TxtIdLibroCabeza)
        Me.Panel1.Controls.Add(Me.LblGuia)
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.TxtEstadoDoc)
        Me.Panel1.Controls.Add(Me.TxtDocCanc)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TxtObra)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.ButtonIVA)
        Me.Panel1.Location = New System.Drawing.Point(902, 118)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(218, 167)
        Me.Panel1.TabIndex = 434
        '
        'TxtIdLibroCabeza
        '
        Me.TxtIdLibroCabeza.Location = New System.Drawing.Point(169, 6)
        Me.TxtIdLibroCabeza.Name = "TxtIdLibroCabeza"
        Me.TxtIdLibroCabeza.ReadOnly = True
        Me.TxtIdLibroCabeza.Size = New System.Drawing.Size(24, 20)
        Me.TxtIdLibroCabeza.TabIndex = 162
        Me.TxtIdLibroCabeza.Visible = False
        '
        'LblGuia
        '
        Me.LblGuia.AutoSize = True
        Me.LblGuia.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGuia.Location = New System.Drawing.Point(11, 108)
        Me.LblGuia.Name = "LblGuia"
        Me.LblGuia.Size = New System.Drawing.Size(170, 13)
        Me.LblGuia.TabIndex = 165
        Me.LblGuia.Text = "Documento que cancela guia"
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(163, 34)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 32
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(162, 59)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 33
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(73, 59)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 50
        '
        'TxtEstadoDoc
        '
        Me.TxtEstadoDoc.Location = New System.Drawing.Point(72, 34)
        Me.TxtEstadoDoc.Name = "TxtEstadoDoc"
        Me.TxtEstadoDoc.ReadOnly = True
        Me.TxtEstadoDoc.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoDoc.TabIndex = 50
        '
        'TxtDocCanc
        '
        Me.TxtDocCanc.Enabled = False
        Me.TxtDocCanc.Location = New System.Drawing.Point(14, 124)
        Me.TxtDocCanc.MaxLength = 15
        Me.TxtDocCanc.Name = "TxtDocCanc"
        Me.TxtDocCanc.ReadOnly = True
        Me.TxtDocCanc.Size = New System.Drawing.Size(191, 20)
        Me.TxtDocCanc.TabIndex = 155
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(72, 8)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtObra.TabIndex = 50
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Sucursal"
        '
        'ButtonIVA
        '
        Me.ButtonIVA.Location = New System.Drawing.Point(31, 88)
        Me.ButtonIVA.Name = "ButtonIVA"
        Me.ButtonIVA.Size = New System.Drawing.Size(137, 20)
        Me.ButtonIVA.TabIndex = 158
        Me.ButtonIVA.Text = "Distribucion de IVA"
        Me.ButtonIVA.UseVisualStyleBackColor = True
        Me.ButtonIVA.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(97, 486)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 13)
        Me.Label18.TabIndex = 177
        Me.Label18.Text = "Pagos"
        '
        'PanelPago
        '
        Me.PanelPago.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPago.Controls.Add(Me.DGVPago)
        Me.PanelPago.Location = New System.Drawing.Point(168, 489)
        Me.PanelPago.Name = "PanelPago"
        Me.PanelPago.Size = New System.Drawing.Size(848, 113)
        Me.PanelPago.TabIndex = 444
        '
        'DGVPago
        '
        Me.DGVPago.AllowUserToAddRows = False
        Me.DGVPago.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVPago.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPago.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDetalle1, Me.TipoDoc, Me.Cliente, Me.Empresa, Me.IdPer, Me.FormaPago, Me.MontoCredito, Me.Aprobado, Me.FActualiza, Me.Despacho, Me.OpcionPago, Me.Banco, Me.NroCuenta, Me.TipoCuenta, Me.Notas1})
        Me.DGVPago.Location = New System.Drawing.Point(13, 2)
        Me.DGVPago.Name = "DGVPago"
        Me.DGVPago.ReadOnly = True
        Me.DGVPago.RowHeadersWidth = 11
        Me.DGVPago.Size = New System.Drawing.Size(833, 104)
        Me.DGVPago.TabIndex = 445
        '
        'IdDetalle1
        '
        Me.IdDetalle1.DataPropertyName = "IdDetalle1"
        Me.IdDetalle1.HeaderText = "IdDetalle1"
        Me.IdDetalle1.Name = "IdDetalle1"
        Me.IdDetalle1.ReadOnly = True
        Me.IdDetalle1.Visible = False
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "TipoDoc"
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        Me.TipoDoc.Visible = False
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
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'FormaPago
        '
        Me.FormaPago.DataPropertyName = "FormaPago"
        Me.FormaPago.HeaderText = "FormaPago"
        Me.FormaPago.Name = "FormaPago"
        Me.FormaPago.ReadOnly = True
        Me.FormaPago.Visible = False
        '
        'MontoCredito
        '
        Me.MontoCredito.DataPropertyName = "MontoCredito"
        Me.MontoCredito.HeaderText = "Monto"
        Me.MontoCredito.Name = "MontoCredito"
        Me.MontoCredito.ReadOnly = True
        '
        'Aprobado
        '
        Me.Aprobado.DataPropertyName = "Aprobado"
        Me.Aprobado.HeaderText = "Aprobado"
        Me.Aprobado.Name = "Aprobado"
        Me.Aprobado.ReadOnly = True
        Me.Aprobado.Visible = False
        '
        'FActualiza
        '
        Me.FActualiza.DataPropertyName = "FActualiza"
        Me.FActualiza.HeaderText = "FActualiza"
        Me.FActualiza.Name = "FActualiza"
        Me.FActualiza.ReadOnly = True
        Me.FActualiza.Visible = False
        '
        'Despacho
        '
        Me.Despacho.DataPropertyName = "Despacho"
        Me.Despacho.HeaderText = "Despacho"
        Me.Despacho.Name = "Despacho"
        Me.Despacho.ReadOnly = True
        Me.Despacho.Visible = False
        '
        'OpcionPago
        '
        Me.OpcionPago.DataPropertyName = "OpcionPago"
        Me.OpcionPago.HeaderText = "Opcion Pago"
        Me.OpcionPago.Name = "OpcionPago"
        Me.OpcionPago.ReadOnly = True
        '
        'Banco
        '
        Me.Banco.DataPropertyName = "Banco"
        Me.Banco.HeaderText = "Banco"
        Me.Banco.Name = "Banco"
        Me.Banco.ReadOnly = True
        Me.Banco.Width = 150
        '
        'NroCuenta
        '
        Me.NroCuenta.DataPropertyName = "NroCuenta"
        Me.NroCuenta.HeaderText = "Nro Transacción"
        Me.NroCuenta.Name = "NroCuenta"
        Me.NroCuenta.ReadOnly = True
        Me.NroCuenta.Width = 150
        '
        'TipoCuenta
        '
        Me.TipoCuenta.DataPropertyName = "TipoCuenta"
        Me.TipoCuenta.HeaderText = "TipoCuenta"
        Me.TipoCuenta.Name = "TipoCuenta"
        Me.TipoCuenta.ReadOnly = True
        Me.TipoCuenta.Visible = False
        Me.TipoCuenta.Width = 150
        '
        'Notas1
        '
        Me.Notas1.DataPropertyName = "Notas1"
        Me.Notas1.HeaderText = "Notas"
        Me.Notas1.Name = "Notas1"
        Me.Notas1.ReadOnly = True
        Me.Notas1.Width = 300
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-6, 608)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1126, 47)
        Me.PictureBox4.TabIndex = 423
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-6, 49)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1127, 29)
        Me.PictureBox3.TabIndex = 422
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-6, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1127, 76)
        Me.PictureBox2.TabIndex = 421
        Me.PictureBox2.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox6.Location = New System.Drawing.Point(6, 81)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(890, 35)
        Me.PictureBox6.TabIndex = 441
        Me.PictureBox6.TabStop = False
        '
        'PanelPagos
        '
        Me.PanelPagos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPagos.Controls.Add(Me.ButtonEliminarPago)
        Me.PanelPagos.Controls.Add(Me.ButtonNuevoPago)
        Me.PanelPagos.Controls.Add(Me.ButtonEditarPago)
        Me.PanelPagos.Location = New System.Drawing.Point(1025, 491)
        Me.PanelPagos.Name = "PanelPagos"
        Me.PanelPagos.Size = New System.Drawing.Size(84, 100)
        Me.PanelPagos.TabIndex = 445
        '
        'ButtonEliminarPago
        '
        Me.ButtonEliminarPago.Location = New System.Drawing.Point(7, 59)
        Me.ButtonEliminarPago.Name = "ButtonEliminarPago"
        Me.ButtonEliminarPago.Size = New System.Drawing.Size(74, 20)
        Me.ButtonEliminarPago.TabIndex = 22
        Me.ButtonEliminarPago.Text = "Eliminar"
        Me.ButtonEliminarPago.UseVisualStyleBackColor = True
        '
        'ButtonNuevoPago
        '
        Me.ButtonNuevoPago.Location = New System.Drawing.Point(7, 7)
        Me.ButtonNuevoPago.Name = "ButtonNuevoPago"
        Me.ButtonNuevoPago.Size = New System.Drawing.Size(74, 20)
        Me.ButtonNuevoPago.TabIndex = 20
        Me.ButtonNuevoPago.Text = "Nuevo"
        Me.ButtonNuevoPago.UseVisualStyleBackColor = True
        '
        'ButtonEditarPago
        '
        Me.ButtonEditarPago.Location = New System.Drawing.Point(7, 33)
        Me.ButtonEditarPago.Name = "ButtonEditarPago"
        Me.ButtonEditarPago.Size = New System.Drawing.Size(74, 20)
        Me.ButtonEditarPago.TabIndex = 21
        Me.ButtonEditarPago.Text = "Editar"
        Me.ButtonEditarPago.UseVisualStyleBackColor = True
        '
        'btnTerminar
        '
        Me.btnTerminar.Location = New System.Drawing.Point(865, 55)
        Me.btnTerminar.Name = "btnTerminar"
        Me.btnTerminar.Size = New System.Drawing.Size(64, 20)
        Me.btnTerminar.TabIndex = 446
        Me.btnTerminar.Text = "Terminar"
        Me.btnTerminar.UseVisualStyleBackColor = True
        Me.btnTerminar.Visible = False
        '
        'FormVentaDocE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1124, 633)
        Me.Controls.Add(Me.PanelEditarNro)
        Me.Controls.Add(Me.btnTerminar)
        Me.Controls.Add(Me.PanelPagos)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PanelPago)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.ButtonVerContab)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonEditarNroDoc)
        Me.Controls.Add(Me.LblTotales)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.TxtConvMoneda)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.TxtTotalDoc)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.LblTipoDoc)
        Me.Controls.Add(Me.TxtSolicita)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtAtencion)
        Me.Controls.Add(Me.TxtNombreSucursal)
        Me.Controls.Add(Me.ButtonAyudaAtencion)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtIdAtencion)
        Me.Controls.Add(Me.TxtSucursal)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Name = "FormVentaDocE"
        Me.Text = "Documento de Venta"
        Me.PanelEditarNro.ResumeLayout(False)
        Me.PanelEditarNro.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelPago.ResumeLayout(False)
        CType(Me.DGVPago, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPagos.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
