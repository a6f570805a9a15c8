<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIParametrosRecibeE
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtNficha = New System.Windows.Forms.TextBox()
        Me.Comboestado = New System.Windows.Forms.ComboBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.ComboTipoPlazoContrato = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Labeltext = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DTPFechaVcto = New System.Windows.Forms.DateTimePicker()
        Me.LabelFvcto = New System.Windows.Forms.Label()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.LabelFecha = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CombotipoContrato = New System.Windows.Forms.ComboBox()
        Me.TxtNombreCompleto = New System.Windows.Forms.TextBox()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.ButtonElim = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonActualizar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdContrato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdContdet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdParametro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Largo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Uso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obligatorio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.DGVBuscarV = New System.Windows.Forms.DataGridView()
        Me.CodVar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdCondet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idcontrato2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cliente2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.empresa2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RemVarEstado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Uso2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TxtIdContrato = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscarV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(695, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 23)
        Me.Label12.TabIndex = 552
        Me.Label12.Text = "Contrato"
        '
        'TxtNficha
        '
        Me.TxtNficha.Location = New System.Drawing.Point(95, 17)
        Me.TxtNficha.Name = "TxtNficha"
        Me.TxtNficha.Size = New System.Drawing.Size(69, 20)
        Me.TxtNficha.TabIndex = 548
        Me.TxtNficha.Visible = False
        '
        'Comboestado
        '
        Me.Comboestado.FormattingEnabled = True
        Me.Comboestado.Location = New System.Drawing.Point(56, 17)
        Me.Comboestado.Name = "Comboestado"
        Me.Comboestado.Size = New System.Drawing.Size(90, 21)
        Me.Comboestado.TabIndex = 550
        Me.Comboestado.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(810, 14)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 549
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(893, 50)
        Me.PictureBox5.TabIndex = 551
        Me.PictureBox5.TabStop = False
        '
        'ComboTipoPlazoContrato
        '
        Me.ComboTipoPlazoContrato.FormattingEnabled = True
        Me.ComboTipoPlazoContrato.Location = New System.Drawing.Point(432, 50)
        Me.ComboTipoPlazoContrato.Name = "ComboTipoPlazoContrato"
        Me.ComboTipoPlazoContrato.Size = New System.Drawing.Size(143, 21)
        Me.ComboTipoPlazoContrato.TabIndex = 576
        Me.ComboTipoPlazoContrato.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(554, 49)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 575
        Me.TextBox1.Visible = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(114, 50)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 574
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(32, 49)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 573
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(707, 50)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 572
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(777, 50)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 571
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1163, 31)
        Me.PictureBox3.TabIndex = 570
        Me.PictureBox3.TabStop = False
        '
        'Labeltext
        '
        Me.Labeltext.AutoSize = True
        Me.Labeltext.Location = New System.Drawing.Point(319, 156)
        Me.Labeltext.Name = "Labeltext"
        Me.Labeltext.Size = New System.Drawing.Size(37, 13)
        Me.Labeltext.TabIndex = 587
        Me.Labeltext.Text = "Fecha"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 586
        Me.Label4.Text = "Nombre"
        '
        'DTPFechaVcto
        '
        Me.DTPFechaVcto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVcto.Location = New System.Drawing.Point(190, 150)
        Me.DTPFechaVcto.Name = "DTPFechaVcto"
        Me.DTPFechaVcto.Size = New System.Drawing.Size(123, 20)
        Me.DTPFechaVcto.TabIndex = 585
        '
        'LabelFvcto
        '
        Me.LabelFvcto.AutoSize = True
        Me.LabelFvcto.Location = New System.Drawing.Point(5, 150)
        Me.LabelFvcto.Name = "LabelFvcto"
        Me.LabelFvcto.Size = New System.Drawing.Size(62, 13)
        Me.LabelFvcto.TabIndex = 584
        Me.LabelFvcto.Text = "Fecha Vcto"
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(190, 125)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(123, 20)
        Me.DTPFecha.TabIndex = 583
        '
        'LabelFecha
        '
        Me.LabelFecha.AutoSize = True
        Me.LabelFecha.Location = New System.Drawing.Point(5, 130)
        Me.LabelFecha.Name = "LabelFecha"
        Me.LabelFecha.Size = New System.Drawing.Size(37, 13)
        Me.LabelFecha.TabIndex = 582
        Me.LabelFecha.Text = "Fecha"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(342, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 581
        Me.Label1.Text = "Descripción"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(411, 107)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(347, 20)
        Me.txtDescripcion.TabIndex = 580
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 106)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 13)
        Me.Label19.TabIndex = 579
        Me.Label19.Text = "Tipo"
        '
        'CombotipoContrato
        '
        Me.CombotipoContrato.FormattingEnabled = True
        Me.CombotipoContrato.Location = New System.Drawing.Point(190, 102)
        Me.CombotipoContrato.Name = "CombotipoContrato"
        Me.CombotipoContrato.Size = New System.Drawing.Size(123, 21)
        Me.CombotipoContrato.TabIndex = 578
        '
        'TxtNombreCompleto
        '
        Me.TxtNombreCompleto.Location = New System.Drawing.Point(190, 79)
        Me.TxtNombreCompleto.Name = "TxtNombreCompleto"
        Me.TxtNombreCompleto.ReadOnly = True
        Me.TxtNombreCompleto.Size = New System.Drawing.Size(568, 20)
        Me.TxtNombreCompleto.TabIndex = 577
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Location = New System.Drawing.Point(-1, 75)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(821, 100)
        Me.PanelCabeza.TabIndex = 588
        '
        'ButtonElim
        '
        Me.ButtonElim.Location = New System.Drawing.Point(5, 42)
        Me.ButtonElim.Name = "ButtonElim"
        Me.ButtonElim.Size = New System.Drawing.Size(66, 23)
        Me.ButtonElim.TabIndex = 532
        Me.ButtonElim.Text = "Limpiar"
        Me.ButtonElim.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(5, 13)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(66, 23)
        Me.ButtonEdit.TabIndex = 531
        Me.ButtonEdit.Text = "Editar"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 178)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 16)
        Me.Label13.TabIndex = 591
        Me.Label13.Text = "Parámetros a Llenar"
        '
        'ButtonActualizar
        '
        Me.ButtonActualizar.Location = New System.Drawing.Point(5, 71)
        Me.ButtonActualizar.Name = "ButtonActualizar"
        Me.ButtonActualizar.Size = New System.Drawing.Size(66, 23)
        Me.ButtonActualizar.TabIndex = 533
        Me.ButtonActualizar.Text = "Actualizar"
        Me.ButtonActualizar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.IdContrato, Me.IdContdet, Me.IdParametro, Me.Cliente, Me.Empresa, Me.Nombre, Me.TipoDato, Me.Largo, Me.Estado, Me.Uso, Me.Valor, Me.Obligatorio})
        Me.DGVBuscar.Location = New System.Drawing.Point(9, 206)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 10
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(716, 151)
        Me.DGVBuscar.TabIndex = 589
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
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonActualizar)
        Me.Panel1.Controls.Add(Me.ButtonElim)
        Me.Panel1.Controls.Add(Me.ButtonEdit)
        Me.Panel1.Location = New System.Drawing.Point(742, 206)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(82, 151)
        Me.Panel1.TabIndex = 590
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(3, 197)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(840, 170)
        Me.PictureBox4.TabIndex = 592
        Me.PictureBox4.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 386)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 16)
        Me.Label2.TabIndex = 595
        Me.Label2.Text = "Variables a llenar"
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox6.Location = New System.Drawing.Point(3, 374)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(722, 40)
        Me.PictureBox6.TabIndex = 594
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
        Me.DGVBuscarV.Location = New System.Drawing.Point(3, 420)
        Me.DGVBuscarV.Name = "DGVBuscarV"
        Me.DGVBuscarV.RowHeadersWidth = 10
        Me.DGVBuscarV.RowTemplate.Height = 15
        Me.DGVBuscarV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVBuscarV.Size = New System.Drawing.Size(722, 173)
        Me.DGVBuscarV.TabIndex = 593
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "n4"
        Me.Valor2.DefaultCellStyle = DataGridViewCellStyle1
        Me.Valor2.HeaderText = "Valor"
        Me.Valor2.Name = "Valor2"
        Me.Valor2.Width = 150
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 599)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(893, 46)
        Me.PictureBox2.TabIndex = 596
        Me.PictureBox2.TabStop = False
        '
        'TxtIdContrato
        '
        Me.TxtIdContrato.Location = New System.Drawing.Point(322, 50)
        Me.TxtIdContrato.Name = "TxtIdContrato"
        Me.TxtIdContrato.Size = New System.Drawing.Size(100, 20)
        Me.TxtIdContrato.TabIndex = 597
        Me.TxtIdContrato.Visible = False
        '
        'FormVIParametrosRecibeE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 637)
        Me.Controls.Add(Me.TxtIdContrato)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.DGVBuscarV)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Labeltext)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DTPFechaVcto)
        Me.Controls.Add(Me.LabelFvcto)
        Me.Controls.Add(Me.DTPFecha)
        Me.Controls.Add(Me.LabelFecha)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.CombotipoContrato)
        Me.Controls.Add(Me.TxtNombreCompleto)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ComboTipoPlazoContrato)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtNficha)
        Me.Controls.Add(Me.Comboestado)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox5)
        Me.Name = "FormVIParametrosRecibeE"
        Me.Text = "Parámetros"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscarV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtNficha As System.Windows.Forms.TextBox
    Friend WithEvents Comboestado As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboTipoPlazoContrato As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Labeltext As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaVcto As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelFvcto As System.Windows.Forms.Label
    Friend WithEvents DTPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelFecha As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CombotipoContrato As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNombreCompleto As System.Windows.Forms.TextBox
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents ButtonElim As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ButtonActualizar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscarV As System.Windows.Forms.DataGridView
    Friend WithEvents CodVar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCondet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idcontrato2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cliente2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents empresa2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RemVarEstado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Uso2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdContrato As System.Windows.Forms.TextBox
End Class
