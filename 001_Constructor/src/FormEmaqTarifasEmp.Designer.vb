<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEmaqTarifasEmp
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DGVRecursos = New System.Windows.Forms.DataGridView
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Editar = New System.Windows.Forms.DataGridViewButtonColumn
        Me.idRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescripcionRecurso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoMinimo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiasParaMin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PeriodoFac = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUSinOperador1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HoraExtra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantMinimo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantMin2T = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantMin3T = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUSinOperador = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pu1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pu2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pu3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pu4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Diasmes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Observaciones = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnNuevoDetalle = New System.Windows.Forms.Button
        Me.btnEliminaDetalle = New System.Windows.Forms.Button
        Me.ComboBoxNomina = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonAyudaLabor = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PanelEditarNro = New System.Windows.Forms.Panel
        Me.txtid = New System.Windows.Forms.TextBox
        Me.txtidrec = New System.Windows.Forms.TextBox
        Me.btnRecurso = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.tblRecurso = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtdiasmes = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboTipoMinimo = New System.Windows.Forms.ComboBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtpu4 = New System.Windows.Forms.TextBox
        Me.txthasta4 = New System.Windows.Forms.TextBox
        Me.txtdesde4 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtpu3 = New System.Windows.Forms.TextBox
        Me.txthasta3 = New System.Windows.Forms.TextBox
        Me.txtdesde3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtpu2 = New System.Windows.Forms.TextBox
        Me.txthasta2 = New System.Windows.Forms.TextBox
        Me.txtdesde2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPu1 = New System.Windows.Forms.TextBox
        Me.txthasta1 = New System.Windows.Forms.TextBox
        Me.txtdesde1 = New System.Windows.Forms.TextBox
        Me.txtObs = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtsinop1 = New System.Windows.Forms.TextBox
        Me.txtHExtra = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtDiasParaMin = New System.Windows.Forms.TextBox
        Me.TxtCantMin3T = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtCantMin2T = New System.Windows.Forms.TextBox
        Me.TxtPUSinOperador = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComboPeriodoFac = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtCantMinimo = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.ButtonSalirNro = New System.Windows.Forms.Button
        Me.btnGrabar = New System.Windows.Forms.Button
        Me.LblConvMoneda = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelEditarNro.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(936, 45)
        Me.PictureBox2.TabIndex = 406
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(905, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 414
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(12, 16)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 413
        Me.LblAccion.Text = "Accion"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(728, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(171, 23)
        Me.Label12.TabIndex = 412
        Me.Label12.Text = "Tarifas Maquinaria"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(936, 29)
        Me.PictureBox3.TabIndex = 415
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 402)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(936, 31)
        Me.PictureBox1.TabIndex = 416
        Me.PictureBox1.TabStop = False
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.DGVRecursos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVRecursos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.Editar, Me.idRec, Me.DescripcionRecurso, Me.TipoMinimo, Me.DiasParaMin, Me.PeriodoFac, Me.PUSinOperador1, Me.HoraExtra, Me.CantMinimo, Me.CantMin2T, Me.CantMin3T, Me.PUSinOperador, Me.Desde1, Me.Hasta1, Me.Pu1, Me.Desde2, Me.Hasta2, Me.Pu2, Me.Desde3, Me.Hasta3, Me.Pu3, Me.Desde4, Me.Hasta4, Me.Pu4, Me.Diasmes, Me.Observaciones})
        Me.DGVRecursos.Location = New System.Drawing.Point(0, 76)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.RowHeadersWidth = 15
        Me.DGVRecursos.RowTemplate.Height = 15
        Me.DGVRecursos.Size = New System.Drawing.Size(936, 326)
        Me.DGVRecursos.TabIndex = 417
        '
        'id
        '
        Me.id.DataPropertyName = "Id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        Me.id.Width = 40
        '
        'Editar
        '
        Me.Editar.DataPropertyName = "Editar"
        Me.Editar.HeaderText = "Edicion"
        Me.Editar.Name = "Editar"
        Me.Editar.ReadOnly = True
        Me.Editar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Editar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Editar.Width = 67
        '
        'idRec
        '
        Me.idRec.DataPropertyName = "idRec"
        Me.idRec.HeaderText = "idRec"
        Me.idRec.Name = "idRec"
        Me.idRec.ReadOnly = True
        Me.idRec.Width = 60
        '
        'DescripcionRecurso
        '
        Me.DescripcionRecurso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DescripcionRecurso.DataPropertyName = "Descripcion Recurso"
        Me.DescripcionRecurso.HeaderText = "Descripcion Recurso"
        Me.DescripcionRecurso.Name = "DescripcionRecurso"
        Me.DescripcionRecurso.ReadOnly = True
        Me.DescripcionRecurso.Width = 131
        '
        'TipoMinimo
        '
        Me.TipoMinimo.DataPropertyName = "TipoMinimo"
        Me.TipoMinimo.HeaderText = "Tipo Minimo"
        Me.TipoMinimo.Name = "TipoMinimo"
        Me.TipoMinimo.ReadOnly = True
        Me.TipoMinimo.Width = 89
        '
        'DiasParaMin
        '
        Me.DiasParaMin.DataPropertyName = "DiasParaMin"
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = "0"
        Me.DiasParaMin.DefaultCellStyle = DataGridViewCellStyle1
        Me.DiasParaMin.HeaderText = "Dias Para Min"
        Me.DiasParaMin.Name = "DiasParaMin"
        Me.DiasParaMin.ReadOnly = True
        Me.DiasParaMin.Width = 98
        '
        'PeriodoFac
        '
        Me.PeriodoFac.DataPropertyName = "PeriodoFac"
        Me.PeriodoFac.HeaderText = "PeriodoFac"
        Me.PeriodoFac.Name = "PeriodoFac"
        Me.PeriodoFac.ReadOnly = True
        Me.PeriodoFac.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PeriodoFac.Width = 86
        '
        'PUSinOperador1
        '
        Me.PUSinOperador1.DataPropertyName = "PUSinOperador1"
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = "0"
        Me.PUSinOperador1.DefaultCellStyle = DataGridViewCellStyle2
        Me.PUSinOperador1.HeaderText = "PU Sin Operador"
        Me.PUSinOperador1.Name = "PUSinOperador1"
        Me.PUSinOperador1.ReadOnly = True
        Me.PUSinOperador1.Width = 112
        '
        'HoraExtra
        '
        Me.HoraExtra.DataPropertyName = "HoraExtra"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.HoraExtra.DefaultCellStyle = DataGridViewCellStyle3
        Me.HoraExtra.HeaderText = "PU Hora Extra"
        Me.HoraExtra.Name = "HoraExtra"
        Me.HoraExtra.ReadOnly = True
        '
        'CantMinimo
        '
        Me.CantMinimo.DataPropertyName = "CantMinimo"
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.CantMinimo.DefaultCellStyle = DataGridViewCellStyle4
        Me.CantMinimo.HeaderText = "Cant Minimo"
        Me.CantMinimo.Name = "CantMinimo"
        Me.CantMinimo.ReadOnly = True
        Me.CantMinimo.Width = 90
        '
        'CantMin2T
        '
        Me.CantMin2T.DataPropertyName = "CantMin2T"
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.CantMin2T.DefaultCellStyle = DataGridViewCellStyle5
        Me.CantMin2T.HeaderText = "Cant Min 2T"
        Me.CantMin2T.Name = "CantMin2T"
        Me.CantMin2T.ReadOnly = True
        Me.CantMin2T.Width = 90
        '
        'CantMin3T
        '
        Me.CantMin3T.DataPropertyName = "CantMin3T"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.CantMin3T.DefaultCellStyle = DataGridViewCellStyle6
        Me.CantMin3T.HeaderText = "Cant Min 3T"
        Me.CantMin3T.Name = "CantMin3T"
        Me.CantMin3T.ReadOnly = True
        Me.CantMin3T.Width = 90
        '
        'PUSinOperador
        '
        Me.PUSinOperador.DataPropertyName = "PUSinOperador"
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.PUSinOperador.DefaultCellStyle = DataGridViewCellStyle7
        Me.PUSinOperador.HeaderText = "PU Sin Operador 1"
        Me.PUSinOperador.Name = "PUSinOperador"
        Me.PUSinOperador.ReadOnly = True
        Me.PUSinOperador.Width = 121
        '
        'Desde1
        '
        Me.Desde1.DataPropertyName = "Desde1"
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Desde1.DefaultCellStyle = DataGridViewCellStyle8
        Me.Desde1.HeaderText = "Desde 1"
        Me.Desde1.Name = "Desde1"
        Me.Desde1.ReadOnly = True
        Me.Desde1.Width = 72
        '
        'Hasta1
        '
        Me.Hasta1.DataPropertyName = "Hasta1"
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.Hasta1.DefaultCellStyle = DataGridViewCellStyle9
        Me.Hasta1.HeaderText = "Hasta 1"
        Me.Hasta1.Name = "Hasta1"
        Me.Hasta1.ReadOnly = True
        Me.Hasta1.Width = 69
        '
        'Pu1
        '
        Me.Pu1.DataPropertyName = "Pu1"
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0"
        Me.Pu1.DefaultCellStyle = DataGridViewCellStyle10
        Me.Pu1.HeaderText = "P unitario 1"
        Me.Pu1.Name = "Pu1"
        Me.Pu1.ReadOnly = True
        Me.Pu1.Width = 85
        '
        'Desde2
        '
        Me.Desde2.DataPropertyName = "Desde2"
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0"
        Me.Desde2.DefaultCellStyle = DataGridViewCellStyle11
        Me.Desde2.HeaderText = "Desde 2"
        Me.Desde2.Name = "Desde2"
        Me.Desde2.ReadOnly = True
        Me.Desde2.Width = 72
        '
        'Hasta2
        '
        Me.Hasta2.DataPropertyName = "Hasta2"
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.Hasta2.DefaultCellStyle = DataGridViewCellStyle12
        Me.Hasta2.HeaderText = "Hasta 2"
        Me.Hasta2.Name = "Hasta2"
        Me.Hasta2.ReadOnly = True
        Me.Hasta2.Width = 69
        '
        'Pu2
        '
        Me.Pu2.DataPropertyName = "Pu2"
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.Pu2.DefaultCellStyle = DataGridViewCellStyle13
        Me.Pu2.HeaderText = "P Unitario 2"
        Me.Pu2.Name = "Pu2"
        Me.Pu2.ReadOnly = True
        Me.Pu2.Width = 87
        '
        'Desde3
        '
        Me.Desde3.DataPropertyName = "Desde3"
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0"
        Me.Desde3.DefaultCellStyle = DataGridViewCellStyle14
        Me.Desde3.HeaderText = "Desde 3"
        Me.Desde3.Name = "Desde3"
        Me.Desde3.ReadOnly = True
        Me.Desde3.Width = 72
        '
        'Hasta3
        '
        Me.Hasta3.DataPropertyName = "Hasta3"
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = "0"
        Me.Hasta3.DefaultCellStyle = DataGridViewCellStyle15
        Me.Hasta3.HeaderText = "Hasta 3"
        Me.Hasta3.Name = "Hasta3"
        Me.Hasta3.ReadOnly = True
        Me.Hasta3.Width = 69
        '
        'Pu3
        '
        Me.Pu3.DataPropertyName = "Pu3"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0"
        Me.Pu3.DefaultCellStyle = DataGridViewCellStyle16
        Me.Pu3.HeaderText = "P Unitario 3"
        Me.Pu3.Name = "Pu3"
        Me.Pu3.ReadOnly = True
        Me.Pu3.Width = 87
        '
        'Desde4
        '
        Me.Desde4.DataPropertyName = "Desde4"
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0"
        Me.Desde4.DefaultCellStyle = DataGridViewCellStyle17
        Me.Desde4.HeaderText = "Desde 4"
        Me.Desde4.Name = "Desde4"
        Me.Desde4.ReadOnly = True
        Me.Desde4.Width = 72
        '
        'Hasta4
        '
        Me.Hasta4.DataPropertyName = "Hasta4"
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = "0"
        Me.Hasta4.DefaultCellStyle = DataGridViewCellStyle18
        Me.Hasta4.HeaderText = "Hasta 4"
        Me.Hasta4.Name = "Hasta4"
        Me.Hasta4.ReadOnly = True
        Me.Hasta4.Width = 69
        '
        'Pu4
        '
        Me.Pu4.DataPropertyName = "Pu4"
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = "0"
        Me.Pu4.DefaultCellStyle = DataGridViewCellStyle19
        Me.Pu4.HeaderText = "P Unitario 4"
        Me.Pu4.Name = "Pu4"
        Me.Pu4.ReadOnly = True
        Me.Pu4.Width = 87
        '
        'Diasmes
        '
        Me.Diasmes.DataPropertyName = "Diasmes"
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = "0"
        Me.Diasmes.DefaultCellStyle = DataGridViewCellStyle20
        Me.Diasmes.HeaderText = "Dias mes"
        Me.Diasmes.Name = "Diasmes"
        Me.Diasmes.ReadOnly = True
        Me.Diasmes.Width = 75
        '
        'Observaciones
        '
        Me.Observaciones.DataPropertyName = "Observaciones"
        Me.Observaciones.HeaderText = "Observaciones"
        Me.Observaciones.Name = "Observaciones"
        Me.Observaciones.ReadOnly = True
        Me.Observaciones.Width = 103
        '
        'btnNuevoDetalle
        '
        Me.btnNuevoDetalle.Location = New System.Drawing.Point(9, 4)
        Me.btnNuevoDetalle.Name = "btnNuevoDetalle"
        Me.btnNuevoDetalle.Size = New System.Drawing.Size(52, 20)
        Me.btnNuevoDetalle.TabIndex = 421
        Me.btnNuevoDetalle.Text = "Nuevo"
        Me.btnNuevoDetalle.UseVisualStyleBackColor = True
        '
        'btnEliminaDetalle
        '
        Me.btnEliminaDetalle.Location = New System.Drawing.Point(70, 4)
        Me.btnEliminaDetalle.Name = "btnEliminaDetalle"
        Me.btnEliminaDetalle.Size = New System.Drawing.Size(52, 20)
        Me.btnEliminaDetalle.TabIndex = 419
        Me.btnEliminaDetalle.Text = "Eliminar"
        Me.btnEliminaDetalle.UseVisualStyleBackColor = True
        '
        'ComboBoxNomina
        '
        Me.ComboBoxNomina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNomina.FormattingEnabled = True
        Me.ComboBoxNomina.Location = New System.Drawing.Point(60, 51)
        Me.ComboBoxNomina.Name = "ComboBoxNomina"
        Me.ComboBoxNomina.Size = New System.Drawing.Size(271, 21)
        Me.ComboBoxNomina.TabIndex = 423
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(11, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 422
        Me.Label11.Text = "Nómina"
        '
        'ButtonAyudaLabor
        '
        Me.ButtonAyudaLabor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaLabor.Location = New System.Drawing.Point(337, 52)
        Me.ButtonAyudaLabor.Name = "ButtonAyudaLabor"
        Me.ButtonAyudaLabor.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaLabor.TabIndex = 424
        Me.ButtonAyudaLabor.Text = "?"
        Me.ButtonAyudaLabor.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnEliminaDetalle)
        Me.Panel1.Controls.Add(Me.btnNuevoDetalle)
        Me.Panel1.Location = New System.Drawing.Point(33, 404)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(137, 27)
        Me.Panel1.TabIndex = 425
        '
        'PanelEditarNro
        '
        Me.PanelEditarNro.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelEditarNro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelEditarNro.Controls.Add(Me.txtid)
        Me.PanelEditarNro.Controls.Add(Me.txtidrec)
        Me.PanelEditarNro.Controls.Add(Me.btnRecurso)
        Me.PanelEditarNro.Controls.Add(Me.Panel2)
        Me.PanelEditarNro.Controls.Add(Me.ButtonSalirNro)
        Me.PanelEditarNro.Controls.Add(Me.btnGrabar)
        Me.PanelEditarNro.Controls.Add(Me.LblConvMoneda)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox4)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox5)
        Me.PanelEditarNro.Location = New System.Drawing.Point(15, 159)
        Me.PanelEditarNro.Name = "PanelEditarNro"
        Me.PanelEditarNro.Size = New System.Drawing.Size(828, 243)
        Me.PanelEditarNro.TabIndex = 426
        Me.PanelEditarNro.Visible = False
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(208, 5)
        Me.txtid.MaxLength = 100
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(85, 20)
        Me.txtid.TabIndex = 413
        Me.txtid.Visible = False
        '
        'txtidrec
        '
        Me.txtidrec.Location = New System.Drawing.Point(320, 3)
        Me.txtidrec.MaxLength = 100
        Me.txtidrec.Name = "txtidrec"
        Me.txtidrec.Size = New System.Drawing.Size(85, 20)
        Me.txtidrec.TabIndex = 302
        Me.txtidrec.Visible = False
        '
        'btnRecurso
        '
        Me.btnRecurso.Location = New System.Drawing.Point(12, 213)
        Me.btnRecurso.Name = "btnRecurso"
        Me.btnRecurso.Size = New System.Drawing.Size(63, 20)
        Me.btnRecurso.TabIndex = 301
        Me.btnRecurso.Text = "Recurso"
        Me.btnRecurso.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.tblRecurso)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtdiasmes)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.ComboTipoMinimo)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.txtpu4)
        Me.Panel2.Controls.Add(Me.txthasta4)
        Me.Panel2.Controls.Add(Me.txtdesde4)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtpu3)
        Me.Panel2.Controls.Add(Me.txthasta3)
        Me.Panel2.Controls.Add(Me.txtdesde3)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtpu2)
        Me.Panel2.Controls.Add(Me.txthasta2)
        Me.Panel2.Controls.Add(Me.txtdesde2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtPu1)
        Me.Panel2.Controls.Add(Me.txthasta1)
        Me.Panel2.Controls.Add(Me.txtdesde1)
        Me.Panel2.Controls.Add(Me.txtObs)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtsinop1)
        Me.Panel2.Controls.Add(Me.txtHExtra)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.TxtDiasParaMin)
        Me.Panel2.Controls.Add(Me.TxtCantMin3T)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.TxtCantMin2T)
        Me.Panel2.Controls.Add(Me.TxtPUSinOperador)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.ComboPeriodoFac)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label49)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.TxtCantMinimo)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Location = New System.Drawing.Point(6, 31)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(815, 176)
        Me.Panel2.TabIndex = 412
        '
        'tblRecurso
        '
        Me.tblRecurso.AutoSize = True
        Me.tblRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tblRecurso.Location = New System.Drawing.Point(91, 12)
        Me.tblRecurso.Name = "tblRecurso"
        Me.tblRecurso.Size = New System.Drawing.Size(76, 13)
        Me.tblRecurso.TabIndex = 302
        Me.tblRecurso.Text = "Sin Recurso"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 301
        Me.Label14.Text = "Recurso"
        '
        'txtdiasmes
        '
        Me.txtdiasmes.Location = New System.Drawing.Point(371, 41)
        Me.txtdiasmes.MaxLength = 100
        Me.txtdiasmes.Name = "txtdiasmes"
        Me.txtdiasmes.Size = New System.Drawing.Size(85, 20)
        Me.txtdiasmes.TabIndex = 300
        Me.txtdiasmes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(277, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 299
        Me.Label1.Text = "Dias Mes"
        '
        'ComboTipoMinimo
        '
        Me.ComboTipoMinimo.FormattingEnabled = True
        Me.ComboTipoMinimo.Items.AddRange(New Object() {"Mensual", "Diario", "Sin Minimo"})
        Me.ComboTipoMinimo.Location = New System.Drawing.Point(96, 37)
        Me.ComboTipoMinimo.Name = "ComboTipoMinimo"
        Me.ComboTipoMinimo.Size = New System.Drawing.Size(133, 21)
        Me.ComboTipoMinimo.TabIndex = 297
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 44)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 13)
        Me.Label46.TabIndex = 298
        Me.Label46.Text = "Tipo Mínimo"
        '
        'txtpu4
        '
        Me.txtpu4.Location = New System.Drawing.Point(751, 86)
        Me.txtpu4.MaxLength = 100
        Me.txtpu4.Name = "txtpu4"
        Me.txtpu4.Size = New System.Drawing.Size(57, 20)
        Me.txtpu4.TabIndex = 295
        Me.txtpu4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txthasta4
        '
        Me.txthasta4.Location = New System.Drawing.Point(652, 86)
        Me.txthasta4.MaxLength = 100
        Me.txthasta4.Name = "txthasta4"
        Me.txthasta4.Size = New System.Drawing.Size(56, 20)
        Me.txthasta4.TabIndex = 294
        Me.txthasta4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdesde4
        '
        Me.txtdesde4.Location = New System.Drawing.Point(540, 86)
        Me.txtdesde4.MaxLength = 100
        Me.txtdesde4.Name = "txtdesde4"
        Me.txtdesde4.Size = New System.Drawing.Size(57, 20)
        Me.txtdesde4.TabIndex = 293
        Me.txtdesde4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(714, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 292
        Me.Label9.Text = "PU 4"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(487, 91)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 291
        Me.Label10.Text = "Desde 4"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(603, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 290
        Me.Label13.Text = "Hasta 4"
        '
        'txtpu3
        '
        Me.txtpu3.Location = New System.Drawing.Point(751, 60)
        Me.txtpu3.MaxLength = 100
        Me.txtpu3.Name = "txtpu3"
        Me.txtpu3.Size = New System.Drawing.Size(57, 20)
        Me.txtpu3.TabIndex = 289
        Me.txtpu3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txthasta3
        '
        Me.txthasta3.Location = New System.Drawing.Point(652, 60)
        Me.txthasta3.MaxLength = 100
        Me.txthasta3.Name = "txthasta3"
        Me.txthasta3.Size = New System.Drawing.Size(56, 20)
        Me.txthasta3.TabIndex = 288
        Me.txthasta3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdesde3
        '
        Me.txtdesde3.Location = New System.Drawing.Point(540, 60)
        Me.txtdesde3.MaxLength = 100
        Me.txtdesde3.Name = "txtdesde3"
        Me.txtdesde3.Size = New System.Drawing.Size(57, 20)
        Me.txtdesde3.TabIndex = 287
        Me.txtdesde3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(714, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 286
        Me.Label6.Text = "PU 3"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(487, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 285
        Me.Label7.Text = "Desde 3"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(603, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 284
        Me.Label8.Text = "Hasta 3"
        '
        'txtpu2
        '
        Me.txtpu2.Location = New System.Drawing.Point(751, 34)
        Me.txtpu2.MaxLength = 100
        Me.txtpu2.Name = "txtpu2"
        Me.txtpu2.Size = New System.Drawing.Size(57, 20)
        Me.txtpu2.TabIndex = 283
        Me.txtpu2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txthasta2
        '
        Me.txthasta2.Location = New System.Drawing.Point(652, 34)
        Me.txthasta2.MaxLength = 100
        Me.txthasta2.Name = "txthasta2"
        Me.txthasta2.Size = New System.Drawing.Size(56, 20)
        Me.txthasta2.TabIndex = 282
        Me.txthasta2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdesde2
        '
        Me.txtdesde2.Location = New System.Drawing.Point(540, 34)
        Me.txtdesde2.MaxLength = 100
        Me.txtdesde2.Name = "txtdesde2"
        Me.txtdesde2.Size = New System.Drawing.Size(57, 20)
        Me.txtdesde2.TabIndex = 281
        Me.txtdesde2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(714, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 280
        Me.Label3.Text = "PU 2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(487, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 279
        Me.Label4.Text = "Desde 2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(603, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 278
        Me.Label5.Text = "Hasta 2"
        '
        'txtPu1
        '
        Me.txtPu1.Location = New System.Drawing.Point(751, 8)
        Me.txtPu1.MaxLength = 100
        Me.txtPu1.Name = "txtPu1"
        Me.txtPu1.Size = New System.Drawing.Size(57, 20)
        Me.txtPu1.TabIndex = 277
        Me.txtPu1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txthasta1
        '
        Me.txthasta1.Location = New System.Drawing.Point(652, 8)
        Me.txthasta1.MaxLength = 100
        Me.txthasta1.Name = "txthasta1"
        Me.txthasta1.Size = New System.Drawing.Size(56, 20)
        Me.txthasta1.TabIndex = 276
        Me.txthasta1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdesde1
        '
        Me.txtdesde1.Location = New System.Drawing.Point(540, 8)
        Me.txtdesde1.MaxLength = 100
        Me.txtdesde1.Name = "txtdesde1"
        Me.txtdesde1.Size = New System.Drawing.Size(57, 20)
        Me.txtdesde1.TabIndex = 275
        Me.txtdesde1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtObs
        '
        Me.txtObs.Location = New System.Drawing.Point(488, 133)
        Me.txtObs.MaxLength = 100
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.Size = New System.Drawing.Size(320, 35)
        Me.txtObs.TabIndex = 274
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(487, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 273
        Me.Label2.Text = "Observaciones"
        '
        'txtsinop1
        '
        Me.txtsinop1.Location = New System.Drawing.Point(371, 151)
        Me.txtsinop1.MaxLength = 100
        Me.txtsinop1.Name = "txtsinop1"
        Me.txtsinop1.Size = New System.Drawing.Size(85, 20)
        Me.txtsinop1.TabIndex = 270
        Me.txtsinop1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHExtra
        '
        Me.txtHExtra.Location = New System.Drawing.Point(96, 149)
        Me.txtHExtra.MaxLength = 100
        Me.txtHExtra.Name = "txtHExtra"
        Me.txtHExtra.Size = New System.Drawing.Size(85, 20)
        Me.txtHExtra.TabIndex = 269
        Me.txtHExtra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(5, 156)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(75, 13)
        Me.Label30.TabIndex = 268
        Me.Label30.Text = "PU Hora Extra"
        '
        'TxtDiasParaMin
        '
        Me.TxtDiasParaMin.Location = New System.Drawing.Point(96, 68)
        Me.TxtDiasParaMin.MaxLength = 100
        Me.TxtDiasParaMin.Name = "TxtDiasParaMin"
        Me.TxtDiasParaMin.Size = New System.Drawing.Size(85, 20)
        Me.TxtDiasParaMin.TabIndex = 5
        Me.TxtDiasParaMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantMin3T
        '
        Me.TxtCantMin3T.Location = New System.Drawing.Point(371, 126)
        Me.TxtCantMin3T.MaxLength = 100
        Me.TxtCantMin3T.Name = "TxtCantMin3T"
        Me.TxtCantMin3T.Size = New System.Drawing.Size(85, 20)
        Me.TxtCantMin3T.TabIndex = 4
        Me.TxtCantMin3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(277, 132)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 13)
        Me.Label29.TabIndex = 267
        Me.Label29.Text = "Cant Min 3T"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(275, 104)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 13)
        Me.Label28.TabIndex = 266
        Me.Label28.Text = "Cant Mín 2T"
        '
        'TxtCantMin2T
        '
        Me.TxtCantMin2T.Location = New System.Drawing.Point(371, 98)
        Me.TxtCantMin2T.MaxLength = 100
        Me.TxtCantMin2T.Name = "TxtCantMin2T"
        Me.TxtCantMin2T.Size = New System.Drawing.Size(85, 20)
        Me.TxtCantMin2T.TabIndex = 3
        Me.TxtCantMin2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPUSinOperador
        '
        Me.TxtPUSinOperador.Location = New System.Drawing.Point(96, 123)
        Me.TxtPUSinOperador.MaxLength = 100
        Me.TxtPUSinOperador.Name = "TxtPUSinOperador"
        Me.TxtPUSinOperador.Size = New System.Drawing.Size(85, 20)
        Me.TxtPUSinOperador.TabIndex = 6
        Me.TxtPUSinOperador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 74)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 13)
        Me.Label27.TabIndex = 263
        Me.Label27.Text = "Días Para Mín"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 130)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 13)
        Me.Label26.TabIndex = 262
        Me.Label26.Text = "PU Sin Operador"
        '
        'ComboPeriodoFac
        '
        Me.ComboPeriodoFac.FormattingEnabled = True
        Me.ComboPeriodoFac.Items.AddRange(New Object() {"Semanal", "Quincenal", "Mensual"})
        Me.ComboPeriodoFac.Location = New System.Drawing.Point(96, 95)
        Me.ComboPeriodoFac.Name = "ComboPeriodoFac"
        Me.ComboPeriodoFac.Size = New System.Drawing.Size(133, 21)
        Me.ComboPeriodoFac.TabIndex = 7
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 102)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 13)
        Me.Label19.TabIndex = 258
        Me.Label19.Text = "Periodo Fac"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(714, 12)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(31, 13)
        Me.Label49.TabIndex = 254
        Me.Label49.Text = "PU 1"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(487, 13)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(47, 13)
        Me.Label48.TabIndex = 251
        Me.Label48.Text = "Desde 1"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(275, 74)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 13)
        Me.Label25.TabIndex = 248
        Me.Label25.Text = "Cant Mínimo"
        '
        'TxtCantMinimo
        '
        Me.TxtCantMinimo.Location = New System.Drawing.Point(371, 70)
        Me.TxtCantMinimo.MaxLength = 100
        Me.TxtCantMinimo.Name = "TxtCantMinimo"
        Me.TxtCantMinimo.Size = New System.Drawing.Size(85, 20)
        Me.TxtCantMinimo.TabIndex = 2
        Me.TxtCantMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(603, 12)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(44, 13)
        Me.Label44.TabIndex = 246
        Me.Label44.Text = "Hasta 1"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(273, 158)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(96, 13)
        Me.Label47.TabIndex = 244
        Me.Label47.Text = "PU Sin Operador 1"
        '
        'ButtonSalirNro
        '
        Me.ButtonSalirNro.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirNro.Location = New System.Drawing.Point(773, 3)
        Me.ButtonSalirNro.Name = "ButtonSalirNro"
        Me.ButtonSalirNro.Size = New System.Drawing.Size(31, 20)
        Me.ButtonSalirNro.TabIndex = 180
        Me.ButtonSalirNro.Text = "X"
        Me.ButtonSalirNro.UseVisualStyleBackColor = False
        '
        'btnGrabar
        '
        Me.btnGrabar.Location = New System.Drawing.Point(740, 213)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(64, 20)
        Me.btnGrabar.TabIndex = 179
        Me.btnGrabar.Text = "Grabar"
        Me.btnGrabar.UseVisualStyleBackColor = True
        '
        'LblConvMoneda
        '
        Me.LblConvMoneda.AutoSize = True
        Me.LblConvMoneda.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblConvMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConvMoneda.ForeColor = System.Drawing.Color.White
        Me.LblConvMoneda.Location = New System.Drawing.Point(9, 7)
        Me.LblConvMoneda.Name = "LblConvMoneda"
        Me.LblConvMoneda.Size = New System.Drawing.Size(118, 13)
        Me.LblConvMoneda.TabIndex = 174
        Me.LblConvMoneda.Text = "Edicion de Recurso"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(823, 29)
        Me.PictureBox4.TabIndex = 181
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(3, 208)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(818, 29)
        Me.PictureBox5.TabIndex = 182
        Me.PictureBox5.TabStop = False
        '
        'frmRecursos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 433)
        Me.Controls.Add(Me.PanelEditarNro)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonAyudaLabor)
        Me.Controls.Add(Me.ComboBoxNomina)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "frmRecursos"
        Me.Text = "frmRecursos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.PanelEditarNro.ResumeLayout(False)
        Me.PanelEditarNro.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVRecursos As System.Windows.Forms.DataGridView
    Friend WithEvents btnNuevoDetalle As System.Windows.Forms.Button
    Friend WithEvents btnEliminaDetalle As System.Windows.Forms.Button
    Friend WithEvents ComboBoxNomina As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaLabor As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelEditarNro As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtHExtra As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtDiasParaMin As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantMin3T As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtCantMin2T As System.Windows.Forms.TextBox
    Friend WithEvents TxtPUSinOperador As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboPeriodoFac As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtCantMinimo As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ButtonSalirNro As System.Windows.Forms.Button
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents LblConvMoneda As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents txtpu4 As System.Windows.Forms.TextBox
    Friend WithEvents txthasta4 As System.Windows.Forms.TextBox
    Friend WithEvents txtdesde4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtpu3 As System.Windows.Forms.TextBox
    Friend WithEvents txthasta3 As System.Windows.Forms.TextBox
    Friend WithEvents txtdesde3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtpu2 As System.Windows.Forms.TextBox
    Friend WithEvents txthasta2 As System.Windows.Forms.TextBox
    Friend WithEvents txtdesde2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPu1 As System.Windows.Forms.TextBox
    Friend WithEvents txthasta1 As System.Windows.Forms.TextBox
    Friend WithEvents txtdesde1 As System.Windows.Forms.TextBox
    Friend WithEvents txtObs As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtsinop1 As System.Windows.Forms.TextBox
    Friend WithEvents txtdiasmes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoMinimo As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents btnRecurso As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtidrec As System.Windows.Forms.TextBox
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents tblRecurso As System.Windows.Forms.Label
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Editar As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents idRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescripcionRecurso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoMinimo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiasParaMin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PeriodoFac As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUSinOperador1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HoraExtra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantMinimo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantMin2T As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantMin3T As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUSinOperador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pu1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pu2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pu3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pu4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diasmes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Observaciones As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
