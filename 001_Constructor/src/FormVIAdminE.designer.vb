Partial Class FormVIAdminE
    Inherits System.Windows.Forms.Form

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
        Me.PanelEstados = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtCodProy = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtNroAdmin = New System.Windows.Forms.TextBox
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonDuplicar = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ButtonAyudaVendedor = New System.Windows.Forms.Button
        Me.txtIdVendedor = New System.Windows.Forms.TextBox
        Me.txtVendedor = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtDescripcion = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.ButtonAyudaSuc = New System.Windows.Forms.Button
        Me.TxtTipoSucursal = New System.Windows.Forms.TextBox
        Me.ButtonAyudaProy = New System.Windows.Forms.Button
        Me.TxtNombreContacto = New System.Windows.Forms.TextBox
        Me.ButtonModifCliente = New System.Windows.Forms.Button
        Me.ButtonAyudaAtencion = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtIdContacto = New System.Windows.Forms.TextBox
        Me.TxtCelular = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtTelefono2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtTelefono = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtProvincia = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtComuna = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtDireccion = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtIdSucursal = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonDesistimiento = New System.Windows.Forms.Button
        Me.ButtonAnular = New System.Windows.Forms.Button
        Me.ButtonDocum = New System.Windows.Forms.Button
        Me.ButtonFinancia = New System.Windows.Forms.Button
        Me.ButtonSeguim = New System.Windows.Forms.Button
        Me.ButtonEscritura = New System.Windows.Forms.Button
        Me.ButtonPromesa = New System.Windows.Forms.Button
        Me.ButtonReserva = New System.Windows.Forms.Button
        Me.ButtonProdBorrar = New System.Windows.Forms.Button
        Me.ButtonProdEditar = New System.Windows.Forms.Button
        Me.ButtonProdNueva = New System.Windows.Forms.Button
        Me.PanelProductos = New System.Windows.Forms.Panel
        Me.ButtonImportar = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.txtMontoPie = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtMontoReserva = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtGlosaPie = New System.Windows.Forms.TextBox
        Me.txtGlosaReserva = New System.Windows.Forms.TextBox
        Me.TxtIdReservaB = New System.Windows.Forms.TextBox
        Me.TabAdmin = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DGVProductos = New System.Windows.Forms.DataGridView
        Me.IdAdminDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodProd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreProd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UniProd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MtTerreno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MtConstruido = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descuento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.desc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.DGVDatosAd = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreProd2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ubicacion2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorExento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Val1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Val2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Totales = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Glosa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TxtIdDocumento = New System.Windows.Forms.TextBox
        Me.PanelEstados.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelProductos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabAdmin.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGVProductos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DGVDatosAd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEstados
        '
        Me.PanelEstados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelEstados.Controls.Add(Me.Label18)
        Me.PanelEstados.Controls.Add(Me.TxtCodProy)
        Me.PanelEstados.Controls.Add(Me.Label5)
        Me.PanelEstados.Controls.Add(Me.TxtNroAdmin)
        Me.PanelEstados.Controls.Add(Me.TxtIdAdmin)
        Me.PanelEstados.Location = New System.Drawing.Point(897, 99)
        Me.PanelEstados.Name = "PanelEstados"
        Me.PanelEstados.Size = New System.Drawing.Size(199, 81)
        Me.PanelEstados.TabIndex = 632
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 13)
        Me.Label18.TabIndex = 713
        Me.Label18.Text = "Proyecto"
        '
        'TxtCodProy
        '
        Me.TxtCodProy.Location = New System.Drawing.Point(96, 6)
        Me.TxtCodProy.Name = "TxtCodProy"
        Me.TxtCodProy.ReadOnly = True
        Me.TxtCodProy.Size = New System.Drawing.Size(96, 20)
        Me.TxtCodProy.TabIndex = 608
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 714
        Me.Label5.Text = "NºAdmin.Cliente"
        '
        'TxtNroAdmin
        '
        Me.TxtNroAdmin.Location = New System.Drawing.Point(96, 35)
        Me.TxtNroAdmin.Name = "TxtNroAdmin"
        Me.TxtNroAdmin.ReadOnly = True
        Me.TxtNroAdmin.Size = New System.Drawing.Size(96, 20)
        Me.TxtNroAdmin.TabIndex = 607
        Me.TxtNroAdmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Location = New System.Drawing.Point(96, 55)
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.ReadOnly = True
        Me.TxtIdAdmin.Size = New System.Drawing.Size(28, 20)
        Me.TxtIdAdmin.TabIndex = 635
        Me.TxtIdAdmin.Visible = False
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(226, 61)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 629
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1065, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 621
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(156, 61)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 620
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        Me.ButtonDuplicar.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(12, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 618
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(86, 61)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 612
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(16, 61)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 610
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(855, 63)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 16
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(997, 63)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 17
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(865, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 23)
        Me.Label1.TabIndex = 613
        Me.Label1.Text = "Datos Cliente Edición"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaVendedor)
        Me.PanelCabeza.Controls.Add(Me.txtIdVendedor)
        Me.PanelCabeza.Controls.Add(Me.txtVendedor)
        Me.PanelCabeza.Controls.Add(Me.Label13)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.txtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.txtEmail)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaSuc)
        Me.PanelCabeza.Controls.Add(Me.TxtTipoSucursal)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaProy)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreContacto)
        Me.PanelCabeza.Controls.Add(Me.ButtonModifCliente)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaAtencion)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtIdContacto)
        Me.PanelCabeza.Controls.Add(Me.TxtCelular)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtTelefono2)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.TxtTelefono)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.TxtProvincia)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.TxtComuna)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.TxtDireccion)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.txtIdSucursal)
        Me.PanelCabeza.Location = New System.Drawing.Point(16, 100)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(879, 186)
        Me.PanelCabeza.TabIndex = 619
        '
        'ButtonAyudaVendedor
        '
        Me.ButtonAyudaVendedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaVendedor.Location = New System.Drawing.Point(798, 159)
        Me.ButtonAyudaVendedor.Name = "ButtonAyudaVendedor"
        Me.ButtonAyudaVendedor.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaVendedor.TabIndex = 16
        Me.ButtonAyudaVendedor.Text = "?"
        Me.ButtonAyudaVendedor.UseVisualStyleBackColor = True
        '
        'txtIdVendedor
        '
        Me.txtIdVendedor.Location = New System.Drawing.Point(339, 159)
        Me.txtIdVendedor.Name = "txtIdVendedor"
        Me.txtIdVendedor.ReadOnly = True
        Me.txtIdVendedor.Size = New System.Drawing.Size(45, 20)
        Me.txtIdVendedor.TabIndex = 729
        Me.txtIdVendedor.Visible = False
        '
        'txtVendedor
        '
        Me.txtVendedor.Location = New System.Drawing.Point(472, 159)
        Me.txtVendedor.MaxLength = 100
        Me.txtVendedor.Name = "txtVendedor"
        Me.txtVendedor.Size = New System.Drawing.Size(320, 20)
        Me.txtVendedor.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(394, 163)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 727
        Me.Label13.Text = "Vendedor"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(394, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 726
        Me.Label6.Text = "Notas"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(394, 113)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(76, 13)
        Me.Label22.TabIndex = 708
        Me.Label22.Text = "Tipo Direccion"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 162)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 707
        Me.Label21.Text = "EMail"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(472, 135)
        Me.txtDescripcion.MaxLength = 100
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(320, 20)
        Me.txtDescripcion.TabIndex = 14
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(64, 158)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(257, 20)
        Me.txtEmail.TabIndex = 720
        '
        'ButtonAyudaSuc
        '
        Me.ButtonAyudaSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaSuc.Location = New System.Drawing.Point(798, 31)
        Me.ButtonAyudaSuc.Name = "ButtonAyudaSuc"
        Me.ButtonAyudaSuc.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaSuc.TabIndex = 10
        Me.ButtonAyudaSuc.Text = "?"
        Me.ButtonAyudaSuc.UseVisualStyleBackColor = True
        '
        'TxtTipoSucursal
        '
        Me.TxtTipoSucursal.Location = New System.Drawing.Point(472, 110)
        Me.TxtTipoSucursal.Name = "TxtTipoSucursal"
        Me.TxtTipoSucursal.ReadOnly = True
        Me.TxtTipoSucursal.Size = New System.Drawing.Size(211, 20)
        Me.TxtTipoSucursal.TabIndex = 722
        '
        'ButtonAyudaProy
        '
        Me.ButtonAyudaProy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaProy.Location = New System.Drawing.Point(327, 7)
        Me.ButtonAyudaProy.Name = "ButtonAyudaProy"
        Me.ButtonAyudaProy.Size = New System.Drawing.Size(29, 19)
        Me.ButtonAyudaProy.TabIndex = 610
        Me.ButtonAyudaProy.Text = "?"
        Me.ButtonAyudaProy.UseVisualStyleBackColor = True
        Me.ButtonAyudaProy.Visible = False
        '
        'TxtNombreContacto
        '
        Me.TxtNombreContacto.Location = New System.Drawing.Point(64, 84)
        Me.TxtNombreContacto.Name = "TxtNombreContacto"
        Me.TxtNombreContacto.ReadOnly = True
        Me.TxtNombreContacto.Size = New System.Drawing.Size(281, 20)
        Me.TxtNombreContacto.TabIndex = 716
        '
        'ButtonModifCliente
        '
        Me.ButtonModifCliente.Location = New System.Drawing.Point(702, 62)
        Me.ButtonModifCliente.Name = "ButtonModifCliente"
        Me.ButtonModifCliente.Size = New System.Drawing.Size(103, 38)
        Me.ButtonModifCliente.TabIndex = 12
        Me.ButtonModifCliente.Text = "Modificar datos Cliente"
        Me.ButtonModifCliente.UseVisualStyleBackColor = True
        '
        'ButtonAyudaAtencion
        '
        Me.ButtonAyudaAtencion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAtencion.Location = New System.Drawing.Point(351, 84)
        Me.ButtonAyudaAtencion.Name = "ButtonAyudaAtencion"
        Me.ButtonAyudaAtencion.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAtencion.TabIndex = 8
        Me.ButtonAyudaAtencion.Text = "?"
        Me.ButtonAyudaAtencion.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 86)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 702
        Me.Label17.Text = "Atencion"
        '
        'TxtIdContacto
        '
        Me.TxtIdContacto.Location = New System.Drawing.Point(236, 6)
        Me.TxtIdContacto.Name = "TxtIdContacto"
        Me.TxtIdContacto.ReadOnly = True
        Me.TxtIdContacto.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdContacto.TabIndex = 602
        Me.TxtIdContacto.Visible = False
        '
        'TxtCelular
        '
        Me.TxtCelular.Location = New System.Drawing.Point(64, 133)
        Me.TxtCelular.MaxLength = 15
        Me.TxtCelular.Name = "TxtCelular"
        Me.TxtCelular.ReadOnly = True
        Me.TxtCelular.Size = New System.Drawing.Size(183, 20)
        Me.TxtCelular.TabIndex = 718
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 138)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 705
        Me.Label14.Text = "Celular"
        '
        'TxtTelefono2
        '
        Me.TxtTelefono2.Location = New System.Drawing.Point(248, 110)
        Me.TxtTelefono2.MaxLength = 15
        Me.TxtTelefono2.Name = "TxtTelefono2"
        Me.TxtTelefono2.ReadOnly = True
        Me.TxtTelefono2.Size = New System.Drawing.Size(118, 20)
        Me.TxtTelefono2.TabIndex = 719
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(182, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 706
        Me.Label11.Text = "Telefono 2"
        '
        'TxtTelefono
        '
        Me.TxtTelefono.Location = New System.Drawing.Point(64, 108)
        Me.TxtTelefono.MaxLength = 15
        Me.TxtTelefono.Name = "TxtTelefono"
        Me.TxtTelefono.ReadOnly = True
        Me.TxtTelefono.Size = New System.Drawing.Size(109, 20)
        Me.TxtTelefono.TabIndex = 717
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 13)
        Me.Label12.TabIndex = 703
        Me.Label12.Text = "Telefono 1"
        '
        'TxtProvincia
        '
        Me.TxtProvincia.Location = New System.Drawing.Point(472, 84)
        Me.TxtProvincia.MaxLength = 20
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.ReadOnly = True
        Me.TxtProvincia.Size = New System.Drawing.Size(211, 20)
        Me.TxtProvincia.TabIndex = 725
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(394, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 711
        Me.Label10.Text = "Provincia"
        '
        'TxtComuna
        '
        Me.TxtComuna.Location = New System.Drawing.Point(472, 58)
        Me.TxtComuna.MaxLength = 20
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.ReadOnly = True
        Me.TxtComuna.Size = New System.Drawing.Size(211, 20)
        Me.TxtComuna.TabIndex = 724
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(394, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 710
        Me.Label8.Text = "Comuna"
        '
        'TxtDireccion
        '
        Me.TxtDireccion.Location = New System.Drawing.Point(472, 31)
        Me.TxtDireccion.MaxLength = 50
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.ReadOnly = True
        Me.TxtDireccion.Size = New System.Drawing.Size(320, 20)
        Me.TxtDireccion.TabIndex = 723
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(394, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 709
        Me.Label4.Text = "Direccion"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(64, 58)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombre.TabIndex = 715
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 701
        Me.Label3.Text = "Nombre"
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(229, 32)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 6
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(64, 33)
        Me.TxtRut.MaxLength = 15
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(163, 20)
        Me.TxtRut.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 700
        Me.Label2.Text = "Rut"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(264, 6)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer.TabIndex = 600
        Me.TxtIdPer.Visible = False
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(65, 9)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(121, 20)
        Me.DTPFEmision.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 600
        Me.Label15.Text = "F.Emision"
        '
        'txtIdSucursal
        '
        Me.txtIdSucursal.Location = New System.Drawing.Point(213, 7)
        Me.txtIdSucursal.Name = "txtIdSucursal"
        Me.txtIdSucursal.ReadOnly = True
        Me.txtIdSucursal.Size = New System.Drawing.Size(45, 20)
        Me.txtIdSucursal.TabIndex = 614
        Me.txtIdSucursal.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonDesistimiento)
        Me.Panel1.Controls.Add(Me.ButtonAnular)
        Me.Panel1.Controls.Add(Me.ButtonDocum)
        Me.Panel1.Controls.Add(Me.ButtonFinancia)
        Me.Panel1.Controls.Add(Me.ButtonSeguim)
        Me.Panel1.Controls.Add(Me.ButtonEscritura)
        Me.Panel1.Controls.Add(Me.ButtonPromesa)
        Me.Panel1.Controls.Add(Me.ButtonReserva)
        Me.Panel1.Location = New System.Drawing.Point(12, 564)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1084, 41)
        Me.Panel1.TabIndex = 639
        '
        'ButtonDesistimiento
        '
        Me.ButtonDesistimiento.Location = New System.Drawing.Point(468, 8)
        Me.ButtonDesistimiento.Name = "ButtonDesistimiento"
        Me.ButtonDesistimiento.Size = New System.Drawing.Size(147, 24)
        Me.ButtonDesistimiento.TabIndex = 734
        Me.ButtonDesistimiento.Text = "Desistimiento"
        Me.ButtonDesistimiento.UseVisualStyleBackColor = True
        '
        'ButtonAnular
        '
        Me.ButtonAnular.Location = New System.Drawing.Point(1077, 8)
        Me.ButtonAnular.Name = "ButtonAnular"
        Me.ButtonAnular.Size = New System.Drawing.Size(128, 24)
        Me.ButtonAnular.TabIndex = 26
        Me.ButtonAnular.Text = "Anular"
        Me.ButtonAnular.UseVisualStyleBackColor = True
        Me.ButtonAnular.Visible = False
        '
        'ButtonDocum
        '
        Me.ButtonDocum.Location = New System.Drawing.Point(924, 8)
        Me.ButtonDocum.Name = "ButtonDocum"
        Me.ButtonDocum.Size = New System.Drawing.Size(147, 24)
        Me.ButtonDocum.TabIndex = 25
        Me.ButtonDocum.Text = "Documentación"
        Me.ButtonDocum.UseVisualStyleBackColor = True
        '
        'ButtonFinancia
        '
        Me.ButtonFinancia.Location = New System.Drawing.Point(163, 8)
        Me.ButtonFinancia.Name = "ButtonFinancia"
        Me.ButtonFinancia.Size = New System.Drawing.Size(147, 24)
        Me.ButtonFinancia.TabIndex = 22
        Me.ButtonFinancia.Text = "Financiamiento"
        Me.ButtonFinancia.UseVisualStyleBackColor = True
        '
        'ButtonSeguim
        '
        Me.ButtonSeguim.Location = New System.Drawing.Point(774, 8)
        Me.ButtonSeguim.Name = "ButtonSeguim"
        Me.ButtonSeguim.Size = New System.Drawing.Size(147, 24)
        Me.ButtonSeguim.TabIndex = 24
        Me.ButtonSeguim.Text = "Seguimiento"
        Me.ButtonSeguim.UseVisualStyleBackColor = True
        '
        'ButtonEscritura
        '
        Me.ButtonEscritura.Location = New System.Drawing.Point(621, 8)
        Me.ButtonEscritura.Name = "ButtonEscritura"
        Me.ButtonEscritura.Size = New System.Drawing.Size(147, 24)
        Me.ButtonEscritura.TabIndex = 24
        Me.ButtonEscritura.Text = "Escritura"
        Me.ButtonEscritura.UseVisualStyleBackColor = True
        '
        'ButtonPromesa
        '
        Me.ButtonPromesa.Location = New System.Drawing.Point(315, 8)
        Me.ButtonPromesa.Name = "ButtonPromesa"
        Me.ButtonPromesa.Size = New System.Drawing.Size(147, 24)
        Me.ButtonPromesa.TabIndex = 24
        Me.ButtonPromesa.Text = "Promesa"
        Me.ButtonPromesa.UseVisualStyleBackColor = True
        '
        'ButtonReserva
        '
        Me.ButtonReserva.Location = New System.Drawing.Point(10, 8)
        Me.ButtonReserva.Name = "ButtonReserva"
        Me.ButtonReserva.Size = New System.Drawing.Size(147, 24)
        Me.ButtonReserva.TabIndex = 22
        Me.ButtonReserva.Text = "Reserva"
        Me.ButtonReserva.UseVisualStyleBackColor = True
        '
        'ButtonProdBorrar
        '
        Me.ButtonProdBorrar.Location = New System.Drawing.Point(20, 70)
        Me.ButtonProdBorrar.Name = "ButtonProdBorrar"
        Me.ButtonProdBorrar.Size = New System.Drawing.Size(62, 20)
        Me.ButtonProdBorrar.TabIndex = 20
        Me.ButtonProdBorrar.Text = "Eliminar"
        Me.ButtonProdBorrar.UseVisualStyleBackColor = True
        '
        'ButtonProdEditar
        '
        Me.ButtonProdEditar.Location = New System.Drawing.Point(20, 47)
        Me.ButtonProdEditar.Name = "ButtonProdEditar"
        Me.ButtonProdEditar.Size = New System.Drawing.Size(62, 20)
        Me.ButtonProdEditar.TabIndex = 18
        Me.ButtonProdEditar.Text = "Editar"
        Me.ButtonProdEditar.UseVisualStyleBackColor = True
        '
        'ButtonProdNueva
        '
        Me.ButtonProdNueva.Location = New System.Drawing.Point(20, 24)
        Me.ButtonProdNueva.Name = "ButtonProdNueva"
        Me.ButtonProdNueva.Size = New System.Drawing.Size(62, 20)
        Me.ButtonProdNueva.TabIndex = 16
        Me.ButtonProdNueva.Text = "Nuevo"
        Me.ButtonProdNueva.UseVisualStyleBackColor = True
        '
        'PanelProductos
        '
        Me.PanelProductos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelProductos.BackColor = System.Drawing.SystemColors.Control
        Me.PanelProductos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelProductos.Controls.Add(Me.ButtonProdBorrar)
        Me.PanelProductos.Controls.Add(Me.ButtonProdEditar)
        Me.PanelProductos.Controls.Add(Me.ButtonProdNueva)
        Me.PanelProductos.Location = New System.Drawing.Point(1023, 0)
        Me.PanelProductos.Name = "PanelProductos"
        Me.PanelProductos.Size = New System.Drawing.Size(105, 201)
        Me.PanelProductos.TabIndex = 640
        '
        'ButtonImportar
        '
        Me.ButtonImportar.Location = New System.Drawing.Point(296, 61)
        Me.ButtonImportar.Name = "ButtonImportar"
        Me.ButtonImportar.Size = New System.Drawing.Size(106, 20)
        Me.ButtonImportar.TabIndex = 643
        Me.ButtonImportar.Text = "Importar Cotizacion"
        Me.ButtonImportar.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(543, 62)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 21)
        Me.Button1.TabIndex = 644
        Me.Button1.Text = "Imprimir"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(175, 17)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 724
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(175, 46)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 723
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 722
        Me.Label7.Text = "Aprobado"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 721
        Me.Label9.Text = "Estado"
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(69, 16)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(96, 20)
        Me.TxtEstado.TabIndex = 720
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(69, 46)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(96, 20)
        Me.TxtEstadoAprobado.TabIndex = 719
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(927, 63)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 725
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ButtonEstado)
        Me.Panel2.Controls.Add(Me.ButtonAprobado)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.TxtEstado)
        Me.Panel2.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel2.Location = New System.Drawing.Point(897, 186)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(199, 105)
        Me.Panel2.TabIndex = 726
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.TxtTotal)
        Me.Panel4.Controls.Add(Me.txtMontoPie)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.txtMontoReserva)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Location = New System.Drawing.Point(463, 528)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(575, 30)
        Me.Panel4.TabIndex = 731
        '
        'TxtTotal
        '
        Me.TxtTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTotal.Location = New System.Drawing.Point(445, 4)
        Me.TxtTotal.MaxLength = 100
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(108, 20)
        Me.TxtTotal.TabIndex = 441
        '
        'txtMontoPie
        '
        Me.txtMontoPie.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtMontoPie.Location = New System.Drawing.Point(79, 4)
        Me.txtMontoPie.Name = "txtMontoPie"
        Me.txtMontoPie.ReadOnly = True
        Me.txtMontoPie.Size = New System.Drawing.Size(97, 20)
        Me.txtMontoPie.TabIndex = 440
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(2, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 13)
        Me.Label25.TabIndex = 439
        Me.Label25.Text = "Monto Pie"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(202, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 13)
        Me.Label23.TabIndex = 436
        Me.Label23.Text = "Monto Reserva"
        '
        'txtMontoReserva
        '
        Me.txtMontoReserva.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtMontoReserva.Location = New System.Drawing.Point(284, 4)
        Me.txtMontoReserva.Name = "txtMontoReserva"
        Me.txtMontoReserva.ReadOnly = True
        Me.txtMontoReserva.Size = New System.Drawing.Size(97, 20)
        Me.txtMontoReserva.TabIndex = 435
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(413, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 13)
        Me.Label24.TabIndex = 438
        Me.Label24.Text = "Total"
        '
        'txtGlosaPie
        '
        Me.txtGlosaPie.Location = New System.Drawing.Point(534, 9)
        Me.txtGlosaPie.Name = "txtGlosaPie"
        Me.txtGlosaPie.ReadOnly = True
        Me.txtGlosaPie.Size = New System.Drawing.Size(28, 20)
        Me.txtGlosaPie.TabIndex = 732
        Me.txtGlosaPie.Visible = False
        '
        'txtGlosaReserva
        '
        Me.txtGlosaReserva.Location = New System.Drawing.Point(590, 9)
        Me.txtGlosaReserva.Name = "txtGlosaReserva"
        Me.txtGlosaReserva.ReadOnly = True
        Me.txtGlosaReserva.Size = New System.Drawing.Size(28, 20)
        Me.txtGlosaReserva.TabIndex = 733
        Me.txtGlosaReserva.Visible = False
        '
        'TxtIdReservaB
        '
        Me.TxtIdReservaB.Location = New System.Drawing.Point(247, 12)
        Me.TxtIdReservaB.Name = "TxtIdReservaB"
        Me.TxtIdReservaB.ReadOnly = True
        Me.TxtIdReservaB.Size = New System.Drawing.Size(42, 20)
        Me.TxtIdReservaB.TabIndex = 812
        Me.TxtIdReservaB.Visible = False
        '
        'TabAdmin
        '
        Me.TabAdmin.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabAdmin.Controls.Add(Me.TabPage1)
        Me.TabAdmin.Controls.Add(Me.TabPage2)
        Me.TabAdmin.Location = New System.Drawing.Point(16, 299)
        Me.TabAdmin.Name = "TabAdmin"
        Me.TabAdmin.SelectedIndex = 0
        Me.TabAdmin.Size = New System.Drawing.Size(1136, 223)
        Me.TabAdmin.TabIndex = 814
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.DGVProductos)
        Me.TabPage1.Controls.Add(Me.PanelProductos)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1128, 197)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Productos"
        '
        'DGVProductos
        '
        Me.DGVProductos.AllowUserToAddRows = False
        Me.DGVProductos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVProductos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVProductos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVProductos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAdminDet, Me.IdAdmin, Me.CodProd, Me.NombreProd, Me.UniProd, Me.MtTerreno, Me.MtConstruido, Me.Ubicacion, Me.Precio, Me.Descuento, Me.desc, Me.Total, Me.Notas})
        Me.DGVProductos.Location = New System.Drawing.Point(0, 0)
        Me.DGVProductos.Name = "DGVProductos"
        Me.DGVProductos.ReadOnly = True
        Me.DGVProductos.RowHeadersWidth = 10
        Me.DGVProductos.Size = New System.Drawing.Size(1018, 194)
        Me.DGVProductos.TabIndex = 644
        '
        'IdAdminDet
        '
        Me.IdAdminDet.DataPropertyName = "IdAdminDet"
        Me.IdAdminDet.HeaderText = "IdAdminDet"
        Me.IdAdminDet.Name = "IdAdminDet"
        Me.IdAdminDet.ReadOnly = True
        Me.IdAdminDet.Visible = False
        '
        'IdAdmin
        '
        Me.IdAdmin.DataPropertyName = "IdAdmin"
        Me.IdAdmin.HeaderText = "IdAdmin"
        Me.IdAdmin.Name = "IdAdmin"
        Me.IdAdmin.ReadOnly = True
        Me.IdAdmin.Visible = False
        '
        'CodProd
        '
        Me.CodProd.DataPropertyName = "CodProd"
        Me.CodProd.HeaderText = "Codigo"
        Me.CodProd.Name = "CodProd"
        Me.CodProd.ReadOnly = True
        Me.CodProd.Width = 60
        '
        'NombreProd
        '
        Me.NombreProd.DataPropertyName = "NombreProd"
        Me.NombreProd.HeaderText = "Producto"
        Me.NombreProd.Name = "NombreProd"
        Me.NombreProd.ReadOnly = True
        Me.NombreProd.Width = 380
        '
        'UniProd
        '
        Me.UniProd.DataPropertyName = "UniProd"
        Me.UniProd.HeaderText = "Unidad"
        Me.UniProd.Name = "UniProd"
        Me.UniProd.ReadOnly = True
        Me.UniProd.Width = 80
        '
        'MtTerreno
        '
        Me.MtTerreno.DataPropertyName = "MtTerreno"
        Me.MtTerreno.HeaderText = "Mt. Terreno"
        Me.MtTerreno.Name = "MtTerreno"
        Me.MtTerreno.ReadOnly = True
        Me.MtTerreno.Visible = False
        Me.MtTerreno.Width = 90
        '
        'MtConstruido
        '
        Me.MtConstruido.DataPropertyName = "MtConstruido"
        Me.MtConstruido.HeaderText = "Mt. Construido"
        Me.MtConstruido.Name = "MtConstruido"
        Me.MtConstruido.ReadOnly = True
        Me.MtConstruido.Visible = False
        '
        'Ubicacion
        '
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicación"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle1.Format = "N2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle1
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 80
        '
        'Descuento
        '
        Me.Descuento.DataPropertyName = "pdescuento"
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Descuento.DefaultCellStyle = DataGridViewCellStyle2
        Me.Descuento.HeaderText = "Desc. %"
        Me.Descuento.Name = "Descuento"
        Me.Descuento.ReadOnly = True
        '
        'desc
        '
        Me.desc.DataPropertyName = "Desc"
        DataGridViewCellStyle3.Format = "N2"
        Me.desc.DefaultCellStyle = DataGridViewCellStyle3
        Me.desc.HeaderText = "Desc."
        Me.desc.Name = "desc"
        Me.desc.ReadOnly = True
        '
        'Total
        '
        Me.Total.DataPropertyName = "total"
        DataGridViewCellStyle4.Format = "N2"
        Me.Total.DefaultCellStyle = DataGridViewCellStyle4
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        '
        'Notas
        '
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        Me.Notas.Width = 240
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.DGVDatosAd)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1128, 197)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Datos adicionales"
        '
        'DGVDatosAd
        '
        Me.DGVDatosAd.AllowUserToAddRows = False
        Me.DGVDatosAd.AllowUserToDeleteRows = False
        Me.DGVDatosAd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVDatosAd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVDatosAd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDatosAd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.CodProd2, Me.NombreProd2, Me.Ubicacion2, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.ValorTotal, Me.DataGridViewTextBoxColumn13, Me.ValorExento, Me.Val1, Me.Val2, Me.Totales, Me.Glosa})
        Me.DGVDatosAd.Location = New System.Drawing.Point(0, 0)
        Me.DGVDatosAd.Name = "DGVDatosAd"
        Me.DGVDatosAd.ReadOnly = True
        Me.DGVDatosAd.RowHeadersWidth = 10
        Me.DGVDatosAd.Size = New System.Drawing.Size(1003, 194)
        Me.DGVDatosAd.TabIndex = 645
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "IdAdminDet"
        Me.DataGridViewTextBoxColumn1.HeaderText = "IdAdminDet"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "IdAdmin"
        Me.DataGridViewTextBoxColumn2.HeaderText = "IdAdmin"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'CodProd2
        '
        Me.CodProd2.DataPropertyName = "CodProd"
        Me.CodProd2.HeaderText = "Codigo"
        Me.CodProd2.Name = "CodProd2"
        Me.CodProd2.ReadOnly = True
        Me.CodProd2.Width = 60
        '
        'NombreProd2
        '
        Me.NombreProd2.DataPropertyName = "NombreProd"
        Me.NombreProd2.HeaderText = "Producto"
        Me.NombreProd2.MinimumWidth = 200
        Me.NombreProd2.Name = "NombreProd2"
        Me.NombreProd2.ReadOnly = True
        Me.NombreProd2.Width = 200
        '
        'Ubicacion2
        '
        Me.Ubicacion2.DataPropertyName = "Ubicacion"
        Me.Ubicacion2.HeaderText = "Ubicación"
        Me.Ubicacion2.Name = "Ubicacion2"
        Me.Ubicacion2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "UniProd"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "MtTerreno"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Mt. Terreno"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 90
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "MtConstruido"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Mt. Construido"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Precio"
        DataGridViewCellStyle5.Format = "N2"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn9.HeaderText = "Precio"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 80
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "pdescuento"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn10.HeaderText = "Desc. %"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Desc"
        DataGridViewCellStyle7.Format = "N2"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn11.HeaderText = "Desc."
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'ValorTotal
        '
        Me.ValorTotal.DataPropertyName = "Total"
        DataGridViewCellStyle8.Format = "N2"
        Me.ValorTotal.DefaultCellStyle = DataGridViewCellStyle8
        Me.ValorTotal.HeaderText = "Total"
        Me.ValorTotal.Name = "ValorTotal"
        Me.ValorTotal.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Notas"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Notas"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = 240
        '
        'ValorExento
        '
        Me.ValorExento.DataPropertyName = "ValorExento"
        DataGridViewCellStyle9.Format = "N2"
        Me.ValorExento.DefaultCellStyle = DataGridViewCellStyle9
        Me.ValorExento.HeaderText = "Exento"
        Me.ValorExento.Name = "ValorExento"
        Me.ValorExento.ReadOnly = True
        '
        'Val1
        '
        Me.Val1.DataPropertyName = "Val1"
        DataGridViewCellStyle10.Format = "N2"
        Me.Val1.DefaultCellStyle = DataGridViewCellStyle10
        Me.Val1.HeaderText = "Afecto"
        Me.Val1.Name = "Val1"
        Me.Val1.ReadOnly = True
        '
        'Val2
        '
        Me.Val2.DataPropertyName = "Val2"
        DataGridViewCellStyle11.Format = "N2"
        Me.Val2.DefaultCellStyle = DataGridViewCellStyle11
        Me.Val2.HeaderText = "Iva"
        Me.Val2.Name = "Val2"
        Me.Val2.ReadOnly = True
        '
        'Totales
        '
        Me.Totales.DataPropertyName = "ValorTotal"
        DataGridViewCellStyle12.Format = "N2"
        Me.Totales.DefaultCellStyle = DataGridViewCellStyle12
        Me.Totales.HeaderText = "Total"
        Me.Totales.Name = "Totales"
        Me.Totales.ReadOnly = True
        Me.Totales.Visible = False
        '
        'Glosa
        '
        Me.Glosa.DataPropertyName = "Glosa"
        Me.Glosa.HeaderText = "Glosa"
        Me.Glosa.MinimumWidth = 300
        Me.Glosa.Name = "Glosa"
        Me.Glosa.ReadOnly = True
        Me.Glosa.Width = 300
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 54)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1152, 38)
        Me.PictureBox3.TabIndex = 817
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1152, 55)
        Me.PictureBox2.TabIndex = 816
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 611)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1186, 20)
        Me.PictureBox1.TabIndex = 638
        Me.PictureBox1.TabStop = False
        '
        'TxtIdDocumento
        '
        Me.TxtIdDocumento.Enabled = False
        Me.TxtIdDocumento.Location = New System.Drawing.Point(394, 17)
        Me.TxtIdDocumento.MaxLength = 20
        Me.TxtIdDocumento.Name = "TxtIdDocumento"
        Me.TxtIdDocumento.Size = New System.Drawing.Size(64, 20)
        Me.TxtIdDocumento.TabIndex = 818
        Me.TxtIdDocumento.Visible = False
        '
        'FormVIAdminE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1152, 632)
        Me.Controls.Add(Me.TxtIdDocumento)
        Me.Controls.Add(Me.TabAdmin)
        Me.Controls.Add(Me.TxtIdReservaB)
        Me.Controls.Add(Me.txtGlosaReserva)
        Me.Controls.Add(Me.txtGlosaPie)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonImportar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PanelEstados)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormVIAdminE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos Cliente"
        Me.PanelEstados.ResumeLayout(False)
        Me.PanelEstados.PerformLayout()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.PanelProductos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabAdmin.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DGVProductos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DGVDatosAd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
