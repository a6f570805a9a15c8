<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormETratoCuadrilla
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ComboBoxOrden = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtMes = New System.Windows.Forms.TextBox
        Me.txtRut = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBoxObra = New System.Windows.Forms.ComboBox
        Me.ComboBoxestado = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtCargo1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtApellido2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.TxtApellido1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Nficha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Apellido1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Apellido2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombres = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cargo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cuadrilla = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Porcentaje = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Asiste = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Capataz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdTratero = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idFicha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.DtpFecha = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtcapataz = New System.Windows.Forms.TextBox
        Me.ButtonDuplicar = New System.Windows.Forms.Button
        Me.DTPFechaDup = New System.Windows.Forms.DateTimePicker
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.PanelEditarNro = New System.Windows.Forms.Panel
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.ButtonSalirNro = New System.Windows.Forms.Button
        Me.ButtonGrabarNro = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.LblConvMoneda = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEditarNro.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBoxOrden
        '
        Me.ComboBoxOrden.FormattingEnabled = True
        Me.ComboBoxOrden.Location = New System.Drawing.Point(21, 314)
        Me.ComboBoxOrden.Name = "ComboBoxOrden"
        Me.ComboBoxOrden.Size = New System.Drawing.Size(171, 21)
        Me.ComboBoxOrden.TabIndex = 174
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(38, 294)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 13)
        Me.Label10.TabIndex = 173
        Me.Label10.Text = "Ordenar Pantalla Por"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(219, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 170
        Me.Label8.Text = "Mes"
        '
        'TxtMes
        '
        Me.TxtMes.Location = New System.Drawing.Point(252, 81)
        Me.TxtMes.Name = "TxtMes"
        Me.TxtMes.ReadOnly = True
        Me.TxtMes.Size = New System.Drawing.Size(81, 20)
        Me.TxtMes.TabIndex = 169
        '
        'txtRut
        '
        Me.txtRut.Location = New System.Drawing.Point(98, 157)
        Me.txtRut.Name = "txtRut"
        Me.txtRut.Size = New System.Drawing.Size(104, 20)
        Me.txtRut.TabIndex = 167
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 168
        Me.Label7.Text = "Rut"
        '
        'ComboBoxObra
        '
        Me.ComboBoxObra.Enabled = False
        Me.ComboBoxObra.FormattingEnabled = True
        Me.ComboBoxObra.Location = New System.Drawing.Point(99, 181)
        Me.ComboBoxObra.Name = "ComboBoxObra"
        Me.ComboBoxObra.Size = New System.Drawing.Size(104, 21)
        Me.ComboBoxObra.TabIndex = 166
        '
        'ComboBoxestado
        '
        Me.ComboBoxestado.FormattingEnabled = True
        Me.ComboBoxestado.Location = New System.Drawing.Point(99, 234)
        Me.ComboBoxestado.Name = "ComboBoxestado"
        Me.ComboBoxestado.Size = New System.Drawing.Size(104, 21)
        Me.ComboBoxestado.TabIndex = 165
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 238)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 164
        Me.Label6.Text = "Vigente"
        '
        'TxtCargo1
        '
        Me.TxtCargo1.Location = New System.Drawing.Point(99, 208)
        Me.TxtCargo1.Name = "TxtCargo1"
        Me.TxtCargo1.Size = New System.Drawing.Size(104, 20)
        Me.TxtCargo1.TabIndex = 162
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "Cargo"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(8, 186)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 161
        Me.LabelObra.Text = "Obra"
        '
        'TxtApellido2
        '
        Me.TxtApellido2.Location = New System.Drawing.Point(98, 132)
        Me.TxtApellido2.Name = "TxtApellido2"
        Me.TxtApellido2.Size = New System.Drawing.Size(104, 20)
        Me.TxtApellido2.TabIndex = 159
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "Apellido Mat."
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(1079, 47)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 149
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-22, 508)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1216, 32)
        Me.PictureBox4.TabIndex = 158
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(986, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 23)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "Cuadrillas"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-5, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1199, 45)
        Me.PictureBox2.TabIndex = 155
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(169, 49)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(72, 23)
        Me.ButtonImprimir.TabIndex = 152
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(9, 49)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(76, 23)
        Me.ButtonNuevo.TabIndex = 151
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(60, 351)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 147
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtApellido1
        '
        Me.TxtApellido1.Location = New System.Drawing.Point(98, 107)
        Me.TxtApellido1.Name = "TxtApellido1"
        Me.TxtApellido1.Size = New System.Drawing.Size(104, 20)
        Me.TxtApellido1.TabIndex = 146
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "Apellido Pat."
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(214, 381)
        Me.PictureBox1.TabIndex = 153
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(990, 47)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 150
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonEditar.Visible = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nficha, Me.Apellido1, Me.Apellido2, Me.Nombres, Me.Rut, Me.Cargo, Me.Cuadrilla, Me.Porcentaje, Me.Asiste, Me.IdPer, Me.Capataz, Me.Estado, Me.Notas, Me.Obra, Me.Cliente, Me.Empresa, Me.IdTratero, Me.idFicha})
        Me.DGVBuscar.Location = New System.Drawing.Point(219, 104)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowHeadersWidth = 10
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGVBuscar.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(956, 392)
        Me.DGVBuscar.TabIndex = 148
        '
        'Nficha
        '
        Me.Nficha.DataPropertyName = "Nficha"
        Me.Nficha.HeaderText = "N°Ficha"
        Me.Nficha.Name = "Nficha"
        Me.Nficha.Width = 50
        '
        'Apellido1
        '
        Me.Apellido1.DataPropertyName = "Apellido1"
        Me.Apellido1.HeaderText = "Apellido Pat."
        Me.Apellido1.Name = "Apellido1"
        '
        'Apellido2
        '
        Me.Apellido2.DataPropertyName = "Apellido2"
        Me.Apellido2.HeaderText = "Apellido Mat."
        Me.Apellido2.Name = "Apellido2"
        '
        'Nombres
        '
        Me.Nombres.DataPropertyName = "Nombres"
        Me.Nombres.HeaderText = "Nombres"
        Me.Nombres.Name = "Nombres"
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        '
        'Cargo
        '
        Me.Cargo.DataPropertyName = "Cargo1"
        Me.Cargo.HeaderText = "Cargo"
        Me.Cargo.Name = "Cargo"
        '
        'Cuadrilla
        '
        Me.Cuadrilla.DataPropertyName = "NumeroCuadrilla"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Cuadrilla.DefaultCellStyle = DataGridViewCellStyle12
        Me.Cuadrilla.HeaderText = "Cuadrilla"
        Me.Cuadrilla.Name = "Cuadrilla"
        Me.Cuadrilla.Width = 60
        '
        'Porcentaje
        '
        Me.Porcentaje.DataPropertyName = "Porcentaje"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.Porcentaje.DefaultCellStyle = DataGridViewCellStyle13
        Me.Porcentaje.HeaderText = "%"
        Me.Porcentaje.Name = "Porcentaje"
        Me.Porcentaje.Width = 60
        '
        'Asiste
        '
        Me.Asiste.DataPropertyName = "Asiste"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.NullValue = "0"
        Me.Asiste.DefaultCellStyle = DataGridViewCellStyle14
        Me.Asiste.FalseValue = "0"
        Me.Asiste.HeaderText = "Asiste"
        Me.Asiste.IndeterminateValue = ""
        Me.Asiste.Name = "Asiste"
        Me.Asiste.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Asiste.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Asiste.TrueValue = "1"
        Me.Asiste.Width = 43
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.Visible = False
        '
        'Capataz
        '
        Me.Capataz.DataPropertyName = "Capataz"
        Me.Capataz.HeaderText = "Capataz"
        Me.Capataz.Name = "Capataz"
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        DataGridViewCellStyle15.NullValue = "Vigente"
        Me.Estado.DefaultCellStyle = DataGridViewCellStyle15
        Me.Estado.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.Estado.FillWeight = 200.0!
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Items.AddRange(New Object() {"Vigente", "Finiquitado", "Inactivo"})
        Me.Estado.Name = "Estado"
        Me.Estado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Estado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Notas
        '
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        '
        'Obra
        '
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.Visible = False
        Me.Obra.Width = 40
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.Visible = False
        '
        'IdTratero
        '
        Me.IdTratero.DataPropertyName = "IdTratero"
        Me.IdTratero.HeaderText = "IdTratero"
        Me.IdTratero.Name = "IdTratero"
        Me.IdTratero.Visible = False
        '
        'idFicha
        '
        Me.idFicha.DataPropertyName = "idFicha"
        Me.idFicha.HeaderText = "idFicha"
        Me.idFicha.Name = "idFicha"
        Me.idFicha.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-5, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1183, 31)
        Me.PictureBox3.TabIndex = 157
        Me.PictureBox3.TabStop = False
        '
        'DtpFecha
        '
        Me.DtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecha.Location = New System.Drawing.Point(380, 80)
        Me.DtpFecha.Name = "DtpFecha"
        Me.DtpFecha.Size = New System.Drawing.Size(91, 20)
        Me.DtpFecha.TabIndex = 175
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(351, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 13)
        Me.Label9.TabIndex = 176
        Me.Label9.Text = "Dia"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 264)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 177
        Me.Label11.Text = "Capataz"
        '
        'txtcapataz
        '
        Me.txtcapataz.Location = New System.Drawing.Point(99, 261)
        Me.txtcapataz.Name = "txtcapataz"
        Me.txtcapataz.Size = New System.Drawing.Size(104, 20)
        Me.txtcapataz.TabIndex = 178
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(614, 77)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonDuplicar.TabIndex = 179
        Me.ButtonDuplicar.Text = "Duplicar a :"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'DTPFechaDup
        '
        Me.DTPFechaDup.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDup.Location = New System.Drawing.Point(702, 79)
        Me.DTPFechaDup.Name = "DTPFechaDup"
        Me.DTPFechaDup.Size = New System.Drawing.Size(80, 20)
        Me.DTPFechaDup.TabIndex = 180
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(243, 49)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(73, 23)
        Me.ButtonEliminar.TabIndex = 181
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'PanelEditarNro
        '
        Me.PanelEditarNro.BackColor = System.Drawing.SystemColors.Control
        Me.PanelEditarNro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelEditarNro.Controls.Add(Me.DateTimePicker2)
        Me.PanelEditarNro.Controls.Add(Me.Label14)
        Me.PanelEditarNro.Controls.Add(Me.DateTimePicker1)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox5)
        Me.PanelEditarNro.Controls.Add(Me.ButtonSalirNro)
        Me.PanelEditarNro.Controls.Add(Me.ButtonGrabarNro)
        Me.PanelEditarNro.Controls.Add(Me.Label12)
        Me.PanelEditarNro.Controls.Add(Me.LblConvMoneda)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox6)
        Me.PanelEditarNro.Location = New System.Drawing.Point(486, 47)
        Me.PanelEditarNro.Name = "PanelEditarNro"
        Me.PanelEditarNro.Size = New System.Drawing.Size(416, 159)
        Me.PanelEditarNro.TabIndex = 183
        Me.PanelEditarNro.Visible = False
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(252, 61)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(91, 20)
        Me.DateTimePicker2.TabIndex = 184
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(211, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 13)
        Me.Label14.TabIndex = 185
        Me.Label14.Text = "Hasta"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(107, 61)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(91, 20)
        Me.DateTimePicker1.TabIndex = 184
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-2, 126)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox5.TabIndex = 182
        Me.PictureBox5.TabStop = False
        '
        'ButtonSalirNro
        '
        Me.ButtonSalirNro.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirNro.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonSalirNro.FlatAppearance.BorderSize = 0
        Me.ButtonSalirNro.Location = New System.Drawing.Point(373, 3)
        Me.ButtonSalirNro.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonSalirNro.Name = "ButtonSalirNro"
        Me.ButtonSalirNro.Size = New System.Drawing.Size(33, 20)
        Me.ButtonSalirNro.TabIndex = 180
        Me.ButtonSalirNro.Text = "X"
        Me.ButtonSalirNro.UseVisualStyleBackColor = False
        '
        'ButtonGrabarNro
        '
        Me.ButtonGrabarNro.Location = New System.Drawing.Point(146, 100)
        Me.ButtonGrabarNro.Name = "ButtonGrabarNro"
        Me.ButtonGrabarNro.Size = New System.Drawing.Size(129, 20)
        Me.ButtonGrabarNro.TabIndex = 179
        Me.ButtonGrabarNro.Text = "Calcular"
        Me.ButtonGrabarNro.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(48, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 177
        Me.Label12.Text = "Desde"
        '
        'LblConvMoneda
        '
        Me.LblConvMoneda.AutoSize = True
        Me.LblConvMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConvMoneda.Location = New System.Drawing.Point(91, 32)
        Me.LblConvMoneda.Name = "LblConvMoneda"
        Me.LblConvMoneda.Size = New System.Drawing.Size(220, 13)
        Me.LblConvMoneda.TabIndex = 174
        Me.LblConvMoneda.Text = "Indique Periodo y Cuadrilla a Calcular"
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
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(383, 48)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 23)
        Me.Button1.TabIndex = 184
        Me.Button1.Text = "Calcular "
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(87, 49)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 23)
        Me.Button2.TabIndex = 185
        Me.Button2.Text = "Sel. Multiple"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FormETratoCuadrilla
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1174, 529)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PanelEditarNro)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.DTPFechaDup)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.txtcapataz)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.DtpFecha)
        Me.Controls.Add(Me.ComboBoxOrden)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtMes)
        Me.Controls.Add(Me.txtRut)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBoxObra)
        Me.Controls.Add(Me.ComboBoxestado)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtCargo1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.TxtApellido2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.TxtApellido1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormETratoCuadrilla"
        Me.Text = "Cuadrillas"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEditarNro.ResumeLayout(False)
        Me.PanelEditarNro.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxOrden As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtMes As System.Windows.Forms.TextBox
    Friend WithEvents txtRut As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxObra As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxestado As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCargo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtApellido2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtApellido1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents DtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtcapataz As System.Windows.Forms.TextBox
    Friend WithEvents ButtonDuplicar As System.Windows.Forms.Button
    Friend WithEvents DTPFechaDup As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents Nficha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apellido1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apellido2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombres As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cargo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cuadrilla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Porcentaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Asiste As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Capataz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdTratero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idFicha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelEditarNro As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSalirNro As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabarNro As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblConvMoneda As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
