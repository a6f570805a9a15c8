<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBPartida2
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonAyudaGrupo = New System.Windows.Forms.Button()
        Me.TxtGrupo = New System.Windows.Forms.TextBox()
        Me.TxtNombreGrupo = New System.Windows.Forms.TextBox()
        Me.DGVBuscar1 = New System.Windows.Forms.DataGridView()
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.TxtPartida = New System.Windows.Forms.TextBox()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaActualizacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtPUnitario = New System.Windows.Forms.TextBox()
        Me.TxtSumaVU = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Porcent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comentario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtSumaPorc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtUtilidad = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtImprevistos = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtNumPto = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.TxtNroPpto = New System.Windows.Forms.TextBox()
        Me.TxtGastosGenerales = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtIdPpto = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtPartida2 = New System.Windows.Forms.TextBox()
        Me.ButtonVerPU = New System.Windows.Forms.Button()
        Me.ButtonVerPto = New System.Windows.Forms.Button()
        Me.TxtNombrePresupuesto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DGVPartidas = New System.Windows.Forms.DataGridView()
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoPU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PartidaPertenece = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonAyudaGrupo
        '
        Me.ButtonAyudaGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaGrupo.Location = New System.Drawing.Point(522, 11)
        Me.ButtonAyudaGrupo.Name = "ButtonAyudaGrupo"
        Me.ButtonAyudaGrupo.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaGrupo.TabIndex = 74
        Me.ButtonAyudaGrupo.Text = "?"
        Me.ButtonAyudaGrupo.UseVisualStyleBackColor = True
        '
        'TxtGrupo
        '
        Me.TxtGrupo.Location = New System.Drawing.Point(452, 12)
        Me.TxtGrupo.Name = "TxtGrupo"
        Me.TxtGrupo.Size = New System.Drawing.Size(71, 20)
        Me.TxtGrupo.TabIndex = 73
        '
        'TxtNombreGrupo
        '
        Me.TxtNombreGrupo.Location = New System.Drawing.Point(625, 11)
        Me.TxtNombreGrupo.Name = "TxtNombreGrupo"
        Me.TxtNombreGrupo.Size = New System.Drawing.Size(99, 20)
        Me.TxtNombreGrupo.TabIndex = 75
        '
        'DGVBuscar1
        '
        Me.DGVBuscar1.AllowUserToAddRows = False
        Me.DGVBuscar1.AllowUserToDeleteRows = False
        Me.DGVBuscar1.AllowUserToOrderColumns = True
        Me.DGVBuscar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVBuscar1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdPpto, Me.NroPpto, Me.NombrePpto, Me.Fecha, Me.PUnitario})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVBuscar1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVBuscar1.Location = New System.Drawing.Point(698, 122)
        Me.DGVBuscar1.Name = "DGVBuscar1"
        Me.DGVBuscar1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVBuscar1.RowHeadersWidth = 10
        Me.DGVBuscar1.RowTemplate.Height = 15
        Me.DGVBuscar1.Size = New System.Drawing.Size(483, 139)
        Me.DGVBuscar1.TabIndex = 78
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
        Me.NroPpto.HeaderText = "NºPpto."
        Me.NroPpto.Name = "NroPpto"
        Me.NroPpto.ReadOnly = True
        Me.NroPpto.Width = 60
        '
        'NombrePpto
        '
        Me.NombrePpto.DataPropertyName = "NombrePpto"
        Me.NombrePpto.HeaderText = "Nombre"
        Me.NombrePpto.Name = "NombrePpto"
        Me.NombrePpto.ReadOnly = True
        Me.NombrePpto.Width = 265
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 80
        '
        'PUnitario
        '
        Me.PUnitario.DataPropertyName = "PUnitario"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle4
        Me.PUnitario.HeaderText = "P.Unitario"
        Me.PUnitario.Name = "PUnitario"
        Me.PUnitario.ReadOnly = True
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Enabled = False
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(957, 6)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 79
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(111, 6)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 82
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(22, 6)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 81
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(939, 9)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 76
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(86, 10)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(99, 20)
        Me.TxtNombre.TabIndex = 71
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(278, 10)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(99, 20)
        Me.TxtPartida.TabIndex = 72
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Enabled = False
        Me.ButtonEditar.Location = New System.Drawing.Point(848, 5)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 80
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Partida, Me.Nombre, Me.Unidad, Me.NombreGrupo, Me.FechaActualizacion})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVBuscar.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGVBuscar.Location = New System.Drawing.Point(4, 82)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVBuscar.RowHeadersWidth = 10
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(688, 179)
        Me.DGVBuscar.TabIndex = 77
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Width = 55
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.FillWeight = 500.0!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 300
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 300
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        '
        'NombreGrupo
        '
        Me.NombreGrupo.DataPropertyName = "NombreGrupo"
        Me.NombreGrupo.HeaderText = "Grupo"
        Me.NombreGrupo.Name = "NombreGrupo"
        Me.NombreGrupo.ReadOnly = True
        Me.NombreGrupo.Width = 190
        '
        'FechaActualizacion
        '
        Me.FechaActualizacion.DataPropertyName = "FechaActualizacion"
        Me.FechaActualizacion.HeaderText = "Actualizacion"
        Me.FechaActualizacion.Name = "FechaActualizacion"
        Me.FechaActualizacion.ReadOnly = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1187, 31)
        Me.PictureBox3.TabIndex = 86
        Me.PictureBox3.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(152, 593)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 136
        Me.Label6.Text = "Suma V.Unitario"
        Me.Label6.Visible = False
        '
        'TxtPUnitario
        '
        Me.TxtPUnitario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtPUnitario.Location = New System.Drawing.Point(1078, 646)
        Me.TxtPUnitario.Name = "TxtPUnitario"
        Me.TxtPUnitario.ReadOnly = True
        Me.TxtPUnitario.Size = New System.Drawing.Size(81, 20)
        Me.TxtPUnitario.TabIndex = 143
        Me.TxtPUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSumaVU
        '
        Me.TxtSumaVU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtSumaVU.Location = New System.Drawing.Point(303, 645)
        Me.TxtSumaVU.Name = "TxtSumaVU"
        Me.TxtSumaVU.ReadOnly = True
        Me.TxtSumaVU.Size = New System.Drawing.Size(81, 20)
        Me.TxtSumaVU.TabIndex = 137
        Me.TxtSumaVU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(996, 648)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 140
        Me.Label11.Text = "Precio Unitario"
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoCosto, Me.IdRec, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Cantidad, Me.DataGridViewTextBoxColumn3, Me.VUnitario, Me.PorcTipo, Me.Porcent, Me.PorcValor, Me.ValorTotal, Me.Comentario, Me.IdAnalisis, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.EstadoAprobado})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle9
        Me.DGVRecursos.Location = New System.Drawing.Point(3, 280)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGVRecursos.RowHeadersWidth = 10
        Me.DGVRecursos.Size = New System.Drawing.Size(1178, 117)
        Me.DGVRecursos.TabIndex = 130
        '
        'TipoCosto
        '
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        Me.TipoCosto.Width = 80
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.FillWeight = 80.0!
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 80
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Nombre"
        Me.DataGridViewTextBoxColumn1.FillWeight = 400.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 300
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 300
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Unidad"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N5"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle11
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 85
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "PUnitario"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn3.HeaderText = "P.Unitario"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'VUnitario
        '
        Me.VUnitario.DataPropertyName = "VUnitario"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N0"
        Me.VUnitario.DefaultCellStyle = DataGridViewCellStyle13
        Me.VUnitario.HeaderText = "V.Unitario"
        Me.VUnitario.Name = "VUnitario"
        Me.VUnitario.ReadOnly = True
        Me.VUnitario.Width = 85
        '
        'PorcTipo
        '
        Me.PorcTipo.DataPropertyName = "PorcTipo"
        Me.PorcTipo.HeaderText = "Tipo %"
        Me.PorcTipo.Name = "PorcTipo"
        Me.PorcTipo.ReadOnly = True
        Me.PorcTipo.Width = 65
        '
        'Porcent
        '
        Me.Porcent.DataPropertyName = "Porcent"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.Porcent.DefaultCellStyle = DataGridViewCellStyle14
        Me.Porcent.HeaderText = "%"
        Me.Porcent.Name = "Porcent"
        Me.Porcent.ReadOnly = True
        Me.Porcent.Width = 50
        '
        'PorcValor
        '
        Me.PorcValor.DataPropertyName = "PorcValor"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N0"
        Me.PorcValor.DefaultCellStyle = DataGridViewCellStyle15
        Me.PorcValor.HeaderText = "Valor %"
        Me.PorcValor.Name = "PorcValor"
        Me.PorcValor.ReadOnly = True
        Me.PorcValor.Width = 80
        '
        'ValorTotal
        '
        Me.ValorTotal.DataPropertyName = "ValorTotal"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.ValorTotal.DefaultCellStyle = DataGridViewCellStyle16
        Me.ValorTotal.HeaderText = "Valor Total"
        Me.ValorTotal.Name = "ValorTotal"
        Me.ValorTotal.ReadOnly = True
        Me.ValorTotal.Width = 85
        '
        'Comentario
        '
        Me.Comentario.DataPropertyName = "Comentario"
        Me.Comentario.FillWeight = 500.0!
        Me.Comentario.HeaderText = "Comentario"
        Me.Comentario.MinimumWidth = 150
        Me.Comentario.Name = "Comentario"
        Me.Comentario.ReadOnly = True
        Me.Comentario.Width = 250
        '
        'IdAnalisis
        '
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.ReadOnly = True
        Me.IdAnalisis.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "IdPpto"
        Me.DataGridViewTextBoxColumn4.HeaderText = "IdPpto"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Partida"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Partida"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "EstadoAprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Visible = False
        '
        'TxtSumaPorc
        '
        Me.TxtSumaPorc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtSumaPorc.Location = New System.Drawing.Point(441, 646)
        Me.TxtSumaPorc.Name = "TxtSumaPorc"
        Me.TxtSumaPorc.ReadOnly = True
        Me.TxtSumaPorc.Size = New System.Drawing.Size(81, 20)
        Me.TxtSumaPorc.TabIndex = 147
        Me.TxtSumaPorc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(390, 648)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 141
        Me.Label9.Text = "Suma %"
        '
        'TxtUtilidad
        '
        Me.TxtUtilidad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtUtilidad.Location = New System.Drawing.Point(731, 645)
        Me.TxtUtilidad.Name = "TxtUtilidad"
        Me.TxtUtilidad.ReadOnly = True
        Me.TxtUtilidad.Size = New System.Drawing.Size(81, 20)
        Me.TxtUtilidad.TabIndex = 146
        Me.TxtUtilidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(528, 648)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 142
        Me.Label7.Text = "Imprevistos"
        '
        'TxtImprevistos
        '
        Me.TxtImprevistos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtImprevistos.Location = New System.Drawing.Point(594, 646)
        Me.TxtImprevistos.Name = "TxtImprevistos"
        Me.TxtImprevistos.ReadOnly = True
        Me.TxtImprevistos.Size = New System.Drawing.Size(81, 20)
        Me.TxtImprevistos.TabIndex = 145
        Me.TxtImprevistos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(683, 648)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 139
        Me.Label10.Text = "Utilidad"
        '
        'TxtNumPto
        '
        Me.TxtNumPto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNumPto.Location = New System.Drawing.Point(45, 5)
        Me.TxtNumPto.Name = "TxtNumPto"
        Me.TxtNumPto.ReadOnly = True
        Me.TxtNumPto.Size = New System.Drawing.Size(70, 20)
        Me.TxtNumPto.TabIndex = 134
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(34, 188)
        Me.TextBox4.MaxLength = 50
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(39, 20)
        Me.TextBox4.TabIndex = 128
        Me.TextBox4.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(812, 648)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 13)
        Me.Label8.TabIndex = 138
        Me.Label8.Text = "Gastos Generales"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(42, 188)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(63, 20)
        Me.TxtUnidad.TabIndex = 135
        Me.TxtUnidad.Visible = False
        '
        'TxtNroPpto
        '
        Me.TxtNroPpto.Location = New System.Drawing.Point(20, 162)
        Me.TxtNroPpto.Name = "TxtNroPpto"
        Me.TxtNroPpto.ReadOnly = True
        Me.TxtNroPpto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroPpto.TabIndex = 148
        Me.TxtNroPpto.Visible = False
        '
        'TxtGastosGenerales
        '
        Me.TxtGastosGenerales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtGastosGenerales.Location = New System.Drawing.Point(907, 646)
        Me.TxtGastosGenerales.Name = "TxtGastosGenerales"
        Me.TxtGastosGenerales.ReadOnly = True
        Me.TxtGastosGenerales.Size = New System.Drawing.Size(81, 20)
        Me.TxtGastosGenerales.TabIndex = 144
        Me.TxtGastosGenerales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(385, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 152
        Me.Label2.Text = "Grupo Cod."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(554, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 151
        Me.Label3.Text = "Grupo Nomb."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 150
        Me.Label12.Text = "Nombre"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(195, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 13)
        Me.Label13.TabIndex = 149
        Me.Label13.Text = "Código Partida"
        '
        'txtIdPpto
        '
        Me.txtIdPpto.Location = New System.Drawing.Point(20, 188)
        Me.txtIdPpto.Name = "txtIdPpto"
        Me.txtIdPpto.ReadOnly = True
        Me.txtIdPpto.Size = New System.Drawing.Size(63, 20)
        Me.txtIdPpto.TabIndex = 153
        Me.txtIdPpto.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ComboVigente)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.TxtPartida2)
        Me.Panel2.Controls.Add(Me.txtIdPpto)
        Me.Panel2.Controls.Add(Me.TxtNroPpto)
        Me.Panel2.Controls.Add(Me.ButtonVerPU)
        Me.Panel2.Controls.Add(Me.ButtonVerPto)
        Me.Panel2.Controls.Add(Me.TxtUnidad)
        Me.Panel2.Controls.Add(Me.TxtNombre)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TxtPartida)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TxtNombreGrupo)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.TxtGrupo)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.ButtonAyudaGrupo)
        Me.Panel2.Controls.Add(Me.ButtonBuscar)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Location = New System.Drawing.Point(3, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1178, 41)
        Me.Panel2.TabIndex = 155
        '
        'ComboVigente
        '
        Me.ComboVigente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(797, 12)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(48, 21)
        Me.ComboVigente.TabIndex = 158
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(748, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 159
        Me.Label16.Text = "Vigente"
        '
        'TxtPartida2
        '
        Me.TxtPartida2.Location = New System.Drawing.Point(20, 188)
        Me.TxtPartida2.Name = "TxtPartida2"
        Me.TxtPartida2.Size = New System.Drawing.Size(99, 20)
        Me.TxtPartida2.TabIndex = 154
        Me.TxtPartida2.Visible = False
        '
        'ButtonVerPU
        '
        Me.ButtonVerPU.Location = New System.Drawing.Point(34, 214)
        Me.ButtonVerPU.Name = "ButtonVerPU"
        Me.ButtonVerPU.Size = New System.Drawing.Size(196, 23)
        Me.ButtonVerPU.TabIndex = 156
        Me.ButtonVerPU.Text = "Ver Análisis P.Unitario"
        Me.ButtonVerPU.UseVisualStyleBackColor = True
        Me.ButtonVerPU.Visible = False
        '
        'ButtonVerPto
        '
        Me.ButtonVerPto.Location = New System.Drawing.Point(3, 214)
        Me.ButtonVerPto.Name = "ButtonVerPto"
        Me.ButtonVerPto.Size = New System.Drawing.Size(196, 23)
        Me.ButtonVerPto.TabIndex = 157
        Me.ButtonVerPto.Text = "Ver en que Presupuesto Está"
        Me.ButtonVerPto.UseVisualStyleBackColor = True
        Me.ButtonVerPto.Visible = False
        '
        'TxtNombrePresupuesto
        '
        Me.TxtNombrePresupuesto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNombrePresupuesto.Location = New System.Drawing.Point(230, 4)
        Me.TxtNombrePresupuesto.Name = "TxtNombrePresupuesto"
        Me.TxtNombrePresupuesto.ReadOnly = True
        Me.TxtNombrePresupuesto.Size = New System.Drawing.Size(241, 20)
        Me.TxtNombrePresupuesto.TabIndex = 158
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(121, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 159
        Me.Label4.Text = "Nombre Presupuesto"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 160
        Me.Label5.Text = "N° Pto."
        '
        'DGVPartidas
        '
        Me.DGVPartidas.AllowUserToAddRows = False
        Me.DGVPartidas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPartidas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPartidas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDet, Me.Orden, Me.TipoLinea, Me.Partida1, Me.CodigoPU, Me.Descripcion, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.SubTotal, Me.DataGridViewTextBoxColumn9, Me.CodigoArea, Me.DataGridViewTextBoxColumn10, Me.GrupoUbic, Me.PartidaPertenece})
        Me.DGVPartidas.Location = New System.Drawing.Point(4, 418)
        Me.DGVPartidas.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.DGVPartidas.Name = "DGVPartidas"
        Me.DGVPartidas.RowHeadersWidth = 10
        Me.DGVPartidas.Size = New System.Drawing.Size(1177, 109)
        Me.DGVPartidas.TabIndex = 466
        '
        'IdDet
        '
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.Visible = False
        '
        'Orden
        '
        Me.Orden.DataPropertyName = "Orden"
        DataGridViewCellStyle17.Format = "N0"
        Me.Orden.DefaultCellStyle = DataGridViewCellStyle17
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.Visible = False
        Me.Orden.Width = 50
        '
        'TipoLinea
        '
        Me.TipoLinea.DataPropertyName = "TipoLinea"
        Me.TipoLinea.HeaderText = "Tipo"
        Me.TipoLinea.Name = "TipoLinea"
        Me.TipoLinea.Visible = False
        Me.TipoLinea.Width = 65
        '
        'Partida1
        '
        Me.Partida1.DataPropertyName = "Partida"
        Me.Partida1.HeaderText = "Partida"
        Me.Partida1.Name = "Partida1"
        Me.Partida1.Width = 65
        '
        'CodigoPU
        '
        Me.CodigoPU.DataPropertyName = "CodigoPU"
        Me.CodigoPU.HeaderText = "Item"
        Me.CodigoPU.Name = "CodigoPU"
        Me.CodigoPU.Visible = False
        Me.CodigoPU.Width = 65
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.FillWeight = 500.0!
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.MinimumWidth = 250
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Width = 500
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Unidad"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Cantidad"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn7.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 80
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "PUnitario"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N0"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn8.HeaderText = "P.Unitario"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 80
        '
        'SubTotal
        '
        Me.SubTotal.DataPropertyName = "SubTotal"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N0"
        Me.SubTotal.DefaultCellStyle = DataGridViewCellStyle20
        Me.SubTotal.HeaderText = "SubTotal"
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.Width = 80
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Comentario"
        Me.DataGridViewTextBoxColumn9.FillWeight = 500.0!
        Me.DataGridViewTextBoxColumn9.HeaderText = "Comentario"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 250
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 400
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "CodigoArea"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "IdPpto"
        Me.DataGridViewTextBoxColumn10.HeaderText = "IdPpto"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'GrupoUbic
        '
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "GrupoUbic"
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.GrupoUbic.Visible = False
        '
        'PartidaPertenece
        '
        Me.PartidaPertenece.DataPropertyName = "PartidaPertenece"
        Me.PartidaPertenece.HeaderText = "PartidaPertenece"
        Me.PartidaPertenece.Name = "PartidaPertenece"
        Me.PartidaPertenece.Visible = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(1, 402)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(151, 13)
        Me.Label14.TabIndex = 467
        Me.Label14.Text = "Sub Análisis de Precio Unitario"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtNumPto)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TxtNombrePresupuesto)
        Me.Panel1.Location = New System.Drawing.Point(698, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(483, 34)
        Me.Panel1.TabIndex = 468
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(252, 649)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 13)
        Me.Label15.TabIndex = 469
        Me.Label15.Text = "Suma"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 264)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 158
        Me.Label1.Text = "Precio Unitario"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(242, 6)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 470
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormBPartida2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1187, 531)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DGVPartidas)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtPUnitario)
        Me.Controls.Add(Me.TxtSumaVU)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.TxtSumaPorc)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtUtilidad)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtImprevistos)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtGastosGenerales)
        Me.Controls.Add(Me.DGVBuscar1)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FormBPartida2"
        Me.Text = "Partidas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyudaGrupo As System.Windows.Forms.Button
    Friend WithEvents TxtGrupo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreGrupo As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtPUnitario As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumaVU As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DGVRecursos As System.Windows.Forms.DataGridView
    Friend WithEvents TxtSumaPorc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtUtilidad As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtImprevistos As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtNumPto As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroPpto As System.Windows.Forms.TextBox
    Friend WithEvents TxtGastosGenerales As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtIdPpto As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonVerPU As System.Windows.Forms.Button
    Friend WithEvents ButtonVerPto As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePresupuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPartida2 As System.Windows.Forms.TextBox
    Friend WithEvents DGVPartidas As System.Windows.Forms.DataGridView
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Porcent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comentario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoPU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrupoUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartidaPertenece As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreGrupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaActualizacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
End Class
