<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraSREditMult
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormECompraSREditMult))
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ComboEstadoLinea = New System.Windows.Forms.ComboBox()
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonAyudaUrgencia = New System.Windows.Forms.Button()
        Me.ButtonAyudaUniEmbalaje = New System.Windows.Forms.Button()
        Me.ButtonAyudaRecurso1 = New System.Windows.Forms.Button()
        Me.TxtIdSDetalle = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtUrgencia = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtFactor = New System.Windows.Forms.TextBox()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboTipoUsoB = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonAyudaClaseB = New System.Windows.Forms.Button()
        Me.TxtClaseB = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonBuscarB = New System.Windows.Forms.Button()
        Me.ComboVigenteB = New System.Windows.Forms.ComboBox()
        Me.ComboTipoCostoB = New System.Windows.Forms.ComboBox()
        Me.ComboConStockB = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtNombreClaseB = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtIdRecB = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtNombreB = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdRecurso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vigente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TarifaNeta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonSeleccionarB = New System.Windows.Forms.Button()
        Me.ButtonImprimirB = New System.Windows.Forms.Button()
        Me.ButtonNuevoB = New System.Windows.Forms.Button()
        Me.ButtonEditarB = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(981, 14)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 434
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ComboEstadoLinea
        '
        Me.ComboEstadoLinea.FormattingEnabled = True
        Me.ComboEstadoLinea.Location = New System.Drawing.Point(106, 244)
        Me.ComboEstadoLinea.Name = "ComboEstadoLinea"
        Me.ComboEstadoLinea.Size = New System.Drawing.Size(130, 21)
        Me.ComboEstadoLinea.TabIndex = 413
        Me.ComboEstadoLinea.Visible = False
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(103, 87)
        Me.TxtUniEmbalaje.MaxLength = 20
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.ReadOnly = True
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(106, 20)
        Me.TxtUniEmbalaje.TabIndex = 429
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 430
        Me.Label2.Text = "Unidad Embalaje"
        '
        'ButtonAyudaUrgencia
        '
        Me.ButtonAyudaUrgencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUrgencia.Location = New System.Drawing.Point(215, 183)
        Me.ButtonAyudaUrgencia.Name = "ButtonAyudaUrgencia"
        Me.ButtonAyudaUrgencia.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUrgencia.TabIndex = 417
        Me.ButtonAyudaUrgencia.Text = "?"
        Me.ButtonAyudaUrgencia.UseVisualStyleBackColor = True
        '
        'ButtonAyudaUniEmbalaje
        '
        Me.ButtonAyudaUniEmbalaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUniEmbalaje.Location = New System.Drawing.Point(216, 88)
        Me.ButtonAyudaUniEmbalaje.Name = "ButtonAyudaUniEmbalaje"
        Me.ButtonAyudaUniEmbalaje.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUniEmbalaje.TabIndex = 414
        Me.ButtonAyudaUniEmbalaje.Text = "?"
        Me.ButtonAyudaUniEmbalaje.UseVisualStyleBackColor = True
        '
        'ButtonAyudaRecurso1
        '
        Me.ButtonAyudaRecurso1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso1.Location = New System.Drawing.Point(46, 280)
        Me.ButtonAyudaRecurso1.Name = "ButtonAyudaRecurso1"
        Me.ButtonAyudaRecurso1.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso1.TabIndex = 7000
        Me.ButtonAyudaRecurso1.Text = "?"
        Me.ButtonAyudaRecurso1.UseVisualStyleBackColor = True
        Me.ButtonAyudaRecurso1.Visible = False
        '
        'TxtIdSDetalle
        '
        Me.TxtIdSDetalle.Location = New System.Drawing.Point(102, 15)
        Me.TxtIdSDetalle.Name = "TxtIdSDetalle"
        Me.TxtIdSDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSDetalle.TabIndex = 426
        Me.TxtIdSDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSDetalle.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(694, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(272, 23)
        Me.Label12.TabIndex = 425
        Me.Label12.Text = "Solicitud de Recursos Edición"
        '
        'TxtUrgencia
        '
        Me.TxtUrgencia.Location = New System.Drawing.Point(103, 183)
        Me.TxtUrgencia.MaxLength = 15
        Me.TxtUrgencia.Name = "TxtUrgencia"
        Me.TxtUrgencia.ReadOnly = True
        Me.TxtUrgencia.Size = New System.Drawing.Size(106, 20)
        Me.TxtUrgencia.TabIndex = 416
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 186)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 423
        Me.Label9.Text = "Urgencia"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(103, 139)
        Me.TxtNotas.MaxLength = 60
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(169, 38)
        Me.TxtNotas.TabIndex = 416
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 141)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 422
        Me.Label8.Text = "Notas"
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(209, 213)
        Me.TxtFactor.MaxLength = 15
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.Size = New System.Drawing.Size(89, 20)
        Me.TxtFactor.TabIndex = 409
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtFactor.Visible = False
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(103, 113)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 415
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 421
        Me.Label7.Text = "Cantidad"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 247)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 419
        Me.Label4.Text = "Estado"
        Me.Label4.Visible = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(104, 210)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 418
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1012, 38)
        Me.PictureBox3.TabIndex = 427
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1012, 45)
        Me.PictureBox2.TabIndex = 424
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 452)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1012, 33)
        Me.PictureBox1.TabIndex = 417
        Me.PictureBox1.TabStop = False
        '
        'ComboTipoUsoB
        '
        Me.ComboTipoUsoB.FormattingEnabled = True
        Me.ComboTipoUsoB.Location = New System.Drawing.Point(75, 272)
        Me.ComboTipoUsoB.Name = "ComboTipoUsoB"
        Me.ComboTipoUsoB.Size = New System.Drawing.Size(116, 21)
        Me.ComboTipoUsoB.TabIndex = 408
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 454
        Me.Label11.Text = "Tipo Uso"
        '
        'ButtonAyudaClaseB
        '
        Me.ButtonAyudaClaseB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClaseB.Location = New System.Drawing.Point(173, 164)
        Me.ButtonAyudaClaseB.Name = "ButtonAyudaClaseB"
        Me.ButtonAyudaClaseB.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClaseB.TabIndex = 403
        Me.ButtonAyudaClaseB.Text = "?"
        Me.ButtonAyudaClaseB.UseVisualStyleBackColor = True
        '
        'TxtClaseB
        '
        Me.TxtClaseB.Location = New System.Drawing.Point(75, 163)
        Me.TxtClaseB.Name = "TxtClaseB"
        Me.TxtClaseB.Size = New System.Drawing.Size(92, 20)
        Me.TxtClaseB.TabIndex = 402
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 166)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 13)
        Me.Label13.TabIndex = 452
        Me.Label13.Text = "Clase Cod."
        '
        'ButtonBuscarB
        '
        Me.ButtonBuscarB.Location = New System.Drawing.Point(75, 338)
        Me.ButtonBuscarB.Name = "ButtonBuscarB"
        Me.ButtonBuscarB.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscarB.TabIndex = 410
        Me.ButtonBuscarB.Text = "Buscar"
        Me.ButtonBuscarB.UseVisualStyleBackColor = True
        '
        'ComboVigenteB
        '
        Me.ComboVigenteB.FormattingEnabled = True
        Me.ComboVigenteB.Location = New System.Drawing.Point(75, 299)
        Me.ComboVigenteB.Name = "ComboVigenteB"
        Me.ComboVigenteB.Size = New System.Drawing.Size(52, 21)
        Me.ComboVigenteB.TabIndex = 409
        '
        'ComboTipoCostoB
        '
        Me.ComboTipoCostoB.FormattingEnabled = True
        Me.ComboTipoCostoB.Location = New System.Drawing.Point(75, 219)
        Me.ComboTipoCostoB.Name = "ComboTipoCostoB"
        Me.ComboTipoCostoB.Size = New System.Drawing.Size(116, 21)
        Me.ComboTipoCostoB.TabIndex = 406
        '
        'ComboConStockB
        '
        Me.ComboConStockB.FormattingEnabled = True
        Me.ComboConStockB.Location = New System.Drawing.Point(75, 245)
        Me.ComboConStockB.Name = "ComboConStockB"
        Me.ComboConStockB.Size = New System.Drawing.Size(52, 21)
        Me.ComboConStockB.TabIndex = 407
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 302)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 451
        Me.Label14.Text = "Vigente"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 222)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 450
        Me.Label15.Text = "Tipo Costo"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 248)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 13)
        Me.Label16.TabIndex = 449
        Me.Label16.Text = "Con Stock"
        '
        'TxtNombreClaseB
        '
        Me.TxtNombreClaseB.Location = New System.Drawing.Point(75, 191)
        Me.TxtNombreClaseB.Name = "TxtNombreClaseB"
        Me.TxtNombreClaseB.Size = New System.Drawing.Size(116, 20)
        Me.TxtNombreClaseB.TabIndex = 404
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 194)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 13)
        Me.Label17.TabIndex = 448
        Me.Label17.Text = "Clase Nomb."
        '
        'TxtIdRecB
        '
        Me.TxtIdRecB.Location = New System.Drawing.Point(75, 137)
        Me.TxtIdRecB.Name = "TxtIdRecB"
        Me.TxtIdRecB.Size = New System.Drawing.Size(116, 20)
        Me.TxtIdRecB.TabIndex = 401
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 141)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.TabIndex = 447
        Me.Label18.Text = "Codigo"
        '
        'TxtNombreB
        '
        Me.TxtNombreB.Location = New System.Drawing.Point(75, 112)
        Me.TxtNombreB.Name = "TxtNombreB"
        Me.TxtNombreB.Size = New System.Drawing.Size(116, 20)
        Me.TxtNombreB.TabIndex = 400
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 115)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 13)
        Me.Label19.TabIndex = 446
        Me.Label19.Text = "Nombre"
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(2, 88)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(204, 358)
        Me.PictureBox4.TabIndex = 445
        Me.PictureBox4.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdRecurso, Me.IdRec, Me.Nombre, Me.Unidad, Me.NombreClase, Me.Clase, Me.ConStock, Me.TipoCosto, Me.Vigente, Me.TarifaNeta})
        Me.DGVBuscar.Location = New System.Drawing.Point(212, 88)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(473, 358)
        Me.DGVBuscar.TabIndex = 444
        '
        'IdRecurso
        '
        Me.IdRecurso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRecurso.DataPropertyName = "IdRecurso"
        Me.IdRecurso.HeaderText = "IdRecurso"
        Me.IdRecurso.Name = "IdRecurso"
        Me.IdRecurso.ReadOnly = True
        Me.IdRecurso.Visible = False
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.MinimumWidth = 80
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.FillWeight = 450.0!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 250
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.MinimumWidth = 100
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        '
        'NombreClase
        '
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.HeaderText = "Nombre Clase"
        Me.NombreClase.MinimumWidth = 300
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        '
        'Clase
        '
        Me.Clase.DataPropertyName = "Clase"
        Me.Clase.HeaderText = "Clase"
        Me.Clase.MinimumWidth = 80
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        '
        'ConStock
        '
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.HeaderText = "C/Stock"
        Me.ConStock.MinimumWidth = 80
        Me.ConStock.Name = "ConStock"
        Me.ConStock.ReadOnly = True
        '
        'TipoCosto
        '
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo Costo"
        Me.TipoCosto.MinimumWidth = 100
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        '
        'Vigente
        '
        Me.Vigente.DataPropertyName = "Vigente"
        Me.Vigente.HeaderText = "Vigente"
        Me.Vigente.MinimumWidth = 100
        Me.Vigente.Name = "Vigente"
        Me.Vigente.ReadOnly = True
        '
        'TarifaNeta
        '
        Me.TarifaNeta.DataPropertyName = "TarifaNeta"
        Me.TarifaNeta.HeaderText = "TarifaNeta"
        Me.TarifaNeta.Name = "TarifaNeta"
        Me.TarifaNeta.ReadOnly = True
        Me.TarifaNeta.Visible = False
        '
        'ButtonSeleccionarB
        '
        Me.ButtonSeleccionarB.Location = New System.Drawing.Point(867, 50)
        Me.ButtonSeleccionarB.Name = "ButtonSeleccionarB"
        Me.ButtonSeleccionarB.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionarB.TabIndex = 411
        Me.ButtonSeleccionarB.Text = "Seleccionar"
        Me.ButtonSeleccionarB.UseVisualStyleBackColor = True
        '
        'ButtonImprimirB
        '
        Me.ButtonImprimirB.Location = New System.Drawing.Point(101, 49)
        Me.ButtonImprimirB.Name = "ButtonImprimirB"
        Me.ButtonImprimirB.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimirB.TabIndex = 420
        Me.ButtonImprimirB.Text = "Imprimir"
        Me.ButtonImprimirB.UseVisualStyleBackColor = True
        '
        'ButtonNuevoB
        '
        Me.ButtonNuevoB.Location = New System.Drawing.Point(12, 49)
        Me.ButtonNuevoB.Name = "ButtonNuevoB"
        Me.ButtonNuevoB.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevoB.TabIndex = 419
        Me.ButtonNuevoB.Text = "Nuevo"
        Me.ButtonNuevoB.UseVisualStyleBackColor = True
        '
        'ButtonEditarB
        '
        Me.ButtonEditarB.Location = New System.Drawing.Point(243, 49)
        Me.ButtonEditarB.Name = "ButtonEditarB"
        Me.ButtonEditarB.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditarB.TabIndex = 421
        Me.ButtonEditarB.Text = "Editar"
        Me.ButtonEditarB.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(115, 283)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 13)
        Me.Label10.TabIndex = 433
        Me.Label10.Text = "Ayuda desde Presupuesto"
        Me.Label10.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TxtUnidad)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtIdRec)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtIdSDetalle)
        Me.Panel1.Controls.Add(Me.ButtonGrabar)
        Me.Panel1.Controls.Add(Me.TxtUniEmbalaje)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtCantidad)
        Me.Panel1.Controls.Add(Me.TxtFactor)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TxtNotas)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TxtUrgencia)
        Me.Panel1.Controls.Add(Me.ButtonAyudaUniEmbalaje)
        Me.Panel1.Controls.Add(Me.ButtonAyudaUrgencia)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboEstadoLinea)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.ButtonAyudaRecurso1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Location = New System.Drawing.Point(691, 88)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(310, 358)
        Me.Panel1.TabIndex = 459
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(102, 60)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(89, 20)
        Me.TxtUnidad.TabIndex = 507
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 505
        Me.Label5.Text = "Unidad"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(102, 34)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(171, 20)
        Me.TxtNombre.TabIndex = 506
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 504
        Me.Label3.Text = "Nombre"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(102, 9)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec.TabIndex = 502
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 503
        Me.Label1.Text = "Codigo Recurso"
        '
        'FormECompraSREditMult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 485)
        Me.Controls.Add(Me.ButtonSeleccionarB)
        Me.Controls.Add(Me.ButtonImprimirB)
        Me.Controls.Add(Me.ButtonNuevoB)
        Me.Controls.Add(Me.ButtonEditarB)
        Me.Controls.Add(Me.ComboTipoUsoB)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ButtonAyudaClaseB)
        Me.Controls.Add(Me.TxtClaseB)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ButtonBuscarB)
        Me.Controls.Add(Me.ComboVigenteB)
        Me.Controls.Add(Me.ComboTipoCostoB)
        Me.Controls.Add(Me.ComboConStockB)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxtNombreClaseB)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TxtIdRecB)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TxtNombreB)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FormECompraSREditMult"
        Me.Text = "Solicitud de Recursos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ComboEstadoLinea As System.Windows.Forms.ComboBox
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaUrgencia As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaUniEmbalaje As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaRecurso1 As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdSDetalle As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtUrgencia As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboTipoUsoB As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaClaseB As System.Windows.Forms.Button
    Friend WithEvents TxtClaseB As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscarB As System.Windows.Forms.Button
    Friend WithEvents ComboVigenteB As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTipoCostoB As System.Windows.Forms.ComboBox
    Friend WithEvents ComboConStockB As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreClaseB As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRecB As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreB As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonSeleccionarB As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimirB As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevoB As System.Windows.Forms.Button
    Friend WithEvents ButtonEditarB As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents IdRecurso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vigente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TarifaNeta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
