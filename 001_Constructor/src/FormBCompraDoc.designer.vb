<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBCompraDoc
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
        Me.DTPHasta1 = New System.Windows.Forms.DateTimePicker
        Me.DTPDesde1 = New System.Windows.Forms.DateTimePicker
        Me.ComboEstadoAprobado1 = New System.Windows.Forms.ComboBox
        Me.ComboEstadoDoc1 = New System.Windows.Forms.ComboBox
        Me.ButtonSeleccionar1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonImprimir1 = New System.Windows.Forms.Button
        Me.ButtonNuevo1 = New System.Windows.Forms.Button
        Me.ButtonBuscar1 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelObra = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtNombre1 = New System.Windows.Forms.TextBox
        Me.TxtSolicita1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonEditar1 = New System.Windows.Forms.Button
        Me.DGVBuscar1 = New System.Windows.Forms.DataGridView
        Me.IdCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tipodoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaVence = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Solicita = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Suma = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pagado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ComboObra1 = New System.Windows.Forms.ComboBox
        Me.TxtNroDoc1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtDescripcion1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.LblTipoDoc = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ComboTipoDoc1 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.chbSaldo = New System.Windows.Forms.CheckBox
        Me.btnExportarExcel = New System.Windows.Forms.Button
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DTPHasta1
        '
        Me.DTPHasta1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta1.Location = New System.Drawing.Point(87, 126)
        Me.DTPHasta1.Name = "DTPHasta1"
        Me.DTPHasta1.Size = New System.Drawing.Size(103, 20)
        Me.DTPHasta1.TabIndex = 1
        '
        'DTPDesde1
        '
        Me.DTPDesde1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde1.Location = New System.Drawing.Point(87, 102)
        Me.DTPDesde1.Name = "DTPDesde1"
        Me.DTPDesde1.Size = New System.Drawing.Size(103, 20)
        Me.DTPDesde1.TabIndex = 0
        '
        'ComboEstadoAprobado1
        '
        Me.ComboEstadoAprobado1.FormattingEnabled = True
        Me.ComboEstadoAprobado1.Location = New System.Drawing.Point(87, 304)
        Me.ComboEstadoAprobado1.Name = "ComboEstadoAprobado1"
        Me.ComboEstadoAprobado1.Size = New System.Drawing.Size(103, 21)
        Me.ComboEstadoAprobado1.TabIndex = 7
        '
        'ComboEstadoDoc1
        '
        Me.ComboEstadoDoc1.FormattingEnabled = True
        Me.ComboEstadoDoc1.Location = New System.Drawing.Point(87, 280)
        Me.ComboEstadoDoc1.Name = "ComboEstadoDoc1"
        Me.ComboEstadoDoc1.Size = New System.Drawing.Size(103, 21)
        Me.ComboEstadoDoc1.TabIndex = 6
        '
        'ButtonSeleccionar1
        '
        Me.ButtonSeleccionar1.Location = New System.Drawing.Point(995, 49)
        Me.ButtonSeleccionar1.Name = "ButtonSeleccionar1"
        Me.ButtonSeleccionar1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar1.TabIndex = 12
        Me.ButtonSeleccionar1.Text = "Seleccionar"
        Me.ButtonSeleccionar1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(712, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(317, 23)
        Me.Label1.TabIndex = 154
        Me.Label1.Text = "Documentos de Compra Busqueda"
        '
        'ButtonImprimir1
        '
        Me.ButtonImprimir1.Location = New System.Drawing.Point(113, 49)
        Me.ButtonImprimir1.Name = "ButtonImprimir1"
        Me.ButtonImprimir1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir1.TabIndex = 14
        Me.ButtonImprimir1.Text = "Imprimir"
        Me.ButtonImprimir1.UseVisualStyleBackColor = True
        '
        'ButtonNuevo1
        '
        Me.ButtonNuevo1.Location = New System.Drawing.Point(24, 49)
        Me.ButtonNuevo1.Name = "ButtonNuevo1"
        Me.ButtonNuevo1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo1.TabIndex = 13
        Me.ButtonNuevo1.Text = "Nuevo"
        Me.ButtonNuevo1.UseVisualStyleBackColor = True
        '
        'ButtonBuscar1
        '
        Me.ButtonBuscar1.Location = New System.Drawing.Point(86, 381)
        Me.ButtonBuscar1.Name = "ButtonBuscar1"
        Me.ButtonBuscar1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar1.TabIndex = 9
        Me.ButtonBuscar1.Text = "Buscar"
        Me.ButtonBuscar1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 151
        Me.Label6.Text = "Desde"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "Hasta"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(21, 334)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 150
        Me.LabelObra.Text = "Obra"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 307)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 149
        Me.Label7.Text = "Aprobado"
        '
        'TxtNombre1
        '
        Me.TxtNombre1.Location = New System.Drawing.Point(87, 228)
        Me.TxtNombre1.Name = "TxtNombre1"
        Me.TxtNombre1.Size = New System.Drawing.Size(104, 20)
        Me.TxtNombre1.TabIndex = 4
        '
        'TxtSolicita1
        '
        Me.TxtSolicita1.Location = New System.Drawing.Point(87, 205)
        Me.TxtSolicita1.Name = "TxtSolicita1"
        Me.TxtSolicita1.Size = New System.Drawing.Size(104, 20)
        Me.TxtSolicita1.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 231)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 147
        Me.Label8.Text = "Proveedor"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 283)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 148
        Me.Label4.Text = "Estado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "Solicita"
        '
        'ButtonEditar1
        '
        Me.ButtonEditar1.Location = New System.Drawing.Point(906, 49)
        Me.ButtonEditar1.Name = "ButtonEditar1"
        Me.ButtonEditar1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar1.TabIndex = 11
        Me.ButtonEditar1.Text = "Editar"
        Me.ButtonEditar1.UseVisualStyleBackColor = True
        '
        'DGVBuscar1
        '
        Me.DGVBuscar1.AllowUserToAddRows = False
        Me.DGVBuscar1.AllowUserToDeleteRows = False
        Me.DGVBuscar1.AllowUserToOrderColumns = True
        Me.DGVBuscar1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCabeza, Me.Obra, Me.Tipodoc, Me.NroDoc, Me.Total, Me.Nombre, Me.FEmision, Me.FechaDoc, Me.FechaVence, Me.Descripcion, Me.EstadoAprobado, Me.EstadoDoc, Me.Solicita, Me.Suma, Me.Pagado})
        Me.DGVBuscar1.Location = New System.Drawing.Point(210, 78)
        Me.DGVBuscar1.Name = "DGVBuscar1"
        Me.DGVBuscar1.ReadOnly = True
        Me.DGVBuscar1.RowTemplate.Height = 15
        Me.DGVBuscar1.Size = New System.Drawing.Size(893, 337)
        Me.DGVBuscar1.TabIndex = 10
        '
        'IdCabeza
        '
        Me.IdCabeza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdCabeza.DataPropertyName = "IdCabeza"
        Me.IdCabeza.HeaderText = "IdCabeza"
        Me.IdCabeza.Name = "IdCabeza"
        Me.IdCabeza.ReadOnly = True
        Me.IdCabeza.Visible = False
        '
        'Obra
        '
        Me.Obra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.ReadOnly = True
        Me.Obra.Visible = False
        '
        'Tipodoc
        '
        Me.Tipodoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Tipodoc.DataPropertyName = "Tipodoc"
        Me.Tipodoc.HeaderText = "Tipo"
        Me.Tipodoc.Name = "Tipodoc"
        Me.Tipodoc.ReadOnly = True
        '
        'NroDoc
        '
        Me.NroDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "Numero"
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        Me.NroDoc.Width = 70
        '
        'Total
        '
        Me.Total.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Total.DefaultCellStyle = DataGridViewCellStyle1
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Proveedor"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Nombre.DefaultCellStyle = DataGridViewCellStyle2
        Me.Nombre.HeaderText = "Proveedor"
        Me.Nombre.MinimumWidth = 200
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'FEmision
        '
        Me.FEmision.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "F.Recepción"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 90
        '
        'FechaDoc
        '
        Me.FechaDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FechaDoc.DataPropertyName = "FechaDoc"
        Me.FechaDoc.HeaderText = "F.Emisión"
        Me.FechaDoc.Name = "FechaDoc"
        Me.FechaDoc.ReadOnly = True
        Me.FechaDoc.Width = 90
        '
        'FechaVence
        '
        Me.FechaVence.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FechaVence.DataPropertyName = "FechaVence"
        Me.FechaVence.HeaderText = "F.Vence"
        Me.FechaVence.Name = "FechaVence"
        Me.FechaVence.ReadOnly = True
        Me.FechaVence.Width = 90
        '
        'Descripcion
        '
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Descripcion.DataPropertyName = "Descripcion"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Descripcion.DefaultCellStyle = DataGridViewCellStyle3
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.MinimumWidth = 100
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "Aprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Width = 90
        '
        'EstadoDoc
        '
        Me.EstadoDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EstadoDoc.DataPropertyName = "EstadoDoc"
        Me.EstadoDoc.HeaderText = "Estado"
        Me.EstadoDoc.Name = "EstadoDoc"
        Me.EstadoDoc.ReadOnly = True
        Me.EstadoDoc.Width = 90
        '
        'Solicita
        '
        Me.Solicita.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Solicita.DataPropertyName = "Solicita"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Solicita.DefaultCellStyle = DataGridViewCellStyle4
        Me.Solicita.HeaderText = "Solicita"
        Me.Solicita.Name = "Solicita"
        Me.Solicita.ReadOnly = True
        Me.Solicita.Visible = False
        '
        'Suma
        '
        Me.Suma.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Suma.DataPropertyName = "Suma"
        DataGridViewCellStyle5.Format = "N2"
        Me.Suma.DefaultCellStyle = DataGridViewCellStyle5
        Me.Suma.HeaderText = "Suma"
        Me.Suma.Name = "Suma"
        Me.Suma.ReadOnly = True
        Me.Suma.Visible = False
        '
        'Pagado
        '
        Me.Pagado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Pagado.DataPropertyName = "Pagado"
        DataGridViewCellStyle6.Format = "N2"
        Me.Pagado.DefaultCellStyle = DataGridViewCellStyle6
        Me.Pagado.HeaderText = "Pagado"
        Me.Pagado.Name = "Pagado"
        Me.Pagado.ReadOnly = True
        Me.Pagado.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 419)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1108, 32)
        Me.PictureBox4.TabIndex = 156
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1108, 43)
        Me.PictureBox2.TabIndex = 153
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(12, 78)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(192, 335)
        Me.PictureBox1.TabIndex = 145
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1108, 31)
        Me.PictureBox3.TabIndex = 155
        Me.PictureBox3.TabStop = False
        '
        'ComboObra1
        '
        Me.ComboObra1.Enabled = False
        Me.ComboObra1.FormattingEnabled = True
        Me.ComboObra1.Location = New System.Drawing.Point(87, 331)
        Me.ComboObra1.Name = "ComboObra1"
        Me.ComboObra1.Size = New System.Drawing.Size(104, 21)
        Me.ComboObra1.TabIndex = 8
        '
        'TxtNroDoc1
        '
        Me.TxtNroDoc1.Location = New System.Drawing.Point(87, 179)
        Me.TxtNroDoc1.Name = "TxtNroDoc1"
        Me.TxtNroDoc1.Size = New System.Drawing.Size(104, 20)
        Me.TxtNroDoc1.TabIndex = 2
        Me.TxtNroDoc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 158
        Me.Label9.Text = "NºDoct."
        '
        'TxtDescripcion1
        '
        Me.TxtDescripcion1.Location = New System.Drawing.Point(86, 254)
        Me.TxtDescripcion1.Name = "TxtDescripcion1"
        Me.TxtDescripcion1.Size = New System.Drawing.Size(104, 20)
        Me.TxtDescripcion1.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 257)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 160
        Me.Label10.Text = "Descripcion"
        '
        'LblTipoDoc
        '
        Me.LblTipoDoc.AutoSize = True
        Me.LblTipoDoc.BackColor = System.Drawing.Color.PowderBlue
        Me.LblTipoDoc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoDoc.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblTipoDoc.Location = New System.Drawing.Point(20, 9)
        Me.LblTipoDoc.Name = "LblTipoDoc"
        Me.LblTipoDoc.Size = New System.Drawing.Size(261, 19)
        Me.LblTipoDoc.TabIndex = 154
        Me.LblTipoDoc.Text = "Documentos de Compra Busqueda"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1058, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 15
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ComboTipoDoc1
        '
        Me.ComboTipoDoc1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboTipoDoc1.FormattingEnabled = True
        Me.ComboTipoDoc1.Location = New System.Drawing.Point(86, 152)
        Me.ComboTipoDoc1.Name = "ComboTipoDoc1"
        Me.ComboTipoDoc1.Size = New System.Drawing.Size(104, 21)
        Me.ComboTipoDoc1.TabIndex = 161
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 155)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 162
        Me.Label11.Text = "TipoDoc"
        '
        'chbSaldo
        '
        Me.chbSaldo.AutoSize = True
        Me.chbSaldo.Location = New System.Drawing.Point(86, 358)
        Me.chbSaldo.Name = "chbSaldo"
        Me.chbSaldo.Size = New System.Drawing.Size(90, 17)
        Me.chbSaldo.TabIndex = 163
        Me.chbSaldo.Text = "Incluye Saldo"
        Me.chbSaldo.UseVisualStyleBackColor = True
        '
        'btnExportarExcel
        '
        Me.btnExportarExcel.Location = New System.Drawing.Point(494, 49)
        Me.btnExportarExcel.Name = "btnExportarExcel"
        Me.btnExportarExcel.Size = New System.Drawing.Size(83, 23)
        Me.btnExportarExcel.TabIndex = 164
        Me.btnExportarExcel.Text = "Exportar"
        Me.btnExportarExcel.UseVisualStyleBackColor = True
        '
        'FormBCompraDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1108, 451)
        Me.Controls.Add(Me.btnExportarExcel)
        Me.Controls.Add(Me.chbSaldo)
        Me.Controls.Add(Me.ComboTipoDoc1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtDescripcion1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtNroDoc1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboObra1)
        Me.Controls.Add(Me.DTPHasta1)
        Me.Controls.Add(Me.DTPDesde1)
        Me.Controls.Add(Me.ComboEstadoAprobado1)
        Me.Controls.Add(Me.ComboEstadoDoc1)
        Me.Controls.Add(Me.ButtonSeleccionar1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.LblTipoDoc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonImprimir1)
        Me.Controls.Add(Me.ButtonNuevo1)
        Me.Controls.Add(Me.ButtonBuscar1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtNombre1)
        Me.Controls.Add(Me.TxtSolicita1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar1)
        Me.Controls.Add(Me.DGVBuscar1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormBCompraDoc"
        Me.Text = "Documentos de Compra"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DTPHasta1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboEstadoAprobado1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboEstadoDoc1 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSeleccionar1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir1 As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo1 As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSolicita1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar1 As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar1 As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboObra1 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNroDoc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LblTipoDoc As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ComboTipoDoc1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents IdCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipodoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Solicita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Suma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pagado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chbSaldo As System.Windows.Forms.CheckBox
    Friend WithEvents btnExportarExcel As System.Windows.Forms.Button
End Class
