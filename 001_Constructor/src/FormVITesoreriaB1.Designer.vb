<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVITesoreriaB1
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
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdTesoreria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdFinanciamiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RazonSocial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Glosa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalTesoreriaDetFinMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalTesoreriaDetFinMPais = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonedaProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.monedaPais = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reserva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtNroAdm = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtIdFinanciamiento = New System.Windows.Forms.TextBox()
        Me.txtIdDetFinanciamiento = New System.Windows.Forms.TextBox()
        Me.ComboProyecto = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtRazonSocial = New System.Windows.Forms.TextBox()
        Me.ComboEstado = New System.Windows.Forms.ComboBox()
        Me.ComboEstadoAprobado = New System.Windows.Forms.ComboBox()
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox()
        Me.TxtNroAdmin = New System.Windows.Forms.TextBox()
        Me.TxtIdTesoreria = New System.Windows.Forms.TextBox()
        Me.txtRut = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(863, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 23)
        Me.Label1.TabIndex = 235
        Me.Label1.Text = "Tesoreria Busqueda"
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(84, 193)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(130, 20)
        Me.DTPHasta.TabIndex = 9
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(84, 169)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(130, 20)
        Me.DTPDesde.TabIndex = 8
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(986, 47)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 3
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(114, 49)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 1
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(25, 49)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 0
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(70, 357)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 13
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 229
        Me.Label6.Text = "Desde"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 197)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 230
        Me.Label3.Text = "Hasta"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 250)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 226
        Me.Label4.Text = "Estado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 224)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 224
        Me.Label2.Text = "Proyecto"
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(849, 47)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 2
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdTesoreria, Me.IdFinanciamiento, Me.IdAdmin, Me.NroAdmin, Me.Rut, Me.IdPer, Me.Nombre, Me.RazonSocial, Me.Fecha, Me.Glosa, Me.NroMovto, Me.TipoMov, Me.TotalTesoreriaDetFinMP, Me.Estado, Me.EstadoAprobado, Me.TotalTesoreriaDetFinMPais, Me.MonedaProy, Me.monedaPais, Me.Total, Me.Pie, Me.Reserva})
        Me.DGVBuscar.Location = New System.Drawing.Point(229, 85)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 10
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(893, 302)
        Me.DGVBuscar.TabIndex = 14
        '
        'IdTesoreria
        '
        Me.IdTesoreria.DataPropertyName = "IdTesoreria"
        Me.IdTesoreria.HeaderText = "Id Tesor."
        Me.IdTesoreria.Name = "IdTesoreria"
        Me.IdTesoreria.ReadOnly = True
        Me.IdTesoreria.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IdTesoreria.Width = 65
        '
        'IdFinanciamiento
        '
        Me.IdFinanciamiento.DataPropertyName = "IdFinanciamiento"
        Me.IdFinanciamiento.HeaderText = "IdFinanciamiento"
        Me.IdFinanciamiento.Name = "IdFinanciamiento"
        Me.IdFinanciamiento.ReadOnly = True
        Me.IdFinanciamiento.Visible = False
        '
        'IdAdmin
        '
        Me.IdAdmin.DataPropertyName = "IdAdmin"
        Me.IdAdmin.HeaderText = "IdAdmin"
        Me.IdAdmin.Name = "IdAdmin"
        Me.IdAdmin.ReadOnly = True
        Me.IdAdmin.Visible = False
        '
        'NroAdmin
        '
        Me.NroAdmin.DataPropertyName = "NroAdmin"
        Me.NroAdmin.HeaderText = "Nro. Adm."
        Me.NroAdmin.Name = "NroAdmin"
        Me.NroAdmin.ReadOnly = True
        Me.NroAdmin.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NroAdmin.Width = 55
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        Me.Rut.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Rut.Width = 80
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 150
        '
        'RazonSocial
        '
        Me.RazonSocial.DataPropertyName = "RazonSocial"
        Me.RazonSocial.HeaderText = "RazonSocial"
        Me.RazonSocial.Name = "RazonSocial"
        Me.RazonSocial.ReadOnly = True
        Me.RazonSocial.Width = 150
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Fecha.Width = 69
        '
        'Glosa
        '
        Me.Glosa.DataPropertyName = "Glosa"
        Me.Glosa.HeaderText = "Glosa"
        Me.Glosa.Name = "Glosa"
        Me.Glosa.ReadOnly = True
        Me.Glosa.Visible = False
        '
        'NroMovto
        '
        Me.NroMovto.DataPropertyName = "NroMovto"
        Me.NroMovto.HeaderText = "NroMovto"
        Me.NroMovto.Name = "NroMovto"
        Me.NroMovto.ReadOnly = True
        Me.NroMovto.Visible = False
        '
        'TipoMov
        '
        Me.TipoMov.DataPropertyName = "TipoMov"
        Me.TipoMov.HeaderText = "Tipo Mov."
        Me.TipoMov.Name = "TipoMov"
        Me.TipoMov.ReadOnly = True
        Me.TipoMov.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TipoMov.Width = 70
        '
        'TotalTesoreriaDetFinMP
        '
        Me.TotalTesoreriaDetFinMP.DataPropertyName = "TotalTesoreriaDetFinMP"
        DataGridViewCellStyle45.Format = "N2"
        DataGridViewCellStyle45.NullValue = Nothing
        Me.TotalTesoreriaDetFinMP.DefaultCellStyle = DataGridViewCellStyle45
        Me.TotalTesoreriaDetFinMP.HeaderText = "Total UF"
        Me.TotalTesoreriaDetFinMP.Name = "TotalTesoreriaDetFinMP"
        Me.TotalTesoreriaDetFinMP.ReadOnly = True
        Me.TotalTesoreriaDetFinMP.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TotalTesoreriaDetFinMP.Width = 70
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Estado.Width = 70
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "Estado Aprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'TotalTesoreriaDetFinMPais
        '
        Me.TotalTesoreriaDetFinMPais.DataPropertyName = "TotalTesoreriaDetFinMPais"
        Me.TotalTesoreriaDetFinMPais.HeaderText = "TotalTesoreriaDetFinMPais"
        Me.TotalTesoreriaDetFinMPais.Name = "TotalTesoreriaDetFinMPais"
        Me.TotalTesoreriaDetFinMPais.ReadOnly = True
        Me.TotalTesoreriaDetFinMPais.Visible = False
        '
        'MonedaProy
        '
        Me.MonedaProy.DataPropertyName = "MonedaProy"
        Me.MonedaProy.HeaderText = "MonedaProy"
        Me.MonedaProy.Name = "MonedaProy"
        Me.MonedaProy.ReadOnly = True
        Me.MonedaProy.Visible = False
        '
        'monedaPais
        '
        Me.monedaPais.DataPropertyName = "monedaPais"
        Me.monedaPais.HeaderText = "monedaPais"
        Me.monedaPais.Name = "monedaPais"
        Me.monedaPais.ReadOnly = True
        Me.monedaPais.Visible = False
        '
        'Total
        '
        Me.Total.DataPropertyName = "Total"
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Visible = False
        '
        'Pie
        '
        Me.Pie.DataPropertyName = "Pie"
        Me.Pie.HeaderText = "Pie"
        Me.Pie.Name = "Pie"
        Me.Pie.ReadOnly = True
        Me.Pie.Visible = False
        '
        'Reserva
        '
        Me.Reserva.DataPropertyName = "Reserva"
        Me.Reserva.HeaderText = "Reserva"
        Me.Reserva.Name = "Reserva"
        Me.Reserva.ReadOnly = True
        Me.Reserva.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1049, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 12
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(84, 92)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(130, 20)
        Me.TxtNombre.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 237
        Me.Label9.Text = "Nombre"
        '
        'TxtNroAdm
        '
        Me.TxtNroAdm.Location = New System.Drawing.Point(84, 143)
        Me.TxtNroAdm.Name = "TxtNroAdm"
        Me.TxtNroAdm.Size = New System.Drawing.Size(130, 20)
        Me.TxtNroAdm.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 148)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 239
        Me.Label10.Text = "Nº Admin"
        '
        'txtIdFinanciamiento
        '
        Me.txtIdFinanciamiento.Location = New System.Drawing.Point(407, 47)
        Me.txtIdFinanciamiento.Name = "txtIdFinanciamiento"
        Me.txtIdFinanciamiento.Size = New System.Drawing.Size(121, 20)
        Me.txtIdFinanciamiento.TabIndex = 243
        Me.txtIdFinanciamiento.Visible = False
        '
        'txtIdDetFinanciamiento
        '
        Me.txtIdDetFinanciamiento.Location = New System.Drawing.Point(280, 47)
        Me.txtIdDetFinanciamiento.Name = "txtIdDetFinanciamiento"
        Me.txtIdDetFinanciamiento.Size = New System.Drawing.Size(121, 20)
        Me.txtIdDetFinanciamiento.TabIndex = 242
        Me.txtIdDetFinanciamiento.Visible = False
        '
        'ComboProyecto
        '
        Me.ComboProyecto.FormattingEnabled = True
        Me.ComboProyecto.Location = New System.Drawing.Point(84, 219)
        Me.ComboProyecto.Name = "ComboProyecto"
        Me.ComboProyecto.Size = New System.Drawing.Size(130, 21)
        Me.ComboProyecto.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 273)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 246
        Me.Label5.Text = "Aprobado"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 247
        Me.Label7.Text = "Razon Social"
        '
        'TxtRazonSocial
        '
        Me.TxtRazonSocial.Location = New System.Drawing.Point(84, 117)
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Size = New System.Drawing.Size(130, 20)
        Me.TxtRazonSocial.TabIndex = 5
        '
        'ComboEstado
        '
        Me.ComboEstado.FormattingEnabled = True
        Me.ComboEstado.Location = New System.Drawing.Point(84, 246)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(130, 21)
        Me.ComboEstado.TabIndex = 11
        '
        'ComboEstadoAprobado
        '
        Me.ComboEstadoAprobado.FormattingEnabled = True
        Me.ComboEstadoAprobado.Location = New System.Drawing.Point(84, 270)
        Me.ComboEstadoAprobado.Name = "ComboEstadoAprobado"
        Me.ComboEstadoAprobado.Size = New System.Drawing.Size(130, 21)
        Me.ComboEstadoAprobado.TabIndex = 12
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Enabled = False
        Me.TxtIdAdmin.Location = New System.Drawing.Point(543, 47)
        Me.TxtIdAdmin.MaxLength = 20
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.ReadOnly = True
        Me.TxtIdAdmin.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdAdmin.TabIndex = 666
        Me.TxtIdAdmin.Visible = False
        '
        'TxtNroAdmin
        '
        Me.TxtNroAdmin.Enabled = False
        Me.TxtNroAdmin.Location = New System.Drawing.Point(588, 47)
        Me.TxtNroAdmin.Name = "TxtNroAdmin"
        Me.TxtNroAdmin.ReadOnly = True
        Me.TxtNroAdmin.Size = New System.Drawing.Size(30, 20)
        Me.TxtNroAdmin.TabIndex = 667
        Me.TxtNroAdmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNroAdmin.Visible = False
        '
        'TxtIdTesoreria
        '
        Me.TxtIdTesoreria.Enabled = False
        Me.TxtIdTesoreria.Location = New System.Drawing.Point(624, 47)
        Me.TxtIdTesoreria.MaxLength = 20
        Me.TxtIdTesoreria.Name = "TxtIdTesoreria"
        Me.TxtIdTesoreria.ReadOnly = True
        Me.TxtIdTesoreria.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdTesoreria.TabIndex = 668
        Me.TxtIdTesoreria.Visible = False
        '
        'txtRut
        '
        Me.txtRut.Location = New System.Drawing.Point(84, 297)
        Me.txtRut.Name = "txtRut"
        Me.txtRut.Size = New System.Drawing.Size(130, 20)
        Me.txtRut.TabIndex = 669
        Me.txtRut.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 393)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1131, 32)
        Me.PictureBox4.TabIndex = 234
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(4, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(219, 256)
        Me.PictureBox1.TabIndex = 223
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1887, 37)
        Me.PictureBox3.TabIndex = 233
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1131, 43)
        Me.PictureBox2.TabIndex = 231
        Me.PictureBox2.TabStop = False
        '
        'FormVITesoreriaB1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1131, 425)
        Me.Controls.Add(Me.txtRut)
        Me.Controls.Add(Me.TxtIdTesoreria)
        Me.Controls.Add(Me.TxtNroAdmin)
        Me.Controls.Add(Me.TxtIdAdmin)
        Me.Controls.Add(Me.ComboEstadoAprobado)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.TxtRazonSocial)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboProyecto)
        Me.Controls.Add(Me.txtIdFinanciamiento)
        Me.Controls.Add(Me.txtIdDetFinanciamiento)
        Me.Controls.Add(Me.TxtNroAdm)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MinimizeBox = False
        Me.Name = "FormVITesoreriaB1"
        Me.Text = "Búsqueda de Tesorería"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtNroAdm As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtIdFinanciamiento As System.Windows.Forms.TextBox
    Friend WithEvents txtIdDetFinanciamiento As System.Windows.Forms.TextBox
    Friend WithEvents ComboProyecto As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtRazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents ComboEstadoAprobado As System.Windows.Forms.ComboBox
    Friend WithEvents TxtIdAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdTesoreria As System.Windows.Forms.TextBox
    Friend WithEvents txtRut As System.Windows.Forms.TextBox
    Friend WithEvents IdTesoreria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdFinanciamiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RazonSocial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalTesoreriaDetFinMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalTesoreriaDetFinMPais As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MonedaProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents monedaPais As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Reserva As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
