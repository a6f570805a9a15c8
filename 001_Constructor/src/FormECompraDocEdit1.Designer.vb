Partial Class FormECompraDocEdit1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonSeleccionar1 As System.Windows.Forms.Button
    Friend WithEvents ComboTipoDoc1 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDescripcion1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtNroDoc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents PanelBusqueda As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ComboObra1 As System.Windows.Forms.ComboBox
    Friend WithEvents DTPHasta1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboEstadoAprobado1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboEstadoDoc1 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonBuscar1 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSolicita1 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelBusqueda2 As System.Windows.Forms.Panel
    Friend WithEvents DGVBuscar1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecMinimo As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtCantMinima As System.Windows.Forms.TextBox
    Friend WithEvents ComboConImpEspecifico As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtImpuestoPorc As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaImpCuentaA As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtImpuestoCuenta As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaImpCuenta As System.Windows.Forms.Button
    Friend WithEvents TxtImpuestoValor As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboImpuestoRecupera As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtImpuestoTipo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaImpuesto As System.Windows.Forms.Button
    Friend WithEvents ComboLineaExenta As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboConStock As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaUniEmbalaje As System.Windows.Forms.Button
    Friend WithEvents TxtSubTot As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtDescDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents LabelMoneda As System.Windows.Forms.Label
    Friend WithEvents TxtPrecioMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents PanelBodegaPartida As System.Windows.Forms.Panel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonAyudaUniEmbalaje = New System.Windows.Forms.Button
        Me.TxtSubTot = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtDescDet = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboImpuestoRecupera = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtFactor = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.ButtonSeleccionar1 = New System.Windows.Forms.Button
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.TxtImpuestoPorc = New System.Windows.Forms.TextBox
        Me.LabelMoneda = New System.Windows.Forms.Label
        Me.ButtonAyudaImpCuentaA = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.TxtImpuestoCuenta = New System.Windows.Forms.TextBox
        Me.ButtonAyudaImpCuenta = New System.Windows.Forms.Button
        Me.TxtPrecioMoneda = New System.Windows.Forms.TextBox
        Me.TxtImpuestoValor = New System.Windows.Forms.TextBox
        Me.ComboConStock = New System.Windows.Forms.ComboBox
        Me.TxtTotalCosto = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtCantMinima = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtPrecMinimo = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.PanelBodega = New System.Windows.Forms.Panel
        Me.ButtonAyudaBodega = New System.Windows.Forms.Button
        Me.TxtBodega = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.PanelAreaPartida = New System.Windows.Forms.Panel
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.PanelBienServicio = New System.Windows.Forms.Panel
        Me.ComboBienServ = New System.Windows.Forms.ComboBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.ComboTipo = New System.Windows.Forms.ComboBox
        Me.ComboAnticipoPe = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.ComboOpeGr = New System.Windows.Forms.ComboBox
        Me.txtMotivoOpGrat = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.ComboConImpEspecifico = New System.Windows.Forms.ComboBox
        Me.PanelImpuesto = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtImpuestoTipo = New System.Windows.Forms.TextBox
        Me.ButtonAyudaImpuesto = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.TxtCResultado = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtCuentaContable = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNroGuia = New System.Windows.Forms.TextBox
        Me.TxtIdGuia = New System.Windows.Forms.TextBox
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonAyudaRecurso1 = New System.Windows.Forms.Button
        Me.ButtonEditar1 = New System.Windows.Forms.Button
        Me.ButtonImprimir1 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonAyudaRecurso2 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ComboObra1 = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.ComboTipoDoc1 = New System.Windows.Forms.ComboBox
        Me.TxtDescripcion1 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtNroDoc1 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.SaldoFactura = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTPHasta1 = New System.Windows.Forms.DateTimePicker
        Me.DTPDesde1 = New System.Windows.Forms.DateTimePicker
        Me.Moneda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboEstadoAprobado1 = New System.Windows.Forms.ComboBox
        Me.ComboEstadoDoc1 = New System.Windows.Forms.ComboBox
        Me.ButtonBuscar1 = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label38 = New System.Windows.Forms.Label
        Me.TxtNombre1 = New System.Windows.Forms.TextBox
        Me.TxtSolicita1 = New System.Windows.Forms.TextBox
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label39 = New System.Windows.Forms.Label
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label40 = New System.Windows.Forms.Label
        Me.PanelBusqueda = New System.Windows.Forms.Panel
        Me.Label41 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PanelBusqueda2 = New System.Windows.Forms.Panel
        Me.DGVBuscar1 = New System.Windows.Forms.DataGridView
        Me.IdCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.LblImp3 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.LblImp2 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.TxtSubTotalImp = New System.Windows.Forms.TextBox
        Me.TxtPrecioMonedaImp = New System.Windows.Forms.TextBox
        Me.FlowLayoutPanel1 = New FlowLayoutPanel
        Me.Panel2 = New Panel
        Me.txtIdNV = New TextBox
        Me.TxtDescripcionOC = New TextBox
        Me.ButtonAyudaNotaVenta = New Button
        Me.TxtNumNV = New TextBox
        Me.PictureBox1 = New PictureBox
        Me.PnCCostos = New System.Windows.Forms.Panel
        Me.ComboLineaExenta = New System.Windows.Forms.ComboBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.PanelBodegaPartida = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        Me.PanelBodega.SuspendLayout()
        Me.PanelAreaPartida.SuspendLayout()
        Me.PanelBienServicio.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelImpuesto.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBusqueda.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBusqueda2.SuspendLayout()
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonAyudaUniEmbalaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUniEmbalaje.Location = New System.Drawing.Point(220, 9)
        Me.ButtonAyudaUniEmbalaje.Name = "ButtonAyudaUniEmbalaje"
        Me.ButtonAyudaUniEmbalaje.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUniEmbalaje.TabIndex = 2
        Me.ButtonAyudaUniEmbalaje.Text = "?"
        Me.ButtonAyudaUniEmbalaje.UseVisualStyleBackColor = True
        Me.TxtSubTot.Location = New System.Drawing.Point(102, 128)
        Me.TxtSubTot.MaxLength = 15
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.ReadOnly = True
        Me.TxtSubTot.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubTot.TabIndex = 247
        Me.TxtSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 177)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 263
        Me.Label18.Text = "Con Stock"
        Me.TxtDescDet.Location = New System.Drawing.Point(102, 104)
        Me.TxtDescDet.MaxLength = 15
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescDet.TabIndex = 5
        Me.TxtDescDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(17, 31)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 13)
        Me.Label23.TabIndex = 296
        Me.Label23.Text = "Impuesto %"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 231
        Me.Label7.Text = "Cantidad"
        Me.ComboImpuestoRecupera.FormattingEnabled = True
        Me.ComboImpuestoRecupera.Location = New System.Drawing.Point(394, 2)
        Me.ComboImpuestoRecupera.Name = "ComboImpuestoRecupera"
        Me.ComboImpuestoRecupera.Size = New System.Drawing.Size(59, 21)
        Me.ComboImpuestoRecupera.TabIndex = 289
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(273, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 13)
        Me.Label15.TabIndex = 295
        Me.Label15.Text = "Impuesto Recupera"
        Me.TxtFactor.Location = New System.Drawing.Point(432, 8)
        Me.TxtFactor.MaxLength = 15
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.ReadOnly = True
        Me.TxtFactor.Size = New System.Drawing.Size(45, 20)
        Me.TxtFactor.TabIndex = 220
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 241
        Me.Label2.Text = "Unidad Embalaje"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(315, 15)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 13)
        Me.Label27.TabIndex = 241
        Me.Label27.Text = "Factor"
        Me.ButtonSeleccionar1.Location = New System.Drawing.Point(472, 50)
        Me.ButtonSeleccionar1.Name = "ButtonSeleccionar1"
        Me.ButtonSeleccionar1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar1.TabIndex = 187
        Me.ButtonSeleccionar1.Text = "Seleccionar"
        Me.ButtonSeleccionar1.UseVisualStyleBackColor = True
        Me.TxtCantidad.Location = New System.Drawing.Point(102, 31)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 3
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtImpuestoPorc.Location = New System.Drawing.Point(105, 28)
        Me.TxtImpuestoPorc.MaxLength = 15
        Me.TxtImpuestoPorc.Name = "TxtImpuestoPorc"
        Me.TxtImpuestoPorc.ReadOnly = True
        Me.TxtImpuestoPorc.Size = New System.Drawing.Size(40, 20)
        Me.TxtImpuestoPorc.TabIndex = 299
        Me.TxtImpuestoPorc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(14, 59)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(79, 13)
        Me.LabelMoneda.TabIndex = 233
        Me.LabelMoneda.Text = "Precio Moneda"
        Me.ButtonAyudaImpCuentaA.Enabled = False
        Me.ButtonAyudaImpCuentaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaImpCuentaA.Location = New System.Drawing.Point(526, 28)
        Me.ButtonAyudaImpCuentaA.Name = "ButtonAyudaImpCuentaA"
        Me.ButtonAyudaImpCuentaA.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaImpCuentaA.TabIndex = 292
        Me.ButtonAyudaImpCuentaA.Text = "?"
        Me.ButtonAyudaImpCuentaA.UseVisualStyleBackColor = True
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(14, 130)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 233
        Me.Label14.Text = "SubTotal"
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(102, 9)
        Me.TxtUniEmbalaje.MaxLength = 20
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.ReadOnly = True
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(106, 20)
        Me.TxtUniEmbalaje.TabIndex = 238
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(151, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 300
        Me.Label16.Text = "$"
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(273, 31)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(115, 13)
        Me.Label24.TabIndex = 298
        Me.Label24.Text = "Impuesto Cuenta Cont."
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "Descuento %"
        Me.TxtNotas.Location = New System.Drawing.Point(102, 151)
        Me.TxtNotas.MaxLength = 60
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(487, 20)
        Me.TxtNotas.TabIndex = 6
        Me.TxtImpuestoCuenta.Location = New System.Drawing.Point(394, 28)
        Me.TxtImpuestoCuenta.MaxLength = 10
        Me.TxtImpuestoCuenta.Name = "TxtImpuestoCuenta"
        Me.TxtImpuestoCuenta.ReadOnly = True
        Me.TxtImpuestoCuenta.Size = New System.Drawing.Size(106, 20)
        Me.TxtImpuestoCuenta.TabIndex = 297
        Me.ButtonAyudaImpCuenta.Enabled = False
        Me.ButtonAyudaImpCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaImpCuenta.Location = New System.Drawing.Point(506, 28)
        Me.ButtonAyudaImpCuenta.Name = "ButtonAyudaImpCuenta"
        Me.ButtonAyudaImpCuenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaImpCuenta.TabIndex = 291
        Me.ButtonAyudaImpCuenta.Text = "?"
        Me.ButtonAyudaImpCuenta.UseVisualStyleBackColor = True
        Me.TxtPrecioMoneda.Location = New System.Drawing.Point(102, 56)
        Me.TxtPrecioMoneda.MaxLength = 15
        Me.TxtPrecioMoneda.Name = "TxtPrecioMoneda"
        Me.TxtPrecioMoneda.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecioMoneda.TabIndex = 4
        Me.TxtPrecioMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtImpuestoValor.Location = New System.Drawing.Point(170, 28)
        Me.TxtImpuestoValor.MaxLength = 15
        Me.TxtImpuestoValor.Name = "TxtImpuestoValor"
        Me.TxtImpuestoValor.Size = New System.Drawing.Size(97, 20)
        Me.TxtImpuestoValor.TabIndex = 290
        Me.TxtImpuestoValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(102, 174)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(106, 21)
        Me.ComboConStock.TabIndex = 7
        Me.TxtTotalCosto.Location = New System.Drawing.Point(423, 659)
        Me.TxtTotalCosto.MaxLength = 15
        Me.TxtTotalCosto.Name = "TxtTotalCosto"
        Me.TxtTotalCosto.ReadOnly = True
        Me.TxtTotalCosto.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalCosto.TabIndex = 446
        Me.TxtTotalCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalCosto.Visible = False
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(328, 636)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(86, 13)
        Me.Label42.TabIndex = 445
        Me.Label42.Text = "Cuenta Contable"
        Me.Label42.Visible = False
        Me.TextBox2.Location = New System.Drawing.Point(423, 633)
        Me.TextBox2.MaxLength = 10
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(106, 20)
        Me.TextBox2.TabIndex = 444
        Me.TextBox2.Visible = False
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 81)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 269
        Me.Label11.Text = "Precio $"
        Me.Panel2.Controls.Add(Me.PanelBienServicio)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.TxtPrecio.Location = New System.Drawing.Point(102, 78)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.ReadOnly = True
        Me.TxtPrecio.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio.TabIndex = 270
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 232
        Me.Label8.Text = "Notas"
        Me.TxtCantMinima.Location = New System.Drawing.Point(432, 31)
        Me.TxtCantMinima.MaxLength = 15
        Me.TxtCantMinima.Name = "TxtCantMinima"
        Me.TxtCantMinima.ReadOnly = True
        Me.TxtCantMinima.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantMinima.TabIndex = 293
        Me.TxtCantMinima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(315, 35)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 13)
        Me.Label28.TabIndex = 294
        Me.Label28.Text = "Cantidad Uni.Minima"
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(315, 59)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(92, 13)
        Me.Label29.TabIndex = 295
        Me.Label29.Text = "Precio Uni.Minima"
        Me.TxtPrecMinimo.Location = New System.Drawing.Point(432, 56)
        Me.TxtPrecMinimo.MaxLength = 15
        Me.TxtPrecMinimo.Name = "TxtPrecMinimo"
        Me.TxtPrecMinimo.ReadOnly = True
        Me.TxtPrecMinimo.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecMinimo.TabIndex = 296
        Me.TxtPrecMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(317, 133)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(202, 15)
        Me.Label30.TabIndex = 297
        Me.Label30.Text = "Indique El Valor Total Neto de la NC"
        Me.Label30.Visible = False
        Me.PanelBodega.Controls.Add(Me.ButtonAyudaBodega)
        Me.PanelBodega.Controls.Add(Me.TxtBodega)
        Me.PanelBodega.Controls.Add(Me.Label25)
        Me.PanelBodega.Location = New System.Drawing.Point(-1, 3)
        Me.PanelBodega.Name = "PanelBodega"
        Me.PanelBodega.Size = New System.Drawing.Size(580, 32)
        Me.PanelBodega.TabIndex = 290
        Me.ButtonAyudaBodega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBodega.Location = New System.Drawing.Point(214, 5)
        Me.ButtonAyudaBodega.Name = "ButtonAyudaBodega"
        Me.ButtonAyudaBodega.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaBodega.TabIndex = 290
        Me.ButtonAyudaBodega.Text = "?"
        Me.ButtonAyudaBodega.UseVisualStyleBackColor = True
        Me.TxtBodega.Location = New System.Drawing.Point(102, 5)
        Me.TxtBodega.MaxLength = 100
        Me.TxtBodega.Name = "TxtBodega"
        Me.TxtBodega.ReadOnly = True
        Me.TxtBodega.Size = New System.Drawing.Size(106, 20)
        Me.TxtBodega.TabIndex = 291
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(15, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(44, 13)
        Me.Label25.TabIndex = 287
        Me.Label25.Text = "Bodega"
        Me.PanelAreaPartida.Controls.Add(Me.TxtNombrePartida)
        Me.PanelAreaPartida.Controls.Add(Me.TxtPartida)
        Me.PanelAreaPartida.Controls.Add(Me.TxtNombreArea)
        Me.PanelAreaPartida.Controls.Add(Me.Label6)
        Me.PanelAreaPartida.Controls.Add(Me.TxtCodigoArea)
        Me.PanelAreaPartida.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.PanelAreaPartida.Controls.Add(Me.TxtIdDet)
        Me.PanelAreaPartida.Location = New System.Drawing.Point(3, 12)
        Me.PanelAreaPartida.Name = "PanelAreaPartida"
        Me.PanelAreaPartida.Size = New System.Drawing.Size(579, 56)
        Me.PanelAreaPartida.TabIndex = 289
        Me.TxtNombrePartida.Location = New System.Drawing.Point(248, 29)
        Me.TxtNombrePartida.MaxLength = 10
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.ReadOnly = True
        Me.TxtNombrePartida.Size = New System.Drawing.Size(282, 20)
        Me.TxtNombrePartida.TabIndex = 259
        Me.TxtPartida.Location = New System.Drawing.Point(103, 29)
        Me.TxtPartida.MaxLength = 10
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(106, 20)
        Me.TxtPartida.TabIndex = 258
        Me.TxtNombreArea.Location = New System.Drawing.Point(248, 3)
        Me.TxtNombreArea.MaxLength = 10
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(282, 20)
        Me.TxtNombreArea.TabIndex = 257
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 256
        Me.Label6.Text = "Area/Partida"
        Me.TxtCodigoArea.Location = New System.Drawing.Point(103, 3)
        Me.TxtCodigoArea.MaxLength = 10
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(106, 20)
        Me.TxtCodigoArea.TabIndex = 255
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(215, 3)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 254
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        Me.TxtIdDet.Location = New System.Drawing.Point(188, 28)
        Me.TxtIdDet.MaxLength = 10
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.ReadOnly = True
        Me.TxtIdDet.Size = New System.Drawing.Size(51, 20)
        Me.TxtIdDet.TabIndex = 260
        Me.TxtIdDet.Visible = False
        Me.PanelBienServicio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBienServicio.Controls.Add(Me.ComboBienServ)
        Me.PanelBienServicio.Controls.Add(Me.Label77)
        Me.PanelBienServicio.Controls.Add(Me.Label78)
        Me.PanelBienServicio.Controls.Add(Me.ComboTipo)
        Me.PanelBienServicio.Controls.Add(Me.ComboAnticipoPe)
        Me.PanelBienServicio.Controls.Add(Me.Label47)
        Me.PanelBienServicio.Controls.Add(Me.Label46)
        Me.PanelBienServicio.Controls.Add(Me.ComboOpeGr)
        Me.PanelBienServicio.Controls.Add(Me.txtMotivoOpGrat)
        Me.PanelBienServicio.Controls.Add(Me.Label76)
        Me.PanelBienServicio.Location = New System.Drawing.Point(3, 288)
        Me.PanelBienServicio.Name = "PanelBienServicio"
        Me.PanelBienServicio.Size = New System.Drawing.Size(614, 86)
        Me.PanelBienServicio.TabIndex = 429
        Me.ComboBienServ.FormattingEnabled = True
        Me.ComboBienServ.Location = New System.Drawing.Point(102, 6)
        Me.ComboBienServ.Name = "ComboBienServ"
        Me.ComboBienServ.Size = New System.Drawing.Size(99, 21)
        Me.ComboBienServ.TabIndex = 327
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(14, 10)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(71, 13)
        Me.Label77.TabIndex = 328
        Me.Label77.Text = "Bien/Servicio"
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(220, 10)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(28, 13)
        Me.Label78.TabIndex = 330
        Me.Label78.Text = "Tipo"
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(260, 7)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(99, 21)
        Me.ComboTipo.TabIndex = 329
        Me.ComboAnticipoPe.FormattingEnabled = True
        Me.ComboAnticipoPe.Location = New System.Drawing.Point(102, 31)
        Me.ComboAnticipoPe.Name = "ComboAnticipoPe"
        Me.ComboAnticipoPe.Size = New System.Drawing.Size(99, 21)
        Me.ComboAnticipoPe.TabIndex = 333
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(14, 35)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(57, 13)
        Me.Label47.TabIndex = 334
        Me.Label47.Text = "¿Anticipo?"
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(14, 59)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(85, 13)
        Me.Label46.TabIndex = 332
        Me.Label46.Text = "¿Oper. Gratuita?"
        Me.ComboOpeGr.FormattingEnabled = True
        Me.ComboOpeGr.Location = New System.Drawing.Point(102, 56)
        Me.ComboOpeGr.Name = "ComboOpeGr"
        Me.ComboOpeGr.Size = New System.Drawing.Size(99, 21)
        Me.ComboOpeGr.TabIndex = 331
        Me.txtMotivoOpGrat.Location = New System.Drawing.Point(320, 56)
        Me.txtMotivoOpGrat.MaxLength = 15
        Me.txtMotivoOpGrat.Name = "txtMotivoOpGrat"
        Me.txtMotivoOpGrat.Size = New System.Drawing.Size(268, 20)
        Me.txtMotivoOpGrat.TabIndex = 325
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(220, 59)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(99, 13)
        Me.Label76.TabIndex = 326
        Me.Label76.Text = "Motivo Op. Gratuita"
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(3, 380)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(614, 27)
        Me.Panel3.TabIndex = 425
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.ComboConImpEspecifico)
        Me.Panel4.Controls.Add(Me.PanelImpuesto)
        Me.Panel4.Location = New System.Drawing.Point(3, 413)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(614, 95)
        Me.Panel4.TabIndex = 427
        Me.ComboConImpEspecifico.FormattingEnabled = True
        Me.ComboConImpEspecifico.Location = New System.Drawing.Point(150, 9)
        Me.ComboConImpEspecifico.Name = "ComboConImpEspecifico"
        Me.ComboConImpEspecifico.Size = New System.Drawing.Size(64, 21)
        Me.ComboConImpEspecifico.TabIndex = 291
        Me.PanelImpuesto.Controls.Add(Me.TxtImpuestoPorc)
        Me.PanelImpuesto.Controls.Add(Me.Label16)
        Me.PanelImpuesto.Controls.Add(Me.ButtonAyudaImpCuentaA)
        Me.PanelImpuesto.Controls.Add(Me.Label24)
        Me.PanelImpuesto.Controls.Add(Me.TxtImpuestoCuenta)
        Me.PanelImpuesto.Controls.Add(Me.ButtonAyudaImpCuenta)
        Me.PanelImpuesto.Controls.Add(Me.TxtImpuestoValor)
        Me.PanelImpuesto.Controls.Add(Me.Label23)
        Me.PanelImpuesto.Controls.Add(Me.ComboImpuestoRecupera)
        Me.PanelImpuesto.Controls.Add(Me.Label15)
        Me.PanelImpuesto.Controls.Add(Me.Label4)
        Me.PanelImpuesto.Controls.Add(Me.TxtImpuestoTipo)
        Me.PanelImpuesto.Controls.Add(Me.ButtonAyudaImpuesto)
        Me.PanelImpuesto.Location = New System.Drawing.Point(5, 30)
        Me.PanelImpuesto.Name = "PanelImpuesto"
        Me.PanelImpuesto.Size = New System.Drawing.Size(574, 56)
        Me.PanelImpuesto.TabIndex = 288
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 294
        Me.Label4.Text = "Impuesto Tipo"
        Me.TxtImpuestoTipo.Location = New System.Drawing.Point(105, 3)
        Me.TxtImpuestoTipo.MaxLength = 10
        Me.TxtImpuestoTipo.Name = "TxtImpuestoTipo"
        Me.TxtImpuestoTipo.ReadOnly = True
        Me.TxtImpuestoTipo.Size = New System.Drawing.Size(106, 20)
        Me.TxtImpuestoTipo.TabIndex = 293
        Me.ButtonAyudaImpuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaImpuesto.Location = New System.Drawing.Point(217, 3)
        Me.ButtonAyudaImpuesto.Name = "ButtonAyudaImpuesto"
        Me.ButtonAyudaImpuesto.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaImpuesto.TabIndex = 288
        Me.ButtonAyudaImpuesto.Text = "?"
        Me.ButtonAyudaImpuesto.UseVisualStyleBackColor = True
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(151, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 300
        Me.Label9.Text = "$"
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(273, 31)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(115, 13)
        Me.Label20.TabIndex = 298
        Me.Label20.Text = "Impuesto Cuenta Cont."
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(17, 31)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(61, 13)
        Me.Label43.TabIndex = 296
        Me.Label43.Text = "Impuesto %"
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(273, 5)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(100, 13)
        Me.Label44.TabIndex = 295
        Me.Label44.Text = "Impuesto Recupera"
        Me.TxtCResultado.Location = New System.Drawing.Point(183, 633)
        Me.TxtCResultado.MaxLength = 10
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(106, 20)
        Me.TxtCResultado.TabIndex = 443
        Me.TxtCResultado.Visible = False
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(298, 643)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(61, 13)
        Me.Label26.TabIndex = 442
        Me.Label26.Text = "Total Costo"
        Me.Label26.Visible = False
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(362, 660)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 13)
        Me.Label22.TabIndex = 441
        Me.Label22.Text = "C.Resultado"
        Me.Label22.Visible = False
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(270, 659)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 440
        Me.Label21.Text = "C.Resultado"
        Me.Label21.Visible = False
        Me.TxtCuentaContable.Location = New System.Drawing.Point(36, 650)
        Me.TxtCuentaContable.MaxLength = 10
        Me.TxtCuentaContable.Name = "TxtCuentaContable"
        Me.TxtCuentaContable.ReadOnly = True
        Me.TxtCuentaContable.Size = New System.Drawing.Size(106, 20)
        Me.TxtCuentaContable.TabIndex = 438
        Me.TxtCuentaContable.Visible = False
        Me.TextBox1.Location = New System.Drawing.Point(156, 650)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(106, 20)
        Me.TextBox1.TabIndex = 439
        Me.TextBox1.Visible = False
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(245, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(273, 15)
        Me.Label31.TabIndex = 298
        Me.Label31.Text = "Seleccione el Recurso a solicitar Nota de Crédito"
        Me.Label31.Visible = False
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(826, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(284, 23)
        Me.Label12.TabIndex = 433
        Me.Label12.Text = "Documento de Compra Edición"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 230
        Me.Label3.Text = "Nombre"
        Me.TxtNroGuia.Location = New System.Drawing.Point(103, 32)
        Me.TxtNroGuia.Name = "TxtNroGuia"
        Me.TxtNroGuia.ReadOnly = True
        Me.TxtNroGuia.Size = New System.Drawing.Size(106, 20)
        Me.TxtNroGuia.TabIndex = 255
        Me.TxtNroGuia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdGuia.Location = New System.Drawing.Point(90, 32)
        Me.TxtIdGuia.Name = "TxtIdGuia"
        Me.TxtIdGuia.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdGuia.TabIndex = 254
        Me.TxtIdGuia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdGuia.Visible = False
        Me.TxtNombre.Location = New System.Drawing.Point(103, 58)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(280, 20)
        Me.TxtNombre.TabIndex = 225
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(389, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 240
        Me.Label5.Text = "Unidad"
        Me.TxtUnidad.Location = New System.Drawing.Point(441, 58)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(103, 20)
        Me.TxtUnidad.TabIndex = 239
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(245, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(164, 13)
        Me.Label17.TabIndex = 251
        Me.Label17.Text = "Ayuda desde Guias de despacho"
        Me.Label17.Visible = False
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(1032, 45)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 429
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonAyudaRecurso1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso1.Location = New System.Drawing.Point(222, 8)
        Me.ButtonAyudaRecurso1.Name = "ButtonAyudaRecurso1"
        Me.ButtonAyudaRecurso1.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso1.TabIndex = 0
        Me.ButtonAyudaRecurso1.Text = "?"
        Me.ButtonAyudaRecurso1.UseVisualStyleBackColor = True
        Me.ButtonEditar1.Location = New System.Drawing.Point(183, 47)
        Me.ButtonEditar1.Name = "ButtonEditar1"
        Me.ButtonEditar1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar1.TabIndex = 430
        Me.ButtonEditar1.Text = "Editar"
        Me.ButtonEditar1.UseVisualStyleBackColor = True
        Me.ButtonEditar1.Visible = False
        Me.ButtonImprimir1.Location = New System.Drawing.Point(94, 47)
        Me.ButtonImprimir1.Name = "ButtonImprimir1"
        Me.ButtonImprimir1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir1.TabIndex = 431
        Me.ButtonImprimir1.Text = "Imprimir"
        Me.ButtonImprimir1.UseVisualStyleBackColor = True
        Me.ButtonImprimir1.Visible = False
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.TxtNroGuia)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtIdGuia)
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtUnidad)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.ButtonAyudaRecurso2)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.ButtonAyudaRecurso1)
        Me.Panel1.Controls.Add(Me.TxtIdDetalle)
        Me.Panel1.Controls.Add(Me.TxtIdRec)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(598, 73)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(614, 90)
        Me.Panel1.TabIndex = 435
        Me.ButtonAyudaRecurso2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso2.Location = New System.Drawing.Point(222, 29)
        Me.ButtonAyudaRecurso2.Name = "ButtonAyudaRecurso2"
        Me.ButtonAyudaRecurso2.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso2.TabIndex = 1
        Me.ButtonAyudaRecurso2.Text = "?"
        Me.ButtonAyudaRecurso2.UseVisualStyleBackColor = True
        Me.ButtonAyudaRecurso2.Visible = False
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(245, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(166, 13)
        Me.Label10.TabIndex = 243
        Me.Label10.Text = "Ayuda desde Ordenes de Compra"
        Me.TxtIdDetalle.Location = New System.Drawing.Point(441, 11)
        Me.TxtIdDetalle.Name = "TxtIdDetalle"
        Me.TxtIdDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdDetalle.TabIndex = 236
        Me.TxtIdDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdDetalle.Visible = False
        Me.TxtIdRec.Location = New System.Drawing.Point(103, 7)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec.TabIndex = 215
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(71, 13)
        Me.Label19.TabIndex = 228
        Me.Label19.Text = "NºReferencia"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 228
        Me.Label1.Text = "Codigo Recurso"
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-6, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1227, 29)
        Me.PictureBox3.TabIndex = 434
        Me.PictureBox3.TabStop = False
        Me.ComboObra1.Enabled = False
        Me.ComboObra1.FormattingEnabled = True
        Me.ComboObra1.Location = New System.Drawing.Point(380, 31)
        Me.ComboObra1.Name = "ComboObra1"
        Me.ComboObra1.Size = New System.Drawing.Size(104, 21)
        Me.ComboObra1.TabIndex = 171
        Me.ComboObra1.Visible = False
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(397, 13)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(48, 13)
        Me.Label32.TabIndex = 184
        Me.Label32.Text = "TipoDoc"
        Me.Label32.Visible = False
        Me.ComboTipoDoc1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboTipoDoc1.FormattingEnabled = True
        Me.ComboTipoDoc1.Location = New System.Drawing.Point(400, 8)
        Me.ComboTipoDoc1.Name = "ComboTipoDoc1"
        Me.ComboTipoDoc1.Size = New System.Drawing.Size(104, 21)
        Me.ComboTipoDoc1.TabIndex = 183
        Me.ComboTipoDoc1.Visible = False
        Me.TxtDescripcion1.Location = New System.Drawing.Point(224, 47)
        Me.TxtDescripcion1.Name = "TxtDescripcion1"
        Me.TxtDescripcion1.Size = New System.Drawing.Size(204, 20)
        Me.TxtDescripcion1.TabIndex = 168
        Me.TxtDescripcion1.Visible = False
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(153, 50)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(63, 13)
        Me.Label33.TabIndex = 182
        Me.Label33.Text = "Descripcion"
        Me.Label33.Visible = False
        Me.TxtNroDoc1.Location = New System.Drawing.Point(72, 47)
        Me.TxtNroDoc1.Name = "TxtNroDoc1"
        Me.TxtNroDoc1.Size = New System.Drawing.Size(75, 20)
        Me.TxtNroDoc1.TabIndex = 165
        Me.TxtNroDoc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNroDoc1.Visible = False
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(25, 50)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 13)
        Me.Label34.TabIndex = 181
        Me.Label34.Text = "NºDoct."
        Me.Label34.Visible = False
        Me.SaldoFactura.DataPropertyName = "SaldoFactura"
        Me.SaldoFactura.DefaultCellStyle = DataGridViewCellStyle6
        Me.SaldoFactura.HeaderText = "SaldoFactura"
        Me.SaldoFactura.Name = "SaldoFactura"
        Me.SaldoFactura.ReadOnly = True
        Me.SaldoFactura.Width = 90
        Me.DTPHasta1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta1.Location = New System.Drawing.Point(224, 23)
        Me.DTPHasta1.Name = "DTPHasta1"
        Me.DTPHasta1.Size = New System.Drawing.Size(103, 20)
        Me.DTPHasta1.TabIndex = 164
        Me.DTPHasta1.Visible = False
        Me.DTPDesde1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde1.Location = New System.Drawing.Point(72, 23)
        Me.DTPDesde1.Name = "DTPDesde1"
        Me.DTPDesde1.Size = New System.Drawing.Size(103, 20)
        Me.DTPDesde1.TabIndex = 163
        Me.DTPDesde1.Visible = False
        Me.Moneda.DataPropertyName = "Moneda"
        Me.Moneda.HeaderText = "Moneda"
        Me.Moneda.Name = "Moneda"
        Me.Moneda.ReadOnly = True
        Me.ComboEstadoAprobado1.FormattingEnabled = True
        Me.ComboEstadoAprobado1.Location = New System.Drawing.Point(362, 32)
        Me.ComboEstadoAprobado1.Name = "ComboEstadoAprobado1"
        Me.ComboEstadoAprobado1.Size = New System.Drawing.Size(103, 21)
        Me.ComboEstadoAprobado1.TabIndex = 170
        Me.ComboEstadoAprobado1.Visible = False
        Me.ComboEstadoDoc1.FormattingEnabled = True
        Me.ComboEstadoDoc1.Location = New System.Drawing.Point(370, 8)
        Me.ComboEstadoDoc1.Name = "ComboEstadoDoc1"
        Me.ComboEstadoDoc1.Size = New System.Drawing.Size(103, 21)
        Me.ComboEstadoDoc1.TabIndex = 169
        Me.ComboEstadoDoc1.Visible = False
        Me.ButtonBuscar1.Location = New System.Drawing.Point(472, 21)
        Me.ButtonBuscar1.Name = "ButtonBuscar1"
        Me.ButtonBuscar1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar1.TabIndex = 172
        Me.ButtonBuscar1.Text = "Buscar"
        Me.ButtonBuscar1.UseVisualStyleBackColor = True
        Me.ButtonBuscar1.Visible = False
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(25, 26)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(38, 13)
        Me.Label35.TabIndex = 179
        Me.Label35.Text = "Desde"
        Me.Label35.Visible = False
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(181, 26)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 13)
        Me.Label36.TabIndex = 180
        Me.Label36.Text = "Hasta"
        Me.Label36.Visible = False
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(383, 12)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(30, 13)
        Me.Label37.TabIndex = 178
        Me.Label37.Text = "Obra"
        Me.Label37.Visible = False
        Me.Neto.DataPropertyName = "Neto"
        Me.Neto.DefaultCellStyle = DataGridViewCellStyle7
        Me.Neto.HeaderText = "Neto"
        Me.Neto.Name = "Neto"
        Me.Neto.ReadOnly = True
        Me.Neto.Width = 90
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(377, 16)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(53, 13)
        Me.Label38.TabIndex = 177
        Me.Label38.Text = "Aprobado"
        Me.Label38.Visible = False
        Me.TxtNombre1.Location = New System.Drawing.Point(370, 8)
        Me.TxtNombre1.Name = "TxtNombre1"
        Me.TxtNombre1.Size = New System.Drawing.Size(104, 20)
        Me.TxtNombre1.TabIndex = 167
        Me.TxtNombre1.Visible = False
        Me.TxtSolicita1.Location = New System.Drawing.Point(362, 11)
        Me.TxtSolicita1.Name = "TxtSolicita1"
        Me.TxtSolicita1.Size = New System.Drawing.Size(104, 20)
        Me.TxtSolicita1.TabIndex = 166
        Me.TxtSolicita1.Visible = False
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 160
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(367, 10)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 13)
        Me.Label39.TabIndex = 175
        Me.Label39.Text = "Proveedor"
        Me.Label39.Visible = False
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "FEmision"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 70
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(383, 15)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(40, 13)
        Me.Label40.TabIndex = 176
        Me.Label40.Text = "Estado"
        Me.Label40.Visible = False
        Me.PanelBusqueda.Controls.Add(Me.ButtonSeleccionar1)
        Me.PanelBusqueda.Controls.Add(Me.ComboTipoDoc1)
        Me.PanelBusqueda.Controls.Add(Me.Label32)
        Me.PanelBusqueda.Controls.Add(Me.TxtDescripcion1)
        Me.PanelBusqueda.Controls.Add(Me.Label33)
        Me.PanelBusqueda.Controls.Add(Me.TxtNroDoc1)
        Me.PanelBusqueda.Controls.Add(Me.Label34)
        Me.PanelBusqueda.Controls.Add(Me.ComboObra1)
        Me.PanelBusqueda.Controls.Add(Me.DTPHasta1)
        Me.PanelBusqueda.Controls.Add(Me.DTPDesde1)
        Me.PanelBusqueda.Controls.Add(Me.ComboEstadoAprobado1)
        Me.PanelBusqueda.Controls.Add(Me.ComboEstadoDoc1)
        Me.PanelBusqueda.Controls.Add(Me.ButtonBuscar1)
        Me.PanelBusqueda.Controls.Add(Me.Label35)
        Me.PanelBusqueda.Controls.Add(Me.Label36)
        Me.PanelBusqueda.Controls.Add(Me.Label37)
        Me.PanelBusqueda.Controls.Add(Me.Label38)
        Me.PanelBusqueda.Controls.Add(Me.TxtNombre1)
        Me.PanelBusqueda.Controls.Add(Me.TxtSolicita1)
        Me.PanelBusqueda.Controls.Add(Me.Label39)
        Me.PanelBusqueda.Controls.Add(Me.Label40)
        Me.PanelBusqueda.Controls.Add(Me.Label41)
        Me.PanelBusqueda.Controls.Add(Me.PictureBox4)
        Me.PanelBusqueda.Controls.Add(Me.PanelBusqueda2)
        Me.PanelBusqueda.Location = New System.Drawing.Point(-6, 73)
        Me.PanelBusqueda.Name = "PanelBusqueda"
        Me.PanelBusqueda.Size = New System.Drawing.Size(594, 545)
        Me.PanelBusqueda.TabIndex = 437
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(372, 9)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(41, 13)
        Me.Label41.TabIndex = 174
        Me.Label41.Text = "Solicita"
        Me.Label41.Visible = False
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(9, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(575, 77)
        Me.PictureBox4.TabIndex = 173
        Me.PictureBox4.TabStop = False
        Me.PanelBusqueda2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBusqueda2.Controls.Add(Me.DGVBuscar1)
        Me.PanelBusqueda2.Location = New System.Drawing.Point(10, 86)
        Me.PanelBusqueda2.Name = "PanelBusqueda2"
        Me.PanelBusqueda2.Size = New System.Drawing.Size(573, 459)
        Me.PanelBusqueda2.TabIndex = 188
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar1.AllowUserToAddRows = False
        Me.DGVBuscar1.AllowUserToDeleteRows = False
        Me.DGVBuscar1.AllowUserToOrderColumns = True
        Me.DGVBuscar1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVBuscar1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCabeza, Me.NroDoc, Me.FEmision, Me.Descripcion, Me.Neto, Me.SaldoFactura, Me.Moneda, Me.Proveedor})
        Me.DGVBuscar1.DefaultCellStyle = DataGridViewCellStyle9
        Me.DGVBuscar1.Location = New System.Drawing.Point(3, 6)
        Me.DGVBuscar1.Name = "DGVBuscar1"
        Me.DGVBuscar1.ReadOnly = True
        Me.DGVBuscar1.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGVBuscar1.RowHeadersWidth = 11
        Me.DGVBuscar1.RowTemplate.Height = 15
        Me.DGVBuscar1.Size = New System.Drawing.Size(563, 451)
        Me.DGVBuscar1.TabIndex = 185
        Me.IdCabeza.DataPropertyName = "IdCabeza"
        Me.IdCabeza.HeaderText = "IdCabeza"
        Me.IdCabeza.Name = "IdCabeza"
        Me.IdCabeza.ReadOnly = True
        Me.IdCabeza.Visible = False
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "NroDoc"
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        Me.NroDoc.Width = 50
        Me.Proveedor.DataPropertyName = "Proveedor"
        Me.Proveedor.HeaderText = "Proveedor"
        Me.Proveedor.Name = "Proveedor"
        Me.Proveedor.ReadOnly = True
        Me.Proveedor.Visible = False
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1139, 10)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 436
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-6, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1227, 45)
        Me.PictureBox2.TabIndex = 432
        Me.PictureBox2.TabStop = False
        Me.LblImp3.AutoSize = True
        Me.LblImp3.Location = New System.Drawing.Point(252, 115)
        Me.LblImp3.Name = "LblImp3"
        Me.LblImp3.Size = New System.Drawing.Size(27, 13)
        Me.LblImp3.TabIndex = 453
        Me.LblImp3.Text = " IVA"
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(224, 115)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(31, 13)
        Me.Label49.TabIndex = 452
        Me.Label49.Text = "Total"
        Me.LblImp2.AutoSize = True
        Me.LblImp2.Location = New System.Drawing.Point(251, 41)
        Me.LblImp2.Name = "LblImp2"
        Me.LblImp2.Size = New System.Drawing.Size(27, 13)
        Me.LblImp2.TabIndex = 451
        Me.LblImp2.Text = " IVA"
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(230, 41)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(26, 13)
        Me.Label50.TabIndex = 450
        Me.Label50.Text = "Con"
        Me.TxtSubTotalImp.Location = New System.Drawing.Point(214, 128)
        Me.TxtSubTotalImp.MaxLength = 15
        Me.TxtSubTotalImp.Name = "TxtSubTotalImp"
        Me.TxtSubTotalImp.ReadOnly = True
        Me.TxtSubTotalImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtSubTotalImp.TabIndex = 449
        Me.TxtSubTotalImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPrecioMonedaImp.Location = New System.Drawing.Point(215, 56)
        Me.TxtPrecioMonedaImp.MaxLength = 15
        Me.TxtPrecioMonedaImp.Name = "TxtPrecioMonedaImp"
        Me.TxtPrecioMonedaImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtPrecioMonedaImp.TabIndex = 448
        Me.TxtPrecioMonedaImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TxtTotalCosto)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TxtCResultado)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TxtCuentaContable)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEditar1)
        Me.Controls.Add(Me.ButtonImprimir1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PanelBusqueda)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox2)
        Me.PanelBodega.ResumeLayout(False)
        Me.PanelBodega.PerformLayout()
        Me.PanelAreaPartida.ResumeLayout(False)
        Me.PanelAreaPartida.PerformLayout()
        Me.PanelBienServicio.ResumeLayout(False)
        Me.PanelBienServicio.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanelImpuesto.ResumeLayout(False)
        Me.PanelImpuesto.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBusqueda.ResumeLayout(False)
        Me.PanelBusqueda.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBusqueda2.ResumeLayout(False)
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(8, 608)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        ' Panel2 holds the line's fields as FormECompraDocEdit1M lays them out (quantities and prices,
        ' store or area and item, goods or service, exempt line, specific tax, sales note). The code
        ' places Panel1 over Panel2's top (both near y 76), so the fields start below it.
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblImp3, Me.TxtPrecio, Me.Label49, Me.TxtFactor, Me.LblImp2, Me.Label2, Me.Label50, Me.ButtonAyudaUniEmbalaje, Me.TxtSubTotalImp, Me.Label27, Me.TxtPrecioMonedaImp, Me.TxtSubTot, Me.Label18, Me.Label7, Me.ComboConStock, Me.TxtDescDet, Me.Label11, Me.TxtCantidad, Me.LabelMoneda, Me.TxtPrecioMoneda, Me.Label13, Me.TxtNotas, Me.Label14, Me.Label8, Me.TxtCantMinima, Me.TxtUniEmbalaje, Me.Label28, Me.Label29, Me.TxtPrecMinimo, Me.Label30})
        Me.Panel5.Location = New System.Drawing.Point(3, 95)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(614, 198)
        Me.PanelBodegaPartida.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBodegaPartida.Controls.Add(Me.PanelBodega)
        Me.PanelBodegaPartida.Controls.Add(Me.PanelAreaPartida)
        Me.PanelBodegaPartida.Location = New System.Drawing.Point(3, 299)
        Me.PanelBodegaPartida.Name = "PanelBodegaPartida"
        Me.PanelBodegaPartida.Size = New System.Drawing.Size(614, 75)
        Me.PanelBienServicio.Location = New System.Drawing.Point(3, 380)
        Me.Label20.Location = New System.Drawing.Point(14, 5)
        Me.Label20.Text = "Linea Exenta"
        Me.ComboLineaExenta.Location = New System.Drawing.Point(103, 2)
        Me.ComboLineaExenta.Size = New System.Drawing.Size(64, 21)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.ComboLineaExenta)
        Me.Panel3.Location = New System.Drawing.Point(3, 472)
        Me.Panel4.Location = New System.Drawing.Point(3, 505)
        Me.Label43.Location = New System.Drawing.Point(14, 8)
        Me.Label43.Text = "Nota de Venta"
        Me.TxtNumNV.Location = New System.Drawing.Point(102, 5)
        Me.TxtNumNV.Size = New System.Drawing.Size(106, 20)
        Me.ButtonAyudaNotaVenta.Location = New System.Drawing.Point(214, 5)
        Me.ButtonAyudaNotaVenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaNotaVenta.Text = "?"
        Me.TxtDescripcionOC.Location = New System.Drawing.Point(238, 5)
        Me.TxtDescripcionOC.Size = New System.Drawing.Size(300, 20)
        Me.txtIdNV.Name = "txtIdNV"
        Me.txtIdNV.Visible = False
        Me.TxtNumNV.Name = "TxtNumNV"
        Me.TxtDescripcionOC.Name = "TxtDescripcionOC"
        Me.ButtonAyudaNotaVenta.Name = "ButtonAyudaNotaVenta"
        Me.ComboLineaExenta.Name = "ComboLineaExenta"
        Me.Label44.Location = New System.Drawing.Point(14, 12)
        Me.Label44.Text = "Con Imp.Especifico"
        Me.Panel4.Controls.Add(Me.Label44)
        Me.PnCCostos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnCCostos.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label43, Me.TxtNumNV, Me.ButtonAyudaNotaVenta, Me.TxtDescripcionOC, Me.txtIdNV})
        Me.PnCCostos.Location = New System.Drawing.Point(3, 606)
        Me.PnCCostos.Name = "PnCCostos"
        Me.PnCCostos.Size = New System.Drawing.Size(614, 32)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.PanelBodegaPartida)
        Me.Panel2.Controls.Add(Me.PnCCostos)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Location = New System.Drawing.Point(9, 76)
        Me.Panel2.Size = New System.Drawing.Size(617, 641)
        Me.Controls.Add(Me.Panel2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Location = New System.Drawing.Point(968, 608)
        Me.PictureBox1.Size = New System.Drawing.Size(150, 20)
        Me.Controls.Add(Me.PictureBox1)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "FormECompraDocEdit1"
        Me.Text = "Form5"
        Me.AutoScroll = True
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
