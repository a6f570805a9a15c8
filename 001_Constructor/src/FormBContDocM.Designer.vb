<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBContDocM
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBContDocM))
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox
        Me.ComboEstadoCont = New System.Windows.Forms.ComboBox
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.LblTitulo = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtNroDoc = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Centralizar = New System.Windows.Forms.DataGridViewButtonColumn
        Me.IdLibroCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroCorr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaVence = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Iva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.porcDetraccion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Detraccion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoCont = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Serie = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblAno = New System.Windows.Forms.Label
        Me.ComboCuadratura = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.ComboEstadoAprobado = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonVerArchivo = New System.Windows.Forms.Button
        Me.ButtonCrearArchivo = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.PanelCambioMes = New System.Windows.Forms.Panel
        Me.CbMes = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.ButtonSalirNro = New System.Windows.Forms.Button
        Me.ButtonGrabarNro = New System.Windows.Forms.Button
        Me.CbAno = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Lb11 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PanelServicios = New System.Windows.Forms.Panel
        Me.txtTipoComp = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.txtDetrae = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboOperacion = New System.Windows.Forms.ComboBox
        Me.lblTipoOperacion = New System.Windows.Forms.Label
        Me.lblBienServicio = New System.Windows.Forms.Label
        Me.btnAyudaBS = New System.Windows.Forms.Button
        Me.txtBienServ = New System.Windows.Forms.TextBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnCentraliza = New System.Windows.Forms.Button
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCambioMes.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelServicios.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(84, 168)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(142, 21)
        Me.ComboTipoDoc.TabIndex = 2
        '
        'ComboEstadoCont
        '
        Me.ComboEstadoCont.FormattingEnabled = True
        Me.ComboEstadoCont.Location = New System.Drawing.Point(85, 219)
        Me.ComboEstadoCont.Name = "ComboEstadoCont"
        Me.ComboEstadoCont.Size = New System.Drawing.Size(141, 21)
        Me.ComboEstadoCont.TabIndex = 4
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(996, 53)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 9
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 529)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1270, 32)
        Me.PictureBox4.TabIndex = 181
        Me.PictureBox4.TabStop = False
        '
        'LblTitulo
        '
        Me.LblTitulo.AutoSize = True
        Me.LblTitulo.BackColor = System.Drawing.Color.PowderBlue
        Me.LblTitulo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblTitulo.Location = New System.Drawing.Point(806, 9)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(247, 23)
        Me.LblTitulo.TabIndex = 179
        Me.LblTitulo.Text = "Documentos de Detracción"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1270, 45)
        Me.PictureBox2.TabIndex = 178
        Me.PictureBox2.TabStop = False
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(68, 319)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 7
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 174
        Me.Label7.Text = "Tipo Doct."
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(84, 142)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(142, 20)
        Me.TxtNombre.TabIndex = 1
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.Location = New System.Drawing.Point(84, 193)
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(142, 20)
        Me.TxtNroDoc.TabIndex = 3
        Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 172
        Me.Label8.Text = "Proveedor"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 222)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 173
        Me.Label4.Text = "Estado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 196)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 171
        Me.Label2.Text = "Nro.Doct."
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(13, 91)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(224, 300)
        Me.PictureBox1.TabIndex = 170
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(907, 53)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 10
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sel, Me.Centralizar, Me.IdLibroCabeza, Me.NroCorr, Me.tipoDoc, Me.NroDoc, Me.FechaDoc, Me.FechaVence, Me.Nombre, Me.Iva, Me.Total, Me.porcDetraccion, Me.Detraccion, Me.EstadoCont, Me.Descripcion, Me.Rut, Me.EstadoAprobado, Me.CodigoDoc, Me.Serie})
        Me.DGVBuscar.Location = New System.Drawing.Point(243, 91)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(1015, 432)
        Me.DGVBuscar.TabIndex = 8
        '
        'Sel
        '
        Me.Sel.FalseValue = "False"
        Me.Sel.HeaderText = "Sel"
        Me.Sel.IndeterminateValue = "False"
        Me.Sel.Name = "Sel"
        Me.Sel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sel.TrueValue = "True"
        Me.Sel.Width = 30
        '
        'Centralizar
        '
        Me.Centralizar.HeaderText = ""
        Me.Centralizar.Name = "Centralizar"
        Me.Centralizar.Text = "Detracción"
        Me.Centralizar.ToolTipText = "Detracción"
        Me.Centralizar.UseColumnTextForButtonValue = True
        Me.Centralizar.Width = 70
        '
        'IdLibroCabeza
        '
        Me.IdLibroCabeza.DataPropertyName = "IdLibroCabeza"
        Me.IdLibroCabeza.HeaderText = "IdLibroCabeza"
        Me.IdLibroCabeza.Name = "IdLibroCabeza"
        Me.IdLibroCabeza.Visible = False
        '
        'NroCorr
        '
        Me.NroCorr.DataPropertyName = "NroCorr"
        Me.NroCorr.HeaderText = "Correlat."
        Me.NroCorr.Name = "NroCorr"
        Me.NroCorr.Width = 70
        '
        'tipoDoc
        '
        Me.tipoDoc.DataPropertyName = "TipoDoc"
        Me.tipoDoc.HeaderText = "Tipo Doct."
        Me.tipoDoc.Name = "tipoDoc"
        '
        'NroDoc
        '
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "Nro.Doct."
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.Width = 70
        '
        'FechaDoc
        '
        Me.FechaDoc.DataPropertyName = "FechaDoc"
        Me.FechaDoc.HeaderText = "F.Emisión"
        Me.FechaDoc.Name = "FechaDoc"
        Me.FechaDoc.Width = 90
        '
        'FechaVence
        '
        Me.FechaVence.DataPropertyName = "FechaVence"
        Me.FechaVence.HeaderText = "F.Vence"
        Me.FechaVence.Name = "FechaVence"
        Me.FechaVence.Width = 90
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Proveedor"
        Me.Nombre.HeaderText = "Proveedor"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.Width = 200
        '
        'Iva
        '
        Me.Iva.DataPropertyName = "Iva"
        Me.Iva.HeaderText = "Iva"
        Me.Iva.Name = "Iva"
        '
        'Total
        '
        Me.Total.DataPropertyName = "TotalDoc"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.Total.DefaultCellStyle = DataGridViewCellStyle5
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        '
        'porcDetraccion
        '
        Me.porcDetraccion.DataPropertyName = "porcDetraccion"
        Me.porcDetraccion.HeaderText = "% Detracción"
        Me.porcDetraccion.Name = "porcDetraccion"
        Me.porcDetraccion.ReadOnly = True
        '
        'Detraccion
        '
        Me.Detraccion.DataPropertyName = "Detraccion"
        Me.Detraccion.HeaderText = "Detracción"
        Me.Detraccion.Name = "Detraccion"
        '
        'EstadoCont
        '
        Me.EstadoCont.DataPropertyName = "EstadoCont"
        Me.EstadoCont.HeaderText = "Estado"
        Me.EstadoCont.Name = "EstadoCont"
        Me.EstadoCont.Width = 110
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripción"
        Me.Descripcion.Name = "Descripcion"
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.Visible = False
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "EstadoAprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.Visible = False
        '
        'CodigoDoc
        '
        Me.CodigoDoc.DataPropertyName = "CodigoDoc"
        Me.CodigoDoc.HeaderText = "CodigoDoc"
        Me.CodigoDoc.Name = "CodigoDoc"
        Me.CodigoDoc.Visible = False
        '
        'Serie
        '
        Me.Serie.DataPropertyName = "Serie"
        Me.Serie.HeaderText = "Serie"
        Me.Serie.Name = "Serie"
        Me.Serie.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1270, 40)
        Me.PictureBox3.TabIndex = 180
        Me.PictureBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "Mes"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 183
        Me.Label3.Text = "Año"
        '
        'LblAno
        '
        Me.LblAno.AutoSize = True
        Me.LblAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAno.Location = New System.Drawing.Point(82, 94)
        Me.LblAno.Name = "LblAno"
        Me.LblAno.Size = New System.Drawing.Size(46, 13)
        Me.LblAno.TabIndex = 185
        Me.LblAno.Text = "Estado"
        '
        'ComboCuadratura
        '
        Me.ComboCuadratura.FormattingEnabled = True
        Me.ComboCuadratura.Location = New System.Drawing.Point(84, 273)
        Me.ComboCuadratura.Name = "ComboCuadratura"
        Me.ComboCuadratura.Size = New System.Drawing.Size(142, 21)
        Me.ComboCuadratura.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 276)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 187
        Me.Label5.Text = "Cuadratura"
        '
        'ComboMes
        '
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(85, 117)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(52, 21)
        Me.ComboMes.TabIndex = 0
        '
        'ComboEstadoAprobado
        '
        Me.ComboEstadoAprobado.FormattingEnabled = True
        Me.ComboEstadoAprobado.Location = New System.Drawing.Point(84, 246)
        Me.ComboEstadoAprobado.Name = "ComboEstadoAprobado"
        Me.ComboEstadoAprobado.Size = New System.Drawing.Size(142, 21)
        Me.ComboEstadoAprobado.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 249)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 190
        Me.Label6.Text = "E.Aprobado"
        '
        'ButtonVerArchivo
        '
        Me.ButtonVerArchivo.Location = New System.Drawing.Point(470, 9)
        Me.ButtonVerArchivo.Name = "ButtonVerArchivo"
        Me.ButtonVerArchivo.Size = New System.Drawing.Size(111, 23)
        Me.ButtonVerArchivo.TabIndex = 14
        Me.ButtonVerArchivo.Text = "Ver Archivo Texto"
        Me.ButtonVerArchivo.UseVisualStyleBackColor = True
        Me.ButtonVerArchivo.Visible = False
        '
        'ButtonCrearArchivo
        '
        Me.ButtonCrearArchivo.Location = New System.Drawing.Point(353, 9)
        Me.ButtonCrearArchivo.Name = "ButtonCrearArchivo"
        Me.ButtonCrearArchivo.Size = New System.Drawing.Size(111, 23)
        Me.ButtonCrearArchivo.TabIndex = 13
        Me.ButtonCrearArchivo.Text = "Crear Archivo Texto"
        Me.ButtonCrearArchivo.UseVisualStyleBackColor = True
        Me.ButtonCrearArchivo.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1059, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 15
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelCambioMes
        '
        Me.PanelCambioMes.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelCambioMes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCambioMes.Controls.Add(Me.CbMes)
        Me.PanelCambioMes.Controls.Add(Me.Label9)
        Me.PanelCambioMes.Controls.Add(Me.PictureBox5)
        Me.PanelCambioMes.Controls.Add(Me.ButtonSalirNro)
        Me.PanelCambioMes.Controls.Add(Me.ButtonGrabarNro)
        Me.PanelCambioMes.Controls.Add(Me.CbAno)
        Me.PanelCambioMes.Controls.Add(Me.Label11)
        Me.PanelCambioMes.Controls.Add(Me.Lb11)
        Me.PanelCambioMes.Controls.Add(Me.PictureBox6)
        Me.PanelCambioMes.Location = New System.Drawing.Point(470, 222)
        Me.PanelCambioMes.Name = "PanelCambioMes"
        Me.PanelCambioMes.Size = New System.Drawing.Size(419, 182)
        Me.PanelCambioMes.TabIndex = 198
        Me.PanelCambioMes.Visible = False
        '
        'CbMes
        '
        Me.CbMes.BackColor = System.Drawing.SystemColors.Window
        Me.CbMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbMes.FormattingEnabled = True
        Me.CbMes.Location = New System.Drawing.Point(107, 89)
        Me.CbMes.Name = "CbMes"
        Me.CbMes.Size = New System.Drawing.Size(71, 21)
        Me.CbMes.TabIndex = 184
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(65, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 183
        Me.Label9.Text = "Mes"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-2, 151)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox5.TabIndex = 182
        Me.PictureBox5.TabStop = False
        '
        'ButtonSalirNro
        '
        Me.ButtonSalirNro.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirNro.Location = New System.Drawing.Point(379, 3)
        Me.ButtonSalirNro.Name = "ButtonSalirNro"
        Me.ButtonSalirNro.Size = New System.Drawing.Size(31, 20)
        Me.ButtonSalirNro.TabIndex = 180
        Me.ButtonSalirNro.Text = "X"
        Me.ButtonSalirNro.UseVisualStyleBackColor = False
        '
        'ButtonGrabarNro
        '
        Me.ButtonGrabarNro.Location = New System.Drawing.Point(178, 120)
        Me.ButtonGrabarNro.Name = "ButtonGrabarNro"
        Me.ButtonGrabarNro.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabarNro.TabIndex = 179
        Me.ButtonGrabarNro.Text = "Grabar"
        Me.ButtonGrabarNro.UseVisualStyleBackColor = True
        '
        'CbAno
        '
        Me.CbAno.BackColor = System.Drawing.SystemColors.Window
        Me.CbAno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbAno.FormattingEnabled = True
        Me.CbAno.Location = New System.Drawing.Point(107, 63)
        Me.CbAno.Name = "CbAno"
        Me.CbAno.Size = New System.Drawing.Size(71, 21)
        Me.CbAno.TabIndex = 178
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(65, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 177
        Me.Label11.Text = "Año"
        '
        'Lb11
        '
        Me.Lb11.AutoSize = True
        Me.Lb11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb11.Location = New System.Drawing.Point(13, 33)
        Me.Lb11.Name = "Lb11"
        Me.Lb11.Size = New System.Drawing.Size(323, 13)
        Me.Lb11.TabIndex = 174
        Me.Lb11.Text = "Indique Año y mes al que desea Mover este Documento"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox6.TabIndex = 181
        Me.PictureBox6.TabStop = False
        '
        'PanelServicios
        '
        Me.PanelServicios.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelServicios.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelServicios.Controls.Add(Me.txtTipoComp)
        Me.PanelServicios.Controls.Add(Me.Label14)
        Me.PanelServicios.Controls.Add(Me.txtTotal)
        Me.PanelServicios.Controls.Add(Me.txtDetrae)
        Me.PanelServicios.Controls.Add(Me.Label13)
        Me.PanelServicios.Controls.Add(Me.Label10)
        Me.PanelServicios.Controls.Add(Me.cboOperacion)
        Me.PanelServicios.Controls.Add(Me.lblTipoOperacion)
        Me.PanelServicios.Controls.Add(Me.lblBienServicio)
        Me.PanelServicios.Controls.Add(Me.btnAyudaBS)
        Me.PanelServicios.Controls.Add(Me.txtBienServ)
        Me.PanelServicios.Controls.Add(Me.PictureBox7)
        Me.PanelServicios.Controls.Add(Me.Button1)
        Me.PanelServicios.Controls.Add(Me.btnCentraliza)
        Me.PanelServicios.Controls.Add(Me.PictureBox8)
        Me.PanelServicios.Location = New System.Drawing.Point(427, 145)
        Me.PanelServicios.Name = "PanelServicios"
        Me.PanelServicios.Size = New System.Drawing.Size(510, 254)
        Me.PanelServicios.TabIndex = 199
        Me.PanelServicios.Visible = False
        '
        'txtTipoComp
        '
        Me.txtTipoComp.Location = New System.Drawing.Point(113, 149)
        Me.txtTipoComp.Name = "txtTipoComp"
        Me.txtTipoComp.ReadOnly = True
        Me.txtTipoComp.Size = New System.Drawing.Size(71, 20)
        Me.txtTipoComp.TabIndex = 194
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 99)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 193
        Me.Label14.Text = "Total a Detraer"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(113, 96)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(119, 20)
        Me.txtTotal.TabIndex = 192
        '
        'txtDetrae
        '
        Me.txtDetrae.Location = New System.Drawing.Point(113, 70)
        Me.txtDetrae.Name = "txtDetrae"
        Me.txtDetrae.Size = New System.Drawing.Size(71, 20)
        Me.txtDetrae.TabIndex = 191
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 73)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 190
        Me.Label13.Text = "% Detracción"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 188
        Me.Label10.Text = "Tipo Comprobante"
        '
        'cboOperacion
        '
        Me.cboOperacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperacion.FormattingEnabled = True
        Me.cboOperacion.Location = New System.Drawing.Point(113, 122)
        Me.cboOperacion.Name = "cboOperacion"
        Me.cboOperacion.Size = New System.Drawing.Size(360, 21)
        Me.cboOperacion.TabIndex = 187
        '
        'lblTipoOperacion
        '
        Me.lblTipoOperacion.AutoSize = True
        Me.lblTipoOperacion.Location = New System.Drawing.Point(12, 125)
        Me.lblTipoOperacion.Name = "lblTipoOperacion"
        Me.lblTipoOperacion.Size = New System.Drawing.Size(80, 13)
        Me.lblTipoOperacion.TabIndex = 186
        Me.lblTipoOperacion.Text = "Tipo Operación"
        '
        'lblBienServicio
        '
        Me.lblBienServicio.AutoSize = True
        Me.lblBienServicio.Location = New System.Drawing.Point(12, 48)
        Me.lblBienServicio.Name = "lblBienServicio"
        Me.lblBienServicio.Size = New System.Drawing.Size(78, 13)
        Me.lblBienServicio.TabIndex = 185
        Me.lblBienServicio.Text = "Bien o Servicio"
        '
        'btnAyudaBS
        '
        Me.btnAyudaBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAyudaBS.Location = New System.Drawing.Point(479, 45)
        Me.btnAyudaBS.Name = "btnAyudaBS"
        Me.btnAyudaBS.Size = New System.Drawing.Size(18, 19)
        Me.btnAyudaBS.TabIndex = 184
        Me.btnAyudaBS.Text = "?"
        Me.btnAyudaBS.UseVisualStyleBackColor = True
        '
        'txtBienServ
        '
        Me.txtBienServ.Location = New System.Drawing.Point(113, 44)
        Me.txtBienServ.Name = "txtBienServ"
        Me.txtBienServ.Size = New System.Drawing.Size(360, 20)
        Me.txtBienServ.TabIndex = 183
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox7.Location = New System.Drawing.Point(-37, 223)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(598, 29)
        Me.PictureBox7.TabIndex = 182
        Me.PictureBox7.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(466, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(31, 20)
        Me.Button1.TabIndex = 180
        Me.Button1.Text = "X"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnCentraliza
        '
        Me.btnCentraliza.Location = New System.Drawing.Point(15, 191)
        Me.btnCentraliza.Name = "btnCentraliza"
        Me.btnCentraliza.Size = New System.Drawing.Size(91, 26)
        Me.btnCentraliza.TabIndex = 179
        Me.btnCentraliza.Text = "Re-Centralizar"
        Me.btnCentraliza.UseVisualStyleBackColor = True
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox8.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(576, 29)
        Me.PictureBox8.TabIndex = 181
        Me.PictureBox8.TabStop = False
        '
        'FormBContDocM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1270, 561)
        Me.Controls.Add(Me.PanelServicios)
        Me.Controls.Add(Me.PanelCambioMes)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonVerArchivo)
        Me.Controls.Add(Me.ButtonCrearArchivo)
        Me.Controls.Add(Me.ComboEstadoAprobado)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.ComboCuadratura)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LblAno)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.ComboEstadoCont)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.TxtNroDoc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormBContDocM"
        Me.Text = "Libros Auxiliares, Búsqueda de Documentos de Compra"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCambioMes.ResumeLayout(False)
        Me.PanelCambioMes.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelServicios.ResumeLayout(False)
        Me.PanelServicios.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents ComboEstadoCont As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitulo As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblAno As System.Windows.Forms.Label
    Friend WithEvents ComboCuadratura As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents ComboEstadoAprobado As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonVerArchivo As System.Windows.Forms.Button
    Friend WithEvents ButtonCrearArchivo As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PanelCambioMes As System.Windows.Forms.Panel
    Friend WithEvents CbMes As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSalirNro As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabarNro As System.Windows.Forms.Button
    Friend WithEvents CbAno As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Lb11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelServicios As System.Windows.Forms.Panel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnCentraliza As System.Windows.Forms.Button
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblTipoOperacion As System.Windows.Forms.Label
    Friend WithEvents lblBienServicio As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtDetrae As System.Windows.Forms.TextBox
    Friend WithEvents cboOperacion As System.Windows.Forms.ComboBox
    Friend WithEvents btnAyudaBS As System.Windows.Forms.Button
    Friend WithEvents txtBienServ As System.Windows.Forms.TextBox
    Friend WithEvents txtTipoComp As System.Windows.Forms.TextBox
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Centralizar As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents IdLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroCorr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents porcDetraccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Detraccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoCont As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Serie As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
