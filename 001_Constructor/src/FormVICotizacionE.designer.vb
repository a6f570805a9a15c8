Partial Class FormVICotizacionE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.ButtonAprobado = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNroCot = New System.Windows.Forms.TextBox()
        Me.TxtCodProy = New System.Windows.Forms.TextBox()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DGVAdjuntos = New System.Windows.Forms.DataGridView()
        Me.IdAdjunto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Archivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelAdjuntos = New System.Windows.Forms.Panel()
        Me.ButtonEspEditar = New System.Windows.Forms.Button()
        Me.ButtonEspBorrar = New System.Windows.Forms.Button()
        Me.ButtonEspNueva = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DGVParametros = New System.Windows.Forms.DataGridView()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdContdet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDesde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdTipoDesde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Largo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obligatorio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Uso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.titutlo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelParametros = New System.Windows.Forms.Panel()
        Me.ButtonActualizar = New System.Windows.Forms.Button()
        Me.ButtonElim = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonDuplicar = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.GbMoneda = New System.Windows.Forms.GroupBox()
        Me.RbDolares = New System.Windows.Forms.RadioButton()
        Me.RbSoles = New System.Windows.Forms.RadioButton()
        Me.DTPFVigencia = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtOtrosCostos = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.idSimulacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Plazo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dividendoUF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dividendoPeso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RentaExigida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtEmailVendedor = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ButtonAyuDir = New System.Windows.Forms.Button()
        Me.ButtonAyudaComuna = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMonFin = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtInteres = New System.Windows.Forms.TextBox()
        Me.ButtonSimuladorDiv = New System.Windows.Forms.Button()
        Me.ComboResponsable = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaSuc = New System.Windows.Forms.Button()
        Me.TxtTipoSucursal = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaProy = New System.Windows.Forms.Button()
        Me.TxtNombreContacto = New System.Windows.Forms.TextBox()
        Me.ButtonModifCliente = New System.Windows.Forms.Button()
        Me.ButtonAyudaAtencion = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtIdContacto = New System.Windows.Forms.TextBox()
        Me.TxtCelular = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtTelefono2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtTelefono = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtProvincia = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtComuna = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtDireccion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtIdSucursal = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboTipoCotizacion = New System.Windows.Forms.ComboBox()
        Me.TxtCuotas = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtPago = New System.Windows.Forms.TextBox()
        Me.TxtIdCot = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.DGVProductos = New System.Windows.Forms.DataGridView()
        Me.IdCotDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdCot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UniProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MtTerreno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MtConstruido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelProductos = New System.Windows.Forms.Panel()
        Me.ButtonProdBorrar = New System.Windows.Forms.Button()
        Me.ButtonProdEditar = New System.Windows.Forms.Button()
        Me.ButtonProdNuevo = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtIdCotizacion = New System.Windows.Forms.TextBox()
        Me.ofdArchivo = New System.Windows.Forms.OpenFileDialog()
        Me.TxtIdAtencion = New System.Windows.Forms.TextBox()
        Me.PanelEstados = New System.Windows.Forms.Panel()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ComboBoxFormato = New System.Windows.Forms.ComboBox()
        Me.ButtonImprimir2 = New System.Windows.Forms.Button()
        Me.PanelResumenCotiz = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtPieCotiz = New System.Windows.Forms.TextBox()
        Me.TxtResCotiz = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtMontoCotiz = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        CType(Me.DGVAdjuntos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAdjuntos.SuspendLayout()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelParametros.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        Me.GbMoneda.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVProductos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProductos.SuspendLayout()
        Me.PanelEstados.SuspendLayout()
        Me.PanelResumenCotiz.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ButtonEstado)
        Me.Panel2.Controls.Add(Me.ButtonAprobado)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel2.Controls.Add(Me.TxtEstado)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(905, 181)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(199, 66)
        Me.Panel2.TabIndex = 583
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(155, 5)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 2
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(155, 34)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 3
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 586
        Me.Label7.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(65, 34)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 1
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(65, 5)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstado.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 584
        Me.Label9.Text = "Estado"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 13)
        Me.Label18.TabIndex = 605
        Me.Label18.Text = "Proyecto"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 609
        Me.Label5.Text = "NºCotizacion"
        '
        'TxtNroCot
        '
        Me.TxtNroCot.Location = New System.Drawing.Point(71, 35)
        Me.TxtNroCot.Name = "TxtNroCot"
        Me.TxtNroCot.ReadOnly = True
        Me.TxtNroCot.Size = New System.Drawing.Size(96, 20)
        Me.TxtNroCot.TabIndex = 607
        Me.TxtNroCot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCodProy
        '
        Me.TxtCodProy.Location = New System.Drawing.Point(71, 6)
        Me.TxtCodProy.Name = "TxtCodProy"
        Me.TxtCodProy.ReadOnly = True
        Me.TxtCodProy.Size = New System.Drawing.Size(96, 20)
        Me.TxtCodProy.TabIndex = 608
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(938, 53)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 13
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(224, 54)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 3
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(688, 569)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 597
        Me.Label6.Text = "Adjuntos"
        '
        'DGVAdjuntos
        '
        Me.DGVAdjuntos.AllowUserToAddRows = False
        Me.DGVAdjuntos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVAdjuntos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.DGVAdjuntos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAdjuntos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAdjunto, Me.Archivo})
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVAdjuntos.DefaultCellStyle = DataGridViewCellStyle35
        Me.DGVAdjuntos.Location = New System.Drawing.Point(691, 585)
        Me.DGVAdjuntos.Name = "DGVAdjuntos"
        Me.DGVAdjuntos.ReadOnly = True
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVAdjuntos.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DGVAdjuntos.RowHeadersWidth = 10
        Me.DGVAdjuntos.Size = New System.Drawing.Size(358, 112)
        Me.DGVAdjuntos.TabIndex = 10
        '
        'IdAdjunto
        '
        Me.IdAdjunto.DataPropertyName = "IdAdjunto"
        Me.IdAdjunto.HeaderText = "IdAdjunto"
        Me.IdAdjunto.Name = "IdAdjunto"
        Me.IdAdjunto.ReadOnly = True
        Me.IdAdjunto.Visible = False
        '
        'Archivo
        '
        Me.Archivo.DataPropertyName = "Archivo"
        Me.Archivo.HeaderText = "Archivo"
        Me.Archivo.Name = "Archivo"
        Me.Archivo.ReadOnly = True
        Me.Archivo.Width = 600
        '
        'PanelAdjuntos
        '
        Me.PanelAdjuntos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelAdjuntos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelAdjuntos.Controls.Add(Me.ButtonEspEditar)
        Me.PanelAdjuntos.Controls.Add(Me.ButtonEspBorrar)
        Me.PanelAdjuntos.Controls.Add(Me.ButtonEspNueva)
        Me.PanelAdjuntos.Location = New System.Drawing.Point(1058, 585)
        Me.PanelAdjuntos.Name = "PanelAdjuntos"
        Me.PanelAdjuntos.Size = New System.Drawing.Size(79, 99)
        Me.PanelAdjuntos.TabIndex = 11
        '
        'ButtonEspEditar
        '
        Me.ButtonEspEditar.Location = New System.Drawing.Point(8, 34)
        Me.ButtonEspEditar.Name = "ButtonEspEditar"
        Me.ButtonEspEditar.Size = New System.Drawing.Size(62, 20)
        Me.ButtonEspEditar.TabIndex = 1
        Me.ButtonEspEditar.Text = "Ver"
        Me.ButtonEspEditar.UseVisualStyleBackColor = True
        '
        'ButtonEspBorrar
        '
        Me.ButtonEspBorrar.Location = New System.Drawing.Point(8, 60)
        Me.ButtonEspBorrar.Name = "ButtonEspBorrar"
        Me.ButtonEspBorrar.Size = New System.Drawing.Size(62, 22)
        Me.ButtonEspBorrar.TabIndex = 2
        Me.ButtonEspBorrar.Text = "Eliminar"
        Me.ButtonEspBorrar.UseVisualStyleBackColor = True
        '
        'ButtonEspNueva
        '
        Me.ButtonEspNueva.Location = New System.Drawing.Point(8, 8)
        Me.ButtonEspNueva.Name = "ButtonEspNueva"
        Me.ButtonEspNueva.Size = New System.Drawing.Size(62, 20)
        Me.ButtonEspNueva.TabIndex = 0
        Me.ButtonEspNueva.Text = "Nuevo"
        Me.ButtonEspNueva.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(20, 569)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 13)
        Me.Label13.TabIndex = 594
        Me.Label13.Text = "Características"
        '
        'DGVParametros
        '
        Me.DGVParametros.AllowUserToAddRows = False
        Me.DGVParametros.AllowUserToDeleteRows = False
        Me.DGVParametros.AllowUserToOrderColumns = True
        Me.DGVParametros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGVParametros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVParametros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DGVParametros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParametros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nombre, Me.Valor, Me.IdContdet, Me.IdDesde, Me.IdTipoDesde, Me.Id, Me.TipoDato, Me.Largo, Me.Obligatorio, Me.Estado, Me.Uso, Me.Cliente, Me.Empresa, Me.titutlo})
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVParametros.DefaultCellStyle = DataGridViewCellStyle31
        Me.DGVParametros.Location = New System.Drawing.Point(17, 585)
        Me.DGVParametros.Name = "DGVParametros"
        Me.DGVParametros.ReadOnly = True
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVParametros.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DGVParametros.RowHeadersWidth = 10
        Me.DGVParametros.RowTemplate.Height = 15
        Me.DGVParametros.Size = New System.Drawing.Size(588, 114)
        Me.DGVParametros.TabIndex = 8
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 350
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 200
        '
        'IdContdet
        '
        Me.IdContdet.DataPropertyName = "IdContdet"
        Me.IdContdet.HeaderText = "IdContdet"
        Me.IdContdet.Name = "IdContdet"
        Me.IdContdet.ReadOnly = True
        Me.IdContdet.Visible = False
        '
        'IdDesde
        '
        Me.IdDesde.DataPropertyName = "IdDesde"
        Me.IdDesde.HeaderText = "IdDesde"
        Me.IdDesde.Name = "IdDesde"
        Me.IdDesde.ReadOnly = True
        Me.IdDesde.Visible = False
        '
        'IdTipoDesde
        '
        Me.IdTipoDesde.DataPropertyName = "IdTipoDesde"
        Me.IdTipoDesde.HeaderText = "IdTipoDesde"
        Me.IdTipoDesde.Name = "IdTipoDesde"
        Me.IdTipoDesde.ReadOnly = True
        Me.IdTipoDesde.Visible = False
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        '
        'TipoDato
        '
        Me.TipoDato.DataPropertyName = "TipoDato"
        Me.TipoDato.HeaderText = "TipoDato"
        Me.TipoDato.Name = "TipoDato"
        Me.TipoDato.ReadOnly = True
        Me.TipoDato.Visible = False
        Me.TipoDato.Width = 90
        '
        'Largo
        '
        Me.Largo.DataPropertyName = "Largo"
        Me.Largo.HeaderText = "Largo"
        Me.Largo.Name = "Largo"
        Me.Largo.ReadOnly = True
        Me.Largo.Visible = False
        Me.Largo.Width = 70
        '
        'Obligatorio
        '
        Me.Obligatorio.DataPropertyName = "Obligatorio"
        Me.Obligatorio.HeaderText = "Obligatorio"
        Me.Obligatorio.Name = "Obligatorio"
        Me.Obligatorio.ReadOnly = True
        Me.Obligatorio.Visible = False
        Me.Obligatorio.Width = 80
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Visible = False
        '
        'Uso
        '
        Me.Uso.DataPropertyName = "Uso"
        Me.Uso.HeaderText = "Uso"
        Me.Uso.Name = "Uso"
        Me.Uso.ReadOnly = True
        Me.Uso.Visible = False
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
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
        'titutlo
        '
        Me.titutlo.DataPropertyName = "Titulo"
        Me.titutlo.HeaderText = "titulo"
        Me.titutlo.Name = "titutlo"
        Me.titutlo.ReadOnly = True
        Me.titutlo.Visible = False
        '
        'PanelParametros
        '
        Me.PanelParametros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelParametros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelParametros.Controls.Add(Me.ButtonActualizar)
        Me.PanelParametros.Controls.Add(Me.ButtonElim)
        Me.PanelParametros.Controls.Add(Me.ButtonEdit)
        Me.PanelParametros.Location = New System.Drawing.Point(608, 585)
        Me.PanelParametros.Name = "PanelParametros"
        Me.PanelParametros.Size = New System.Drawing.Size(80, 114)
        Me.PanelParametros.TabIndex = 9
        '
        'ButtonActualizar
        '
        Me.ButtonActualizar.Location = New System.Drawing.Point(5, 71)
        Me.ButtonActualizar.Name = "ButtonActualizar"
        Me.ButtonActualizar.Size = New System.Drawing.Size(66, 23)
        Me.ButtonActualizar.TabIndex = 2
        Me.ButtonActualizar.Text = "Actualizar"
        Me.ButtonActualizar.UseVisualStyleBackColor = True
        '
        'ButtonElim
        '
        Me.ButtonElim.Location = New System.Drawing.Point(5, 42)
        Me.ButtonElim.Name = "ButtonElim"
        Me.ButtonElim.Size = New System.Drawing.Size(66, 23)
        Me.ButtonElim.TabIndex = 1
        Me.ButtonElim.Text = "Limpiar"
        Me.ButtonElim.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(5, 13)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(66, 23)
        Me.ButtonEdit.TabIndex = 0
        Me.ButtonEdit.Text = "Editar"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(10, 420)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1133, 279)
        Me.PictureBox1.TabIndex = 591
        Me.PictureBox1.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1073, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 15
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(154, 54)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 2
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        Me.ButtonDuplicar.Visible = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.GbMoneda)
        Me.PanelCabeza.Controls.Add(Me.DTPFVigencia)
        Me.PanelCabeza.Controls.Add(Me.Label30)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Controls.Add(Me.txtOtrosCostos)
        Me.PanelCabeza.Controls.Add(Me.DGV1)
        Me.PanelCabeza.Controls.Add(Me.TxtEmailVendedor)
        Me.PanelCabeza.Controls.Add(Me.Label28)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuDir)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaComuna)
        Me.PanelCabeza.Controls.Add(Me.Label27)
        Me.PanelCabeza.Controls.Add(Me.txtMonFin)
        Me.PanelCabeza.Controls.Add(Me.Label24)
        Me.PanelCabeza.Controls.Add(Me.TxtInteres)
        Me.PanelCabeza.Controls.Add(Me.ButtonSimuladorDiv)
        Me.PanelCabeza.Controls.Add(Me.ComboResponsable)
        Me.PanelCabeza.Controls.Add(Me.Label23)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.Label21)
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
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.txtIdSucursal)
        Me.PanelCabeza.Controls.Add(Me.Label20)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoCotizacion)
        Me.PanelCabeza.Location = New System.Drawing.Point(10, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(879, 319)
        Me.PanelCabeza.TabIndex = 6
        '
        'GbMoneda
        '
        Me.GbMoneda.Controls.Add(Me.RbDolares)
        Me.GbMoneda.Controls.Add(Me.RbSoles)
        Me.GbMoneda.Location = New System.Drawing.Point(412, 84)
        Me.GbMoneda.Name = "GbMoneda"
        Me.GbMoneda.Size = New System.Drawing.Size(103, 36)
        Me.GbMoneda.TabIndex = 638
        Me.GbMoneda.TabStop = False
        Me.GbMoneda.Text = "Monto a financiar"
        '
        'RbDolares
        '
        Me.RbDolares.AutoSize = True
        Me.RbDolares.Location = New System.Drawing.Point(58, 17)
        Me.RbDolares.Name = "RbDolares"
        Me.RbDolares.Size = New System.Drawing.Size(31, 17)
        Me.RbDolares.TabIndex = 1
        Me.RbDolares.Text = "$"
        Me.RbDolares.UseVisualStyleBackColor = True
        '
        'RbSoles
        '
        Me.RbSoles.AutoSize = True
        Me.RbSoles.Checked = True
        Me.RbSoles.Location = New System.Drawing.Point(11, 17)
        Me.RbSoles.Name = "RbSoles"
        Me.RbSoles.Size = New System.Drawing.Size(40, 17)
        Me.RbSoles.TabIndex = 0
        Me.RbSoles.TabStop = True
        Me.RbSoles.Text = "S/."
        Me.RbSoles.UseVisualStyleBackColor = True
        '
        'DTPFVigencia
        '
        Me.DTPFVigencia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFVigencia.Location = New System.Drawing.Point(88, 36)
        Me.DTPFVigencia.Name = "DTPFVigencia"
        Me.DTPFVigencia.Size = New System.Drawing.Size(91, 20)
        Me.DTPFVigencia.TabIndex = 637
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 41)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 13)
        Me.Label30.TabIndex = 636
        Me.Label30.Text = "F.Vigencia"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(685, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(67, 13)
        Me.Label29.TabIndex = 635
        Me.Label29.Text = "Otros Costos"
        '
        'txtOtrosCostos
        '
        Me.txtOtrosCostos.Location = New System.Drawing.Point(685, 100)
        Me.txtOtrosCostos.MaxLength = 20
        Me.txtOtrosCostos.Name = "txtOtrosCostos"
        Me.txtOtrosCostos.Size = New System.Drawing.Size(80, 20)
        Me.txtOtrosCostos.TabIndex = 634
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idSimulacion, Me.Plazo, Me.dividendoUF, Me.dividendoPeso, Me.RentaExigida})
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle34
        Me.DGV1.Location = New System.Drawing.Point(412, 127)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV1.RowHeadersWidth = 10
        Me.DGV1.Size = New System.Drawing.Size(460, 168)
        Me.DGV1.TabIndex = 633
        '
        'idSimulacion
        '
        Me.idSimulacion.DataPropertyName = "idSimulacion"
        Me.idSimulacion.HeaderText = "Id"
        Me.idSimulacion.MinimumWidth = 25
        Me.idSimulacion.Name = "idSimulacion"
        Me.idSimulacion.ReadOnly = True
        Me.idSimulacion.Width = 25
        '
        'Plazo
        '
        Me.Plazo.DataPropertyName = "Plazo"
        Me.Plazo.HeaderText = "Plazo (año)"
        Me.Plazo.MinimumWidth = 50
        Me.Plazo.Name = "Plazo"
        Me.Plazo.ReadOnly = True
        Me.Plazo.Width = 85
        '
        'dividendoUF
        '
        Me.dividendoUF.DataPropertyName = "dividendoUF"
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.dividendoUF.DefaultCellStyle = DataGridViewCellStyle8
        Me.dividendoUF.HeaderText = "Dividendo"
        Me.dividendoUF.MinimumWidth = 50
        Me.dividendoUF.Name = "dividendoUF"
        Me.dividendoUF.ReadOnly = True
        Me.dividendoUF.Width = 110
        '
        'dividendoPeso
        '
        Me.dividendoPeso.DataPropertyName = "dividendoPeso"
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.dividendoPeso.DefaultCellStyle = DataGridViewCellStyle9
        Me.dividendoPeso.HeaderText = "Dividendo ($)"
        Me.dividendoPeso.MinimumWidth = 50
        Me.dividendoPeso.Name = "dividendoPeso"
        Me.dividendoPeso.ReadOnly = True
        Me.dividendoPeso.Width = 110
        '
        'RentaExigida
        '
        Me.RentaExigida.DataPropertyName = "rentaExigida"
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.RentaExigida.DefaultCellStyle = DataGridViewCellStyle10
        Me.RentaExigida.HeaderText = "Renta Exigida ($)"
        Me.RentaExigida.MinimumWidth = 50
        Me.RentaExigida.Name = "RentaExigida"
        Me.RentaExigida.ReadOnly = True
        Me.RentaExigida.Width = 120
        '
        'TxtEmailVendedor
        '
        Me.TxtEmailVendedor.Enabled = False
        Me.TxtEmailVendedor.Location = New System.Drawing.Point(87, 166)
        Me.TxtEmailVendedor.MaxLength = 100
        Me.TxtEmailVendedor.Name = "TxtEmailVendedor"
        Me.TxtEmailVendedor.Size = New System.Drawing.Size(256, 20)
        Me.TxtEmailVendedor.TabIndex = 631
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 171)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(81, 13)
        Me.Label28.TabIndex = 632
        Me.Label28.Text = "Email Vendedor"
        '
        'ButtonAyuDir
        '
        Me.ButtonAyuDir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuDir.Location = New System.Drawing.Point(847, 7)
        Me.ButtonAyuDir.Name = "ButtonAyuDir"
        Me.ButtonAyuDir.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuDir.TabIndex = 630
        Me.ButtonAyuDir.Text = "?"
        Me.ButtonAyuDir.UseVisualStyleBackColor = True
        '
        'ButtonAyudaComuna
        '
        Me.ButtonAyudaComuna.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaComuna.Location = New System.Drawing.Point(684, 32)
        Me.ButtonAyudaComuna.Name = "ButtonAyudaComuna"
        Me.ButtonAyudaComuna.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaComuna.TabIndex = 629
        Me.ButtonAyudaComuna.Text = "?"
        Me.ButtonAyudaComuna.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(521, 84)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(69, 13)
        Me.Label27.TabIndex = 628
        Me.Label27.Text = "Monto Finac."
        '
        'txtMonFin
        '
        Me.txtMonFin.Location = New System.Drawing.Point(517, 100)
        Me.txtMonFin.MaxLength = 20
        Me.txtMonFin.Name = "txtMonFin"
        Me.txtMonFin.Size = New System.Drawing.Size(80, 20)
        Me.txtMonFin.TabIndex = 22
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(598, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(86, 13)
        Me.Label24.TabIndex = 624
        Me.Label24.Text = "Interes Anual (%)"
        '
        'TxtInteres
        '
        Me.TxtInteres.Location = New System.Drawing.Point(601, 100)
        Me.TxtInteres.MaxLength = 20
        Me.TxtInteres.Name = "TxtInteres"
        Me.TxtInteres.Size = New System.Drawing.Size(80, 20)
        Me.TxtInteres.TabIndex = 23
        '
        'ButtonSimuladorDiv
        '
        Me.ButtonSimuladorDiv.Location = New System.Drawing.Point(768, 97)
        Me.ButtonSimuladorDiv.Name = "ButtonSimuladorDiv"
        Me.ButtonSimuladorDiv.Size = New System.Drawing.Size(104, 24)
        Me.ButtonSimuladorDiv.TabIndex = 25
        Me.ButtonSimuladorDiv.Text = "Simular Dividendo"
        Me.ButtonSimuladorDiv.UseVisualStyleBackColor = True
        '
        'ComboResponsable
        '
        Me.ComboResponsable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboResponsable.FormattingEnabled = True
        Me.ComboResponsable.Location = New System.Drawing.Point(88, 142)
        Me.ComboResponsable.Name = "ComboResponsable"
        Me.ComboResponsable.Size = New System.Drawing.Size(256, 21)
        Me.ComboResponsable.TabIndex = 9
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 148)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 13)
        Me.Label23.TabIndex = 619
        Me.Label23.Text = "Vendedor"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 269)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(76, 13)
        Me.Label22.TabIndex = 616
        Me.Label22.Text = "Tipo Direccion"
        Me.Label22.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(208, 238)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "EMail"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(271, 240)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(125, 20)
        Me.txtEmail.TabIndex = 14
        '
        'ButtonAyudaSuc
        '
        Me.ButtonAyudaSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaSuc.Location = New System.Drawing.Point(378, 263)
        Me.ButtonAyudaSuc.Name = "ButtonAyudaSuc"
        Me.ButtonAyudaSuc.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaSuc.TabIndex = 16
        Me.ButtonAyudaSuc.Text = "?"
        Me.ButtonAyudaSuc.UseVisualStyleBackColor = True
        Me.ButtonAyudaSuc.Visible = False
        '
        'TxtTipoSucursal
        '
        Me.TxtTipoSucursal.Location = New System.Drawing.Point(87, 265)
        Me.TxtTipoSucursal.Name = "TxtTipoSucursal"
        Me.TxtTipoSucursal.ReadOnly = True
        Me.TxtTipoSucursal.Size = New System.Drawing.Size(281, 20)
        Me.TxtTipoSucursal.TabIndex = 15
        Me.TxtTipoSucursal.Visible = False
        '
        'ButtonAyudaProy
        '
        Me.ButtonAyudaProy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaProy.Location = New System.Drawing.Point(350, 7)
        Me.ButtonAyudaProy.Name = "ButtonAyudaProy"
        Me.ButtonAyudaProy.Size = New System.Drawing.Size(29, 19)
        Me.ButtonAyudaProy.TabIndex = 610
        Me.ButtonAyudaProy.Text = "?"
        Me.ButtonAyudaProy.UseVisualStyleBackColor = True
        Me.ButtonAyudaProy.Visible = False
        '
        'TxtNombreContacto
        '
        Me.TxtNombreContacto.Location = New System.Drawing.Point(87, 113)
        Me.TxtNombreContacto.Name = "TxtNombreContacto"
        Me.TxtNombreContacto.Size = New System.Drawing.Size(257, 20)
        Me.TxtNombreContacto.TabIndex = 7
        '
        'ButtonModifCliente
        '
        Me.ButtonModifCliente.Location = New System.Drawing.Point(714, 45)
        Me.ButtonModifCliente.Name = "ButtonModifCliente"
        Me.ButtonModifCliente.Size = New System.Drawing.Size(128, 24)
        Me.ButtonModifCliente.TabIndex = 21
        Me.ButtonModifCliente.Text = "Modificar datos Cliente"
        Me.ButtonModifCliente.UseVisualStyleBackColor = True
        '
        'ButtonAyudaAtencion
        '
        Me.ButtonAyudaAtencion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAtencion.Location = New System.Drawing.Point(350, 115)
        Me.ButtonAyudaAtencion.Name = "ButtonAyudaAtencion"
        Me.ButtonAyudaAtencion.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAtencion.TabIndex = 8
        Me.ButtonAyudaAtencion.Text = "?"
        Me.ButtonAyudaAtencion.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 118)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 601
        Me.Label17.Text = "Atencion"
        '
        'TxtIdContacto
        '
        Me.TxtIdContacto.Location = New System.Drawing.Point(259, 6)
        Me.TxtIdContacto.Name = "TxtIdContacto"
        Me.TxtIdContacto.ReadOnly = True
        Me.TxtIdContacto.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdContacto.TabIndex = 602
        Me.TxtIdContacto.Visible = False
        '
        'TxtCelular
        '
        Me.TxtCelular.Location = New System.Drawing.Point(87, 241)
        Me.TxtCelular.MaxLength = 15
        Me.TxtCelular.Name = "TxtCelular"
        Me.TxtCelular.Size = New System.Drawing.Size(109, 20)
        Me.TxtCelular.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 246)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 157
        Me.Label14.Text = "Celular"
        '
        'TxtTelefono2
        '
        Me.TxtTelefono2.Location = New System.Drawing.Point(271, 215)
        Me.TxtTelefono2.MaxLength = 15
        Me.TxtTelefono2.Name = "TxtTelefono2"
        Me.TxtTelefono2.Size = New System.Drawing.Size(125, 20)
        Me.TxtTelefono2.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(205, 214)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 155
        Me.Label11.Text = "Telefono 2"
        '
        'TxtTelefono
        '
        Me.TxtTelefono.Location = New System.Drawing.Point(87, 216)
        Me.TxtTelefono.MaxLength = 15
        Me.TxtTelefono.Name = "TxtTelefono"
        Me.TxtTelefono.Size = New System.Drawing.Size(109, 20)
        Me.TxtTelefono.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 220)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 13)
        Me.Label12.TabIndex = 154
        Me.Label12.Text = "Telefono 1"
        '
        'TxtProvincia
        '
        Me.TxtProvincia.Location = New System.Drawing.Point(493, 59)
        Me.TxtProvincia.MaxLength = 20
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.Size = New System.Drawing.Size(188, 20)
        Me.TxtProvincia.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(406, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "Provincia"
        '
        'TxtComuna
        '
        Me.TxtComuna.Location = New System.Drawing.Point(493, 33)
        Me.TxtComuna.MaxLength = 20
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.Size = New System.Drawing.Size(188, 20)
        Me.TxtComuna.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(407, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 149
        Me.Label8.Text = "Comuna"
        '
        'TxtDireccion
        '
        Me.TxtDireccion.Location = New System.Drawing.Point(493, 6)
        Me.TxtDireccion.MaxLength = 50
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.ReadOnly = True
        Me.TxtDireccion.Size = New System.Drawing.Size(348, 20)
        Me.TxtDireccion.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(406, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 147
        Me.Label4.Text = "Direccion"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(87, 190)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(256, 20)
        Me.TxtDescripcion.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 195)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Notas"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(87, 87)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(257, 20)
        Me.TxtNombre.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 143
        Me.Label3.Text = "Nombre"
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(259, 61)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 5
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(87, 62)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(163, 20)
        Me.TxtRut.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "Rut"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(287, 6)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer.TabIndex = 1
        Me.TxtIdPer.Visible = False
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(88, 9)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(91, 20)
        Me.DTPFEmision.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "F.Emision"
        '
        'txtIdSucursal
        '
        Me.txtIdSucursal.Location = New System.Drawing.Point(222, 6)
        Me.txtIdSucursal.Name = "txtIdSucursal"
        Me.txtIdSucursal.ReadOnly = True
        Me.txtIdSucursal.Size = New System.Drawing.Size(45, 20)
        Me.txtIdSucursal.TabIndex = 614
        Me.txtIdSucursal.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 66)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 13)
        Me.Label20.TabIndex = 608
        Me.Label20.Text = "Tipo Cotización"
        Me.Label20.Visible = False
        '
        'ComboTipoCotizacion
        '
        Me.ComboTipoCotizacion.FormattingEnabled = True
        Me.ComboTipoCotizacion.Location = New System.Drawing.Point(87, 62)
        Me.ComboTipoCotizacion.Name = "ComboTipoCotizacion"
        Me.ComboTipoCotizacion.Size = New System.Drawing.Size(257, 21)
        Me.ComboTipoCotizacion.TabIndex = 2
        Me.ComboTipoCotizacion.Visible = False
        '
        'TxtCuotas
        '
        Me.TxtCuotas.Location = New System.Drawing.Point(926, 265)
        Me.TxtCuotas.Name = "TxtCuotas"
        Me.TxtCuotas.Size = New System.Drawing.Size(82, 20)
        Me.TxtCuotas.TabIndex = 24
        Me.TxtCuotas.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(1025, 249)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 626
        Me.Label26.Text = "Pago Mes"
        Me.Label26.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(935, 250)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 13)
        Me.Label25.TabIndex = 625
        Me.Label25.Text = "Años Cuotas"
        Me.Label25.Visible = False
        '
        'TxtPago
        '
        Me.TxtPago.Enabled = False
        Me.TxtPago.Location = New System.Drawing.Point(1011, 265)
        Me.TxtPago.MaxLength = 20
        Me.TxtPago.Name = "TxtPago"
        Me.TxtPago.ReadOnly = True
        Me.TxtPago.Size = New System.Drawing.Size(88, 20)
        Me.TxtPago.TabIndex = 623
        Me.TxtPago.Visible = False
        '
        'TxtIdCot
        '
        Me.TxtIdCot.Location = New System.Drawing.Point(84, 15)
        Me.TxtIdCot.Name = "TxtIdCot"
        Me.TxtIdCot.ReadOnly = True
        Me.TxtIdCot.Size = New System.Drawing.Size(28, 20)
        Me.TxtIdCot.TabIndex = 606
        Me.TxtIdCot.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(20, 12)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 587
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(84, 54)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 1
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(14, 54)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 0
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(868, 53)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 12
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 705)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1152, 28)
        Me.PictureBox4.TabIndex = 586
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1005, 53)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 14
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(881, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 23)
        Me.Label1.TabIndex = 582
        Me.Label1.Text = "Cotización Edición"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1152, 36)
        Me.PictureBox3.TabIndex = 585
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1152, 40)
        Me.PictureBox2.TabIndex = 584
        Me.PictureBox2.TabStop = False
        '
        'DGVProductos
        '
        Me.DGVProductos.AllowUserToAddRows = False
        Me.DGVProductos.AllowUserToDeleteRows = False
        Me.DGVProductos.AllowUserToOrderColumns = True
        Me.DGVProductos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVProductos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVProductos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGVProductos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVProductos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCotDet, Me.IdCot, Me.CodProd, Me.NombreProd, Me.UniProd, Me.Ubicacion, Me.Precio, Me.Descuento, Me.Desc, Me.Total, Me.MtTerreno, Me.MtConstruido, Me.Notas})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVProductos.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGVProductos.Location = New System.Drawing.Point(17, 428)
        Me.DGVProductos.Name = "DGVProductos"
        Me.DGVProductos.ReadOnly = True
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVProductos.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGVProductos.RowHeadersWidth = 10
        Me.DGVProductos.Size = New System.Drawing.Size(1035, 138)
        Me.DGVProductos.TabIndex = 7
        '
        'IdCotDet
        '
        Me.IdCotDet.DataPropertyName = "IdCotDet"
        Me.IdCotDet.HeaderText = "IdCotDet"
        Me.IdCotDet.Name = "IdCotDet"
        Me.IdCotDet.ReadOnly = True
        Me.IdCotDet.Visible = False
        '
        'IdCot
        '
        Me.IdCot.DataPropertyName = "IdCot"
        Me.IdCot.HeaderText = "IdCot"
        Me.IdCot.Name = "IdCot"
        Me.IdCot.ReadOnly = True
        Me.IdCot.Visible = False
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
        Me.NombreProd.Width = 320
        '
        'UniProd
        '
        Me.UniProd.DataPropertyName = "UniProd"
        Me.UniProd.HeaderText = "Unidad"
        Me.UniProd.Name = "UniProd"
        Me.UniProd.ReadOnly = True
        Me.UniProd.Width = 70
        '
        'Ubicacion
        '
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicación"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.ReadOnly = True
        Me.Ubicacion.Width = 80
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle14.Format = "N2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle14
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 80
        '
        'Descuento
        '
        Me.Descuento.DataPropertyName = "pdescuento"
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.Descuento.DefaultCellStyle = DataGridViewCellStyle15
        Me.Descuento.HeaderText = "Desc. %"
        Me.Descuento.Name = "Descuento"
        Me.Descuento.ReadOnly = True
        Me.Descuento.Width = 80
        '
        'Desc
        '
        Me.Desc.DataPropertyName = "Desc"
        DataGridViewCellStyle16.Format = "N2"
        Me.Desc.DefaultCellStyle = DataGridViewCellStyle16
        Me.Desc.HeaderText = "Desc"
        Me.Desc.Name = "Desc"
        Me.Desc.ReadOnly = True
        '
        'Total
        '
        Me.Total.DataPropertyName = "total"
        DataGridViewCellStyle17.Format = "N2"
        Me.Total.DefaultCellStyle = DataGridViewCellStyle17
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        '
        'MtTerreno
        '
        Me.MtTerreno.DataPropertyName = "MtTerreno"
        Me.MtTerreno.HeaderText = "Mt. Terreno"
        Me.MtTerreno.Name = "MtTerreno"
        Me.MtTerreno.ReadOnly = True
        Me.MtTerreno.Width = 85
        '
        'MtConstruido
        '
        Me.MtConstruido.DataPropertyName = "MtConstruido"
        Me.MtConstruido.HeaderText = "Mt. Construido"
        Me.MtConstruido.Name = "MtConstruido"
        Me.MtConstruido.ReadOnly = True
        '
        'Notas
        '
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        Me.Notas.Width = 240
        '
        'PanelProductos
        '
        Me.PanelProductos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelProductos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelProductos.Controls.Add(Me.ButtonProdBorrar)
        Me.PanelProductos.Controls.Add(Me.ButtonProdEditar)
        Me.PanelProductos.Controls.Add(Me.ButtonProdNuevo)
        Me.PanelProductos.Location = New System.Drawing.Point(1058, 428)
        Me.PanelProductos.Name = "PanelProductos"
        Me.PanelProductos.Size = New System.Drawing.Size(79, 138)
        Me.PanelProductos.TabIndex = 605
        '
        'ButtonProdBorrar
        '
        Me.ButtonProdBorrar.Location = New System.Drawing.Point(9, 49)
        Me.ButtonProdBorrar.Name = "ButtonProdBorrar"
        Me.ButtonProdBorrar.Size = New System.Drawing.Size(62, 20)
        Me.ButtonProdBorrar.TabIndex = 2
        Me.ButtonProdBorrar.Text = "Eliminar"
        Me.ButtonProdBorrar.UseVisualStyleBackColor = True
        '
        'ButtonProdEditar
        '
        Me.ButtonProdEditar.Location = New System.Drawing.Point(9, 26)
        Me.ButtonProdEditar.Name = "ButtonProdEditar"
        Me.ButtonProdEditar.Size = New System.Drawing.Size(62, 20)
        Me.ButtonProdEditar.TabIndex = 1
        Me.ButtonProdEditar.Text = "Editar"
        Me.ButtonProdEditar.UseVisualStyleBackColor = True
        '
        'ButtonProdNuevo
        '
        Me.ButtonProdNuevo.Location = New System.Drawing.Point(8, 3)
        Me.ButtonProdNuevo.Name = "ButtonProdNuevo"
        Me.ButtonProdNuevo.Size = New System.Drawing.Size(62, 20)
        Me.ButtonProdNuevo.TabIndex = 0
        Me.ButtonProdNuevo.Text = "Nuevo"
        Me.ButtonProdNuevo.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(20, 404)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 13)
        Me.Label19.TabIndex = 606
        Me.Label19.Text = "Productos"
        '
        'TxtIdCotizacion
        '
        Me.TxtIdCotizacion.Location = New System.Drawing.Point(180, 4)
        Me.TxtIdCotizacion.Name = "TxtIdCotizacion"
        Me.TxtIdCotizacion.ReadOnly = True
        Me.TxtIdCotizacion.Size = New System.Drawing.Size(51, 20)
        Me.TxtIdCotizacion.TabIndex = 606
        '
        'TxtIdAtencion
        '
        Me.TxtIdAtencion.Location = New System.Drawing.Point(63, 77)
        Me.TxtIdAtencion.Name = "TxtIdAtencion"
        Me.TxtIdAtencion.ReadOnly = True
        Me.TxtIdAtencion.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAtencion.TabIndex = 602
        Me.TxtIdAtencion.Visible = False
        '
        'PanelEstados
        '
        Me.PanelEstados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelEstados.Controls.Add(Me.Label18)
        Me.PanelEstados.Controls.Add(Me.TxtCodProy)
        Me.PanelEstados.Controls.Add(Me.Label5)
        Me.PanelEstados.Controls.Add(Me.TxtNroCot)
        Me.PanelEstados.Location = New System.Drawing.Point(905, 81)
        Me.PanelEstados.Name = "PanelEstados"
        Me.PanelEstados.Size = New System.Drawing.Size(199, 86)
        Me.PanelEstados.TabIndex = 605
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(291, 54)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(100, 19)
        Me.ButtonImprimir.TabIndex = 4
        Me.ButtonImprimir.Text = "Imprimir C/detalle"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ComboBoxFormato
        '
        Me.ComboBoxFormato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFormato.Enabled = False
        Me.ComboBoxFormato.FormattingEnabled = True
        Me.ComboBoxFormato.Location = New System.Drawing.Point(486, 52)
        Me.ComboBoxFormato.Name = "ComboBoxFormato"
        Me.ComboBoxFormato.Size = New System.Drawing.Size(337, 21)
        Me.ComboBoxFormato.TabIndex = 5
        Me.ComboBoxFormato.Visible = False
        '
        'ButtonImprimir2
        '
        Me.ButtonImprimir2.Location = New System.Drawing.Point(396, 54)
        Me.ButtonImprimir2.Name = "ButtonImprimir2"
        Me.ButtonImprimir2.Size = New System.Drawing.Size(84, 19)
        Me.ButtonImprimir2.TabIndex = 607
        Me.ButtonImprimir2.Text = "Imprimir"
        Me.ButtonImprimir2.UseVisualStyleBackColor = True
        '
        'PanelResumenCotiz
        '
        Me.PanelResumenCotiz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelResumenCotiz.Controls.Add(Me.TxtMontoCotiz)
        Me.PanelResumenCotiz.Controls.Add(Me.Label33)
        Me.PanelResumenCotiz.Controls.Add(Me.Label31)
        Me.PanelResumenCotiz.Controls.Add(Me.TxtResCotiz)
        Me.PanelResumenCotiz.Controls.Add(Me.Label32)
        Me.PanelResumenCotiz.Controls.Add(Me.TxtPieCotiz)
        Me.PanelResumenCotiz.Location = New System.Drawing.Point(905, 291)
        Me.PanelResumenCotiz.Name = "PanelResumenCotiz"
        Me.PanelResumenCotiz.Size = New System.Drawing.Size(199, 86)
        Me.PanelResumenCotiz.TabIndex = 627
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(112, 13)
        Me.Label31.TabIndex = 605
        Me.Label31.Text = "Total Cotización:    UF"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(7, 37)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(108, 13)
        Me.Label32.TabIndex = 609
        Me.Label32.Text = "Pie:                       UF"
        '
        'TxtPieCotiz
        '
        Me.TxtPieCotiz.Location = New System.Drawing.Point(115, 31)
        Me.TxtPieCotiz.Name = "TxtPieCotiz"
        Me.TxtPieCotiz.ReadOnly = True
        Me.TxtPieCotiz.Size = New System.Drawing.Size(77, 20)
        Me.TxtPieCotiz.TabIndex = 607
        Me.TxtPieCotiz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtResCotiz
        '
        Me.TxtResCotiz.Location = New System.Drawing.Point(115, 5)
        Me.TxtResCotiz.Name = "TxtResCotiz"
        Me.TxtResCotiz.ReadOnly = True
        Me.TxtResCotiz.Size = New System.Drawing.Size(77, 20)
        Me.TxtResCotiz.TabIndex = 608
        Me.TxtResCotiz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(7, 63)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(107, 13)
        Me.Label33.TabIndex = 610
        Me.Label33.Text = "Monto Finan.:       UF"
        '
        'TxtMontoCotiz
        '
        Me.TxtMontoCotiz.Location = New System.Drawing.Point(115, 57)
        Me.TxtMontoCotiz.Name = "TxtMontoCotiz"
        Me.TxtMontoCotiz.ReadOnly = True
        Me.TxtMontoCotiz.Size = New System.Drawing.Size(77, 20)
        Me.TxtMontoCotiz.TabIndex = 611
        Me.TxtMontoCotiz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FormVICotizacionE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1152, 733)
        Me.Controls.Add(Me.PanelResumenCotiz)
        Me.Controls.Add(Me.ButtonImprimir2)
        Me.Controls.Add(Me.ComboBoxFormato)
        Me.Controls.Add(Me.PanelEstados)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.PanelProductos)
        Me.Controls.Add(Me.DGVProductos)
        Me.Controls.Add(Me.TxtCuotas)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.TxtPago)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.TxtIdCot)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DGVAdjuntos)
        Me.Controls.Add(Me.PanelAdjuntos)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DGVParametros)
        Me.Controls.Add(Me.PanelParametros)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Name = "FormVICotizacionE"
        Me.Text = "Cotización"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGVAdjuntos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAdjuntos.ResumeLayout(False)
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelParametros.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.GbMoneda.ResumeLayout(False)
        Me.GbMoneda.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVProductos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProductos.ResumeLayout(False)
        Me.PanelEstados.ResumeLayout(False)
        Me.PanelEstados.PerformLayout()
        Me.PanelResumenCotiz.ResumeLayout(False)
        Me.PanelResumenCotiz.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
