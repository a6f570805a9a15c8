<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormBPresupuesto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBPresupuesto))
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNombrePpto = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Icono = New System.Windows.Forms.DataGridViewImageColumn
        Me.NroPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Carpeta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombrePpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoPresup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vigente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreClte = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReparteNeto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker
        Me.ComboVigente = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TxtCliente = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.BtnCCarpeta = New System.Windows.Forms.Button
        Me.PanelCreaCarpeta = New System.Windows.Forms.Panel
        Me.ChkCarpOculta = New System.Windows.Forms.CheckBox
        Me.TxtNombreCarp = New System.Windows.Forms.TextBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.ButtonSalirCreaCarp = New System.Windows.Forms.Button
        Me.BtnCreaCarp = New System.Windows.Forms.Button
        Me.LblTitulo = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.BtnMover = New System.Windows.Forms.Button
        Me.CboCarpeta = New System.Windows.Forms.ComboBox
        Me.BtnElimCarpeta = New System.Windows.Forms.Button
        Me.TxtCodCarpeta = New System.Windows.Forms.TextBox
        Me.TxtNombreCarpetaVista = New System.Windows.Forms.TextBox
        Me.BtnSubirCarpeta = New System.Windows.Forms.Button
        Me.TxtLargoCarpeta = New System.Windows.Forms.TextBox
        Me.BtnEditCarpeta = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TxtEstadoPresup = New System.Windows.Forms.TextBox
        Me.ButtonAyudaEstado = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCreaCarpeta.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(1077, 48)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 7
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(698, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 23)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Presupuestos Busqueda"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(114, 48)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 10
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(25, 48)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 9
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(63, 273)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 5
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 186)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "Hasta"
        '
        'TxtNombrePpto
        '
        Me.TxtNombrePpto.Location = New System.Drawing.Point(63, 107)
        Me.TxtNombrePpto.Name = "TxtNombrePpto"
        Me.TxtNombrePpto.Size = New System.Drawing.Size(112, 20)
        Me.TxtNombrePpto.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Nombre"
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(203, 48)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 8
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Icono, Me.NroPpto, Me.Carpeta, Me.IdPpto, Me.NombrePpto, Me.Total, Me.Fecha, Me.EstadoPresup, Me.Vigente, Me.NombreClte, Me.ReparteNeto, Me.Orden})
        Me.DGVBuscar.Location = New System.Drawing.Point(203, 107)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 40
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(868, 243)
        Me.DGVBuscar.TabIndex = 6
        '
        'Icono
        '
        Me.Icono.DataPropertyName = "Icono"
        Me.Icono.HeaderText = "Icono"
        Me.Icono.Name = "Icono"
        Me.Icono.ReadOnly = True
        '
        'NroPpto
        '
        Me.NroPpto.DataPropertyName = "NroPpto"
        Me.NroPpto.HeaderText = "Numero"
        Me.NroPpto.Name = "NroPpto"
        Me.NroPpto.ReadOnly = True
        Me.NroPpto.Width = 70
        '
        'Carpeta
        '
        Me.Carpeta.DataPropertyName = "Carpeta"
        Me.Carpeta.HeaderText = "Carpeta"
        Me.Carpeta.Name = "Carpeta"
        Me.Carpeta.ReadOnly = True
        Me.Carpeta.Visible = False
        '
        'IdPpto
        '
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.ReadOnly = True
        Me.IdPpto.Visible = False
        '
        'NombrePpto
        '
        Me.NombrePpto.DataPropertyName = "NombrePpto"
        Me.NombrePpto.HeaderText = "Nombre"
        Me.NombrePpto.Name = "NombrePpto"
        Me.NombrePpto.ReadOnly = True
        Me.NombrePpto.Width = 400
        '
        'Total
        '
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Total.DefaultCellStyle = DataGridViewCellStyle1
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Visible = False
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Visible = False
        Me.Fecha.Width = 70
        '
        'EstadoPresup
        '
        Me.EstadoPresup.DataPropertyName = "EstadoPresup"
        Me.EstadoPresup.HeaderText = "Estado"
        Me.EstadoPresup.Name = "EstadoPresup"
        Me.EstadoPresup.ReadOnly = True
        '
        'Vigente
        '
        Me.Vigente.DataPropertyName = "Vigente"
        Me.Vigente.HeaderText = "Vigente"
        Me.Vigente.Name = "Vigente"
        Me.Vigente.ReadOnly = True
        Me.Vigente.Width = 60
        '
        'NombreClte
        '
        Me.NombreClte.DataPropertyName = "NombreClte"
        Me.NombreClte.HeaderText = "Cliente"
        Me.NombreClte.Name = "NombreClte"
        Me.NombreClte.ReadOnly = True
        Me.NombreClte.Width = 200
        '
        'ReparteNeto
        '
        Me.ReparteNeto.DataPropertyName = "ReparteNeto"
        Me.ReparteNeto.HeaderText = "ReparteNeto"
        Me.ReparteNeto.Name = "ReparteNeto"
        Me.ReparteNeto.ReadOnly = True
        Me.ReparteNeto.Visible = False
        '
        'Orden
        '
        Me.Orden.DataPropertyName = "Orden"
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.ReadOnly = True
        Me.Orden.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Estado"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Desde"
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(63, 159)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(112, 20)
        Me.DTPDesde.TabIndex = 2
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(63, 185)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(112, 20)
        Me.DTPHasta.TabIndex = 3
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(63, 211)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(112, 21)
        Me.ComboVigente.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 68
        Me.Label5.Text = "Vigente"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(941, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 11
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtCliente
        '
        Me.TxtCliente.Location = New System.Drawing.Point(63, 238)
        Me.TxtCliente.Name = "TxtCliente"
        Me.TxtCliente.Size = New System.Drawing.Size(112, 20)
        Me.TxtCliente.TabIndex = 69
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 241)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 70
        Me.Label7.Text = "Cliente"
        '
        'BtnCCarpeta
        '
        Me.BtnCCarpeta.Location = New System.Drawing.Point(323, 48)
        Me.BtnCCarpeta.Name = "BtnCCarpeta"
        Me.BtnCCarpeta.Size = New System.Drawing.Size(108, 23)
        Me.BtnCCarpeta.TabIndex = 71
        Me.BtnCCarpeta.Text = "Nueva Carpeta"
        Me.BtnCCarpeta.UseVisualStyleBackColor = True
        '
        'PanelCreaCarpeta
        '
        Me.PanelCreaCarpeta.BackColor = System.Drawing.SystemColors.Control
        Me.PanelCreaCarpeta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCreaCarpeta.Controls.Add(Me.ChkCarpOculta)
        Me.PanelCreaCarpeta.Controls.Add(Me.TxtNombreCarp)
        Me.PanelCreaCarpeta.Controls.Add(Me.PictureBox6)
        Me.PanelCreaCarpeta.Controls.Add(Me.ButtonSalirCreaCarp)
        Me.PanelCreaCarpeta.Controls.Add(Me.BtnCreaCarp)
        Me.PanelCreaCarpeta.Controls.Add(Me.LblTitulo)
        Me.PanelCreaCarpeta.Controls.Add(Me.PictureBox7)
        Me.PanelCreaCarpeta.Location = New System.Drawing.Point(419, 132)
        Me.PanelCreaCarpeta.Name = "PanelCreaCarpeta"
        Me.PanelCreaCarpeta.Size = New System.Drawing.Size(542, 164)
        Me.PanelCreaCarpeta.TabIndex = 73
        Me.PanelCreaCarpeta.Visible = False
        '
        'ChkCarpOculta
        '
        Me.ChkCarpOculta.AutoSize = True
        Me.ChkCarpOculta.Location = New System.Drawing.Point(13, 100)
        Me.ChkCarpOculta.Name = "ChkCarpOculta"
        Me.ChkCarpOculta.Size = New System.Drawing.Size(57, 17)
        Me.ChkCarpOculta.TabIndex = 350
        Me.ChkCarpOculta.Text = "Oculta"
        Me.ChkCarpOculta.UseVisualStyleBackColor = True
        '
        'TxtNombreCarp
        '
        Me.TxtNombreCarp.Location = New System.Drawing.Point(13, 73)
        Me.TxtNombreCarp.Name = "TxtNombreCarp"
        Me.TxtNombreCarp.Size = New System.Drawing.Size(319, 20)
        Me.TxtNombreCarp.TabIndex = 349
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(-2, 123)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(542, 34)
        Me.PictureBox6.TabIndex = 347
        Me.PictureBox6.TabStop = False
        '
        'ButtonSalirCreaCarp
        '
        Me.ButtonSalirCreaCarp.BackColor = System.Drawing.Color.Tomato
        Me.ButtonSalirCreaCarp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSalirCreaCarp.Location = New System.Drawing.Point(511, 2)
        Me.ButtonSalirCreaCarp.Name = "ButtonSalirCreaCarp"
        Me.ButtonSalirCreaCarp.Size = New System.Drawing.Size(29, 23)
        Me.ButtonSalirCreaCarp.TabIndex = 328
        Me.ButtonSalirCreaCarp.Text = "X"
        Me.ButtonSalirCreaCarp.UseVisualStyleBackColor = False
        '
        'BtnCreaCarp
        '
        Me.BtnCreaCarp.Image = CType(resources.GetObject("BtnCreaCarp.Image"), System.Drawing.Image)
        Me.BtnCreaCarp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCreaCarp.Location = New System.Drawing.Point(395, 69)
        Me.BtnCreaCarp.Name = "BtnCreaCarp"
        Me.BtnCreaCarp.Size = New System.Drawing.Size(86, 26)
        Me.BtnCreaCarp.TabIndex = 327
        Me.BtnCreaCarp.Text = "Grabar"
        Me.BtnCreaCarp.UseVisualStyleBackColor = True
        '
        'LblTitulo
        '
        Me.LblTitulo.AutoSize = True
        Me.LblTitulo.Location = New System.Drawing.Point(10, 49)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(0, 13)
        Me.LblTitulo.TabIndex = 318
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox7.Location = New System.Drawing.Point(-2, 3)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(544, 34)
        Me.PictureBox7.TabIndex = 348
        Me.PictureBox7.TabStop = False
        '
        'BtnMover
        '
        Me.BtnMover.Enabled = False
        Me.BtnMover.Location = New System.Drawing.Point(743, 48)
        Me.BtnMover.Name = "BtnMover"
        Me.BtnMover.Size = New System.Drawing.Size(108, 23)
        Me.BtnMover.TabIndex = 74
        Me.BtnMover.Text = "Mover a"
        Me.BtnMover.UseVisualStyleBackColor = True
        '
        'CboCarpeta
        '
        Me.CboCarpeta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboCarpeta.Enabled = False
        Me.CboCarpeta.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboCarpeta.FormattingEnabled = True
        Me.CboCarpeta.Location = New System.Drawing.Point(857, 48)
        Me.CboCarpeta.Name = "CboCarpeta"
        Me.CboCarpeta.Size = New System.Drawing.Size(212, 22)
        Me.CboCarpeta.TabIndex = 75
        '
        'BtnElimCarpeta
        '
        Me.BtnElimCarpeta.Enabled = False
        Me.BtnElimCarpeta.Location = New System.Drawing.Point(545, 48)
        Me.BtnElimCarpeta.Name = "BtnElimCarpeta"
        Me.BtnElimCarpeta.Size = New System.Drawing.Size(108, 23)
        Me.BtnElimCarpeta.TabIndex = 76
        Me.BtnElimCarpeta.Text = "Eliminar Carpeta"
        Me.BtnElimCarpeta.UseVisualStyleBackColor = True
        '
        'TxtCodCarpeta
        '
        Me.TxtCodCarpeta.Location = New System.Drawing.Point(238, 100)
        Me.TxtCodCarpeta.Name = "TxtCodCarpeta"
        Me.TxtCodCarpeta.Size = New System.Drawing.Size(252, 20)
        Me.TxtCodCarpeta.TabIndex = 77
        Me.TxtCodCarpeta.Visible = False
        '
        'TxtNombreCarpetaVista
        '
        Me.TxtNombreCarpetaVista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNombreCarpetaVista.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNombreCarpetaVista.Location = New System.Drawing.Point(245, 77)
        Me.TxtNombreCarpetaVista.Name = "TxtNombreCarpetaVista"
        Me.TxtNombreCarpetaVista.ReadOnly = True
        Me.TxtNombreCarpetaVista.Size = New System.Drawing.Size(826, 20)
        Me.TxtNombreCarpetaVista.TabIndex = 78
        '
        'BtnSubirCarpeta
        '
        Me.BtnSubirCarpeta.Location = New System.Drawing.Point(203, 76)
        Me.BtnSubirCarpeta.Name = "BtnSubirCarpeta"
        Me.BtnSubirCarpeta.Size = New System.Drawing.Size(36, 23)
        Me.BtnSubirCarpeta.TabIndex = 79
        Me.BtnSubirCarpeta.Text = "<----"
        Me.BtnSubirCarpeta.UseVisualStyleBackColor = True
        '
        'TxtLargoCarpeta
        '
        Me.TxtLargoCarpeta.Location = New System.Drawing.Point(496, 100)
        Me.TxtLargoCarpeta.Name = "TxtLargoCarpeta"
        Me.TxtLargoCarpeta.Size = New System.Drawing.Size(252, 20)
        Me.TxtLargoCarpeta.TabIndex = 80
        Me.TxtLargoCarpeta.Visible = False
        '
        'BtnEditCarpeta
        '
        Me.BtnEditCarpeta.Enabled = False
        Me.BtnEditCarpeta.Location = New System.Drawing.Point(434, 48)
        Me.BtnEditCarpeta.Name = "BtnEditCarpeta"
        Me.BtnEditCarpeta.Size = New System.Drawing.Size(108, 23)
        Me.BtnEditCarpeta.TabIndex = 81
        Me.BtnEditCarpeta.Text = "Editar Carpeta"
        Me.BtnEditCarpeta.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 356)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1072, 32)
        Me.PictureBox4.TabIndex = 66
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1072, 45)
        Me.PictureBox2.TabIndex = 63
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(4, 79)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(193, 236)
        Me.PictureBox1.TabIndex = 55
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1071, 31)
        Me.PictureBox3.TabIndex = 65
        Me.PictureBox3.TabStop = False
        '
        'TxtEstadoPresup
        '
        Me.TxtEstadoPresup.Location = New System.Drawing.Point(63, 134)
        Me.TxtEstadoPresup.Name = "TxtEstadoPresup"
        Me.TxtEstadoPresup.Size = New System.Drawing.Size(112, 20)
        Me.TxtEstadoPresup.TabIndex = 82
        '
        'ButtonAyudaEstado
        '
        Me.ButtonAyudaEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaEstado.Location = New System.Drawing.Point(176, 134)
        Me.ButtonAyudaEstado.Name = "ButtonAyudaEstado"
        Me.ButtonAyudaEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaEstado.TabIndex = 137
        Me.ButtonAyudaEstado.Text = "?"
        Me.ButtonAyudaEstado.UseVisualStyleBackColor = True
        '
        'FormBPresupuesto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1072, 388)
        Me.Controls.Add(Me.ButtonAyudaEstado)
        Me.Controls.Add(Me.TxtEstadoPresup)
        Me.Controls.Add(Me.BtnEditCarpeta)
        Me.Controls.Add(Me.TxtLargoCarpeta)
        Me.Controls.Add(Me.BtnSubirCarpeta)
        Me.Controls.Add(Me.TxtNombreCarpetaVista)
        Me.Controls.Add(Me.TxtCodCarpeta)
        Me.Controls.Add(Me.BtnElimCarpeta)
        Me.Controls.Add(Me.CboCarpeta)
        Me.Controls.Add(Me.BtnMover)
        Me.Controls.Add(Me.PanelCreaCarpeta)
        Me.Controls.Add(Me.BtnCCarpeta)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtCliente)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ComboVigente)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombrePpto)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.MinimizeBox = False
        Me.Name = "FormBPresupuesto"
        Me.Text = "Presupuestos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCreaCarpeta.ResumeLayout(False)
        Me.PanelCreaCarpeta.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombrePpto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnCCarpeta As System.Windows.Forms.Button
    Friend WithEvents PanelCreaCarpeta As System.Windows.Forms.Panel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSalirCreaCarp As System.Windows.Forms.Button
    Friend WithEvents BtnCreaCarp As System.Windows.Forms.Button
    Friend WithEvents LblTitulo As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNombreCarp As System.Windows.Forms.TextBox
    Friend WithEvents BtnMover As System.Windows.Forms.Button
    Friend WithEvents CboCarpeta As System.Windows.Forms.ComboBox
    Friend WithEvents BtnElimCarpeta As System.Windows.Forms.Button
    Friend WithEvents TxtCodCarpeta As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCarpetaVista As System.Windows.Forms.TextBox
    Friend WithEvents BtnSubirCarpeta As System.Windows.Forms.Button
    Friend WithEvents TxtLargoCarpeta As System.Windows.Forms.TextBox
    Friend WithEvents ChkCarpOculta As System.Windows.Forms.CheckBox
    Friend WithEvents BtnEditCarpeta As System.Windows.Forms.Button
    Friend WithEvents Icono As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents NroPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Carpeta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoPresup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vigente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReparteNeto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtEstadoPresup As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaEstado As System.Windows.Forms.Button
End Class
