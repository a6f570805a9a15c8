<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBObraFechas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBObraFechas))
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.DGVGlosa = New System.Windows.Forms.DataGridView()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.lbxObras = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblAvFisicoProy = New System.Windows.Forms.Label()
        Me.lblAvFisicoReal = New System.Windows.Forms.Label()
        Me.lblPrev_PorcTasaAccidente = New System.Windows.Forms.Label()
        Me.lblPrev_CumpProgPrev = New System.Windows.Forms.Label()
        Me.lblPrev_NumAccidente = New System.Windows.Forms.Label()
        Me.lblAvFinancieroReal = New System.Windows.Forms.Label()
        Me.lblPrev_DiasPerdidos = New System.Windows.Forms.Label()
        Me.lblPrev_Masa = New System.Windows.Forms.Label()
        Me.lblAvFinancieroProy = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlAvFisicoProy = New System.Windows.Forms.Panel()
        Me.txtAvFisicoProy = New System.Windows.Forms.TextBox()
        Me.pnlAvFisicoReal = New System.Windows.Forms.Panel()
        Me.txtAvFisicoReal = New System.Windows.Forms.TextBox()
        Me.pnlAvFinancieroProy = New System.Windows.Forms.Panel()
        Me.txtAvFinancieroProy = New System.Windows.Forms.TextBox()
        Me.pnlAvFinancieroReal = New System.Windows.Forms.Panel()
        Me.txtAvFinancieroReal = New System.Windows.Forms.TextBox()
        Me.pnlPREV = New System.Windows.Forms.Panel()
        Me.txtPrev_CumpProgPrev = New System.Windows.Forms.TextBox()
        Me.txtPrev_PorcTasaAccidente = New System.Windows.Forms.TextBox()
        Me.txtPrev_Masa = New System.Windows.Forms.TextBox()
        Me.txtPrev_NumAccidente = New System.Windows.Forms.TextBox()
        Me.txtPrev_DiasPerdidos = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.btnActualizaTotales = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.cmbAnio = New System.Windows.Forms.ComboBox()
        Me.cmbMes = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Anio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvFisicoProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvFisicoProyAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvFisicoReal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvFisicoRealAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvFinancieroProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvFinancieroProyAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvFinancieroReal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvFinancieroRealAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prev_CumpProgPrev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prev_PorcTasaAccidente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prev_Masa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prev_NumAccidente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prev_NumAccidenteAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prev_DiasPerdidos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prev_DiasPerdidosAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGVGlosa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.pnlAvFisicoProy.SuspendLayout()
        Me.pnlAvFisicoReal.SuspendLayout()
        Me.pnlAvFinancieroProy.SuspendLayout()
        Me.pnlAvFinancieroReal.SuspendLayout()
        Me.pnlPREV.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.AutoSize = True
        Me.LblTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitulo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblTitulo.Location = New System.Drawing.Point(57, 12)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(133, 23)
        Me.LblTitulo.TabIndex = 87
        Me.LblTitulo.Text = "Ingreso Metas"
        Me.LblTitulo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DGVGlosa
        '
        Me.DGVGlosa.AllowUserToAddRows = False
        Me.DGVGlosa.AllowUserToDeleteRows = False
        Me.DGVGlosa.BackgroundColor = System.Drawing.Color.White
        Me.DGVGlosa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGlosa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGlosa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Anio, Me.Mes, Me.AvFisicoProy, Me.AvFisicoProyAcum, Me.AvFisicoReal, Me.AvFisicoRealAcum, Me.AvFinancieroProy, Me.AvFinancieroProyAcum, Me.AvFinancieroReal, Me.AvFinancieroRealAcum, Me.Prev_CumpProgPrev, Me.Prev_PorcTasaAccidente, Me.Prev_Masa, Me.Prev_NumAccidente, Me.Prev_NumAccidenteAcum, Me.Prev_DiasPerdidos, Me.Prev_DiasPerdidosAcum, Me.ID})
        Me.DGVGlosa.Location = New System.Drawing.Point(425, 51)
        Me.DGVGlosa.MultiSelect = False
        Me.DGVGlosa.Name = "DGVGlosa"
        Me.DGVGlosa.ReadOnly = True
        Me.DGVGlosa.RowHeadersWidth = 5
        Me.DGVGlosa.Size = New System.Drawing.Size(707, 524)
        Me.DGVGlosa.TabIndex = 0
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(12, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 6
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'lbxObras
        '
        Me.lbxObras.FormattingEnabled = True
        Me.lbxObras.Location = New System.Drawing.Point(8, 51)
        Me.lbxObras.Name = "lbxObras"
        Me.lbxObras.Size = New System.Drawing.Size(157, 524)
        Me.lbxObras.TabIndex = 94
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Año"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "Mes"
        '
        'lblAvFisicoProy
        '
        Me.lblAvFisicoProy.AutoSize = True
        Me.lblAvFisicoProy.Location = New System.Drawing.Point(6, 11)
        Me.lblAvFisicoProy.Name = "lblAvFisicoProy"
        Me.lblAvFisicoProy.Size = New System.Drawing.Size(108, 13)
        Me.lblAvFisicoProy.TabIndex = 97
        Me.lblAvFisicoProy.Text = "AV Fisico Proyectado"
        '
        'lblAvFisicoReal
        '
        Me.lblAvFisicoReal.AutoSize = True
        Me.lblAvFisicoReal.Location = New System.Drawing.Point(6, 11)
        Me.lblAvFisicoReal.Name = "lblAvFisicoReal"
        Me.lblAvFisicoReal.Size = New System.Drawing.Size(76, 13)
        Me.lblAvFisicoReal.TabIndex = 98
        Me.lblAvFisicoReal.Text = "AV Fisico Real"
        '
        'lblPrev_PorcTasaAccidente
        '
        Me.lblPrev_PorcTasaAccidente.AutoSize = True
        Me.lblPrev_PorcTasaAccidente.Location = New System.Drawing.Point(6, 44)
        Me.lblPrev_PorcTasaAccidente.Name = "lblPrev_PorcTasaAccidente"
        Me.lblPrev_PorcTasaAccidente.Size = New System.Drawing.Size(93, 13)
        Me.lblPrev_PorcTasaAccidente.TabIndex = 99
        Me.lblPrev_PorcTasaAccidente.Text = "% Tasa Accidente"
        '
        'lblPrev_CumpProgPrev
        '
        Me.lblPrev_CumpProgPrev.AutoSize = True
        Me.lblPrev_CumpProgPrev.Location = New System.Drawing.Point(6, 13)
        Me.lblPrev_CumpProgPrev.Name = "lblPrev_CumpProgPrev"
        Me.lblPrev_CumpProgPrev.Size = New System.Drawing.Size(84, 13)
        Me.lblPrev_CumpProgPrev.TabIndex = 100
        Me.lblPrev_CumpProgPrev.Text = "Cump Prog Prev"
        '
        'lblPrev_NumAccidente
        '
        Me.lblPrev_NumAccidente.AutoSize = True
        Me.lblPrev_NumAccidente.Location = New System.Drawing.Point(6, 104)
        Me.lblPrev_NumAccidente.Name = "lblPrev_NumAccidente"
        Me.lblPrev_NumAccidente.Size = New System.Drawing.Size(80, 13)
        Me.lblPrev_NumAccidente.TabIndex = 101
        Me.lblPrev_NumAccidente.Text = "Num Accidente"
        '
        'lblAvFinancieroReal
        '
        Me.lblAvFinancieroReal.AutoSize = True
        Me.lblAvFinancieroReal.Location = New System.Drawing.Point(6, 10)
        Me.lblAvFinancieroReal.Name = "lblAvFinancieroReal"
        Me.lblAvFinancieroReal.Size = New System.Drawing.Size(91, 13)
        Me.lblAvFinancieroReal.TabIndex = 104
        Me.lblAvFinancieroReal.Text = "Av Finaciero Real"
        '
        'lblPrev_DiasPerdidos
        '
        Me.lblPrev_DiasPerdidos.AutoSize = True
        Me.lblPrev_DiasPerdidos.Location = New System.Drawing.Point(6, 134)
        Me.lblPrev_DiasPerdidos.Name = "lblPrev_DiasPerdidos"
        Me.lblPrev_DiasPerdidos.Size = New System.Drawing.Size(72, 13)
        Me.lblPrev_DiasPerdidos.TabIndex = 105
        Me.lblPrev_DiasPerdidos.Text = "Dias Perdidos"
        '
        'lblPrev_Masa
        '
        Me.lblPrev_Masa.AutoSize = True
        Me.lblPrev_Masa.Location = New System.Drawing.Point(6, 74)
        Me.lblPrev_Masa.Name = "lblPrev_Masa"
        Me.lblPrev_Masa.Size = New System.Drawing.Size(33, 13)
        Me.lblPrev_Masa.TabIndex = 106
        Me.lblPrev_Masa.Text = "Masa"
        '
        'lblAvFinancieroProy
        '
        Me.lblAvFinancieroProy.AutoSize = True
        Me.lblAvFinancieroProy.Location = New System.Drawing.Point(6, 9)
        Me.lblAvFinancieroProy.Name = "lblAvFinancieroProy"
        Me.lblAvFinancieroProy.Size = New System.Drawing.Size(97, 13)
        Me.lblAvFinancieroProy.TabIndex = 107
        Me.lblAvFinancieroProy.Text = "AV Financiero Proy"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Controls.Add(Me.cmbAnio)
        Me.Panel1.Controls.Add(Me.cmbMes)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(180, 51)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(239, 524)
        Me.Panel1.TabIndex = 108
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlAvFisicoProy)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlAvFisicoReal)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlAvFinancieroProy)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlAvFinancieroReal)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlPREV)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel7)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 73)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(222, 404)
        Me.FlowLayoutPanel1.TabIndex = 120
        '
        'pnlAvFisicoProy
        '
        Me.pnlAvFisicoProy.Controls.Add(Me.lblAvFisicoProy)
        Me.pnlAvFisicoProy.Controls.Add(Me.txtAvFisicoProy)
        Me.pnlAvFisicoProy.Location = New System.Drawing.Point(3, 3)
        Me.pnlAvFisicoProy.Name = "pnlAvFisicoProy"
        Me.pnlAvFisicoProy.Size = New System.Drawing.Size(178, 33)
        Me.pnlAvFisicoProy.TabIndex = 121
        '
        'txtAvFisicoProy
        '
        Me.txtAvFisicoProy.Location = New System.Drawing.Point(126, 8)
        Me.txtAvFisicoProy.Name = "txtAvFisicoProy"
        Me.txtAvFisicoProy.Size = New System.Drawing.Size(47, 20)
        Me.txtAvFisicoProy.TabIndex = 108
        '
        'pnlAvFisicoReal
        '
        Me.pnlAvFisicoReal.Controls.Add(Me.lblAvFisicoReal)
        Me.pnlAvFisicoReal.Controls.Add(Me.txtAvFisicoReal)
        Me.pnlAvFisicoReal.Location = New System.Drawing.Point(3, 42)
        Me.pnlAvFisicoReal.Name = "pnlAvFisicoReal"
        Me.pnlAvFisicoReal.Size = New System.Drawing.Size(178, 35)
        Me.pnlAvFisicoReal.TabIndex = 122
        '
        'txtAvFisicoReal
        '
        Me.txtAvFisicoReal.Location = New System.Drawing.Point(126, 8)
        Me.txtAvFisicoReal.Name = "txtAvFisicoReal"
        Me.txtAvFisicoReal.Size = New System.Drawing.Size(47, 20)
        Me.txtAvFisicoReal.TabIndex = 109
        '
        'pnlAvFinancieroProy
        '
        Me.pnlAvFinancieroProy.Controls.Add(Me.lblAvFinancieroProy)
        Me.pnlAvFinancieroProy.Controls.Add(Me.txtAvFinancieroProy)
        Me.pnlAvFinancieroProy.Location = New System.Drawing.Point(3, 83)
        Me.pnlAvFinancieroProy.Name = "pnlAvFinancieroProy"
        Me.pnlAvFinancieroProy.Size = New System.Drawing.Size(178, 33)
        Me.pnlAvFinancieroProy.TabIndex = 122
        '
        'txtAvFinancieroProy
        '
        Me.txtAvFinancieroProy.Location = New System.Drawing.Point(126, 6)
        Me.txtAvFinancieroProy.Name = "txtAvFinancieroProy"
        Me.txtAvFinancieroProy.Size = New System.Drawing.Size(47, 20)
        Me.txtAvFinancieroProy.TabIndex = 110
        '
        'pnlAvFinancieroReal
        '
        Me.pnlAvFinancieroReal.Controls.Add(Me.lblAvFinancieroReal)
        Me.pnlAvFinancieroReal.Controls.Add(Me.txtAvFinancieroReal)
        Me.pnlAvFinancieroReal.Location = New System.Drawing.Point(3, 122)
        Me.pnlAvFinancieroReal.Name = "pnlAvFinancieroReal"
        Me.pnlAvFinancieroReal.Size = New System.Drawing.Size(178, 33)
        Me.pnlAvFinancieroReal.TabIndex = 122
        '
        'txtAvFinancieroReal
        '
        Me.txtAvFinancieroReal.Location = New System.Drawing.Point(126, 7)
        Me.txtAvFinancieroReal.Name = "txtAvFinancieroReal"
        Me.txtAvFinancieroReal.Size = New System.Drawing.Size(47, 20)
        Me.txtAvFinancieroReal.TabIndex = 111
        '
        'pnlPREV
        '
        Me.pnlPREV.Controls.Add(Me.lblPrev_CumpProgPrev)
        Me.pnlPREV.Controls.Add(Me.lblPrev_NumAccidente)
        Me.pnlPREV.Controls.Add(Me.lblPrev_PorcTasaAccidente)
        Me.pnlPREV.Controls.Add(Me.lblPrev_DiasPerdidos)
        Me.pnlPREV.Controls.Add(Me.lblPrev_Masa)
        Me.pnlPREV.Controls.Add(Me.txtPrev_CumpProgPrev)
        Me.pnlPREV.Controls.Add(Me.txtPrev_PorcTasaAccidente)
        Me.pnlPREV.Controls.Add(Me.txtPrev_Masa)
        Me.pnlPREV.Controls.Add(Me.txtPrev_NumAccidente)
        Me.pnlPREV.Controls.Add(Me.txtPrev_DiasPerdidos)
        Me.pnlPREV.Location = New System.Drawing.Point(3, 161)
        Me.pnlPREV.Name = "pnlPREV"
        Me.pnlPREV.Size = New System.Drawing.Size(178, 162)
        Me.pnlPREV.TabIndex = 122
        '
        'txtPrev_CumpProgPrev
        '
        Me.txtPrev_CumpProgPrev.Location = New System.Drawing.Point(126, 10)
        Me.txtPrev_CumpProgPrev.Name = "txtPrev_CumpProgPrev"
        Me.txtPrev_CumpProgPrev.Size = New System.Drawing.Size(47, 20)
        Me.txtPrev_CumpProgPrev.TabIndex = 112
        '
        'txtPrev_PorcTasaAccidente
        '
        Me.txtPrev_PorcTasaAccidente.Location = New System.Drawing.Point(126, 41)
        Me.txtPrev_PorcTasaAccidente.Name = "txtPrev_PorcTasaAccidente"
        Me.txtPrev_PorcTasaAccidente.Size = New System.Drawing.Size(47, 20)
        Me.txtPrev_PorcTasaAccidente.TabIndex = 113
        '
        'txtPrev_Masa
        '
        Me.txtPrev_Masa.Location = New System.Drawing.Point(126, 71)
        Me.txtPrev_Masa.Name = "txtPrev_Masa"
        Me.txtPrev_Masa.Size = New System.Drawing.Size(47, 20)
        Me.txtPrev_Masa.TabIndex = 114
        '
        'txtPrev_NumAccidente
        '
        Me.txtPrev_NumAccidente.Location = New System.Drawing.Point(126, 101)
        Me.txtPrev_NumAccidente.Name = "txtPrev_NumAccidente"
        Me.txtPrev_NumAccidente.Size = New System.Drawing.Size(47, 20)
        Me.txtPrev_NumAccidente.TabIndex = 115
        '
        'txtPrev_DiasPerdidos
        '
        Me.txtPrev_DiasPerdidos.Location = New System.Drawing.Point(126, 131)
        Me.txtPrev_DiasPerdidos.Name = "txtPrev_DiasPerdidos"
        Me.txtPrev_DiasPerdidos.Size = New System.Drawing.Size(47, 20)
        Me.txtPrev_DiasPerdidos.TabIndex = 116
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.ButtonGrabar)
        Me.Panel7.Controls.Add(Me.btnActualizaTotales)
        Me.Panel7.Controls.Add(Me.btnEditar)
        Me.Panel7.Controls.Add(Me.btnEliminar)
        Me.Panel7.Location = New System.Drawing.Point(3, 329)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(215, 68)
        Me.Panel7.TabIndex = 121
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(3, 3)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(100, 22)
        Me.ButtonGrabar.TabIndex = 4
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'btnActualizaTotales
        '
        Me.btnActualizaTotales.Location = New System.Drawing.Point(109, 32)
        Me.btnActualizaTotales.Name = "btnActualizaTotales"
        Me.btnActualizaTotales.Size = New System.Drawing.Size(100, 23)
        Me.btnActualizaTotales.TabIndex = 117
        Me.btnActualizaTotales.Text = "Actualizar Totales"
        Me.btnActualizaTotales.UseVisualStyleBackColor = True
        '
        'btnEditar
        '
        Me.btnEditar.Location = New System.Drawing.Point(109, 3)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(100, 23)
        Me.btnEditar.TabIndex = 119
        Me.btnEditar.Text = "Editar"
        Me.btnEditar.UseVisualStyleBackColor = True
        '
        'btnEliminar
        '
        Me.btnEliminar.Location = New System.Drawing.Point(3, 31)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(100, 23)
        Me.btnEliminar.TabIndex = 118
        Me.btnEliminar.Text = "Eliminar"
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'cmbAnio
        '
        Me.cmbAnio.FormattingEnabled = True
        Me.cmbAnio.Items.AddRange(New Object() {"2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbAnio.Location = New System.Drawing.Point(82, 18)
        Me.cmbAnio.Name = "cmbAnio"
        Me.cmbAnio.Size = New System.Drawing.Size(97, 21)
        Me.cmbAnio.TabIndex = 109
        '
        'cmbMes
        '
        Me.cmbMes.FormattingEnabled = True
        Me.cmbMes.Items.AddRange(New Object() {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"})
        Me.cmbMes.Location = New System.Drawing.Point(82, 45)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(97, 21)
        Me.cmbMes.TabIndex = 110
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-10, 581)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1494, 45)
        Me.PictureBox1.TabIndex = 88
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1485, 45)
        Me.PictureBox2.TabIndex = 86
        Me.PictureBox2.TabStop = False
        '
        'Anio
        '
        Me.Anio.DataPropertyName = "ano"
        Me.Anio.HeaderText = "Año"
        Me.Anio.MinimumWidth = 100
        Me.Anio.Name = "Anio"
        Me.Anio.ReadOnly = True
        '
        'Mes
        '
        Me.Mes.DataPropertyName = "mes"
        Me.Mes.HeaderText = "Mes"
        Me.Mes.MinimumWidth = 100
        Me.Mes.Name = "Mes"
        Me.Mes.ReadOnly = True
        '
        'AvFisicoProy
        '
        Me.AvFisicoProy.DataPropertyName = "AvFisicoProy"
        Me.AvFisicoProy.HeaderText = "Av Fisico Proy"
        Me.AvFisicoProy.MinimumWidth = 100
        Me.AvFisicoProy.Name = "AvFisicoProy"
        Me.AvFisicoProy.ReadOnly = True
        '
        'AvFisicoProyAcum
        '
        Me.AvFisicoProyAcum.DataPropertyName = "AvFisicoProyAcum"
        Me.AvFisicoProyAcum.HeaderText = "Av Fisico Proy Acum"
        Me.AvFisicoProyAcum.MinimumWidth = 100
        Me.AvFisicoProyAcum.Name = "AvFisicoProyAcum"
        Me.AvFisicoProyAcum.ReadOnly = True
        '
        'AvFisicoReal
        '
        Me.AvFisicoReal.DataPropertyName = "AvFisicoReal"
        Me.AvFisicoReal.HeaderText = "Av Fisico Real"
        Me.AvFisicoReal.MinimumWidth = 100
        Me.AvFisicoReal.Name = "AvFisicoReal"
        Me.AvFisicoReal.ReadOnly = True
        '
        'AvFisicoRealAcum
        '
        Me.AvFisicoRealAcum.DataPropertyName = "AvFisicoRealAcum"
        Me.AvFisicoRealAcum.HeaderText = "Av Fisico Real Acum"
        Me.AvFisicoRealAcum.MinimumWidth = 100
        Me.AvFisicoRealAcum.Name = "AvFisicoRealAcum"
        Me.AvFisicoRealAcum.ReadOnly = True
        '
        'AvFinancieroProy
        '
        Me.AvFinancieroProy.DataPropertyName = "AvFinancieroProy"
        Me.AvFinancieroProy.HeaderText = "Av Financiero Proy"
        Me.AvFinancieroProy.MinimumWidth = 100
        Me.AvFinancieroProy.Name = "AvFinancieroProy"
        Me.AvFinancieroProy.ReadOnly = True
        '
        'AvFinancieroProyAcum
        '
        Me.AvFinancieroProyAcum.DataPropertyName = "AvFinancieroProyAcum"
        Me.AvFinancieroProyAcum.HeaderText = "Av Financiero Proy Acum"
        Me.AvFinancieroProyAcum.MinimumWidth = 100
        Me.AvFinancieroProyAcum.Name = "AvFinancieroProyAcum"
        Me.AvFinancieroProyAcum.ReadOnly = True
        '
        'AvFinancieroReal
        '
        Me.AvFinancieroReal.DataPropertyName = "AvFinancieroReal"
        Me.AvFinancieroReal.HeaderText = "Av Financiero Real"
        Me.AvFinancieroReal.MinimumWidth = 100
        Me.AvFinancieroReal.Name = "AvFinancieroReal"
        Me.AvFinancieroReal.ReadOnly = True
        '
        'AvFinancieroRealAcum
        '
        Me.AvFinancieroRealAcum.DataPropertyName = "AvFinancieroRealAcum"
        Me.AvFinancieroRealAcum.HeaderText = "Av Financiero Real Acum"
        Me.AvFinancieroRealAcum.MinimumWidth = 100
        Me.AvFinancieroRealAcum.Name = "AvFinancieroRealAcum"
        Me.AvFinancieroRealAcum.ReadOnly = True
        '
        'Prev_CumpProgPrev
        '
        Me.Prev_CumpProgPrev.DataPropertyName = "Prev_CumpProgPrev"
        Me.Prev_CumpProgPrev.HeaderText = "% Cumplim Prog Personaliz"
        Me.Prev_CumpProgPrev.MinimumWidth = 100
        Me.Prev_CumpProgPrev.Name = "Prev_CumpProgPrev"
        Me.Prev_CumpProgPrev.ReadOnly = True
        '
        'Prev_PorcTasaAccidente
        '
        Me.Prev_PorcTasaAccidente.DataPropertyName = "Prev_PorcTasaAccidente"
        Me.Prev_PorcTasaAccidente.HeaderText = "% Tasa Accidentalidad"
        Me.Prev_PorcTasaAccidente.MinimumWidth = 100
        Me.Prev_PorcTasaAccidente.Name = "Prev_PorcTasaAccidente"
        Me.Prev_PorcTasaAccidente.ReadOnly = True
        '
        'Prev_Masa
        '
        Me.Prev_Masa.DataPropertyName = "Prev_Masa"
        Me.Prev_Masa.HeaderText = "Masa Constructora (Cant/Pers)"
        Me.Prev_Masa.MinimumWidth = 100
        Me.Prev_Masa.Name = "Prev_Masa"
        Me.Prev_Masa.ReadOnly = True
        '
        'Prev_NumAccidente
        '
        Me.Prev_NumAccidente.DataPropertyName = "Prev_NumAccidente"
        Me.Prev_NumAccidente.HeaderText = "Accidentes este mes?"
        Me.Prev_NumAccidente.MinimumWidth = 100
        Me.Prev_NumAccidente.Name = "Prev_NumAccidente"
        Me.Prev_NumAccidente.ReadOnly = True
        '
        'Prev_NumAccidenteAcum
        '
        Me.Prev_NumAccidenteAcum.DataPropertyName = "Prev_NumAccidenteAcum"
        Me.Prev_NumAccidenteAcum.HeaderText = "Accidentes acumulados"
        Me.Prev_NumAccidenteAcum.MinimumWidth = 100
        Me.Prev_NumAccidenteAcum.Name = "Prev_NumAccidenteAcum"
        Me.Prev_NumAccidenteAcum.ReadOnly = True
        '
        'Prev_DiasPerdidos
        '
        Me.Prev_DiasPerdidos.DataPropertyName = "Prev_DiasPerdidos"
        Me.Prev_DiasPerdidos.HeaderText = "Días perdidos este mes"
        Me.Prev_DiasPerdidos.MinimumWidth = 100
        Me.Prev_DiasPerdidos.Name = "Prev_DiasPerdidos"
        Me.Prev_DiasPerdidos.ReadOnly = True
        '
        'Prev_DiasPerdidosAcum
        '
        Me.Prev_DiasPerdidosAcum.DataPropertyName = "Prev_DiasPerdidosAcum"
        Me.Prev_DiasPerdidosAcum.HeaderText = "Días perdidos acumulados"
        Me.Prev_DiasPerdidosAcum.MinimumWidth = 100
        Me.Prev_DiasPerdidosAcum.Name = "Prev_DiasPerdidosAcum"
        Me.Prev_DiasPerdidosAcum.ReadOnly = True
        '
        'ID
        '
        Me.ID.DataPropertyName = "id"
        Me.ID.HeaderText = "Id"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'FormBObraFechas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 621)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbxObras)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.DGVGlosa)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormBObraFechas"
        CType(Me.DGVGlosa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.pnlAvFisicoProy.ResumeLayout(False)
        Me.pnlAvFisicoProy.PerformLayout()
        Me.pnlAvFisicoReal.ResumeLayout(False)
        Me.pnlAvFisicoReal.PerformLayout()
        Me.pnlAvFinancieroProy.ResumeLayout(False)
        Me.pnlAvFinancieroProy.PerformLayout()
        Me.pnlAvFinancieroReal.ResumeLayout(False)
        Me.pnlAvFinancieroReal.PerformLayout()
        Me.pnlPREV.ResumeLayout(False)
        Me.pnlPREV.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitulo As System.Windows.Forms.Label
    Friend WithEvents DGVGlosa As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents lbxObras As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblAvFisicoProy As System.Windows.Forms.Label
    Friend WithEvents lblAvFisicoReal As System.Windows.Forms.Label
    Friend WithEvents lblPrev_PorcTasaAccidente As System.Windows.Forms.Label
    Friend WithEvents lblPrev_CumpProgPrev As System.Windows.Forms.Label
    Friend WithEvents lblPrev_NumAccidente As System.Windows.Forms.Label
    Friend WithEvents lblAvFinancieroReal As System.Windows.Forms.Label
    Friend WithEvents lblPrev_DiasPerdidos As System.Windows.Forms.Label
    Friend WithEvents lblPrev_Masa As System.Windows.Forms.Label
    Friend WithEvents lblAvFinancieroProy As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtPrev_DiasPerdidos As System.Windows.Forms.TextBox
    Friend WithEvents txtPrev_NumAccidente As System.Windows.Forms.TextBox
    Friend WithEvents txtPrev_Masa As System.Windows.Forms.TextBox
    Friend WithEvents txtPrev_PorcTasaAccidente As System.Windows.Forms.TextBox
    Friend WithEvents txtPrev_CumpProgPrev As System.Windows.Forms.TextBox
    Friend WithEvents txtAvFinancieroReal As System.Windows.Forms.TextBox
    Friend WithEvents txtAvFinancieroProy As System.Windows.Forms.TextBox
    Friend WithEvents txtAvFisicoReal As System.Windows.Forms.TextBox
    Friend WithEvents txtAvFisicoProy As System.Windows.Forms.TextBox
    Friend WithEvents cmbAnio As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMes As System.Windows.Forms.ComboBox
    Friend WithEvents btnActualizaTotales As System.Windows.Forms.Button
    Friend WithEvents btnEditar As System.Windows.Forms.Button
    Friend WithEvents btnEliminar As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlAvFisicoProy As System.Windows.Forms.Panel
    Friend WithEvents pnlAvFisicoReal As System.Windows.Forms.Panel
    Friend WithEvents pnlAvFinancieroProy As System.Windows.Forms.Panel
    Friend WithEvents pnlAvFinancieroReal As System.Windows.Forms.Panel
    Friend WithEvents pnlPREV As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Anio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvFisicoProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvFisicoProyAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvFisicoReal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvFisicoRealAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvFinancieroProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvFinancieroProyAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvFinancieroReal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvFinancieroRealAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prev_CumpProgPrev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prev_PorcTasaAccidente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prev_Masa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prev_NumAccidente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prev_NumAccidenteAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prev_DiasPerdidos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prev_DiasPerdidosAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
