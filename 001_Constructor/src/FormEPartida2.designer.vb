Partial Class FormEPartida2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEPartida2))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TxtCodigoPU = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtUnidad3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboTipoLinea = New System.Windows.Forms.ComboBox
        Me.TxtOrden = New System.Windows.Forms.TextBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtPartida3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.TxtComentario = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtSubTotal3 = New System.Windows.Forms.TextBox
        Me.TxtCantidad3 = New System.Windows.Forms.TextBox
        Me.TxtPUnitario3 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtNumPto = New System.Windows.Forms.TextBox
        Me.DGVBuscar1 = New System.Windows.Forms.DataGridView
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtPartida2 = New System.Windows.Forms.TextBox
        Me.TxtNroPpto = New System.Windows.Forms.TextBox
        Me.ButtonVerPU = New System.Windows.Forms.Button
        Me.ButtonVerPto = New System.Windows.Forms.Button
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtNombreGrupo = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtGrupo = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ButtonAyudaGrupo = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ComboVigente = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtIdPpto = New System.Windows.Forms.TextBox
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonUbicaciones = New System.Windows.Forms.Button
        Me.TxtGrupoUbic3 = New System.Windows.Forms.TextBox
        Me.DGVRecursos = New System.Windows.Forms.DataGridView
        Me.DGVPartidas = New System.Windows.Forms.DataGridView
        Me.TxtNombrePresupuesto = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtPUnitario = New System.Windows.Forms.TextBox
        Me.TxtSumaVU = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtSumaPorc = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtUtilidad = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtImprevistos = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtGastosGenerales = New System.Windows.Forms.TextBox
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaActualizacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombrePpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PorcTipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Porcent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PorcValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comentario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoLinea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Partida1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoPU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartidaPertenece = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1104, 3)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 434
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtCodigoPU
        '
        Me.TxtCodigoPU.Location = New System.Drawing.Point(73, 50)
        Me.TxtCodigoPU.MaxLength = 20
        Me.TxtCodigoPU.Name = "TxtCodigoPU"
        Me.TxtCodigoPU.Size = New System.Drawing.Size(102, 20)
        Me.TxtCodigoPU.TabIndex = 105
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 431
        Me.Label10.Text = "Item"
        '
        'TxtUnidad3
        '
        Me.TxtUnidad3.Location = New System.Drawing.Point(73, 106)
        Me.TxtUnidad3.MaxLength = 10
        Me.TxtUnidad3.Name = "TxtUnidad3"
        Me.TxtUnidad3.ReadOnly = True
        Me.TxtUnidad3.Size = New System.Drawing.Size(63, 20)
        Me.TxtUnidad3.TabIndex = 429
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 430
        Me.Label5.Text = "Unidad"
        '
        'ComboTipoLinea
        '
        Me.ComboTipoLinea.FormattingEnabled = True
        Me.ComboTipoLinea.Location = New System.Drawing.Point(73, 1)
        Me.ComboTipoLinea.Name = "ComboTipoLinea"
        Me.ComboTipoLinea.Size = New System.Drawing.Size(102, 21)
        Me.ComboTipoLinea.TabIndex = 104
        '
        'TxtOrden
        '
        Me.TxtOrden.Location = New System.Drawing.Point(407, 14)
        Me.TxtOrden.Name = "TxtOrden"
        Me.TxtOrden.Size = New System.Drawing.Size(53, 20)
        Me.TxtOrden.TabIndex = 428
        Me.TxtOrden.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtOrden.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1201, 29)
        Me.PictureBox3.TabIndex = 427
        Me.PictureBox3.TabStop = False
        '
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(429, 14)
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdDet.TabIndex = 426
        Me.TxtIdDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdDet.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 135)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 421
        Me.Label7.Text = "Cantidad"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(73, 76)
        Me.TxtDescripcion.MaxLength = 50
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(217, 25)
        Me.TxtDescripcion.TabIndex = 106
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 419
        Me.Label3.Text = "Nombre"
        '
        'TxtPartida3
        '
        Me.TxtPartida3.Location = New System.Drawing.Point(73, 26)
        Me.TxtPartida3.MaxLength = 10
        Me.TxtPartida3.Name = "TxtPartida3"
        Me.TxtPartida3.ReadOnly = True
        Me.TxtPartida3.Size = New System.Drawing.Size(102, 20)
        Me.TxtPartida3.TabIndex = 406
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 418
        Me.Label2.Text = "Tipo Linea"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 417
        Me.Label1.Text = "Partida"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonGrabar)
        Me.Panel1.Controls.Add(Me.TxtComentario)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TxtSubTotal3)
        Me.Panel1.Controls.Add(Me.TxtCantidad3)
        Me.Panel1.Controls.Add(Me.TxtPUnitario3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboTipoLinea)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TxtCodigoPU)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtPartida3)
        Me.Panel1.Controls.Add(Me.TxtDescripcion)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtUnidad3)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(904, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(299, 251)
        Me.Panel1.TabIndex = 435
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(202, 169)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 109
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'TxtComentario
        '
        Me.TxtComentario.Location = New System.Drawing.Point(73, 207)
        Me.TxtComentario.MaxLength = 30
        Me.TxtComentario.Multiline = True
        Me.TxtComentario.Name = "TxtComentario"
        Me.TxtComentario.Size = New System.Drawing.Size(216, 33)
        Me.TxtComentario.TabIndex = 108
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 211)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 436
        Me.Label4.Text = "Comentario"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 438
        Me.Label9.Text = "Total"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 157)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 437
        Me.Label8.Text = "V.Unitario"
        '
        'TxtSubTotal3
        '
        Me.TxtSubTotal3.Location = New System.Drawing.Point(73, 180)
        Me.TxtSubTotal3.MaxLength = 15
        Me.TxtSubTotal3.Name = "TxtSubTotal3"
        Me.TxtSubTotal3.ReadOnly = True
        Me.TxtSubTotal3.Size = New System.Drawing.Size(102, 20)
        Me.TxtSubTotal3.TabIndex = 435
        Me.TxtSubTotal3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidad3
        '
        Me.TxtCantidad3.Location = New System.Drawing.Point(73, 131)
        Me.TxtCantidad3.MaxLength = 15
        Me.TxtCantidad3.Name = "TxtCantidad3"
        Me.TxtCantidad3.Size = New System.Drawing.Size(102, 20)
        Me.TxtCantidad3.TabIndex = 107
        Me.TxtCantidad3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPUnitario3
        '
        Me.TxtPUnitario3.Location = New System.Drawing.Point(73, 155)
        Me.TxtPUnitario3.MaxLength = 15
        Me.TxtPUnitario3.Name = "TxtPUnitario3"
        Me.TxtPUnitario3.ReadOnly = True
        Me.TxtPUnitario3.Size = New System.Drawing.Size(102, 20)
        Me.TxtPUnitario3.TabIndex = 434
        Me.TxtPUnitario3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(929, 29)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 23)
        Me.Button1.TabIndex = 439
        Me.Button1.Text = "E"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(284, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 13)
        Me.Label11.TabIndex = 455
        Me.Label11.Text = "N° Pto."
        Me.Label11.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(283, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 13)
        Me.Label13.TabIndex = 454
        Me.Label13.Text = "Nombre Presupuesto"
        Me.Label13.Visible = False
        '
        'TxtNumPto
        '
        Me.TxtNumPto.Location = New System.Drawing.Point(227, 4)
        Me.TxtNumPto.Name = "TxtNumPto"
        Me.TxtNumPto.ReadOnly = True
        Me.TxtNumPto.Size = New System.Drawing.Size(70, 20)
        Me.TxtNumPto.TabIndex = 439
        Me.TxtNumPto.Visible = False
        '
        'DGVBuscar1
        '
        Me.DGVBuscar1.AllowUserToAddRows = False
        Me.DGVBuscar1.AllowUserToDeleteRows = False
        Me.DGVBuscar1.AllowUserToOrderColumns = True
        Me.DGVBuscar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGVBuscar1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdPpto, Me.NombrePpto, Me.PUnitario, Me.Fecha, Me.NroPpto})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVBuscar1.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGVBuscar1.Location = New System.Drawing.Point(482, 6)
        Me.DGVBuscar1.Name = "DGVBuscar1"
        Me.DGVBuscar1.ReadOnly = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar1.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DGVBuscar1.RowHeadersWidth = 10
        Me.DGVBuscar1.RowTemplate.Height = 15
        Me.DGVBuscar1.Size = New System.Drawing.Size(404, 234)
        Me.DGVBuscar1.TabIndex = 437
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Partida, Me.Nombre, Me.Unidad, Me.FechaActualizacion, Me.NombreGrupo})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVBuscar.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVBuscar.Location = New System.Drawing.Point(3, 4)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVBuscar.RowHeadersWidth = 10
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(475, 237)
        Me.DGVBuscar.TabIndex = 436
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.DGVBuscar)
        Me.Panel2.Controls.Add(Me.DGVBuscar1)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Location = New System.Drawing.Point(5, 77)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(893, 259)
        Me.Panel2.TabIndex = 452
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(1, 242)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 13)
        Me.Label29.TabIndex = 443
        Me.Label29.Text = "Análisis PU"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(926, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(226, 13)
        Me.Label27.TabIndex = 441
        Me.Label27.Text = "Paso 3: Seleccione la versión del APU"
        Me.Label27.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(926, 55)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(181, 13)
        Me.Label26.TabIndex = 440
        Me.Label26.Text = "Paso 2: Selecciones la Partida"
        Me.Label26.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(926, 55)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(211, 13)
        Me.Label24.TabIndex = 439
        Me.Label24.Text = "Paso 1: Busque la partida a agregar"
        Me.Label24.Visible = False
        '
        'TxtPartida2
        '
        Me.TxtPartida2.Location = New System.Drawing.Point(563, 14)
        Me.TxtPartida2.Name = "TxtPartida2"
        Me.TxtPartida2.Size = New System.Drawing.Size(99, 20)
        Me.TxtPartida2.TabIndex = 154
        Me.TxtPartida2.Visible = False
        '
        'TxtNroPpto
        '
        Me.TxtNroPpto.Location = New System.Drawing.Point(715, 12)
        Me.TxtNroPpto.Name = "TxtNroPpto"
        Me.TxtNroPpto.ReadOnly = True
        Me.TxtNroPpto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroPpto.TabIndex = 148
        Me.TxtNroPpto.Visible = False
        '
        'ButtonVerPU
        '
        Me.ButtonVerPU.Location = New System.Drawing.Point(488, 8)
        Me.ButtonVerPU.Name = "ButtonVerPU"
        Me.ButtonVerPU.Size = New System.Drawing.Size(196, 23)
        Me.ButtonVerPU.TabIndex = 156
        Me.ButtonVerPU.Text = "Ver Análisis P.Unitario"
        Me.ButtonVerPU.UseVisualStyleBackColor = True
        Me.ButtonVerPU.Visible = False
        '
        'ButtonVerPto
        '
        Me.ButtonVerPto.Location = New System.Drawing.Point(466, 8)
        Me.ButtonVerPto.Name = "ButtonVerPto"
        Me.ButtonVerPto.Size = New System.Drawing.Size(196, 23)
        Me.ButtonVerPto.TabIndex = 157
        Me.ButtonVerPto.Text = "Ver en que Presupuesto Está"
        Me.ButtonVerPto.UseVisualStyleBackColor = True
        Me.ButtonVerPto.Visible = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(95, 9)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(144, 20)
        Me.TxtNombre.TabIndex = 100
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(314, 9)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(99, 20)
        Me.TxtPartida.TabIndex = 101
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(445, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 13)
        Me.Label21.TabIndex = 700
        Me.Label21.Text = "Grupo"
        '
        'TxtNombreGrupo
        '
        Me.TxtNombreGrupo.Location = New System.Drawing.Point(579, 10)
        Me.TxtNombreGrupo.Name = "TxtNombreGrupo"
        Me.TxtNombreGrupo.Size = New System.Drawing.Size(99, 20)
        Me.TxtNombreGrupo.TabIndex = 103
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(11, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 13)
        Me.Label22.TabIndex = 400
        Me.Label22.Text = "Nombre Partida"
        '
        'TxtGrupo
        '
        Me.TxtGrupo.Location = New System.Drawing.Point(487, 10)
        Me.TxtGrupo.Name = "TxtGrupo"
        Me.TxtGrupo.Size = New System.Drawing.Size(61, 20)
        Me.TxtGrupo.TabIndex = 20
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(245, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(62, 13)
        Me.Label23.TabIndex = 500
        Me.Label23.Text = "Cod.Partida"
        '
        'ButtonAyudaGrupo
        '
        Me.ButtonAyudaGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaGrupo.Location = New System.Drawing.Point(554, 10)
        Me.ButtonAyudaGrupo.Name = "ButtonAyudaGrupo"
        Me.ButtonAyudaGrupo.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaGrupo.TabIndex = 102
        Me.ButtonAyudaGrupo.Text = "?"
        Me.ButtonAyudaGrupo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(801, 7)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 103
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.ComboVigente)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.ButtonBuscar)
        Me.Panel3.Controls.Add(Me.ButtonAyudaGrupo)
        Me.Panel3.Controls.Add(Me.TxtGrupo)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.TxtNombre)
        Me.Panel3.Controls.Add(Me.TxtNombreGrupo)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.TxtPartida)
        Me.Panel3.Location = New System.Drawing.Point(7, 34)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(891, 40)
        Me.Panel3.TabIndex = 438
        '
        'ComboVigente
        '
        Me.ComboVigente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(738, 9)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(48, 21)
        Me.ComboVigente.TabIndex = 701
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(689, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 702
        Me.Label12.Text = "Vigente"
        '
        'txtIdPpto
        '
        Me.txtIdPpto.Location = New System.Drawing.Point(488, 10)
        Me.txtIdPpto.Name = "txtIdPpto"
        Me.txtIdPpto.ReadOnly = True
        Me.txtIdPpto.Size = New System.Drawing.Size(63, 20)
        Me.txtIdPpto.TabIndex = 153
        Me.txtIdPpto.Visible = False
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(570, 10)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(63, 20)
        Me.TxtUnidad.TabIndex = 135
        Me.TxtUnidad.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(650, 10)
        Me.TextBox4.MaxLength = 50
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(39, 20)
        Me.TextBox4.TabIndex = 128
        Me.TextBox4.Visible = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(120, 5)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 459
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(31, 5)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 2
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Enabled = False
        Me.ButtonEditar.Location = New System.Drawing.Point(986, 6)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 45
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonUbicaciones
        '
        Me.ButtonUbicaciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUbicaciones.Location = New System.Drawing.Point(838, 7)
        Me.ButtonUbicaciones.Name = "ButtonUbicaciones"
        Me.ButtonUbicaciones.Size = New System.Drawing.Size(106, 22)
        Me.ButtonUbicaciones.TabIndex = 412
        Me.ButtonUbicaciones.Text = "Ver Ubicac."
        Me.ButtonUbicaciones.UseVisualStyleBackColor = True
        '
        'TxtGrupoUbic3
        '
        Me.TxtGrupoUbic3.Location = New System.Drawing.Point(527, 11)
        Me.TxtGrupoUbic3.MaxLength = 20
        Me.TxtGrupoUbic3.Name = "TxtGrupoUbic3"
        Me.TxtGrupoUbic3.ReadOnly = True
        Me.TxtGrupoUbic3.Size = New System.Drawing.Size(106, 20)
        Me.TxtGrupoUbic3.TabIndex = 433
        Me.TxtGrupoUbic3.Visible = False
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoCosto, Me.IdRec, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Cantidad, Me.DataGridViewTextBoxColumn3, Me.VUnitario, Me.PorcTipo, Me.Porcent, Me.PorcValor, Me.ValorTotal, Me.Comentario, Me.IdAnalisis, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.EstadoAprobado})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGVRecursos.Location = New System.Drawing.Point(7, 335)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVRecursos.RowHeadersWidth = 10
        Me.DGVRecursos.Size = New System.Drawing.Size(1188, 142)
        Me.DGVRecursos.TabIndex = 438
        '
        'DGVPartidas
        '
        Me.DGVPartidas.AllowUserToAddRows = False
        Me.DGVPartidas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPartidas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVPartidas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPartidas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDet, Me.Orden, Me.TipoLinea, Me.Partida1, Me.CodigoPU, Me.Descripcion, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.SubTotal, Me.DataGridViewTextBoxColumn9, Me.CodigoArea, Me.DataGridViewTextBoxColumn10, Me.GrupoUbic, Me.PartidaPertenece})
        Me.DGVPartidas.Location = New System.Drawing.Point(10, 496)
        Me.DGVPartidas.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.DGVPartidas.Name = "DGVPartidas"
        Me.DGVPartidas.RowHeadersWidth = 10
        Me.DGVPartidas.Size = New System.Drawing.Size(1188, 116)
        Me.DGVPartidas.TabIndex = 462
        '
        'TxtNombrePresupuesto
        '
        Me.TxtNombrePresupuesto.Location = New System.Drawing.Point(303, 11)
        Me.TxtNombrePresupuesto.Name = "TxtNombrePresupuesto"
        Me.TxtNombrePresupuesto.ReadOnly = True
        Me.TxtNombrePresupuesto.Size = New System.Drawing.Size(316, 20)
        Me.TxtNombrePresupuesto.TabIndex = 463
        Me.TxtNombrePresupuesto.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(938, 55)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(146, 13)
        Me.Label28.TabIndex = 442
        Me.Label28.Text = "Paso 4: Grabe la Partida"
        Me.Label28.Visible = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 480)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 465
        Me.Label6.Text = "Sub Análisis  PU"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.TxtPUnitario)
        Me.Panel4.Controls.Add(Me.TxtSumaVU)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.TxtSumaPorc)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.TxtUtilidad)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.TxtImprevistos)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.TxtGastosGenerales)
        Me.Panel4.Location = New System.Drawing.Point(12, 618)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1015, 28)
        Me.Panel4.TabIndex = 466
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(35, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 13)
        Me.Label14.TabIndex = 464
        Me.Label14.Text = "Suma V.Unitario"
        '
        'TxtPUnitario
        '
        Me.TxtPUnitario.Location = New System.Drawing.Point(898, 5)
        Me.TxtPUnitario.Name = "TxtPUnitario"
        Me.TxtPUnitario.ReadOnly = True
        Me.TxtPUnitario.Size = New System.Drawing.Size(81, 20)
        Me.TxtPUnitario.TabIndex = 471
        Me.TxtPUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSumaVU
        '
        Me.TxtSumaVU.Location = New System.Drawing.Point(123, 4)
        Me.TxtSumaVU.Name = "TxtSumaVU"
        Me.TxtSumaVU.ReadOnly = True
        Me.TxtSumaVU.Size = New System.Drawing.Size(81, 20)
        Me.TxtSumaVU.TabIndex = 465
        Me.TxtSumaVU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(816, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 13)
        Me.Label15.TabIndex = 468
        Me.Label15.Text = "Precio Unitario"
        '
        'TxtSumaPorc
        '
        Me.TxtSumaPorc.Location = New System.Drawing.Point(261, 5)
        Me.TxtSumaPorc.Name = "TxtSumaPorc"
        Me.TxtSumaPorc.ReadOnly = True
        Me.TxtSumaPorc.Size = New System.Drawing.Size(81, 20)
        Me.TxtSumaPorc.TabIndex = 475
        Me.TxtSumaPorc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(210, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 469
        Me.Label16.Text = "Suma %"
        '
        'TxtUtilidad
        '
        Me.TxtUtilidad.Location = New System.Drawing.Point(551, 4)
        Me.TxtUtilidad.Name = "TxtUtilidad"
        Me.TxtUtilidad.ReadOnly = True
        Me.TxtUtilidad.Size = New System.Drawing.Size(81, 20)
        Me.TxtUtilidad.TabIndex = 474
        Me.TxtUtilidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(348, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 13)
        Me.Label17.TabIndex = 470
        Me.Label17.Text = "Imprevistos"
        '
        'TxtImprevistos
        '
        Me.TxtImprevistos.Location = New System.Drawing.Point(414, 5)
        Me.TxtImprevistos.Name = "TxtImprevistos"
        Me.TxtImprevistos.ReadOnly = True
        Me.TxtImprevistos.Size = New System.Drawing.Size(81, 20)
        Me.TxtImprevistos.TabIndex = 473
        Me.TxtImprevistos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(503, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 13)
        Me.Label18.TabIndex = 467
        Me.Label18.Text = "Utilidad"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(632, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 13)
        Me.Label19.TabIndex = 466
        Me.Label19.Text = "Gastos Generales"
        '
        'TxtGastosGenerales
        '
        Me.TxtGastosGenerales.Location = New System.Drawing.Point(727, 5)
        Me.TxtGastosGenerales.Name = "TxtGastosGenerales"
        Me.TxtGastosGenerales.ReadOnly = True
        Me.TxtGastosGenerales.Size = New System.Drawing.Size(81, 20)
        Me.TxtGastosGenerales.TabIndex = 472
        Me.TxtGastosGenerales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Partida
        '
        Me.Partida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Width = 55
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.FillWeight = 350.0!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 200
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        '
        'FechaActualizacion
        '
        Me.FechaActualizacion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FechaActualizacion.DataPropertyName = "FechaActualizacion"
        Me.FechaActualizacion.HeaderText = "Actualizacion"
        Me.FechaActualizacion.Name = "FechaActualizacion"
        Me.FechaActualizacion.ReadOnly = True
        Me.FechaActualizacion.Visible = False
        '
        'NombreGrupo
        '
        Me.NombreGrupo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreGrupo.DataPropertyName = "NombreGrupo"
        Me.NombreGrupo.HeaderText = "Grupo"
        Me.NombreGrupo.Name = "NombreGrupo"
        Me.NombreGrupo.ReadOnly = True
        Me.NombreGrupo.Width = 190
        '
        'IdPpto
        '
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.FillWeight = 200.0!
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.MinimumWidth = 120
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.ReadOnly = True
        Me.IdPpto.Visible = False
        '
        'NombrePpto
        '
        Me.NombrePpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombrePpto.DataPropertyName = "NombrePpto"
        Me.NombrePpto.FillWeight = 250.0!
        Me.NombrePpto.HeaderText = "Nombre Pto"
        Me.NombrePpto.MinimumWidth = 100
        Me.NombrePpto.Name = "NombrePpto"
        Me.NombrePpto.ReadOnly = True
        '
        'PUnitario
        '
        Me.PUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PUnitario.DataPropertyName = "PUnitario"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle7
        Me.PUnitario.HeaderText = "P.Unitario"
        Me.PUnitario.Name = "PUnitario"
        Me.PUnitario.ReadOnly = True
        Me.PUnitario.Width = 80
        '
        'Fecha
        '
        Me.Fecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        '
        'NroPpto
        '
        Me.NroPpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NroPpto.DataPropertyName = "NroPpto"
        Me.NroPpto.HeaderText = "NºPpto."
        Me.NroPpto.Name = "NroPpto"
        Me.NroPpto.ReadOnly = True
        '
        'TipoCosto
        '
        Me.TipoCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        Me.TipoCosto.Width = 80
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.FillWeight = 80.0!
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 80
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Nombre"
        Me.DataGridViewTextBoxColumn1.FillWeight = 300.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 200
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Unidad"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N5"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 85
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "PUnitario"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N0"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn3.HeaderText = "P.Unitario"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'VUnitario
        '
        Me.VUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VUnitario.DataPropertyName = "VUnitario"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N0"
        Me.VUnitario.DefaultCellStyle = DataGridViewCellStyle10
        Me.VUnitario.HeaderText = "V.Unitario"
        Me.VUnitario.Name = "VUnitario"
        Me.VUnitario.ReadOnly = True
        Me.VUnitario.Width = 85
        '
        'PorcTipo
        '
        Me.PorcTipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PorcTipo.DataPropertyName = "PorcTipo"
        Me.PorcTipo.HeaderText = "Tipo %"
        Me.PorcTipo.Name = "PorcTipo"
        Me.PorcTipo.ReadOnly = True
        Me.PorcTipo.Width = 65
        '
        'Porcent
        '
        Me.Porcent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Porcent.DataPropertyName = "Porcent"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        Me.Porcent.DefaultCellStyle = DataGridViewCellStyle11
        Me.Porcent.HeaderText = "%"
        Me.Porcent.Name = "Porcent"
        Me.Porcent.ReadOnly = True
        Me.Porcent.Width = 50
        '
        'PorcValor
        '
        Me.PorcValor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PorcValor.DataPropertyName = "PorcValor"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        Me.PorcValor.DefaultCellStyle = DataGridViewCellStyle12
        Me.PorcValor.HeaderText = "Valor %"
        Me.PorcValor.Name = "PorcValor"
        Me.PorcValor.ReadOnly = True
        Me.PorcValor.Width = 80
        '
        'ValorTotal
        '
        Me.ValorTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValorTotal.DataPropertyName = "ValorTotal"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "n2"
        Me.ValorTotal.DefaultCellStyle = DataGridViewCellStyle19
        Me.ValorTotal.HeaderText = "Valor Total"
        Me.ValorTotal.Name = "ValorTotal"
        Me.ValorTotal.ReadOnly = True
        Me.ValorTotal.Width = 85
        '
        'Comentario
        '
        Me.Comentario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Comentario.DataPropertyName = "Comentario"
        Me.Comentario.HeaderText = "Comentario"
        Me.Comentario.MinimumWidth = 100
        Me.Comentario.Name = "Comentario"
        Me.Comentario.ReadOnly = True
        '
        'IdAnalisis
        '
        Me.IdAnalisis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.ReadOnly = True
        Me.IdAnalisis.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "IdPpto"
        Me.DataGridViewTextBoxColumn4.HeaderText = "IdPpto"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Partida"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Partida"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "EstadoAprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Visible = False
        '
        'IdDet
        '
        Me.IdDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.Visible = False
        '
        'Orden
        '
        Me.Orden.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Orden.DataPropertyName = "Orden"
        DataGridViewCellStyle20.Format = "N0"
        Me.Orden.DefaultCellStyle = DataGridViewCellStyle20
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.Visible = False
        Me.Orden.Width = 50
        '
        'TipoLinea
        '
        Me.TipoLinea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoLinea.DataPropertyName = "TipoLinea"
        Me.TipoLinea.HeaderText = "Tipo"
        Me.TipoLinea.Name = "TipoLinea"
        Me.TipoLinea.Visible = False
        Me.TipoLinea.Width = 65
        '
        'Partida1
        '
        Me.Partida1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Partida1.DataPropertyName = "Partida"
        Me.Partida1.HeaderText = "Partida"
        Me.Partida1.Name = "Partida1"
        Me.Partida1.Width = 65
        '
        'CodigoPU
        '
        Me.CodigoPU.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CodigoPU.DataPropertyName = "CodigoPU"
        Me.CodigoPU.HeaderText = "Item"
        Me.CodigoPU.Name = "CodigoPU"
        Me.CodigoPU.Visible = False
        Me.CodigoPU.Width = 65
        '
        'Descripcion
        '
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.FillWeight = 350.0!
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.MinimumWidth = 250
        Me.Descripcion.Name = "Descripcion"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Unidad"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Cantidad"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn7.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 80
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "PUnitario"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N0"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn8.HeaderText = "P.Unitario"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 80
        '
        'SubTotal
        '
        Me.SubTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTotal.DataPropertyName = "SubTotal"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N0"
        Me.SubTotal.DefaultCellStyle = DataGridViewCellStyle18
        Me.SubTotal.HeaderText = "SubTotal"
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.Width = 80
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Comentario"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Comentario"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 150
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'CodigoArea
        '
        Me.CodigoArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "CodigoArea"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "IdPpto"
        Me.DataGridViewTextBoxColumn10.HeaderText = "IdPpto"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'GrupoUbic
        '
        Me.GrupoUbic.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "GrupoUbic"
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.GrupoUbic.Visible = False
        '
        'PartidaPertenece
        '
        Me.PartidaPertenece.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PartidaPertenece.DataPropertyName = "PartidaPertenece"
        Me.PartidaPertenece.HeaderText = "PartidaPertenece"
        Me.PartidaPertenece.Name = "PartidaPertenece"
        Me.PartidaPertenece.Visible = False
        '
        'FormEPartida2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1201, 647)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtNombrePresupuesto)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtIdPpto)
        Me.Controls.Add(Me.DGVPartidas)
        Me.Controls.Add(Me.ButtonVerPto)
        Me.Controls.Add(Me.ButtonVerPU)
        Me.Controls.Add(Me.TxtPartida2)
        Me.Controls.Add(Me.TxtNroPpto)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.ButtonUbicaciones)
        Me.Controls.Add(Me.TxtGrupoUbic3)
        Me.Controls.Add(Me.TxtOrden)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.TxtNumPto)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtIdDet)
        Me.Name = "FormEPartida2"
        Me.Text = "Editar Partidas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
