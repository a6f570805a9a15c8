Partial Class FormEPartidasSub
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.ButtonInsertarP = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonETSelec = New System.Windows.Forms.Button()
        Me.ButtonETVer = New System.Windows.Forms.Button()
        Me.ButtonDuplicar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtPUnitario = New System.Windows.Forms.TextBox()
        Me.TxtSumaVU = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtSumaPorc = New System.Windows.Forms.TextBox()
        Me.TxtUtilidad = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtImprevistos = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtGastosGenerales = New System.Windows.Forms.TextBox()
        Me.PanelRecursos = New System.Windows.Forms.Panel()
        Me.ButtonDuplicaRec = New System.Windows.Forms.Button()
        Me.ButtonElimSelec = New System.Windows.Forms.Button()
        Me.ButtonNuevoMultiple = New System.Windows.Forms.Button()
        Me.ButtonDetalleRec = New System.Windows.Forms.Button()
        Me.ButtonVerRecurso = New System.Windows.Forms.Button()
        Me.ButtonRecBorrar = New System.Windows.Forms.Button()
        Me.ButtonRecEditar = New System.Windows.Forms.Button()
        Me.ButtonRecNueva = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtCantPart = New System.Windows.Forms.TextBox()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtNroPpto = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaUnidad = New System.Windows.Forms.Button()
        Me.ButtonAyudaGrupo = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtFechaActualizacion = New System.Windows.Forms.TextBox()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtNombreGrupo = New System.Windows.Forms.TextBox()
        Me.TxtGrupo = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.TxtPartida = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdPpto = New System.Windows.Forms.TextBox()
        Me.TxtCodigoETec = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Porcent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comentario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.DGVPartidas = New System.Windows.Forms.DataGridView()
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoPU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PartidaPertenece = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonParNueva = New System.Windows.Forms.Button()
        Me.ButtonParBorrar = New System.Windows.Forms.Button()
        Me.ButtonParEditar = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btncalc = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        'ButtonInsertarP
        Me.ButtonInsertarP.Location = New System.Drawing.Point(665, 55)
        Me.ButtonInsertarP.Name = "ButtonInsertarP"
        Me.ButtonInsertarP.Size = New System.Drawing.Size(104, 20)
        Me.ButtonInsertarP.TabIndex = 425
        Me.ButtonInsertarP.Text = "Insertar Partida"
        Me.ButtonInsertarP.UseVisualStyleBackColor = True
        'ButtonAyuda
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1154, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 424
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        'ButtonETSelec
        Me.ButtonETSelec.Location = New System.Drawing.Point(335, 55)
        Me.ButtonETSelec.Name = "ButtonETSelec"
        Me.ButtonETSelec.Size = New System.Drawing.Size(85, 20)
        Me.ButtonETSelec.TabIndex = 423
        Me.ButtonETSelec.Text = "Asociar E.Tec."
        Me.ButtonETSelec.UseVisualStyleBackColor = True
        'ButtonETVer
        Me.ButtonETVer.Location = New System.Drawing.Point(426, 55)
        Me.ButtonETVer.Name = "ButtonETVer"
        Me.ButtonETVer.Size = New System.Drawing.Size(85, 20)
        Me.ButtonETVer.TabIndex = 422
        Me.ButtonETVer.Text = "E.Tec.Ver"
        Me.ButtonETVer.UseVisualStyleBackColor = True
        'ButtonDuplicar
        Me.ButtonDuplicar.Location = New System.Drawing.Point(809, 55)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 421
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        'Panel1
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtPUnitario)
        Me.Panel1.Controls.Add(Me.TxtSumaVU)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TxtSumaPorc)
        Me.Panel1.Controls.Add(Me.TxtUtilidad)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtImprevistos)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TxtGastosGenerales)
        Me.Panel1.Location = New System.Drawing.Point(-1, 511)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1199, 47)
        Me.Panel1.TabIndex = 420
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Suma V.Unitario"
        'TxtPUnitario
        Me.TxtPUnitario.Location = New System.Drawing.Point(873, 12)
        Me.TxtPUnitario.Name = "TxtPUnitario"
        Me.TxtPUnitario.ReadOnly = True
        Me.TxtPUnitario.Size = New System.Drawing.Size(81, 20)
        Me.TxtPUnitario.TabIndex = 56
        Me.TxtPUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TxtSumaVU
        Me.TxtSumaVU.Location = New System.Drawing.Point(94, 11)
        Me.TxtSumaVU.Name = "TxtSumaVU"
        Me.TxtSumaVU.ReadOnly = True
        Me.TxtSumaVU.Size = New System.Drawing.Size(81, 20)
        Me.TxtSumaVU.TabIndex = 54
        Me.TxtSumaVU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(791, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Precio Unitario"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(181, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "Suma %"
        'TxtSumaPorc
        Me.TxtSumaPorc.Location = New System.Drawing.Point(232, 12)
        Me.TxtSumaPorc.Name = "TxtSumaPorc"
        Me.TxtSumaPorc.ReadOnly = True
        Me.TxtSumaPorc.Size = New System.Drawing.Size(81, 20)
        Me.TxtSumaPorc.TabIndex = 56
        Me.TxtSumaPorc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TxtUtilidad
        Me.TxtUtilidad.Location = New System.Drawing.Point(704, 12)
        Me.TxtUtilidad.Name = "TxtUtilidad"
        Me.TxtUtilidad.ReadOnly = True
        Me.TxtUtilidad.Size = New System.Drawing.Size(81, 20)
        Me.TxtUtilidad.TabIndex = 56
        Me.TxtUtilidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(319, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Imprevistos"
        'TxtImprevistos
        Me.TxtImprevistos.Location = New System.Drawing.Point(385, 12)
        Me.TxtImprevistos.Name = "TxtImprevistos"
        Me.TxtImprevistos.ReadOnly = True
        Me.TxtImprevistos.Size = New System.Drawing.Size(81, 20)
        Me.TxtImprevistos.TabIndex = 56
        Me.TxtImprevistos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(656, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Utilidad"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(472, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 13)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Gastos Generales"
        'TxtGastosGenerales
        Me.TxtGastosGenerales.Location = New System.Drawing.Point(569, 11)
        Me.TxtGastosGenerales.Name = "TxtGastosGenerales"
        Me.TxtGastosGenerales.ReadOnly = True
        Me.TxtGastosGenerales.Size = New System.Drawing.Size(81, 20)
        Me.TxtGastosGenerales.TabIndex = 56
        Me.TxtGastosGenerales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'PanelRecursos
        Me.PanelRecursos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonDuplicaRec)
        Me.PanelRecursos.Controls.Add(Me.ButtonElimSelec)
        Me.PanelRecursos.Controls.Add(Me.ButtonNuevoMultiple)
        Me.PanelRecursos.Controls.Add(Me.ButtonDetalleRec)
        Me.PanelRecursos.Controls.Add(Me.ButtonVerRecurso)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1090, 165)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(108, 192)
        Me.PanelRecursos.TabIndex = 419
        'ButtonDuplicaRec
        Me.ButtonDuplicaRec.Location = New System.Drawing.Point(16, 131)
        Me.ButtonDuplicaRec.Name = "ButtonDuplicaRec"
        Me.ButtonDuplicaRec.Size = New System.Drawing.Size(79, 34)
        Me.ButtonDuplicaRec.TabIndex = 13
        Me.ButtonDuplicaRec.Text = "Duplicar Recurso"
        Me.ButtonDuplicaRec.UseVisualStyleBackColor = True
        'ButtonElimSelec
        Me.ButtonElimSelec.Location = New System.Drawing.Point(15, 93)
        Me.ButtonElimSelec.Name = "ButtonElimSelec"
        Me.ButtonElimSelec.Size = New System.Drawing.Size(79, 35)
        Me.ButtonElimSelec.TabIndex = 12
        Me.ButtonElimSelec.Text = "Eliminar Selección"
        Me.ButtonElimSelec.UseVisualStyleBackColor = True
        'ButtonNuevoMultiple
        Me.ButtonNuevoMultiple.Location = New System.Drawing.Point(15, 22)
        Me.ButtonNuevoMultiple.Name = "ButtonNuevoMultiple"
        Me.ButtonNuevoMultiple.Size = New System.Drawing.Size(79, 21)
        Me.ButtonNuevoMultiple.TabIndex = 11
        Me.ButtonNuevoMultiple.Text = "Nuevo"
        Me.ButtonNuevoMultiple.UseVisualStyleBackColor = True
        'ButtonDetalleRec
        Me.ButtonDetalleRec.Location = New System.Drawing.Point(17, 169)
        Me.ButtonDetalleRec.Name = "ButtonDetalleRec"
        Me.ButtonDetalleRec.Size = New System.Drawing.Size(79, 20)
        Me.ButtonDetalleRec.TabIndex = 10
        Me.ButtonDetalleRec.Text = "Detalle PU"
        Me.ButtonDetalleRec.UseVisualStyleBackColor = True
        'ButtonVerRecurso
        Me.ButtonVerRecurso.Location = New System.Drawing.Point(15, 165)
        Me.ButtonVerRecurso.Name = "ButtonVerRecurso"
        Me.ButtonVerRecurso.Size = New System.Drawing.Size(79, 20)
        Me.ButtonVerRecurso.TabIndex = 9
        Me.ButtonVerRecurso.Text = "Ver Recurso"
        Me.ButtonVerRecurso.UseVisualStyleBackColor = True
        Me.ButtonVerRecurso.Visible = False
        'ButtonRecBorrar
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(15, 70)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(79, 20)
        Me.ButtonRecBorrar.TabIndex = 8
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        'ButtonRecEditar
        Me.ButtonRecEditar.Location = New System.Drawing.Point(15, 46)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(79, 20)
        Me.ButtonRecEditar.TabIndex = 7
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        'ButtonRecNueva
        Me.ButtonRecNueva.Location = New System.Drawing.Point(-11, 3)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(79, 20)
        Me.ButtonRecNueva.TabIndex = 6
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        Me.ButtonRecNueva.Visible = False
        'PanelCabeza
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.TxtCantPart)
        Me.PanelCabeza.Controls.Add(Me.ComboVigente)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtNroPpto)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaUnidad)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaGrupo)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.TxtFechaActualizacion)
        Me.PanelCabeza.Controls.Add(Me.TxtUnidad)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreGrupo)
        Me.PanelCabeza.Controls.Add(Me.TxtGrupo)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtPartida)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPpto)
        Me.PanelCabeza.Location = New System.Drawing.Point(3, 81)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1200, 65)
        Me.PanelCabeza.TabIndex = 418
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(730, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 13)
        Me.Label18.TabIndex = 133
        Me.Label18.Text = "Cantidad Pto."
        'TxtCantPart
        Me.TxtCantPart.Location = New System.Drawing.Point(726, 30)
        Me.TxtCantPart.Name = "TxtCantPart"
        Me.TxtCantPart.ReadOnly = True
        Me.TxtCantPart.Size = New System.Drawing.Size(85, 20)
        Me.TxtCantPart.TabIndex = 132
        'ComboVigente
        Me.ComboVigente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(1145, 28)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(48, 21)
        Me.ComboVigente.TabIndex = 130
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(1150, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 131
        Me.Label17.Text = "Vigente"
        'TxtNroPpto
        Me.TxtNroPpto.Location = New System.Drawing.Point(817, 30)
        Me.TxtNroPpto.Name = "TxtNroPpto"
        Me.TxtNroPpto.ReadOnly = True
        Me.TxtNroPpto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroPpto.TabIndex = 126
        'ButtonAyudaUnidad
        Me.ButtonAyudaUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidad.Location = New System.Drawing.Point(591, 9)
        Me.ButtonAyudaUnidad.Name = "ButtonAyudaUnidad"
        Me.ButtonAyudaUnidad.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidad.TabIndex = 2
        Me.ButtonAyudaUnidad.Text = "?"
        Me.ButtonAyudaUnidad.UseVisualStyleBackColor = True
        'ButtonAyudaGrupo
        Me.ButtonAyudaGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaGrupo.Location = New System.Drawing.Point(154, 37)
        Me.ButtonAyudaGrupo.Name = "ButtonAyudaGrupo"
        Me.ButtonAyudaGrupo.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaGrupo.TabIndex = 3
        Me.ButtonAyudaGrupo.Text = "?"
        Me.ButtonAyudaGrupo.UseVisualStyleBackColor = True
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1034, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Fecha Actualizacion"
        'TxtFechaActualizacion
        Me.TxtFechaActualizacion.Location = New System.Drawing.Point(1037, 30)
        Me.TxtFechaActualizacion.Name = "TxtFechaActualizacion"
        Me.TxtFechaActualizacion.ReadOnly = True
        Me.TxtFechaActualizacion.Size = New System.Drawing.Size(84, 20)
        Me.TxtFechaActualizacion.TabIndex = 50
        'TxtUnidad
        Me.TxtUnidad.Location = New System.Drawing.Point(522, 9)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(63, 20)
        Me.TxtUnidad.TabIndex = 50
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(823, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Nº Presupuesto"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(475, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Unidad"
        'TxtNombreGrupo
        Me.TxtNombreGrupo.Location = New System.Drawing.Point(223, 36)
        Me.TxtNombreGrupo.Name = "TxtNombreGrupo"
        Me.TxtNombreGrupo.ReadOnly = True
        Me.TxtNombreGrupo.Size = New System.Drawing.Size(386, 20)
        Me.TxtNombreGrupo.TabIndex = 45
        'TxtGrupo
        Me.TxtGrupo.Location = New System.Drawing.Point(63, 35)
        Me.TxtGrupo.Name = "TxtGrupo"
        Me.TxtGrupo.ReadOnly = True
        Me.TxtGrupo.Size = New System.Drawing.Size(85, 20)
        Me.TxtGrupo.TabIndex = 43
        'TxtNombre
        Me.TxtNombre.Location = New System.Drawing.Point(63, 9)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(406, 20)
        Me.TxtNombre.TabIndex = 1
        'TxtPartida
        Me.TxtPartida.Enabled = False
        Me.TxtPartida.Location = New System.Drawing.Point(633, 30)
        Me.TxtPartida.MaxLength = 15
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(85, 20)
        Me.TxtPartida.TabIndex = 0
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Grupo"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Nombre"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(178, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Nombre"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(632, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Cod.Partida"
        'TxtIdPpto
        Me.TxtIdPpto.Location = New System.Drawing.Point(528, 9)
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.ReadOnly = True
        Me.TxtIdPpto.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPpto.TabIndex = 125
        Me.TxtIdPpto.Visible = False
        'TxtCodigoETec
        Me.TxtCodigoETec.Enabled = False
        Me.TxtCodigoETec.Location = New System.Drawing.Point(870, 11)
        Me.TxtCodigoETec.MaxLength = 15
        Me.TxtCodigoETec.Name = "TxtCodigoETec"
        Me.TxtCodigoETec.ReadOnly = True
        Me.TxtCodigoETec.Size = New System.Drawing.Size(85, 20)
        Me.TxtCodigoETec.TabIndex = 127
        Me.TxtCodigoETec.Visible = False
        'LblAccion
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(15, 12)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 417
        Me.LblAccion.Text = "Accion"
        'ButtonEliminar
        Me.ButtonEliminar.Location = New System.Drawing.Point(94, 55)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 410
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        'ButtonImprimir
        Me.ButtonImprimir.Location = New System.Drawing.Point(164, 55)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 411
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        'ButtonNuevo
        Me.ButtonNuevo.Location = New System.Drawing.Point(19, 55)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 408
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        'ButtonEditar
        Me.ButtonEditar.Location = New System.Drawing.Point(962, 55)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 409
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 149)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(136, 13)
        Me.Label13.TabIndex = 416
        Me.Label13.Text = "Recursos de la Partida"
        'PictureBox4
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 564)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1204, 20)
        Me.PictureBox4.TabIndex = 415
        Me.PictureBox4.TabStop = False
        'ButtonGrabar
        Me.ButtonGrabar.Location = New System.Drawing.Point(1042, 55)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 406
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        'DGVRecursos
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sel, Me.TipoCosto, Me.IdRec, Me.Nombre, Me.Unidad, Me.Cantidad, Me.PUnitario, Me.VUnitario, Me.PorcTipo, Me.Porcent, Me.PorcValor, Me.ValorTotal, Me.Comentario, Me.IdAnalisis, Me.IdPpto, Me.Partida, Me.EstadoAprobado})
        Me.DGVRecursos.Location = New System.Drawing.Point(6, 165)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.RowHeadersWidth = 10
        Me.DGVRecursos.Size = New System.Drawing.Size(1078, 192)
        Me.DGVRecursos.TabIndex = 407
        'Sel
        Me.Sel.FalseValue = ""
        Me.Sel.HeaderText = "Sel"
        Me.Sel.Name = "Sel"
        Me.Sel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sel.Width = 35
        'TipoCosto
        Me.TipoCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo Costo"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.Width = 65
        'IdRec
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.Width = 60
        'Nombre
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.Width = 270
        'Unidad
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.Width = 50
        'Cantidad
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.MinimumWidth = 70
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.Width = 75
        'PUnitario
        Me.PUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PUnitario.DataPropertyName = "PUnitario"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.NullValue = Nothing
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle2
        Me.PUnitario.HeaderText = "P.Unitario"
        Me.PUnitario.MinimumWidth = 75
        Me.PUnitario.Name = "PUnitario"
        'VUnitario
        Me.VUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VUnitario.DataPropertyName = "VUnitario"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.NullValue = Nothing
        Me.VUnitario.DefaultCellStyle = DataGridViewCellStyle3
        Me.VUnitario.HeaderText = "Valor Unitario"
        Me.VUnitario.MinimumWidth = 75
        Me.VUnitario.Name = "VUnitario"
        'PorcTipo
        Me.PorcTipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PorcTipo.DataPropertyName = "PorcTipo"
        Me.PorcTipo.HeaderText = "Tipo %"
        Me.PorcTipo.Name = "PorcTipo"
        Me.PorcTipo.Width = 75
        'Porcent
        Me.Porcent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Porcent.DataPropertyName = "Porcent"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Porcent.DefaultCellStyle = DataGridViewCellStyle4
        Me.Porcent.HeaderText = "%"
        Me.Porcent.Name = "Porcent"
        Me.Porcent.Width = 50
        'PorcValor
        Me.PorcValor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PorcValor.DataPropertyName = "PorcValor"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.NullValue = Nothing
        Me.PorcValor.DefaultCellStyle = DataGridViewCellStyle5
        Me.PorcValor.HeaderText = "Valor %"
        Me.PorcValor.Name = "PorcValor"
        Me.PorcValor.Width = 80
        'ValorTotal
        Me.ValorTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValorTotal.DataPropertyName = "ValorTotal"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.NullValue = Nothing
        Me.ValorTotal.DefaultCellStyle = DataGridViewCellStyle6
        Me.ValorTotal.HeaderText = "Valor Total"
        Me.ValorTotal.Name = "ValorTotal"
        Me.ValorTotal.Width = 80
        'Comentario
        Me.Comentario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Comentario.DataPropertyName = "Comentario"
        Me.Comentario.HeaderText = "Comentario"
        Me.Comentario.MinimumWidth = 200
        Me.Comentario.Name = "Comentario"
        'IdAnalisis
        Me.IdAnalisis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.Visible = False
        'IdPpto
        Me.IdPpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.Visible = False
        'Partida
        Me.Partida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.Visible = False
        'EstadoAprobado
        Me.EstadoAprobado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "EstadoAprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.Visible = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(944, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 23)
        Me.Label1.TabIndex = 412
        Me.Label1.Text = "Partidas Edición"
        'PictureBox3
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 49)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1204, 29)
        Me.PictureBox3.TabIndex = 414
        Me.PictureBox3.TabStop = False
        'PictureBox2
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1204, 49)
        Me.PictureBox2.TabIndex = 413
        Me.PictureBox2.TabStop = False
        'DGVPartidas
        Me.DGVPartidas.AllowUserToAddRows = False
        Me.DGVPartidas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPartidas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPartidas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDet, Me.Orden, Me.TipoLinea, Me.Partida1, Me.CodigoPU, Me.Descripcion, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.SubTotal, Me.DataGridViewTextBoxColumn5, Me.CodigoArea, Me.DataGridViewTextBoxColumn6, Me.GrupoUbic, Me.PartidaPertenece})
        Me.DGVPartidas.Location = New System.Drawing.Point(3, 377)
        Me.DGVPartidas.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.DGVPartidas.Name = "DGVPartidas"
        Me.DGVPartidas.RowHeadersWidth = 10
        Me.DGVPartidas.Size = New System.Drawing.Size(1081, 128)
        Me.DGVPartidas.TabIndex = 426
        'IdDet
        Me.IdDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.Visible = False
        'Orden
        Me.Orden.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Orden.DataPropertyName = "Orden"
        DataGridViewCellStyle7.Format = "N0"
        Me.Orden.DefaultCellStyle = DataGridViewCellStyle7
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.Visible = False
        Me.Orden.Width = 50
        'TipoLinea
        Me.TipoLinea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoLinea.DataPropertyName = "TipoLinea"
        Me.TipoLinea.HeaderText = "Tipo"
        Me.TipoLinea.Name = "TipoLinea"
        Me.TipoLinea.Visible = False
        Me.TipoLinea.Width = 65
        'Partida1
        Me.Partida1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Partida1.DataPropertyName = "Partida"
        Me.Partida1.HeaderText = "Partida"
        Me.Partida1.Name = "Partida1"
        Me.Partida1.Width = 65
        'CodigoPU
        Me.CodigoPU.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CodigoPU.DataPropertyName = "CodigoPU"
        Me.CodigoPU.HeaderText = "Item"
        Me.CodigoPU.Name = "CodigoPU"
        Me.CodigoPU.Visible = False
        Me.CodigoPU.Width = 65
        'Descripcion
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Width = 500
        'DataGridViewTextBoxColumn2
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Unidad"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 50
        'DataGridViewTextBoxColumn3
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Cantidad"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N4"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn3.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 80
        'DataGridViewTextBoxColumn4
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "PUnitario"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn4.HeaderText = "P.Unitario"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 80
        'SubTotal
        Me.SubTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTotal.DataPropertyName = "SubTotal"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N0"
        Me.SubTotal.DefaultCellStyle = DataGridViewCellStyle10
        Me.SubTotal.HeaderText = "SubTotal"
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.Width = 80
        'DataGridViewTextBoxColumn5
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Comentario"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Comentario"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 250
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        'CodigoArea
        Me.CodigoArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "CodigoArea"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.Visible = False
        'DataGridViewTextBoxColumn6
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "IdPpto"
        Me.DataGridViewTextBoxColumn6.HeaderText = "IdPpto"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        'GrupoUbic
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "GrupoUbic"
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.GrupoUbic.Visible = False
        'PartidaPertenece
        Me.PartidaPertenece.DataPropertyName = "PartidaPertenece"
        Me.PartidaPertenece.HeaderText = "PartidaPertenece"
        Me.PartidaPertenece.Name = "PartidaPertenece"
        Me.PartidaPertenece.Visible = False
        'Panel5
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.ButtonParNueva)
        Me.Panel5.Controls.Add(Me.ButtonParBorrar)
        Me.Panel5.Controls.Add(Me.ButtonParEditar)
        Me.Panel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel5.Location = New System.Drawing.Point(1090, 377)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(108, 128)
        Me.Panel5.TabIndex = 427
        'Button1
        Me.Button1.Location = New System.Drawing.Point(17, 95)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 20)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Editar PU"
        Me.Button1.UseVisualStyleBackColor = True
        'ButtonParNueva
        Me.ButtonParNueva.Location = New System.Drawing.Point(15, 17)
        Me.ButtonParNueva.Name = "ButtonParNueva"
        Me.ButtonParNueva.Size = New System.Drawing.Size(79, 20)
        Me.ButtonParNueva.TabIndex = 1
        Me.ButtonParNueva.Text = "Nuevo"
        Me.ButtonParNueva.UseVisualStyleBackColor = True
        'ButtonParBorrar
        Me.ButtonParBorrar.Location = New System.Drawing.Point(15, 43)
        Me.ButtonParBorrar.Name = "ButtonParBorrar"
        Me.ButtonParBorrar.Size = New System.Drawing.Size(79, 20)
        Me.ButtonParBorrar.TabIndex = 3
        Me.ButtonParBorrar.Text = "Eliminar"
        Me.ButtonParBorrar.UseVisualStyleBackColor = True
        'ButtonParEditar
        Me.ButtonParEditar.Location = New System.Drawing.Point(15, 69)
        Me.ButtonParEditar.Name = "ButtonParEditar"
        Me.ButtonParEditar.Size = New System.Drawing.Size(79, 20)
        Me.ButtonParEditar.TabIndex = 2
        Me.ButtonParEditar.Text = "Editar"
        Me.ButtonParEditar.UseVisualStyleBackColor = True
        'Label16
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(5, 361)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(148, 13)
        Me.Label16.TabIndex = 428
        Me.Label16.Text = "SubAnálisis de la Partida"
        'btncalc
        Me.btncalc.Location = New System.Drawing.Point(517, 55)
        Me.btncalc.Name = "btncalc"
        Me.btncalc.Size = New System.Drawing.Size(104, 20)
        Me.btncalc.TabIndex = 429
        Me.btncalc.Text = "Calculadora"
        Me.btncalc.UseVisualStyleBackColor = True
        'FormEPartidasSub
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1204, 584)
        Me.Controls.Add(Me.btncalc)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxtCodigoETec)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.DGVPartidas)
        Me.Controls.Add(Me.ButtonInsertarP)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonETSelec)
        Me.Controls.Add(Me.ButtonETVer)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormEPartidasSub"
        Me.Text = "Análisis de Precio Unitario"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
