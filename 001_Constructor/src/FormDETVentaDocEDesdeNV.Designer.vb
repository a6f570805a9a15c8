<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDETVentaDocEDesdeNV
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnBuscar = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtNroNV = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox()
        Me.txtidguia = New System.Windows.Forms.TextBox()
        Me.TxtFlete = New System.Windows.Forms.TextBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdODetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroOCObra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Habitacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hasta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldociva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FleteUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalFlete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Factor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Moneda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModoOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoNV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtBodega = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboConStock = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtFactor = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtiva = New System.Windows.Forms.TextBox()
        Me.PnFleteUnitario = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtFleteUnitario = New System.Windows.Forms.TextBox()
        Me.PnFleteTotal = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtFleteTotal = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtNetoImp = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.LblImp2 = New System.Windows.Forms.Label()
        Me.TxtTotalImp = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.LblImp3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.pnBuscar.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PnFleteUnitario.SuspendLayout()
        Me.PnFleteTotal.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnBuscar
        '
        Me.pnBuscar.Controls.Add(Me.Label24)
        Me.pnBuscar.Controls.Add(Me.TxtNroNV)
        Me.pnBuscar.Controls.Add(Me.TxtIdPer)
        Me.pnBuscar.Controls.Add(Me.TxtIdDetalle)
        Me.pnBuscar.Controls.Add(Me.txtidguia)
        Me.pnBuscar.Controls.Add(Me.TxtFlete)
        Me.pnBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBuscar.Location = New System.Drawing.Point(0, 0)
        Me.pnBuscar.Name = "pnBuscar"
        Me.pnBuscar.Size = New System.Drawing.Size(984, 32)
        Me.pnBuscar.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(76, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Nº Nota Venta"
        '
        'TxtNroNV
        '
        Me.TxtNroNV.Location = New System.Drawing.Point(88, 6)
        Me.TxtNroNV.Name = "TxtNroNV"
        Me.TxtNroNV.ReadOnly = True
        Me.TxtNroNV.Size = New System.Drawing.Size(90, 20)
        Me.TxtNroNV.TabIndex = 1
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(328, 6)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(22, 20)
        Me.TxtIdPer.TabIndex = 2
        Me.TxtIdPer.Visible = False
        '
        'TxtIdDetalle
        '
        Me.TxtIdDetalle.Location = New System.Drawing.Point(356, 6)
        Me.TxtIdDetalle.Name = "TxtIdDetalle"
        Me.TxtIdDetalle.ReadOnly = True
        Me.TxtIdDetalle.Size = New System.Drawing.Size(22, 20)
        Me.TxtIdDetalle.TabIndex = 3
        Me.TxtIdDetalle.Visible = False
        '
        'txtidguia
        '
        Me.txtidguia.Location = New System.Drawing.Point(384, 6)
        Me.txtidguia.Name = "txtidguia"
        Me.txtidguia.ReadOnly = True
        Me.txtidguia.Size = New System.Drawing.Size(22, 20)
        Me.txtidguia.TabIndex = 4
        Me.txtidguia.Visible = False
        '
        'TxtFlete
        '
        Me.TxtFlete.Location = New System.Drawing.Point(412, 6)
        Me.TxtFlete.Name = "TxtFlete"
        Me.TxtFlete.ReadOnly = True
        Me.TxtFlete.Size = New System.Drawing.Size(37, 20)
        Me.TxtFlete.TabIndex = 5
        Me.TxtFlete.Visible = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.ColumnHeadersHeight = 21
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdODetalle, Me.NroOCObra, Me.FEmision, Me.IdRec, Me.Nombre, Me.Habitacion, Me.Unidad, Me.UniEmbalaje, Me.Desde, Me.Hasta, Me.Cantidad, Me.CantSaldo, Me.Precio, Me.ValSaldo, Me.DescDet, Me.Saldociva, Me.FleteUnitario, Me.TotalFlete, Me.Factor, Me.Notas, Me.Moneda, Me.Clase, Me.NombreClase, Me.ModoOC, Me.TipoNV})
        Me.DGVBuscar.Location = New System.Drawing.Point(0, 34)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 20
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVBuscar.Size = New System.Drawing.Size(984, 390)
        Me.DGVBuscar.TabIndex = 1
        '
        'IdODetalle
        '
        Me.IdODetalle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdODetalle.DataPropertyName = "IdODetalle"
        Me.IdODetalle.HeaderText = "IdODetalle"
        Me.IdODetalle.Name = "IdODetalle"
        Me.IdODetalle.ReadOnly = True
        Me.IdODetalle.Visible = False
        '
        'NroOCObra
        '
        Me.NroOCObra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NroOCObra.DataPropertyName = "NroOCObra"
        Me.NroOCObra.HeaderText = "NV"
        Me.NroOCObra.Name = "NroOCObra"
        Me.NroOCObra.ReadOnly = True
        Me.NroOCObra.Width = 45
        '
        'FEmision
        '
        Me.FEmision.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "F.Emision"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 67
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 55
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.FillWeight = 250.0!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 200
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Habitacion
        '
        Me.Habitacion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Habitacion.DataPropertyName = "Habitacion"
        Me.Habitacion.HeaderText = "Habitacion"
        Me.Habitacion.Name = "Habitacion"
        Me.Habitacion.ReadOnly = True
        Me.Habitacion.Visible = False
        Me.Habitacion.Width = 70
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        '
        'UniEmbalaje
        '
        Me.UniEmbalaje.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UniEmbalaje.DataPropertyName = "UniEmbalaje"
        Me.UniEmbalaje.HeaderText = "UniEmbalaje"
        Me.UniEmbalaje.Name = "UniEmbalaje"
        Me.UniEmbalaje.ReadOnly = True
        Me.UniEmbalaje.Visible = False
        Me.UniEmbalaje.Width = 75
        '
        'Desde
        '
        Me.Desde.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Desde.DataPropertyName = "Desde"
        Me.Desde.HeaderText = "Desde"
        Me.Desde.Name = "Desde"
        Me.Desde.ReadOnly = True
        Me.Desde.Visible = False
        Me.Desde.Width = 78
        '
        'Hasta
        '
        Me.Hasta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Hasta.DataPropertyName = "Hasta"
        Me.Hasta.HeaderText = "Hasta"
        Me.Hasta.Name = "Hasta"
        Me.Hasta.ReadOnly = True
        Me.Hasta.Visible = False
        Me.Hasta.Width = 78
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N4"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Visible = False
        Me.Cantidad.Width = 60
        '
        'CantSaldo
        '
        Me.CantSaldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantSaldo.DataPropertyName = "CantSaldo"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N4"
        Me.CantSaldo.DefaultCellStyle = DataGridViewCellStyle2
        Me.CantSaldo.HeaderText = "Saldo Cant."
        Me.CantSaldo.Name = "CantSaldo"
        Me.CantSaldo.ReadOnly = True
        Me.CantSaldo.Width = 90
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle3
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 80
        '
        'ValSaldo
        '
        Me.ValSaldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValSaldo.DataPropertyName = "ValSaldo"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.ValSaldo.DefaultCellStyle = DataGridViewCellStyle4
        Me.ValSaldo.HeaderText = "Saldo Valor"
        Me.ValSaldo.Name = "ValSaldo"
        Me.ValSaldo.ReadOnly = True
        Me.ValSaldo.Width = 90
        '
        'DescDet
        '
        Me.DescDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DescDet.DataPropertyName = "DescDet"
        Me.DescDet.HeaderText = "DescDet"
        Me.DescDet.Name = "DescDet"
        Me.DescDet.ReadOnly = True
        Me.DescDet.Visible = False
        '
        'Saldociva
        '
        Me.Saldociva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Saldociva.DataPropertyName = "Saldociva"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.Saldociva.DefaultCellStyle = DataGridViewCellStyle5
        Me.Saldociva.HeaderText = "Saldo c/IVA"
        Me.Saldociva.Name = "Saldociva"
        Me.Saldociva.ReadOnly = True
        Me.Saldociva.Width = 90
        '
        'FleteUnitario
        '
        Me.FleteUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FleteUnitario.DataPropertyName = "FleteUnitario"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.FleteUnitario.DefaultCellStyle = DataGridViewCellStyle6
        Me.FleteUnitario.HeaderText = "Flete Unit."
        Me.FleteUnitario.Name = "FleteUnitario"
        Me.FleteUnitario.ReadOnly = True
        Me.FleteUnitario.Visible = False
        Me.FleteUnitario.Width = 80
        '
        'TotalFlete
        '
        Me.TotalFlete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalFlete.DataPropertyName = "TotalFlete"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.TotalFlete.DefaultCellStyle = DataGridViewCellStyle7
        Me.TotalFlete.HeaderText = "Total Flete"
        Me.TotalFlete.Name = "TotalFlete"
        Me.TotalFlete.ReadOnly = True
        Me.TotalFlete.Visible = False
        Me.TotalFlete.Width = 80
        '
        'Factor
        '
        Me.Factor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Factor.DataPropertyName = "Factor"
        Me.Factor.HeaderText = "Factor"
        Me.Factor.Name = "Factor"
        Me.Factor.ReadOnly = True
        Me.Factor.Visible = False
        '
        'Notas
        '
        Me.Notas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.FillWeight = 150.0!
        Me.Notas.HeaderText = "Notas"
        Me.Notas.MinimumWidth = 85
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        '
        'Moneda
        '
        Me.Moneda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Moneda.DataPropertyName = "Moneda"
        Me.Moneda.HeaderText = "Moneda"
        Me.Moneda.Name = "Moneda"
        Me.Moneda.ReadOnly = True
        Me.Moneda.Width = 65
        '
        'Clase
        '
        Me.Clase.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Clase.DataPropertyName = "Clase"
        Me.Clase.HeaderText = "Clase"
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        Me.Clase.Visible = False
        '
        'NombreClase
        '
        Me.NombreClase.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.HeaderText = "NombreClase"
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        Me.NombreClase.Width = 100
        '
        'ModoOC
        '
        Me.ModoOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ModoOC.DataPropertyName = "ModoOC"
        Me.ModoOC.HeaderText = "Modo"
        Me.ModoOC.Name = "ModoOC"
        Me.ModoOC.ReadOnly = True
        Me.ModoOC.Width = 45
        '
        'TipoNV
        '
        Me.TipoNV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoNV.DataPropertyName = "TipoNV"
        Me.TipoNV.HeaderText = "TipoNV"
        Me.TipoNV.Name = "TipoNV"
        Me.TipoNV.ReadOnly = True
        Me.TipoNV.Width = 60
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.PnFleteUnitario)
        Me.FlowLayoutPanel1.Controls.Add(Me.PnFleteTotal)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel6)
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 428)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(984, 133)
        Me.FlowLayoutPanel1.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.TxtBodega)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.ComboConStock)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 60)
        Me.Panel1.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(5, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(44, 13)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Bodega"
        '
        'TxtBodega
        '
        Me.TxtBodega.Location = New System.Drawing.Point(80, 6)
        Me.TxtBodega.Name = "TxtBodega"
        Me.TxtBodega.Size = New System.Drawing.Size(110, 20)
        Me.TxtBodega.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 35)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Con Stock"
        '
        'ComboConStock
        '
        Me.ComboConStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(80, 32)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(45, 21)
        Me.ComboConStock.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.TxtFactor)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.TxtCambio)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.txtiva)
        Me.Panel2.Location = New System.Drawing.Point(209, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 86)
        Me.Panel2.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(5, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Factor"
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(80, 6)
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.Size = New System.Drawing.Size(60, 20)
        Me.TxtFactor.TabIndex = 1
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(5, 35)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(69, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Tasa Cambio"
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(80, 32)
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.ReadOnly = True
        Me.TxtCambio.Size = New System.Drawing.Size(106, 20)
        Me.TxtCambio.TabIndex = 3
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(5, 61)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 13)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "% IVA"
        '
        'txtiva
        '
        Me.txtiva.Location = New System.Drawing.Point(80, 58)
        Me.txtiva.Name = "txtiva"
        Me.txtiva.ReadOnly = True
        Me.txtiva.Size = New System.Drawing.Size(60, 20)
        Me.txtiva.TabIndex = 5
        Me.txtiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnFleteUnitario
        '
        Me.PnFleteUnitario.Controls.Add(Me.Label32)
        Me.PnFleteUnitario.Controls.Add(Me.TxtFleteUnitario)
        Me.PnFleteUnitario.Location = New System.Drawing.Point(415, 3)
        Me.PnFleteUnitario.Name = "PnFleteUnitario"
        Me.PnFleteUnitario.Size = New System.Drawing.Size(180, 30)
        Me.PnFleteUnitario.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(5, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Flete Unit."
        '
        'TxtFleteUnitario
        '
        Me.TxtFleteUnitario.Location = New System.Drawing.Point(80, 6)
        Me.TxtFleteUnitario.Name = "TxtFleteUnitario"
        Me.TxtFleteUnitario.Size = New System.Drawing.Size(90, 20)
        Me.TxtFleteUnitario.TabIndex = 1
        Me.TxtFleteUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnFleteTotal
        '
        Me.PnFleteTotal.Controls.Add(Me.Label33)
        Me.PnFleteTotal.Controls.Add(Me.TxtFleteTotal)
        Me.PnFleteTotal.Location = New System.Drawing.Point(601, 3)
        Me.PnFleteTotal.Name = "PnFleteTotal"
        Me.PnFleteTotal.Size = New System.Drawing.Size(180, 30)
        Me.PnFleteTotal.TabIndex = 3
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(5, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(57, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Flete Total"
        '
        'TxtFleteTotal
        '
        Me.TxtFleteTotal.Location = New System.Drawing.Point(80, 6)
        Me.TxtFleteTotal.Name = "TxtFleteTotal"
        Me.TxtFleteTotal.Size = New System.Drawing.Size(90, 20)
        Me.TxtFleteTotal.TabIndex = 1
        Me.TxtFleteTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.Label26)
        Me.Panel6.Controls.Add(Me.TxtNetoImp)
        Me.Panel6.Controls.Add(Me.Label50)
        Me.Panel6.Controls.Add(Me.LblImp2)
        Me.Panel6.Controls.Add(Me.TxtTotalImp)
        Me.Panel6.Controls.Add(Me.Label49)
        Me.Panel6.Controls.Add(Me.LblImp3)
        Me.Panel6.Controls.Add(Me.TextBox1)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Location = New System.Drawing.Point(787, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(190, 86)
        Me.Panel6.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(5, 9)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(24, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Sin"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(26, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = " IVA"
        '
        'TxtNetoImp
        '
        Me.TxtNetoImp.Location = New System.Drawing.Point(80, 6)
        Me.TxtNetoImp.Name = "TxtNetoImp"
        Me.TxtNetoImp.Size = New System.Drawing.Size(100, 20)
        Me.TxtNetoImp.TabIndex = 2
        Me.TxtNetoImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(5, 35)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(26, 13)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "Con"
        '
        'LblImp2
        '
        Me.LblImp2.AutoSize = True
        Me.LblImp2.Location = New System.Drawing.Point(28, 35)
        Me.LblImp2.Name = "LblImp2"
        Me.LblImp2.Size = New System.Drawing.Size(27, 13)
        Me.LblImp2.TabIndex = 4
        Me.LblImp2.Text = " IVA"
        '
        'TxtTotalImp
        '
        Me.TxtTotalImp.Location = New System.Drawing.Point(80, 32)
        Me.TxtTotalImp.Name = "TxtTotalImp"
        Me.TxtTotalImp.ReadOnly = True
        Me.TxtTotalImp.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalImp.TabIndex = 5
        Me.TxtTotalImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(5, 61)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(31, 13)
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "Total"
        Me.Label49.Visible = False
        '
        'LblImp3
        '
        Me.LblImp3.AutoSize = True
        Me.LblImp3.Location = New System.Drawing.Point(33, 61)
        Me.LblImp3.Name = "LblImp3"
        Me.LblImp3.Size = New System.Drawing.Size(27, 13)
        Me.LblImp3.TabIndex = 7
        Me.LblImp3.Text = " IVA"
        Me.LblImp3.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(80, 58)
        Me.TextBox1.MaxLength = 15
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 8
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox1.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(140, 61)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 13)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "Label28"
        Me.Label28.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(140, 61)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 13)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "Label27"
        Me.Label27.Visible = False
        '
        'FormDETVentaDocEDesdeNV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.pnBuscar)
        Me.Name = "FormDETVentaDocEDesdeNV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detalle Desde Nota Venta"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.PnFleteTotal.ResumeLayout(False)
        Me.PnFleteTotal.PerformLayout()
        Me.PnFleteUnitario.ResumeLayout(False)
        Me.PnFleteUnitario.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.pnBuscar.ResumeLayout(False)
        Me.pnBuscar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
End Class
