<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBRecursosBodega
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
        Me.ButtonAyudaClase = New System.Windows.Forms.Button
        Me.TxtClase = New System.Windows.Forms.TextBox
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.TxtNombreClase = New System.Windows.Forms.TextBox
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bodega = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Origen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtTipoBod = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtRecibe = New System.Windows.Forms.TextBox
        Me.LabelObraOrigen = New System.Windows.Forms.Label
        Me.TxtObraDestino = New System.Windows.Forms.TextBox
        Me.TxtIdRecibe = New System.Windows.Forms.TextBox
        Me.ButtonAyudaObraDestino = New System.Windows.Forms.Button
        Me.PanelGrabar = New System.Windows.Forms.Panel
        Me.ButtonAyudaBodega = New System.Windows.Forms.Button
        Me.TxtBodega1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LabelMoneda = New System.Windows.Forms.Label
        Me.TxtTotal1 = New System.Windows.Forms.TextBox
        Me.TxtPrecio1 = New System.Windows.Forms.TextBox
        Me.TxtIdBCabeza1 = New System.Windows.Forms.TextBox
        Me.TxtComentario1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtCantidad1 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtUnidad1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtIdBDetPagado1 = New System.Windows.Forms.TextBox
        Me.TxtNombre1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtIdRec1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGrabar.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonAyudaClase
        '
        Me.ButtonAyudaClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(193, 190)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 1
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(205, 459)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(92, 20)
        Me.TxtClase.TabIndex = 2
        Me.TxtClase.Visible = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(927, 48)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 8
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 502)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1110, 32)
        Me.PictureBox4.TabIndex = 78
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(783, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 23)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Recursos Busqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1127, 45)
        Me.PictureBox2.TabIndex = 75
        Me.PictureBox2.TabStop = False
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(77, 368)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 6
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(92, 459)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(92, 20)
        Me.TxtNombreClase.TabIndex = 3
        Me.TxtNombreClase.Visible = False
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(94, 216)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(116, 20)
        Me.TxtIdRec.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Codigo"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(95, 187)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(92, 20)
        Me.TxtNombre.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(3, 168)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(214, 285)
        Me.PictureBox1.TabIndex = 68
        Me.PictureBox1.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDetalle, Me.IdRec, Me.Nombre, Me.Unidad, Me.Saldo, Me.Precio, Me.Total, Me.NombreClase, Me.Bodega, Me.Origen})
        Me.DGVBuscar.Location = New System.Drawing.Point(223, 169)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(873, 285)
        Me.DGVBuscar.TabIndex = 7
        '
        'IdDetalle
        '
        Me.IdDetalle.DataPropertyName = "IdDetalle"
        Me.IdDetalle.HeaderText = "IdDetalle"
        Me.IdDetalle.Name = "IdDetalle"
        Me.IdDetalle.ReadOnly = True
        Me.IdDetalle.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 70
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 250
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle1
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Width = 80
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N0"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle2
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 80
        '
        'Total
        '
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.Total.DefaultCellStyle = DataGridViewCellStyle3
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Width = 80
        '
        'NombreClase
        '
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.HeaderText = "Nombre Clase"
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        Me.NombreClase.Visible = False
        Me.NombreClase.Width = 150
        '
        'Bodega
        '
        Me.Bodega.DataPropertyName = "Bodega"
        Me.Bodega.HeaderText = "Bodega"
        Me.Bodega.Name = "Bodega"
        Me.Bodega.ReadOnly = True
        '
        'Origen
        '
        Me.Origen.DataPropertyName = "Origen"
        Me.Origen.HeaderText = "Origen"
        Me.Origen.Name = "Origen"
        Me.Origen.ReadOnly = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1127, 31)
        Me.PictureBox3.TabIndex = 77
        Me.PictureBox3.TabStop = False
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(12, 275)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 70
        Me.LabelObra.Text = "Obra"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(94, 272)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(116, 20)
        Me.TxtObra.TabIndex = 58
        Me.TxtObra.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 301)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Tipo Doct."
        '
        'TxtTipoBod
        '
        Me.TxtTipoBod.Location = New System.Drawing.Point(94, 298)
        Me.TxtTipoBod.Name = "TxtTipoBod"
        Me.TxtTipoBod.ReadOnly = True
        Me.TxtTipoBod.Size = New System.Drawing.Size(116, 20)
        Me.TxtTipoBod.TabIndex = 58
        Me.TxtTipoBod.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 245)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 70
        Me.Label8.Text = "Recibe"
        '
        'TxtRecibe
        '
        Me.TxtRecibe.Location = New System.Drawing.Point(94, 242)
        Me.TxtRecibe.Name = "TxtRecibe"
        Me.TxtRecibe.ReadOnly = True
        Me.TxtRecibe.Size = New System.Drawing.Size(116, 20)
        Me.TxtRecibe.TabIndex = 58
        Me.TxtRecibe.TabStop = False
        '
        'LabelObraOrigen
        '
        Me.LabelObraOrigen.AutoSize = True
        Me.LabelObraOrigen.Location = New System.Drawing.Point(12, 327)
        Me.LabelObraOrigen.Name = "LabelObraOrigen"
        Me.LabelObraOrigen.Size = New System.Drawing.Size(38, 26)
        Me.LabelObraOrigen.TabIndex = 70
        Me.LabelObraOrigen.Text = "Obra " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Origen"
        '
        'TxtObraDestino
        '
        Me.TxtObraDestino.Location = New System.Drawing.Point(94, 324)
        Me.TxtObraDestino.Name = "TxtObraDestino"
        Me.TxtObraDestino.ReadOnly = True
        Me.TxtObraDestino.Size = New System.Drawing.Size(92, 20)
        Me.TxtObraDestino.TabIndex = 58
        Me.TxtObraDestino.TabStop = False
        '
        'TxtIdRecibe
        '
        Me.TxtIdRecibe.Location = New System.Drawing.Point(58, 202)
        Me.TxtIdRecibe.Name = "TxtIdRecibe"
        Me.TxtIdRecibe.ReadOnly = True
        Me.TxtIdRecibe.Size = New System.Drawing.Size(31, 20)
        Me.TxtIdRecibe.TabIndex = 82
        Me.TxtIdRecibe.TabStop = False
        Me.TxtIdRecibe.Visible = False
        '
        'ButtonAyudaObraDestino
        '
        Me.ButtonAyudaObraDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObraDestino.Location = New System.Drawing.Point(192, 325)
        Me.ButtonAyudaObraDestino.Name = "ButtonAyudaObraDestino"
        Me.ButtonAyudaObraDestino.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObraDestino.TabIndex = 5
        Me.ButtonAyudaObraDestino.Text = "?"
        Me.ButtonAyudaObraDestino.UseVisualStyleBackColor = True
        Me.ButtonAyudaObraDestino.Visible = False
        '
        'PanelGrabar
        '
        Me.PanelGrabar.Controls.Add(Me.ButtonAyudaBodega)
        Me.PanelGrabar.Controls.Add(Me.TxtBodega1)
        Me.PanelGrabar.Controls.Add(Me.Label12)
        Me.PanelGrabar.Controls.Add(Me.Label16)
        Me.PanelGrabar.Controls.Add(Me.LabelMoneda)
        Me.PanelGrabar.Controls.Add(Me.TxtTotal1)
        Me.PanelGrabar.Controls.Add(Me.TxtPrecio1)
        Me.PanelGrabar.Controls.Add(Me.TxtIdBCabeza1)
        Me.PanelGrabar.Controls.Add(Me.TxtComentario1)
        Me.PanelGrabar.Controls.Add(Me.Label13)
        Me.PanelGrabar.Controls.Add(Me.TxtCantidad1)
        Me.PanelGrabar.Controls.Add(Me.Label14)
        Me.PanelGrabar.Controls.Add(Me.TxtUnidad1)
        Me.PanelGrabar.Controls.Add(Me.Label10)
        Me.PanelGrabar.Controls.Add(Me.TxtIdBDetPagado1)
        Me.PanelGrabar.Controls.Add(Me.TxtNombre1)
        Me.PanelGrabar.Controls.Add(Me.Label11)
        Me.PanelGrabar.Controls.Add(Me.TxtIdRec1)
        Me.PanelGrabar.Controls.Add(Me.Label17)
        Me.PanelGrabar.Controls.Add(Me.ButtonGrabar)
        Me.PanelGrabar.Location = New System.Drawing.Point(0, 77)
        Me.PanelGrabar.Name = "PanelGrabar"
        Me.PanelGrabar.Size = New System.Drawing.Size(1127, 91)
        Me.PanelGrabar.TabIndex = 275
        '
        'ButtonAyudaBodega
        '
        Me.ButtonAyudaBodega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBodega.Location = New System.Drawing.Point(851, 36)
        Me.ButtonAyudaBodega.Name = "ButtonAyudaBodega"
        Me.ButtonAyudaBodega.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaBodega.TabIndex = 11
        Me.ButtonAyudaBodega.Text = "?"
        Me.ButtonAyudaBodega.UseVisualStyleBackColor = True
        '
        'TxtBodega1
        '
        Me.TxtBodega1.Location = New System.Drawing.Point(752, 32)
        Me.TxtBodega1.MaxLength = 100
        Me.TxtBodega1.Name = "TxtBodega1"
        Me.TxtBodega1.ReadOnly = True
        Me.TxtBodega1.Size = New System.Drawing.Size(93, 20)
        Me.TxtBodega1.TabIndex = 292
        Me.TxtBodega1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(696, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 291
        Me.Label12.Text = "Bodega"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(696, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 257
        Me.Label16.Text = "SubTotal"
        '
        'LabelMoneda
        '
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(491, 62)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(37, 13)
        Me.LabelMoneda.TabIndex = 256
        Me.LabelMoneda.Text = "Precio"
        '
        'TxtTotal1
        '
        Me.TxtTotal1.Location = New System.Drawing.Point(752, 59)
        Me.TxtTotal1.MaxLength = 15
        Me.TxtTotal1.Multiline = True
        Me.TxtTotal1.Name = "TxtTotal1"
        Me.TxtTotal1.ReadOnly = True
        Me.TxtTotal1.Size = New System.Drawing.Size(117, 20)
        Me.TxtTotal1.TabIndex = 238
        Me.TxtTotal1.TabStop = False
        Me.TxtTotal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecio1
        '
        Me.TxtPrecio1.Location = New System.Drawing.Point(546, 59)
        Me.TxtPrecio1.MaxLength = 15
        Me.TxtPrecio1.Name = "TxtPrecio1"
        Me.TxtPrecio1.ReadOnly = True
        Me.TxtPrecio1.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio1.TabIndex = 234
        Me.TxtPrecio1.TabStop = False
        Me.TxtPrecio1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdBCabeza1
        '
        Me.TxtIdBCabeza1.Location = New System.Drawing.Point(30, 59)
        Me.TxtIdBCabeza1.Name = "TxtIdBCabeza1"
        Me.TxtIdBCabeza1.ReadOnly = True
        Me.TxtIdBCabeza1.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdBCabeza1.TabIndex = 233
        Me.TxtIdBCabeza1.TabStop = False
        Me.TxtIdBCabeza1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdBCabeza1.Visible = False
        '
        'TxtComentario1
        '
        Me.TxtComentario1.Location = New System.Drawing.Point(146, 34)
        Me.TxtComentario1.MaxLength = 60
        Me.TxtComentario1.Name = "TxtComentario1"
        Me.TxtComentario1.Size = New System.Drawing.Size(320, 20)
        Me.TxtComentario1.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(57, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 225
        Me.Label13.Text = "Comentario"
        '
        'TxtCantidad1
        '
        Me.TxtCantidad1.Location = New System.Drawing.Point(546, 32)
        Me.TxtCantidad1.MaxLength = 15
        Me.TxtCantidad1.Name = "TxtCantidad1"
        Me.TxtCantidad1.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad1.TabIndex = 9
        Me.TxtCantidad1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(491, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "Cantidad"
        '
        'TxtUnidad1
        '
        Me.TxtUnidad1.Location = New System.Drawing.Point(752, 7)
        Me.TxtUnidad1.MaxLength = 10
        Me.TxtUnidad1.Name = "TxtUnidad1"
        Me.TxtUnidad1.ReadOnly = True
        Me.TxtUnidad1.Size = New System.Drawing.Size(117, 20)
        Me.TxtUnidad1.TabIndex = 218
        Me.TxtUnidad1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(696, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 219
        Me.Label10.Text = "Unidad"
        '
        'TxtIdBDetPagado1
        '
        Me.TxtIdBDetPagado1.Location = New System.Drawing.Point(152, 7)
        Me.TxtIdBDetPagado1.Name = "TxtIdBDetPagado1"
        Me.TxtIdBDetPagado1.ReadOnly = True
        Me.TxtIdBDetPagado1.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdBDetPagado1.TabIndex = 217
        Me.TxtIdBDetPagado1.TabStop = False
        Me.TxtIdBDetPagado1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdBDetPagado1.Visible = False
        '
        'TxtNombre1
        '
        Me.TxtNombre1.Location = New System.Drawing.Point(303, 7)
        Me.TxtNombre1.MaxLength = 30
        Me.TxtNombre1.Name = "TxtNombre1"
        Me.TxtNombre1.ReadOnly = True
        Me.TxtNombre1.Size = New System.Drawing.Size(349, 20)
        Me.TxtNombre1.TabIndex = 214
        Me.TxtNombre1.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(253, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 216
        Me.Label11.Text = "Nombre"
        '
        'TxtIdRec1
        '
        Me.TxtIdRec1.Location = New System.Drawing.Point(146, 8)
        Me.TxtIdRec1.MaxLength = 20
        Me.TxtIdRec1.Name = "TxtIdRec1"
        Me.TxtIdRec1.ReadOnly = True
        Me.TxtIdRec1.Size = New System.Drawing.Size(83, 20)
        Me.TxtIdRec1.TabIndex = 213
        Me.TxtIdRec1.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(57, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 13)
        Me.Label17.TabIndex = 215
        Me.Label17.Text = "Codigo Recurso"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(915, 26)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 12
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(990, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 13
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormBRecursosBodega
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1101, 530)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PanelGrabar)
        Me.Controls.Add(Me.ButtonAyudaObraDestino)
        Me.Controls.Add(Me.ButtonAyudaClase)
        Me.Controls.Add(Me.TxtClase)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.TxtNombreClase)
        Me.Controls.Add(Me.TxtObraDestino)
        Me.Controls.Add(Me.LabelObraOrigen)
        Me.Controls.Add(Me.TxtTipoBod)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.TxtRecibe)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtIdRecibe)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBRecursosBodega"
        Me.Text = "Recursos"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGrabar.ResumeLayout(False)
        Me.PanelGrabar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyudaClase As System.Windows.Forms.Button
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtNombreClase As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtTipoBod As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtRecibe As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraOrigen As System.Windows.Forms.Label
    Friend WithEvents TxtObraDestino As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRecibe As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObraDestino As System.Windows.Forms.Button
    Friend WithEvents PanelGrabar As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LabelMoneda As System.Windows.Forms.Label
    Friend WithEvents TxtTotal1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecio1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdBCabeza1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtComentario1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtIdBDetPagado1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaBodega As System.Windows.Forms.Button
    Friend WithEvents TxtBodega1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents IdDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bodega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origen As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
