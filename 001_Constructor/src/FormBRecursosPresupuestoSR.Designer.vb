<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBRecursosPresupuestoSR
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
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
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantSaldoPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalSaldoPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioCotizado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantCotizado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalCotizado = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.DTPFechaAct = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButtonAyudaClase = New System.Windows.Forms.Button()
        Me.TxtClase = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ComboSaldoB = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(1035, 49)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 10
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 382)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1188, 37)
        Me.PictureBox4.TabIndex = 95
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(839, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 23)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Recursos del Presupuesto"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1188, 45)
        Me.PictureBox2.TabIndex = 92
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(45, 49)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 11
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(45, 344)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 8
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ComboTipoCosto
        '
        Me.ComboTipoCosto.FormattingEnabled = True
        Me.ComboTipoCosto.Location = New System.Drawing.Point(73, 194)
        Me.ComboTipoCosto.Name = "ComboTipoCosto"
        Me.ComboTipoCosto.Size = New System.Drawing.Size(93, 21)
        Me.ComboTipoCosto.TabIndex = 5
        '
        'ComboConStock
        '
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(73, 221)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(93, 21)
        Me.ComboConStock.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 91
        Me.Label6.Text = "Tipo Costo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 224)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 90
        Me.Label5.Text = "Con Stock"
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(73, 168)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreClase.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 89
        Me.Label4.Text = "Clase"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(74, 116)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(93, 20)
        Me.TxtIdRec.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "Codigo"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(73, 91)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombre.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(7, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(167, 295)
        Me.PictureBox1.TabIndex = 86
        Me.PictureBox1.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdPpto, Me.NroPpto, Me.NombrePpto, Me.Clase, Me.NombreClase, Me.IdRec, Me.Nombre, Me.Unidad, Me.TipoCosto, Me.ConStock, Me.PUnitario, Me.Cantidad, Me.VUnitario, Me.PrecioPedido, Me.CantPedido, Me.TotalPedido, Me.CantSaldoPedido, Me.TotalSaldoPedido, Me.PrecioCotizado, Me.CantCotizado, Me.TotalCotizado, Me.CantSaldoCotizado, Me.TotalSaldoCotizado, Me.PrecioCompra, Me.CantCompra, Me.TotalCompra, Me.CantSaldoCompra, Me.TotalSaldoCompra, Me.PrecioRecibido, Me.CantRecibido, Me.TotalRecibido, Me.CantSaldoRecibido, Me.TotalSaldoRecibido})
        Me.DGVBuscar.Location = New System.Drawing.Point(177, 76)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(990, 303)
        Me.DGVBuscar.TabIndex = 9
        '
        'IdPpto
        '
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.ReadOnly = True
        Me.IdPpto.Visible = False
        '
        'NroPpto
        '
        Me.NroPpto.DataPropertyName = "NroPpto"
        Me.NroPpto.HeaderText = "NroPpto"
        Me.NroPpto.Name = "NroPpto"
        Me.NroPpto.ReadOnly = True
        Me.NroPpto.Visible = False
        '
        'NombrePpto
        '
        Me.NombrePpto.DataPropertyName = "NombrePpto"
        Me.NombrePpto.HeaderText = "NombrePpto"
        Me.NombrePpto.Name = "NombrePpto"
        Me.NombrePpto.ReadOnly = True
        Me.NombrePpto.Visible = False
        '
        'Clase
        '
        Me.Clase.DataPropertyName = "Clase"
        Me.Clase.HeaderText = "Clase"
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        Me.Clase.Visible = False
        Me.Clase.Width = 200
        '
        'NombreClase
        '
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.HeaderText = "NombreClase"
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        Me.NombreClase.Visible = False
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
        Me.Nombre.Width = 350
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        '
        'TipoCosto
        '
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo Costo"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        '
        'ConStock
        '
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.HeaderText = "C/Stock"
        Me.ConStock.Name = "ConStock"
        Me.ConStock.ReadOnly = True
        Me.ConStock.Width = 50
        '
        'PUnitario
        '
        Me.PUnitario.DataPropertyName = "PUnitario"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle1
        Me.PUnitario.HeaderText = "P.Unitario"
        Me.PUnitario.Name = "PUnitario"
        Me.PUnitario.ReadOnly = True
        Me.PUnitario.Visible = False
        Me.PUnitario.Width = 90
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'VUnitario
        '
        Me.VUnitario.DataPropertyName = "VUnitario"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.VUnitario.DefaultCellStyle = DataGridViewCellStyle3
        Me.VUnitario.HeaderText = "V.Unitario"
        Me.VUnitario.Name = "VUnitario"
        Me.VUnitario.ReadOnly = True
        Me.VUnitario.Visible = False
        Me.VUnitario.Width = 90
        '
        'PrecioPedido
        '
        Me.PrecioPedido.DataPropertyName = "PrecioPedido"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "n2"
        Me.PrecioPedido.DefaultCellStyle = DataGridViewCellStyle4
        Me.PrecioPedido.HeaderText = "Prec.Pedido"
        Me.PrecioPedido.Name = "PrecioPedido"
        Me.PrecioPedido.ReadOnly = True
        Me.PrecioPedido.Visible = False
        Me.PrecioPedido.Width = 90
        '
        'CantPedido
        '
        Me.CantPedido.DataPropertyName = "CantPedido"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.CantPedido.DefaultCellStyle = DataGridViewCellStyle5
        Me.CantPedido.HeaderText = "Cant.Pedido"
        Me.CantPedido.Name = "CantPedido"
        Me.CantPedido.ReadOnly = True
        '
        'TotalPedido
        '
        Me.TotalPedido.DataPropertyName = "TotalPedido"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "n2"
        Me.TotalPedido.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotalPedido.HeaderText = "Tot.Pedido"
        Me.TotalPedido.Name = "TotalPedido"
        Me.TotalPedido.ReadOnly = True
        Me.TotalPedido.Visible = False
        Me.TotalPedido.Width = 90
        '
        'CantSaldoPedido
        '
        Me.CantSaldoPedido.DataPropertyName = "CantSaldoPedido"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.CantSaldoPedido.DefaultCellStyle = DataGridViewCellStyle7
        Me.CantSaldoPedido.HeaderText = "Saldo Ped."
        Me.CantSaldoPedido.Name = "CantSaldoPedido"
        Me.CantSaldoPedido.ReadOnly = True
        '
        'TotalSaldoPedido
        '
        Me.TotalSaldoPedido.DataPropertyName = "TotalSaldoPedido"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "n2"
        Me.TotalSaldoPedido.DefaultCellStyle = DataGridViewCellStyle8
        Me.TotalSaldoPedido.HeaderText = "Saldo Ped.$"
        Me.TotalSaldoPedido.Name = "TotalSaldoPedido"
        Me.TotalSaldoPedido.ReadOnly = True
        Me.TotalSaldoPedido.Visible = False
        Me.TotalSaldoPedido.Width = 90
        '
        'PrecioCotizado
        '
        Me.PrecioCotizado.DataPropertyName = "PrecioCotizado"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.PrecioCotizado.DefaultCellStyle = DataGridViewCellStyle9
        Me.PrecioCotizado.HeaderText = "PrecioCotizado"
        Me.PrecioCotizado.Name = "PrecioCotizado"
        Me.PrecioCotizado.ReadOnly = True
        Me.PrecioCotizado.Visible = False
        '
        'CantCotizado
        '
        Me.CantCotizado.DataPropertyName = "CantCotizado"
        Me.CantCotizado.HeaderText = "CantCotizado"
        Me.CantCotizado.Name = "CantCotizado"
        Me.CantCotizado.ReadOnly = True
        Me.CantCotizado.Visible = False
        '
        'TotalCotizado
        '
        Me.TotalCotizado.DataPropertyName = "TotalCotizado"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "n2"
        Me.TotalCotizado.DefaultCellStyle = DataGridViewCellStyle10
        Me.TotalCotizado.HeaderText = "TotalCotizado"
        Me.TotalCotizado.Name = "TotalCotizado"
        Me.TotalCotizado.ReadOnly = True
        Me.TotalCotizado.Visible = False
        '
        'CantSaldoCotizado
        '
        Me.CantSaldoCotizado.DataPropertyName = "CantSaldoCotizado"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "n2"
        Me.CantSaldoCotizado.DefaultCellStyle = DataGridViewCellStyle11
        Me.CantSaldoCotizado.HeaderText = "CantSaldoCotizado"
        Me.CantSaldoCotizado.Name = "CantSaldoCotizado"
        Me.CantSaldoCotizado.ReadOnly = True
        Me.CantSaldoCotizado.Visible = False
        '
        'TotalSaldoCotizado
        '
        Me.TotalSaldoCotizado.DataPropertyName = "TotalSaldoCotizado"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "n2"
        Me.TotalSaldoCotizado.DefaultCellStyle = DataGridViewCellStyle12
        Me.TotalSaldoCotizado.HeaderText = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.Name = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.ReadOnly = True
        Me.TotalSaldoCotizado.Visible = False
        '
        'PrecioCompra
        '
        Me.PrecioCompra.DataPropertyName = "PrecioCompra"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.PrecioCompra.DefaultCellStyle = DataGridViewCellStyle13
        Me.PrecioCompra.HeaderText = "P.Compra"
        Me.PrecioCompra.Name = "PrecioCompra"
        Me.PrecioCompra.ReadOnly = True
        Me.PrecioCompra.Visible = False
        Me.PrecioCompra.Width = 90
        '
        'CantCompra
        '
        Me.CantCompra.DataPropertyName = "CantCompra"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.CantCompra.DefaultCellStyle = DataGridViewCellStyle14
        Me.CantCompra.HeaderText = "Cant.Compra"
        Me.CantCompra.Name = "CantCompra"
        Me.CantCompra.ReadOnly = True
        Me.CantCompra.Visible = False
        Me.CantCompra.Width = 70
        '
        'TotalCompra
        '
        Me.TotalCompra.DataPropertyName = "TotalCompra"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        Me.TotalCompra.DefaultCellStyle = DataGridViewCellStyle15
        Me.TotalCompra.HeaderText = "Tot.Compra"
        Me.TotalCompra.Name = "TotalCompra"
        Me.TotalCompra.ReadOnly = True
        Me.TotalCompra.Visible = False
        Me.TotalCompra.Width = 90
        '
        'CantSaldoCompra
        '
        Me.CantSaldoCompra.DataPropertyName = "CantSaldoCompra"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "n2"
        Me.CantSaldoCompra.DefaultCellStyle = DataGridViewCellStyle16
        Me.CantSaldoCompra.HeaderText = "Saldo Comp."
        Me.CantSaldoCompra.Name = "CantSaldoCompra"
        Me.CantSaldoCompra.ReadOnly = True
        Me.CantSaldoCompra.Visible = False
        Me.CantSaldoCompra.Width = 70
        '
        'TotalSaldoCompra
        '
        Me.TotalSaldoCompra.DataPropertyName = "TotalSaldoCompra"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "n2"
        Me.TotalSaldoCompra.DefaultCellStyle = DataGridViewCellStyle17
        Me.TotalSaldoCompra.HeaderText = "Saldo Comp.$"
        Me.TotalSaldoCompra.Name = "TotalSaldoCompra"
        Me.TotalSaldoCompra.ReadOnly = True
        Me.TotalSaldoCompra.Visible = False
        Me.TotalSaldoCompra.Width = 90
        '
        'PrecioRecibido
        '
        Me.PrecioRecibido.DataPropertyName = "PrecioRecibido"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "n2"
        Me.PrecioRecibido.DefaultCellStyle = DataGridViewCellStyle18
        Me.PrecioRecibido.HeaderText = "Prec.Recibido"
        Me.PrecioRecibido.Name = "PrecioRecibido"
        Me.PrecioRecibido.ReadOnly = True
        Me.PrecioRecibido.Visible = False
        Me.PrecioRecibido.Width = 90
        '
        'CantRecibido
        '
        Me.CantRecibido.DataPropertyName = "CantRecibido"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "n2"
        Me.CantRecibido.DefaultCellStyle = DataGridViewCellStyle19
        Me.CantRecibido.HeaderText = "Cant.Recibido"
        Me.CantRecibido.Name = "CantRecibido"
        Me.CantRecibido.ReadOnly = True
        Me.CantRecibido.Visible = False
        Me.CantRecibido.Width = 70
        '
        'TotalRecibido
        '
        Me.TotalRecibido.DataPropertyName = "TotalRecibido"
        Me.TotalRecibido.HeaderText = "Tot.Recibido"
        Me.TotalRecibido.Name = "TotalRecibido"
        Me.TotalRecibido.ReadOnly = True
        Me.TotalRecibido.Visible = False
        Me.TotalRecibido.Width = 90
        '
        'CantSaldoRecibido
        '
        Me.CantSaldoRecibido.DataPropertyName = "CantSaldoRecibido"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "n2"
        Me.CantSaldoRecibido.DefaultCellStyle = DataGridViewCellStyle20
        Me.CantSaldoRecibido.HeaderText = "Saldo Recib."
        Me.CantSaldoRecibido.Name = "CantSaldoRecibido"
        Me.CantSaldoRecibido.ReadOnly = True
        Me.CantSaldoRecibido.Visible = False
        Me.CantSaldoRecibido.Width = 70
        '
        'TotalSaldoRecibido
        '
        Me.TotalSaldoRecibido.DataPropertyName = "TotalSaldoRecibido"
        Me.TotalSaldoRecibido.HeaderText = "Saldo Recib.$"
        Me.TotalSaldoRecibido.Name = "TotalSaldoRecibido"
        Me.TotalSaldoRecibido.ReadOnly = True
        Me.TotalSaldoRecibido.Visible = False
        Me.TotalSaldoRecibido.Width = 90
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1188, 31)
        Me.PictureBox3.TabIndex = 94
        Me.PictureBox3.TabStop = False
        '
        'DTPFechaAct
        '
        Me.DTPFechaAct.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaAct.Location = New System.Drawing.Point(73, 275)
        Me.DTPFechaAct.Name = "DTPFechaAct"
        Me.DTPFechaAct.Size = New System.Drawing.Size(93, 20)
        Me.DTPFechaAct.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 279)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 98
        Me.Label8.Text = "Antes de"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 256)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 13)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "Actualizacion de precios "
        '
        'ButtonAyudaClase
        '
        Me.ButtonAyudaClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(153, 143)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 3
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(74, 142)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(78, 20)
        Me.TxtClase.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 222
        Me.Label9.Text = "Nom.Clase"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1098, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 12
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ComboSaldoB
        '
        Me.ComboSaldoB.FormattingEnabled = True
        Me.ComboSaldoB.Location = New System.Drawing.Point(73, 301)
        Me.ComboSaldoB.Name = "ComboSaldoB"
        Me.ComboSaldoB.Size = New System.Drawing.Size(93, 21)
        Me.ComboSaldoB.TabIndex = 223
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 304)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 13)
        Me.Label18.TabIndex = 224
        Me.Label18.Text = "Saldo"
        '
        'FormBRecursosPresupuestoSR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1178, 418)
        Me.Controls.Add(Me.ComboSaldoB)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonAyudaClase)
        Me.Controls.Add(Me.TxtClase)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.DTPFechaAct)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ButtonSeleccionar)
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
        Me.Name = "FormBRecursosPresupuestoSR"
        Me.Text = "Recursos del Presupuesto"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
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
    Friend WithEvents DTPFechaAct As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaClase As System.Windows.Forms.Button
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ComboSaldoB As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantSaldoPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalSaldoPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioCotizado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantCotizado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCotizado As System.Windows.Forms.DataGridViewTextBoxColumn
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
End Class
