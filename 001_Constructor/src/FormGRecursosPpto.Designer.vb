<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGRecursosPpto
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonInfRecxActiv = New System.Windows.Forms.Button()
        Me.ButtonAyudaClase = New System.Windows.Forms.Button()
        Me.TxtClase = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DTPFechaAct = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.ComboTipoCosto = New System.Windows.Forms.ComboBox()
        Me.ComboConStock = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNombreClase = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ButtonSR = New System.Windows.Forms.Button()
        Me.ButtonOC = New System.Windows.Forms.Button()
        Me.ButtonDoc = New System.Windows.Forms.Button()
        Me.LblCol = New System.Windows.Forms.Label()
        Me.ButtonCambioCol = New System.Windows.Forms.Button()
        Me.TxtNombreA = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtIdRecA = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtPptoA = New System.Windows.Forms.TextBox()
        Me.TxtRecibidoA = New System.Windows.Forms.TextBox()
        Me.TxtOrdenadoA = New System.Windows.Forms.TextBox()
        Me.TxtPedidoA = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboTipoPto = New System.Windows.Forms.ComboBox()
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantSaldoPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalSaldoPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecCotizado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantCotizado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotCotizado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantSaldoCotizado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalSaldoCotizado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantSaldoCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalSaldoCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioRecibido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantRecibido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalRecibido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantSaldoRecibido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalSaldoRecibido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PUCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantidadStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonInfRecxActiv
        '
        Me.ButtonInfRecxActiv.Location = New System.Drawing.Point(136, 48)
        Me.ButtonInfRecxActiv.Name = "ButtonInfRecxActiv"
        Me.ButtonInfRecxActiv.Size = New System.Drawing.Size(83, 23)
        Me.ButtonInfRecxActiv.TabIndex = 433
        Me.ButtonInfRecxActiv.Text = "Rec.x Activ"
        Me.ButtonInfRecxActiv.UseVisualStyleBackColor = True
        '
        'ButtonAyudaClase
        '
        Me.ButtonAyudaClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(153, 142)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 431
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(73, 140)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(78, 20)
        Me.TxtClase.TabIndex = 430
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 429
        Me.Label9.Text = "Nom.Clase"
        '
        'DTPFechaAct
        '
        Me.DTPFechaAct.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaAct.Location = New System.Drawing.Point(74, 282)
        Me.DTPFechaAct.Name = "DTPFechaAct"
        Me.DTPFechaAct.Size = New System.Drawing.Size(93, 20)
        Me.DTPFechaAct.TabIndex = 411
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 286)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 428
        Me.Label8.Text = "Antes de"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 263)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 13)
        Me.Label7.TabIndex = 427
        Me.Label7.Text = "Actualizacion de precios "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(398, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(388, 23)
        Me.Label1.TabIndex = 423
        Me.Label1.Text = "Recursos Ppto.-Pedido-Ordenado-Recibido"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(225, 48)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 415
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(43, 365)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 412
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ComboTipoCosto
        '
        Me.ComboTipoCosto.FormattingEnabled = True
        Me.ComboTipoCosto.Location = New System.Drawing.Point(73, 190)
        Me.ComboTipoCosto.Name = "ComboTipoCosto"
        Me.ComboTipoCosto.Size = New System.Drawing.Size(93, 21)
        Me.ComboTipoCosto.TabIndex = 409
        '
        'ComboConStock
        '
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(73, 216)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(90, 21)
        Me.ComboConStock.TabIndex = 410
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 421
        Me.Label6.Text = "Tipo Costo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 218)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 420
        Me.Label5.Text = "Con Stock"
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(73, 165)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreClase.TabIndex = 408
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 419
        Me.Label4.Text = "Clase"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(73, 115)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(93, 20)
        Me.TxtIdRec.TabIndex = 407
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 418
        Me.Label3.Text = "Codigo"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(73, 90)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombre.TabIndex = 406
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 417
        Me.Label2.Text = "Nombre"
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdPpto, Me.NroPpto, Me.NombrePpto, Me.IdRec, Me.Nombre, Me.Unidad, Me.PUnitario, Me.Cantidad, Me.VUnitario, Me.PrecioPedido, Me.CantPedido, Me.TotalPedido, Me.CantSaldoPedido, Me.TotalSaldoPedido, Me.PrecCotizado, Me.CantCotizado, Me.TotCotizado, Me.CantSaldoCotizado, Me.TotalSaldoCotizado, Me.PrecioCompra, Me.CantCompra, Me.TotalCompra, Me.CantSaldoCompra, Me.TotalSaldoCompra, Me.PrecioRecibido, Me.CantRecibido, Me.TotalRecibido, Me.CantSaldoRecibido, Me.TotalSaldoRecibido, Me.Clase, Me.NombreClase, Me.TipoCosto, Me.ConStock, Me.PUCompra, Me.FechaAct, Me.CantidadStock})
        Me.DGVBuscar.Location = New System.Drawing.Point(180, 162)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(865, 341)
        Me.DGVBuscar.TabIndex = 413
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 509)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1290, 37)
        Me.PictureBox4.TabIndex = 425
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1290, 45)
        Me.PictureBox2.TabIndex = 422
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(7, 80)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(167, 321)
        Me.PictureBox1.TabIndex = 416
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1290, 31)
        Me.PictureBox3.TabIndex = 424
        Me.PictureBox3.TabStop = False
        '
        'ButtonSR
        '
        Me.ButtonSR.Location = New System.Drawing.Point(582, 48)
        Me.ButtonSR.Name = "ButtonSR"
        Me.ButtonSR.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSR.TabIndex = 434
        Me.ButtonSR.Text = "R.Solicitados"
        Me.ButtonSR.UseVisualStyleBackColor = True
        '
        'ButtonOC
        '
        Me.ButtonOC.Location = New System.Drawing.Point(671, 48)
        Me.ButtonOC.Name = "ButtonOC"
        Me.ButtonOC.Size = New System.Drawing.Size(83, 23)
        Me.ButtonOC.TabIndex = 435
        Me.ButtonOC.Text = "R.Ordenados"
        Me.ButtonOC.UseVisualStyleBackColor = True
        '
        'ButtonDoc
        '
        Me.ButtonDoc.Location = New System.Drawing.Point(760, 48)
        Me.ButtonDoc.Name = "ButtonDoc"
        Me.ButtonDoc.Size = New System.Drawing.Size(83, 23)
        Me.ButtonDoc.TabIndex = 436
        Me.ButtonDoc.Text = "R.Recibidos"
        Me.ButtonDoc.UseVisualStyleBackColor = True
        '
        'LblCol
        '
        Me.LblCol.AutoSize = True
        Me.LblCol.BackColor = System.Drawing.Color.PowderBlue
        Me.LblCol.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCol.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblCol.Location = New System.Drawing.Point(792, 14)
        Me.LblCol.Name = "LblCol"
        Me.LblCol.Size = New System.Drawing.Size(107, 17)
        Me.LblCol.TabIndex = 437
        Me.LblCol.Text = "En cantidades"
        '
        'ButtonCambioCol
        '
        Me.ButtonCambioCol.Location = New System.Drawing.Point(908, 12)
        Me.ButtonCambioCol.Name = "ButtonCambioCol"
        Me.ButtonCambioCol.Size = New System.Drawing.Size(111, 23)
        Me.ButtonCambioCol.TabIndex = 438
        Me.ButtonCambioCol.Text = "Ver en Valores $"
        Me.ButtonCambioCol.UseVisualStyleBackColor = True
        '
        'TxtNombreA
        '
        Me.TxtNombreA.Location = New System.Drawing.Point(306, 108)
        Me.TxtNombreA.Name = "TxtNombreA"
        Me.TxtNombreA.ReadOnly = True
        Me.TxtNombreA.Size = New System.Drawing.Size(179, 20)
        Me.TxtNombreA.TabIndex = 443
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(181, 111)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 445
        Me.Label10.Text = "Recurso"
        '
        'TxtIdRecA
        '
        Me.TxtIdRecA.Location = New System.Drawing.Point(234, 108)
        Me.TxtIdRecA.Name = "TxtIdRecA"
        Me.TxtIdRecA.ReadOnly = True
        Me.TxtIdRecA.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecA.TabIndex = 442
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(493, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 444
        Me.Label11.Text = "Ppto."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(625, 91)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 444
        Me.Label12.Text = "Pedido"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(757, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 13)
        Me.Label13.TabIndex = 444
        Me.Label13.Text = "Ordenado"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(898, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 444
        Me.Label14.Text = "Recibido"
        '
        'TxtPptoA
        '
        Me.TxtPptoA.Location = New System.Drawing.Point(491, 108)
        Me.TxtPptoA.Name = "TxtPptoA"
        Me.TxtPptoA.ReadOnly = True
        Me.TxtPptoA.Size = New System.Drawing.Size(129, 20)
        Me.TxtPptoA.TabIndex = 447
        Me.TxtPptoA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRecibidoA
        '
        Me.TxtRecibidoA.Location = New System.Drawing.Point(895, 108)
        Me.TxtRecibidoA.Name = "TxtRecibidoA"
        Me.TxtRecibidoA.ReadOnly = True
        Me.TxtRecibidoA.Size = New System.Drawing.Size(129, 20)
        Me.TxtRecibidoA.TabIndex = 448
        Me.TxtRecibidoA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtOrdenadoA
        '
        Me.TxtOrdenadoA.Location = New System.Drawing.Point(760, 108)
        Me.TxtOrdenadoA.Name = "TxtOrdenadoA"
        Me.TxtOrdenadoA.ReadOnly = True
        Me.TxtOrdenadoA.Size = New System.Drawing.Size(129, 20)
        Me.TxtOrdenadoA.TabIndex = 449
        Me.TxtOrdenadoA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPedidoA
        '
        Me.TxtPedidoA.Location = New System.Drawing.Point(625, 108)
        Me.TxtPedidoA.Name = "TxtPedidoA"
        Me.TxtPedidoA.ReadOnly = True
        Me.TxtPedidoA.Size = New System.Drawing.Size(129, 20)
        Me.TxtPedidoA.TabIndex = 450
        Me.TxtPedidoA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(493, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 13)
        Me.Label15.TabIndex = 444
        Me.Label15.Text = "CANTIDADES"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(181, 135)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(115, 15)
        Me.Label16.TabIndex = 631
        Me.Label16.Text = "TipoPresupuesto"
        '
        'ComboTipoPto
        '
        Me.ComboTipoPto.FormattingEnabled = True
        Me.ComboTipoPto.Location = New System.Drawing.Point(310, 134)
        Me.ComboTipoPto.Name = "ComboTipoPto"
        Me.ComboTipoPto.Size = New System.Drawing.Size(179, 21)
        Me.ComboTipoPto.TabIndex = 632
        '
        'IdPpto
        '
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.Frozen = True
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.ReadOnly = True
        Me.IdPpto.Visible = False
        '
        'NroPpto
        '
        Me.NroPpto.DataPropertyName = "NroPpto"
        Me.NroPpto.Frozen = True
        Me.NroPpto.HeaderText = "NroPpto"
        Me.NroPpto.Name = "NroPpto"
        Me.NroPpto.ReadOnly = True
        Me.NroPpto.Visible = False
        '
        'NombrePpto
        '
        Me.NombrePpto.DataPropertyName = "NombrePpto"
        Me.NombrePpto.Frozen = True
        Me.NombrePpto.HeaderText = "NombrePpto"
        Me.NombrePpto.Name = "NombrePpto"
        Me.NombrePpto.ReadOnly = True
        Me.NombrePpto.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.Frozen = True
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 70
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.Frozen = True
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 245
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.Frozen = True
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 45
        '
        'PUnitario
        '
        Me.PUnitario.DataPropertyName = "PUnitario"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N0"
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle1
        Me.PUnitario.Frozen = True
        Me.PUnitario.HeaderText = "P.Unitario"
        Me.PUnitario.Name = "PUnitario"
        Me.PUnitario.ReadOnly = True
        Me.PUnitario.Visible = False
        Me.PUnitario.Width = 70
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cantidad.Frozen = True
        Me.Cantidad.HeaderText = "Cant.Ppto."
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Visible = False
        Me.Cantidad.Width = 70
        '
        'VUnitario
        '
        Me.VUnitario.DataPropertyName = "VUnitario"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.VUnitario.DefaultCellStyle = DataGridViewCellStyle3
        Me.VUnitario.Frozen = True
        Me.VUnitario.HeaderText = "Tot.Ppto"
        Me.VUnitario.Name = "VUnitario"
        Me.VUnitario.ReadOnly = True
        Me.VUnitario.Visible = False
        Me.VUnitario.Width = 80
        '
        'PrecioPedido
        '
        Me.PrecioPedido.DataPropertyName = "PrecioPedido"
        Me.PrecioPedido.Frozen = True
        Me.PrecioPedido.HeaderText = "Prec.Pedido"
        Me.PrecioPedido.Name = "PrecioPedido"
        Me.PrecioPedido.ReadOnly = True
        Me.PrecioPedido.Visible = False
        Me.PrecioPedido.Width = 90
        '
        'CantPedido
        '
        Me.CantPedido.DataPropertyName = "CantPedido"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.CantPedido.DefaultCellStyle = DataGridViewCellStyle4
        Me.CantPedido.Frozen = True
        Me.CantPedido.HeaderText = "Cant.Pedido"
        Me.CantPedido.Name = "CantPedido"
        Me.CantPedido.ReadOnly = True
        Me.CantPedido.Visible = False
        Me.CantPedido.Width = 70
        '
        'TotalPedido
        '
        Me.TotalPedido.DataPropertyName = "TotalPedido"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        Me.TotalPedido.DefaultCellStyle = DataGridViewCellStyle5
        Me.TotalPedido.Frozen = True
        Me.TotalPedido.HeaderText = "Tot.Pedido"
        Me.TotalPedido.Name = "TotalPedido"
        Me.TotalPedido.ReadOnly = True
        Me.TotalPedido.Visible = False
        Me.TotalPedido.Width = 80
        '
        'CantSaldoPedido
        '
        Me.CantSaldoPedido.DataPropertyName = "CantSaldoPedido"
        Me.CantSaldoPedido.Frozen = True
        Me.CantSaldoPedido.HeaderText = "Saldo Ped."
        Me.CantSaldoPedido.Name = "CantSaldoPedido"
        Me.CantSaldoPedido.ReadOnly = True
        Me.CantSaldoPedido.Visible = False
        Me.CantSaldoPedido.Width = 70
        '
        'TotalSaldoPedido
        '
        Me.TotalSaldoPedido.DataPropertyName = "TotalSaldoPedido"
        Me.TotalSaldoPedido.Frozen = True
        Me.TotalSaldoPedido.HeaderText = "Saldo Ped.$"
        Me.TotalSaldoPedido.Name = "TotalSaldoPedido"
        Me.TotalSaldoPedido.ReadOnly = True
        Me.TotalSaldoPedido.Visible = False
        Me.TotalSaldoPedido.Width = 90
        '
        'PrecCotizado
        '
        Me.PrecCotizado.DataPropertyName = "PrecioCotizado"
        Me.PrecCotizado.Frozen = True
        Me.PrecCotizado.HeaderText = "Prec.Cotizado"
        Me.PrecCotizado.Name = "PrecCotizado"
        Me.PrecCotizado.ReadOnly = True
        Me.PrecCotizado.Visible = False
        '
        'CantCotizado
        '
        Me.CantCotizado.DataPropertyName = "CantCotizado"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.CantCotizado.DefaultCellStyle = DataGridViewCellStyle6
        Me.CantCotizado.Frozen = True
        Me.CantCotizado.HeaderText = "Cant.Cotizado"
        Me.CantCotizado.Name = "CantCotizado"
        Me.CantCotizado.ReadOnly = True
        Me.CantCotizado.Visible = False
        '
        'TotCotizado
        '
        Me.TotCotizado.DataPropertyName = "TotalCotizado"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        Me.TotCotizado.DefaultCellStyle = DataGridViewCellStyle7
        Me.TotCotizado.Frozen = True
        Me.TotCotizado.HeaderText = "Tot.Cotizado"
        Me.TotCotizado.Name = "TotCotizado"
        Me.TotCotizado.ReadOnly = True
        Me.TotCotizado.Visible = False
        '
        'CantSaldoCotizado
        '
        Me.CantSaldoCotizado.DataPropertyName = "CantSaldoCotizado"
        Me.CantSaldoCotizado.Frozen = True
        Me.CantSaldoCotizado.HeaderText = "CantSaldoCotizado"
        Me.CantSaldoCotizado.Name = "CantSaldoCotizado"
        Me.CantSaldoCotizado.ReadOnly = True
        Me.CantSaldoCotizado.Visible = False
        '
        'TotalSaldoCotizado
        '
        Me.TotalSaldoCotizado.DataPropertyName = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.Frozen = True
        Me.TotalSaldoCotizado.HeaderText = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.Name = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.ReadOnly = True
        Me.TotalSaldoCotizado.Visible = False
        '
        'PrecioCompra
        '
        Me.PrecioCompra.DataPropertyName = "PrecioCompra"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        Me.PrecioCompra.DefaultCellStyle = DataGridViewCellStyle8
        Me.PrecioCompra.Frozen = True
        Me.PrecioCompra.HeaderText = "P.Compra"
        Me.PrecioCompra.Name = "PrecioCompra"
        Me.PrecioCompra.ReadOnly = True
        Me.PrecioCompra.Visible = False
        Me.PrecioCompra.Width = 90
        '
        'CantCompra
        '
        Me.CantCompra.DataPropertyName = "CantCompra"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.CantCompra.DefaultCellStyle = DataGridViewCellStyle9
        Me.CantCompra.Frozen = True
        Me.CantCompra.HeaderText = "Cant.Compra"
        Me.CantCompra.Name = "CantCompra"
        Me.CantCompra.ReadOnly = True
        Me.CantCompra.Visible = False
        Me.CantCompra.Width = 70
        '
        'TotalCompra
        '
        Me.TotalCompra.DataPropertyName = "TotalCompra"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N0"
        Me.TotalCompra.DefaultCellStyle = DataGridViewCellStyle10
        Me.TotalCompra.Frozen = True
        Me.TotalCompra.HeaderText = "Tot.Compra"
        Me.TotalCompra.Name = "TotalCompra"
        Me.TotalCompra.ReadOnly = True
        Me.TotalCompra.Visible = False
        Me.TotalCompra.Width = 80
        '
        'CantSaldoCompra
        '
        Me.CantSaldoCompra.DataPropertyName = "CantSaldoCompra"
        Me.CantSaldoCompra.Frozen = True
        Me.CantSaldoCompra.HeaderText = "Saldo Comp."
        Me.CantSaldoCompra.Name = "CantSaldoCompra"
        Me.CantSaldoCompra.ReadOnly = True
        Me.CantSaldoCompra.Visible = False
        Me.CantSaldoCompra.Width = 70
        '
        'TotalSaldoCompra
        '
        Me.TotalSaldoCompra.DataPropertyName = "TotalSaldoCompra"
        Me.TotalSaldoCompra.Frozen = True
        Me.TotalSaldoCompra.HeaderText = "Saldo Comp.$"
        Me.TotalSaldoCompra.Name = "TotalSaldoCompra"
        Me.TotalSaldoCompra.ReadOnly = True
        Me.TotalSaldoCompra.Visible = False
        Me.TotalSaldoCompra.Width = 90
        '
        'PrecioRecibido
        '
        Me.PrecioRecibido.DataPropertyName = "PrecioRecibido"
        Me.PrecioRecibido.Frozen = True
        Me.PrecioRecibido.HeaderText = "Prec.Recibido"
        Me.PrecioRecibido.Name = "PrecioRecibido"
        Me.PrecioRecibido.ReadOnly = True
        Me.PrecioRecibido.Visible = False
        Me.PrecioRecibido.Width = 90
        '
        'CantRecibido
        '
        Me.CantRecibido.DataPropertyName = "CantRecibido"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        Me.CantRecibido.DefaultCellStyle = DataGridViewCellStyle11
        Me.CantRecibido.Frozen = True
        Me.CantRecibido.HeaderText = "Cant.Recibido"
        Me.CantRecibido.Name = "CantRecibido"
        Me.CantRecibido.ReadOnly = True
        Me.CantRecibido.Visible = False
        Me.CantRecibido.Width = 70
        '
        'TotalRecibido
        '
        Me.TotalRecibido.DataPropertyName = "TotalRecibido"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        Me.TotalRecibido.DefaultCellStyle = DataGridViewCellStyle12
        Me.TotalRecibido.Frozen = True
        Me.TotalRecibido.HeaderText = "Tot.Recibido"
        Me.TotalRecibido.Name = "TotalRecibido"
        Me.TotalRecibido.ReadOnly = True
        Me.TotalRecibido.Visible = False
        Me.TotalRecibido.Width = 80
        '
        'CantSaldoRecibido
        '
        Me.CantSaldoRecibido.DataPropertyName = "CantSaldoRecibido"
        Me.CantSaldoRecibido.Frozen = True
        Me.CantSaldoRecibido.HeaderText = "Saldo Recib."
        Me.CantSaldoRecibido.Name = "CantSaldoRecibido"
        Me.CantSaldoRecibido.ReadOnly = True
        Me.CantSaldoRecibido.Visible = False
        Me.CantSaldoRecibido.Width = 70
        '
        'TotalSaldoRecibido
        '
        Me.TotalSaldoRecibido.DataPropertyName = "TotalSaldoRecibido"
        Me.TotalSaldoRecibido.Frozen = True
        Me.TotalSaldoRecibido.HeaderText = "Saldo Recib.$"
        Me.TotalSaldoRecibido.Name = "TotalSaldoRecibido"
        Me.TotalSaldoRecibido.ReadOnly = True
        Me.TotalSaldoRecibido.Visible = False
        Me.TotalSaldoRecibido.Width = 90
        '
        'Clase
        '
        Me.Clase.DataPropertyName = "Clase"
        Me.Clase.Frozen = True
        Me.Clase.HeaderText = "Clase"
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        Me.Clase.Width = 80
        '
        'NombreClase
        '
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.Frozen = True
        Me.NombreClase.HeaderText = "NombreClase"
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        Me.NombreClase.Width = 195
        '
        'TipoCosto
        '
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.Frozen = True
        Me.TipoCosto.HeaderText = "Tipo Costo"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        '
        'ConStock
        '
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.Frozen = True
        Me.ConStock.HeaderText = "C/Stock"
        Me.ConStock.Name = "ConStock"
        Me.ConStock.ReadOnly = True
        Me.ConStock.Width = 50
        '
        'PUCompra
        '
        Me.PUCompra.DataPropertyName = "PUCompra"
        Me.PUCompra.Frozen = True
        Me.PUCompra.HeaderText = "PUCompra"
        Me.PUCompra.Name = "PUCompra"
        Me.PUCompra.ReadOnly = True
        Me.PUCompra.Visible = False
        '
        'FechaAct
        '
        Me.FechaAct.DataPropertyName = "FechaAct"
        Me.FechaAct.Frozen = True
        Me.FechaAct.HeaderText = "FechaAct"
        Me.FechaAct.Name = "FechaAct"
        Me.FechaAct.ReadOnly = True
        Me.FechaAct.Visible = False
        '
        'CantidadStock
        '
        Me.CantidadStock.DataPropertyName = "CantidadStock"
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.CantidadStock.DefaultCellStyle = DataGridViewCellStyle13
        Me.CantidadStock.Frozen = True
        Me.CantidadStock.HeaderText = "Stock Bodega"
        Me.CantidadStock.MinimumWidth = 30
        Me.CantidadStock.Name = "CantidadStock"
        Me.CantidadStock.ReadOnly = True
        Me.CantidadStock.Width = 65
        '
        'FormGRecursosPpto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1059, 542)
        Me.Controls.Add(Me.ComboTipoPto)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxtPedidoA)
        Me.Controls.Add(Me.TxtOrdenadoA)
        Me.Controls.Add(Me.TxtRecibidoA)
        Me.Controls.Add(Me.TxtPptoA)
        Me.Controls.Add(Me.TxtNombreA)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtIdRecA)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ButtonCambioCol)
        Me.Controls.Add(Me.LblCol)
        Me.Controls.Add(Me.ButtonDoc)
        Me.Controls.Add(Me.ButtonOC)
        Me.Controls.Add(Me.ButtonSR)
        Me.Controls.Add(Me.ButtonInfRecxActiv)
        Me.Controls.Add(Me.ButtonAyudaClase)
        Me.Controls.Add(Me.TxtClase)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.DTPFechaAct)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ComboTipoCosto)
        Me.Controls.Add(Me.ComboConStock)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtNombreClase)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormGRecursosPpto"
        Me.Text = "Recursos Pedido-Ordenado-Recibido"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonInfRecxActiv As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaClase As System.Windows.Forms.Button
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaAct As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ComboTipoCosto As System.Windows.Forms.ComboBox
    Friend WithEvents ComboConStock As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreClase As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSR As System.Windows.Forms.Button
    Friend WithEvents ButtonOC As System.Windows.Forms.Button
    Friend WithEvents ButtonDoc As System.Windows.Forms.Button
    Friend WithEvents LblCol As System.Windows.Forms.Label
    Friend WithEvents ButtonCambioCol As System.Windows.Forms.Button
    Friend WithEvents TxtNombreA As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRecA As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtPptoA As System.Windows.Forms.TextBox
    Friend WithEvents TxtRecibidoA As System.Windows.Forms.TextBox
    Friend WithEvents TxtOrdenadoA As System.Windows.Forms.TextBox
    Friend WithEvents TxtPedidoA As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoPto As System.Windows.Forms.ComboBox
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantSaldoPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalSaldoPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecCotizado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantCotizado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotCotizado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantSaldoCotizado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalSaldoCotizado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioCompra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantCompra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCompra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantSaldoCompra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalSaldoCompra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioRecibido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantRecibido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalRecibido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantSaldoRecibido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalSaldoRecibido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUCompra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidadStock As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
