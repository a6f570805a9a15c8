<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBRecursosPresupuestoOCMult
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
        Me.ButtonRecursos = New System.Windows.Forms.Button()
        Me.ButtonInfRecxActiv = New System.Windows.Forms.Button()
        Me.PanelGrabar = New System.Windows.Forms.Panel()
        Me.LblImp3 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.LblImp2 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtSubTotalImp = New System.Windows.Forms.TextBox()
        Me.TxtPrecioMonedaImp = New System.Windows.Forms.TextBox()
        Me.txtNomPartida = New System.Windows.Forms.TextBox()
        Me.txtNomArea = New System.Windows.Forms.TextBox()
        Me.txtCodPartida = New System.Windows.Forms.TextBox()
        Me.txtCodArea = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.DGVareaPartida = New System.Windows.Forms.DataGridView()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombreArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LabelMoneda = New System.Windows.Forms.Label()
        Me.TxtSubTot = New System.Windows.Forms.TextBox()
        Me.TxtDescDet = New System.Windows.Forms.TextBox()
        Me.TxtPrecio = New System.Windows.Forms.TextBox()
        Me.TxtIdOCabeza = New System.Windows.Forms.TextBox()
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonAyudaUniEmbalaje = New System.Windows.Forms.Button()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtFactor = New System.Windows.Forms.TextBox()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtIdODetalle = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonDoc = New System.Windows.Forms.Button()
        Me.ButtonOC = New System.Windows.Forms.Button()
        Me.ButtonSR = New System.Windows.Forms.Button()
        Me.PanelDetalle = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboSaldoB = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ButtonAyudaClaseB = New System.Windows.Forms.Button()
        Me.TxtClaseB = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DTPFechaActB = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.ComboTipoCostoB = New System.Windows.Forms.ComboBox()
        Me.ComboConStockB = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNombreClaseB = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtIdRecB = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNombreB = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanelGrabar.SuspendLayout()
        CType(Me.DGVareaPartida, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDetalle.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonRecursos
        '
        Me.ButtonRecursos.Location = New System.Drawing.Point(222, 48)
        Me.ButtonRecursos.Name = "ButtonRecursos"
        Me.ButtonRecursos.Size = New System.Drawing.Size(83, 23)
        Me.ButtonRecursos.TabIndex = 20
        Me.ButtonRecursos.Text = "Ver Recurso"
        Me.ButtonRecursos.UseVisualStyleBackColor = True
        '
        'ButtonInfRecxActiv
        '
        Me.ButtonInfRecxActiv.Location = New System.Drawing.Point(133, 48)
        Me.ButtonInfRecxActiv.Name = "ButtonInfRecxActiv"
        Me.ButtonInfRecxActiv.Size = New System.Drawing.Size(83, 23)
        Me.ButtonInfRecxActiv.TabIndex = 19
        Me.ButtonInfRecxActiv.Text = "Rec.x Activ"
        Me.ButtonInfRecxActiv.UseVisualStyleBackColor = True
        '
        'PanelGrabar
        '
        Me.PanelGrabar.Controls.Add(Me.LblImp3)
        Me.PanelGrabar.Controls.Add(Me.Label49)
        Me.PanelGrabar.Controls.Add(Me.LblImp2)
        Me.PanelGrabar.Controls.Add(Me.Label50)
        Me.PanelGrabar.Controls.Add(Me.TxtSubTotalImp)
        Me.PanelGrabar.Controls.Add(Me.TxtPrecioMonedaImp)
        Me.PanelGrabar.Controls.Add(Me.txtNomPartida)
        Me.PanelGrabar.Controls.Add(Me.txtNomArea)
        Me.PanelGrabar.Controls.Add(Me.txtCodPartida)
        Me.PanelGrabar.Controls.Add(Me.txtCodArea)
        Me.PanelGrabar.Controls.Add(Me.Label21)
        Me.PanelGrabar.Controls.Add(Me.DGVareaPartida)
        Me.PanelGrabar.Controls.Add(Me.TxtCambio)
        Me.PanelGrabar.Controls.Add(Me.Label15)
        Me.PanelGrabar.Controls.Add(Me.ButtonGrabar)
        Me.PanelGrabar.Controls.Add(Me.Label16)
        Me.PanelGrabar.Controls.Add(Me.LabelMoneda)
        Me.PanelGrabar.Controls.Add(Me.TxtSubTot)
        Me.PanelGrabar.Controls.Add(Me.TxtDescDet)
        Me.PanelGrabar.Controls.Add(Me.TxtPrecio)
        Me.PanelGrabar.Controls.Add(Me.TxtIdOCabeza)
        Me.PanelGrabar.Controls.Add(Me.TxtUniEmbalaje)
        Me.PanelGrabar.Controls.Add(Me.Label12)
        Me.PanelGrabar.Controls.Add(Me.ButtonAyudaUniEmbalaje)
        Me.PanelGrabar.Controls.Add(Me.TxtNotas)
        Me.PanelGrabar.Controls.Add(Me.Label18)
        Me.PanelGrabar.Controls.Add(Me.Label13)
        Me.PanelGrabar.Controls.Add(Me.TxtFactor)
        Me.PanelGrabar.Controls.Add(Me.TxtCantidad)
        Me.PanelGrabar.Controls.Add(Me.Label14)
        Me.PanelGrabar.Controls.Add(Me.TxtUnidad)
        Me.PanelGrabar.Controls.Add(Me.Label9)
        Me.PanelGrabar.Controls.Add(Me.TxtIdODetalle)
        Me.PanelGrabar.Controls.Add(Me.TxtNombre)
        Me.PanelGrabar.Controls.Add(Me.Label10)
        Me.PanelGrabar.Controls.Add(Me.TxtIdRec)
        Me.PanelGrabar.Controls.Add(Me.Label11)
        Me.PanelGrabar.Location = New System.Drawing.Point(2, 80)
        Me.PanelGrabar.Name = "PanelGrabar"
        Me.PanelGrabar.Size = New System.Drawing.Size(1148, 179)
        Me.PanelGrabar.TabIndex = 274
        '
        'LblImp3
        '
        Me.LblImp3.AutoSize = True
        Me.LblImp3.Location = New System.Drawing.Point(966, 49)
        Me.LblImp3.Name = "LblImp3"
        Me.LblImp3.Size = New System.Drawing.Size(27, 13)
        Me.LblImp3.TabIndex = 634
        Me.LblImp3.Text = " IVA"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(938, 49)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(31, 13)
        Me.Label49.TabIndex = 633
        Me.Label49.Text = "Total"
        '
        'LblImp2
        '
        Me.LblImp2.AutoSize = True
        Me.LblImp2.Location = New System.Drawing.Point(1039, 16)
        Me.LblImp2.Name = "LblImp2"
        Me.LblImp2.Size = New System.Drawing.Size(27, 13)
        Me.LblImp2.TabIndex = 632
        Me.LblImp2.Text = " IVA"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(1018, 16)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(26, 13)
        Me.Label50.TabIndex = 631
        Me.Label50.Text = "Con"
        '
        'TxtSubTotalImp
        '
        Me.TxtSubTotalImp.Location = New System.Drawing.Point(928, 62)
        Me.TxtSubTotalImp.MaxLength = 15
        Me.TxtSubTotalImp.Name = "TxtSubTotalImp"
        Me.TxtSubTotalImp.ReadOnly = True
        Me.TxtSubTotalImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtSubTotalImp.TabIndex = 630
        Me.TxtSubTotalImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecioMonedaImp
        '
        Me.TxtPrecioMonedaImp.Location = New System.Drawing.Point(927, 11)
        Me.TxtPrecioMonedaImp.MaxLength = 15
        Me.TxtPrecioMonedaImp.Name = "TxtPrecioMonedaImp"
        Me.TxtPrecioMonedaImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtPrecioMonedaImp.TabIndex = 629
        Me.TxtPrecioMonedaImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNomPartida
        '
        Me.txtNomPartida.Location = New System.Drawing.Point(725, 130)
        Me.txtNomPartida.Name = "txtNomPartida"
        Me.txtNomPartida.ReadOnly = True
        Me.txtNomPartida.Size = New System.Drawing.Size(289, 20)
        Me.txtNomPartida.TabIndex = 265
        '
        'txtNomArea
        '
        Me.txtNomArea.Location = New System.Drawing.Point(725, 104)
        Me.txtNomArea.Name = "txtNomArea"
        Me.txtNomArea.ReadOnly = True
        Me.txtNomArea.Size = New System.Drawing.Size(289, 20)
        Me.txtNomArea.TabIndex = 264
        '
        'txtCodPartida
        '
        Me.txtCodPartida.Location = New System.Drawing.Point(599, 130)
        Me.txtCodPartida.Name = "txtCodPartida"
        Me.txtCodPartida.ReadOnly = True
        Me.txtCodPartida.Size = New System.Drawing.Size(100, 20)
        Me.txtCodPartida.TabIndex = 263
        '
        'txtCodArea
        '
        Me.txtCodArea.Location = New System.Drawing.Point(599, 104)
        Me.txtCodArea.Name = "txtCodArea"
        Me.txtCodArea.ReadOnly = True
        Me.txtCodArea.Size = New System.Drawing.Size(100, 20)
        Me.txtCodArea.TabIndex = 262
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(596, 87)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(67, 13)
        Me.Label21.TabIndex = 261
        Me.Label21.Text = "Area/Partida"
        '
        'DGVareaPartida
        '
        Me.DGVareaPartida.AllowUserToAddRows = False
        Me.DGVareaPartida.AllowUserToDeleteRows = False
        Me.DGVareaPartida.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVareaPartida.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoArea, Me.nombreArea, Me.Partida, Me.NombrePar})
        Me.DGVareaPartida.Location = New System.Drawing.Point(17, 87)
        Me.DGVareaPartida.Name = "DGVareaPartida"
        Me.DGVareaPartida.ReadOnly = True
        Me.DGVareaPartida.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVareaPartida.Size = New System.Drawing.Size(561, 87)
        Me.DGVareaPartida.TabIndex = 260
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "Area"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        Me.CodigoArea.Width = 50
        '
        'nombreArea
        '
        Me.nombreArea.DataPropertyName = "NombreArea"
        Me.nombreArea.HeaderText = "Nombre Area"
        Me.nombreArea.Name = "nombreArea"
        Me.nombreArea.ReadOnly = True
        Me.nombreArea.Width = 140
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Width = 50
        '
        'NombrePar
        '
        Me.NombrePar.DataPropertyName = "NombrePar"
        Me.NombrePar.HeaderText = "Nombre Partida"
        Me.NombrePar.Name = "NombrePar"
        Me.NombrePar.ReadOnly = True
        Me.NombrePar.Width = 278
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(648, 33)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.ReadOnly = True
        Me.TxtCambio.Size = New System.Drawing.Size(37, 20)
        Me.TxtCambio.TabIndex = 259
        Me.TxtCambio.TabStop = False
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCambio.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(709, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.TabIndex = 258
        Me.Label15.Text = "Descuento %"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1018, 59)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 17
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(709, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 257
        Me.Label16.Text = "SubTotal"
        '
        'LabelMoneda
        '
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(709, 16)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(79, 13)
        Me.LabelMoneda.TabIndex = 256
        Me.LabelMoneda.Text = "Precio Moneda"
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Location = New System.Drawing.Point(815, 63)
        Me.TxtSubTot.MaxLength = 15
        Me.TxtSubTot.Multiline = True
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.ReadOnly = True
        Me.TxtSubTot.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubTot.TabIndex = 238
        Me.TxtSubTot.TabStop = False
        Me.TxtSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Location = New System.Drawing.Point(815, 37)
        Me.TxtDescDet.MaxLength = 15
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescDet.TabIndex = 16
        Me.TxtDescDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(815, 12)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio.TabIndex = 15
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdOCabeza
        '
        Me.TxtIdOCabeza.Location = New System.Drawing.Point(258, 7)
        Me.TxtIdOCabeza.Name = "TxtIdOCabeza"
        Me.TxtIdOCabeza.ReadOnly = True
        Me.TxtIdOCabeza.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdOCabeza.TabIndex = 233
        Me.TxtIdOCabeza.TabStop = False
        Me.TxtIdOCabeza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdOCabeza.Visible = False
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(536, 8)
        Me.TxtUniEmbalaje.MaxLength = 10
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.ReadOnly = True
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(106, 20)
        Me.TxtUniEmbalaje.TabIndex = 226
        Me.TxtUniEmbalaje.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(444, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 13)
        Me.Label12.TabIndex = 227
        Me.Label12.Text = "Unidad Embalaje"
        '
        'ButtonAyudaUniEmbalaje
        '
        Me.ButtonAyudaUniEmbalaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUniEmbalaje.Location = New System.Drawing.Point(648, 9)
        Me.ButtonAyudaUniEmbalaje.Name = "ButtonAyudaUniEmbalaje"
        Me.ButtonAyudaUniEmbalaje.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUniEmbalaje.TabIndex = 12
        Me.ButtonAyudaUniEmbalaje.Text = "?"
        Me.ButtonAyudaUniEmbalaje.UseVisualStyleBackColor = True
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(262, 60)
        Me.TxtNotas.MaxLength = 60
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(380, 20)
        Me.TxtNotas.TabIndex = 14
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(317, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 225
        Me.Label18.Text = "Factor"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(207, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 225
        Me.Label13.Text = "Notas"
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(357, 5)
        Me.TxtFactor.MaxLength = 15
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.ReadOnly = True
        Me.TxtFactor.Size = New System.Drawing.Size(71, 20)
        Me.TxtFactor.TabIndex = 221
        Me.TxtFactor.TabStop = False
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(536, 34)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 13
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(444, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "Cantidad"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(106, 59)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(89, 20)
        Me.TxtUnidad.TabIndex = 218
        Me.TxtUnidad.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 219
        Me.Label9.Text = "Unidad"
        '
        'TxtIdODetalle
        '
        Me.TxtIdODetalle.Location = New System.Drawing.Point(199, 7)
        Me.TxtIdODetalle.Name = "TxtIdODetalle"
        Me.TxtIdODetalle.ReadOnly = True
        Me.TxtIdODetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdODetalle.TabIndex = 217
        Me.TxtIdODetalle.TabStop = False
        Me.TxtIdODetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdODetalle.Visible = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(106, 33)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(322, 20)
        Me.TxtNombre.TabIndex = 214
        Me.TxtNombre.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 216
        Me.Label10.Text = "Nombre"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(106, 7)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(89, 20)
        Me.TxtIdRec.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 11)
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
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-11, 585)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1188, 37)
        Me.PictureBox4.TabIndex = 270
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(835, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 23)
        Me.Label1.TabIndex = 268
        Me.Label1.Text = "Recursos del Presupuesto"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1188, 45)
        Me.PictureBox2.TabIndex = 267
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(44, 48)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 18
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdPpto, Me.NroPpto, Me.NombrePpto, Me.Clase, Me.IdRec, Me.Nombre, Me.Unidad, Me.PUnitario, Me.Cantidad, Me.VUnitario, Me.PrecioPedido, Me.CantPedido, Me.TotalPedido, Me.CantSaldoPedido, Me.TotalSaldoPedido, Me.PrecioCotizado, Me.CantCotizado, Me.TotalCotizado, Me.CantSaldoCotizado, Me.TotalSaldoCotizado, Me.PrecioCompra, Me.CantCompra, Me.TotalCompra, Me.CantSaldoCompra, Me.TotalSaldoCompra, Me.PrecioRecibido, Me.CantRecibido, Me.TotalRecibido, Me.CantSaldoRecibido, Me.TotalSaldoRecibido, Me.NombreClase, Me.ConStock, Me.TipoCosto})
        Me.DGVBuscar.Location = New System.Drawing.Point(172, 8)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(985, 276)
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
        Me.Cantidad.HeaderText = "Cantidad Pto."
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
        DataGridViewCellStyle4.Format = "N2"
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
        DataGridViewCellStyle6.Format = "N2"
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
        Me.CantSaldoPedido.HeaderText = "Saldo x Pedir"
        Me.CantSaldoPedido.Name = "CantSaldoPedido"
        Me.CantSaldoPedido.ReadOnly = True
        '
        'TotalSaldoPedido
        '
        Me.TotalSaldoPedido.DataPropertyName = "TotalSaldoPedido"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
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
        Me.TotalCotizado.HeaderText = "TotalCotizado"
        Me.TotalCotizado.Name = "TotalCotizado"
        Me.TotalCotizado.ReadOnly = True
        Me.TotalCotizado.Visible = False
        '
        'CantSaldoCotizado
        '
        Me.CantSaldoCotizado.DataPropertyName = "CantSaldoCotizado"
        Me.CantSaldoCotizado.HeaderText = "CantSaldoCotizado"
        Me.CantSaldoCotizado.Name = "CantSaldoCotizado"
        Me.CantSaldoCotizado.ReadOnly = True
        Me.CantSaldoCotizado.Visible = False
        '
        'TotalSaldoCotizado
        '
        Me.TotalSaldoCotizado.DataPropertyName = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.HeaderText = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.Name = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.ReadOnly = True
        Me.TotalSaldoCotizado.Visible = False
        '
        'PrecioCompra
        '
        Me.PrecioCompra.DataPropertyName = "PrecioCompra"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N0"
        Me.PrecioCompra.DefaultCellStyle = DataGridViewCellStyle9
        Me.PrecioCompra.HeaderText = "P.Compra"
        Me.PrecioCompra.Name = "PrecioCompra"
        Me.PrecioCompra.ReadOnly = True
        Me.PrecioCompra.Visible = False
        Me.PrecioCompra.Width = 90
        '
        'CantCompra
        '
        Me.CantCompra.DataPropertyName = "CantCompra"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        Me.CantCompra.DefaultCellStyle = DataGridViewCellStyle10
        Me.CantCompra.HeaderText = "Cant.Compra"
        Me.CantCompra.Name = "CantCompra"
        Me.CantCompra.ReadOnly = True
        Me.CantCompra.Visible = False
        '
        'TotalCompra
        '
        Me.TotalCompra.DataPropertyName = "TotalCompra"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        Me.TotalCompra.DefaultCellStyle = DataGridViewCellStyle11
        Me.TotalCompra.HeaderText = "Tot.Compra"
        Me.TotalCompra.Name = "TotalCompra"
        Me.TotalCompra.ReadOnly = True
        Me.TotalCompra.Visible = False
        Me.TotalCompra.Width = 90
        '
        'CantSaldoCompra
        '
        Me.CantSaldoCompra.DataPropertyName = "CantSaldoCompra"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        Me.CantSaldoCompra.DefaultCellStyle = DataGridViewCellStyle12
        Me.CantSaldoCompra.HeaderText = "Saldo x Comp."
        Me.CantSaldoCompra.Name = "CantSaldoCompra"
        Me.CantSaldoCompra.ReadOnly = True
        Me.CantSaldoCompra.Visible = False
        '
        'TotalSaldoCompra
        '
        Me.TotalSaldoCompra.DataPropertyName = "TotalSaldoCompra"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N0"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.TotalSaldoCompra.DefaultCellStyle = DataGridViewCellStyle13
        Me.TotalSaldoCompra.HeaderText = "Saldo Comp.$"
        Me.TotalSaldoCompra.Name = "TotalSaldoCompra"
        Me.TotalSaldoCompra.ReadOnly = True
        Me.TotalSaldoCompra.Visible = False
        Me.TotalSaldoCompra.Width = 90
        '
        'PrecioRecibido
        '
        Me.PrecioRecibido.DataPropertyName = "PrecioRecibido"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N0"
        Me.PrecioRecibido.DefaultCellStyle = DataGridViewCellStyle14
        Me.PrecioRecibido.HeaderText = "Prec.Recibido"
        Me.PrecioRecibido.Name = "PrecioRecibido"
        Me.PrecioRecibido.ReadOnly = True
        Me.PrecioRecibido.Visible = False
        Me.PrecioRecibido.Width = 90
        '
        'CantRecibido
        '
        Me.CantRecibido.DataPropertyName = "CantRecibido"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N0"
        Me.CantRecibido.DefaultCellStyle = DataGridViewCellStyle15
        Me.CantRecibido.HeaderText = "Cant.Recibido"
        Me.CantRecibido.Name = "CantRecibido"
        Me.CantRecibido.ReadOnly = True
        Me.CantRecibido.Visible = False
        Me.CantRecibido.Width = 70
        '
        'TotalRecibido
        '
        Me.TotalRecibido.DataPropertyName = "TotalRecibido"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N0"
        Me.TotalRecibido.DefaultCellStyle = DataGridViewCellStyle16
        Me.TotalRecibido.HeaderText = "Tot.Recibido"
        Me.TotalRecibido.Name = "TotalRecibido"
        Me.TotalRecibido.ReadOnly = True
        Me.TotalRecibido.Visible = False
        Me.TotalRecibido.Width = 90
        '
        'CantSaldoRecibido
        '
        Me.CantSaldoRecibido.DataPropertyName = "CantSaldoRecibido"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N0"
        Me.CantSaldoRecibido.DefaultCellStyle = DataGridViewCellStyle17
        Me.CantSaldoRecibido.HeaderText = "Saldo x Recib."
        Me.CantSaldoRecibido.Name = "CantSaldoRecibido"
        Me.CantSaldoRecibido.ReadOnly = True
        Me.CantSaldoRecibido.Visible = False
        '
        'TotalSaldoRecibido
        '
        Me.TotalSaldoRecibido.DataPropertyName = "TotalSaldoRecibido"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N0"
        Me.TotalSaldoRecibido.DefaultCellStyle = DataGridViewCellStyle18
        Me.TotalSaldoRecibido.HeaderText = "Saldo Recib.$"
        Me.TotalSaldoRecibido.Name = "TotalSaldoRecibido"
        Me.TotalSaldoRecibido.ReadOnly = True
        Me.TotalSaldoRecibido.Visible = False
        Me.TotalSaldoRecibido.Width = 90
        '
        'NombreClase
        '
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.HeaderText = "Nombre Clase"
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        Me.NombreClase.Width = 200
        '
        'ConStock
        '
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.HeaderText = "C/Stock"
        Me.ConStock.Name = "ConStock"
        Me.ConStock.ReadOnly = True
        Me.ConStock.Width = 50
        '
        'TipoCosto
        '
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo Costo"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1188, 31)
        Me.PictureBox3.TabIndex = 269
        Me.PictureBox3.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1097, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 21
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonDoc
        '
        Me.ButtonDoc.Location = New System.Drawing.Point(650, 48)
        Me.ButtonDoc.Name = "ButtonDoc"
        Me.ButtonDoc.Size = New System.Drawing.Size(83, 23)
        Me.ButtonDoc.TabIndex = 439
        Me.ButtonDoc.Text = "R.Recibidos"
        Me.ButtonDoc.UseVisualStyleBackColor = True
        '
        'ButtonOC
        '
        Me.ButtonOC.Location = New System.Drawing.Point(561, 48)
        Me.ButtonOC.Name = "ButtonOC"
        Me.ButtonOC.Size = New System.Drawing.Size(83, 23)
        Me.ButtonOC.TabIndex = 438
        Me.ButtonOC.Text = "R.Ordenados"
        Me.ButtonOC.UseVisualStyleBackColor = True
        '
        'ButtonSR
        '
        Me.ButtonSR.Location = New System.Drawing.Point(472, 48)
        Me.ButtonSR.Name = "ButtonSR"
        Me.ButtonSR.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSR.TabIndex = 437
        Me.ButtonSR.Text = "R.Solicitados"
        Me.ButtonSR.UseVisualStyleBackColor = True
        '
        'PanelDetalle
        '
        Me.PanelDetalle.Controls.Add(Me.Label19)
        Me.PanelDetalle.Controls.Add(Me.ComboSaldoB)
        Me.PanelDetalle.Controls.Add(Me.Label20)
        Me.PanelDetalle.Controls.Add(Me.ButtonAyudaClaseB)
        Me.PanelDetalle.Controls.Add(Me.TxtClaseB)
        Me.PanelDetalle.Controls.Add(Me.Label17)
        Me.PanelDetalle.Controls.Add(Me.DTPFechaActB)
        Me.PanelDetalle.Controls.Add(Me.Label8)
        Me.PanelDetalle.Controls.Add(Me.Label7)
        Me.PanelDetalle.Controls.Add(Me.ButtonBuscar)
        Me.PanelDetalle.Controls.Add(Me.ComboTipoCostoB)
        Me.PanelDetalle.Controls.Add(Me.ComboConStockB)
        Me.PanelDetalle.Controls.Add(Me.Label6)
        Me.PanelDetalle.Controls.Add(Me.Label5)
        Me.PanelDetalle.Controls.Add(Me.TxtNombreClaseB)
        Me.PanelDetalle.Controls.Add(Me.Label4)
        Me.PanelDetalle.Controls.Add(Me.TxtIdRecB)
        Me.PanelDetalle.Controls.Add(Me.Label3)
        Me.PanelDetalle.Controls.Add(Me.TxtNombreB)
        Me.PanelDetalle.Controls.Add(Me.Label2)
        Me.PanelDetalle.Controls.Add(Me.PictureBox1)
        Me.PanelDetalle.Controls.Add(Me.DGVBuscar)
        Me.PanelDetalle.Location = New System.Drawing.Point(2, 265)
        Me.PanelDetalle.Name = "PanelDetalle"
        Me.PanelDetalle.Size = New System.Drawing.Size(1160, 322)
        Me.PanelDetalle.TabIndex = 445
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 13)
        Me.Label19.TabIndex = 464
        Me.Label19.Text = "xCompra"
        '
        'ComboSaldoB
        '
        Me.ComboSaldoB.FormattingEnabled = True
        Me.ComboSaldoB.Location = New System.Drawing.Point(70, 21)
        Me.ComboSaldoB.Name = "ComboSaldoB"
        Me.ComboSaldoB.Size = New System.Drawing.Size(93, 21)
        Me.ComboSaldoB.TabIndex = 462
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 13)
        Me.Label20.TabIndex = 463
        Me.Label20.Text = "Saldo"
        '
        'ButtonAyudaClaseB
        '
        Me.ButtonAyudaClaseB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClaseB.Location = New System.Drawing.Point(148, 103)
        Me.ButtonAyudaClaseB.Name = "ButtonAyudaClaseB"
        Me.ButtonAyudaClaseB.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClaseB.TabIndex = 447
        Me.ButtonAyudaClaseB.Text = "?"
        Me.ButtonAyudaClaseB.UseVisualStyleBackColor = True
        '
        'TxtClaseB
        '
        Me.TxtClaseB.Location = New System.Drawing.Point(69, 103)
        Me.TxtClaseB.Name = "TxtClaseB"
        Me.TxtClaseB.Size = New System.Drawing.Size(78, 20)
        Me.TxtClaseB.TabIndex = 446
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 13)
        Me.Label17.TabIndex = 461
        Me.Label17.Text = "Clase"
        '
        'DTPFechaActB
        '
        Me.DTPFechaActB.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaActB.Location = New System.Drawing.Point(93, 294)
        Me.DTPFechaActB.Name = "DTPFechaActB"
        Me.DTPFechaActB.Size = New System.Drawing.Size(93, 20)
        Me.DTPFechaActB.TabIndex = 451
        Me.DTPFechaActB.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(38, 300)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 460
        Me.Label8.Text = "Antes de"
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 271)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 13)
        Me.Label7.TabIndex = 459
        Me.Label7.Text = "Actualizacion de precios "
        Me.Label7.Visible = False
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(45, 236)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 452
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ComboTipoCostoB
        '
        Me.ComboTipoCostoB.FormattingEnabled = True
        Me.ComboTipoCostoB.Location = New System.Drawing.Point(69, 155)
        Me.ComboTipoCostoB.Name = "ComboTipoCostoB"
        Me.ComboTipoCostoB.Size = New System.Drawing.Size(93, 21)
        Me.ComboTipoCostoB.TabIndex = 449
        '
        'ComboConStockB
        '
        Me.ComboConStockB.FormattingEnabled = True
        Me.ComboConStockB.Location = New System.Drawing.Point(69, 182)
        Me.ComboConStockB.Name = "ComboConStockB"
        Me.ComboConStockB.Size = New System.Drawing.Size(93, 21)
        Me.ComboConStockB.TabIndex = 450
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 458
        Me.Label6.Text = "Tipo Costo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 185)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 457
        Me.Label5.Text = "Con Stock"
        '
        'TxtNombreClaseB
        '
        Me.TxtNombreClaseB.Location = New System.Drawing.Point(69, 129)
        Me.TxtNombreClaseB.Name = "TxtNombreClaseB"
        Me.TxtNombreClaseB.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreClaseB.TabIndex = 448
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 456
        Me.Label4.Text = "Nom.Clase"
        '
        'TxtIdRecB
        '
        Me.TxtIdRecB.Location = New System.Drawing.Point(69, 74)
        Me.TxtIdRecB.Name = "TxtIdRecB"
        Me.TxtIdRecB.Size = New System.Drawing.Size(93, 20)
        Me.TxtIdRecB.TabIndex = 445
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 455
        Me.Label3.Text = "Codigo"
        '
        'TxtNombreB
        '
        Me.TxtNombreB.Location = New System.Drawing.Point(69, 48)
        Me.TxtNombreB.Name = "TxtNombreB"
        Me.TxtNombreB.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreB.TabIndex = 444
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 454
        Me.Label2.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(3, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(167, 271)
        Me.PictureBox1.TabIndex = 453
        Me.PictureBox1.TabStop = False
        '
        'FormBRecursosPresupuestoOCMult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1162, 619)
        Me.Controls.Add(Me.PanelDetalle)
        Me.Controls.Add(Me.ButtonDoc)
        Me.Controls.Add(Me.ButtonOC)
        Me.Controls.Add(Me.ButtonSR)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonRecursos)
        Me.Controls.Add(Me.ButtonInfRecxActiv)
        Me.Controls.Add(Me.PanelGrabar)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.PictureBox3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBRecursosPresupuestoOCMult"
        Me.Text = "Recursos del Presupuesto"
        Me.PanelGrabar.ResumeLayout(False)
        Me.PanelGrabar.PerformLayout()
        CType(Me.DGVareaPartida, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDetalle.ResumeLayout(False)
        Me.PanelDetalle.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonRecursos As System.Windows.Forms.Button
    Friend WithEvents ButtonInfRecxActiv As System.Windows.Forms.Button
    Friend WithEvents PanelGrabar As System.Windows.Forms.Panel
    Friend WithEvents TxtIdOCabeza As System.Windows.Forms.TextBox
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaUniEmbalaje As System.Windows.Forms.Button
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtIdODetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtSubTot As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LabelMoneda As System.Windows.Forms.Label
    Friend WithEvents TxtCambio As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ButtonDoc As System.Windows.Forms.Button
    Friend WithEvents ButtonOC As System.Windows.Forms.Button
    Friend WithEvents ButtonSR As System.Windows.Forms.Button
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtNomPartida As System.Windows.Forms.TextBox
    Friend WithEvents txtNomArea As System.Windows.Forms.TextBox
    Friend WithEvents txtCodPartida As System.Windows.Forms.TextBox
    Friend WithEvents txtCodArea As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DGVareaPartida As System.Windows.Forms.DataGridView
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelDetalle As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboSaldoB As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaClaseB As System.Windows.Forms.Button
    Friend WithEvents TxtClaseB As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaActB As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ComboTipoCostoB As System.Windows.Forms.ComboBox
    Friend WithEvents ComboConStockB As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreClaseB As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRecB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreB As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblImp3 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LblImp2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotalImp As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioMonedaImp As System.Windows.Forms.TextBox
End Class
