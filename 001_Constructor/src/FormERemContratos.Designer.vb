<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemContrato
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Comboestado = New System.Windows.Forms.ComboBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonActualizar = New System.Windows.Forms.Button
        Me.ButtonElim = New System.Windows.Forms.Button
        Me.ButtonEdit = New System.Windows.Forms.Button
        Me.TxtNficha = New System.Windows.Forms.TextBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.txtDescripcion = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtIdContrato = New System.Windows.Forms.TextBox
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.DGVParam = New System.Windows.Forms.DataGridView
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdContrato = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdContdet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdParametro = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDato = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Largo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Uso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obligatorio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboTipoPlazoContrato = New System.Windows.Forms.ComboBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.DGVBuscarV = New System.Windows.Forms.DataGridView
        Me.CodVar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdCondet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idcontrato2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cliente2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.empresa2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nombre2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RemVarEstado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Uso2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Valor2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.DTPFechaVcto = New System.Windows.Forms.DateTimePicker
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtNombreCompleto = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecibe = New System.Windows.Forms.Button
        Me.CombotipoContrato = New System.Windows.Forms.TextBox
        Me.ComboBoxFormato = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVParam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscarV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Comboestado
        '
        Me.Comboestado.FormattingEnabled = True
        Me.Comboestado.Location = New System.Drawing.Point(43, 9)
        Me.Comboestado.Name = "Comboestado"
        Me.Comboestado.Size = New System.Drawing.Size(90, 21)
        Me.Comboestado.TabIndex = 544
        Me.Comboestado.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(797, 6)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 542
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonActualizar)
        Me.Panel1.Controls.Add(Me.ButtonElim)
        Me.Panel1.Controls.Add(Me.ButtonEdit)
        Me.Panel1.Location = New System.Drawing.Point(746, 187)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(82, 151)
        Me.Panel1.TabIndex = 543
        '
        'ButtonActualizar
        '
        Me.ButtonActualizar.Location = New System.Drawing.Point(5, 67)
        Me.ButtonActualizar.Name = "ButtonActualizar"
        Me.ButtonActualizar.Size = New System.Drawing.Size(66, 23)
        Me.ButtonActualizar.TabIndex = 533
        Me.ButtonActualizar.Text = "Actualizar"
        Me.ButtonActualizar.UseVisualStyleBackColor = True
        '
        'ButtonElim
        '
        Me.ButtonElim.Location = New System.Drawing.Point(5, 38)
        Me.ButtonElim.Name = "ButtonElim"
        Me.ButtonElim.Size = New System.Drawing.Size(66, 23)
        Me.ButtonElim.TabIndex = 532
        Me.ButtonElim.Text = "Limpiar"
        Me.ButtonElim.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(5, 9)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(66, 23)
        Me.ButtonEdit.TabIndex = 531
        Me.ButtonEdit.Text = "Editar"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'TxtNficha
        '
        Me.TxtNficha.Location = New System.Drawing.Point(82, 9)
        Me.TxtNficha.Name = "TxtNficha"
        Me.TxtNficha.Size = New System.Drawing.Size(69, 20)
        Me.TxtNficha.TabIndex = 533
        Me.TxtNficha.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-14, 42)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1163, 31)
        Me.PictureBox3.TabIndex = 540
        Me.PictureBox3.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-14, -9)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(893, 50)
        Me.PictureBox5.TabIndex = 546
        Me.PictureBox5.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(682, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 23)
        Me.Label12.TabIndex = 547
        Me.Label12.Text = "Contrato"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-14, 554)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(893, 46)
        Me.PictureBox2.TabIndex = 548
        Me.PictureBox2.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(764, 48)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 552
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(137, 58)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(285, 20)
        Me.txtDescripcion.TabIndex = 553
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 554
        Me.Label1.Text = "Notas"
        '
        'TxtIdContrato
        '
        Me.TxtIdContrato.Location = New System.Drawing.Point(494, 70)
        Me.TxtIdContrato.Name = "TxtIdContrato"
        Me.TxtIdContrato.Size = New System.Drawing.Size(100, 20)
        Me.TxtIdContrato.TabIndex = 555
        Me.TxtIdContrato.Visible = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(694, 48)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 556
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(19, 47)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 557
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(101, 48)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 558
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(523, 73)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 560
        Me.TextBox1.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 183)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 16)
        Me.Label13.TabIndex = 566
        Me.Label13.Text = "Parámetros a Llenar"
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(7, 178)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(840, 170)
        Me.PictureBox4.TabIndex = 567
        Me.PictureBox4.TabStop = False
        '
        'DGVParam
        '
        Me.DGVParam.AllowUserToAddRows = False
        Me.DGVParam.AllowUserToDeleteRows = False
        Me.DGVParam.AllowUserToOrderColumns = True
        Me.DGVParam.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVParam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParam.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.IdContrato, Me.IdContdet, Me.IdParametro, Me.Cliente, Me.Empresa, Me.Nombre, Me.TipoDato, Me.Largo, Me.Estado, Me.Uso, Me.Valor, Me.Obligatorio})
        Me.DGVParam.Location = New System.Drawing.Point(7, 201)
        Me.DGVParam.Name = "DGVParam"
        Me.DGVParam.ReadOnly = True
        Me.DGVParam.RowHeadersWidth = 10
        Me.DGVParam.RowTemplate.Height = 15
        Me.DGVParam.Size = New System.Drawing.Size(716, 137)
        Me.DGVParam.TabIndex = 536
        '
        'Id
        '
        Me.Id.DataPropertyName = "IdParametro"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        '
        'IdContrato
        '
        Me.IdContrato.DataPropertyName = "IdContrato"
        Me.IdContrato.HeaderText = "IdContrato"
        Me.IdContrato.Name = "IdContrato"
        Me.IdContrato.ReadOnly = True
        Me.IdContrato.Visible = False
        '
        'IdContdet
        '
        Me.IdContdet.DataPropertyName = "IdContdet"
        Me.IdContdet.HeaderText = "IdContdet"
        Me.IdContdet.Name = "IdContdet"
        Me.IdContdet.ReadOnly = True
        Me.IdContdet.Visible = False
        '
        'IdParametro
        '
        Me.IdParametro.DataPropertyName = "IdParametro"
        Me.IdParametro.HeaderText = "IdParametro"
        Me.IdParametro.Name = "IdParametro"
        Me.IdParametro.ReadOnly = True
        Me.IdParametro.Visible = False
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        Me.Empresa.Visible = False
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 250
        '
        'TipoDato
        '
        Me.TipoDato.DataPropertyName = "TipoDato"
        Me.TipoDato.HeaderText = "TipoDato"
        Me.TipoDato.Name = "TipoDato"
        Me.TipoDato.ReadOnly = True
        Me.TipoDato.Visible = False
        Me.TipoDato.Width = 90
        '
        'Largo
        '
        Me.Largo.DataPropertyName = "Largo"
        Me.Largo.HeaderText = "Largo"
        Me.Largo.Name = "Largo"
        Me.Largo.ReadOnly = True
        Me.Largo.Visible = False
        Me.Largo.Width = 70
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Visible = False
        '
        'Uso
        '
        Me.Uso.DataPropertyName = "Uso"
        Me.Uso.HeaderText = "Uso"
        Me.Uso.Name = "Uso"
        Me.Uso.ReadOnly = True
        Me.Uso.Visible = False
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 350
        '
        'Obligatorio
        '
        Me.Obligatorio.DataPropertyName = "Obligatorio"
        Me.Obligatorio.HeaderText = "Obligatorio"
        Me.Obligatorio.Name = "Obligatorio"
        Me.Obligatorio.ReadOnly = True
        Me.Obligatorio.Visible = False
        Me.Obligatorio.Width = 80
        '
        'ComboTipoPlazoContrato
        '
        Me.ComboTipoPlazoContrato.FormattingEnabled = True
        Me.ComboTipoPlazoContrato.Location = New System.Drawing.Point(566, 70)
        Me.ComboTipoPlazoContrato.Name = "ComboTipoPlazoContrato"
        Me.ComboTipoPlazoContrato.Size = New System.Drawing.Size(143, 21)
        Me.ComboTipoPlazoContrato.TabIndex = 569
        Me.ComboTipoPlazoContrato.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox6.Location = New System.Drawing.Point(7, 354)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox6.TabIndex = 573
        Me.PictureBox6.TabStop = False
        '
        'DGVBuscarV
        '
        Me.DGVBuscarV.AllowUserToAddRows = False
        Me.DGVBuscarV.AllowUserToDeleteRows = False
        Me.DGVBuscarV.AllowUserToOrderColumns = True
        Me.DGVBuscarV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscarV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodVar, Me.IdCondet, Me.idcontrato2, Me.cliente2, Me.empresa2, Me.nombre2, Me.RemVarEstado, Me.Uso2, Me.Valor2})
        Me.DGVBuscarV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVBuscarV.Location = New System.Drawing.Point(7, 389)
        Me.DGVBuscarV.Name = "DGVBuscarV"
        Me.DGVBuscarV.RowHeadersWidth = 10
        Me.DGVBuscarV.RowTemplate.Height = 15
        Me.DGVBuscarV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVBuscarV.Size = New System.Drawing.Size(722, 159)
        Me.DGVBuscarV.TabIndex = 572
        '
        'CodVar
        '
        Me.CodVar.DataPropertyName = "CodVar"
        Me.CodVar.HeaderText = "Cod"
        Me.CodVar.Name = "CodVar"
        Me.CodVar.Width = 50
        '
        'IdCondet
        '
        Me.IdCondet.DataPropertyName = "IdCondet"
        Me.IdCondet.HeaderText = "IdCondet"
        Me.IdCondet.Name = "IdCondet"
        Me.IdCondet.Visible = False
        '
        'idcontrato2
        '
        Me.idcontrato2.DataPropertyName = "idcontrato2"
        Me.idcontrato2.HeaderText = "idcontrato2"
        Me.idcontrato2.Name = "idcontrato2"
        Me.idcontrato2.Visible = False
        '
        'cliente2
        '
        Me.cliente2.DataPropertyName = "cliente2"
        Me.cliente2.HeaderText = "cliente2"
        Me.cliente2.Name = "cliente2"
        Me.cliente2.Visible = False
        '
        'empresa2
        '
        Me.empresa2.DataPropertyName = "empresa2"
        Me.empresa2.HeaderText = "empresa2"
        Me.empresa2.Name = "empresa2"
        Me.empresa2.Visible = False
        '
        'nombre2
        '
        Me.nombre2.DataPropertyName = "nombre2"
        Me.nombre2.HeaderText = "Nombre"
        Me.nombre2.Name = "nombre2"
        Me.nombre2.Width = 400
        '
        'RemVarEstado
        '
        Me.RemVarEstado.DataPropertyName = "Estado2"
        Me.RemVarEstado.HeaderText = "Estado"
        Me.RemVarEstado.Name = "RemVarEstado"
        Me.RemVarEstado.Visible = False
        Me.RemVarEstado.Width = 60
        '
        'Uso2
        '
        Me.Uso2.DataPropertyName = "Uso2"
        Me.Uso2.HeaderText = "Uso2"
        Me.Uso2.Name = "Uso2"
        Me.Uso2.Visible = False
        '
        'Valor2
        '
        Me.Valor2.DataPropertyName = "Valor2"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Valor2.DefaultCellStyle = DataGridViewCellStyle3
        Me.Valor2.HeaderText = "Valor"
        Me.Valor2.Name = "Valor2"
        Me.Valor2.Width = 150
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 359)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 16)
        Me.Label2.TabIndex = 574
        Me.Label2.Text = "Variables a llenar"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaVcto)
        Me.PanelCabeza.Controls.Add(Me.DTPFecha)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCompleto)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaRecibe)
        Me.PanelCabeza.Controls.Add(Me.CombotipoContrato)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Controls.Add(Me.txtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoPlazoContrato)
        Me.PanelCabeza.Controls.Add(Me.TextBox1)
        Me.PanelCabeza.Controls.Add(Me.TxtIdContrato)
        Me.PanelCabeza.Location = New System.Drawing.Point(7, 80)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(840, 86)
        Me.PanelCabeza.TabIndex = 575
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 576
        Me.Label4.Text = "Nombre"
        '
        'DTPFechaVcto
        '
        Me.DTPFechaVcto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVcto.Location = New System.Drawing.Point(581, 60)
        Me.DTPFechaVcto.Name = "DTPFechaVcto"
        Me.DTPFechaVcto.Size = New System.Drawing.Size(123, 20)
        Me.DTPFechaVcto.TabIndex = 575
        Me.DTPFechaVcto.Visible = False
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(581, 36)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(123, 20)
        Me.DTPFecha.TabIndex = 573
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(491, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 571
        Me.Label6.Text = "Fecha Termino "
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(491, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 571
        Me.Label5.Text = "Fecha"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 13)
        Me.Label19.TabIndex = 571
        Me.Label19.Text = "Tipo"
        '
        'TxtNombreCompleto
        '
        Me.TxtNombreCompleto.Location = New System.Drawing.Point(137, 9)
        Me.TxtNombreCompleto.Name = "TxtNombreCompleto"
        Me.TxtNombreCompleto.ReadOnly = True
        Me.TxtNombreCompleto.Size = New System.Drawing.Size(619, 20)
        Me.TxtNombreCompleto.TabIndex = 570
        '
        'ButtonAyudaRecibe
        '
        Me.ButtonAyudaRecibe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecibe.Location = New System.Drawing.Point(435, 30)
        Me.ButtonAyudaRecibe.Name = "ButtonAyudaRecibe"
        Me.ButtonAyudaRecibe.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecibe.TabIndex = 554
        Me.ButtonAyudaRecibe.Text = "?"
        Me.ButtonAyudaRecibe.UseVisualStyleBackColor = True
        '
        'CombotipoContrato
        '
        Me.CombotipoContrato.Location = New System.Drawing.Point(137, 33)
        Me.CombotipoContrato.MaxLength = 50
        Me.CombotipoContrato.Name = "CombotipoContrato"
        Me.CombotipoContrato.ReadOnly = True
        Me.CombotipoContrato.Size = New System.Drawing.Size(285, 20)
        Me.CombotipoContrato.TabIndex = 553
        '
        'ComboBoxFormato
        '
        Me.ComboBoxFormato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFormato.FormattingEnabled = True
        Me.ComboBoxFormato.Location = New System.Drawing.Point(284, 47)
        Me.ComboBoxFormato.Name = "ComboBoxFormato"
        Me.ComboBoxFormato.Size = New System.Drawing.Size(364, 21)
        Me.ComboBoxFormato.TabIndex = 555
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Location = New System.Drawing.Point(185, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 576
        Me.Label3.Text = "Formato Impresión"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 35)
        Me.Button1.TabIndex = 591
        Me.Button1.Text = "Calcula Imponible desde Liquido"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(735, 389)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(112, 151)
        Me.Panel2.TabIndex = 592
        '
        'FormERemContrato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 576)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxFormato)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.DGVBuscarV)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtNficha)
        Me.Controls.Add(Me.Comboestado)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.DGVParam)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Name = "FormERemContrato"
        Me.Text = "Contrato"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVParam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscarV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Comboestado As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonElim As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents TxtNficha As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdContrato As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonActualizar As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVParam As System.Windows.Forms.DataGridView
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdContrato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdContdet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdParametro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Largo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Uso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obligatorio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboTipoPlazoContrato As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscarV As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents ButtonAyudaRecibe As System.Windows.Forms.Button
    Friend WithEvents CombotipoContrato As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxFormato As System.Windows.Forms.ComboBox
    Friend WithEvents CodVar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCondet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idcontrato2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cliente2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents empresa2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RemVarEstado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Uso2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaVcto As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCompleto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
