<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVentaDocEdit1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVentaDocEdit1))
        Me.PanelBusqueda = New System.Windows.Forms.Panel()
        Me.ButtonSeleccionar1 = New System.Windows.Forms.Button()
        Me.TxtDescripcion1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtNroDoc1 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.DTPHasta1 = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde1 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonBuscar1 = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PanelBusqueda2 = New System.Windows.Forms.Panel()
        Me.DGVBuscar1 = New System.Windows.Forms.DataGridView()
        Me.IdCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaldoFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Moneda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TxtIdCabeza = New System.Windows.Forms.TextBox()
        Me.TxtIdGuia = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.ComboConImpEspecifico = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanelImpuesto = New System.Windows.Forms.Panel()
        Me.TxtImpuestoPorc = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ButtonAyudaImpCuentaA = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtImpuestoCuenta = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaImpCuenta = New System.Windows.Forms.Button()
        Me.TxtImpuestoValor = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboImpuestoRecupera = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtImpuestoTipo = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaImpuesto = New System.Windows.Forms.Button()
        Me.ComboLineaExenta = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtPrecio = New System.Windows.Forms.TextBox()
        Me.lblSiglaMoneda = New System.Windows.Forms.Label()
        Me.ComboConStock = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtSubTot = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtDescDet = New System.Windows.Forms.TextBox()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.LabelMoneda = New System.Windows.Forms.Label()
        Me.TxtPrecioMoneda = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ButtonImprimir1 = New System.Windows.Forms.Button()
        Me.ButtonEditar1 = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelBusqueda.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBusqueda2.SuspendLayout()
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.PanelImpuesto.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBusqueda
        '
        Me.PanelBusqueda.Controls.Add(Me.ButtonSeleccionar1)
        Me.PanelBusqueda.Controls.Add(Me.TxtDescripcion1)
        Me.PanelBusqueda.Controls.Add(Me.Label33)
        Me.PanelBusqueda.Controls.Add(Me.TxtNroDoc1)
        Me.PanelBusqueda.Controls.Add(Me.Label34)
        Me.PanelBusqueda.Controls.Add(Me.DTPHasta1)
        Me.PanelBusqueda.Controls.Add(Me.DTPDesde1)
        Me.PanelBusqueda.Controls.Add(Me.ButtonBuscar1)
        Me.PanelBusqueda.Controls.Add(Me.Label35)
        Me.PanelBusqueda.Controls.Add(Me.Label36)
        Me.PanelBusqueda.Controls.Add(Me.PictureBox4)
        Me.PanelBusqueda.Controls.Add(Me.PanelBusqueda2)
        Me.PanelBusqueda.Location = New System.Drawing.Point(-1, 75)
        Me.PanelBusqueda.Name = "PanelBusqueda"
        Me.PanelBusqueda.Size = New System.Drawing.Size(594, 484)
        Me.PanelBusqueda.TabIndex = 434
        '
        'ButtonSeleccionar1
        '
        Me.ButtonSeleccionar1.Location = New System.Drawing.Point(472, 50)
        Me.ButtonSeleccionar1.Name = "ButtonSeleccionar1"
        Me.ButtonSeleccionar1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar1.TabIndex = 187
        Me.ButtonSeleccionar1.Text = "Seleccionar"
        Me.ButtonSeleccionar1.UseVisualStyleBackColor = True
        '
        'TxtDescripcion1
        '
        Me.TxtDescripcion1.Location = New System.Drawing.Point(224, 47)
        Me.TxtDescripcion1.Name = "TxtDescripcion1"
        Me.TxtDescripcion1.Size = New System.Drawing.Size(204, 20)
        Me.TxtDescripcion1.TabIndex = 168
        Me.TxtDescripcion1.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(153, 50)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(63, 13)
        Me.Label33.TabIndex = 182
        Me.Label33.Text = "Descripcion"
        Me.Label33.Visible = False
        '
        'TxtNroDoc1
        '
        Me.TxtNroDoc1.Location = New System.Drawing.Point(72, 47)
        Me.TxtNroDoc1.Name = "TxtNroDoc1"
        Me.TxtNroDoc1.Size = New System.Drawing.Size(75, 20)
        Me.TxtNroDoc1.TabIndex = 165
        Me.TxtNroDoc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNroDoc1.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(25, 50)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 13)
        Me.Label34.TabIndex = 181
        Me.Label34.Text = "NºDoct."
        Me.Label34.Visible = False
        '
        'DTPHasta1
        '
        Me.DTPHasta1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta1.Location = New System.Drawing.Point(224, 23)
        Me.DTPHasta1.Name = "DTPHasta1"
        Me.DTPHasta1.Size = New System.Drawing.Size(103, 20)
        Me.DTPHasta1.TabIndex = 164
        Me.DTPHasta1.Visible = False
        '
        'DTPDesde1
        '
        Me.DTPDesde1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde1.Location = New System.Drawing.Point(72, 23)
        Me.DTPDesde1.Name = "DTPDesde1"
        Me.DTPDesde1.Size = New System.Drawing.Size(103, 20)
        Me.DTPDesde1.TabIndex = 163
        Me.DTPDesde1.Visible = False
        '
        'ButtonBuscar1
        '
        Me.ButtonBuscar1.Location = New System.Drawing.Point(472, 21)
        Me.ButtonBuscar1.Name = "ButtonBuscar1"
        Me.ButtonBuscar1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar1.TabIndex = 172
        Me.ButtonBuscar1.Text = "Buscar"
        Me.ButtonBuscar1.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(25, 26)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(38, 13)
        Me.Label35.TabIndex = 179
        Me.Label35.Text = "Desde"
        Me.Label35.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(181, 26)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 13)
        Me.Label36.TabIndex = 180
        Me.Label36.Text = "Hasta"
        Me.Label36.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(9, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(575, 77)
        Me.PictureBox4.TabIndex = 173
        Me.PictureBox4.TabStop = False
        '
        'PanelBusqueda2
        '
        Me.PanelBusqueda2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBusqueda2.Controls.Add(Me.DGVBuscar1)
        Me.PanelBusqueda2.Location = New System.Drawing.Point(10, 86)
        Me.PanelBusqueda2.Name = "PanelBusqueda2"
        Me.PanelBusqueda2.Size = New System.Drawing.Size(573, 394)
        Me.PanelBusqueda2.TabIndex = 188
        '
        'DGVBuscar1
        '
        Me.DGVBuscar1.AllowUserToAddRows = False
        Me.DGVBuscar1.AllowUserToDeleteRows = False
        Me.DGVBuscar1.AllowUserToOrderColumns = True
        Me.DGVBuscar1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGVBuscar1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCabeza, Me.NroDoc, Me.FEmision, Me.Descripcion, Me.Neto, Me.SaldoFactura, Me.Moneda, Me.Proveedor})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVBuscar1.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGVBuscar1.Location = New System.Drawing.Point(3, 6)
        Me.DGVBuscar1.Name = "DGVBuscar1"
        Me.DGVBuscar1.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar1.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVBuscar1.RowHeadersWidth = 11
        Me.DGVBuscar1.RowTemplate.Height = 15
        Me.DGVBuscar1.Size = New System.Drawing.Size(563, 370)
        Me.DGVBuscar1.TabIndex = 185
        '
        'IdCabeza
        '
        Me.IdCabeza.DataPropertyName = "IdCabeza"
        Me.IdCabeza.HeaderText = "IdCabeza"
        Me.IdCabeza.Name = "IdCabeza"
        Me.IdCabeza.ReadOnly = True
        Me.IdCabeza.Visible = False
        '
        'NroDoc
        '
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "NroDoc"
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        Me.NroDoc.Width = 50
        '
        'FEmision
        '
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "FEmision"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 70
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 160
        '
        'Neto
        '
        Me.Neto.DataPropertyName = "Neto"
        DataGridViewCellStyle8.Format = "n2"
        Me.Neto.DefaultCellStyle = DataGridViewCellStyle8
        Me.Neto.HeaderText = "Neto"
        Me.Neto.Name = "Neto"
        Me.Neto.ReadOnly = True
        Me.Neto.Width = 90
        '
        'SaldoFactura
        '
        Me.SaldoFactura.DataPropertyName = "SaldoFactura"
        DataGridViewCellStyle9.Format = "n2"
        Me.SaldoFactura.DefaultCellStyle = DataGridViewCellStyle9
        Me.SaldoFactura.HeaderText = "SaldoFactura"
        Me.SaldoFactura.Name = "SaldoFactura"
        Me.SaldoFactura.ReadOnly = True
        Me.SaldoFactura.Width = 90
        '
        'Moneda
        '
        Me.Moneda.DataPropertyName = "Moneda"
        Me.Moneda.HeaderText = "Moneda"
        Me.Moneda.Name = "Moneda"
        Me.Moneda.ReadOnly = True
        Me.Moneda.Visible = False
        '
        'Proveedor
        '
        Me.Proveedor.DataPropertyName = "Proveedor"
        Me.Proveedor.HeaderText = "Proveedor"
        Me.Proveedor.Name = "Proveedor"
        Me.Proveedor.ReadOnly = True
        Me.Proveedor.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1117, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 433
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1227, 45)
        Me.PictureBox2.TabIndex = 428
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.TxtIdCabeza)
        Me.Panel2.Controls.Add(Me.TxtIdGuia)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TxtIdDetalle)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.TxtNombre)
        Me.Panel2.Controls.Add(Me.ComboConImpEspecifico)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.PanelImpuesto)
        Me.Panel2.Controls.Add(Me.ComboLineaExenta)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.TxtPrecio)
        Me.Panel2.Controls.Add(Me.lblSiglaMoneda)
        Me.Panel2.Controls.Add(Me.ComboConStock)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.TxtSubTot)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TxtDescDet)
        Me.Panel2.Controls.Add(Me.TxtCantidad)
        Me.Panel2.Controls.Add(Me.LabelMoneda)
        Me.Panel2.Controls.Add(Me.TxtPrecioMoneda)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.TxtNotas)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Location = New System.Drawing.Point(599, 169)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(581, 341)
        Me.Panel2.TabIndex = 432
        '
        'TxtIdCabeza
        '
        Me.TxtIdCabeza.Location = New System.Drawing.Point(407, 6)
        Me.TxtIdCabeza.Name = "TxtIdCabeza"
        Me.TxtIdCabeza.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdCabeza.TabIndex = 298
        Me.TxtIdCabeza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdCabeza.Visible = False
        '
        'TxtIdGuia
        '
        Me.TxtIdGuia.Location = New System.Drawing.Point(407, 22)
        Me.TxtIdGuia.Name = "TxtIdGuia"
        Me.TxtIdGuia.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdGuia.TabIndex = 254
        Me.TxtIdGuia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdGuia.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 230
        Me.Label3.Text = "Nombre"
        '
        'TxtIdDetalle
        '
        Me.TxtIdDetalle.Location = New System.Drawing.Point(461, 24)
        Me.TxtIdDetalle.Name = "TxtIdDetalle"
        Me.TxtIdDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdDetalle.TabIndex = 236
        Me.TxtIdDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdDetalle.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(219, 127)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(202, 15)
        Me.Label30.TabIndex = 297
        Me.Label30.Text = "Indique El Valor Total Neto de la NC"
        Me.Label30.Visible = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(103, 3)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(280, 20)
        Me.TxtNombre.TabIndex = 225
        '
        'ComboConImpEspecifico
        '
        Me.ComboConImpEspecifico.FormattingEnabled = True
        Me.ComboConImpEspecifico.Location = New System.Drawing.Point(145, 256)
        Me.ComboConImpEspecifico.Name = "ComboConImpEspecifico"
        Me.ComboConImpEspecifico.Size = New System.Drawing.Size(64, 21)
        Me.ComboConImpEspecifico.TabIndex = 291
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 259)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 13)
        Me.Label9.TabIndex = 292
        Me.Label9.Text = "Con Impuesto Especifico"
        '
        'PanelImpuesto
        '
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
        Me.PanelImpuesto.Location = New System.Drawing.Point(0, 283)
        Me.PanelImpuesto.Name = "PanelImpuesto"
        Me.PanelImpuesto.Size = New System.Drawing.Size(580, 56)
        Me.PanelImpuesto.TabIndex = 288
        '
        'TxtImpuestoPorc
        '
        Me.TxtImpuestoPorc.Location = New System.Drawing.Point(105, 28)
        Me.TxtImpuestoPorc.MaxLength = 15
        Me.TxtImpuestoPorc.Name = "TxtImpuestoPorc"
        Me.TxtImpuestoPorc.ReadOnly = True
        Me.TxtImpuestoPorc.Size = New System.Drawing.Size(40, 20)
        Me.TxtImpuestoPorc.TabIndex = 299
        Me.TxtImpuestoPorc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(151, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 300
        Me.Label16.Text = "$"
        '
        'ButtonAyudaImpCuentaA
        '
        Me.ButtonAyudaImpCuentaA.Enabled = False
        Me.ButtonAyudaImpCuentaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaImpCuentaA.Location = New System.Drawing.Point(526, 28)
        Me.ButtonAyudaImpCuentaA.Name = "ButtonAyudaImpCuentaA"
        Me.ButtonAyudaImpCuentaA.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaImpCuentaA.TabIndex = 292
        Me.ButtonAyudaImpCuentaA.Text = "?"
        Me.ButtonAyudaImpCuentaA.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(273, 31)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(115, 13)
        Me.Label24.TabIndex = 298
        Me.Label24.Text = "Impuesto Cuenta Cont."
        '
        'TxtImpuestoCuenta
        '
        Me.TxtImpuestoCuenta.Location = New System.Drawing.Point(394, 28)
        Me.TxtImpuestoCuenta.MaxLength = 10
        Me.TxtImpuestoCuenta.Name = "TxtImpuestoCuenta"
        Me.TxtImpuestoCuenta.ReadOnly = True
        Me.TxtImpuestoCuenta.Size = New System.Drawing.Size(106, 20)
        Me.TxtImpuestoCuenta.TabIndex = 297
        '
        'ButtonAyudaImpCuenta
        '
        Me.ButtonAyudaImpCuenta.Enabled = False
        Me.ButtonAyudaImpCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaImpCuenta.Location = New System.Drawing.Point(506, 28)
        Me.ButtonAyudaImpCuenta.Name = "ButtonAyudaImpCuenta"
        Me.ButtonAyudaImpCuenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaImpCuenta.TabIndex = 291
        Me.ButtonAyudaImpCuenta.Text = "?"
        Me.ButtonAyudaImpCuenta.UseVisualStyleBackColor = True
        '
        'TxtImpuestoValor
        '
        Me.TxtImpuestoValor.Location = New System.Drawing.Point(170, 28)
        Me.TxtImpuestoValor.MaxLength = 15
        Me.TxtImpuestoValor.Name = "TxtImpuestoValor"
        Me.TxtImpuestoValor.Size = New System.Drawing.Size(97, 20)
        Me.TxtImpuestoValor.TabIndex = 290
        Me.TxtImpuestoValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(17, 31)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 13)
        Me.Label23.TabIndex = 296
        Me.Label23.Text = "Impuesto %"
        '
        'ComboImpuestoRecupera
        '
        Me.ComboImpuestoRecupera.FormattingEnabled = True
        Me.ComboImpuestoRecupera.Location = New System.Drawing.Point(394, 2)
        Me.ComboImpuestoRecupera.Name = "ComboImpuestoRecupera"
        Me.ComboImpuestoRecupera.Size = New System.Drawing.Size(59, 21)
        Me.ComboImpuestoRecupera.TabIndex = 289
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(273, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 13)
        Me.Label15.TabIndex = 295
        Me.Label15.Text = "Impuesto Recupera"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 294
        Me.Label4.Text = "Impuesto Tipo"
        '
        'TxtImpuestoTipo
        '
        Me.TxtImpuestoTipo.Location = New System.Drawing.Point(105, 3)
        Me.TxtImpuestoTipo.MaxLength = 10
        Me.TxtImpuestoTipo.Name = "TxtImpuestoTipo"
        Me.TxtImpuestoTipo.ReadOnly = True
        Me.TxtImpuestoTipo.Size = New System.Drawing.Size(106, 20)
        Me.TxtImpuestoTipo.TabIndex = 293
        '
        'ButtonAyudaImpuesto
        '
        Me.ButtonAyudaImpuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaImpuesto.Location = New System.Drawing.Point(217, 3)
        Me.ButtonAyudaImpuesto.Name = "ButtonAyudaImpuesto"
        Me.ButtonAyudaImpuesto.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaImpuesto.TabIndex = 288
        Me.ButtonAyudaImpuesto.Text = "?"
        Me.ButtonAyudaImpuesto.UseVisualStyleBackColor = True
        '
        'ComboLineaExenta
        '
        Me.ComboLineaExenta.FormattingEnabled = True
        Me.ComboLineaExenta.Location = New System.Drawing.Point(343, 170)
        Me.ComboLineaExenta.Name = "ComboLineaExenta"
        Me.ComboLineaExenta.Size = New System.Drawing.Size(99, 21)
        Me.ComboLineaExenta.TabIndex = 8
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(248, 173)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 13)
        Me.Label20.TabIndex = 272
        Me.Label20.Text = "Linea Exenta IVA"
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(103, 74)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.ReadOnly = True
        Me.TxtPrecio.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio.TabIndex = 270
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSiglaMoneda
        '
        Me.lblSiglaMoneda.AutoSize = True
        Me.lblSiglaMoneda.Location = New System.Drawing.Point(16, 77)
        Me.lblSiglaMoneda.Name = "lblSiglaMoneda"
        Me.lblSiglaMoneda.Size = New System.Drawing.Size(79, 13)
        Me.lblSiglaMoneda.TabIndex = 269
        Me.lblSiglaMoneda.Text = "lblSiglaMoneda"
        '
        'ComboConStock
        '
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(103, 170)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(106, 21)
        Me.ComboConStock.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(15, 173)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 263
        Me.Label18.Text = "Con Stock"
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Location = New System.Drawing.Point(103, 124)
        Me.TxtSubTot.MaxLength = 15
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.ReadOnly = True
        Me.TxtSubTot.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubTot.TabIndex = 247
        Me.TxtSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 231
        Me.Label7.Text = "Cantidad"
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Location = New System.Drawing.Point(103, 100)
        Me.TxtDescDet.MaxLength = 15
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescDet.TabIndex = 5
        Me.TxtDescDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(103, 27)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 3
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelMoneda
        '
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(15, 55)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(79, 13)
        Me.LabelMoneda.TabIndex = 233
        Me.LabelMoneda.Text = "Precio Moneda"
        '
        'TxtPrecioMoneda
        '
        Me.TxtPrecioMoneda.Location = New System.Drawing.Point(103, 52)
        Me.TxtPrecioMoneda.MaxLength = 15
        Me.TxtPrecioMoneda.Name = "TxtPrecioMoneda"
        Me.TxtPrecioMoneda.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecioMoneda.TabIndex = 4
        Me.TxtPrecioMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 102)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "Descuento %"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(103, 147)
        Me.TxtNotas.MaxLength = 60
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(441, 20)
        Me.TxtNotas.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 126)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 233
        Me.Label14.Text = "SubTotal"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 232
        Me.Label8.Text = "Notas"
        '
        'ButtonImprimir1
        '
        Me.ButtonImprimir1.Location = New System.Drawing.Point(99, 49)
        Me.ButtonImprimir1.Name = "ButtonImprimir1"
        Me.ButtonImprimir1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir1.TabIndex = 427
        Me.ButtonImprimir1.Text = "Imprimir"
        Me.ButtonImprimir1.UseVisualStyleBackColor = True
        Me.ButtonImprimir1.Visible = False
        '
        'ButtonEditar1
        '
        Me.ButtonEditar1.Location = New System.Drawing.Point(188, 49)
        Me.ButtonEditar1.Name = "ButtonEditar1"
        Me.ButtonEditar1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar1.TabIndex = 426
        Me.ButtonEditar1.Text = "Editar"
        Me.ButtonEditar1.UseVisualStyleBackColor = True
        Me.ButtonEditar1.Visible = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(1037, 47)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 425
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(831, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(284, 23)
        Me.Label12.TabIndex = 429
        Me.Label12.Text = "Documento de Compra Edición"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1181, 29)
        Me.PictureBox3.TabIndex = 430
        Me.PictureBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(862, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(241, 23)
        Me.Label1.TabIndex = 435
        Me.Label1.Text = "Ayuda Guías de despacho"
        '
        'FormVentaDocEdit1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1172, 562)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PanelBusqueda)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonImprimir1)
        Me.Controls.Add(Me.ButtonEditar1)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormVentaDocEdit1"
        Me.Text = "Documentos de Venta - Ayuda Guías de despacho"
        Me.PanelBusqueda.ResumeLayout(False)
        Me.PanelBusqueda.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBusqueda2.ResumeLayout(False)
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelImpuesto.ResumeLayout(False)
        Me.PanelImpuesto.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelBusqueda As System.Windows.Forms.Panel
    Friend WithEvents ButtonSeleccionar1 As System.Windows.Forms.Button
    Friend WithEvents TxtDescripcion1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtNroDoc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents DTPHasta1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonBuscar1 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelBusqueda2 As System.Windows.Forms.Panel
    Friend WithEvents DGVBuscar1 As System.Windows.Forms.DataGridView
    Friend WithEvents IdCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaldoFactura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Moneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboConImpEspecifico As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PanelImpuesto As System.Windows.Forms.Panel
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
    Friend WithEvents lblSiglaMoneda As System.Windows.Forms.Label
    Friend WithEvents ComboConStock As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTot As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtDescDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents LabelMoneda As System.Windows.Forms.Label
    Friend WithEvents TxtPrecioMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir1 As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtIdGuia As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDetalle As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdCabeza As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
