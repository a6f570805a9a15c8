Partial Class FormERecursos
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormERecursos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelUniEmbalaje = New System.Windows.Forms.Panel()
        Me.ButtonUniBorrar = New System.Windows.Forms.Button()
        Me.ButtonUniEditar = New System.Windows.Forms.Button()
        Me.ButtonUniNueva = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.ComboTipo = New System.Windows.Forms.ComboBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.PanelVendible = New System.Windows.Forms.Panel()
        Me.ChkReceta = New System.Windows.Forms.CheckBox()
        Me.CHKComprable = New System.Windows.Forms.CheckBox()
        Me.CHKVendible = New System.Windows.Forms.CheckBox()
        Me.ButtonAyudaUnidad = New System.Windows.Forms.Button()
        Me.ComboBienServ = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.ButtonAyudaClase = New System.Windows.Forms.Button()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboConStock = New System.Windows.Forms.ComboBox()
        Me.ComboTipoCosto = New System.Windows.Forms.ComboBox()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.TxtNombreClase = New System.Windows.Forms.TextBox()
        Me.TxtClase = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelCambiaRecurso = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.TxtUnidadN = New System.Windows.Forms.TextBox()
        Me.TxtUnidadV = New System.Windows.Forms.TextBox()
        Me.ButtonSalirCambiaRecurso = New System.Windows.Forms.Button()
        Me.ButtonGrabar2 = New System.Windows.Forms.Button()
        Me.TxtNombreN2 = New System.Windows.Forms.TextBox()
        Me.TxtNombreA2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaRecursoN2 = New System.Windows.Forms.Button()
        Me.TxtIdRecN2 = New System.Windows.Forms.TextBox()
        Me.TxtIdRecA2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonStock = New System.Windows.Forms.Button()
        Me.ButtonCompras = New System.Windows.Forms.Button()
        Me.DGVUniEmbalaje = New System.Windows.Forms.DataGridView()
        Me.UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Factor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtPUCompra = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtPCostoPromedio = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonDuplicar = New System.Windows.Forms.Button()
        Me.PanelCostos = New System.Windows.Forms.Panel()
        Me.TxtPCProm = New System.Windows.Forms.TextBox()
        Me.ButtonPrecios = New System.Windows.Forms.Button()
        Me.ButtonGrabarCosto = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButtonEspNueva = New System.Windows.Forms.Button()
        Me.ButtonEspBorrar = New System.Windows.Forms.Button()
        Me.ButtonEspEditar = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PanelEspTecnicas = New System.Windows.Forms.Panel()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.IdAdjunto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Archivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ofdArchivo = New System.Windows.Forms.OpenFileDialog()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonCambiaUnidad = New System.Windows.Forms.Button()
        Me.ButtonCambiaRecurso = New System.Windows.Forms.Button()
        Me.PanelPCosto = New System.Windows.Forms.Panel()
        Me.ButtonVer_His = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtIdRec3 = New System.Windows.Forms.TextBox()
        Me.TxtNombre3 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtUnidadA3 = New System.Windows.Forms.TextBox()
        Me.TxtUnidadN3 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaUnidadA3 = New System.Windows.Forms.Button()
        Me.ButtonAyudaUnidadN3 = New System.Windows.Forms.Button()
        Me.TxtFactorN3 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ButtonGrabarCambioUnidad = New System.Windows.Forms.Button()
        Me.ButtonSalirCambiaUnidad = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PanelCambiaUnidad = New System.Windows.Forms.Panel()
        Me.TabDetalle = New System.Windows.Forms.TabControl()
        Me.TabUni = New System.Windows.Forms.TabPage()
        Me.TabReceta = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtTotalReceta = New System.Windows.Forms.TextBox()
        Me.PanelRecursos = New System.Windows.Forms.Panel()
        Me.ButtonVerRecurso = New System.Windows.Forms.Button()
        Me.ButtonRecBorrar = New System.Windows.Forms.Button()
        Me.ButtonRecEditar = New System.Windows.Forms.Button()
        Me.ButtonRecNueva = New System.Windows.Forms.Button()
        Me.DGVRecetas = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comentario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txt_descrec = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PanelUniEmbalaje.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        Me.PanelVendible.SuspendLayout()
        Me.PanelCambiaRecurso.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVUniEmbalaje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCostos.SuspendLayout()
        Me.PanelEspTecnicas.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPCosto.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCambiaUnidad.SuspendLayout()
        Me.TabDetalle.SuspendLayout()
        Me.TabUni.SuspendLayout()
        Me.TabReceta.SuspendLayout()
        Me.PanelRecursos.SuspendLayout()
        CType(Me.DGVRecetas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelUniEmbalaje
        '
        Me.PanelUniEmbalaje.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelUniEmbalaje.Controls.Add(Me.ButtonUniBorrar)
        Me.PanelUniEmbalaje.Controls.Add(Me.ButtonUniEditar)
        Me.PanelUniEmbalaje.Controls.Add(Me.ButtonUniNueva)
        Me.PanelUniEmbalaje.Location = New System.Drawing.Point(799, 24)
        Me.PanelUniEmbalaje.Name = "PanelUniEmbalaje"
        Me.PanelUniEmbalaje.Size = New System.Drawing.Size(77, 113)
        Me.PanelUniEmbalaje.TabIndex = 69
        '
        'ButtonUniBorrar
        '
        Me.ButtonUniBorrar.Location = New System.Drawing.Point(6, 68)
        Me.ButtonUniBorrar.Name = "ButtonUniBorrar"
        Me.ButtonUniBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonUniBorrar.TabIndex = 10
        Me.ButtonUniBorrar.Text = "Eliminar"
        Me.ButtonUniBorrar.UseVisualStyleBackColor = True
        '
        'ButtonUniEditar
        '
        Me.ButtonUniEditar.Location = New System.Drawing.Point(6, 42)
        Me.ButtonUniEditar.Name = "ButtonUniEditar"
        Me.ButtonUniEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonUniEditar.TabIndex = 9
        Me.ButtonUniEditar.Text = "Editar"
        Me.ButtonUniEditar.UseVisualStyleBackColor = True
        '
        'ButtonUniNueva
        '
        Me.ButtonUniNueva.Location = New System.Drawing.Point(6, 16)
        Me.ButtonUniNueva.Name = "ButtonUniNueva"
        Me.ButtonUniNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonUniNueva.TabIndex = 8
        Me.ButtonUniNueva.Text = "Nuevo"
        Me.ButtonUniNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ComboTipo)
        Me.PanelCabeza.Controls.Add(Me.Label78)
        Me.PanelCabeza.Controls.Add(Me.PanelVendible)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaUnidad)
        Me.PanelCabeza.Controls.Add(Me.ComboBienServ)
        Me.PanelCabeza.Controls.Add(Me.Label77)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaClase)
        Me.PanelCabeza.Controls.Add(Me.TxtUnidad)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.ComboConStock)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoCosto)
        Me.PanelCabeza.Controls.Add(Me.ComboVigente)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreClase)
        Me.PanelCabeza.Controls.Add(Me.TxtClase)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtIdRec)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Location = New System.Drawing.Point(12, 78)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(894, 131)
        Me.PanelCabeza.TabIndex = 68
        '
        'ComboTipo
        '
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(654, 105)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(99, 21)
        Me.ComboTipo.TabIndex = 414
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(571, 108)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(28, 13)
        Me.Label78.TabIndex = 415
        Me.Label78.Text = "Tipo"
        '
        'PanelVendible
        '
        Me.PanelVendible.Controls.Add(Me.ChkReceta)
        Me.PanelVendible.Controls.Add(Me.CHKComprable)
        Me.PanelVendible.Controls.Add(Me.CHKVendible)
        Me.PanelVendible.Location = New System.Drawing.Point(296, 93)
        Me.PanelVendible.Name = "PanelVendible"
        Me.PanelVendible.Size = New System.Drawing.Size(259, 30)
        Me.PanelVendible.TabIndex = 53
        '
        'ChkReceta
        '
        Me.ChkReceta.AutoSize = True
        Me.ChkReceta.Location = New System.Drawing.Point(173, 5)
        Me.ChkReceta.Name = "ChkReceta"
        Me.ChkReceta.Size = New System.Drawing.Size(61, 17)
        Me.ChkReceta.TabIndex = 53
        Me.ChkReceta.Text = "Receta"
        Me.ChkReceta.UseVisualStyleBackColor = True
        '
        'CHKComprable
        '
        Me.CHKComprable.AutoSize = True
        Me.CHKComprable.Location = New System.Drawing.Point(20, 5)
        Me.CHKComprable.Name = "CHKComprable"
        Me.CHKComprable.Size = New System.Drawing.Size(76, 17)
        Me.CHKComprable.TabIndex = 51
        Me.CHKComprable.Text = "Comprable"
        Me.CHKComprable.UseVisualStyleBackColor = True
        '
        'CHKVendible
        '
        Me.CHKVendible.AutoSize = True
        Me.CHKVendible.Location = New System.Drawing.Point(98, 5)
        Me.CHKVendible.Name = "CHKVendible"
        Me.CHKVendible.Size = New System.Drawing.Size(67, 17)
        Me.CHKVendible.TabIndex = 52
        Me.CHKVendible.Text = "Vendible"
        Me.CHKVendible.UseVisualStyleBackColor = True
        '
        'ButtonAyudaUnidad
        '
        Me.ButtonAyudaUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidad.Location = New System.Drawing.Point(707, 42)
        Me.ButtonAyudaUnidad.Name = "ButtonAyudaUnidad"
        Me.ButtonAyudaUnidad.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidad.TabIndex = 2
        Me.ButtonAyudaUnidad.Text = "?"
        Me.ButtonAyudaUnidad.UseVisualStyleBackColor = True
        '
        'ComboBienServ
        '
        Me.ComboBienServ.FormattingEnabled = True
        Me.ComboBienServ.Location = New System.Drawing.Point(654, 78)
        Me.ComboBienServ.Name = "ComboBienServ"
        Me.ComboBienServ.Size = New System.Drawing.Size(99, 21)
        Me.ComboBienServ.TabIndex = 412
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(571, 81)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(71, 13)
        Me.Label77.TabIndex = 413
        Me.Label77.Text = "Bien/Servicio"
        '
        'ButtonAyudaClase
        '
        Me.ButtonAyudaClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(162, 67)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 3
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(640, 42)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(63, 20)
        Me.TxtUnidad.TabIndex = 50
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(573, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Unidad"
        '
        'ComboConStock
        '
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(74, 94)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(44, 21)
        Me.ComboConStock.TabIndex = 5
        '
        'ComboTipoCosto
        '
        Me.ComboTipoCosto.FormattingEnabled = True
        Me.ComboTipoCosto.Location = New System.Drawing.Point(186, 95)
        Me.ComboTipoCosto.Name = "ComboTipoCosto"
        Me.ComboTipoCosto.Size = New System.Drawing.Size(102, 21)
        Me.ComboTipoCosto.TabIndex = 4
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(640, 13)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(44, 21)
        Me.ComboVigente.TabIndex = 0
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(187, 68)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.ReadOnly = True
        Me.TxtNombreClase.Size = New System.Drawing.Size(375, 20)
        Me.TxtNombreClase.TabIndex = 45
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(74, 68)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(85, 20)
        Me.TxtClase.TabIndex = 43
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(74, 42)
        Me.TxtNombre.MaxLength = 120
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(488, 20)
        Me.TxtNombre.TabIndex = 1
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Enabled = False
        Me.TxtIdRec.Location = New System.Drawing.Point(74, 13)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(85, 20)
        Me.TxtIdRec.TabIndex = 41
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Con Stock"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(122, 98)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Tipo Costo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(573, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Vigente"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Clase"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Nombre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Codigo"
        '
        'PanelCambiaRecurso
        '
        Me.PanelCambiaRecurso.BackColor = System.Drawing.SystemColors.Control
        Me.PanelCambiaRecurso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCambiaRecurso.Controls.Add(Me.PictureBox6)
        Me.PanelCambiaRecurso.Controls.Add(Me.TxtUnidadN)
        Me.PanelCambiaRecurso.Controls.Add(Me.TxtUnidadV)
        Me.PanelCambiaRecurso.Controls.Add(Me.ButtonSalirCambiaRecurso)
        Me.PanelCambiaRecurso.Controls.Add(Me.ButtonGrabar2)
        Me.PanelCambiaRecurso.Controls.Add(Me.TxtNombreN2)
        Me.PanelCambiaRecurso.Controls.Add(Me.TxtNombreA2)
        Me.PanelCambiaRecurso.Controls.Add(Me.ButtonAyudaRecursoN2)
        Me.PanelCambiaRecurso.Controls.Add(Me.TxtIdRecN2)
        Me.PanelCambiaRecurso.Controls.Add(Me.TxtIdRecA2)
        Me.PanelCambiaRecurso.Controls.Add(Me.Label12)
        Me.PanelCambiaRecurso.Controls.Add(Me.Label15)
        Me.PanelCambiaRecurso.Controls.Add(Me.Label16)
        Me.PanelCambiaRecurso.Controls.Add(Me.PictureBox7)
        Me.PanelCambiaRecurso.Location = New System.Drawing.Point(44, 23)
        Me.PanelCambiaRecurso.Name = "PanelCambiaRecurso"
        Me.PanelCambiaRecurso.Size = New System.Drawing.Size(638, 194)
        Me.PanelCambiaRecurso.TabIndex = 51
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(-2, 160)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(699, 34)
        Me.PictureBox6.TabIndex = 347
        Me.PictureBox6.TabStop = False
        '
        'TxtUnidadN
        '
        Me.TxtUnidadN.Location = New System.Drawing.Point(509, 101)
        Me.TxtUnidadN.MaxLength = 10
        Me.TxtUnidadN.Multiline = True
        Me.TxtUnidadN.Name = "TxtUnidadN"
        Me.TxtUnidadN.ReadOnly = True
        Me.TxtUnidadN.Size = New System.Drawing.Size(66, 20)
        Me.TxtUnidadN.TabIndex = 330
        '
        'TxtUnidadV
        '
        Me.TxtUnidadV.Location = New System.Drawing.Point(509, 73)
        Me.TxtUnidadV.MaxLength = 10
        Me.TxtUnidadV.Multiline = True
        Me.TxtUnidadV.Name = "TxtUnidadV"
        Me.TxtUnidadV.ReadOnly = True
        Me.TxtUnidadV.Size = New System.Drawing.Size(66, 20)
        Me.TxtUnidadV.TabIndex = 329
        '
        'ButtonSalirCambiaRecurso
        '
        Me.ButtonSalirCambiaRecurso.BackColor = System.Drawing.Color.Tomato
        Me.ButtonSalirCambiaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSalirCambiaRecurso.Location = New System.Drawing.Point(603, 2)
        Me.ButtonSalirCambiaRecurso.Name = "ButtonSalirCambiaRecurso"
        Me.ButtonSalirCambiaRecurso.Size = New System.Drawing.Size(29, 23)
        Me.ButtonSalirCambiaRecurso.TabIndex = 328
        Me.ButtonSalirCambiaRecurso.Text = "X"
        Me.ButtonSalirCambiaRecurso.UseVisualStyleBackColor = False
        '
        'ButtonGrabar2
        '
        Me.ButtonGrabar2.Image = CType(resources.GetObject("ButtonGrabar2.Image"), System.Drawing.Image)
        Me.ButtonGrabar2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar2.Location = New System.Drawing.Point(473, 123)
        Me.ButtonGrabar2.Name = "ButtonGrabar2"
        Me.ButtonGrabar2.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar2.TabIndex = 327
        Me.ButtonGrabar2.Text = "Grabar"
        Me.ButtonGrabar2.UseVisualStyleBackColor = True
        '
        'TxtNombreN2
        '
        Me.TxtNombreN2.Location = New System.Drawing.Point(201, 100)
        Me.TxtNombreN2.MaxLength = 10
        Me.TxtNombreN2.Multiline = True
        Me.TxtNombreN2.Name = "TxtNombreN2"
        Me.TxtNombreN2.ReadOnly = True
        Me.TxtNombreN2.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombreN2.TabIndex = 326
        '
        'TxtNombreA2
        '
        Me.TxtNombreA2.Location = New System.Drawing.Point(201, 73)
        Me.TxtNombreA2.MaxLength = 10
        Me.TxtNombreA2.Multiline = True
        Me.TxtNombreA2.Name = "TxtNombreA2"
        Me.TxtNombreA2.ReadOnly = True
        Me.TxtNombreA2.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombreA2.TabIndex = 325
        '
        'ButtonAyudaRecursoN2
        '
        Me.ButtonAyudaRecursoN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecursoN2.Location = New System.Drawing.Point(177, 100)
        Me.ButtonAyudaRecursoN2.Name = "ButtonAyudaRecursoN2"
        Me.ButtonAyudaRecursoN2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecursoN2.TabIndex = 324
        Me.ButtonAyudaRecursoN2.Text = "?"
        Me.ButtonAyudaRecursoN2.UseVisualStyleBackColor = True
        '
        'TxtIdRecN2
        '
        Me.TxtIdRecN2.Location = New System.Drawing.Point(105, 100)
        Me.TxtIdRecN2.MaxLength = 10
        Me.TxtIdRecN2.Multiline = True
        Me.TxtIdRecN2.Name = "TxtIdRecN2"
        Me.TxtIdRecN2.ReadOnly = True
        Me.TxtIdRecN2.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecN2.TabIndex = 322
        '
        'TxtIdRecA2
        '
        Me.TxtIdRecA2.Location = New System.Drawing.Point(105, 73)
        Me.TxtIdRecA2.MaxLength = 10
        Me.TxtIdRecA2.Multiline = True
        Me.TxtIdRecA2.Name = "TxtIdRecA2"
        Me.TxtIdRecA2.ReadOnly = True
        Me.TxtIdRecA2.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecA2.TabIndex = 321
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 103)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 13)
        Me.Label12.TabIndex = 320
        Me.Label12.Text = "Recurso Nuevo"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 76)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 319
        Me.Label15.Text = "Recurso Actual"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(375, 13)
        Me.Label16.TabIndex = 318
        Me.Label16.Text = "Cambia Recurso de Actual a Nuevo en todo el sistema para la actual empresa"
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox7.Location = New System.Drawing.Point(-2, -5)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(699, 34)
        Me.PictureBox7.TabIndex = 348
        Me.PictureBox7.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(684, 51)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 6
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(24, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 67
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(88, 51)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 15
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(18, 51)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 13
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(604, 51)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 14
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 13)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "Unidades de Embalaje"
        '
        'ButtonStock
        '
        Me.ButtonStock.Location = New System.Drawing.Point(383, 34)
        Me.ButtonStock.Name = "ButtonStock"
        Me.ButtonStock.Size = New System.Drawing.Size(140, 20)
        Me.ButtonStock.TabIndex = 11
        Me.ButtonStock.Text = "Stock Bodega"
        Me.ButtonStock.UseVisualStyleBackColor = True
        Me.ButtonStock.Visible = False
        '
        'ButtonCompras
        '
        Me.ButtonCompras.Location = New System.Drawing.Point(384, 8)
        Me.ButtonCompras.Name = "ButtonCompras"
        Me.ButtonCompras.Size = New System.Drawing.Size(140, 20)
        Me.ButtonCompras.TabIndex = 12
        Me.ButtonCompras.Text = "Detalle de Compras"
        Me.ButtonCompras.UseVisualStyleBackColor = True
        Me.ButtonCompras.Visible = False
        '
        'DGVUniEmbalaje
        '
        Me.DGVUniEmbalaje.AllowUserToAddRows = False
        Me.DGVUniEmbalaje.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVUniEmbalaje.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVUniEmbalaje.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UniEmbalaje, Me.Factor, Me.Precio})
        Me.DGVUniEmbalaje.Location = New System.Drawing.Point(3, 25)
        Me.DGVUniEmbalaje.Name = "DGVUniEmbalaje"
        Me.DGVUniEmbalaje.ReadOnly = True
        Me.DGVUniEmbalaje.Size = New System.Drawing.Size(790, 114)
        Me.DGVUniEmbalaje.TabIndex = 7
        '
        'UniEmbalaje
        '
        Me.UniEmbalaje.DataPropertyName = "UniEmbalaje"
        Me.UniEmbalaje.HeaderText = "Unidad"
        Me.UniEmbalaje.Name = "UniEmbalaje"
        Me.UniEmbalaje.ReadOnly = True
        Me.UniEmbalaje.Width = 200
        '
        'Factor
        '
        Me.Factor.DataPropertyName = "Factor"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Factor.DefaultCellStyle = DataGridViewCellStyle1
        Me.Factor.HeaderText = "Factor"
        Me.Factor.Name = "Factor"
        Me.Factor.ReadOnly = True
        Me.Factor.Width = 200
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 200
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(534, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 23)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Recursos Edición"
        '
        'TxtPUCompra
        '
        Me.TxtPUCompra.Location = New System.Drawing.Point(126, 20)
        Me.TxtPUCompra.Name = "TxtPUCompra"
        Me.TxtPUCompra.ReadOnly = True
        Me.TxtPUCompra.Size = New System.Drawing.Size(98, 20)
        Me.TxtPUCompra.TabIndex = 56
        Me.TxtPUCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(123, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 13)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "Valor Ultima Compra"
        '
        'TxtPCostoPromedio
        '
        Me.TxtPCostoPromedio.Location = New System.Drawing.Point(15, 19)
        Me.TxtPCostoPromedio.Name = "TxtPCostoPromedio"
        Me.TxtPCostoPromedio.Size = New System.Drawing.Size(95, 20)
        Me.TxtPCostoPromedio.TabIndex = 54
        Me.TxtPCostoPromedio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Costo Promedio"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(0, 585)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(942, 28)
        Me.PictureBox4.TabIndex = 60
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(929, 29)
        Me.PictureBox3.TabIndex = 59
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(929, 76)
        Me.PictureBox2.TabIndex = 58
        Me.PictureBox2.TabStop = False
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(158, 51)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 73
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'PanelCostos
        '
        Me.PanelCostos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCostos.Controls.Add(Me.TxtPCProm)
        Me.PanelCostos.Controls.Add(Me.ButtonPrecios)
        Me.PanelCostos.Controls.Add(Me.Label6)
        Me.PanelCostos.Controls.Add(Me.TxtPUCompra)
        Me.PanelCostos.Controls.Add(Me.ButtonStock)
        Me.PanelCostos.Controls.Add(Me.ButtonCompras)
        Me.PanelCostos.Controls.Add(Me.Label9)
        Me.PanelCostos.Location = New System.Drawing.Point(3, 265)
        Me.PanelCostos.Name = "PanelCostos"
        Me.PanelCostos.Size = New System.Drawing.Size(531, 68)
        Me.PanelCostos.TabIndex = 74
        '
        'TxtPCProm
        '
        Me.TxtPCProm.Location = New System.Drawing.Point(21, 20)
        Me.TxtPCProm.Name = "TxtPCProm"
        Me.TxtPCProm.ReadOnly = True
        Me.TxtPCProm.Size = New System.Drawing.Size(96, 20)
        Me.TxtPCProm.TabIndex = 58
        Me.TxtPCProm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonPrecios
        '
        Me.ButtonPrecios.Location = New System.Drawing.Point(39, 41)
        Me.ButtonPrecios.Name = "ButtonPrecios"
        Me.ButtonPrecios.Size = New System.Drawing.Size(140, 20)
        Me.ButtonPrecios.TabIndex = 57
        Me.ButtonPrecios.Text = "Ver Precios"
        Me.ButtonPrecios.UseVisualStyleBackColor = True
        '
        'ButtonGrabarCosto
        '
        Me.ButtonGrabarCosto.Location = New System.Drawing.Point(14, 40)
        Me.ButtonGrabarCosto.Name = "ButtonGrabarCosto"
        Me.ButtonGrabarCosto.Size = New System.Drawing.Size(96, 20)
        Me.ButtonGrabarCosto.TabIndex = 59
        Me.ButtonGrabarCosto.Text = "Grabar Costo"
        Me.ButtonGrabarCosto.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Costo Inicial"
        '
        'ButtonEspNueva
        '
        Me.ButtonEspNueva.Location = New System.Drawing.Point(8, 8)
        Me.ButtonEspNueva.Name = "ButtonEspNueva"
        Me.ButtonEspNueva.Size = New System.Drawing.Size(62, 20)
        Me.ButtonEspNueva.TabIndex = 78
        Me.ButtonEspNueva.Text = "Nuevo"
        Me.ButtonEspNueva.UseVisualStyleBackColor = True
        '
        'ButtonEspBorrar
        '
        Me.ButtonEspBorrar.Location = New System.Drawing.Point(8, 60)
        Me.ButtonEspBorrar.Name = "ButtonEspBorrar"
        Me.ButtonEspBorrar.Size = New System.Drawing.Size(62, 22)
        Me.ButtonEspBorrar.TabIndex = 79
        Me.ButtonEspBorrar.Text = "Eliminar"
        Me.ButtonEspBorrar.UseVisualStyleBackColor = True
        '
        'ButtonEspEditar
        '
        Me.ButtonEspEditar.Location = New System.Drawing.Point(8, 34)
        Me.ButtonEspEditar.Name = "ButtonEspEditar"
        Me.ButtonEspEditar.Size = New System.Drawing.Size(62, 20)
        Me.ButtonEspEditar.TabIndex = 80
        Me.ButtonEspEditar.Text = "Ver"
        Me.ButtonEspEditar.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 146)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 77
        Me.Label11.Text = "Catálogo"
        '
        'PanelEspTecnicas
        '
        Me.PanelEspTecnicas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelEspTecnicas.Controls.Add(Me.ButtonEspEditar)
        Me.PanelEspTecnicas.Controls.Add(Me.ButtonEspBorrar)
        Me.PanelEspTecnicas.Controls.Add(Me.ButtonEspNueva)
        Me.PanelEspTecnicas.Location = New System.Drawing.Point(799, 161)
        Me.PanelEspTecnicas.Name = "PanelEspTecnicas"
        Me.PanelEspTecnicas.Size = New System.Drawing.Size(79, 98)
        Me.PanelEspTecnicas.TabIndex = 79
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAdjunto, Me.Archivo})
        Me.DGVRecursos.Location = New System.Drawing.Point(2, 162)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.Size = New System.Drawing.Size(791, 98)
        Me.DGVRecursos.TabIndex = 120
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
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(739, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonCambiaUnidad
        '
        Me.ButtonCambiaUnidad.Location = New System.Drawing.Point(377, 52)
        Me.ButtonCambiaUnidad.Name = "ButtonCambiaUnidad"
        Me.ButtonCambiaUnidad.Size = New System.Drawing.Size(88, 20)
        Me.ButtonCambiaUnidad.TabIndex = 406
        Me.ButtonCambiaUnidad.Text = "Cambia Unidad"
        Me.ButtonCambiaUnidad.UseVisualStyleBackColor = True
        '
        'ButtonCambiaRecurso
        '
        Me.ButtonCambiaRecurso.Location = New System.Drawing.Point(273, 52)
        Me.ButtonCambiaRecurso.Name = "ButtonCambiaRecurso"
        Me.ButtonCambiaRecurso.Size = New System.Drawing.Size(98, 20)
        Me.ButtonCambiaRecurso.TabIndex = 405
        Me.ButtonCambiaRecurso.Text = "Cambia Recurso"
        Me.ButtonCambiaRecurso.UseVisualStyleBackColor = True
        '
        'PanelPCosto
        '
        Me.PanelPCosto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPCosto.Controls.Add(Me.ButtonGrabarCosto)
        Me.PanelPCosto.Controls.Add(Me.Label7)
        Me.PanelPCosto.Controls.Add(Me.TxtPCostoPromedio)
        Me.PanelPCosto.Location = New System.Drawing.Point(536, 265)
        Me.PanelPCosto.Name = "PanelPCosto"
        Me.PanelPCosto.Size = New System.Drawing.Size(134, 67)
        Me.PanelPCosto.TabIndex = 408
        '
        'ButtonVer_His
        '
        Me.ButtonVer_His.Location = New System.Drawing.Point(471, 52)
        Me.ButtonVer_His.Name = "ButtonVer_His"
        Me.ButtonVer_His.Size = New System.Drawing.Size(82, 20)
        Me.ButtonVer_His.TabIndex = 410
        Me.ButtonVer_His.Text = "Ver Historial"
        Me.ButtonVer_His.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-2, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(699, 34)
        Me.PictureBox1.TabIndex = 345
        Me.PictureBox1.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 13)
        Me.Label22.TabIndex = 331
        Me.Label22.Text = "Recurso"
        '
        'TxtIdRec3
        '
        Me.TxtIdRec3.Location = New System.Drawing.Point(154, 77)
        Me.TxtIdRec3.MaxLength = 10
        Me.TxtIdRec3.Multiline = True
        Me.TxtIdRec3.Name = "TxtIdRec3"
        Me.TxtIdRec3.ReadOnly = True
        Me.TxtIdRec3.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdRec3.TabIndex = 329
        '
        'TxtNombre3
        '
        Me.TxtNombre3.Location = New System.Drawing.Point(247, 77)
        Me.TxtNombre3.MaxLength = 50
        Me.TxtNombre3.Name = "TxtNombre3"
        Me.TxtNombre3.ReadOnly = True
        Me.TxtNombre3.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombre3.TabIndex = 330
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(14, 39)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(618, 13)
        Me.Label21.TabIndex = 333
        Me.Label21.Text = "Cambia las Unidades de Embalaje de Actual a Nueva convirtiendo cantidades y preci" & _
            "os en todo el sistema para la actual empresa"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(14, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(510, 13)
        Me.Label20.TabIndex = 332
        Me.Label20.Text = "Si la unidad actual es la unidad del Recurso, entonces transformara la unidad Nue" & _
            "va a Unidad de Recurso"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 107)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 13)
        Me.Label19.TabIndex = 334
        Me.Label19.Text = "Unidad Actual"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 141)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 335
        Me.Label18.Text = "Unidad Nueva"
        '
        'TxtUnidadA3
        '
        Me.TxtUnidadA3.Location = New System.Drawing.Point(154, 104)
        Me.TxtUnidadA3.MaxLength = 10
        Me.TxtUnidadA3.Multiline = True
        Me.TxtUnidadA3.Name = "TxtUnidadA3"
        Me.TxtUnidadA3.ReadOnly = True
        Me.TxtUnidadA3.Size = New System.Drawing.Size(128, 20)
        Me.TxtUnidadA3.TabIndex = 336
        '
        'TxtUnidadN3
        '
        Me.TxtUnidadN3.Location = New System.Drawing.Point(154, 138)
        Me.TxtUnidadN3.MaxLength = 10
        Me.TxtUnidadN3.Multiline = True
        Me.TxtUnidadN3.Name = "TxtUnidadN3"
        Me.TxtUnidadN3.ReadOnly = True
        Me.TxtUnidadN3.Size = New System.Drawing.Size(128, 20)
        Me.TxtUnidadN3.TabIndex = 337
        '
        'ButtonAyudaUnidadA3
        '
        Me.ButtonAyudaUnidadA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidadA3.Location = New System.Drawing.Point(288, 104)
        Me.ButtonAyudaUnidadA3.Name = "ButtonAyudaUnidadA3"
        Me.ButtonAyudaUnidadA3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidadA3.TabIndex = 339
        Me.ButtonAyudaUnidadA3.Text = "?"
        Me.ButtonAyudaUnidadA3.UseVisualStyleBackColor = True
        Me.ButtonAyudaUnidadA3.Visible = False
        '
        'ButtonAyudaUnidadN3
        '
        Me.ButtonAyudaUnidadN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidadN3.Location = New System.Drawing.Point(288, 138)
        Me.ButtonAyudaUnidadN3.Name = "ButtonAyudaUnidadN3"
        Me.ButtonAyudaUnidadN3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidadN3.TabIndex = 340
        Me.ButtonAyudaUnidadN3.Text = "?"
        Me.ButtonAyudaUnidadN3.UseVisualStyleBackColor = True
        '
        'TxtFactorN3
        '
        Me.TxtFactorN3.Location = New System.Drawing.Point(421, 137)
        Me.TxtFactorN3.MaxLength = 10
        Me.TxtFactorN3.Multiline = True
        Me.TxtFactorN3.Name = "TxtFactorN3"
        Me.TxtFactorN3.ReadOnly = True
        Me.TxtFactorN3.Size = New System.Drawing.Size(88, 20)
        Me.TxtFactorN3.TabIndex = 341
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(339, 140)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 342
        Me.Label17.Text = "Factor Nuevo"
        '
        'ButtonGrabarCambioUnidad
        '
        Me.ButtonGrabarCambioUnidad.Image = CType(resources.GetObject("ButtonGrabarCambioUnidad.Image"), System.Drawing.Image)
        Me.ButtonGrabarCambioUnidad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabarCambioUnidad.Location = New System.Drawing.Point(517, 133)
        Me.ButtonGrabarCambioUnidad.Name = "ButtonGrabarCambioUnidad"
        Me.ButtonGrabarCambioUnidad.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabarCambioUnidad.TabIndex = 343
        Me.ButtonGrabarCambioUnidad.Text = "Grabar"
        Me.ButtonGrabarCambioUnidad.UseVisualStyleBackColor = True
        '
        'ButtonSalirCambiaUnidad
        '
        Me.ButtonSalirCambiaUnidad.BackColor = System.Drawing.Color.Tomato
        Me.ButtonSalirCambiaUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSalirCambiaUnidad.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.ButtonSalirCambiaUnidad.Location = New System.Drawing.Point(636, 3)
        Me.ButtonSalirCambiaUnidad.Name = "ButtonSalirCambiaUnidad"
        Me.ButtonSalirCambiaUnidad.Size = New System.Drawing.Size(40, 23)
        Me.ButtonSalirCambiaUnidad.TabIndex = 344
        Me.ButtonSalirCambiaUnidad.Text = "X"
        Me.ButtonSalirCambiaUnidad.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-2, 176)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(699, 34)
        Me.PictureBox5.TabIndex = 346
        Me.PictureBox5.TabStop = False
        '
        'PanelCambiaUnidad
        '
        Me.PanelCambiaUnidad.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanelCambiaUnidad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCambiaUnidad.Controls.Add(Me.PictureBox5)
        Me.PanelCambiaUnidad.Controls.Add(Me.ButtonSalirCambiaUnidad)
        Me.PanelCambiaUnidad.Controls.Add(Me.ButtonGrabarCambioUnidad)
        Me.PanelCambiaUnidad.Controls.Add(Me.Label17)
        Me.PanelCambiaUnidad.Controls.Add(Me.TxtFactorN3)
        Me.PanelCambiaUnidad.Controls.Add(Me.ButtonAyudaUnidadN3)
        Me.PanelCambiaUnidad.Controls.Add(Me.ButtonAyudaUnidadA3)
        Me.PanelCambiaUnidad.Controls.Add(Me.TxtUnidadN3)
        Me.PanelCambiaUnidad.Controls.Add(Me.TxtUnidadA3)
        Me.PanelCambiaUnidad.Controls.Add(Me.Label18)
        Me.PanelCambiaUnidad.Controls.Add(Me.Label19)
        Me.PanelCambiaUnidad.Controls.Add(Me.Label20)
        Me.PanelCambiaUnidad.Controls.Add(Me.Label21)
        Me.PanelCambiaUnidad.Controls.Add(Me.TxtNombre3)
        Me.PanelCambiaUnidad.Controls.Add(Me.TxtIdRec3)
        Me.PanelCambiaUnidad.Controls.Add(Me.Label22)
        Me.PanelCambiaUnidad.Controls.Add(Me.PictureBox1)
        Me.PanelCambiaUnidad.Location = New System.Drawing.Point(54, 11)
        Me.PanelCambiaUnidad.Name = "PanelCambiaUnidad"
        Me.PanelCambiaUnidad.Size = New System.Drawing.Size(689, 208)
        Me.PanelCambiaUnidad.TabIndex = 407
        '
        'TabDetalle
        '
        Me.TabDetalle.Controls.Add(Me.TabUni)
        Me.TabDetalle.Controls.Add(Me.TabReceta)
        Me.TabDetalle.Controls.Add(Me.TabPage1)
        Me.TabDetalle.Location = New System.Drawing.Point(12, 214)
        Me.TabDetalle.Name = "TabDetalle"
        Me.TabDetalle.SelectedIndex = 0
        Me.TabDetalle.Size = New System.Drawing.Size(894, 365)
        Me.TabDetalle.TabIndex = 411
        '
        'TabUni
        '
        Me.TabUni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabUni.Controls.Add(Me.PanelCambiaRecurso)
        Me.TabUni.Controls.Add(Me.PanelCambiaUnidad)
        Me.TabUni.Controls.Add(Me.Label13)
        Me.TabUni.Controls.Add(Me.DGVUniEmbalaje)
        Me.TabUni.Controls.Add(Me.PanelUniEmbalaje)
        Me.TabUni.Controls.Add(Me.PanelPCosto)
        Me.TabUni.Controls.Add(Me.PanelCostos)
        Me.TabUni.Controls.Add(Me.Label11)
        Me.TabUni.Controls.Add(Me.PanelEspTecnicas)
        Me.TabUni.Controls.Add(Me.DGVRecursos)
        Me.TabUni.Location = New System.Drawing.Point(4, 22)
        Me.TabUni.Name = "TabUni"
        Me.TabUni.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUni.Size = New System.Drawing.Size(886, 339)
        Me.TabUni.TabIndex = 0
        Me.TabUni.Text = "Unidades Catálogos"
        Me.TabUni.UseVisualStyleBackColor = True
        '
        'TabReceta
        '
        Me.TabReceta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabReceta.Controls.Add(Me.Label24)
        Me.TabReceta.Controls.Add(Me.TxtTotalReceta)
        Me.TabReceta.Controls.Add(Me.PanelRecursos)
        Me.TabReceta.Controls.Add(Me.DGVRecetas)
        Me.TabReceta.Location = New System.Drawing.Point(4, 22)
        Me.TabReceta.Name = "TabReceta"
        Me.TabReceta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabReceta.Size = New System.Drawing.Size(886, 339)
        Me.TabReceta.TabIndex = 1
        Me.TabReceta.Text = "Recetas"
        Me.TabReceta.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(576, 288)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 13)
        Me.Label24.TabIndex = 423
        Me.Label24.Text = "Total"
        '
        'TxtTotalReceta
        '
        Me.TxtTotalReceta.Location = New System.Drawing.Point(661, 285)
        Me.TxtTotalReceta.MaxLength = 10
        Me.TxtTotalReceta.Multiline = True
        Me.TxtTotalReceta.Name = "TxtTotalReceta"
        Me.TxtTotalReceta.ReadOnly = True
        Me.TxtTotalReceta.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotalReceta.TabIndex = 422
        '
        'PanelRecursos
        '
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonVerRecurso)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(792, 21)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(91, 257)
        Me.PanelRecursos.TabIndex = 420
        '
        'ButtonVerRecurso
        '
        Me.ButtonVerRecurso.Location = New System.Drawing.Point(4, 181)
        Me.ButtonVerRecurso.Name = "ButtonVerRecurso"
        Me.ButtonVerRecurso.Size = New System.Drawing.Size(79, 20)
        Me.ButtonVerRecurso.TabIndex = 9
        Me.ButtonVerRecurso.Text = "Ver Recurso"
        Me.ButtonVerRecurso.UseVisualStyleBackColor = True
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(8, 77)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 8
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(8, 51)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 7
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(8, 25)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 6
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'DGVRecetas
        '
        Me.DGVRecetas.AllowUserToAddRows = False
        Me.DGVRecetas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecetas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecetas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.IdRec, Me.Nombre, Me.Unidad, Me.Cantidad, Me.Precio1, Me.Total, Me.Comentario})
        Me.DGVRecetas.Location = New System.Drawing.Point(10, 21)
        Me.DGVRecetas.Name = "DGVRecetas"
        Me.DGVRecetas.ReadOnly = True
        Me.DGVRecetas.RowHeadersWidth = 10
        Me.DGVRecetas.Size = New System.Drawing.Size(776, 257)
        Me.DGVRecetas.TabIndex = 408
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 80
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
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N5"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'Precio1
        '
        Me.Precio1.DataPropertyName = "Precio"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.Precio1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Precio1.HeaderText = "P.Unitario"
        Me.Precio1.Name = "Precio1"
        Me.Precio1.ReadOnly = True
        Me.Precio1.Width = 80
        '
        'Total
        '
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        Me.Total.DefaultCellStyle = DataGridViewCellStyle4
        Me.Total.HeaderText = "Valor Unitario"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        '
        'Comentario
        '
        Me.Comentario.DataPropertyName = "Comentario"
        Me.Comentario.HeaderText = "Comentario"
        Me.Comentario.Name = "Comentario"
        Me.Comentario.ReadOnly = True
        Me.Comentario.Width = 250
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.txt_descrec)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(886, 339)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Descripcion"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txt_descrec
        '
        Me.txt_descrec.Location = New System.Drawing.Point(12, 33)
        Me.txt_descrec.MaxLength = 250
        Me.txt_descrec.Multiline = True
        Me.txt_descrec.Name = "txt_descrec"
        Me.txt_descrec.Size = New System.Drawing.Size(830, 187)
        Me.txt_descrec.TabIndex = 416
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(9, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(171, 13)
        Me.Label23.TabIndex = 416
        Me.Label23.Text = "Descripcion Extendida de Recurso"
        '
        'FormERecursos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(926, 615)
        Me.Controls.Add(Me.TabDetalle)
        Me.Controls.Add(Me.ButtonVer_His)
        Me.Controls.Add(Me.ButtonCambiaUnidad)
        Me.Controls.Add(Me.ButtonCambiaRecurso)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormERecursos"
        Me.Text = "Recursos"
        Me.PanelUniEmbalaje.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.PanelVendible.ResumeLayout(False)
        Me.PanelVendible.PerformLayout()
        Me.PanelCambiaRecurso.ResumeLayout(False)
        Me.PanelCambiaRecurso.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVUniEmbalaje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCostos.ResumeLayout(False)
        Me.PanelCostos.PerformLayout()
        Me.PanelEspTecnicas.ResumeLayout(False)
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPCosto.ResumeLayout(False)
        Me.PanelPCosto.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCambiaUnidad.ResumeLayout(False)
        Me.PanelCambiaUnidad.PerformLayout()
        Me.TabDetalle.ResumeLayout(False)
        Me.TabUni.ResumeLayout(False)
        Me.TabUni.PerformLayout()
        Me.TabReceta.ResumeLayout(False)
        Me.TabReceta.PerformLayout()
        Me.PanelRecursos.ResumeLayout(False)
        CType(Me.DGVRecetas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
