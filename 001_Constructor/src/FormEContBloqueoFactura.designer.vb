<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEContBloqueoFactura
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
        Me.PanelBusqueda = New System.Windows.Forms.Panel()
        Me.TxtRutbloqueados = New System.Windows.Forms.TextBox()
        Me.lblRutbloq = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtProveedorBloqueados = New System.Windows.Forms.TextBox()
        Me.lblContRegistrosBloqueados = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DTPFechaFinBloqueados = New System.Windows.Forms.DateTimePicker()
        Me.DTPFechaIniBloqueados = New System.Windows.Forms.DateTimePicker()
        Me.BtnBuscarBloqueados = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNroDocBloqueados = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CBBTipoDocBloqueados = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DGVBloqueados = New System.Windows.Forms.DataGridView()
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDocBloqueados = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProveedorBloqueo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVencimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVCompras = New System.Windows.Forms.DataGridView()
        Me.BtnBloquearLote = New System.Windows.Forms.Button()
        Me.BtnDesbloquearLote = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.lblRut = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.lblCantRegistrosCompras = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DTPFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DTPFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.BtnBuscarDocumentos = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNroDoc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CBBTipoDocCompras = New System.Windows.Forms.ComboBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TipoDocCompras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroDocCompras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RutCompras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaDocCompras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVencimientoDocCompras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdLibroCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBusqueda.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBloqueados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBusqueda
        '
        Me.PanelBusqueda.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PanelBusqueda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBusqueda.Controls.Add(Me.TxtRutbloqueados)
        Me.PanelBusqueda.Controls.Add(Me.lblRutbloq)
        Me.PanelBusqueda.Controls.Add(Me.Label18)
        Me.PanelBusqueda.Controls.Add(Me.txtProveedorBloqueados)
        Me.PanelBusqueda.Controls.Add(Me.lblContRegistrosBloqueados)
        Me.PanelBusqueda.Controls.Add(Me.Label17)
        Me.PanelBusqueda.Controls.Add(Me.Label9)
        Me.PanelBusqueda.Controls.Add(Me.Label10)
        Me.PanelBusqueda.Controls.Add(Me.DTPFechaFinBloqueados)
        Me.PanelBusqueda.Controls.Add(Me.DTPFechaIniBloqueados)
        Me.PanelBusqueda.Controls.Add(Me.BtnBuscarBloqueados)
        Me.PanelBusqueda.Controls.Add(Me.Label3)
        Me.PanelBusqueda.Controls.Add(Me.txtNroDocBloqueados)
        Me.PanelBusqueda.Controls.Add(Me.Label1)
        Me.PanelBusqueda.Controls.Add(Me.CBBTipoDocBloqueados)
        Me.PanelBusqueda.Location = New System.Drawing.Point(5, 370)
        Me.PanelBusqueda.Name = "PanelBusqueda"
        Me.PanelBusqueda.Size = New System.Drawing.Size(198, 234)
        Me.PanelBusqueda.TabIndex = 0
        '
        'TxtRutbloqueados
        '
        Me.TxtRutbloqueados.Location = New System.Drawing.Point(71, 143)
        Me.TxtRutbloqueados.MaxLength = 30
        Me.TxtRutbloqueados.Name = "TxtRutbloqueados"
        Me.TxtRutbloqueados.Size = New System.Drawing.Size(109, 20)
        Me.TxtRutbloqueados.TabIndex = 222
        '
        'lblRutbloq
        '
        Me.lblRutbloq.AutoSize = True
        Me.lblRutbloq.Location = New System.Drawing.Point(3, 146)
        Me.lblRutbloq.Name = "lblRutbloq"
        Me.lblRutbloq.Size = New System.Drawing.Size(54, 13)
        Me.lblRutbloq.TabIndex = 223
        Me.lblRutbloq.Text = "lblRutbloq"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 120)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 13)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Proveedor"
        '
        'txtProveedorBloqueados
        '
        Me.txtProveedorBloqueados.Location = New System.Drawing.Point(71, 117)
        Me.txtProveedorBloqueados.Name = "txtProveedorBloqueados"
        Me.txtProveedorBloqueados.Size = New System.Drawing.Size(109, 20)
        Me.txtProveedorBloqueados.TabIndex = 17
        '
        'lblContRegistrosBloqueados
        '
        Me.lblContRegistrosBloqueados.AutoSize = True
        Me.lblContRegistrosBloqueados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContRegistrosBloqueados.Location = New System.Drawing.Point(61, 198)
        Me.lblContRegistrosBloqueados.Name = "lblContRegistrosBloqueados"
        Me.lblContRegistrosBloqueados.Size = New System.Drawing.Size(14, 13)
        Me.lblContRegistrosBloqueados.TabIndex = 16
        Me.lblContRegistrosBloqueados.Text = "0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(2, 198)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 13)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Registros: "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = " Hasta"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Desde"
        '
        'DTPFechaFinBloqueados
        '
        Me.DTPFechaFinBloqueados.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFechaFinBloqueados.Location = New System.Drawing.Point(71, 38)
        Me.DTPFechaFinBloqueados.Name = "DTPFechaFinBloqueados"
        Me.DTPFechaFinBloqueados.Size = New System.Drawing.Size(109, 20)
        Me.DTPFechaFinBloqueados.TabIndex = 12
        Me.DTPFechaFinBloqueados.Value = New Date(2025, 1, 1, 0, 0, 0, 0)
        '
        'DTPFechaIniBloqueados
        '
        Me.DTPFechaIniBloqueados.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFechaIniBloqueados.Location = New System.Drawing.Point(71, 12)
        Me.DTPFechaIniBloqueados.Name = "DTPFechaIniBloqueados"
        Me.DTPFechaIniBloqueados.Size = New System.Drawing.Size(109, 20)
        Me.DTPFechaIniBloqueados.TabIndex = 11
        Me.DTPFechaIniBloqueados.Value = New Date(2010, 1, 1, 0, 0, 0, 0)
        '
        'BtnBuscarBloqueados
        '
        Me.BtnBuscarBloqueados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarBloqueados.Location = New System.Drawing.Point(110, 193)
        Me.BtnBuscarBloqueados.Name = "BtnBuscarBloqueados"
        Me.BtnBuscarBloqueados.Size = New System.Drawing.Size(67, 23)
        Me.BtnBuscarBloqueados.TabIndex = 6
        Me.BtnBuscarBloqueados.Text = "Buscar"
        Me.BtnBuscarBloqueados.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = " NºDoct."
        '
        'txtNroDocBloqueados
        '
        Me.txtNroDocBloqueados.Location = New System.Drawing.Point(71, 91)
        Me.txtNroDocBloqueados.Name = "txtNroDocBloqueados"
        Me.txtNroDocBloqueados.Size = New System.Drawing.Size(109, 20)
        Me.txtNroDocBloqueados.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = " TipoDoc"
        '
        'CBBTipoDocBloqueados
        '
        Me.CBBTipoDocBloqueados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBBTipoDocBloqueados.FormattingEnabled = True
        Me.CBBTipoDocBloqueados.Location = New System.Drawing.Point(71, 64)
        Me.CBBTipoDocBloqueados.Name = "CBBTipoDocBloqueados"
        Me.CBBTipoDocBloqueados.Size = New System.Drawing.Size(109, 21)
        Me.CBBTipoDocBloqueados.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox1.Location = New System.Drawing.Point(0, 612)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(2851, 45)
        Me.PictureBox1.TabIndex = 297
        Me.PictureBox1.TabStop = False
        '
        'DGVBloqueados
        '
        Me.DGVBloqueados.AllowUserToAddRows = False
        Me.DGVBloqueados.AllowUserToDeleteRows = False
        Me.DGVBloqueados.AllowUserToOrderColumns = True
        Me.DGVBloqueados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBloqueados.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBloqueados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVBloqueados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBloqueados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoDoc, Me.NroDoc, Me.TotalDocBloqueados, Me.Rut, Me.ProveedorBloqueo, Me.Fecha, Me.FechaVencimiento, Me.Id})
        Me.DGVBloqueados.Location = New System.Drawing.Point(209, 370)
        Me.DGVBloqueados.Name = "DGVBloqueados"
        Me.DGVBloqueados.Size = New System.Drawing.Size(966, 234)
        Me.DGVBloqueados.TabIndex = 0
        '
        'TipoDoc
        '
        Me.TipoDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo"
        Me.TipoDoc.MinimumWidth = 100
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        '
        'NroDoc
        '
        Me.NroDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "Número"
        Me.NroDoc.MinimumWidth = 100
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        '
        'TotalDocBloqueados
        '
        Me.TotalDocBloqueados.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalDocBloqueados.DataPropertyName = "Total"
        DataGridViewCellStyle2.Format = "n2"
        Me.TotalDocBloqueados.DefaultCellStyle = DataGridViewCellStyle2
        Me.TotalDocBloqueados.FillWeight = 0.8824604!
        Me.TotalDocBloqueados.HeaderText = "Total"
        Me.TotalDocBloqueados.MinimumWidth = 100
        Me.TotalDocBloqueados.Name = "TotalDocBloqueados"
        Me.TotalDocBloqueados.Width = 120
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        '
        'ProveedorBloqueo
        '
        Me.ProveedorBloqueo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProveedorBloqueo.DataPropertyName = "Proveedor"
        DataGridViewCellStyle3.Format = "N2"
        Me.ProveedorBloqueo.DefaultCellStyle = DataGridViewCellStyle3
        Me.ProveedorBloqueo.FillWeight = 3.310527!
        Me.ProveedorBloqueo.HeaderText = "Proveedor"
        Me.ProveedorBloqueo.MinimumWidth = 200
        Me.ProveedorBloqueo.Name = "ProveedorBloqueo"
        '
        'Fecha
        '
        Me.Fecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fecha.DataPropertyName = "FechaEmision"
        Me.Fecha.FillWeight = 5.940935!
        Me.Fecha.HeaderText = "F. Emisión"
        Me.Fecha.MinimumWidth = 100
        Me.Fecha.Name = "Fecha"
        '
        'FechaVencimiento
        '
        Me.FechaVencimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FechaVencimiento.DataPropertyName = "FechaVencimiento"
        Me.FechaVencimiento.FillWeight = 38.34995!
        Me.FechaVencimiento.HeaderText = "F. Vence"
        Me.FechaVencimiento.MinimumWidth = 100
        Me.FechaVencimiento.Name = "FechaVencimiento"
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "IdLibroCabeza"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'DGVCompras
        '
        Me.DGVCompras.AllowUserToAddRows = False
        Me.DGVCompras.AllowUserToDeleteRows = False
        Me.DGVCompras.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCompras.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCompras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCompras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoDocCompras, Me.NroDocCompras, Me.Total, Me.RutCompras, Me.Proveedor, Me.FechaDocCompras, Me.FechaVencimientoDocCompras, Me.IdLibroCabeza})
        Me.DGVCompras.Location = New System.Drawing.Point(209, 51)
        Me.DGVCompras.Name = "DGVCompras"
        Me.DGVCompras.Size = New System.Drawing.Size(966, 234)
        Me.DGVCompras.TabIndex = 298
        '
        'BtnBloquearLote
        '
        Me.BtnBloquearLote.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnBloquearLote.BackColor = System.Drawing.SystemColors.Control
        Me.BtnBloquearLote.Location = New System.Drawing.Point(236, 19)
        Me.BtnBloquearLote.Name = "BtnBloquearLote"
        Me.BtnBloquearLote.Size = New System.Drawing.Size(83, 23)
        Me.BtnBloquearLote.TabIndex = 300
        Me.BtnBloquearLote.Text = " Bloquear"
        Me.BtnBloquearLote.UseVisualStyleBackColor = False
        '
        'BtnDesbloquearLote
        '
        Me.BtnDesbloquearLote.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDesbloquearLote.BackColor = System.Drawing.SystemColors.Control
        Me.BtnDesbloquearLote.Location = New System.Drawing.Point(406, 19)
        Me.BtnDesbloquearLote.Name = "BtnDesbloquearLote"
        Me.BtnDesbloquearLote.Size = New System.Drawing.Size(83, 23)
        Me.BtnDesbloquearLote.TabIndex = 302
        Me.BtnDesbloquearLote.Text = " Desbloquear"
        Me.BtnDesbloquearLote.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TxtRut)
        Me.Panel1.Controls.Add(Me.lblRut)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtProveedor)
        Me.Panel1.Controls.Add(Me.lblCantRegistrosCompras)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.DTPFechaFin)
        Me.Panel1.Controls.Add(Me.DTPFechaIni)
        Me.Panel1.Controls.Add(Me.BtnBuscarDocumentos)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtNroDoc)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.CBBTipoDocCompras)
        Me.Panel1.Location = New System.Drawing.Point(5, 51)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(198, 234)
        Me.Panel1.TabIndex = 303
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(71, 140)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(109, 20)
        Me.TxtRut.TabIndex = 220
        '
        'lblRut
        '
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(4, 142)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(34, 13)
        Me.lblRut.TabIndex = 221
        Me.lblRut.Text = "lblRut"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 117)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 13)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Proveedor"
        '
        'txtProveedor
        '
        Me.txtProveedor.Location = New System.Drawing.Point(71, 114)
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.Size = New System.Drawing.Size(109, 20)
        Me.txtProveedor.TabIndex = 13
        '
        'lblCantRegistrosCompras
        '
        Me.lblCantRegistrosCompras.AutoSize = True
        Me.lblCantRegistrosCompras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantRegistrosCompras.Location = New System.Drawing.Point(61, 196)
        Me.lblCantRegistrosCompras.Name = "lblCantRegistrosCompras"
        Me.lblCantRegistrosCompras.Size = New System.Drawing.Size(14, 13)
        Me.lblCantRegistrosCompras.TabIndex = 12
        Me.lblCantRegistrosCompras.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(2, 196)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Registros: "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Hasta"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Desde"
        '
        'DTPFechaFin
        '
        Me.DTPFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFechaFin.Location = New System.Drawing.Point(71, 38)
        Me.DTPFechaFin.Name = "DTPFechaFin"
        Me.DTPFechaFin.Size = New System.Drawing.Size(109, 20)
        Me.DTPFechaFin.TabIndex = 8
        Me.DTPFechaFin.Value = New Date(2025, 1, 1, 0, 0, 0, 0)
        '
        'DTPFechaIni
        '
        Me.DTPFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFechaIni.Location = New System.Drawing.Point(71, 14)
        Me.DTPFechaIni.Name = "DTPFechaIni"
        Me.DTPFechaIni.Size = New System.Drawing.Size(109, 20)
        Me.DTPFechaIni.TabIndex = 7
        Me.DTPFechaIni.Value = New Date(2010, 1, 1, 0, 0, 0, 0)
        '
        'BtnBuscarDocumentos
        '
        Me.BtnBuscarDocumentos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarDocumentos.Location = New System.Drawing.Point(110, 191)
        Me.BtnBuscarDocumentos.Name = "BtnBuscarDocumentos"
        Me.BtnBuscarDocumentos.Size = New System.Drawing.Size(67, 23)
        Me.BtnBuscarDocumentos.TabIndex = 6
        Me.BtnBuscarDocumentos.Text = "Buscar"
        Me.BtnBuscarDocumentos.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "NºDoct."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNroDoc
        '
        Me.txtNroDoc.Location = New System.Drawing.Point(71, 88)
        Me.txtNroDoc.Name = "txtNroDoc"
        Me.txtNroDoc.Size = New System.Drawing.Size(109, 20)
        Me.txtNroDoc.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "TipoDoc"
        '
        'CBBTipoDocCompras
        '
        Me.CBBTipoDocCompras.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBBTipoDocCompras.FormattingEnabled = True
        Me.CBBTipoDocCompras.Location = New System.Drawing.Point(71, 62)
        Me.CBBTipoDocCompras.Name = "CBBTipoDocCompras"
        Me.CBBTipoDocCompras.Size = New System.Drawing.Size(109, 21)
        Me.CBBTipoDocCompras.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(2851, 45)
        Me.PictureBox2.TabIndex = 296
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.BtnBloquearLote)
        Me.Panel2.Controls.Add(Me.BtnDesbloquearLote)
        Me.Panel2.Location = New System.Drawing.Point(209, 291)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(966, 60)
        Me.Panel2.TabIndex = 304
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(187, 20)
        Me.Label2.TabIndex = 303
        Me.Label2.Text = "Documentos bloqueados"
        '
        'TipoDocCompras
        '
        Me.TipoDocCompras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoDocCompras.DataPropertyName = "TipoDoc"
        Me.TipoDocCompras.HeaderText = "Tipo"
        Me.TipoDocCompras.Name = "TipoDocCompras"
        Me.TipoDocCompras.ReadOnly = True
        '
        'NroDocCompras
        '
        Me.NroDocCompras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NroDocCompras.DataPropertyName = "NroDoc"
        Me.NroDocCompras.FillWeight = 120.0!
        Me.NroDocCompras.HeaderText = "Número"
        Me.NroDocCompras.MinimumWidth = 100
        Me.NroDocCompras.Name = "NroDocCompras"
        Me.NroDocCompras.ReadOnly = True
        '
        'Total
        '
        Me.Total.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Total.DefaultCellStyle = DataGridViewCellStyle4
        Me.Total.FillWeight = 120.0!
        Me.Total.HeaderText = "Total"
        Me.Total.MinimumWidth = 100
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Width = 120
        '
        'RutCompras
        '
        Me.RutCompras.DataPropertyName = "Rut"
        Me.RutCompras.HeaderText = "Rut"
        Me.RutCompras.Name = "RutCompras"
        Me.RutCompras.ReadOnly = True
        '
        'Proveedor
        '
        Me.Proveedor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Proveedor.DataPropertyName = "Nombre"
        Me.Proveedor.FillWeight = 300.0!
        Me.Proveedor.HeaderText = "Proveedor"
        Me.Proveedor.MinimumWidth = 200
        Me.Proveedor.Name = "Proveedor"
        Me.Proveedor.ReadOnly = True
        '
        'FechaDocCompras
        '
        Me.FechaDocCompras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FechaDocCompras.DataPropertyName = "FechaDoc"
        Me.FechaDocCompras.FillWeight = 120.0!
        Me.FechaDocCompras.HeaderText = "F. Emisión"
        Me.FechaDocCompras.MinimumWidth = 100
        Me.FechaDocCompras.Name = "FechaDocCompras"
        Me.FechaDocCompras.ReadOnly = True
        '
        'FechaVencimientoDocCompras
        '
        Me.FechaVencimientoDocCompras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FechaVencimientoDocCompras.DataPropertyName = "FechaVence"
        Me.FechaVencimientoDocCompras.FillWeight = 120.0!
        Me.FechaVencimientoDocCompras.HeaderText = "F. Vence"
        Me.FechaVencimientoDocCompras.MinimumWidth = 100
        Me.FechaVencimientoDocCompras.Name = "FechaVencimientoDocCompras"
        Me.FechaVencimientoDocCompras.ReadOnly = True
        '
        'IdLibroCabeza
        '
        Me.IdLibroCabeza.DataPropertyName = "IdLibroCabeza"
        Me.IdLibroCabeza.HeaderText = "Id"
        Me.IdLibroCabeza.Name = "IdLibroCabeza"
        Me.IdLibroCabeza.Visible = False
        '
        'FormEContBloqueoFactura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1187, 658)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DGVCompras)
        Me.Controls.Add(Me.DGVBloqueados)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PanelBusqueda)
        Me.Controls.Add(Me.Panel2)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1203, 697)
        Me.MinimumSize = New System.Drawing.Size(1203, 697)
        Me.Name = "FormEContBloqueoFactura"
        Me.Text = "Bloqueo documentos de compra"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelBusqueda.ResumeLayout(False)
        Me.PanelBusqueda.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBloqueados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCompras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBusqueda As System.Windows.Forms.Panel
    Friend WithEvents CBBTipoDocBloqueados As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnBuscarBloqueados As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNroDocBloqueados As System.Windows.Forms.TextBox
    Friend WithEvents DGVBloqueados As System.Windows.Forms.DataGridView
    Friend WithEvents DGVCompras As System.Windows.Forms.DataGridView
    Friend WithEvents BtnBloquearLote As System.Windows.Forms.Button
    Friend WithEvents BtnDesbloquearLote As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnBuscarDocumentos As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNroDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CBBTipoDocCompras As System.Windows.Forms.ComboBox
    Friend WithEvents DTPFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaFinBloqueados As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPFechaIniBloqueados As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCantRegistrosCompras As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblContRegistrosBloqueados As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtProveedorBloqueados As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtRutbloqueados As System.Windows.Forms.TextBox
    Friend WithEvents lblRutbloq As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents lblRut As System.Windows.Forms.Label
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDocBloqueados As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProveedorBloqueo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVencimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDocCompras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDocCompras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RutCompras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDocCompras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVencimientoDocCompras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
