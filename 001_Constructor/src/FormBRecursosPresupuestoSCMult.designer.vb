<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBRecursosPresupuestoSCMult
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
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonRecursos = New System.Windows.Forms.Button()
        Me.ButtonInfRecxActiv = New System.Windows.Forms.Button()
        Me.ButtonAyudaClaseB = New System.Windows.Forms.Button()
        Me.TxtClaseB = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PanelGrabar = New System.Windows.Forms.Panel()
        Me.TxtIdSCotCabeza = New System.Windows.Forms.TextBox()
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonAyudaUniEmbalaje = New System.Windows.Forms.Button()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtFactor = New System.Windows.Forms.TextBox()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtIdSCotDetalle = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.DTPFechaActB = New System.Windows.Forms.DateTimePicker()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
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
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonOC = New System.Windows.Forms.Button()
        Me.ButtonSR = New System.Windows.Forms.Button()
        Me.ButtonDoc = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboSaldoB = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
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
        Me.PanelGrabar.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonRecursos
        '
        Me.ButtonRecursos.Location = New System.Drawing.Point(222, 48)
        Me.ButtonRecursos.Name = "ButtonRecursos"
        Me.ButtonRecursos.Size = New System.Drawing.Size(83, 23)
        Me.ButtonRecursos.TabIndex = 18
        Me.ButtonRecursos.Text = "Ver Recurso"
        Me.ButtonRecursos.UseVisualStyleBackColor = True
        '
        'ButtonInfRecxActiv
        '
        Me.ButtonInfRecxActiv.Location = New System.Drawing.Point(133, 48)
        Me.ButtonInfRecxActiv.Name = "ButtonInfRecxActiv"
        Me.ButtonInfRecxActiv.Size = New System.Drawing.Size(83, 23)
        Me.ButtonInfRecxActiv.TabIndex = 17
        Me.ButtonInfRecxActiv.Text = "Rec.x Activ"
        Me.ButtonInfRecxActiv.UseVisualStyleBackColor = True
        '
        'ButtonAyudaClaseB
        '
        Me.ButtonAyudaClaseB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClaseB.Location = New System.Drawing.Point(145, 239)
        Me.ButtonAyudaClaseB.Name = "ButtonAyudaClaseB"
        Me.ButtonAyudaClaseB.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClaseB.TabIndex = 3
        Me.ButtonAyudaClaseB.Text = "?"
        Me.ButtonAyudaClaseB.UseVisualStyleBackColor = True
        '
        'TxtClaseB
        '
        Me.TxtClaseB.Location = New System.Drawing.Point(64, 268)
        Me.TxtClaseB.Name = "TxtClaseB"
        Me.TxtClaseB.Size = New System.Drawing.Size(90, 20)
        Me.TxtClaseB.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 271)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 13)
        Me.Label17.TabIndex = 248
        Me.Label17.Text = "Clase"
        '
        'PanelGrabar
        '
        Me.PanelGrabar.Controls.Add(Me.TxtIdSCotCabeza)
        Me.PanelGrabar.Controls.Add(Me.TxtUniEmbalaje)
        Me.PanelGrabar.Controls.Add(Me.Label12)
        Me.PanelGrabar.Controls.Add(Me.ButtonAyudaUniEmbalaje)
        Me.PanelGrabar.Controls.Add(Me.TxtNotas)
        Me.PanelGrabar.Controls.Add(Me.Label13)
        Me.PanelGrabar.Controls.Add(Me.TxtFactor)
        Me.PanelGrabar.Controls.Add(Me.TxtCantidad)
        Me.PanelGrabar.Controls.Add(Me.Label14)
        Me.PanelGrabar.Controls.Add(Me.TxtUnidad)
        Me.PanelGrabar.Controls.Add(Me.Label9)
        Me.PanelGrabar.Controls.Add(Me.TxtIdSCotDetalle)
        Me.PanelGrabar.Controls.Add(Me.TxtNombre)
        Me.PanelGrabar.Controls.Add(Me.Label10)
        Me.PanelGrabar.Controls.Add(Me.TxtIdRec)
        Me.PanelGrabar.Controls.Add(Me.Label11)
        Me.PanelGrabar.Controls.Add(Me.ButtonGrabar)
        Me.PanelGrabar.Location = New System.Drawing.Point(2, 80)
        Me.PanelGrabar.Name = "PanelGrabar"
        Me.PanelGrabar.Size = New System.Drawing.Size(1159, 89)
        Me.PanelGrabar.TabIndex = 246
        '
        'TxtIdSCotCabeza
        '
        Me.TxtIdSCotCabeza.Location = New System.Drawing.Point(277, 7)
        Me.TxtIdSCotCabeza.Name = "TxtIdSCotCabeza"
        Me.TxtIdSCotCabeza.ReadOnly = True
        Me.TxtIdSCotCabeza.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSCotCabeza.TabIndex = 233
        Me.TxtIdSCotCabeza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSCotCabeza.Visible = False
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(536, 8)
        Me.TxtUniEmbalaje.MaxLength = 10
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.ReadOnly = True
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(106, 20)
        Me.TxtUniEmbalaje.TabIndex = 226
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
        Me.TxtNotas.Location = New System.Drawing.Point(536, 60)
        Me.TxtNotas.MaxLength = 60
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(322, 20)
        Me.TxtNotas.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(444, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 225
        Me.Label13.Text = "Notas"
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(685, 9)
        Me.TxtFactor.MaxLength = 15
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.ReadOnly = True
        Me.TxtFactor.Size = New System.Drawing.Size(37, 20)
        Me.TxtFactor.TabIndex = 221
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtFactor.Visible = False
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
        'TxtIdSCotDetalle
        '
        Me.TxtIdSCotDetalle.Location = New System.Drawing.Point(218, 7)
        Me.TxtIdSCotDetalle.Name = "TxtIdSCotDetalle"
        Me.TxtIdSCotDetalle.ReadOnly = True
        Me.TxtIdSCotDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSCotDetalle.TabIndex = 217
        Me.TxtIdSCotDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSCotDetalle.Visible = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(106, 33)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(322, 20)
        Me.TxtNombre.TabIndex = 214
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
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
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
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1032, 60)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 15
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DTPFechaActB
        '
        Me.DTPFechaActB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DTPFechaActB.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaActB.Location = New System.Drawing.Point(69, 546)
        Me.DTPFechaActB.Name = "DTPFechaActB"
        Me.DTPFechaActB.Size = New System.Drawing.Size(93, 20)
        Me.DTPFechaActB.TabIndex = 7
        Me.DTPFechaActB.Visible = False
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
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 541)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1264, 37)
        Me.PictureBox4.TabIndex = 242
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
        Me.Label1.TabIndex = 240
        Me.Label1.Text = "Recursos del Presupuesto"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1264, 42)
        Me.PictureBox2.TabIndex = 239
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(44, 48)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 16
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(44, 383)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 8
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ComboTipoCostoB
        '
        Me.ComboTipoCostoB.FormattingEnabled = True
        Me.ComboTipoCostoB.Location = New System.Drawing.Point(64, 320)
        Me.ComboTipoCostoB.Name = "ComboTipoCostoB"
        Me.ComboTipoCostoB.Size = New System.Drawing.Size(93, 21)
        Me.ComboTipoCostoB.TabIndex = 5
        '
        'ComboConStockB
        '
        Me.ComboConStockB.FormattingEnabled = True
        Me.ComboConStockB.Location = New System.Drawing.Point(64, 347)
        Me.ComboConStockB.Name = "ComboConStockB"
        Me.ComboConStockB.Size = New System.Drawing.Size(93, 21)
        Me.ComboConStockB.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 323)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 238
        Me.Label6.Text = "Tipo Costo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 350)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 237
        Me.Label5.Text = "Con Stock"
        '
        'TxtNombreClaseB
        '
        Me.TxtNombreClaseB.Location = New System.Drawing.Point(64, 294)
        Me.TxtNombreClaseB.Name = "TxtNombreClaseB"
        Me.TxtNombreClaseB.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreClaseB.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 296)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 236
        Me.Label4.Text = "Nom.Clase"
        '
        'TxtIdRecB
        '
        Me.TxtIdRecB.Location = New System.Drawing.Point(64, 239)
        Me.TxtIdRecB.Name = "TxtIdRecB"
        Me.TxtIdRecB.Size = New System.Drawing.Size(78, 20)
        Me.TxtIdRecB.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 243)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 235
        Me.Label3.Text = "Codigo"
        '
        'TxtNombreB
        '
        Me.TxtNombreB.Location = New System.Drawing.Point(64, 213)
        Me.TxtNombreB.Name = "TxtNombreB"
        Me.TxtNombreB.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreB.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 234
        Me.Label2.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(2, 174)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(167, 295)
        Me.PictureBox1.TabIndex = 233
        Me.PictureBox1.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdPpto, Me.NroPpto, Me.NombrePpto, Me.Clase, Me.IdRec, Me.Nombre, Me.Unidad, Me.PUnitario, Me.Cantidad, Me.VUnitario, Me.PrecioPedido, Me.CantPedido, Me.TotalPedido, Me.CantSaldoPedido, Me.TotalSaldoPedido, Me.PrecioCotizado, Me.CantCotizado, Me.TotalCotizado, Me.CantSaldoCotizado, Me.TotalSaldoCotizado, Me.PrecioCompra, Me.CantCompra, Me.TotalCompra, Me.CantSaldoCompra, Me.TotalSaldoCompra, Me.PrecioRecibido, Me.CantRecibido, Me.TotalRecibido, Me.CantSaldoRecibido, Me.TotalSaldoRecibido, Me.NombreClase, Me.ConStock, Me.TipoCosto})
        Me.DGVBuscar.Location = New System.Drawing.Point(172, 169)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(1080, 366)
        Me.DGVBuscar.TabIndex = 9
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 42)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1264, 38)
        Me.PictureBox3.TabIndex = 241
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
        Me.ButtonAyuda.TabIndex = 19
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonOC
        '
        Me.ButtonOC.Location = New System.Drawing.Point(585, 48)
        Me.ButtonOC.Name = "ButtonOC"
        Me.ButtonOC.Size = New System.Drawing.Size(83, 23)
        Me.ButtonOC.TabIndex = 438
        Me.ButtonOC.Text = "O.Compra"
        Me.ButtonOC.UseVisualStyleBackColor = True
        '
        'ButtonSR
        '
        Me.ButtonSR.Location = New System.Drawing.Point(496, 48)
        Me.ButtonSR.Name = "ButtonSR"
        Me.ButtonSR.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSR.TabIndex = 437
        Me.ButtonSR.Text = "S.Recurso"
        Me.ButtonSR.UseVisualStyleBackColor = True
        '
        'ButtonDoc
        '
        Me.ButtonDoc.Location = New System.Drawing.Point(763, 48)
        Me.ButtonDoc.Name = "ButtonDoc"
        Me.ButtonDoc.Size = New System.Drawing.Size(83, 23)
        Me.ButtonDoc.TabIndex = 439
        Me.ButtonDoc.Text = "D.Recepcion"
        Me.ButtonDoc.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 197)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 13)
        Me.Label19.TabIndex = 443
        Me.Label19.Text = "x Cotizar"
        '
        'ComboSaldoB
        '
        Me.ComboSaldoB.FormattingEnabled = True
        Me.ComboSaldoB.Location = New System.Drawing.Point(64, 186)
        Me.ComboSaldoB.Name = "ComboSaldoB"
        Me.ComboSaldoB.Size = New System.Drawing.Size(93, 21)
        Me.ComboSaldoB.TabIndex = 441
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 183)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 13)
        Me.Label18.TabIndex = 442
        Me.Label18.Text = "Saldo"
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
        Me.NroPpto.MinimumWidth = 100
        Me.NroPpto.Name = "NroPpto"
        Me.NroPpto.ReadOnly = True
        Me.NroPpto.Visible = False
        '
        'NombrePpto
        '
        Me.NombrePpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombrePpto.DataPropertyName = "NombrePpto"
        Me.NombrePpto.HeaderText = "NombrePpto"
        Me.NombrePpto.MinimumWidth = 100
        Me.NombrePpto.Name = "NombrePpto"
        Me.NombrePpto.ReadOnly = True
        Me.NombrePpto.Visible = False
        '
        'Clase
        '
        Me.Clase.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Clase.DataPropertyName = "Clase"
        Me.Clase.HeaderText = "Clase"
        Me.Clase.MinimumWidth = 200
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        Me.Clase.Visible = False
        Me.Clase.Width = 200
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.MinimumWidth = 70
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 70
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.FillWeight = 500.0!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 350
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.MinimumWidth = 50
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        '
        'PUnitario
        '
        Me.PUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PUnitario.DataPropertyName = "PUnitario"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N0"
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle31
        Me.PUnitario.HeaderText = "P.Unitario"
        Me.PUnitario.MinimumWidth = 90
        Me.PUnitario.Name = "PUnitario"
        Me.PUnitario.ReadOnly = True
        Me.PUnitario.Visible = False
        Me.PUnitario.Width = 90
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle32
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.MinimumWidth = 100
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'VUnitario
        '
        Me.VUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VUnitario.DataPropertyName = "VUnitario"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N0"
        Me.VUnitario.DefaultCellStyle = DataGridViewCellStyle33
        Me.VUnitario.HeaderText = "V.Unitario"
        Me.VUnitario.MinimumWidth = 90
        Me.VUnitario.Name = "VUnitario"
        Me.VUnitario.ReadOnly = True
        Me.VUnitario.Visible = False
        Me.VUnitario.Width = 90
        '
        'PrecioPedido
        '
        Me.PrecioPedido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecioPedido.DataPropertyName = "PrecioPedido"
        DataGridViewCellStyle34.Format = "N2"
        Me.PrecioPedido.DefaultCellStyle = DataGridViewCellStyle34
        Me.PrecioPedido.HeaderText = "Prec.Pedido"
        Me.PrecioPedido.MinimumWidth = 90
        Me.PrecioPedido.Name = "PrecioPedido"
        Me.PrecioPedido.ReadOnly = True
        Me.PrecioPedido.Visible = False
        Me.PrecioPedido.Width = 90
        '
        'CantPedido
        '
        Me.CantPedido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantPedido.DataPropertyName = "CantPedido"
        DataGridViewCellStyle35.Format = "N2"
        Me.CantPedido.DefaultCellStyle = DataGridViewCellStyle35
        Me.CantPedido.HeaderText = "Cant.Pedido"
        Me.CantPedido.MinimumWidth = 100
        Me.CantPedido.Name = "CantPedido"
        Me.CantPedido.ReadOnly = True
        Me.CantPedido.Visible = False
        '
        'TotalPedido
        '
        Me.TotalPedido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalPedido.DataPropertyName = "TotalPedido"
        DataGridViewCellStyle36.Format = "N2"
        Me.TotalPedido.DefaultCellStyle = DataGridViewCellStyle36
        Me.TotalPedido.HeaderText = "Tot.Pedido"
        Me.TotalPedido.MinimumWidth = 90
        Me.TotalPedido.Name = "TotalPedido"
        Me.TotalPedido.ReadOnly = True
        Me.TotalPedido.Visible = False
        Me.TotalPedido.Width = 90
        '
        'CantSaldoPedido
        '
        Me.CantSaldoPedido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantSaldoPedido.DataPropertyName = "CantSaldoPedido"
        DataGridViewCellStyle37.Format = "N2"
        Me.CantSaldoPedido.DefaultCellStyle = DataGridViewCellStyle37
        Me.CantSaldoPedido.HeaderText = "Saldo x Pedir"
        Me.CantSaldoPedido.MinimumWidth = 100
        Me.CantSaldoPedido.Name = "CantSaldoPedido"
        Me.CantSaldoPedido.ReadOnly = True
        Me.CantSaldoPedido.Visible = False
        '
        'TotalSaldoPedido
        '
        Me.TotalSaldoPedido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalSaldoPedido.DataPropertyName = "TotalSaldoPedido"
        DataGridViewCellStyle38.Format = "N2"
        Me.TotalSaldoPedido.DefaultCellStyle = DataGridViewCellStyle38
        Me.TotalSaldoPedido.HeaderText = "Saldo Ped.$"
        Me.TotalSaldoPedido.MinimumWidth = 90
        Me.TotalSaldoPedido.Name = "TotalSaldoPedido"
        Me.TotalSaldoPedido.ReadOnly = True
        Me.TotalSaldoPedido.Visible = False
        Me.TotalSaldoPedido.Width = 90
        '
        'PrecioCotizado
        '
        Me.PrecioCotizado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecioCotizado.DataPropertyName = "PrecioCotizado"
        Me.PrecioCotizado.HeaderText = "PrecioCotizado"
        Me.PrecioCotizado.MinimumWidth = 100
        Me.PrecioCotizado.Name = "PrecioCotizado"
        Me.PrecioCotizado.ReadOnly = True
        Me.PrecioCotizado.Visible = False
        '
        'CantCotizado
        '
        Me.CantCotizado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantCotizado.DataPropertyName = "CantCotizado"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "N2"
        Me.CantCotizado.DefaultCellStyle = DataGridViewCellStyle39
        Me.CantCotizado.HeaderText = "Cant.Cotizado"
        Me.CantCotizado.MinimumWidth = 100
        Me.CantCotizado.Name = "CantCotizado"
        Me.CantCotizado.ReadOnly = True
        '
        'TotalCotizado
        '
        Me.TotalCotizado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalCotizado.DataPropertyName = "TotalCotizado"
        Me.TotalCotizado.HeaderText = "TotalCotizado"
        Me.TotalCotizado.MinimumWidth = 100
        Me.TotalCotizado.Name = "TotalCotizado"
        Me.TotalCotizado.ReadOnly = True
        Me.TotalCotizado.Visible = False
        '
        'CantSaldoCotizado
        '
        Me.CantSaldoCotizado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantSaldoCotizado.DataPropertyName = "CantSaldoCotizado"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle40.Format = "N2"
        Me.CantSaldoCotizado.DefaultCellStyle = DataGridViewCellStyle40
        Me.CantSaldoCotizado.HeaderText = "Saldo x Cotizar"
        Me.CantSaldoCotizado.MinimumWidth = 100
        Me.CantSaldoCotizado.Name = "CantSaldoCotizado"
        Me.CantSaldoCotizado.ReadOnly = True
        '
        'TotalSaldoCotizado
        '
        Me.TotalSaldoCotizado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalSaldoCotizado.DataPropertyName = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.HeaderText = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.MinimumWidth = 100
        Me.TotalSaldoCotizado.Name = "TotalSaldoCotizado"
        Me.TotalSaldoCotizado.ReadOnly = True
        Me.TotalSaldoCotizado.Visible = False
        '
        'PrecioCompra
        '
        Me.PrecioCompra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecioCompra.DataPropertyName = "PrecioCompra"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.Format = "N0"
        Me.PrecioCompra.DefaultCellStyle = DataGridViewCellStyle41
        Me.PrecioCompra.HeaderText = "P.Compra"
        Me.PrecioCompra.MinimumWidth = 90
        Me.PrecioCompra.Name = "PrecioCompra"
        Me.PrecioCompra.ReadOnly = True
        Me.PrecioCompra.Visible = False
        Me.PrecioCompra.Width = 90
        '
        'CantCompra
        '
        Me.CantCompra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantCompra.DataPropertyName = "CantCompra"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "N2"
        Me.CantCompra.DefaultCellStyle = DataGridViewCellStyle42
        Me.CantCompra.HeaderText = "Cant.Compra"
        Me.CantCompra.MinimumWidth = 70
        Me.CantCompra.Name = "CantCompra"
        Me.CantCompra.ReadOnly = True
        Me.CantCompra.Visible = False
        Me.CantCompra.Width = 70
        '
        'TotalCompra
        '
        Me.TotalCompra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalCompra.DataPropertyName = "TotalCompra"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "N0"
        Me.TotalCompra.DefaultCellStyle = DataGridViewCellStyle43
        Me.TotalCompra.HeaderText = "Tot.Compra"
        Me.TotalCompra.MinimumWidth = 90
        Me.TotalCompra.Name = "TotalCompra"
        Me.TotalCompra.ReadOnly = True
        Me.TotalCompra.Visible = False
        Me.TotalCompra.Width = 90
        '
        'CantSaldoCompra
        '
        Me.CantSaldoCompra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantSaldoCompra.DataPropertyName = "CantSaldoCompra"
        DataGridViewCellStyle44.Format = "N2"
        Me.CantSaldoCompra.DefaultCellStyle = DataGridViewCellStyle44
        Me.CantSaldoCompra.HeaderText = "Saldo Comp."
        Me.CantSaldoCompra.MinimumWidth = 70
        Me.CantSaldoCompra.Name = "CantSaldoCompra"
        Me.CantSaldoCompra.ReadOnly = True
        Me.CantSaldoCompra.Visible = False
        Me.CantSaldoCompra.Width = 70
        '
        'TotalSaldoCompra
        '
        Me.TotalSaldoCompra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalSaldoCompra.DataPropertyName = "TotalSaldoCompra"
        Me.TotalSaldoCompra.HeaderText = "Saldo Comp.$"
        Me.TotalSaldoCompra.MinimumWidth = 90
        Me.TotalSaldoCompra.Name = "TotalSaldoCompra"
        Me.TotalSaldoCompra.ReadOnly = True
        Me.TotalSaldoCompra.Visible = False
        Me.TotalSaldoCompra.Width = 90
        '
        'PrecioRecibido
        '
        Me.PrecioRecibido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecioRecibido.DataPropertyName = "PrecioRecibido"
        Me.PrecioRecibido.HeaderText = "Prec.Recibido"
        Me.PrecioRecibido.MinimumWidth = 90
        Me.PrecioRecibido.Name = "PrecioRecibido"
        Me.PrecioRecibido.ReadOnly = True
        Me.PrecioRecibido.Visible = False
        Me.PrecioRecibido.Width = 90
        '
        'CantRecibido
        '
        Me.CantRecibido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantRecibido.DataPropertyName = "CantRecibido"
        Me.CantRecibido.HeaderText = "Cant.Recibido"
        Me.CantRecibido.MinimumWidth = 70
        Me.CantRecibido.Name = "CantRecibido"
        Me.CantRecibido.ReadOnly = True
        Me.CantRecibido.Visible = False
        Me.CantRecibido.Width = 70
        '
        'TotalRecibido
        '
        Me.TotalRecibido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalRecibido.DataPropertyName = "TotalRecibido"
        Me.TotalRecibido.HeaderText = "Tot.Recibido"
        Me.TotalRecibido.MinimumWidth = 90
        Me.TotalRecibido.Name = "TotalRecibido"
        Me.TotalRecibido.ReadOnly = True
        Me.TotalRecibido.Visible = False
        Me.TotalRecibido.Width = 90
        '
        'CantSaldoRecibido
        '
        Me.CantSaldoRecibido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantSaldoRecibido.DataPropertyName = "CantSaldoRecibido"
        Me.CantSaldoRecibido.HeaderText = "Saldo Recib."
        Me.CantSaldoRecibido.MinimumWidth = 70
        Me.CantSaldoRecibido.Name = "CantSaldoRecibido"
        Me.CantSaldoRecibido.ReadOnly = True
        Me.CantSaldoRecibido.Visible = False
        Me.CantSaldoRecibido.Width = 70
        '
        'TotalSaldoRecibido
        '
        Me.TotalSaldoRecibido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalSaldoRecibido.DataPropertyName = "TotalSaldoRecibido"
        Me.TotalSaldoRecibido.HeaderText = "Saldo Recib.$"
        Me.TotalSaldoRecibido.MinimumWidth = 90
        Me.TotalSaldoRecibido.Name = "TotalSaldoRecibido"
        Me.TotalSaldoRecibido.ReadOnly = True
        Me.TotalSaldoRecibido.Visible = False
        Me.TotalSaldoRecibido.Width = 90
        '
        'NombreClase
        '
        Me.NombreClase.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.HeaderText = "Nombre Clase"
        Me.NombreClase.MinimumWidth = 200
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        Me.NombreClase.Width = 200
        '
        'ConStock
        '
        Me.ConStock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.HeaderText = "C/Stock"
        Me.ConStock.MinimumWidth = 50
        Me.ConStock.Name = "ConStock"
        Me.ConStock.ReadOnly = True
        Me.ConStock.Width = 50
        '
        'TipoCosto
        '
        Me.TipoCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo Costo"
        Me.TipoCosto.MinimumWidth = 100
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        '
        'FormBRecursosPresupuestoSCMult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 578)
        Me.Controls.Add(Me.ButtonDoc)
        Me.Controls.Add(Me.ButtonOC)
        Me.Controls.Add(Me.ButtonSR)
        Me.Controls.Add(Me.ButtonRecursos)
        Me.Controls.Add(Me.ButtonInfRecxActiv)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ComboSaldoB)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonAyudaClaseB)
        Me.Controls.Add(Me.TxtClaseB)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.PanelGrabar)
        Me.Controls.Add(Me.DTPFechaActB)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ComboTipoCostoB)
        Me.Controls.Add(Me.ComboConStockB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtNombreClaseB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtIdRecB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombreB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Name = "FormBRecursosPresupuestoSCMult"
        Me.Text = "Recursos del Presupuesto"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelGrabar.ResumeLayout(False)
        Me.PanelGrabar.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonRecursos As System.Windows.Forms.Button
    Friend WithEvents ButtonInfRecxActiv As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaClaseB As System.Windows.Forms.Button
    Friend WithEvents TxtClaseB As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PanelGrabar As System.Windows.Forms.Panel
    Friend WithEvents TxtIdSCotCabeza As System.Windows.Forms.TextBox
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
    Friend WithEvents TxtIdSCotDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents DTPFechaActB As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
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
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonOC As System.Windows.Forms.Button
    Friend WithEvents ButtonSR As System.Windows.Forms.Button
    Friend WithEvents ButtonDoc As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboSaldoB As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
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
End Class
