<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBUbicacionesMult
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ListBoxUbic = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtGrupoUbic = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelGrabar = New System.Windows.Forms.Panel
        Me.TxtCantSaldo = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtCantEntregado = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtCantPpto = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.TxtUbicacion = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtNumero = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtTipo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtId = New System.Windows.Forms.TextBox
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.TxtIdAnalisis = New System.Windows.Forms.TextBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantConsumo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecioConsumo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalConsumo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Selec = New System.Windows.Forms.DataGridViewCheckBoxColumn
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGrabar.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(918, 49)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 2
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 439)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1143, 32)
        Me.PictureBox4.TabIndex = 75
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(749, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 23)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Ubicaciones Seleccion"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1143, 45)
        Me.PictureBox2.TabIndex = 72
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(8, 169)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(101, 271)
        Me.PictureBox1.TabIndex = 65
        Me.PictureBox1.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GrupoUbic, Me.Column1, Me.Ubicacion, Me.Cantidad, Me.PUnitario, Me.precio, Me.SubTotal, Me.CantConsumo, Me.PrecioConsumo, Me.TotalConsumo, Me.CantSaldo, Me.TotalSaldo, Me.Selec})
        Me.DGVBuscar.Location = New System.Drawing.Point(115, 195)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(911, 245)
        Me.DGVBuscar.TabIndex = 1
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1143, 31)
        Me.PictureBox3.TabIndex = 74
        Me.PictureBox3.TabStop = False
        '
        'ListBoxUbic
        '
        Me.ListBoxUbic.FormattingEnabled = True
        Me.ListBoxUbic.Location = New System.Drawing.Point(14, 234)
        Me.ListBoxUbic.Name = "ListBoxUbic"
        Me.ListBoxUbic.Size = New System.Drawing.Size(88, 199)
        Me.ListBoxUbic.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Grupo"
        '
        'TxtGrupoUbic
        '
        Me.TxtGrupoUbic.Location = New System.Drawing.Point(14, 195)
        Me.TxtGrupoUbic.Name = "TxtGrupoUbic"
        Me.TxtGrupoUbic.ReadOnly = True
        Me.TxtGrupoUbic.Size = New System.Drawing.Size(88, 20)
        Me.TxtGrupoUbic.TabIndex = 79
        Me.TxtGrupoUbic.TabStop = False
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(71, 81)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(73, 20)
        Me.TxtCodigoArea.TabIndex = 81
        Me.TxtCodigoArea.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "Area"
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(155, 81)
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(278, 20)
        Me.TxtNombreArea.TabIndex = 83
        Me.TxtNombreArea.TabStop = False
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(71, 107)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(73, 20)
        Me.TxtPartida.TabIndex = 85
        Me.TxtPartida.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 84
        Me.Label5.Text = "Partida"
        '
        'TxtNombrePartida
        '
        Me.TxtNombrePartida.Location = New System.Drawing.Point(155, 107)
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.ReadOnly = True
        Me.TxtNombrePartida.Size = New System.Drawing.Size(278, 20)
        Me.TxtNombrePartida.TabIndex = 86
        Me.TxtNombrePartida.TabStop = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(155, 133)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(278, 20)
        Me.TxtNombre.TabIndex = 89
        Me.TxtNombre.TabStop = False
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(71, 133)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(73, 20)
        Me.TxtIdRec.TabIndex = 88
        Me.TxtIdRec.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "Recurso"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 218)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "Sector"
        '
        'PanelGrabar
        '
        Me.PanelGrabar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelGrabar.Controls.Add(Me.TxtCantSaldo)
        Me.PanelGrabar.Controls.Add(Me.Label13)
        Me.PanelGrabar.Controls.Add(Me.TxtCantEntregado)
        Me.PanelGrabar.Controls.Add(Me.Label12)
        Me.PanelGrabar.Controls.Add(Me.TxtCantPpto)
        Me.PanelGrabar.Controls.Add(Me.Label11)
        Me.PanelGrabar.Controls.Add(Me.ButtonGrabar)
        Me.PanelGrabar.Controls.Add(Me.TxtCantidad)
        Me.PanelGrabar.Controls.Add(Me.TxtUbicacion)
        Me.PanelGrabar.Controls.Add(Me.Label10)
        Me.PanelGrabar.Controls.Add(Me.Label9)
        Me.PanelGrabar.Controls.Add(Me.TxtNumero)
        Me.PanelGrabar.Controls.Add(Me.Label8)
        Me.PanelGrabar.Controls.Add(Me.TxtTipo)
        Me.PanelGrabar.Controls.Add(Me.Label7)
        Me.PanelGrabar.Controls.Add(Me.TxtId)
        Me.PanelGrabar.Controls.Add(Me.TxtPrecio)
        Me.PanelGrabar.Controls.Add(Me.TxtTotal)
        Me.PanelGrabar.Location = New System.Drawing.Point(476, 78)
        Me.PanelGrabar.Name = "PanelGrabar"
        Me.PanelGrabar.Size = New System.Drawing.Size(549, 100)
        Me.PanelGrabar.TabIndex = 93
        '
        'TxtCantSaldo
        '
        Me.TxtCantSaldo.Location = New System.Drawing.Point(297, 50)
        Me.TxtCantSaldo.Name = "TxtCantSaldo"
        Me.TxtCantSaldo.ReadOnly = True
        Me.TxtCantSaldo.Size = New System.Drawing.Size(83, 20)
        Me.TxtCantSaldo.TabIndex = 97
        Me.TxtCantSaldo.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(211, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 96
        Me.Label13.Text = "Cant.Saldo"
        '
        'TxtCantEntregado
        '
        Me.TxtCantEntregado.Location = New System.Drawing.Point(297, 27)
        Me.TxtCantEntregado.Name = "TxtCantEntregado"
        Me.TxtCantEntregado.ReadOnly = True
        Me.TxtCantEntregado.Size = New System.Drawing.Size(83, 20)
        Me.TxtCantEntregado.TabIndex = 95
        Me.TxtCantEntregado.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(210, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = "Cant.Pagado"
        '
        'TxtCantPpto
        '
        Me.TxtCantPpto.Location = New System.Drawing.Point(297, 4)
        Me.TxtCantPpto.Name = "TxtCantPpto"
        Me.TxtCantPpto.ReadOnly = True
        Me.TxtCantPpto.Size = New System.Drawing.Size(83, 20)
        Me.TxtCantPpto.TabIndex = 93
        Me.TxtCantPpto.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(210, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 92
        Me.Label11.Text = "Cant.Ppto."
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(399, 72)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 4
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(297, 74)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(83, 20)
        Me.TxtCantidad.TabIndex = 3
        '
        'TxtUbicacion
        '
        Me.TxtUbicacion.Location = New System.Drawing.Point(84, 55)
        Me.TxtUbicacion.Name = "TxtUbicacion"
        Me.TxtUbicacion.ReadOnly = True
        Me.TxtUbicacion.Size = New System.Drawing.Size(108, 20)
        Me.TxtUbicacion.TabIndex = 89
        Me.TxtUbicacion.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(211, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 88
        Me.Label10.Text = "Cantidad Pagar"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "Ubicacion"
        '
        'TxtNumero
        '
        Me.TxtNumero.Location = New System.Drawing.Point(84, 29)
        Me.TxtNumero.Name = "TxtNumero"
        Me.TxtNumero.ReadOnly = True
        Me.TxtNumero.Size = New System.Drawing.Size(108, 20)
        Me.TxtNumero.TabIndex = 85
        Me.TxtNumero.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 84
        Me.Label8.Text = "Numero"
        '
        'TxtTipo
        '
        Me.TxtTipo.Location = New System.Drawing.Point(84, 4)
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.ReadOnly = True
        Me.TxtTipo.Size = New System.Drawing.Size(108, 20)
        Me.TxtTipo.TabIndex = 83
        Me.TxtTipo.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "Tipo"
        '
        'TxtId
        '
        Me.TxtId.Location = New System.Drawing.Point(155, 29)
        Me.TxtId.Name = "TxtId"
        Me.TxtId.ReadOnly = True
        Me.TxtId.Size = New System.Drawing.Size(49, 20)
        Me.TxtId.TabIndex = 87
        Me.TxtId.TabStop = False
        Me.TxtId.Visible = False
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(484, 3)
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.ReadOnly = True
        Me.TxtPrecio.Size = New System.Drawing.Size(49, 20)
        Me.TxtPrecio.TabIndex = 98
        Me.TxtPrecio.Visible = False
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(499, 3)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(43, 20)
        Me.TxtTotal.TabIndex = 99
        Me.TxtTotal.Visible = False
        '
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(115, 107)
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.ReadOnly = True
        Me.TxtIdDet.Size = New System.Drawing.Size(41, 20)
        Me.TxtIdDet.TabIndex = 94
        Me.TxtIdDet.TabStop = False
        Me.TxtIdDet.Visible = False
        '
        'TxtIdAnalisis
        '
        Me.TxtIdAnalisis.Location = New System.Drawing.Point(62, 133)
        Me.TxtIdAnalisis.Name = "TxtIdAnalisis"
        Me.TxtIdAnalisis.ReadOnly = True
        Me.TxtIdAnalisis.Size = New System.Drawing.Size(73, 20)
        Me.TxtIdAnalisis.TabIndex = 95
        Me.TxtIdAnalisis.TabStop = False
        Me.TxtIdAnalisis.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(981, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 5
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'GrupoUbic
        '
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "Grupo"
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.GrupoUbic.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Sector"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Ubicacion
        '
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.ReadOnly = True
        Me.Ubicacion.Width = 70
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N4"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.HeaderText = "Cant.Ppto"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'PUnitario
        '
        Me.PUnitario.DataPropertyName = "PUnitario"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle2
        Me.PUnitario.HeaderText = "Prec.Ppto."
        Me.PUnitario.Name = "PUnitario"
        Me.PUnitario.ReadOnly = True
        Me.PUnitario.Visible = False
        Me.PUnitario.Width = 80
        '
        'precio
        '
        Me.precio.DataPropertyName = "precio"
        Me.precio.HeaderText = "precio"
        Me.precio.Name = "precio"
        Me.precio.ReadOnly = True
        Me.precio.Visible = False
        '
        'SubTotal
        '
        Me.SubTotal.DataPropertyName = "SubTotal"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.SubTotal.DefaultCellStyle = DataGridViewCellStyle3
        Me.SubTotal.HeaderText = "SubTot.Ppto."
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.ReadOnly = True
        Me.SubTotal.Visible = False
        Me.SubTotal.Width = 80
        '
        'CantConsumo
        '
        Me.CantConsumo.DataPropertyName = "CantConsumo"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N4"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.CantConsumo.DefaultCellStyle = DataGridViewCellStyle4
        Me.CantConsumo.HeaderText = "Cant.Consumo"
        Me.CantConsumo.Name = "CantConsumo"
        Me.CantConsumo.ReadOnly = True
        '
        'PrecioConsumo
        '
        Me.PrecioConsumo.DataPropertyName = "PrecioConsumo"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.PrecioConsumo.DefaultCellStyle = DataGridViewCellStyle5
        Me.PrecioConsumo.HeaderText = "Prec.Consumo"
        Me.PrecioConsumo.Name = "PrecioConsumo"
        Me.PrecioConsumo.ReadOnly = True
        Me.PrecioConsumo.Visible = False
        Me.PrecioConsumo.Width = 80
        '
        'TotalConsumo
        '
        Me.TotalConsumo.DataPropertyName = "TotalConsumo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.TotalConsumo.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotalConsumo.HeaderText = "Tot.Consumo"
        Me.TotalConsumo.Name = "TotalConsumo"
        Me.TotalConsumo.ReadOnly = True
        Me.TotalConsumo.Visible = False
        Me.TotalConsumo.Width = 80
        '
        'CantSaldo
        '
        Me.CantSaldo.DataPropertyName = "CantSaldo"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N4"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.CantSaldo.DefaultCellStyle = DataGridViewCellStyle7
        Me.CantSaldo.HeaderText = "Cant.Saldo Disp."
        Me.CantSaldo.Name = "CantSaldo"
        Me.CantSaldo.ReadOnly = True
        Me.CantSaldo.Width = 150
        '
        'TotalSaldo
        '
        Me.TotalSaldo.DataPropertyName = "TotalSaldo"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.TotalSaldo.DefaultCellStyle = DataGridViewCellStyle8
        Me.TotalSaldo.HeaderText = "Tot.Saldo"
        Me.TotalSaldo.Name = "TotalSaldo"
        Me.TotalSaldo.ReadOnly = True
        Me.TotalSaldo.Visible = False
        '
        'Selec
        '
        Me.Selec.HeaderText = "Sel."
        Me.Selec.Name = "Selec"
        Me.Selec.ReadOnly = True
        Me.Selec.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Selec.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Selec.Visible = False
        Me.Selec.Width = 30
        '
        'FormBUbicacionesMult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1037, 470)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PanelGrabar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtNombrePartida)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtNombreArea)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtGrupoUbic)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBoxUbic)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtIdDet)
        Me.Controls.Add(Me.TxtIdAnalisis)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBUbicacionesMult"
        Me.Text = "Ubicaciones"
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
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBoxUbic As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtGrupoUbic As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelGrabar As System.Windows.Forms.Panel
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtUbicacion As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtTipo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtId As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantSaldo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtCantEntregado As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtCantPpto As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdAnalisis As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents GrupoUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantConsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioConsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalConsumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Selec As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
