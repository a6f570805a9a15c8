Partial Class FormEPersonasM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGVSucursales = New System.Windows.Forms.DataGridView()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Direccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comuna = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Provincia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Region = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Web = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telefono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telefono2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Celular = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVContactos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdContacto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Contacto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sucursal2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cargo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EMail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vigente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonProveedor = New System.Windows.Forms.Button()
        Me.ButtonEmpleado = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.CBBRegimenTributario = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCorreoCFDI = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.comboDocIdentidad = New System.Windows.Forms.ComboBox()
        Me.comboPais = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnayudaCFDI = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCFDI = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.CheckBContratista = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBCliente = New System.Windows.Forms.CheckBox()
        Me.TxtNombres = New System.Windows.Forms.TextBox()
        Me.CheckBEmpleado = New System.Windows.Forms.CheckBox()
        Me.CheckBProveedor = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.TxtApellido2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtWeb = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.TxtGiro = New System.Windows.Forms.TextBox()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblRazonSocial = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblRut = New System.Windows.Forms.Label()
        Me.TxtRazonSocial = New System.Windows.Forms.TextBox()
        Me.TxtApellido1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelCambiaPersona = New System.Windows.Forms.Panel()
        Me.TxtRutN1 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaPersonaN1 = New System.Windows.Forms.Button()
        Me.TxtNombreA1 = New System.Windows.Forms.TextBox()
        Me.TxtNombreN1 = New System.Windows.Forms.TextBox()
        Me.TxtIdPerN1 = New System.Windows.Forms.TextBox()
        Me.TxtIdPerA1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ButtonSalirCambiaUnidad = New System.Windows.Forms.Button()
        Me.ButtonGrabarCambioUnidad = New System.Windows.Forms.Button()
        Me.PanelDireccion = New System.Windows.Forms.Panel()
        Me.ButtonDirBorrar = New System.Windows.Forms.Button()
        Me.ButtonDirEditar = New System.Windows.Forms.Button()
        Me.ButtonDirNueva = New System.Windows.Forms.Button()
        Me.PanelContacto = New System.Windows.Forms.Panel()
        Me.ButtonConBorrar = New System.Windows.Forms.Button()
        Me.ButtonConEditar = New System.Windows.Forms.Button()
        Me.ButtonConNueva = New System.Windows.Forms.Button()
        Me.ButtonRubros = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonCambiaPersonas = New System.Windows.Forms.Button()
        Me.ButtonCliente = New System.Windows.Forms.Button()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonCreditoCliente = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.DGVSucursales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVContactos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        Me.PanelCambiaPersona.SuspendLayout()
        Me.PanelDireccion.SuspendLayout()
        Me.PanelContacto.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(691, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Personas Edición"
        '
        'DGVSucursales
        '
        Me.DGVSucursales.AllowUserToAddRows = False
        Me.DGVSucursales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVSucursales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DGVSucursales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSucursales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cliente, Me.Empresa, Me.IdPer, Me.Sucursal, Me.TipoSucursal, Me.Descripcion, Me.Direccion, Me.Comuna, Me.Provincia, Me.Region, Me.Web, Me.Telefono, Me.Telefono2, Me.Fax, Me.Celular, Me.Notas})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVSucursales.DefaultCellStyle = DataGridViewCellStyle22
        Me.DGVSucursales.Location = New System.Drawing.Point(12, 358)
        Me.DGVSucursales.Name = "DGVSucursales"
        Me.DGVSucursales.ReadOnly = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVSucursales.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DGVSucursales.RowHeadersWidth = 10
        Me.DGVSucursales.Size = New System.Drawing.Size(795, 158)
        Me.DGVSucursales.TabIndex = 100
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cliente.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        Me.Empresa.Visible = False
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'Sucursal
        '
        Me.Sucursal.DataPropertyName = "Sucursal"
        Me.Sucursal.HeaderText = "Sucursal"
        Me.Sucursal.Name = "Sucursal"
        Me.Sucursal.ReadOnly = True
        Me.Sucursal.Visible = False
        '
        'TipoSucursal
        '
        Me.TipoSucursal.DataPropertyName = "TipoSucursal"
        Me.TipoSucursal.HeaderText = "TipoSucursal"
        Me.TipoSucursal.Name = "TipoSucursal"
        Me.TipoSucursal.ReadOnly = True
        Me.TipoSucursal.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TipoSucursal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TipoSucursal.Width = 70
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Nombre Suc."
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Descripcion.Width = 150
        '
        'Direccion
        '
        Me.Direccion.DataPropertyName = "Direccion"
        Me.Direccion.HeaderText = "Direccion"
        Me.Direccion.Name = "Direccion"
        Me.Direccion.ReadOnly = True
        Me.Direccion.Width = 250
        '
        'Comuna
        '
        Me.Comuna.DataPropertyName = "Comuna"
        Me.Comuna.HeaderText = "Comuna"
        Me.Comuna.Name = "Comuna"
        Me.Comuna.ReadOnly = True
        Me.Comuna.Width = 70
        '
        'Provincia
        '
        Me.Provincia.DataPropertyName = "Provincia"
        Me.Provincia.HeaderText = "Provincia"
        Me.Provincia.Name = "Provincia"
        Me.Provincia.ReadOnly = True
        Me.Provincia.Width = 70
        '
        'Region
        '
        Me.Region.DataPropertyName = "Region"
        Me.Region.HeaderText = "Region"
        Me.Region.Name = "Region"
        Me.Region.ReadOnly = True
        Me.Region.Width = 140
        '
        'Web
        '
        Me.Web.DataPropertyName = "Web"
        Me.Web.HeaderText = "Web"
        Me.Web.Name = "Web"
        Me.Web.ReadOnly = True
        Me.Web.Width = 150
        '
        'Telefono
        '
        Me.Telefono.DataPropertyName = "Telefono"
        Me.Telefono.HeaderText = "Telefono"
        Me.Telefono.Name = "Telefono"
        Me.Telefono.ReadOnly = True
        Me.Telefono.Width = 70
        '
        'Telefono2
        '
        Me.Telefono2.DataPropertyName = "Telefono2"
        Me.Telefono2.HeaderText = "Telefono2"
        Me.Telefono2.Name = "Telefono2"
        Me.Telefono2.ReadOnly = True
        Me.Telefono2.Width = 70
        '
        'Fax
        '
        Me.Fax.DataPropertyName = "Fax"
        Me.Fax.HeaderText = "Fax"
        Me.Fax.Name = "Fax"
        Me.Fax.ReadOnly = True
        Me.Fax.Width = 70
        '
        'Celular
        '
        Me.Celular.DataPropertyName = "Celular"
        Me.Celular.HeaderText = "Celular"
        Me.Celular.Name = "Celular"
        Me.Celular.ReadOnly = True
        Me.Celular.Width = 70
        '
        'Notas
        '
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        Me.Notas.Width = 200
        '
        'DGVContactos
        '
        Me.DGVContactos.AllowUserToAddRows = False
        Me.DGVContactos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVContactos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.DGVContactos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVContactos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.IdContacto, Me.Contacto, Me.Sucursal2, Me.Descripcion2, Me.Cargo, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.EMail, Me.Vigente, Me.DataGridViewTextBoxColumn9})
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVContactos.DefaultCellStyle = DataGridViewCellStyle25
        Me.DGVContactos.Location = New System.Drawing.Point(15, 538)
        Me.DGVContactos.Name = "DGVContactos"
        Me.DGVContactos.ReadOnly = True
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVContactos.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.DGVContactos.RowHeadersWidth = 10
        Me.DGVContactos.Size = New System.Drawing.Size(795, 145)
        Me.DGVContactos.TabIndex = 250
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Cliente"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Empresa"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Empresa"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "IdPer"
        Me.DataGridViewTextBoxColumn3.HeaderText = "IdPer"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'IdContacto
        '
        Me.IdContacto.DataPropertyName = "IdContacto"
        Me.IdContacto.HeaderText = "IdContacto"
        Me.IdContacto.Name = "IdContacto"
        Me.IdContacto.ReadOnly = True
        Me.IdContacto.Visible = False
        '
        'Contacto
        '
        Me.Contacto.DataPropertyName = "Contacto"
        Me.Contacto.HeaderText = "Contacto"
        Me.Contacto.Name = "Contacto"
        Me.Contacto.ReadOnly = True
        Me.Contacto.Width = 150
        '
        'Sucursal2
        '
        Me.Sucursal2.DataPropertyName = "Sucursal"
        Me.Sucursal2.HeaderText = "Sucursal"
        Me.Sucursal2.Name = "Sucursal2"
        Me.Sucursal2.ReadOnly = True
        Me.Sucursal2.Visible = False
        '
        'Descripcion2
        '
        Me.Descripcion2.DataPropertyName = "Descripcion"
        Me.Descripcion2.HeaderText = "Nombre Suc."
        Me.Descripcion2.Name = "Descripcion2"
        Me.Descripcion2.ReadOnly = True
        '
        'Cargo
        '
        Me.Cargo.DataPropertyName = "Cargo"
        Me.Cargo.HeaderText = "Cargo"
        Me.Cargo.Name = "Cargo"
        Me.Cargo.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Telefono"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Telefono"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 70
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Telefono2"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Telefono2"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 70
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Fax"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Fax"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 70
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Celular"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Celular"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 70
        '
        'EMail
        '
        Me.EMail.DataPropertyName = "EMail"
        Me.EMail.HeaderText = "EMail"
        Me.EMail.Name = "EMail"
        Me.EMail.ReadOnly = True
        Me.EMail.Width = 150
        '
        'Vigente
        '
        Me.Vigente.DataPropertyName = "Vigente"
        Me.Vigente.HeaderText = "Vigente"
        Me.Vigente.Name = "Vigente"
        Me.Vigente.ReadOnly = True
        Me.Vigente.Width = 35
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Notas"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Notas"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 200
        '
        'ButtonProveedor
        '
        Me.ButtonProveedor.Location = New System.Drawing.Point(10, 305)
        Me.ButtonProveedor.Name = "ButtonProveedor"
        Me.ButtonProveedor.Size = New System.Drawing.Size(138, 26)
        Me.ButtonProveedor.TabIndex = 32
        Me.ButtonProveedor.Text = "Datos Proveedor"
        Me.ButtonProveedor.UseVisualStyleBackColor = True
        '
        'ButtonEmpleado
        '
        Me.ButtonEmpleado.Location = New System.Drawing.Point(167, 305)
        Me.ButtonEmpleado.Name = "ButtonEmpleado"
        Me.ButtonEmpleado.Size = New System.Drawing.Size(138, 26)
        Me.ButtonEmpleado.TabIndex = 34
        Me.ButtonEmpleado.Text = "Datos Empleado"
        Me.ButtonEmpleado.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 522)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Contactos"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 342)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Direcciones"
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(712, 42)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(69, 20)
        Me.ButtonEditar.TabIndex = 26
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(26, 42)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 2
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(93, 42)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 30
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 42
        Me.LblAccion.Text = "Accion"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.CBBRegimenTributario)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.txtCorreoCFDI)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.comboDocIdentidad)
        Me.PanelCabeza.Controls.Add(Me.comboPais)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.btnayudaCFDI)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.txtCFDI)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.CheckBContratista)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.CheckBCliente)
        Me.PanelCabeza.Controls.Add(Me.TxtNombres)
        Me.PanelCabeza.Controls.Add(Me.CheckBEmpleado)
        Me.PanelCabeza.Controls.Add(Me.CheckBProveedor)
        Me.PanelCabeza.Controls.Add(Me.Label20)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtApellido2)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.TxtWeb)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.ComboVigente)
        Me.PanelCabeza.Controls.Add(Me.TxtGiro)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.lblRazonSocial)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.lblRut)
        Me.PanelCabeza.Controls.Add(Me.TxtRazonSocial)
        Me.PanelCabeza.Controls.Add(Me.TxtApellido1)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Location = New System.Drawing.Point(10, 74)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(892, 221)
        Me.PanelCabeza.TabIndex = 43
        '
        'CBBRegimenTributario
        '
        Me.CBBRegimenTributario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBBRegimenTributario.FormattingEnabled = True
        Me.CBBRegimenTributario.Location = New System.Drawing.Point(102, 188)
        Me.CBBRegimenTributario.Name = "CBBRegimenTributario"
        Me.CBBRegimenTributario.Size = New System.Drawing.Size(187, 21)
        Me.CBBRegimenTributario.TabIndex = 425
        Me.CBBRegimenTributario.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 424
        Me.Label11.Text = "Doc Identidad"
        '
        'txtCorreoCFDI
        '
        Me.txtCorreoCFDI.Location = New System.Drawing.Point(462, 189)
        Me.txtCorreoCFDI.Name = "txtCorreoCFDI"
        Me.txtCorreoCFDI.Size = New System.Drawing.Size(330, 20)
        Me.txtCorreoCFDI.TabIndex = 423
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(391, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 422
        Me.Label6.Text = "Correo CFDI"
        '
        'comboDocIdentidad
        '
        Me.comboDocIdentidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDocIdentidad.FormattingEnabled = True
        Me.comboDocIdentidad.Location = New System.Drawing.Point(103, 65)
        Me.comboDocIdentidad.Name = "comboDocIdentidad"
        Me.comboDocIdentidad.Size = New System.Drawing.Size(232, 21)
        Me.comboDocIdentidad.TabIndex = 421
        '
        'comboPais
        '
        Me.comboPais.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPais.FormattingEnabled = True
        Me.comboPais.Location = New System.Drawing.Point(103, 38)
        Me.comboPais.Name = "comboPais"
        Me.comboPais.Size = New System.Drawing.Size(186, 21)
        Me.comboPais.TabIndex = 419
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(4, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 418
        Me.Label10.Text = "Pais"
        '
        'btnayudaCFDI
        '
        Me.btnayudaCFDI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnayudaCFDI.Location = New System.Drawing.Point(363, 189)
        Me.btnayudaCFDI.Name = "btnayudaCFDI"
        Me.btnayudaCFDI.Size = New System.Drawing.Size(18, 20)
        Me.btnayudaCFDI.TabIndex = 417
        Me.btnayudaCFDI.Text = "?"
        Me.btnayudaCFDI.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(4, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 414
        Me.Label4.Text = "Uso CFDI"
        '
        'txtCFDI
        '
        Me.txtCFDI.Location = New System.Drawing.Point(102, 189)
        Me.txtCFDI.Name = "txtCFDI"
        Me.txtCFDI.ReadOnly = True
        Me.txtCFDI.Size = New System.Drawing.Size(255, 20)
        Me.txtCFDI.TabIndex = 412
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(486, 116)
        Me.TxtNombre.MaxLength = 50
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(276, 20)
        Me.TxtNombre.TabIndex = 16
        '
        'CheckBContratista
        '
        Me.CheckBContratista.AutoSize = True
        Me.CheckBContratista.Location = New System.Drawing.Point(260, 13)
        Me.CheckBContratista.Name = "CheckBContratista"
        Me.CheckBContratista.Size = New System.Drawing.Size(76, 17)
        Me.CheckBContratista.TabIndex = 10
        Me.CheckBContratista.Text = "Contratista"
        Me.CheckBContratista.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(391, 118)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "Nombre Fantasía"
        '
        'CheckBCliente
        '
        Me.CheckBCliente.AutoSize = True
        Me.CheckBCliente.Location = New System.Drawing.Point(196, 13)
        Me.CheckBCliente.Name = "CheckBCliente"
        Me.CheckBCliente.Size = New System.Drawing.Size(58, 17)
        Me.CheckBCliente.TabIndex = 8
        Me.CheckBCliente.Text = "Cliente"
        Me.CheckBCliente.UseVisualStyleBackColor = True
        '
        'TxtNombres
        '
        Me.TxtNombres.Location = New System.Drawing.Point(631, 116)
        Me.TxtNombres.MaxLength = 20
        Me.TxtNombres.Name = "TxtNombres"
        Me.TxtNombres.Size = New System.Drawing.Size(177, 20)
        Me.TxtNombres.TabIndex = 21
        '
        'CheckBEmpleado
        '
        Me.CheckBEmpleado.AutoSize = True
        Me.CheckBEmpleado.Location = New System.Drawing.Point(107, 13)
        Me.CheckBEmpleado.Name = "CheckBEmpleado"
        Me.CheckBEmpleado.Size = New System.Drawing.Size(73, 17)
        Me.CheckBEmpleado.TabIndex = 6
        Me.CheckBEmpleado.Text = "Empleado"
        Me.CheckBEmpleado.UseVisualStyleBackColor = True
        '
        'CheckBProveedor
        '
        Me.CheckBProveedor.AutoSize = True
        Me.CheckBProveedor.Location = New System.Drawing.Point(18, 13)
        Me.CheckBProveedor.Name = "CheckBProveedor"
        Me.CheckBProveedor.Size = New System.Drawing.Size(75, 17)
        Me.CheckBProveedor.TabIndex = 4
        Me.CheckBProveedor.Text = "Proveedor"
        Me.CheckBProveedor.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(565, 120)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 13)
        Me.Label20.TabIndex = 57
        Me.Label20.Text = "Nombres"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(102, 141)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(283, 20)
        Me.TxtDescripcion.TabIndex = 23
        '
        'TxtApellido2
        '
        Me.TxtApellido2.Location = New System.Drawing.Point(389, 116)
        Me.TxtApellido2.MaxLength = 50
        Me.TxtApellido2.Name = "TxtApellido2"
        Me.TxtApellido2.Size = New System.Drawing.Size(170, 20)
        Me.TxtApellido2.TabIndex = 20
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 144)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "Descripcion"
        '
        'TxtWeb
        '
        Me.TxtWeb.Location = New System.Drawing.Point(542, 116)
        Me.TxtWeb.MaxLength = 50
        Me.TxtWeb.Name = "TxtWeb"
        Me.TxtWeb.Size = New System.Drawing.Size(209, 20)
        Me.TxtWeb.TabIndex = 22
        Me.TxtWeb.Visible = False
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(615, 10)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(49, 20)
        Me.TxtIdPer.TabIndex = 50
        Me.TxtIdPer.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(577, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "IdPer"
        Me.Label14.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(304, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Apellido Materno"
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(753, 9)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(44, 21)
        Me.ComboVigente.TabIndex = 25
        '
        'TxtGiro
        '
        Me.TxtGiro.Location = New System.Drawing.Point(486, 141)
        Me.TxtGiro.MaxLength = 50
        Me.TxtGiro.Name = "TxtGiro"
        Me.TxtGiro.Size = New System.Drawing.Size(276, 20)
        Me.TxtGiro.TabIndex = 24
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(102, 92)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(126, 20)
        Me.TxtRut.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(454, 146)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Giro"
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.AutoSize = True
        Me.lblRazonSocial.Location = New System.Drawing.Point(4, 119)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(77, 13)
        Me.lblRazonSocial.TabIndex = 35
        Me.lblRazonSocial.Text = "lblRazonSocial"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(697, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Habilitado"
        '
        'lblRut
        '
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(4, 95)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(34, 13)
        Me.lblRut.TabIndex = 31
        Me.lblRut.Text = "lblRut"
        '
        'TxtRazonSocial
        '
        Me.TxtRazonSocial.Location = New System.Drawing.Point(102, 115)
        Me.TxtRazonSocial.MaxLength = 100
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Size = New System.Drawing.Size(283, 20)
        Me.TxtRazonSocial.TabIndex = 14
        '
        'TxtApellido1
        '
        Me.TxtApellido1.Location = New System.Drawing.Point(102, 115)
        Me.TxtApellido1.MaxLength = 50
        Me.TxtApellido1.Name = "TxtApellido1"
        Me.TxtApellido1.Size = New System.Drawing.Size(190, 20)
        Me.TxtApellido1.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Apellido Paterno"
        '
        'PanelCambiaPersona
        '
        Me.PanelCambiaPersona.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanelCambiaPersona.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCambiaPersona.Controls.Add(Me.TxtRutN1)
        Me.PanelCambiaPersona.Controls.Add(Me.ButtonAyudaPersonaN1)
        Me.PanelCambiaPersona.Controls.Add(Me.TxtNombreA1)
        Me.PanelCambiaPersona.Controls.Add(Me.TxtNombreN1)
        Me.PanelCambiaPersona.Controls.Add(Me.TxtIdPerN1)
        Me.PanelCambiaPersona.Controls.Add(Me.TxtIdPerA1)
        Me.PanelCambiaPersona.Controls.Add(Me.Label17)
        Me.PanelCambiaPersona.Controls.Add(Me.Label18)
        Me.PanelCambiaPersona.Controls.Add(Me.Label19)
        Me.PanelCambiaPersona.Controls.Add(Me.ButtonSalirCambiaUnidad)
        Me.PanelCambiaPersona.Controls.Add(Me.ButtonGrabarCambioUnidad)
        Me.PanelCambiaPersona.Location = New System.Drawing.Point(163, 364)
        Me.PanelCambiaPersona.Name = "PanelCambiaPersona"
        Me.PanelCambiaPersona.Size = New System.Drawing.Size(667, 150)
        Me.PanelCambiaPersona.TabIndex = 408
        '
        'TxtRutN1
        '
        Me.TxtRutN1.Location = New System.Drawing.Point(533, 97)
        Me.TxtRutN1.MaxLength = 10
        Me.TxtRutN1.Multiline = True
        Me.TxtRutN1.Name = "TxtRutN1"
        Me.TxtRutN1.ReadOnly = True
        Me.TxtRutN1.Size = New System.Drawing.Size(95, 20)
        Me.TxtRutN1.TabIndex = 354
        Me.TxtRutN1.Visible = False
        '
        'ButtonAyudaPersonaN1
        '
        Me.ButtonAyudaPersonaN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersonaN1.Location = New System.Drawing.Point(184, 97)
        Me.ButtonAyudaPersonaN1.Name = "ButtonAyudaPersonaN1"
        Me.ButtonAyudaPersonaN1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersonaN1.TabIndex = 352
        Me.ButtonAyudaPersonaN1.Text = "?"
        Me.ButtonAyudaPersonaN1.UseVisualStyleBackColor = True
        '
        'TxtNombreA1
        '
        Me.TxtNombreA1.Location = New System.Drawing.Point(208, 61)
        Me.TxtNombreA1.MaxLength = 10
        Me.TxtNombreA1.Multiline = True
        Me.TxtNombreA1.Name = "TxtNombreA1"
        Me.TxtNombreA1.ReadOnly = True
        Me.TxtNombreA1.Size = New System.Drawing.Size(319, 20)
        Me.TxtNombreA1.TabIndex = 351
        '
        'TxtNombreN1
        '
        Me.TxtNombreN1.Location = New System.Drawing.Point(208, 97)
        Me.TxtNombreN1.MaxLength = 10
        Me.TxtNombreN1.Multiline = True
        Me.TxtNombreN1.Name = "TxtNombreN1"
        Me.TxtNombreN1.ReadOnly = True
        Me.TxtNombreN1.Size = New System.Drawing.Size(319, 20)
        Me.TxtNombreN1.TabIndex = 350
        '
        'TxtIdPerN1
        '
        Me.TxtIdPerN1.Location = New System.Drawing.Point(116, 97)
        Me.TxtIdPerN1.MaxLength = 10
        Me.TxtIdPerN1.Multiline = True
        Me.TxtIdPerN1.Name = "TxtIdPerN1"
        Me.TxtIdPerN1.ReadOnly = True
        Me.TxtIdPerN1.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdPerN1.TabIndex = 349
        Me.TxtIdPerN1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPerA1
        '
        Me.TxtIdPerA1.Location = New System.Drawing.Point(116, 61)
        Me.TxtIdPerA1.MaxLength = 10
        Me.TxtIdPerA1.Multiline = True
        Me.TxtIdPerA1.Name = "TxtIdPerA1"
        Me.TxtIdPerA1.ReadOnly = True
        Me.TxtIdPerA1.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdPerA1.TabIndex = 348
        Me.TxtIdPerA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(30, 100)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 13)
        Me.Label17.TabIndex = 347
        Me.Label17.Text = "Persona Nueva"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(30, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(79, 13)
        Me.Label18.TabIndex = 346
        Me.Label18.Text = "Persona Actual"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(137, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(390, 13)
        Me.Label19.TabIndex = 345
        Me.Label19.Text = "Cambia las Persona de Actual a Nueva en todo el sistema para la actual empresa"
        '
        'ButtonSalirCambiaUnidad
        '
        Me.ButtonSalirCambiaUnidad.BackColor = System.Drawing.Color.Tomato
        Me.ButtonSalirCambiaUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSalirCambiaUnidad.Location = New System.Drawing.Point(629, 5)
        Me.ButtonSalirCambiaUnidad.Name = "ButtonSalirCambiaUnidad"
        Me.ButtonSalirCambiaUnidad.Size = New System.Drawing.Size(29, 23)
        Me.ButtonSalirCambiaUnidad.TabIndex = 344
        Me.ButtonSalirCambiaUnidad.Text = "X"
        Me.ButtonSalirCambiaUnidad.UseVisualStyleBackColor = False
        '
        'ButtonGrabarCambioUnidad
        '
        Me.ButtonGrabarCambioUnidad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabarCambioUnidad.Location = New System.Drawing.Point(568, 52)
        Me.ButtonGrabarCambioUnidad.Name = "ButtonGrabarCambioUnidad"
        Me.ButtonGrabarCambioUnidad.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabarCambioUnidad.TabIndex = 343
        Me.ButtonGrabarCambioUnidad.Text = "Grabar"
        Me.ButtonGrabarCambioUnidad.UseVisualStyleBackColor = True
        '
        'PanelDireccion
        '
        Me.PanelDireccion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDireccion.Controls.Add(Me.ButtonDirBorrar)
        Me.PanelDireccion.Controls.Add(Me.ButtonDirEditar)
        Me.PanelDireccion.Controls.Add(Me.ButtonDirNueva)
        Me.PanelDireccion.Location = New System.Drawing.Point(812, 358)
        Me.PanelDireccion.Name = "PanelDireccion"
        Me.PanelDireccion.Size = New System.Drawing.Size(90, 158)
        Me.PanelDireccion.TabIndex = 47
        '
        'ButtonDirBorrar
        '
        Me.ButtonDirBorrar.Location = New System.Drawing.Point(6, 78)
        Me.ButtonDirBorrar.Name = "ButtonDirBorrar"
        Me.ButtonDirBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDirBorrar.TabIndex = 14
        Me.ButtonDirBorrar.Text = "Eliminar"
        Me.ButtonDirBorrar.UseVisualStyleBackColor = True
        '
        'ButtonDirEditar
        '
        Me.ButtonDirEditar.Location = New System.Drawing.Point(6, 52)
        Me.ButtonDirEditar.Name = "ButtonDirEditar"
        Me.ButtonDirEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDirEditar.TabIndex = 13
        Me.ButtonDirEditar.Text = "Editar"
        Me.ButtonDirEditar.UseVisualStyleBackColor = True
        '
        'ButtonDirNueva
        '
        Me.ButtonDirNueva.Location = New System.Drawing.Point(6, 26)
        Me.ButtonDirNueva.Name = "ButtonDirNueva"
        Me.ButtonDirNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDirNueva.TabIndex = 12
        Me.ButtonDirNueva.Text = "Nuevo"
        Me.ButtonDirNueva.UseVisualStyleBackColor = True
        '
        'PanelContacto
        '
        Me.PanelContacto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContacto.Controls.Add(Me.ButtonConBorrar)
        Me.PanelContacto.Controls.Add(Me.ButtonConEditar)
        Me.PanelContacto.Controls.Add(Me.ButtonConNueva)
        Me.PanelContacto.Location = New System.Drawing.Point(816, 538)
        Me.PanelContacto.Name = "PanelContacto"
        Me.PanelContacto.Size = New System.Drawing.Size(87, 145)
        Me.PanelContacto.TabIndex = 50
        '
        'ButtonConBorrar
        '
        Me.ButtonConBorrar.Location = New System.Drawing.Point(6, 78)
        Me.ButtonConBorrar.Name = "ButtonConBorrar"
        Me.ButtonConBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonConBorrar.TabIndex = 18
        Me.ButtonConBorrar.Text = "Eliminar"
        Me.ButtonConBorrar.UseVisualStyleBackColor = True
        '
        'ButtonConEditar
        '
        Me.ButtonConEditar.Location = New System.Drawing.Point(6, 52)
        Me.ButtonConEditar.Name = "ButtonConEditar"
        Me.ButtonConEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonConEditar.TabIndex = 17
        Me.ButtonConEditar.Text = "Editar"
        Me.ButtonConEditar.UseVisualStyleBackColor = True
        '
        'ButtonConNueva
        '
        Me.ButtonConNueva.Location = New System.Drawing.Point(6, 26)
        Me.ButtonConNueva.Name = "ButtonConNueva"
        Me.ButtonConNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonConNueva.TabIndex = 16
        Me.ButtonConNueva.Text = "Nuevo"
        Me.ButtonConNueva.UseVisualStyleBackColor = True
        '
        'ButtonRubros
        '
        Me.ButtonRubros.Location = New System.Drawing.Point(643, 305)
        Me.ButtonRubros.Name = "ButtonRubros"
        Me.ButtonRubros.Size = New System.Drawing.Size(138, 26)
        Me.ButtonRubros.TabIndex = 36
        Me.ButtonRubros.Text = "Rubros"
        Me.ButtonRubros.UseVisualStyleBackColor = True
        Me.ButtonRubros.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(868, 4)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonCambiaPersonas
        '
        Me.ButtonCambiaPersonas.Location = New System.Drawing.Point(369, 42)
        Me.ButtonCambiaPersonas.Name = "ButtonCambiaPersonas"
        Me.ButtonCambiaPersonas.Size = New System.Drawing.Size(98, 20)
        Me.ButtonCambiaPersonas.TabIndex = 406
        Me.ButtonCambiaPersonas.Text = "Cambia Persona"
        Me.ButtonCambiaPersonas.UseVisualStyleBackColor = True
        '
        'ButtonCliente
        '
        Me.ButtonCliente.Location = New System.Drawing.Point(461, 305)
        Me.ButtonCliente.Name = "ButtonCliente"
        Me.ButtonCliente.Size = New System.Drawing.Size(138, 26)
        Me.ButtonCliente.TabIndex = 30
        Me.ButtonCliente.Text = "Datos Cliente Inmobiliario"
        Me.ButtonCliente.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(167, 42)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 28
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonCreditoCliente
        '
        Me.ButtonCreditoCliente.Location = New System.Drawing.Point(312, 305)
        Me.ButtonCreditoCliente.Name = "ButtonCreditoCliente"
        Me.ButtonCreditoCliente.Size = New System.Drawing.Size(138, 26)
        Me.ButtonCreditoCliente.TabIndex = 409
        Me.ButtonCreditoCliente.Text = "Crédito Cliente"
        Me.ButtonCreditoCliente.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-25, 689)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(966, 66)
        Me.PictureBox4.TabIndex = 35
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(800, 38)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 24
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 35)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(917, 34)
        Me.PictureBox3.TabIndex = 34
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(917, 59)
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Silver
        Me.PictureBox1.Location = New System.Drawing.Point(-2, 299)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(917, 37)
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'FormEPersonasM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(908, 712)
        Me.Controls.Add(Me.ButtonCreditoCliente)
        Me.Controls.Add(Me.PanelCambiaPersona)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonCliente)
        Me.Controls.Add(Me.ButtonCambiaPersonas)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonRubros)
        Me.Controls.Add(Me.ButtonEmpleado)
        Me.Controls.Add(Me.ButtonProveedor)
        Me.Controls.Add(Me.PanelContacto)
        Me.Controls.Add(Me.PanelDireccion)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.DGVContactos)
        Me.Controls.Add(Me.DGVSucursales)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEPersonasM"
        Me.Text = "Personas"
        CType(Me.DGVSucursales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVContactos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.PanelCambiaPersona.ResumeLayout(False)
        Me.PanelCambiaPersona.PerformLayout()
        Me.PanelDireccion.ResumeLayout(False)
        Me.PanelContacto.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
