<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIProyectoMeta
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVIProyectoMeta))
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.DGVGlosa = New System.Windows.Forms.DataGridView()
        Me.Anio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VentaCantProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VentaCantProyAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VentaMontoProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VentaMontoProyAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VentaCantReal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VentaCantRealAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VentaMontoReal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VentaMontoRealAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblVentaMontoProy = New System.Windows.Forms.Label()
        Me.txtVentaMontoProy = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblVentaCantReal = New System.Windows.Forms.Label()
        Me.txtVentaCantReal = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblVentaMontoReal = New System.Windows.Forms.Label()
        Me.txtVentaMontoReal = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LblPUnitario = New System.Windows.Forms.Label()
        Me.txtPUnitario = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblVentaCantProy = New System.Windows.Forms.Label()
        Me.txtVentaCantProy = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTotales = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnActualizaTotales = New System.Windows.Forms.Button()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.cmbAnio = New System.Windows.Forms.ComboBox()
        Me.cmbMes = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LbxObras = New System.Windows.Forms.ListBox()
        CType(Me.DGVGlosa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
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
        Me.DGVGlosa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVGlosa.BackgroundColor = System.Drawing.Color.White
        Me.DGVGlosa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGlosa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGlosa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Anio, Me.Mes, Me.ID, Me.VentaCantProy, Me.VentaCantProyAcum, Me.PUnitario, Me.VentaMontoProy, Me.VentaMontoProyAcum, Me.VentaCantReal, Me.VentaCantRealAcum, Me.VentaMontoReal, Me.VentaMontoRealAcum})
        Me.DGVGlosa.Location = New System.Drawing.Point(430, 51)
        Me.DGVGlosa.MultiSelect = False
        Me.DGVGlosa.Name = "DGVGlosa"
        Me.DGVGlosa.ReadOnly = True
        Me.DGVGlosa.RowHeadersWidth = 5
        Me.DGVGlosa.Size = New System.Drawing.Size(598, 394)
        Me.DGVGlosa.TabIndex = 0
        '
        'Anio
        '
        Me.Anio.DataPropertyName = "ano"
        Me.Anio.HeaderText = "Año"
        Me.Anio.MinimumWidth = 65
        Me.Anio.Name = "Anio"
        Me.Anio.ReadOnly = True
        Me.Anio.Width = 65
        '
        'Mes
        '
        Me.Mes.DataPropertyName = "mes"
        Me.Mes.HeaderText = "Mes"
        Me.Mes.MinimumWidth = 65
        Me.Mes.Name = "Mes"
        Me.Mes.ReadOnly = True
        Me.Mes.Width = 65
        '
        'ID
        '
        Me.ID.DataPropertyName = "id"
        Me.ID.HeaderText = "Id"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'VentaCantProy
        '
        Me.VentaCantProy.DataPropertyName = "VentaCantProy"
        Me.VentaCantProy.HeaderText = "Venta Cant. Proy"
        Me.VentaCantProy.Name = "VentaCantProy"
        Me.VentaCantProy.ReadOnly = True
        '
        'VentaCantProyAcum
        '
        Me.VentaCantProyAcum.DataPropertyName = "VentaCantProyAcum"
        Me.VentaCantProyAcum.HeaderText = "Venta Cant. Proy. Acum"
        Me.VentaCantProyAcum.Name = "VentaCantProyAcum"
        Me.VentaCantProyAcum.ReadOnly = True
        Me.VentaCantProyAcum.Visible = False
        '
        'PUnitario
        '
        Me.PUnitario.DataPropertyName = "PrecioUnitarioProm"
        DataGridViewCellStyle1.Format = "N2"
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle1
        Me.PUnitario.HeaderText = "PUnitario"
        Me.PUnitario.Name = "PUnitario"
        Me.PUnitario.ReadOnly = True
        '
        'VentaMontoProy
        '
        Me.VentaMontoProy.DataPropertyName = "VentaMontoProy"
        DataGridViewCellStyle2.Format = "N2"
        Me.VentaMontoProy.DefaultCellStyle = DataGridViewCellStyle2
        Me.VentaMontoProy.HeaderText = "Venta Monto Proy."
        Me.VentaMontoProy.Name = "VentaMontoProy"
        Me.VentaMontoProy.ReadOnly = True
        '
        'VentaMontoProyAcum
        '
        Me.VentaMontoProyAcum.DataPropertyName = "VentaMontoProyAcum"
        DataGridViewCellStyle3.Format = "N2"
        Me.VentaMontoProyAcum.DefaultCellStyle = DataGridViewCellStyle3
        Me.VentaMontoProyAcum.HeaderText = "Venta Monto. Proy. Acum"
        Me.VentaMontoProyAcum.Name = "VentaMontoProyAcum"
        Me.VentaMontoProyAcum.ReadOnly = True
        '
        'VentaCantReal
        '
        Me.VentaCantReal.DataPropertyName = "VentaCantReal"
        Me.VentaCantReal.HeaderText = "Venta Cant. Real"
        Me.VentaCantReal.Name = "VentaCantReal"
        Me.VentaCantReal.ReadOnly = True
        '
        'VentaCantRealAcum
        '
        Me.VentaCantRealAcum.DataPropertyName = "VentaCantRealAcum"
        Me.VentaCantRealAcum.HeaderText = "Venta Cant. Real. Acum"
        Me.VentaCantRealAcum.Name = "VentaCantRealAcum"
        Me.VentaCantRealAcum.ReadOnly = True
        Me.VentaCantRealAcum.Visible = False
        '
        'VentaMontoReal
        '
        Me.VentaMontoReal.DataPropertyName = "VentaMontoReal"
        DataGridViewCellStyle4.Format = "N2"
        Me.VentaMontoReal.DefaultCellStyle = DataGridViewCellStyle4
        Me.VentaMontoReal.HeaderText = "Venta Monto Real"
        Me.VentaMontoReal.Name = "VentaMontoReal"
        Me.VentaMontoReal.ReadOnly = True
        '
        'VentaMontoRealAcum
        '
        Me.VentaMontoRealAcum.DataPropertyName = "VentaMontoRealAcum"
        DataGridViewCellStyle5.Format = "N2"
        Me.VentaMontoRealAcum.DefaultCellStyle = DataGridViewCellStyle5
        Me.VentaMontoRealAcum.HeaderText = "Venta Monto Real. Acum"
        Me.VentaMontoRealAcum.Name = "VentaMontoRealAcum"
        Me.VentaMontoRealAcum.ReadOnly = True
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Año"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "Mes"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Controls.Add(Me.cmbAnio)
        Me.Panel1.Controls.Add(Me.cmbMes)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(180, 51)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(245, 394)
        Me.Panel1.TabIndex = 108
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel5)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel7)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel8)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel6)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 72)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(227, 317)
        Me.FlowLayoutPanel1.TabIndex = 126
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblVentaMontoProy)
        Me.Panel4.Controls.Add(Me.txtVentaMontoProy)
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(184, 34)
        Me.Panel4.TabIndex = 132
        '
        'lblVentaMontoProy
        '
        Me.lblVentaMontoProy.AutoSize = True
        Me.lblVentaMontoProy.Location = New System.Drawing.Point(3, 10)
        Me.lblVentaMontoProy.Name = "lblVentaMontoProy"
        Me.lblVentaMontoProy.Size = New System.Drawing.Size(92, 13)
        Me.lblVentaMontoProy.TabIndex = 122
        Me.lblVentaMontoProy.Text = "Venta Monto Proy"
        '
        'txtVentaMontoProy
        '
        Me.txtVentaMontoProy.Location = New System.Drawing.Point(123, 7)
        Me.txtVentaMontoProy.Name = "txtVentaMontoProy"
        Me.txtVentaMontoProy.Size = New System.Drawing.Size(47, 20)
        Me.txtVentaMontoProy.TabIndex = 123
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblVentaCantReal)
        Me.Panel3.Controls.Add(Me.txtVentaCantReal)
        Me.Panel3.Location = New System.Drawing.Point(3, 43)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(184, 34)
        Me.Panel3.TabIndex = 128
        '
        'lblVentaCantReal
        '
        Me.lblVentaCantReal.AutoSize = True
        Me.lblVentaCantReal.Location = New System.Drawing.Point(3, 9)
        Me.lblVentaCantReal.Name = "lblVentaCantReal"
        Me.lblVentaCantReal.Size = New System.Drawing.Size(85, 13)
        Me.lblVentaCantReal.TabIndex = 120
        Me.lblVentaCantReal.Text = "Venta Cant Real"
        '
        'txtVentaCantReal
        '
        Me.txtVentaCantReal.Location = New System.Drawing.Point(123, 6)
        Me.txtVentaCantReal.Name = "txtVentaCantReal"
        Me.txtVentaCantReal.Size = New System.Drawing.Size(47, 20)
        Me.txtVentaCantReal.TabIndex = 121
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblVentaMontoReal)
        Me.Panel5.Controls.Add(Me.txtVentaMontoReal)
        Me.Panel5.Location = New System.Drawing.Point(3, 83)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(184, 34)
        Me.Panel5.TabIndex = 133
        '
        'lblVentaMontoReal
        '
        Me.lblVentaMontoReal.AutoSize = True
        Me.lblVentaMontoReal.Location = New System.Drawing.Point(3, 11)
        Me.lblVentaMontoReal.Name = "lblVentaMontoReal"
        Me.lblVentaMontoReal.Size = New System.Drawing.Size(93, 13)
        Me.lblVentaMontoReal.TabIndex = 124
        Me.lblVentaMontoReal.Text = "Venta Monto Real"
        '
        'txtVentaMontoReal
        '
        Me.txtVentaMontoReal.Location = New System.Drawing.Point(123, 8)
        Me.txtVentaMontoReal.Name = "txtVentaMontoReal"
        Me.txtVentaMontoReal.Size = New System.Drawing.Size(47, 20)
        Me.txtVentaMontoReal.TabIndex = 125
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.LblPUnitario)
        Me.Panel7.Controls.Add(Me.txtPUnitario)
        Me.Panel7.Location = New System.Drawing.Point(3, 123)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(214, 34)
        Me.Panel7.TabIndex = 131
        '
        'LblPUnitario
        '
        Me.LblPUnitario.AutoSize = True
        Me.LblPUnitario.Location = New System.Drawing.Point(3, 9)
        Me.LblPUnitario.Name = "LblPUnitario"
        Me.LblPUnitario.Size = New System.Drawing.Size(76, 13)
        Me.LblPUnitario.TabIndex = 120
        Me.LblPUnitario.Text = "Precio Unitario"
        '
        'txtPUnitario
        '
        Me.txtPUnitario.Location = New System.Drawing.Point(123, 6)
        Me.txtPUnitario.Name = "txtPUnitario"
        Me.txtPUnitario.Size = New System.Drawing.Size(88, 20)
        Me.txtPUnitario.TabIndex = 121
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblVentaCantProy)
        Me.Panel2.Controls.Add(Me.txtVentaCantProy)
        Me.Panel2.Location = New System.Drawing.Point(3, 163)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(214, 34)
        Me.Panel2.TabIndex = 127
        '
        'lblVentaCantProy
        '
        Me.lblVentaCantProy.AutoSize = True
        Me.lblVentaCantProy.Location = New System.Drawing.Point(3, 12)
        Me.lblVentaCantProy.Name = "lblVentaCantProy"
        Me.lblVentaCantProy.Size = New System.Drawing.Size(84, 13)
        Me.lblVentaCantProy.TabIndex = 118
        Me.lblVentaCantProy.Text = "Venta Cant Proy"
        '
        'txtVentaCantProy
        '
        Me.txtVentaCantProy.Location = New System.Drawing.Point(123, 9)
        Me.txtVentaCantProy.Name = "txtVentaCantProy"
        Me.txtVentaCantProy.Size = New System.Drawing.Size(47, 20)
        Me.txtVentaCantProy.TabIndex = 119
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.TxtTotales)
        Me.Panel8.Location = New System.Drawing.Point(3, 203)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(214, 34)
        Me.Panel8.TabIndex = 134
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "Totales"
        '
        'TxtTotales
        '
        Me.TxtTotales.Location = New System.Drawing.Point(123, 7)
        Me.TxtTotales.Name = "TxtTotales"
        Me.TxtTotales.Size = New System.Drawing.Size(86, 20)
        Me.TxtTotales.TabIndex = 123
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btnEditar)
        Me.Panel6.Controls.Add(Me.btnActualizaTotales)
        Me.Panel6.Controls.Add(Me.btnEliminar)
        Me.Panel6.Controls.Add(Me.ButtonGrabar)
        Me.Panel6.Location = New System.Drawing.Point(3, 243)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(214, 64)
        Me.Panel6.TabIndex = 127
        '
        'btnEditar
        '
        Me.btnEditar.Location = New System.Drawing.Point(109, 3)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(100, 23)
        Me.btnEditar.TabIndex = 123
        Me.btnEditar.Text = "Editar"
        Me.btnEditar.UseVisualStyleBackColor = True
        '
        'btnActualizaTotales
        '
        Me.btnActualizaTotales.Location = New System.Drawing.Point(109, 31)
        Me.btnActualizaTotales.Name = "btnActualizaTotales"
        Me.btnActualizaTotales.Size = New System.Drawing.Size(100, 23)
        Me.btnActualizaTotales.TabIndex = 117
        Me.btnActualizaTotales.Text = "Actualizar Totales"
        Me.btnActualizaTotales.UseVisualStyleBackColor = True
        Me.btnActualizaTotales.Visible = False
        '
        'btnEliminar
        '
        Me.btnEliminar.Location = New System.Drawing.Point(3, 31)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(100, 23)
        Me.btnEliminar.TabIndex = 122
        Me.btnEliminar.Text = "Eliminar"
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(3, 4)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(100, 22)
        Me.ButtonGrabar.TabIndex = 4
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'cmbAnio
        '
        Me.cmbAnio.FormattingEnabled = True
        Me.cmbAnio.Items.AddRange(New Object() {"2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbAnio.Location = New System.Drawing.Point(79, 8)
        Me.cmbAnio.Name = "cmbAnio"
        Me.cmbAnio.Size = New System.Drawing.Size(97, 21)
        Me.cmbAnio.TabIndex = 109
        '
        'cmbMes
        '
        Me.cmbMes.FormattingEnabled = True
        Me.cmbMes.Items.AddRange(New Object() {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"})
        Me.cmbMes.Location = New System.Drawing.Point(79, 35)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(97, 21)
        Me.cmbMes.TabIndex = 110
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-41, 451)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1070, 45)
        Me.PictureBox1.TabIndex = 88
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1030, 45)
        Me.PictureBox2.TabIndex = 86
        Me.PictureBox2.TabStop = False
        '
        'LbxObras
        '
        Me.LbxObras.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbxObras.FormattingEnabled = True
        Me.LbxObras.Location = New System.Drawing.Point(12, 51)
        Me.LbxObras.Name = "LbxObras"
        Me.LbxObras.Size = New System.Drawing.Size(162, 394)
        Me.LbxObras.TabIndex = 109
        '
        'FormVIProyectoMeta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 493)
        Me.Controls.Add(Me.LbxObras)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.DGVGlosa)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormVIProyectoMeta"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVGlosa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbAnio As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMes As System.Windows.Forms.ComboBox
    Friend WithEvents btnActualizaTotales As System.Windows.Forms.Button
    Friend WithEvents txtVentaCantReal As System.Windows.Forms.TextBox
    Friend WithEvents lblVentaCantReal As System.Windows.Forms.Label
    Friend WithEvents txtVentaCantProy As System.Windows.Forms.TextBox
    Friend WithEvents lblVentaCantProy As System.Windows.Forms.Label
    Friend WithEvents LbxObras As System.Windows.Forms.ListBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnEditar As System.Windows.Forms.Button
    Friend WithEvents btnEliminar As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents LblPUnitario As System.Windows.Forms.Label
    Friend WithEvents txtPUnitario As System.Windows.Forms.TextBox
    Friend WithEvents Anio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VentaCantProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VentaCantProyAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VentaMontoProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VentaMontoProyAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VentaCantReal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VentaCantRealAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VentaMontoReal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VentaMontoRealAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTotales As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblVentaMontoReal As System.Windows.Forms.Label
    Friend WithEvents txtVentaMontoReal As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblVentaMontoProy As System.Windows.Forms.Label
    Friend WithEvents txtVentaMontoProy As System.Windows.Forms.TextBox
End Class
