<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEComprasGestionDetCos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEComprasGestionDetCos))
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TxtTotlNombreRec = New System.Windows.Forms.TextBox()
        Me.TxtTotIdRec = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtSumaValorAvance = New System.Windows.Forms.TextBox()
        Me.TxtSumaValorPGastar = New System.Windows.Forms.TextBox()
        Me.TxtSumaCantPGastar = New System.Windows.Forms.TextBox()
        Me.TxtSumaValorPto = New System.Windows.Forms.TextBox()
        Me.TxtSumaCantPto = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.IdAvanceRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAvanceDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAvance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDetO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComentarioRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadPartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantPartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecPartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTPartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantTotPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecTotPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValTotPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EjecPorc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantEjecArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantEjecPartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantPorGastar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PunitPorGastar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPorGastar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostoEsperado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Diferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantDif = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValDif = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TxtSumaCantAvance = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.TxtNroAvance = New System.Windows.Forms.TextBox()
        Me.TxtIdAvance = New System.Windows.Forms.TextBox()
        Me.TxtUnidadRec = New System.Windows.Forms.TextBox()
        Me.txtsumaesperado = New System.Windows.Forms.TextBox()
        Me.txtsumadiferencia = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button100 = New System.Windows.Forms.Button()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-2, 590)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1254, 33)
        Me.PictureBox4.TabIndex = 609
        Me.PictureBox4.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1163, 10)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 597
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtTotlNombreRec
        '
        Me.TxtTotlNombreRec.Location = New System.Drawing.Point(148, 555)
        Me.TxtTotlNombreRec.MaxLength = 50
        Me.TxtTotlNombreRec.Name = "TxtTotlNombreRec"
        Me.TxtTotlNombreRec.ReadOnly = True
        Me.TxtTotlNombreRec.Size = New System.Drawing.Size(241, 20)
        Me.TxtTotlNombreRec.TabIndex = 591
        '
        'TxtTotIdRec
        '
        Me.TxtTotIdRec.Location = New System.Drawing.Point(57, 555)
        Me.TxtTotIdRec.MaxLength = 50
        Me.TxtTotIdRec.Name = "TxtTotIdRec"
        Me.TxtTotIdRec.ReadOnly = True
        Me.TxtTotIdRec.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotIdRec.TabIndex = 589
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(62, 539)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 13)
        Me.Label30.TabIndex = 584
        Me.Label30.Text = "Recurso"
        '
        'TxtSumaValorAvance
        '
        Me.TxtSumaValorAvance.Location = New System.Drawing.Point(717, 553)
        Me.TxtSumaValorAvance.Name = "TxtSumaValorAvance"
        Me.TxtSumaValorAvance.ReadOnly = True
        Me.TxtSumaValorAvance.Size = New System.Drawing.Size(104, 20)
        Me.TxtSumaValorAvance.TabIndex = 542
        Me.TxtSumaValorAvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSumaValorPGastar
        '
        Me.TxtSumaValorPGastar.Location = New System.Drawing.Point(824, 553)
        Me.TxtSumaValorPGastar.Name = "TxtSumaValorPGastar"
        Me.TxtSumaValorPGastar.ReadOnly = True
        Me.TxtSumaValorPGastar.Size = New System.Drawing.Size(79, 20)
        Me.TxtSumaValorPGastar.TabIndex = 540
        Me.TxtSumaValorPGastar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSumaCantPGastar
        '
        Me.TxtSumaCantPGastar.Location = New System.Drawing.Point(907, 553)
        Me.TxtSumaCantPGastar.Name = "TxtSumaCantPGastar"
        Me.TxtSumaCantPGastar.ReadOnly = True
        Me.TxtSumaCantPGastar.Size = New System.Drawing.Size(104, 20)
        Me.TxtSumaCantPGastar.TabIndex = 539
        Me.TxtSumaCantPGastar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSumaValorPto
        '
        Me.TxtSumaValorPto.Location = New System.Drawing.Point(522, 554)
        Me.TxtSumaValorPto.Name = "TxtSumaValorPto"
        Me.TxtSumaValorPto.ReadOnly = True
        Me.TxtSumaValorPto.Size = New System.Drawing.Size(104, 20)
        Me.TxtSumaValorPto.TabIndex = 537
        Me.TxtSumaValorPto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSumaCantPto
        '
        Me.TxtSumaCantPto.Location = New System.Drawing.Point(437, 555)
        Me.TxtSumaCantPto.Name = "TxtSumaCantPto"
        Me.TxtSumaCantPto.ReadOnly = True
        Me.TxtSumaCantPto.Size = New System.Drawing.Size(79, 20)
        Me.TxtSumaCantPto.TabIndex = 536
        Me.TxtSumaCantPto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(14, 10)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 529
        Me.LblAccion.Text = "Accion"
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAvanceRec, Me.IdAvanceDet, Me.IdAvance, Me.IdDet, Me.IdDetO, Me.IdRec, Me.NombreRec, Me.ComentarioRec, Me.TipoCosto, Me.UnidadRec, Me.CodigoArea, Me.NombreArea, Me.UnidadArea, Me.CantArea, Me.NombrePartida, Me.Partida, Me.UnidadPartida, Me.IdAnalisis, Me.CantPartida, Me.CantRec, Me.PrecArea, Me.PrecPartida, Me.SubTArea, Me.SubTPartida, Me.SubTRec, Me.PorcValor, Me.TotRec, Me.CantTotPpto, Me.PrecRec, Me.PrecTotPpto, Me.ValTotPpto, Me.EjecPorc, Me.CantEjecArea, Me.CantEjecPartida, Me.CantPpto, Me.ValPpto, Me.CantPorGastar, Me.PunitPorGastar, Me.TotalPorGastar, Me.CostoEsperado, Me.Diferencia, Me.CantDif, Me.ValDif})
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle36
        Me.DGVRecursos.Location = New System.Drawing.Point(-2, 98)
        Me.DGVRecursos.Name = "DGVRecursos"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.DGVRecursos.RowHeadersWidth = 15
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGVRecursos.RowsDefaultCellStyle = DataGridViewCellStyle38
        Me.DGVRecursos.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.Size = New System.Drawing.Size(1225, 437)
        Me.DGVRecursos.TabIndex = 521
        '
        'IdAvanceRec
        '
        Me.IdAvanceRec.DataPropertyName = "IdAvanceRec"
        Me.IdAvanceRec.HeaderText = "IdAvanceRec"
        Me.IdAvanceRec.Name = "IdAvanceRec"
        Me.IdAvanceRec.Visible = False
        '
        'IdAvanceDet
        '
        Me.IdAvanceDet.DataPropertyName = "IdAvanceDet"
        Me.IdAvanceDet.HeaderText = "IdAvanceDet"
        Me.IdAvanceDet.Name = "IdAvanceDet"
        Me.IdAvanceDet.ReadOnly = True
        Me.IdAvanceDet.Visible = False
        '
        'IdAvance
        '
        Me.IdAvance.DataPropertyName = "IdAvance"
        Me.IdAvance.HeaderText = "IdAvance"
        Me.IdAvance.Name = "IdAvance"
        Me.IdAvance.ReadOnly = True
        Me.IdAvance.Visible = False
        '
        'IdDet
        '
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.ReadOnly = True
        Me.IdDet.Visible = False
        '
        'IdDetO
        '
        Me.IdDetO.DataPropertyName = "IdDetO"
        Me.IdDetO.HeaderText = "IdDetO"
        Me.IdDetO.Name = "IdDetO"
        Me.IdDetO.ReadOnly = True
        Me.IdDetO.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "IdRec"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Visible = False
        '
        'NombreRec
        '
        Me.NombreRec.DataPropertyName = "NombreRec"
        Me.NombreRec.HeaderText = "Recurso"
        Me.NombreRec.Name = "NombreRec"
        Me.NombreRec.ReadOnly = True
        Me.NombreRec.Width = 150
        '
        'ComentarioRec
        '
        Me.ComentarioRec.DataPropertyName = "ComentarioRec"
        Me.ComentarioRec.HeaderText = "ComentarioRec"
        Me.ComentarioRec.Name = "ComentarioRec"
        Me.ComentarioRec.ReadOnly = True
        Me.ComentarioRec.Visible = False
        '
        'TipoCosto
        '
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "TipoCosto"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        Me.TipoCosto.Visible = False
        '
        'UnidadRec
        '
        Me.UnidadRec.DataPropertyName = "UnidadRec"
        Me.UnidadRec.HeaderText = "Unid."
        Me.UnidadRec.Name = "UnidadRec"
        Me.UnidadRec.ReadOnly = True
        Me.UnidadRec.Width = 35
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "Area"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        Me.CodigoArea.Width = 80
        '
        'NombreArea
        '
        Me.NombreArea.DataPropertyName = "NombreArea"
        Me.NombreArea.HeaderText = "NombreArea"
        Me.NombreArea.Name = "NombreArea"
        Me.NombreArea.ReadOnly = True
        Me.NombreArea.Visible = False
        '
        'UnidadArea
        '
        Me.UnidadArea.DataPropertyName = "UnidadArea"
        Me.UnidadArea.HeaderText = "UnidadArea"
        Me.UnidadArea.Name = "UnidadArea"
        Me.UnidadArea.ReadOnly = True
        Me.UnidadArea.Visible = False
        '
        'CantArea
        '
        Me.CantArea.DataPropertyName = "CantArea"
        DataGridViewCellStyle22.Format = "N2"
        Me.CantArea.DefaultCellStyle = DataGridViewCellStyle22
        Me.CantArea.HeaderText = "Cant Area"
        Me.CantArea.Name = "CantArea"
        Me.CantArea.ReadOnly = True
        Me.CantArea.Width = 38
        '
        'NombrePartida
        '
        Me.NombrePartida.DataPropertyName = "NombrePartida"
        Me.NombrePartida.HeaderText = "Partida"
        Me.NombrePartida.Name = "NombrePartida"
        Me.NombrePartida.ReadOnly = True
        Me.NombrePartida.Width = 150
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Visible = False
        Me.Partida.Width = 80
        '
        'UnidadPartida
        '
        Me.UnidadPartida.DataPropertyName = "UnidadPartida"
        Me.UnidadPartida.HeaderText = "Unid Part."
        Me.UnidadPartida.Name = "UnidadPartida"
        Me.UnidadPartida.ReadOnly = True
        Me.UnidadPartida.Width = 45
        '
        'IdAnalisis
        '
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.ReadOnly = True
        Me.IdAnalisis.Visible = False
        '
        'CantPartida
        '
        Me.CantPartida.DataPropertyName = "CantPartida"
        DataGridViewCellStyle23.Format = "N2"
        Me.CantPartida.DefaultCellStyle = DataGridViewCellStyle23
        Me.CantPartida.HeaderText = "Cant Partida"
        Me.CantPartida.Name = "CantPartida"
        Me.CantPartida.ReadOnly = True
        Me.CantPartida.Width = 50
        '
        'CantRec
        '
        Me.CantRec.DataPropertyName = "CantRec"
        DataGridViewCellStyle24.Format = "N2"
        Me.CantRec.DefaultCellStyle = DataGridViewCellStyle24
        Me.CantRec.HeaderText = "CantRec"
        Me.CantRec.Name = "CantRec"
        Me.CantRec.ReadOnly = True
        Me.CantRec.Visible = False
        '
        'PrecArea
        '
        Me.PrecArea.DataPropertyName = "PrecArea"
        Me.PrecArea.HeaderText = "PrecArea"
        Me.PrecArea.Name = "PrecArea"
        Me.PrecArea.ReadOnly = True
        Me.PrecArea.Visible = False
        '
        'PrecPartida
        '
        Me.PrecPartida.DataPropertyName = "PrecPartida"
        Me.PrecPartida.HeaderText = "PrecPartida"
        Me.PrecPartida.Name = "PrecPartida"
        Me.PrecPartida.ReadOnly = True
        Me.PrecPartida.Visible = False
        '
        'SubTArea
        '
        Me.SubTArea.DataPropertyName = "SubTArea"
        DataGridViewCellStyle25.Format = "N2"
        Me.SubTArea.DefaultCellStyle = DataGridViewCellStyle25
        Me.SubTArea.HeaderText = "SubTArea"
        Me.SubTArea.Name = "SubTArea"
        Me.SubTArea.ReadOnly = True
        Me.SubTArea.Visible = False
        '
        'SubTPartida
        '
        Me.SubTPartida.DataPropertyName = "SubTPartida"
        DataGridViewCellStyle26.Format = "N2"
        Me.SubTPartida.DefaultCellStyle = DataGridViewCellStyle26
        Me.SubTPartida.HeaderText = "SubTPartida"
        Me.SubTPartida.Name = "SubTPartida"
        Me.SubTPartida.ReadOnly = True
        Me.SubTPartida.Visible = False
        '
        'SubTRec
        '
        Me.SubTRec.DataPropertyName = "SubTRec"
        DataGridViewCellStyle27.Format = "N2"
        Me.SubTRec.DefaultCellStyle = DataGridViewCellStyle27
        Me.SubTRec.HeaderText = "SubTRec"
        Me.SubTRec.Name = "SubTRec"
        Me.SubTRec.ReadOnly = True
        Me.SubTRec.Visible = False
        '
        'PorcValor
        '
        Me.PorcValor.DataPropertyName = "PorcValor"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        Me.PorcValor.DefaultCellStyle = DataGridViewCellStyle28
        Me.PorcValor.HeaderText = "PorcValor"
        Me.PorcValor.Name = "PorcValor"
        Me.PorcValor.ReadOnly = True
        Me.PorcValor.Visible = False
        '
        'TotRec
        '
        Me.TotRec.DataPropertyName = "TotRec"
        Me.TotRec.HeaderText = "TotRec"
        Me.TotRec.Name = "TotRec"
        Me.TotRec.ReadOnly = True
        Me.TotRec.Visible = False
        '
        'CantTotPpto
        '
        Me.CantTotPpto.DataPropertyName = "CantTotPpto"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        Me.CantTotPpto.DefaultCellStyle = DataGridViewCellStyle29
        Me.CantTotPpto.HeaderText = "Ppto Cant"
        Me.CantTotPpto.Name = "CantTotPpto"
        Me.CantTotPpto.ReadOnly = True
        Me.CantTotPpto.Width = 50
        '
        'PrecRec
        '
        Me.PrecRec.DataPropertyName = "PrecRec"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        Me.PrecRec.DefaultCellStyle = DataGridViewCellStyle30
        Me.PrecRec.HeaderText = "Ppto PU"
        Me.PrecRec.Name = "PrecRec"
        Me.PrecRec.ReadOnly = True
        Me.PrecRec.Visible = False
        Me.PrecRec.Width = 60
        '
        'PrecTotPpto
        '
        Me.PrecTotPpto.DataPropertyName = "PrecTotPpto"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N2"
        Me.PrecTotPpto.DefaultCellStyle = DataGridViewCellStyle31
        Me.PrecTotPpto.HeaderText = "Ppto PU"
        Me.PrecTotPpto.Name = "PrecTotPpto"
        Me.PrecTotPpto.ReadOnly = True
        Me.PrecTotPpto.Width = 60
        '
        'ValTotPpto
        '
        Me.ValTotPpto.DataPropertyName = "ValTotPpto"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        Me.ValTotPpto.DefaultCellStyle = DataGridViewCellStyle32
        Me.ValTotPpto.HeaderText = "Ppto Total"
        Me.ValTotPpto.Name = "ValTotPpto"
        Me.ValTotPpto.ReadOnly = True
        Me.ValTotPpto.Width = 60
        '
        'EjecPorc
        '
        Me.EjecPorc.DataPropertyName = "EjecPorc"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle33.Format = "N2"
        Me.EjecPorc.DefaultCellStyle = DataGridViewCellStyle33
        Me.EjecPorc.HeaderText = "Ejec.   %"
        Me.EjecPorc.Name = "EjecPorc"
        Me.EjecPorc.Width = 50
        '
        'CantEjecArea
        '
        Me.CantEjecArea.DataPropertyName = "CantEjecArea"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        Me.CantEjecArea.DefaultCellStyle = DataGridViewCellStyle34
        Me.CantEjecArea.HeaderText = "Ejec. Area"
        Me.CantEjecArea.Name = "CantEjecArea"
        Me.CantEjecArea.Width = 50
        '
        'CantEjecPartida
        '
        Me.CantEjecPartida.DataPropertyName = "CantEjecPartida"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N2"
        Me.CantEjecPartida.DefaultCellStyle = DataGridViewCellStyle35
        Me.CantEjecPartida.HeaderText = "Ejec. Partida"
        Me.CantEjecPartida.Name = "CantEjecPartida"
        Me.CantEjecPartida.Width = 50
        '
        'CantPpto
        '
        Me.CantPpto.DataPropertyName = "CantPpto"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "N2"
        Me.CantPpto.DefaultCellStyle = DataGridViewCellStyle39
        Me.CantPpto.HeaderText = "Ejec. Recurso"
        Me.CantPpto.Name = "CantPpto"
        Me.CantPpto.ReadOnly = True
        Me.CantPpto.Width = 55
        '
        'ValPpto
        '
        Me.ValPpto.DataPropertyName = "ValPpto"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle41.Format = "N2"
        Me.ValPpto.DefaultCellStyle = DataGridViewCellStyle41
        Me.ValPpto.HeaderText = "Ejec. Valor"
        Me.ValPpto.Name = "ValPpto"
        Me.ValPpto.ReadOnly = True
        Me.ValPpto.Width = 55
        '
        'CantPorGastar
        '
        Me.CantPorGastar.DataPropertyName = "CantPorGastar"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "N2"
        Me.CantPorGastar.DefaultCellStyle = DataGridViewCellStyle42
        Me.CantPorGastar.HeaderText = "xGastar Cant"
        Me.CantPorGastar.Name = "CantPorGastar"
        Me.CantPorGastar.Width = 50
        '
        'PunitPorGastar
        '
        Me.PunitPorGastar.DataPropertyName = "PunitPorGastar"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "N2"
        Me.PunitPorGastar.DefaultCellStyle = DataGridViewCellStyle43
        Me.PunitPorGastar.HeaderText = "xGastar PU"
        Me.PunitPorGastar.Name = "PunitPorGastar"
        Me.PunitPorGastar.Width = 60
        '
        'TotalPorGastar
        '
        Me.TotalPorGastar.DataPropertyName = "TotalPorGastar"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle44.Format = "N2"
        Me.TotalPorGastar.DefaultCellStyle = DataGridViewCellStyle44
        Me.TotalPorGastar.HeaderText = "xGastar Total"
        Me.TotalPorGastar.Name = "TotalPorGastar"
        Me.TotalPorGastar.ReadOnly = True
        Me.TotalPorGastar.Width = 60
        '
        'CostoEsperado
        '
        Me.CostoEsperado.DataPropertyName = "CostoEsperado"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle45.Format = "N2"
        Me.CostoEsperado.DefaultCellStyle = DataGridViewCellStyle45
        Me.CostoEsperado.HeaderText = "Costo Esperado"
        Me.CostoEsperado.Name = "CostoEsperado"
        Me.CostoEsperado.ReadOnly = True
        Me.CostoEsperado.Visible = False
        Me.CostoEsperado.Width = 60
        '
        'Diferencia
        '
        Me.Diferencia.DataPropertyName = "Diferencia"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.Format = "N2"
        Me.Diferencia.DefaultCellStyle = DataGridViewCellStyle46
        Me.Diferencia.HeaderText = "Diferencia"
        Me.Diferencia.Name = "Diferencia"
        Me.Diferencia.ReadOnly = True
        Me.Diferencia.Visible = False
        Me.Diferencia.Width = 60
        '
        'CantDif
        '
        Me.CantDif.DataPropertyName = "CantDif"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "N2"
        Me.CantDif.DefaultCellStyle = DataGridViewCellStyle47
        Me.CantDif.HeaderText = "Cant.Dif."
        Me.CantDif.Name = "CantDif"
        Me.CantDif.ReadOnly = True
        Me.CantDif.Visible = False
        Me.CantDif.Width = 50
        '
        'ValDif
        '
        Me.ValDif.DataPropertyName = "ValDif"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle48.Format = "N2"
        Me.ValDif.DefaultCellStyle = DataGridViewCellStyle48
        Me.ValDif.HeaderText = "Val.Dif."
        Me.ValDif.Name = "ValDif"
        Me.ValDif.ReadOnly = True
        Me.ValDif.Visible = False
        Me.ValDif.Width = 60
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(917, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 23)
        Me.Label1.TabIndex = 525
        Me.Label1.Text = "Avance de Obra Edicion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-10, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1254, 46)
        Me.PictureBox3.TabIndex = 527
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-10, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1254, 76)
        Me.PictureBox2.TabIndex = 526
        Me.PictureBox2.TabStop = False
        '
        'TxtSumaCantAvance
        '
        Me.TxtSumaCantAvance.Location = New System.Drawing.Point(632, 553)
        Me.TxtSumaCantAvance.Name = "TxtSumaCantAvance"
        Me.TxtSumaCantAvance.ReadOnly = True
        Me.TxtSumaCantAvance.Size = New System.Drawing.Size(79, 20)
        Me.TxtSumaCantAvance.TabIndex = 618
        Me.TxtSumaCantAvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1020, 536)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 624
        Me.Label16.Text = "Proyectado"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(7, 580)
        Me.TxtObra.MaxLength = 50
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtObra.TabIndex = 636
        Me.TxtObra.Visible = False
        '
        'TxtNroAvance
        '
        Me.TxtNroAvance.Location = New System.Drawing.Point(65, 580)
        Me.TxtNroAvance.Name = "TxtNroAvance"
        Me.TxtNroAvance.ReadOnly = True
        Me.TxtNroAvance.Size = New System.Drawing.Size(47, 20)
        Me.TxtNroAvance.TabIndex = 633
        Me.TxtNroAvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNroAvance.Visible = False
        '
        'TxtIdAvance
        '
        Me.TxtIdAvance.Location = New System.Drawing.Point(118, 580)
        Me.TxtIdAvance.Name = "TxtIdAvance"
        Me.TxtIdAvance.ReadOnly = True
        Me.TxtIdAvance.Size = New System.Drawing.Size(28, 20)
        Me.TxtIdAvance.TabIndex = 635
        Me.TxtIdAvance.Visible = False
        '
        'TxtUnidadRec
        '
        Me.TxtUnidadRec.Location = New System.Drawing.Point(395, 555)
        Me.TxtUnidadRec.MaxLength = 50
        Me.TxtUnidadRec.Name = "TxtUnidadRec"
        Me.TxtUnidadRec.ReadOnly = True
        Me.TxtUnidadRec.Size = New System.Drawing.Size(36, 20)
        Me.TxtUnidadRec.TabIndex = 637
        '
        'txtsumaesperado
        '
        Me.txtsumaesperado.Location = New System.Drawing.Point(1014, 553)
        Me.txtsumaesperado.Name = "txtsumaesperado"
        Me.txtsumaesperado.ReadOnly = True
        Me.txtsumaesperado.Size = New System.Drawing.Size(104, 20)
        Me.txtsumaesperado.TabIndex = 638
        Me.txtsumaesperado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtsumadiferencia
        '
        Me.txtsumadiferencia.Location = New System.Drawing.Point(1124, 553)
        Me.txtsumadiferencia.Name = "txtsumadiferencia"
        Me.txtsumadiferencia.ReadOnly = True
        Me.txtsumadiferencia.Size = New System.Drawing.Size(104, 20)
        Me.txtsumadiferencia.TabIndex = 639
        Me.txtsumadiferencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(438, 537)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 640
        Me.Label2.Text = "Cant.Pto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(519, 538)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 641
        Me.Label3.Text = "Val.Pto"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(629, 538)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 642
        Me.Label4.Text = "Cant.Ejec"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(718, 538)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 643
        Me.Label5.Text = "Val.Ejec"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(908, 537)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 645
        Me.Label6.Text = "Val.xGast"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(822, 537)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 644
        Me.Label7.Text = "Cant.xGast"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1121, 537)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 646
        Me.Label8.Text = "Diferencia"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(967, 52)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(92, 27)
        Me.ButtonGrabar.TabIndex = 647
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1077, 52)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(106, 27)
        Me.Button1.TabIndex = 648
        Me.Button1.Text = "Salir Sin Grabar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button100
        '
        Me.Button100.Location = New System.Drawing.Point(825, 52)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(92, 27)
        Me.Button100.TabIndex = 649
        Me.Button100.Text = "Todo al 100%"
        Me.Button100.UseVisualStyleBackColor = True
        '
        'FormEComprasGestionDetCos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1235, 618)
        Me.Controls.Add(Me.Button100)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtsumadiferencia)
        Me.Controls.Add(Me.txtsumaesperado)
        Me.Controls.Add(Me.TxtUnidadRec)
        Me.Controls.Add(Me.TxtTotlNombreRec)
        Me.Controls.Add(Me.TxtTotIdRec)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.TxtNroAvance)
        Me.Controls.Add(Me.TxtIdAvance)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxtSumaCantAvance)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtSumaValorAvance)
        Me.Controls.Add(Me.TxtSumaValorPGastar)
        Me.Controls.Add(Me.TxtSumaCantPGastar)
        Me.Controls.Add(Me.TxtSumaValorPto)
        Me.Controls.Add(Me.TxtSumaCantPto)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormEComprasGestionDetCos"
        Me.Text = "Detalle Avance Costos"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtTotlNombreRec As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaValorAvance As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumaValorPGastar As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumaCantPGastar As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumaValorPto As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumaCantPto As System.Windows.Forms.TextBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents DGVRecursos As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtSumaCantAvance As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroAvance As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdAvance As System.Windows.Forms.TextBox
    Friend WithEvents TxtUnidadRec As System.Windows.Forms.TextBox
    Friend WithEvents txtsumaesperado As System.Windows.Forms.TextBox
    Friend WithEvents txtsumadiferencia As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button100 As System.Windows.Forms.Button
    Friend WithEvents IdAvanceRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAvanceDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAvance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDetO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComentarioRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValTotPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EjecPorc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantEjecArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantEjecPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PunitPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPorGastar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoEsperado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantDif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValDif As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
