Partial Class FormESoporte
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormESoporte))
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
        Me.PanelDetalle = New System.Windows.Forms.Panel
        Me.DGVRecursos = New System.Windows.Forms.DataGridView
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdSoporte = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdAccion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Accion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comentario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tesperado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Treal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tiempo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboAccion = New System.Windows.Forms.ComboBox
        Me.TextComentario = New System.Windows.Forms.TextBox
        Me.ButtonGrabarNotas = New System.Windows.Forms.Button
        Me.ButtonEliminarNotas = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.DGVCompromisoCliente = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hora_Comprometida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hora_Cierre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoLinea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha_comprometida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha_Cierre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboEmpresa = New System.Windows.Forms.ComboBox
        Me.LblCompCliente = New System.Windows.Forms.Label
        Me.ButtonAyudaMedioInf = New System.Windows.Forms.Button
        Me.ComboCliente = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.PanelCategoria = New System.Windows.Forms.Panel
        Me.ComboPrioridad = New System.Windows.Forms.ComboBox
        Me.ComboCategoria = New System.Windows.Forms.ComboBox
        Me.ButtonGrabar2 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.ComboResponsable = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtemail = New System.Windows.Forms.TextBox
        Me.txttelefono = New System.Windows.Forms.TextBox
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtTexto = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtHoraCrea = New System.Windows.Forms.TextBox
        Me.TxtIdSoporte = New System.Windows.Forms.TextBox
        Me.DTPFechaCrea = New System.Windows.Forms.DateTimePicker
        Me.TxtUsuario = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.BtnEnviarMensaje = New System.Windows.Forms.Button
        Me.LblHistorialMensaje = New System.Windows.Forms.Label
        Me.LblMensajeria = New System.Windows.Forms.Label
        Me.DGVHistorialM = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SumaA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumeroM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoMensaje = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaEstadoMensaje = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.De = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Para = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaEsperada = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaCierre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Interno_Externo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoLectura = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TxtMensajeria = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.txtEstado = New System.Windows.Forms.TextBox
        Me.txtfechacrea = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboEstado = New System.Windows.Forms.ComboBox
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextDifJP = New System.Windows.Forms.TextBox
        Me.TextTRJP = New System.Windows.Forms.TextBox
        Me.TextTeCJP = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextTD = New System.Windows.Forms.TextBox
        Me.TextTR = New System.Windows.Forms.TextBox
        Me.TextTE = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextDIFTotal = New System.Windows.Forms.TextBox
        Me.TextTRTotal = New System.Windows.Forms.TextBox
        Me.TextTeTotal = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextDifCC = New System.Windows.Forms.TextBox
        Me.TextTRCC = New System.Windows.Forms.TextBox
        Me.TextTeCC = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextDifPgr = New System.Windows.Forms.TextBox
        Me.TextTRPgr = New System.Windows.Forms.TextBox
        Me.TextTePgr = New System.Windows.Forms.TextBox
        Me.TextDifRevisor = New System.Windows.Forms.TextBox
        Me.TextTRRevisor = New System.Windows.Forms.TextBox
        Me.TextTeRevisor = New System.Windows.Forms.TextBox
        Me.TextDifCliente = New System.Windows.Forms.TextBox
        Me.TextTRCliente = New System.Windows.Forms.TextBox
        Me.TextTECliente = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtRestaORetraso = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextTDifTrans = New System.Windows.Forms.TextBox
        Me.TextTrans = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.DataGridcVersion = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.PanelVersion = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PanelDetalleSoporte = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PanelMensajeria = New System.Windows.Forms.Panel
        Me.PanelDetalle.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVCompromisoCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCategoria.SuspendLayout()
        CType(Me.DGVHistorialM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridcVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVersion.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMensajeria.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelDetalle
        '
        Me.PanelDetalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDetalle.Controls.Add(Me.DGVRecursos)
        Me.PanelDetalle.Controls.Add(Me.Label17)
        Me.PanelDetalle.Controls.Add(Me.ComboAccion)
        Me.PanelDetalle.Controls.Add(Me.TextComentario)
        Me.PanelDetalle.Controls.Add(Me.ButtonGrabarNotas)
        Me.PanelDetalle.Controls.Add(Me.ButtonEliminarNotas)
        Me.PanelDetalle.Location = New System.Drawing.Point(891, 415)
        Me.PanelDetalle.Name = "PanelDetalle"
        Me.PanelDetalle.Size = New System.Drawing.Size(835, 262)
        Me.PanelDetalle.TabIndex = 574
        Me.PanelDetalle.Visible = False
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVRecursos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVRecursos.BackgroundColor = System.Drawing.Color.White
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.IdSoporte, Me.Usuario, Me.IdAccion, Me.Accion, Me.Fecha, Me.Hora, Me.Comentario, Me.Tesperado, Me.Treal, Me.tiempo})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVRecursos.Location = New System.Drawing.Point(238, 12)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.RowHeadersWidth = 11
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVRecursos.Size = New System.Drawing.Size(590, 243)
        Me.DGVRecursos.TabIndex = 562
        '
        'Id
        '
        Me.Id.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        Me.Id.Width = 126
        '
        'IdSoporte
        '
        Me.IdSoporte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdSoporte.DataPropertyName = "IdSoporte"
        Me.IdSoporte.HeaderText = "IdSoporte"
        Me.IdSoporte.Name = "IdSoporte"
        Me.IdSoporte.ReadOnly = True
        Me.IdSoporte.Visible = False
        Me.IdSoporte.Width = 126
        '
        'Usuario
        '
        Me.Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Usuario.DataPropertyName = "Usuario"
        Me.Usuario.HeaderText = "Usuario"
        Me.Usuario.Name = "Usuario"
        Me.Usuario.ReadOnly = True
        Me.Usuario.Width = 60
        '
        'IdAccion
        '
        Me.IdAccion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdAccion.DataPropertyName = "IdAccion"
        Me.IdAccion.HeaderText = "IdAccion"
        Me.IdAccion.Name = "IdAccion"
        Me.IdAccion.ReadOnly = True
        Me.IdAccion.Visible = False
        Me.IdAccion.Width = 75
        '
        'Accion
        '
        Me.Accion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Accion.DataPropertyName = "Accion"
        Me.Accion.HeaderText = "Accion"
        Me.Accion.MinimumWidth = 100
        Me.Accion.Name = "Accion"
        Me.Accion.ReadOnly = True
        '
        'Fecha
        '
        Me.Fecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.MinimumWidth = 75
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 75
        '
        'Hora
        '
        Me.Hora.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Hora.DataPropertyName = "Hora"
        Me.Hora.HeaderText = "Hora"
        Me.Hora.MinimumWidth = 55
        Me.Hora.Name = "Hora"
        Me.Hora.ReadOnly = True
        Me.Hora.Width = 55
        '
        'Comentario
        '
        Me.Comentario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Comentario.DataPropertyName = "Comentario"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Comentario.DefaultCellStyle = DataGridViewCellStyle4
        Me.Comentario.FillWeight = 94.67616!
        Me.Comentario.HeaderText = "Comentario"
        Me.Comentario.MinimumWidth = 250
        Me.Comentario.Name = "Comentario"
        Me.Comentario.ReadOnly = True
        '
        'Tesperado
        '
        Me.Tesperado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Tesperado.DataPropertyName = "Tesperado"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "n2"
        Me.Tesperado.DefaultCellStyle = DataGridViewCellStyle5
        Me.Tesperado.FillWeight = 105.4758!
        Me.Tesperado.HeaderText = "Tiempo Esperado"
        Me.Tesperado.MinimumWidth = 85
        Me.Tesperado.Name = "Tesperado"
        Me.Tesperado.ReadOnly = True
        '
        'Treal
        '
        Me.Treal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Treal.DataPropertyName = "Treal"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "n2"
        Me.Treal.DefaultCellStyle = DataGridViewCellStyle6
        Me.Treal.FillWeight = 99.84801!
        Me.Treal.HeaderText = "Tiempo Real"
        Me.Treal.MinimumWidth = 85
        Me.Treal.Name = "Treal"
        Me.Treal.ReadOnly = True
        '
        'tiempo
        '
        Me.tiempo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.tiempo.DataPropertyName = "Tiempo"
        Me.tiempo.HeaderText = "Tiempo"
        Me.tiempo.MinimumWidth = 85
        Me.tiempo.Name = "tiempo"
        Me.tiempo.ReadOnly = True
        Me.tiempo.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(1, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(234, 13)
        Me.Label17.TabIndex = 618
        Me.Label17.Text = "Agregue un Comentario y Clic en Grabar"
        '
        'ComboAccion
        '
        Me.ComboAccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboAccion.Enabled = False
        Me.ComboAccion.FormattingEnabled = True
        Me.ComboAccion.Location = New System.Drawing.Point(12, 229)
        Me.ComboAccion.Name = "ComboAccion"
        Me.ComboAccion.Size = New System.Drawing.Size(220, 21)
        Me.ComboAccion.TabIndex = 615
        '
        'TextComentario
        '
        Me.TextComentario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextComentario.Location = New System.Drawing.Point(10, 61)
        Me.TextComentario.MaxLength = 2000
        Me.TextComentario.Multiline = True
        Me.TextComentario.Name = "TextComentario"
        Me.TextComentario.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextComentario.Size = New System.Drawing.Size(222, 165)
        Me.TextComentario.TabIndex = 575
        '
        'ButtonGrabarNotas
        '
        Me.ButtonGrabarNotas.Location = New System.Drawing.Point(15, 12)
        Me.ButtonGrabarNotas.Name = "ButtonGrabarNotas"
        Me.ButtonGrabarNotas.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabarNotas.TabIndex = 565
        Me.ButtonGrabarNotas.Text = "Grabar"
        Me.ButtonGrabarNotas.UseVisualStyleBackColor = True
        '
        'ButtonEliminarNotas
        '
        Me.ButtonEliminarNotas.Location = New System.Drawing.Point(86, 12)
        Me.ButtonEliminarNotas.Name = "ButtonEliminarNotas"
        Me.ButtonEliminarNotas.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminarNotas.TabIndex = 566
        Me.ButtonEliminarNotas.Text = "Eliminar"
        Me.ButtonEliminarNotas.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Enabled = False
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(471, 50)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 4
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(828, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 566
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(26, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 572
        Me.LblAccion.Text = "Accion"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.DGVCompromisoCliente)
        Me.PanelCabeza.Controls.Add(Me.ComboEmpresa)
        Me.PanelCabeza.Controls.Add(Me.LblCompCliente)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMedioInf)
        Me.PanelCabeza.Controls.Add(Me.ComboCliente)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.PanelCategoria)
        Me.PanelCabeza.Controls.Add(Me.txtemail)
        Me.PanelCabeza.Controls.Add(Me.txttelefono)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtTexto)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.TxtHoraCrea)
        Me.PanelCabeza.Controls.Add(Me.TxtIdSoporte)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaCrea)
        Me.PanelCabeza.Controls.Add(Me.TxtUsuario)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Location = New System.Drawing.Point(0, 77)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(857, 296)
        Me.PanelCabeza.TabIndex = 571
        '
        'DGVCompromisoCliente
        '
        Me.DGVCompromisoCliente.AllowUserToAddRows = False
        Me.DGVCompromisoCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVCompromisoCliente.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCompromisoCliente.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVCompromisoCliente.BackgroundColor = System.Drawing.Color.White
        Me.DGVCompromisoCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCompromisoCliente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVCompromisoCliente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCompromisoCliente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.Hora_Comprometida, Me.Hora_Cierre, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn20, Me.EstadoLinea, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.Fecha_comprometida, Me.Fecha_Cierre, Me.DataGridViewTextBoxColumn16, Me.Column3, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCompromisoCliente.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGVCompromisoCliente.Location = New System.Drawing.Point(15, 194)
        Me.DGVCompromisoCliente.Name = "DGVCompromisoCliente"
        Me.DGVCompromisoCliente.ReadOnly = True
        Me.DGVCompromisoCliente.RowHeadersWidth = 11
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCompromisoCliente.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGVCompromisoCliente.Size = New System.Drawing.Size(826, 95)
        Me.DGVCompromisoCliente.TabIndex = 1563
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Comentario"
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn13.FillWeight = 94.67616!
        Me.DataGridViewTextBoxColumn13.HeaderText = "Compromiso"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 250
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'Hora_Comprometida
        '
        Me.Hora_Comprometida.DataPropertyName = "Hora_Comprometida"
        Me.Hora_Comprometida.HeaderText = "Hora_Comprometida"
        Me.Hora_Comprometida.Name = "Hora_Comprometida"
        Me.Hora_Comprometida.ReadOnly = True
        Me.Hora_Comprometida.Visible = False
        '
        'Hora_Cierre
        '
        Me.Hora_Cierre.DataPropertyName = "Hora_Cierre"
        Me.Hora_Cierre.HeaderText = "Hora_Cierre"
        Me.Hora_Cierre.Name = "Hora_Cierre"
        Me.Hora_Cierre.ReadOnly = True
        Me.Hora_Cierre.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Fecha"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 75
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 75
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Hora"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Hora"
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 55
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 55
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "IdSoporte"
        Me.DataGridViewTextBoxColumn24.HeaderText = "IdSoporte"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "Usuario"
        Me.DataGridViewTextBoxColumn25.HeaderText = "Usuario"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "accion"
        Me.DataGridViewTextBoxColumn20.HeaderText = "accion"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'EstadoLinea
        '
        Me.EstadoLinea.DataPropertyName = "EstadoLinea"
        Me.EstadoLinea.HeaderText = "EstadoLinea"
        Me.EstadoLinea.Name = "EstadoLinea"
        Me.EstadoLinea.ReadOnly = True
        Me.EstadoLinea.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "DiasT"
        Me.DataGridViewTextBoxColumn21.HeaderText = "DiasT"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "Tesperado"
        Me.DataGridViewTextBoxColumn22.HeaderText = "Tesperado"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Visible = False
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "Treal"
        Me.DataGridViewTextBoxColumn23.HeaderText = "Treal"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Visible = False
        '
        'Fecha_comprometida
        '
        Me.Fecha_comprometida.DataPropertyName = "Fecha_Comprometida"
        Me.Fecha_comprometida.HeaderText = "Fecha_Comprometida"
        Me.Fecha_comprometida.Name = "Fecha_comprometida"
        Me.Fecha_comprometida.ReadOnly = True
        Me.Fecha_comprometida.Visible = False
        '
        'Fecha_Cierre
        '
        Me.Fecha_Cierre.DataPropertyName = "Fecha_Cierre"
        Me.Fecha_Cierre.HeaderText = "Fecha_Cierre"
        Me.Fecha_Cierre.Name = "Fecha_Cierre"
        Me.Fecha_Cierre.ReadOnly = True
        Me.Fecha_Cierre.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Visible = False
        Me.DataGridViewTextBoxColumn16.Width = 126
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "SumaA "
        Me.Column3.HeaderText = "SumaA "
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "NumeroM"
        Me.Column8.HeaderText = "NumeroM"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "EstadoMensaje"
        Me.Column9.HeaderText = "EstadoMensaje"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "FechaEstadoMensaje"
        Me.Column10.HeaderText = "FechaEstadoMensaje"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "De"
        Me.Column11.HeaderText = "De"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "Para"
        Me.Column12.HeaderText = "Para"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Visible = False
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "FechaEsperada"
        Me.Column13.HeaderText = "FechaEsperada"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Visible = False
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "FechaCierre"
        Me.Column14.HeaderText = "FechaCierre"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'ComboEmpresa
        '
        Me.ComboEmpresa.Enabled = False
        Me.ComboEmpresa.FormattingEnabled = True
        Me.ComboEmpresa.Location = New System.Drawing.Point(409, 19)
        Me.ComboEmpresa.Name = "ComboEmpresa"
        Me.ComboEmpresa.Size = New System.Drawing.Size(127, 21)
        Me.ComboEmpresa.TabIndex = 1555
        '
        'LblCompCliente
        '
        Me.LblCompCliente.AutoSize = True
        Me.LblCompCliente.Location = New System.Drawing.Point(12, 178)
        Me.LblCompCliente.Name = "LblCompCliente"
        Me.LblCompCliente.Size = New System.Drawing.Size(136, 13)
        Me.LblCompCliente.TabIndex = 1556
        Me.LblCompCliente.Text = "Compromisos con el Cliente"
        '
        'ButtonAyudaMedioInf
        '
        Me.ButtonAyudaMedioInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMedioInf.Location = New System.Drawing.Point(191, 18)
        Me.ButtonAyudaMedioInf.Name = "ButtonAyudaMedioInf"
        Me.ButtonAyudaMedioInf.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMedioInf.TabIndex = 573
        Me.ButtonAyudaMedioInf.Text = "?"
        Me.ButtonAyudaMedioInf.UseVisualStyleBackColor = True
        '
        'ComboCliente
        '
        Me.ComboCliente.Enabled = False
        Me.ComboCliente.FormattingEnabled = True
        Me.ComboCliente.Location = New System.Drawing.Point(545, 19)
        Me.ComboCliente.Name = "ComboCliente"
        Me.ComboCliente.Size = New System.Drawing.Size(133, 21)
        Me.ComboCliente.TabIndex = 572
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(406, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 571
        Me.Label10.Text = "Empresa"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(542, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 569
        Me.Label9.Text = "Cliente"
        '
        'PanelCategoria
        '
        Me.PanelCategoria.Controls.Add(Me.ComboPrioridad)
        Me.PanelCategoria.Controls.Add(Me.ComboCategoria)
        Me.PanelCategoria.Controls.Add(Me.ButtonGrabar2)
        Me.PanelCategoria.Controls.Add(Me.Label13)
        Me.PanelCategoria.Controls.Add(Me.ComboResponsable)
        Me.PanelCategoria.Controls.Add(Me.Label14)
        Me.PanelCategoria.Controls.Add(Me.Label15)
        Me.PanelCategoria.Location = New System.Drawing.Point(621, 532)
        Me.PanelCategoria.Name = "PanelCategoria"
        Me.PanelCategoria.Size = New System.Drawing.Size(278, 88)
        Me.PanelCategoria.TabIndex = 615
        Me.PanelCategoria.Visible = False
        '
        'ComboPrioridad
        '
        Me.ComboPrioridad.FormattingEnabled = True
        Me.ComboPrioridad.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboPrioridad.Location = New System.Drawing.Point(74, 59)
        Me.ComboPrioridad.Name = "ComboPrioridad"
        Me.ComboPrioridad.Size = New System.Drawing.Size(89, 21)
        Me.ComboPrioridad.TabIndex = 585
        '
        'ComboCategoria
        '
        Me.ComboCategoria.FormattingEnabled = True
        Me.ComboCategoria.Location = New System.Drawing.Point(74, 3)
        Me.ComboCategoria.Name = "ComboCategoria"
        Me.ComboCategoria.Size = New System.Drawing.Size(199, 21)
        Me.ComboCategoria.TabIndex = 573
        '
        'ButtonGrabar2
        '
        Me.ButtonGrabar2.Image = CType(resources.GetObject("ButtonGrabar2.Image"), System.Drawing.Image)
        Me.ButtonGrabar2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar2.Location = New System.Drawing.Point(182, 55)
        Me.ButtonGrabar2.Name = "ButtonGrabar2"
        Me.ButtonGrabar2.Size = New System.Drawing.Size(80, 26)
        Me.ButtonGrabar2.TabIndex = 617
        Me.ButtonGrabar2.Text = "Grabar"
        Me.ButtonGrabar2.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 574
        Me.Label13.Text = "Categoria"
        '
        'ComboResponsable
        '
        Me.ComboResponsable.FormattingEnabled = True
        Me.ComboResponsable.Location = New System.Drawing.Point(74, 30)
        Me.ComboResponsable.Name = "ComboResponsable"
        Me.ComboResponsable.Size = New System.Drawing.Size(200, 21)
        Me.ComboResponsable.TabIndex = 575
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 576
        Me.Label14.Text = "Responsable"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 13)
        Me.Label15.TabIndex = 578
        Me.Label15.Text = "Prioridad"
        '
        'txtemail
        '
        Me.txtemail.Location = New System.Drawing.Point(408, 58)
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(244, 20)
        Me.txtemail.TabIndex = 2
        '
        'txttelefono
        '
        Me.txttelefono.Location = New System.Drawing.Point(660, 58)
        Me.txttelefono.Name = "txttelefono"
        Me.txttelefono.Size = New System.Drawing.Size(180, 20)
        Me.txttelefono.TabIndex = 1
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(15, 58)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(388, 20)
        Me.TxtNombre.TabIndex = 563
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(304, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 562
        Me.Label8.Text = "Hora"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 13)
        Me.Label7.TabIndex = 561
        Me.Label7.Text = "Descripción del Problema"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(656, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(182, 13)
        Me.Label4.TabIndex = 559
        Me.Label4.Text = "Teléfono de Contacto (con cod.area)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(224, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 557
        Me.Label2.Text = "Fecha"
        '
        'TxtTexto
        '
        Me.TxtTexto.Location = New System.Drawing.Point(15, 102)
        Me.TxtTexto.MaxLength = 2000
        Me.TxtTexto.Multiline = True
        Me.TxtTexto.Name = "TxtTexto"
        Me.TxtTexto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtTexto.Size = New System.Drawing.Size(825, 73)
        Me.TxtTexto.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 555
        Me.Label5.Text = "N° Soporte"
        '
        'TxtHoraCrea
        '
        Me.TxtHoraCrea.Enabled = False
        Me.TxtHoraCrea.Location = New System.Drawing.Point(300, 19)
        Me.TxtHoraCrea.MaxLength = 10
        Me.TxtHoraCrea.Multiline = True
        Me.TxtHoraCrea.Name = "TxtHoraCrea"
        Me.TxtHoraCrea.ReadOnly = True
        Me.TxtHoraCrea.Size = New System.Drawing.Size(103, 20)
        Me.TxtHoraCrea.TabIndex = 553
        '
        'TxtIdSoporte
        '
        Me.TxtIdSoporte.Location = New System.Drawing.Point(15, 19)
        Me.TxtIdSoporte.MaxLength = 10
        Me.TxtIdSoporte.Multiline = True
        Me.TxtIdSoporte.Name = "TxtIdSoporte"
        Me.TxtIdSoporte.ReadOnly = True
        Me.TxtIdSoporte.Size = New System.Drawing.Size(71, 20)
        Me.TxtIdSoporte.TabIndex = 552
        '
        'DTPFechaCrea
        '
        Me.DTPFechaCrea.Enabled = False
        Me.DTPFechaCrea.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaCrea.Location = New System.Drawing.Point(194, 19)
        Me.DTPFechaCrea.Name = "DTPFechaCrea"
        Me.DTPFechaCrea.Size = New System.Drawing.Size(97, 20)
        Me.DTPFechaCrea.TabIndex = 548
        '
        'TxtUsuario
        '
        Me.TxtUsuario.Location = New System.Drawing.Point(92, 19)
        Me.TxtUsuario.MaxLength = 10
        Me.TxtUsuario.Multiline = True
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.ReadOnly = True
        Me.TxtUsuario.Size = New System.Drawing.Size(95, 20)
        Me.TxtUsuario.TabIndex = 526
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(92, 2)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 525
        Me.Label19.Text = "Usuario"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 229
        Me.Label6.Text = "Nombre"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(412, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 195
        Me.Label3.Text = "Email"
        '
        'BtnEnviarMensaje
        '
        Me.BtnEnviarMensaje.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEnviarMensaje.Location = New System.Drawing.Point(762, 27)
        Me.BtnEnviarMensaje.Name = "BtnEnviarMensaje"
        Me.BtnEnviarMensaje.Size = New System.Drawing.Size(80, 35)
        Me.BtnEnviarMensaje.TabIndex = 1562
        Me.BtnEnviarMensaje.Text = "Enviar Mensaje"
        Me.BtnEnviarMensaje.UseVisualStyleBackColor = True
        '
        'LblHistorialMensaje
        '
        Me.LblHistorialMensaje.AutoSize = True
        Me.LblHistorialMensaje.Location = New System.Drawing.Point(13, 83)
        Me.LblHistorialMensaje.Name = "LblHistorialMensaje"
        Me.LblHistorialMensaje.Size = New System.Drawing.Size(87, 13)
        Me.LblHistorialMensaje.TabIndex = 1561
        Me.LblHistorialMensaje.Text = "Historial Mensaje"
        '
        'LblMensajeria
        '
        Me.LblMensajeria.AutoSize = True
        Me.LblMensajeria.Location = New System.Drawing.Point(14, 4)
        Me.LblMensajeria.Name = "LblMensajeria"
        Me.LblMensajeria.Size = New System.Drawing.Size(58, 13)
        Me.LblMensajeria.TabIndex = 1557
        Me.LblMensajeria.Text = "Mensajeria"
        '
        'DGVHistorialM
        '
        Me.DGVHistorialM.AllowUserToAddRows = False
        Me.DGVHistorialM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVHistorialM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVHistorialM.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVHistorialM.BackgroundColor = System.Drawing.Color.White
        Me.DGVHistorialM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVHistorialM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGVHistorialM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVHistorialM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.Estado, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.Column1, Me.Column2, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.SumaA, Me.NumeroM, Me.EstadoMensaje, Me.FechaEstadoMensaje, Me.De, Me.Para, Me.FechaEsperada, Me.DataGridViewTextBoxColumn27, Me.FechaCierre, Me.Interno_Externo, Me.EstadoLectura, Me.DataGridViewTextBoxColumn12})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVHistorialM.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGVHistorialM.Location = New System.Drawing.Point(17, 99)
        Me.DGVHistorialM.Name = "DGVHistorialM"
        Me.DGVHistorialM.ReadOnly = True
        Me.DGVHistorialM.RowHeadersWidth = 11
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVHistorialM.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DGVHistorialM.Size = New System.Drawing.Size(826, 95)
        Me.DGVHistorialM.TabIndex = 619
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Comentario"
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn19.FillWeight = 94.67616!
        Me.DataGridViewTextBoxColumn19.HeaderText = "Comentario"
        Me.DataGridViewTextBoxColumn19.MinimumWidth = 250
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Fecha"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn17.MinimumWidth = 75
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 75
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Hora"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Hora"
        Me.DataGridViewTextBoxColumn18.MinimumWidth = 55
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 55
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "IdSoporte"
        Me.Column1.HeaderText = "IdSoporte"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column2.DataPropertyName = "Usuario"
        Me.Column2.HeaderText = "Usuario"
        Me.Column2.MinimumWidth = 30
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 150
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "Accion"
        Me.Column4.HeaderText = "Accion"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "DiasT"
        Me.Column5.HeaderText = "DiasT"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "Tesperado"
        Me.Column6.HeaderText = "Tesperado"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "Treal"
        Me.Column7.HeaderText = "Treal"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'SumaA
        '
        Me.SumaA.DataPropertyName = "SumaA "
        Me.SumaA.HeaderText = "SumaA "
        Me.SumaA.Name = "SumaA"
        Me.SumaA.ReadOnly = True
        Me.SumaA.Visible = False
        '
        'NumeroM
        '
        Me.NumeroM.DataPropertyName = "NumeroM"
        Me.NumeroM.HeaderText = "NumeroM"
        Me.NumeroM.Name = "NumeroM"
        Me.NumeroM.ReadOnly = True
        Me.NumeroM.Visible = False
        '
        'EstadoMensaje
        '
        Me.EstadoMensaje.DataPropertyName = "EstadoMensaje"
        Me.EstadoMensaje.HeaderText = "EstadoMensaje"
        Me.EstadoMensaje.Name = "EstadoMensaje"
        Me.EstadoMensaje.ReadOnly = True
        Me.EstadoMensaje.Visible = False
        '
        'FechaEstadoMensaje
        '
        Me.FechaEstadoMensaje.DataPropertyName = "FechaEstadoMensaje"
        Me.FechaEstadoMensaje.HeaderText = "FechaEstadoMensaje"
        Me.FechaEstadoMensaje.Name = "FechaEstadoMensaje"
        Me.FechaEstadoMensaje.ReadOnly = True
        Me.FechaEstadoMensaje.Visible = False
        '
        'De
        '
        Me.De.DataPropertyName = "De"
        Me.De.HeaderText = "De"
        Me.De.Name = "De"
        Me.De.ReadOnly = True
        Me.De.Visible = False
        '
        'Para
        '
        Me.Para.DataPropertyName = "Para"
        Me.Para.HeaderText = "Para"
        Me.Para.Name = "Para"
        Me.Para.ReadOnly = True
        Me.Para.Visible = False
        '
        'FechaEsperada
        '
        Me.FechaEsperada.DataPropertyName = "FechaEsperada"
        Me.FechaEsperada.HeaderText = "FechaEsperada"
        Me.FechaEsperada.Name = "FechaEsperada"
        Me.FechaEsperada.ReadOnly = True
        Me.FechaEsperada.Visible = False
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "EstadoLinea"
        Me.DataGridViewTextBoxColumn27.HeaderText = "EstadoLinea"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Visible = False
        '
        'FechaCierre
        '
        Me.FechaCierre.DataPropertyName = "FechaCierre"
        Me.FechaCierre.HeaderText = "FechaCierre"
        Me.FechaCierre.Name = "FechaCierre"
        Me.FechaCierre.ReadOnly = True
        Me.FechaCierre.Visible = False
        '
        'Interno_Externo
        '
        Me.Interno_Externo.DataPropertyName = "Interno_Externo"
        Me.Interno_Externo.HeaderText = "Interno_Externo"
        Me.Interno_Externo.Name = "Interno_Externo"
        Me.Interno_Externo.ReadOnly = True
        Me.Interno_Externo.Visible = False
        '
        'EstadoLectura
        '
        Me.EstadoLectura.DataPropertyName = "EstadoLectura"
        Me.EstadoLectura.HeaderText = "EstadoLectura"
        Me.EstadoLectura.Name = "EstadoLectura"
        Me.EstadoLectura.ReadOnly = True
        Me.EstadoLectura.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        Me.DataGridViewTextBoxColumn12.Width = 126
        '
        'TxtMensajeria
        '
        Me.TxtMensajeria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtMensajeria.Location = New System.Drawing.Point(16, 22)
        Me.TxtMensajeria.MaxLength = 2000
        Me.TxtMensajeria.Multiline = True
        Me.TxtMensajeria.Name = "TxtMensajeria"
        Me.TxtMensajeria.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtMensajeria.Size = New System.Drawing.Size(740, 59)
        Me.TxtMensajeria.TabIndex = 620
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(611, 48)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(80, 26)
        Me.ButtonGrabar.TabIndex = 5
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'txtEstado
        '
        Me.txtEstado.Enabled = False
        Me.txtEstado.Location = New System.Drawing.Point(863, 203)
        Me.txtEstado.MaxLength = 10
        Me.txtEstado.Multiline = True
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.ReadOnly = True
        Me.txtEstado.Size = New System.Drawing.Size(103, 20)
        Me.txtEstado.TabIndex = 1557
        Me.txtEstado.Visible = False
        '
        'txtfechacrea
        '
        Me.txtfechacrea.Enabled = False
        Me.txtfechacrea.Location = New System.Drawing.Point(863, 177)
        Me.txtfechacrea.MaxLength = 10
        Me.txtfechacrea.Multiline = True
        Me.txtfechacrea.Name = "txtfechacrea"
        Me.txtfechacrea.ReadOnly = True
        Me.txtfechacrea.Size = New System.Drawing.Size(103, 20)
        Me.txtfechacrea.TabIndex = 1556
        Me.txtfechacrea.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(443, 561)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 551
        Me.Label1.Text = "Estado"
        '
        'ComboEstado
        '
        Me.ComboEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEstado.FormattingEnabled = True
        Me.ComboEstado.Location = New System.Drawing.Point(1118, 328)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(207, 21)
        Me.ComboEstado.TabIndex = 549
        Me.ComboEstado.Visible = False
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(70, 51)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 564
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(0, 51)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 563
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.ButtonNuevo.Visible = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(541, 50)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 565
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonEditar.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(658, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(148, 23)
        Me.Label12.TabIndex = 568
        Me.Label12.Text = "Soporte on Line"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.TextDifJP)
        Me.Panel2.Controls.Add(Me.TextTRJP)
        Me.Panel2.Controls.Add(Me.TextTeCJP)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.TextTD)
        Me.Panel2.Controls.Add(Me.TextTR)
        Me.Panel2.Controls.Add(Me.TextTE)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.TextDIFTotal)
        Me.Panel2.Controls.Add(Me.TextTRTotal)
        Me.Panel2.Controls.Add(Me.TextTeTotal)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.TextDifCC)
        Me.Panel2.Controls.Add(Me.TextTRCC)
        Me.Panel2.Controls.Add(Me.TextTeCC)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.TextDifPgr)
        Me.Panel2.Controls.Add(Me.TextTRPgr)
        Me.Panel2.Controls.Add(Me.TextTePgr)
        Me.Panel2.Controls.Add(Me.TextDifRevisor)
        Me.Panel2.Controls.Add(Me.TextTRRevisor)
        Me.Panel2.Controls.Add(Me.TextTeRevisor)
        Me.Panel2.Controls.Add(Me.TextDifCliente)
        Me.Panel2.Controls.Add(Me.TextTRCliente)
        Me.Panel2.Controls.Add(Me.TextTECliente)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Location = New System.Drawing.Point(1005, 377)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(164, 17)
        Me.Panel2.TabIndex = 575
        Me.Panel2.Visible = False
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(196, -290)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 13)
        Me.Label31.TabIndex = 633
        Me.Label31.Text = "Comite"
        '
        'TextDifJP
        '
        Me.TextDifJP.Enabled = False
        Me.TextDifJP.Location = New System.Drawing.Point(326, 85)
        Me.TextDifJP.MaxLength = 10
        Me.TextDifJP.Multiline = True
        Me.TextDifJP.Name = "TextDifJP"
        Me.TextDifJP.ReadOnly = True
        Me.TextDifJP.Size = New System.Drawing.Size(47, 20)
        Me.TextDifJP.TabIndex = 632
        '
        'TextTRJP
        '
        Me.TextTRJP.Enabled = False
        Me.TextTRJP.Location = New System.Drawing.Point(326, 59)
        Me.TextTRJP.MaxLength = 10
        Me.TextTRJP.Multiline = True
        Me.TextTRJP.Name = "TextTRJP"
        Me.TextTRJP.ReadOnly = True
        Me.TextTRJP.Size = New System.Drawing.Size(47, 20)
        Me.TextTRJP.TabIndex = 631
        '
        'TextTeCJP
        '
        Me.TextTeCJP.Enabled = False
        Me.TextTeCJP.Location = New System.Drawing.Point(326, 33)
        Me.TextTeCJP.MaxLength = 10
        Me.TextTeCJP.Multiline = True
        Me.TextTeCJP.Name = "TextTeCJP"
        Me.TextTeCJP.ReadOnly = True
        Me.TextTeCJP.Size = New System.Drawing.Size(47, 20)
        Me.TextTeCJP.TabIndex = 630
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(376, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(31, 13)
        Me.Label32.TabIndex = 625
        Me.Label32.Text = "Total"
        '
        'TextTD
        '
        Me.TextTD.Enabled = False
        Me.TextTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTD.Location = New System.Drawing.Point(376, 85)
        Me.TextTD.MaxLength = 10
        Me.TextTD.Multiline = True
        Me.TextTD.Name = "TextTD"
        Me.TextTD.ReadOnly = True
        Me.TextTD.Size = New System.Drawing.Size(47, 20)
        Me.TextTD.TabIndex = 620
        '
        'TextTR
        '
        Me.TextTR.Enabled = False
        Me.TextTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTR.Location = New System.Drawing.Point(376, 58)
        Me.TextTR.MaxLength = 10
        Me.TextTR.Multiline = True
        Me.TextTR.Name = "TextTR"
        Me.TextTR.ReadOnly = True
        Me.TextTR.Size = New System.Drawing.Size(47, 20)
        Me.TextTR.TabIndex = 619
        '
        'TextTE
        '
        Me.TextTE.Enabled = False
        Me.TextTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTE.Location = New System.Drawing.Point(376, 33)
        Me.TextTE.MaxLength = 10
        Me.TextTE.Multiline = True
        Me.TextTE.Name = "TextTE"
        Me.TextTE.ReadOnly = True
        Me.TextTE.Size = New System.Drawing.Size(47, 20)
        Me.TextTE.TabIndex = 618
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 617
        Me.Label16.Text = "Estadistica"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(733, 4)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(31, 13)
        Me.Label29.TabIndex = 614
        Me.Label29.Text = "Total"
        '
        'TextDIFTotal
        '
        Me.TextDIFTotal.Enabled = False
        Me.TextDIFTotal.Location = New System.Drawing.Point(729, 85)
        Me.TextDIFTotal.MaxLength = 10
        Me.TextDIFTotal.Multiline = True
        Me.TextDIFTotal.Name = "TextDIFTotal"
        Me.TextDIFTotal.ReadOnly = True
        Me.TextDIFTotal.Size = New System.Drawing.Size(47, 20)
        Me.TextDIFTotal.TabIndex = 613
        '
        'TextTRTotal
        '
        Me.TextTRTotal.Enabled = False
        Me.TextTRTotal.Location = New System.Drawing.Point(729, 59)
        Me.TextTRTotal.MaxLength = 10
        Me.TextTRTotal.Multiline = True
        Me.TextTRTotal.Name = "TextTRTotal"
        Me.TextTRTotal.ReadOnly = True
        Me.TextTRTotal.Size = New System.Drawing.Size(47, 20)
        Me.TextTRTotal.TabIndex = 612
        '
        'TextTeTotal
        '
        Me.TextTeTotal.Enabled = False
        Me.TextTeTotal.Location = New System.Drawing.Point(729, 33)
        Me.TextTeTotal.MaxLength = 10
        Me.TextTeTotal.Multiline = True
        Me.TextTeTotal.Name = "TextTeTotal"
        Me.TextTeTotal.ReadOnly = True
        Me.TextTeTotal.Size = New System.Drawing.Size(47, 20)
        Me.TextTeTotal.TabIndex = 611
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(226, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 13)
        Me.Label27.TabIndex = 610
        Me.Label27.Text = "ción"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(278, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(42, 13)
        Me.Label26.TabIndex = 609
        Me.Label26.Text = "Calidad"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(278, 5)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 13)
        Me.Label25.TabIndex = 608
        Me.Label25.Text = "Control"
        '
        'TextDifCC
        '
        Me.TextDifCC.Enabled = False
        Me.TextDifCC.Location = New System.Drawing.Point(277, 86)
        Me.TextDifCC.MaxLength = 10
        Me.TextDifCC.Multiline = True
        Me.TextDifCC.Name = "TextDifCC"
        Me.TextDifCC.ReadOnly = True
        Me.TextDifCC.Size = New System.Drawing.Size(47, 20)
        Me.TextDifCC.TabIndex = 607
        '
        'TextTRCC
        '
        Me.TextTRCC.Enabled = False
        Me.TextTRCC.Location = New System.Drawing.Point(277, 59)
        Me.TextTRCC.MaxLength = 10
        Me.TextTRCC.Multiline = True
        Me.TextTRCC.Name = "TextTRCC"
        Me.TextTRCC.ReadOnly = True
        Me.TextTRCC.Size = New System.Drawing.Size(47, 20)
        Me.TextTRCC.TabIndex = 606
        '
        'TextTeCC
        '
        Me.TextTeCC.Enabled = False
        Me.TextTeCC.Location = New System.Drawing.Point(277, 34)
        Me.TextTeCC.MaxLength = 10
        Me.TextTeCC.Multiline = True
        Me.TextTeCC.Name = "TextTeCC"
        Me.TextTeCC.ReadOnly = True
        Me.TextTeCC.Size = New System.Drawing.Size(47, 20)
        Me.TextTeCC.TabIndex = 605
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(226, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(41, 13)
        Me.Label24.TabIndex = 604
        Me.Label24.Text = "Progra-"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(177, 5)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 13)
        Me.Label23.TabIndex = 603
        Me.Label23.Text = "Revisor"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(123, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 13)
        Me.Label22.TabIndex = 602
        Me.Label22.Text = "Cliente"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(9, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 13)
        Me.Label21.TabIndex = 601
        Me.Label21.Text = "Diferencia (Hr)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 63)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 13)
        Me.Label20.TabIndex = 600
        Me.Label20.Text = "Tiempo Real (Hr)"
        '
        'TextDifPgr
        '
        Me.TextDifPgr.Enabled = False
        Me.TextDifPgr.Location = New System.Drawing.Point(225, 86)
        Me.TextDifPgr.MaxLength = 10
        Me.TextDifPgr.Multiline = True
        Me.TextDifPgr.Name = "TextDifPgr"
        Me.TextDifPgr.ReadOnly = True
        Me.TextDifPgr.Size = New System.Drawing.Size(47, 20)
        Me.TextDifPgr.TabIndex = 599
        '
        'TextTRPgr
        '
        Me.TextTRPgr.Enabled = False
        Me.TextTRPgr.Location = New System.Drawing.Point(225, 59)
        Me.TextTRPgr.MaxLength = 10
        Me.TextTRPgr.Multiline = True
        Me.TextTRPgr.Name = "TextTRPgr"
        Me.TextTRPgr.ReadOnly = True
        Me.TextTRPgr.Size = New System.Drawing.Size(47, 20)
        Me.TextTRPgr.TabIndex = 598
        '
        'TextTePgr
        '
        Me.TextTePgr.Enabled = False
        Me.TextTePgr.Location = New System.Drawing.Point(225, 34)
        Me.TextTePgr.MaxLength = 10
        Me.TextTePgr.Multiline = True
        Me.TextTePgr.Name = "TextTePgr"
        Me.TextTePgr.ReadOnly = True
        Me.TextTePgr.Size = New System.Drawing.Size(47, 20)
        Me.TextTePgr.TabIndex = 597
        '
        'TextDifRevisor
        '
        Me.TextDifRevisor.Enabled = False
        Me.TextDifRevisor.Location = New System.Drawing.Point(173, 86)
        Me.TextDifRevisor.MaxLength = 10
        Me.TextDifRevisor.Multiline = True
        Me.TextDifRevisor.Name = "TextDifRevisor"
        Me.TextDifRevisor.ReadOnly = True
        Me.TextDifRevisor.Size = New System.Drawing.Size(47, 20)
        Me.TextDifRevisor.TabIndex = 596
        '
        'TextTRRevisor
        '
        Me.TextTRRevisor.Enabled = False
        Me.TextTRRevisor.Location = New System.Drawing.Point(173, 59)
        Me.TextTRRevisor.MaxLength = 10
        Me.TextTRRevisor.Multiline = True
        Me.TextTRRevisor.Name = "TextTRRevisor"
        Me.TextTRRevisor.ReadOnly = True
        Me.TextTRRevisor.Size = New System.Drawing.Size(47, 20)
        Me.TextTRRevisor.TabIndex = 595
        '
        'TextTeRevisor
        '
        Me.TextTeRevisor.Enabled = False
        Me.TextTeRevisor.Location = New System.Drawing.Point(173, 34)
        Me.TextTeRevisor.MaxLength = 10
        Me.TextTeRevisor.Multiline = True
        Me.TextTeRevisor.Name = "TextTeRevisor"
        Me.TextTeRevisor.ReadOnly = True
        Me.TextTeRevisor.Size = New System.Drawing.Size(47, 20)
        Me.TextTeRevisor.TabIndex = 594
        '
        'TextDifCliente
        '
        Me.TextDifCliente.Enabled = False
        Me.TextDifCliente.Location = New System.Drawing.Point(123, 86)
        Me.TextDifCliente.MaxLength = 10
        Me.TextDifCliente.Multiline = True
        Me.TextDifCliente.Name = "TextDifCliente"
        Me.TextDifCliente.ReadOnly = True
        Me.TextDifCliente.Size = New System.Drawing.Size(47, 20)
        Me.TextDifCliente.TabIndex = 593
        '
        'TextTRCliente
        '
        Me.TextTRCliente.Enabled = False
        Me.TextTRCliente.Location = New System.Drawing.Point(123, 59)
        Me.TextTRCliente.MaxLength = 10
        Me.TextTRCliente.Multiline = True
        Me.TextTRCliente.Name = "TextTRCliente"
        Me.TextTRCliente.ReadOnly = True
        Me.TextTRCliente.Size = New System.Drawing.Size(47, 20)
        Me.TextTRCliente.TabIndex = 589
        '
        'TextTECliente
        '
        Me.TextTECliente.Enabled = False
        Me.TextTECliente.Location = New System.Drawing.Point(123, 34)
        Me.TextTECliente.MaxLength = 10
        Me.TextTECliente.Multiline = True
        Me.TextTECliente.Name = "TextTECliente"
        Me.TextTECliente.ReadOnly = True
        Me.TextTECliente.Size = New System.Drawing.Size(47, 20)
        Me.TextTECliente.TabIndex = 583
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 37)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 13)
        Me.Label18.TabIndex = 582
        Me.Label18.Text = "Tiempo Esperado (Hr)"
        '
        'TxtRestaORetraso
        '
        Me.TxtRestaORetraso.Enabled = False
        Me.TxtRestaORetraso.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRestaORetraso.Location = New System.Drawing.Point(311, 62)
        Me.TxtRestaORetraso.MaxLength = 10
        Me.TxtRestaORetraso.Multiline = True
        Me.TxtRestaORetraso.Name = "TxtRestaORetraso"
        Me.TxtRestaORetraso.ReadOnly = True
        Me.TxtRestaORetraso.Size = New System.Drawing.Size(47, 20)
        Me.TxtRestaORetraso.TabIndex = 629
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(3, 64)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(290, 18)
        Me.Label33.TabIndex = 628
        Me.Label33.Text = "Tiempo Restante                       (Hrs)"
        '
        'TextTDifTrans
        '
        Me.TextTDifTrans.Enabled = False
        Me.TextTDifTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTDifTrans.Location = New System.Drawing.Point(311, 36)
        Me.TextTDifTrans.MaxLength = 10
        Me.TextTDifTrans.Multiline = True
        Me.TextTDifTrans.Name = "TextTDifTrans"
        Me.TextTDifTrans.ReadOnly = True
        Me.TextTDifTrans.Size = New System.Drawing.Size(47, 20)
        Me.TextTDifTrans.TabIndex = 627
        '
        'TextTrans
        '
        Me.TextTrans.Enabled = False
        Me.TextTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTrans.Location = New System.Drawing.Point(311, 10)
        Me.TextTrans.MaxLength = 10
        Me.TextTrans.Multiline = True
        Me.TextTrans.Name = "TextTrans"
        Me.TextTrans.ReadOnly = True
        Me.TextTrans.Size = New System.Drawing.Size(47, 20)
        Me.TextTrans.TabIndex = 626
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 39)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(293, 18)
        Me.Label30.TabIndex = 622
        Me.Label30.Text = "Tiempo Esperado de Respuesta (Hrs)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(3, 10)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(292, 18)
        Me.Label28.TabIndex = 621
        Me.Label28.Text = "TiempoTranscurrido a la Fecha  (Hrs)"
        '
        'DataGridcVersion
        '
        Me.DataGridcVersion.AllowUserToAddRows = False
        Me.DataGridcVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridcVersion.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridcVersion.BackgroundColor = System.Drawing.Color.White
        Me.DataGridcVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridcVersion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridcVersion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridcVersion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridcVersion.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridcVersion.Location = New System.Drawing.Point(11, 26)
        Me.DataGridcVersion.Name = "DataGridcVersion"
        Me.DataGridcVersion.ReadOnly = True
        Me.DataGridcVersion.RowHeadersWidth = 11
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridcVersion.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridcVersion.Size = New System.Drawing.Size(435, 109)
        Me.DataGridcVersion.TabIndex = 618
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 126
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "IdSoporte"
        Me.DataGridViewTextBoxColumn2.HeaderText = "IdSoporte"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 126
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Usuario"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Usuario"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "IdAccion"
        Me.DataGridViewTextBoxColumn4.HeaderText = "IdAccion"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 75
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Accion"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Accion"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Fecha"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 75
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Hora"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Hora"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 35
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Comentario"
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn8.HeaderText = "Comentario"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 300
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Tesperado"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "n2"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn9.HeaderText = "Tiempo Esperado"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 50
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Treal"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "n2"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn10.HeaderText = "Tiempo Real"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 50
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "SumaA"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Suma A"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = 45
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(11, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 20)
        Me.Button1.TabIndex = 619
        Me.Button1.Text = "Grabar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(145, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 20)
        Me.Button2.TabIndex = 620
        Me.Button2.Text = "Eliminar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(78, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 20)
        Me.Button3.TabIndex = 621
        Me.Button3.Text = "Editar"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PanelVersion
        '
        Me.PanelVersion.Controls.Add(Me.Button1)
        Me.PanelVersion.Controls.Add(Me.Button3)
        Me.PanelVersion.Controls.Add(Me.DataGridcVersion)
        Me.PanelVersion.Controls.Add(Me.Button2)
        Me.PanelVersion.Location = New System.Drawing.Point(1065, 519)
        Me.PanelVersion.Name = "PanelVersion"
        Me.PanelVersion.Size = New System.Drawing.Size(463, 151)
        Me.PanelVersion.TabIndex = 618
        Me.PanelVersion.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.TextTrans)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.TextTDifTrans)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.TxtRestaORetraso)
        Me.Panel1.Location = New System.Drawing.Point(863, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(370, 90)
        Me.Panel1.TabIndex = 619
        Me.Panel1.Visible = False
        '
        'PanelDetalleSoporte
        '
        Me.PanelDetalleSoporte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDetalleSoporte.Location = New System.Drawing.Point(993, 177)
        Me.PanelDetalleSoporte.Name = "PanelDetalleSoporte"
        Me.PanelDetalleSoporte.Size = New System.Drawing.Size(417, 104)
        Me.PanelDetalleSoporte.TabIndex = 1558
        Me.PanelDetalleSoporte.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(859, 29)
        Me.PictureBox3.TabIndex = 570
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(859, 45)
        Me.PictureBox2.TabIndex = 567
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 579)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(859, 20)
        Me.PictureBox1.TabIndex = 569
        Me.PictureBox1.TabStop = False
        '
        'PanelMensajeria
        '
        Me.PanelMensajeria.Controls.Add(Me.BtnEnviarMensaje)
        Me.PanelMensajeria.Controls.Add(Me.LblMensajeria)
        Me.PanelMensajeria.Controls.Add(Me.LblHistorialMensaje)
        Me.PanelMensajeria.Controls.Add(Me.TxtMensajeria)
        Me.PanelMensajeria.Controls.Add(Me.DGVHistorialM)
        Me.PanelMensajeria.Location = New System.Drawing.Point(0, 377)
        Me.PanelMensajeria.Name = "PanelMensajeria"
        Me.PanelMensajeria.Size = New System.Drawing.Size(857, 197)
        Me.PanelMensajeria.TabIndex = 1563
        '
        'FormESoporte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 599)
        Me.Controls.Add(Me.PanelMensajeria)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PanelDetalleSoporte)
        Me.Controls.Add(Me.txtEstado)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtfechacrea)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PanelVersion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.PanelDetalle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FormESoporte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Soporte."
        Me.PanelDetalle.ResumeLayout(False)
        Me.PanelDetalle.PerformLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVCompromisoCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCategoria.ResumeLayout(False)
        Me.PanelCategoria.PerformLayout()
        CType(Me.DGVHistorialM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataGridcVersion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVersion.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMensajeria.ResumeLayout(False)
        Me.PanelMensajeria.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
