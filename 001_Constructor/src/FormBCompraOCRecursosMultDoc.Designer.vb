Partial Class FormBCompraOCRecursosMultDoc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonTraerOC = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtOCTraer = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdODetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BienServ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoBienServ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NomArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NomPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroOCObra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Factor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Moneda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ModoOC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TxtNroOCObraB = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonRecursos = New System.Windows.Forms.Button
        Me.TxtClaseB = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Txttotalprov = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtPrecioMoneda = New System.Windows.Forms.TextBox
        Me.TxtSubTot = New System.Windows.Forms.TextBox
        Me.TxtDescDet = New System.Windows.Forms.TextBox
        Me.LabelMoneda = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtCambio = New System.Windows.Forms.TextBox
        Me.TxtIdGuia = New System.Windows.Forms.TextBox
        Me.TxtIdCabeza = New System.Windows.Forms.TextBox
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ButtonAyudaUniEmbalaje = New System.Windows.Forms.Button
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtFactor = New System.Windows.Forms.TextBox
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.TxtNombreClaseB = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtIdRecB = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNombreB = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.btncalc = New System.Windows.Forms.Button
        Me.PanelGrabar = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.PanelBienServ = New System.Windows.Forms.Panel
        Me.ComboTipo = New System.Windows.Forms.ComboBox
        Me.ComboBienServ = New System.Windows.Forms.ComboBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboConStock = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.PnCCostos = New System.Windows.Forms.Panel
        Me.txtIdNV = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TxtDescripcionOC = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.ButtonAyudaNotaVenta = New System.Windows.Forms.Button
        Me.TxtNumNV = New System.Windows.Forms.TextBox
        Me.PnAreaPartida = New System.Windows.Forms.Panel
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.PnBodega = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtBodega = New System.Windows.Forms.TextBox
        Me.ButtonAyudaBodega = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonAyudaClaseB = New System.Windows.Forms.Button
        Me.TxtPrecioMonedaImp = New System.Windows.Forms.TextBox
        Me.TxtSubTotalImp = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.LblImp1 = New System.Windows.Forms.Label
        Me.LblImp2 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.LblImp3 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGrabar.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelBienServ.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PnCCostos.SuspendLayout()
        Me.PnAreaPartida.SuspendLayout()
        Me.PnBodega.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonTraerOC
        '
        Me.ButtonTraerOC.Location = New System.Drawing.Point(46, 570)
        Me.ButtonTraerOC.Name = "ButtonTraerOC"
        Me.ButtonTraerOC.Size = New System.Drawing.Size(83, 23)
        Me.ButtonTraerOC.TabIndex = 8
        Me.ButtonTraerOC.Text = "Traer OC."
        Me.ButtonTraerOC.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 522)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(162, 13)
        Me.Label7.TabIndex = 335
        Me.Label7.Text = "Traer O,Compra completa (saldo)"
        '
        'TxtOCTraer
        '
        Me.TxtOCTraer.Location = New System.Drawing.Point(69, 542)
        Me.TxtOCTraer.Name = "TxtOCTraer"
        Me.TxtOCTraer.Size = New System.Drawing.Size(93, 20)
        Me.TxtOCTraer.TabIndex = 7
        Me.TxtOCTraer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 545)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 333
        Me.Label5.Text = "NºO,Comp,"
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
        Me.DGVBuscar.ColumnHeadersHeight = 21
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdODetalle, Me.BienServ, Me.TipoBienServ, Me.CodArea, Me.NomArea, Me.CodPartida, Me.NomPartida, Me.NroOCObra, Me.FEmision, Me.IdRec, Me.Nombre, Me.Unidad, Me.UniEmbalaje, Me.Cantidad, Me.CantSaldo, Me.Precio, Me.ValSaldo, Me.DescDet, Me.Factor, Me.Notas, Me.Moneda, Me.Clase, Me.NombreClase, Me.ModoOC, Me.ConStock})
        Me.DGVBuscar.Location = New System.Drawing.Point(177, 341)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 20
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(1119, 376)
        Me.DGVBuscar.TabIndex = 9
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
        'BienServ
        '
        Me.BienServ.DataPropertyName = "BienServ"
        Me.BienServ.HeaderText = "BienServ"
        Me.BienServ.Name = "BienServ"
        Me.BienServ.ReadOnly = True
        Me.BienServ.Visible = False
        Me.BienServ.Width = 75
        '
        'TipoBienServ
        '
        Me.TipoBienServ.DataPropertyName = "TipoBienServ"
        Me.TipoBienServ.HeaderText = "TipoBienServ"
        Me.TipoBienServ.Name = "TipoBienServ"
        Me.TipoBienServ.ReadOnly = True
        Me.TipoBienServ.Visible = False
        Me.TipoBienServ.Width = 96
        '
        'CodArea
        '
        Me.CodArea.DataPropertyName = "CodArea"
        Me.CodArea.HeaderText = "CodArea"
        Me.CodArea.Name = "CodArea"
        Me.CodArea.ReadOnly = True
        Me.CodArea.Visible = False
        Me.CodArea.Width = 73
        '
        'NomArea
        '
        Me.NomArea.DataPropertyName = "NomArea"
        Me.NomArea.HeaderText = "NomArea"
        Me.NomArea.Name = "NomArea"
        Me.NomArea.ReadOnly = True
        Me.NomArea.Visible = False
        Me.NomArea.Width = 76
        '
        'CodPartida
        '
        Me.CodPartida.DataPropertyName = "CodPartida"
        Me.CodPartida.HeaderText = "CodPartida"
        Me.CodPartida.Name = "CodPartida"
        Me.CodPartida.ReadOnly = True
        Me.CodPartida.Visible = False
        Me.CodPartida.Width = 84
        '
        'NomPartida
        '
        Me.NomPartida.DataPropertyName = "NomPartida"
        Me.NomPartida.HeaderText = "NomPartida"
        Me.NomPartida.Name = "NomPartida"
        Me.NomPartida.ReadOnly = True
        Me.NomPartida.Visible = False
        Me.NomPartida.Width = 87
        '
        'NroOCObra
        '
        Me.NroOCObra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NroOCObra.DataPropertyName = "NroOCObra"
        Me.NroOCObra.HeaderText = "OC"
        Me.NroOCObra.Name = "NroOCObra"
        Me.NroOCObra.ReadOnly = True
        Me.NroOCObra.Width = 35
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
        Me.UniEmbalaje.Width = 75
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N4"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle14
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
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N4"
        Me.CantSaldo.DefaultCellStyle = DataGridViewCellStyle15
        Me.CantSaldo.HeaderText = "Saldo Cant."
        Me.CantSaldo.Name = "CantSaldo"
        Me.CantSaldo.ReadOnly = True
        Me.CantSaldo.Width = 90
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle16
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 80
        '
        'ValSaldo
        '
        Me.ValSaldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValSaldo.DataPropertyName = "ValSaldo"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.ValSaldo.DefaultCellStyle = DataGridViewCellStyle17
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
        'ConStock
        '
        Me.ConStock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.HeaderText = "ConStock"
        Me.ConStock.Name = "ConStock"
        Me.ConStock.ReadOnly = True
        Me.ConStock.Width = 50
        '
        'TxtNroOCObraB
        '
        Me.TxtNroOCObraB.Location = New System.Drawing.Point(69, 448)
        Me.TxtNroOCObraB.Name = "TxtNroOCObraB"
        Me.TxtNroOCObraB.Size = New System.Drawing.Size(93, 20)
        Me.TxtNroOCObraB.TabIndex = 5
        Me.TxtNroOCObraB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 451)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 330
        Me.Label6.Text = "NºO,Comp,"
        '
        'ButtonRecursos
        '
        Me.ButtonRecursos.Location = New System.Drawing.Point(133, 48)
        Me.ButtonRecursos.Name = "ButtonRecursos"
        Me.ButtonRecursos.Size = New System.Drawing.Size(83, 23)
        Me.ButtonRecursos.TabIndex = 11
        Me.ButtonRecursos.Text = "Ver Recurso"
        Me.ButtonRecursos.UseVisualStyleBackColor = True
        '
        'TxtClaseB
        '
        Me.TxtClaseB.Location = New System.Drawing.Point(69, 396)
        Me.TxtClaseB.Name = "TxtClaseB"
        Me.TxtClaseB.Size = New System.Drawing.Size(60, 20)
        Me.TxtClaseB.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 425)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 13)
        Me.Label17.TabIndex = 327
        Me.Label17.Text = "Clase"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(18, 164)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 306
        Me.Label22.Text = "Digite Total "
        '
        'Txttotalprov
        '
        Me.Txttotalprov.Location = New System.Drawing.Point(119, 164)
        Me.Txttotalprov.MaxLength = 15
        Me.Txttotalprov.Name = "Txttotalprov"
        Me.Txttotalprov.Size = New System.Drawing.Size(106, 20)
        Me.Txttotalprov.TabIndex = 305
        Me.Txttotalprov.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(158, 190)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 20)
        Me.Button1.TabIndex = 304
        Me.Button1.Text = "Calcular"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(331, 6)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdPer.TabIndex = 302
        Me.TxtIdPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPer.Visible = False
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(119, 91)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.ReadOnly = True
        Me.TxtPrecio.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio.TabIndex = 254
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(18, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 13)
        Me.Label16.TabIndex = 255
        Me.Label16.Text = "Precio 2daMoneda"
        '
        'TxtPrecioMoneda
        '
        Me.TxtPrecioMoneda.Location = New System.Drawing.Point(119, 66)
        Me.TxtPrecioMoneda.MaxLength = 15
        Me.TxtPrecioMoneda.Name = "TxtPrecioMoneda"
        Me.TxtPrecioMoneda.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecioMoneda.TabIndex = 248
        Me.TxtPrecioMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Location = New System.Drawing.Point(119, 139)
        Me.TxtSubTot.MaxLength = 15
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.ReadOnly = True
        Me.TxtSubTot.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubTot.TabIndex = 253
        Me.TxtSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Location = New System.Drawing.Point(119, 114)
        Me.TxtDescDet.MaxLength = 15
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.ReadOnly = True
        Me.TxtDescDet.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescDet.TabIndex = 249
        Me.TxtDescDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelMoneda
        '
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(18, 69)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(79, 13)
        Me.LabelMoneda.TabIndex = 252
        Me.LabelMoneda.Text = "Precio Moneda"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 250
        Me.Label8.Text = "Descuento %"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(18, 142)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 251
        Me.Label15.Text = "SubTotal"
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(115, 66)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.ReadOnly = True
        Me.TxtCambio.Size = New System.Drawing.Size(37, 20)
        Me.TxtCambio.TabIndex = 235
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCambio.Visible = False
        '
        'TxtIdGuia
        '
        Me.TxtIdGuia.Location = New System.Drawing.Point(190, 91)
        Me.TxtIdGuia.MaxLength = 15
        Me.TxtIdGuia.Name = "TxtIdGuia"
        Me.TxtIdGuia.ReadOnly = True
        Me.TxtIdGuia.Size = New System.Drawing.Size(37, 20)
        Me.TxtIdGuia.TabIndex = 234
        Me.TxtIdGuia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdGuia.Visible = False
        '
        'TxtIdCabeza
        '
        Me.TxtIdCabeza.Location = New System.Drawing.Point(272, 6)
        Me.TxtIdCabeza.Name = "TxtIdCabeza"
        Me.TxtIdCabeza.ReadOnly = True
        Me.TxtIdCabeza.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdCabeza.TabIndex = 233
        Me.TxtIdCabeza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdCabeza.Visible = False
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(101, 82)
        Me.TxtUniEmbalaje.MaxLength = 10
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.ReadOnly = True
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(89, 20)
        Me.TxtUniEmbalaje.TabIndex = 226
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 86)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 13)
        Me.Label12.TabIndex = 227
        Me.Label12.Text = "Unidad Embalaje"
        '
        'ButtonAyudaUniEmbalaje
        '
        Me.ButtonAyudaUniEmbalaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUniEmbalaje.Location = New System.Drawing.Point(196, 83)
        Me.ButtonAyudaUniEmbalaje.Name = "ButtonAyudaUniEmbalaje"
        Me.ButtonAyudaUniEmbalaje.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUniEmbalaje.TabIndex = 13
        Me.ButtonAyudaUniEmbalaje.Text = "?"
        Me.ButtonAyudaUniEmbalaje.UseVisualStyleBackColor = True
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(101, 107)
        Me.TxtNotas.MaxLength = 60
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(322, 20)
        Me.TxtNotas.TabIndex = 14
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(229, 86)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 13)
        Me.Label20.TabIndex = 225
        Me.Label20.Text = "Factor"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 225
        Me.Label13.Text = "Notas"
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(272, 82)
        Me.TxtFactor.MaxLength = 15
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.ReadOnly = True
        Me.TxtFactor.Size = New System.Drawing.Size(99, 20)
        Me.TxtFactor.TabIndex = 221
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(119, 10)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 15
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(18, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "Cantidad"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(101, 58)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(89, 20)
        Me.TxtUnidad.TabIndex = 218
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 219
        Me.Label9.Text = "Unidad"
        '
        'TxtIdDetalle
        '
        Me.TxtIdDetalle.Location = New System.Drawing.Point(213, 6)
        Me.TxtIdDetalle.Name = "TxtIdDetalle"
        Me.TxtIdDetalle.ReadOnly = True
        Me.TxtIdDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdDetalle.TabIndex = 217
        Me.TxtIdDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdDetalle.Visible = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(101, 32)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(322, 20)
        Me.TxtNombre.TabIndex = 214
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 216
        Me.Label10.Text = "Nombre"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(101, 6)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 13)
        Me.Label11.TabIndex = 215
        Me.Label11.Text = "Codigo Recurso"
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(1034, 48)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 10
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(868, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 23)
        Me.Label1.TabIndex = 321
        Me.Label1.Text = "Recursos Ordenados"
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(46, 483)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 6
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtNombreClaseB
        '
        Me.TxtNombreClaseB.Location = New System.Drawing.Point(69, 422)
        Me.TxtNombreClaseB.Name = "TxtNombreClaseB"
        Me.TxtNombreClaseB.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreClaseB.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 399)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 319
        Me.Label4.Text = "Nom.Clase"
        '
        'TxtIdRecB
        '
        Me.TxtIdRecB.Location = New System.Drawing.Point(69, 367)
        Me.TxtIdRecB.Name = "TxtIdRecB"
        Me.TxtIdRecB.Size = New System.Drawing.Size(93, 20)
        Me.TxtIdRecB.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 370)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 318
        Me.Label3.Text = "Codigo"
        '
        'TxtNombreB
        '
        Me.TxtNombreB.Location = New System.Drawing.Point(69, 341)
        Me.TxtNombreB.Name = "TxtNombreB"
        Me.TxtNombreB.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreB.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 344)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 317
        Me.Label2.Text = "Nombre"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1097, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 20
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 726)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1298, 30)
        Me.PictureBox4.TabIndex = 323
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1298, 42)
        Me.PictureBox2.TabIndex = 320
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(3, 332)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(167, 274)
        Me.PictureBox1.TabIndex = 316
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 42)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1298, 32)
        Me.PictureBox3.TabIndex = 322
        Me.PictureBox3.TabStop = False
        '
        'btncalc
        '
        Me.btncalc.Location = New System.Drawing.Point(539, 48)
        Me.btncalc.Name = "btncalc"
        Me.btncalc.Size = New System.Drawing.Size(104, 20)
        Me.btncalc.TabIndex = 432
        Me.btncalc.Text = "Calculadora"
        Me.btncalc.UseVisualStyleBackColor = True
        '
        'PanelGrabar
        '
        Me.PanelGrabar.Controls.Add(Me.Panel1)
        Me.PanelGrabar.Controls.Add(Me.Panel2)
        Me.PanelGrabar.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelGrabar.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelGrabar.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.PanelGrabar.Location = New System.Drawing.Point(0, 74)
        Me.PanelGrabar.Margin = New System.Windows.Forms.Padding(1)
        Me.PanelGrabar.Name = "PanelGrabar"
        Me.PanelGrabar.Size = New System.Drawing.Size(1298, 263)
        Me.PanelGrabar.TabIndex = 433
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.TxtIdRec)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.TxtIdDetalle)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TxtUnidad)
        Me.Panel1.Controls.Add(Me.TxtFactor)
        Me.Panel1.Controls.Add(Me.TxtIdPer)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.TxtNotas)
        Me.Panel1.Controls.Add(Me.ButtonAyudaUniEmbalaje)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.TxtUniEmbalaje)
        Me.Panel1.Controls.Add(Me.TxtIdCabeza)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(435, 255)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LblImp3)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.LblImp2)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.LblImp1)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.TxtSubTotalImp)
        Me.Panel2.Controls.Add(Me.TxtPrecioMonedaImp)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.TxtCantidad)
        Me.Panel2.Controls.Add(Me.Txttotalprov)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.LabelMoneda)
        Me.Panel2.Controls.Add(Me.TxtDescDet)
        Me.Panel2.Controls.Add(Me.TxtSubTot)
        Me.Panel2.Controls.Add(Me.TxtPrecioMoneda)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.TxtPrecio)
        Me.Panel2.Controls.Add(Me.TxtIdGuia)
        Me.Panel2.Controls.Add(Me.TxtCambio)
        Me.Panel2.Location = New System.Drawing.Point(444, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(315, 255)
        Me.Panel2.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(18, 177)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(90, 13)
        Me.Label23.TabIndex = 307
        Me.Label23.Text = "Caclular Cantidad"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelBienServ)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel5)
        Me.FlowLayoutPanel1.Controls.Add(Me.PnCCostos)
        Me.FlowLayoutPanel1.Controls.Add(Me.PnAreaPartida)
        Me.FlowLayoutPanel1.Controls.Add(Me.PnBodega)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(765, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(525, 255)
        Me.FlowLayoutPanel1.TabIndex = 436
        '
        'PanelBienServ
        '
        Me.PanelBienServ.Controls.Add(Me.ComboTipo)
        Me.PanelBienServ.Controls.Add(Me.ComboBienServ)
        Me.PanelBienServ.Controls.Add(Me.Label78)
        Me.PanelBienServ.Controls.Add(Me.Label77)
        Me.PanelBienServ.Location = New System.Drawing.Point(1, 1)
        Me.PanelBienServ.Margin = New System.Windows.Forms.Padding(1)
        Me.PanelBienServ.Name = "PanelBienServ"
        Me.PanelBienServ.Size = New System.Drawing.Size(518, 56)
        Me.PanelBienServ.TabIndex = 2
        '
        'ComboTipo
        '
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(96, 30)
        Me.ComboTipo.Margin = New System.Windows.Forms.Padding(1)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(99, 21)
        Me.ComboTipo.TabIndex = 435
        '
        'ComboBienServ
        '
        Me.ComboBienServ.FormattingEnabled = True
        Me.ComboBienServ.Location = New System.Drawing.Point(96, 6)
        Me.ComboBienServ.Margin = New System.Windows.Forms.Padding(1)
        Me.ComboBienServ.Name = "ComboBienServ"
        Me.ComboBienServ.Size = New System.Drawing.Size(99, 21)
        Me.ComboBienServ.TabIndex = 433
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(5, 32)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(28, 13)
        Me.Label78.TabIndex = 436
        Me.Label78.Text = "Tipo"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(5, 11)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(71, 13)
        Me.Label77.TabIndex = 434
        Me.Label77.Text = "Bien/Servicio"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.ComboConStock)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Location = New System.Drawing.Point(1, 59)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(518, 26)
        Me.Panel5.TabIndex = 305
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 265
        Me.Label18.Text = "Con Stock"
        '
        'ComboConStock
        '
        Me.ComboConStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(96, 4)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(99, 21)
        Me.ComboConStock.TabIndex = 16
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(209, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(301, 13)
        Me.Label21.TabIndex = 303
        Me.Label21.Text = "SI: Recurso será Incorporado al Kardex, NO: Recurso a Gasto"
        '
        'PnCCostos
        '
        Me.PnCCostos.Controls.Add(Me.txtIdNV)
        Me.PnCCostos.Controls.Add(Me.Label35)
        Me.PnCCostos.Controls.Add(Me.TxtDescripcionOC)
        Me.PnCCostos.Controls.Add(Me.Label34)
        Me.PnCCostos.Controls.Add(Me.ButtonAyudaNotaVenta)
        Me.PnCCostos.Controls.Add(Me.TxtNumNV)
        Me.PnCCostos.Location = New System.Drawing.Point(1, 87)
        Me.PnCCostos.Margin = New System.Windows.Forms.Padding(1)
        Me.PnCCostos.Name = "PnCCostos"
        Me.PnCCostos.Size = New System.Drawing.Size(518, 52)
        Me.PnCCostos.TabIndex = 621
        '
        'txtIdNV
        '
        Me.txtIdNV.Location = New System.Drawing.Point(256, 3)
        Me.txtIdNV.MaxLength = 15
        Me.txtIdNV.Name = "txtIdNV"
        Me.txtIdNV.ReadOnly = True
        Me.txtIdNV.Size = New System.Drawing.Size(60, 20)
        Me.txtIdNV.TabIndex = 624
        Me.txtIdNV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdNV.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(5, 31)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(63, 13)
        Me.Label35.TabIndex = 623
        Me.Label35.Text = "Descripción"
        '
        'TxtDescripcionOC
        '
        Me.TxtDescripcionOC.Location = New System.Drawing.Point(96, 28)
        Me.TxtDescripcionOC.MaxLength = 15
        Me.TxtDescripcionOC.Name = "TxtDescripcionOC"
        Me.TxtDescripcionOC.ReadOnly = True
        Me.TxtDescripcionOC.Size = New System.Drawing.Size(220, 20)
        Me.TxtDescripcionOC.TabIndex = 622
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(5, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 13)
        Me.Label34.TabIndex = 618
        Me.Label34.Text = "N° NV Asociada"
        '
        'ButtonAyudaNotaVenta
        '
        Me.ButtonAyudaNotaVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaNotaVenta.Location = New System.Drawing.Point(203, 7)
        Me.ButtonAyudaNotaVenta.Name = "ButtonAyudaNotaVenta"
        Me.ButtonAyudaNotaVenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaNotaVenta.TabIndex = 619
        Me.ButtonAyudaNotaVenta.Text = "?"
        Me.ButtonAyudaNotaVenta.UseVisualStyleBackColor = True
        '
        'TxtNumNV
        '
        Me.TxtNumNV.Location = New System.Drawing.Point(96, 6)
        Me.TxtNumNV.MaxLength = 15
        Me.TxtNumNV.Name = "TxtNumNV"
        Me.TxtNumNV.Size = New System.Drawing.Size(99, 20)
        Me.TxtNumNV.TabIndex = 617
        Me.TxtNumNV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnAreaPartida
        '
        Me.PnAreaPartida.Controls.Add(Me.TxtNombrePartida)
        Me.PnAreaPartida.Controls.Add(Me.Label19)
        Me.PnAreaPartida.Controls.Add(Me.TxtPartida)
        Me.PnAreaPartida.Controls.Add(Me.TxtCodigoArea)
        Me.PnAreaPartida.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.PnAreaPartida.Controls.Add(Me.TxtIdDet)
        Me.PnAreaPartida.Controls.Add(Me.TxtNombreArea)
        Me.PnAreaPartida.Location = New System.Drawing.Point(0, 140)
        Me.PnAreaPartida.Margin = New System.Windows.Forms.Padding(0)
        Me.PnAreaPartida.Name = "PnAreaPartida"
        Me.PnAreaPartida.Size = New System.Drawing.Size(519, 51)
        Me.PnAreaPartida.TabIndex = 306
        '
        'TxtNombrePartida
        '
        Me.TxtNombrePartida.Location = New System.Drawing.Point(228, 24)
        Me.TxtNombrePartida.MaxLength = 10
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.ReadOnly = True
        Me.TxtNombrePartida.Size = New System.Drawing.Size(283, 20)
        Me.TxtNombrePartida.TabIndex = 300
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(67, 13)
        Me.Label19.TabIndex = 297
        Me.Label19.Text = "Area/Partida"
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(97, 24)
        Me.TxtPartida.MaxLength = 10
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(99, 20)
        Me.TxtPartida.TabIndex = 299
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(97, 3)
        Me.TxtCodigoArea.MaxLength = 10
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(99, 20)
        Me.TxtCodigoArea.TabIndex = 296
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(204, 3)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 17
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(126, 24)
        Me.TxtIdDet.MaxLength = 10
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.ReadOnly = True
        Me.TxtIdDet.Size = New System.Drawing.Size(51, 20)
        Me.TxtIdDet.TabIndex = 301
        Me.TxtIdDet.Visible = False
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(228, 3)
        Me.TxtNombreArea.MaxLength = 10
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(283, 20)
        Me.TxtNombreArea.TabIndex = 298
        '
        'PnBodega
        '
        Me.PnBodega.Controls.Add(Me.Label25)
        Me.PnBodega.Controls.Add(Me.TxtBodega)
        Me.PnBodega.Controls.Add(Me.ButtonAyudaBodega)
        Me.PnBodega.Location = New System.Drawing.Point(0, 191)
        Me.PnBodega.Margin = New System.Windows.Forms.Padding(0)
        Me.PnBodega.Name = "PnBodega"
        Me.PnBodega.Size = New System.Drawing.Size(518, 29)
        Me.PnBodega.TabIndex = 305
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(44, 13)
        Me.Label25.TabIndex = 292
        Me.Label25.Text = "Bodega"
        '
        'TxtBodega
        '
        Me.TxtBodega.Location = New System.Drawing.Point(97, 4)
        Me.TxtBodega.MaxLength = 100
        Me.TxtBodega.Name = "TxtBodega"
        Me.TxtBodega.ReadOnly = True
        Me.TxtBodega.Size = New System.Drawing.Size(99, 20)
        Me.TxtBodega.TabIndex = 294
        '
        'ButtonAyudaBodega
        '
        Me.ButtonAyudaBodega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBodega.Location = New System.Drawing.Point(204, 5)
        Me.ButtonAyudaBodega.Name = "ButtonAyudaBodega"
        Me.ButtonAyudaBodega.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaBodega.TabIndex = 18
        Me.ButtonAyudaBodega.Text = "?"
        Me.ButtonAyudaBodega.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ButtonGrabar)
        Me.Panel3.Location = New System.Drawing.Point(0, 220)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(518, 29)
        Me.Panel3.TabIndex = 435
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(55, 4)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 19
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonAyudaClaseB
        '
        Me.ButtonAyudaClaseB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClaseB.Location = New System.Drawing.Point(136, 397)
        Me.ButtonAyudaClaseB.Name = "ButtonAyudaClaseB"
        Me.ButtonAyudaClaseB.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClaseB.TabIndex = 434
        Me.ButtonAyudaClaseB.Text = "?"
        Me.ButtonAyudaClaseB.UseVisualStyleBackColor = True
        '
        'TxtPrecioMonedaImp
        '
        Me.TxtPrecioMonedaImp.Location = New System.Drawing.Point(231, 66)
        Me.TxtPrecioMonedaImp.MaxLength = 15
        Me.TxtPrecioMonedaImp.Name = "TxtPrecioMonedaImp"
        Me.TxtPrecioMonedaImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtPrecioMonedaImp.TabIndex = 308
        Me.TxtPrecioMonedaImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSubTotalImp
        '
        Me.TxtSubTotalImp.Location = New System.Drawing.Point(231, 139)
        Me.TxtSubTotalImp.MaxLength = 15
        Me.TxtSubTotalImp.Name = "TxtSubTotalImp"
        Me.TxtSubTotalImp.ReadOnly = True
        Me.TxtSubTotalImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtSubTotalImp.TabIndex = 309
        Me.TxtSubTotalImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(138, 51)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(22, 13)
        Me.Label29.TabIndex = 316
        Me.Label29.Text = "Sin"
        '
        'LblImp1
        '
        Me.LblImp1.AutoSize = True
        Me.LblImp1.Location = New System.Drawing.Point(158, 51)
        Me.LblImp1.Name = "LblImp1"
        Me.LblImp1.Size = New System.Drawing.Size(27, 13)
        Me.LblImp1.TabIndex = 317
        Me.LblImp1.Text = " IVA"
        '
        'LblImp2
        '
        Me.LblImp2.AutoSize = True
        Me.LblImp2.Location = New System.Drawing.Point(267, 51)
        Me.LblImp2.Name = "LblImp2"
        Me.LblImp2.Size = New System.Drawing.Size(27, 13)
        Me.LblImp2.TabIndex = 319
        Me.LblImp2.Text = " IVA"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(246, 51)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(26, 13)
        Me.Label26.TabIndex = 318
        Me.Label26.Text = "Con"
        '
        'LblImp3
        '
        Me.LblImp3.AutoSize = True
        Me.LblImp3.Location = New System.Drawing.Point(271, 126)
        Me.LblImp3.Name = "LblImp3"
        Me.LblImp3.Size = New System.Drawing.Size(27, 13)
        Me.LblImp3.TabIndex = 321
        Me.LblImp3.Text = " IVA"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(243, 126)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(31, 13)
        Me.Label28.TabIndex = 320
        Me.Label28.Text = "Total"
        '
        'FormBCompraOCRecursosMultDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1298, 756)
        Me.Controls.Add(Me.ButtonAyudaClaseB)
        Me.Controls.Add(Me.PanelGrabar)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.btncalc)
        Me.Controls.Add(Me.ButtonRecursos)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonTraerOC)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtOCTraer)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.TxtNroOCObraB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtClaseB)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.TxtNombreClaseB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtIdRecB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombreB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "FormBCompraOCRecursosMultDoc"
        Me.Text = "Recursos Ordenados"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGrabar.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.PanelBienServ.ResumeLayout(False)
        Me.PanelBienServ.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PnCCostos.ResumeLayout(False)
        Me.PnCCostos.PerformLayout()
        Me.PnAreaPartida.ResumeLayout(False)
        Me.PnAreaPartida.PerformLayout()
        Me.PnBodega.ResumeLayout(False)
        Me.PnBodega.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
