<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEPDatosBasicos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonAyudaSupervisor = New System.Windows.Forms.Button()
        Me.PanelParametros = New System.Windows.Forms.Panel()
        Me.ButtonActualizar = New System.Windows.Forms.Button()
        Me.ButtonElim = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.DGVParametros = New System.Windows.Forms.DataGridView()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Idresrvad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdContDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDesde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdTipoDesde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Largo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obligatorio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Uso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonVerPersonas = New System.Windows.Forms.Button()
        Me.TxtCelularContacto = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtFonoContacto = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtEMailContacto = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtCelularSupervisor = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtFonoSupervisor = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtEMailSupervisor = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtDireccionSupervisor = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtRutSupervisor = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtSupervisor = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtHorarioClinica = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtClinica = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtFonoClinica = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtMutual = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker()
        Me.ButtonAyudaMutual = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtEspecialidad = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtNroContrato = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtContacto = New System.Windows.Forms.TextBox()
        Me.TxtIdContacto = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaContacto = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtIdEPAdmin = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.TxtIdSupervisor = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ComboBoxFormato = New System.Windows.Forms.ComboBox()
        Me.ButtonImprimir2 = New System.Windows.Forms.Button()
        Me.ComboTipoContrato = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanelCabeza.SuspendLayout()
        Me.PanelParametros.SuspendLayout()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(364, 55)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 11
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(290, 56)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 10
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaSupervisor)
        Me.PanelCabeza.Controls.Add(Me.PanelParametros)
        Me.PanelCabeza.Controls.Add(Me.DGVParametros)
        Me.PanelCabeza.Controls.Add(Me.ButtonVerPersonas)
        Me.PanelCabeza.Controls.Add(Me.TxtCelularContacto)
        Me.PanelCabeza.Controls.Add(Me.Label30)
        Me.PanelCabeza.Controls.Add(Me.TxtFonoContacto)
        Me.PanelCabeza.Controls.Add(Me.Label31)
        Me.PanelCabeza.Controls.Add(Me.TxtEMailContacto)
        Me.PanelCabeza.Controls.Add(Me.Label32)
        Me.PanelCabeza.Controls.Add(Me.TxtCelularSupervisor)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Controls.Add(Me.TxtFonoSupervisor)
        Me.PanelCabeza.Controls.Add(Me.Label28)
        Me.PanelCabeza.Controls.Add(Me.TxtEMailSupervisor)
        Me.PanelCabeza.Controls.Add(Me.Label27)
        Me.PanelCabeza.Controls.Add(Me.TxtDireccionSupervisor)
        Me.PanelCabeza.Controls.Add(Me.Label26)
        Me.PanelCabeza.Controls.Add(Me.TxtRutSupervisor)
        Me.PanelCabeza.Controls.Add(Me.Label25)
        Me.PanelCabeza.Controls.Add(Me.TxtSupervisor)
        Me.PanelCabeza.Controls.Add(Me.Label24)
        Me.PanelCabeza.Controls.Add(Me.TxtHorarioClinica)
        Me.PanelCabeza.Controls.Add(Me.Label23)
        Me.PanelCabeza.Controls.Add(Me.TxtClinica)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.TxtFonoClinica)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.TxtMutual)
        Me.PanelCabeza.Controls.Add(Me.Label20)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMutual)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.Label13)
        Me.PanelCabeza.Controls.Add(Me.TxtEspecialidad)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.TxtNroContrato)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.TxtContacto)
        Me.PanelCabeza.Controls.Add(Me.TxtIdContacto)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaContacto)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.TxtIdEPAdmin)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.TxtIdSupervisor)
        Me.PanelCabeza.Location = New System.Drawing.Point(6, 115)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(971, 439)
        Me.PanelCabeza.TabIndex = 118
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 284)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 615
        Me.Label4.Text = "Datos Contrato"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 264
        Me.Label3.Text = "Operativo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 263
        Me.Label2.Text = "Supervisor"
        '
        'ButtonAyudaSupervisor
        '
        Me.ButtonAyudaSupervisor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaSupervisor.Location = New System.Drawing.Point(385, 110)
        Me.ButtonAyudaSupervisor.Name = "ButtonAyudaSupervisor"
        Me.ButtonAyudaSupervisor.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaSupervisor.TabIndex = 4
        Me.ButtonAyudaSupervisor.Text = "?"
        Me.ButtonAyudaSupervisor.UseVisualStyleBackColor = True
        '
        'PanelParametros
        '
        Me.PanelParametros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelParametros.Controls.Add(Me.ButtonActualizar)
        Me.PanelParametros.Controls.Add(Me.ButtonElim)
        Me.PanelParametros.Controls.Add(Me.ButtonEdit)
        Me.PanelParametros.Location = New System.Drawing.Point(839, 300)
        Me.PanelParametros.Name = "PanelParametros"
        Me.PanelParametros.Size = New System.Drawing.Size(80, 122)
        Me.PanelParametros.TabIndex = 614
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
        'DGVParametros
        '
        Me.DGVParametros.AllowUserToAddRows = False
        Me.DGVParametros.AllowUserToDeleteRows = False
        Me.DGVParametros.AllowUserToOrderColumns = True
        Me.DGVParametros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVParametros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParametros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nombre, Me.Valor, Me.Idresrvad, Me.titulo, Me.IdContDet, Me.IdDesde, Me.IdTipoDesde, Me.Id, Me.TipoDato, Me.Largo, Me.Obligatorio, Me.Estado, Me.Uso, Me.Cliente, Me.Empresa})
        Me.DGVParametros.Location = New System.Drawing.Point(5, 300)
        Me.DGVParametros.Name = "DGVParametros"
        Me.DGVParametros.ReadOnly = True
        Me.DGVParametros.RowHeadersWidth = 10
        Me.DGVParametros.RowTemplate.Height = 15
        Me.DGVParametros.Size = New System.Drawing.Size(828, 132)
        Me.DGVParametros.TabIndex = 613
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 400
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 400
        '
        'Idresrvad
        '
        Me.Idresrvad.DataPropertyName = "IdReservaDet"
        Me.Idresrvad.HeaderText = "idreservadet"
        Me.Idresrvad.Name = "Idresrvad"
        Me.Idresrvad.ReadOnly = True
        Me.Idresrvad.Visible = False
        '
        'titulo
        '
        Me.titulo.DataPropertyName = "titulo"
        Me.titulo.HeaderText = "titulo"
        Me.titulo.Name = "titulo"
        Me.titulo.ReadOnly = True
        Me.titulo.Visible = False
        '
        'IdContDet
        '
        Me.IdContDet.DataPropertyName = "IdContDet"
        Me.IdContDet.HeaderText = "IdContDet"
        Me.IdContDet.Name = "IdContDet"
        Me.IdContDet.ReadOnly = True
        Me.IdContDet.Visible = False
        '
        'IdDesde
        '
        Me.IdDesde.DataPropertyName = "IdDesde"
        Me.IdDesde.HeaderText = "IdDesde"
        Me.IdDesde.Name = "IdDesde"
        Me.IdDesde.ReadOnly = True
        Me.IdDesde.Visible = False
        '
        'IdTipoDesde
        '
        Me.IdTipoDesde.DataPropertyName = "IdTipoDesde"
        Me.IdTipoDesde.HeaderText = "IdTipoDesde"
        Me.IdTipoDesde.Name = "IdTipoDesde"
        Me.IdTipoDesde.ReadOnly = True
        Me.IdTipoDesde.Visible = False
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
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
        'Obligatorio
        '
        Me.Obligatorio.DataPropertyName = "Obligatorio"
        Me.Obligatorio.HeaderText = "Obligatorio"
        Me.Obligatorio.Name = "Obligatorio"
        Me.Obligatorio.ReadOnly = True
        Me.Obligatorio.Visible = False
        Me.Obligatorio.Width = 80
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
        'ButtonVerPersonas
        '
        Me.ButtonVerPersonas.Location = New System.Drawing.Point(778, 270)
        Me.ButtonVerPersonas.Name = "ButtonVerPersonas"
        Me.ButtonVerPersonas.Size = New System.Drawing.Size(141, 20)
        Me.ButtonVerPersonas.TabIndex = 6
        Me.ButtonVerPersonas.Text = "Ver Personas"
        Me.ButtonVerPersonas.UseVisualStyleBackColor = True
        '
        'TxtCelularContacto
        '
        Me.TxtCelularContacto.Location = New System.Drawing.Point(509, 217)
        Me.TxtCelularContacto.Name = "TxtCelularContacto"
        Me.TxtCelularContacto.ReadOnly = True
        Me.TxtCelularContacto.Size = New System.Drawing.Size(147, 20)
        Me.TxtCelularContacto.TabIndex = 257
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(423, 220)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(39, 13)
        Me.Label30.TabIndex = 256
        Me.Label30.Text = "Celular"
        '
        'TxtFonoContacto
        '
        Me.TxtFonoContacto.Location = New System.Drawing.Point(185, 214)
        Me.TxtFonoContacto.Name = "TxtFonoContacto"
        Me.TxtFonoContacto.ReadOnly = True
        Me.TxtFonoContacto.Size = New System.Drawing.Size(191, 20)
        Me.TxtFonoContacto.TabIndex = 255
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(117, 217)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(31, 13)
        Me.Label31.TabIndex = 254
        Me.Label31.Text = "Fono"
        '
        'TxtEMailContacto
        '
        Me.TxtEMailContacto.Location = New System.Drawing.Point(509, 191)
        Me.TxtEMailContacto.Name = "TxtEMailContacto"
        Me.TxtEMailContacto.ReadOnly = True
        Me.TxtEMailContacto.Size = New System.Drawing.Size(359, 20)
        Me.TxtEMailContacto.TabIndex = 253
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(423, 194)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(33, 13)
        Me.Label32.TabIndex = 252
        Me.Label32.Text = "EMail"
        '
        'TxtCelularSupervisor
        '
        Me.TxtCelularSupervisor.Location = New System.Drawing.Point(509, 165)
        Me.TxtCelularSupervisor.Name = "TxtCelularSupervisor"
        Me.TxtCelularSupervisor.ReadOnly = True
        Me.TxtCelularSupervisor.Size = New System.Drawing.Size(147, 20)
        Me.TxtCelularSupervisor.TabIndex = 250
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(423, 168)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(39, 13)
        Me.Label29.TabIndex = 249
        Me.Label29.Text = "Celular"
        '
        'TxtFonoSupervisor
        '
        Me.TxtFonoSupervisor.Location = New System.Drawing.Point(185, 162)
        Me.TxtFonoSupervisor.Name = "TxtFonoSupervisor"
        Me.TxtFonoSupervisor.ReadOnly = True
        Me.TxtFonoSupervisor.Size = New System.Drawing.Size(191, 20)
        Me.TxtFonoSupervisor.TabIndex = 248
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(117, 165)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(31, 13)
        Me.Label28.TabIndex = 247
        Me.Label28.Text = "Fono"
        '
        'TxtEMailSupervisor
        '
        Me.TxtEMailSupervisor.Location = New System.Drawing.Point(509, 139)
        Me.TxtEMailSupervisor.Name = "TxtEMailSupervisor"
        Me.TxtEMailSupervisor.ReadOnly = True
        Me.TxtEMailSupervisor.Size = New System.Drawing.Size(359, 20)
        Me.TxtEMailSupervisor.TabIndex = 246
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(423, 142)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(33, 13)
        Me.Label27.TabIndex = 245
        Me.Label27.Text = "EMail"
        '
        'TxtDireccionSupervisor
        '
        Me.TxtDireccionSupervisor.Location = New System.Drawing.Point(509, 110)
        Me.TxtDireccionSupervisor.Name = "TxtDireccionSupervisor"
        Me.TxtDireccionSupervisor.ReadOnly = True
        Me.TxtDireccionSupervisor.Size = New System.Drawing.Size(359, 20)
        Me.TxtDireccionSupervisor.TabIndex = 244
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(423, 113)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 13)
        Me.Label26.TabIndex = 243
        Me.Label26.Text = "Direccion"
        '
        'TxtRutSupervisor
        '
        Me.TxtRutSupervisor.Location = New System.Drawing.Point(185, 136)
        Me.TxtRutSupervisor.Name = "TxtRutSupervisor"
        Me.TxtRutSupervisor.ReadOnly = True
        Me.TxtRutSupervisor.Size = New System.Drawing.Size(191, 20)
        Me.TxtRutSupervisor.TabIndex = 242
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(117, 139)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 13)
        Me.Label25.TabIndex = 241
        Me.Label25.Text = "Rut"
        '
        'TxtSupervisor
        '
        Me.TxtSupervisor.Location = New System.Drawing.Point(185, 110)
        Me.TxtSupervisor.Name = "TxtSupervisor"
        Me.TxtSupervisor.ReadOnly = True
        Me.TxtSupervisor.Size = New System.Drawing.Size(191, 20)
        Me.TxtSupervisor.TabIndex = 240
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(117, 113)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(57, 13)
        Me.Label24.TabIndex = 239
        Me.Label24.Text = "Supervisor"
        '
        'TxtHorarioClinica
        '
        Me.TxtHorarioClinica.Location = New System.Drawing.Point(509, 82)
        Me.TxtHorarioClinica.Name = "TxtHorarioClinica"
        Me.TxtHorarioClinica.Size = New System.Drawing.Size(361, 20)
        Me.TxtHorarioClinica.TabIndex = 3
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(423, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 13)
        Me.Label23.TabIndex = 237
        Me.Label23.Text = "Horario Clinica"
        '
        'TxtClinica
        '
        Me.TxtClinica.Location = New System.Drawing.Point(509, 56)
        Me.TxtClinica.Name = "TxtClinica"
        Me.TxtClinica.Size = New System.Drawing.Size(361, 20)
        Me.TxtClinica.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(423, 59)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 13)
        Me.Label22.TabIndex = 235
        Me.Label22.Text = "Clinica adherida"
        '
        'TxtFonoClinica
        '
        Me.TxtFonoClinica.Location = New System.Drawing.Point(185, 82)
        Me.TxtFonoClinica.Name = "TxtFonoClinica"
        Me.TxtFonoClinica.Size = New System.Drawing.Size(191, 20)
        Me.TxtFonoClinica.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(117, 85)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 233
        Me.Label21.Text = "Fono Clinica"
        '
        'TxtMutual
        '
        Me.TxtMutual.Location = New System.Drawing.Point(185, 56)
        Me.TxtMutual.Name = "TxtMutual"
        Me.TxtMutual.ReadOnly = True
        Me.TxtMutual.Size = New System.Drawing.Size(194, 20)
        Me.TxtMutual.TabIndex = 232
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(117, 59)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 13)
        Me.Label20.TabIndex = 231
        Me.Label20.Text = "Mutual"
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Enabled = False
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(315, 3)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(88, 20)
        Me.DTPFEmision.TabIndex = 230
        '
        'ButtonAyudaMutual
        '
        Me.ButtonAyudaMutual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMutual.Location = New System.Drawing.Point(385, 56)
        Me.ButtonAyudaMutual.Name = "ButtonAyudaMutual"
        Me.ButtonAyudaMutual.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMutual.TabIndex = 0
        Me.ButtonAyudaMutual.Text = "?"
        Me.ButtonAyudaMutual.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(278, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 229
        Me.Label11.Text = "Fecha"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(423, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 228
        Me.Label13.Text = "Especialidad"
        '
        'TxtEspecialidad
        '
        Me.TxtEspecialidad.Location = New System.Drawing.Point(510, 4)
        Me.TxtEspecialidad.MaxLength = 50
        Me.TxtEspecialidad.Name = "TxtEspecialidad"
        Me.TxtEspecialidad.ReadOnly = True
        Me.TxtEspecialidad.Size = New System.Drawing.Size(358, 20)
        Me.TxtEspecialidad.TabIndex = 223
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(509, 31)
        Me.TxtNombre.MaxLength = 20
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(361, 20)
        Me.TxtNombre.TabIndex = 222
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(423, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 13)
        Me.Label17.TabIndex = 227
        Me.Label17.Text = "Nombre"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(185, 30)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Multiline = True
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.ReadOnly = True
        Me.TxtRut.Size = New System.Drawing.Size(146, 20)
        Me.TxtRut.TabIndex = 221
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(117, 33)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 13)
        Me.Label18.TabIndex = 226
        Me.Label18.Text = "Rut"
        '
        'TxtNroContrato
        '
        Me.TxtNroContrato.Location = New System.Drawing.Point(185, 4)
        Me.TxtNroContrato.MaxLength = 10
        Me.TxtNroContrato.Name = "TxtNroContrato"
        Me.TxtNroContrato.ReadOnly = True
        Me.TxtNroContrato.Size = New System.Drawing.Size(87, 20)
        Me.TxtNroContrato.TabIndex = 220
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(117, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 225
        Me.Label19.Text = "NºContrato"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(117, 194)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Contacto"
        '
        'TxtContacto
        '
        Me.TxtContacto.Location = New System.Drawing.Point(185, 189)
        Me.TxtContacto.Name = "TxtContacto"
        Me.TxtContacto.ReadOnly = True
        Me.TxtContacto.Size = New System.Drawing.Size(191, 20)
        Me.TxtContacto.TabIndex = 45
        '
        'TxtIdContacto
        '
        Me.TxtIdContacto.Location = New System.Drawing.Point(185, 189)
        Me.TxtIdContacto.Name = "TxtIdContacto"
        Me.TxtIdContacto.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdContacto.TabIndex = 126
        Me.TxtIdContacto.Visible = False
        '
        'ButtonAyudaContacto
        '
        Me.ButtonAyudaContacto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaContacto.Location = New System.Drawing.Point(382, 191)
        Me.ButtonAyudaContacto.Name = "ButtonAyudaContacto"
        Me.ButtonAyudaContacto.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaContacto.TabIndex = 5
        Me.ButtonAyudaContacto.Text = "?"
        Me.ButtonAyudaContacto.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(105, 260)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(514, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "y serán utilizados por otras obras, por favor revice detalladamente los datos pre" & _
    "cionando el siguiente boton: "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(2, 247)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Datos Proveedor"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(2, 187)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Contacto"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(2, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Datos Capataz"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(2, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Datos Mutual"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(2, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Datos Basicos"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(104, 247)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(753, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Los datos ingresados en esta sección son individuales a esta OBRA, sin embargo lo" & _
    "s datos que se encuentran en ""Personas"" son comunes a toda la empresa"
        '
        'TxtIdEPAdmin
        '
        Me.TxtIdEPAdmin.Location = New System.Drawing.Point(185, 4)
        Me.TxtIdEPAdmin.MaxLength = 10
        Me.TxtIdEPAdmin.Name = "TxtIdEPAdmin"
        Me.TxtIdEPAdmin.ReadOnly = True
        Me.TxtIdEPAdmin.Size = New System.Drawing.Size(87, 20)
        Me.TxtIdEPAdmin.TabIndex = 259
        Me.TxtIdEPAdmin.Visible = False
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(185, 30)
        Me.TxtIdPer.MaxLength = 10
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(87, 20)
        Me.TxtIdPer.TabIndex = 260
        Me.TxtIdPer.Visible = False
        '
        'TxtIdSupervisor
        '
        Me.TxtIdSupervisor.Location = New System.Drawing.Point(185, 110)
        Me.TxtIdSupervisor.MaxLength = 10
        Me.TxtIdSupervisor.Name = "TxtIdSupervisor"
        Me.TxtIdSupervisor.ReadOnly = True
        Me.TxtIdSupervisor.Size = New System.Drawing.Size(87, 20)
        Me.TxtIdSupervisor.TabIndex = 262
        Me.TxtIdSupervisor.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(24, 12)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 117
        Me.LblAccion.Text = "Accion"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(173, 55)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 9
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(824, 55)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 8
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(1, 571)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1010, 23)
        Me.PictureBox4.TabIndex = 116
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(912, 55)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 7
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(565, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(295, 23)
        Me.Label1.TabIndex = 113
        Me.Label1.Text = "Estado de Pago - Datos Contrato"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 49)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1011, 29)
        Me.PictureBox3.TabIndex = 115
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(999, 76)
        Me.PictureBox2.TabIndex = 114
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(956, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ComboBoxFormato
        '
        Me.ComboBoxFormato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFormato.FormattingEnabled = True
        Me.ComboBoxFormato.Location = New System.Drawing.Point(602, 88)
        Me.ComboBoxFormato.Name = "ComboBoxFormato"
        Me.ComboBoxFormato.Size = New System.Drawing.Size(374, 21)
        Me.ComboBoxFormato.TabIndex = 618
        '
        'ButtonImprimir2
        '
        Me.ButtonImprimir2.Location = New System.Drawing.Point(532, 56)
        Me.ButtonImprimir2.Name = "ButtonImprimir2"
        Me.ButtonImprimir2.Size = New System.Drawing.Size(119, 19)
        Me.ButtonImprimir2.TabIndex = 619
        Me.ButtonImprimir2.Text = "Imprimir Contrato"
        Me.ButtonImprimir2.UseVisualStyleBackColor = True
        '
        'ComboTipoContrato
        '
        Me.ComboTipoContrato.FormattingEnabled = True
        Me.ComboTipoContrato.Location = New System.Drawing.Point(89, 84)
        Me.ComboTipoContrato.Name = "ComboTipoContrato"
        Me.ComboTipoContrato.Size = New System.Drawing.Size(295, 21)
        Me.ComboTipoContrato.TabIndex = 620
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 616
        Me.Label5.Text = "Tipo Contrato"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(503, 91)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 621
        Me.Label14.Text = "Formato Impresión"
        '
        'FormEEPDatosBasicos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(995, 586)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboTipoContrato)
        Me.Controls.Add(Me.ButtonImprimir2)
        Me.Controls.Add(Me.ComboBoxFormato)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEEPDatosBasicos"
        Me.Text = "Estado de Pago - Datos Basicos"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.PanelParametros.ResumeLayout(False)
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtContacto As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdContacto As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaContacto As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DTPFEmision As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtEspecialidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtNroContrato As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtRutSupervisor As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtSupervisor As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtHorarioClinica As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtClinica As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtFonoClinica As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtMutual As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaMutual As System.Windows.Forms.Button
    Friend WithEvents TxtCelularSupervisor As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtFonoSupervisor As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtEMailSupervisor As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtDireccionSupervisor As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ButtonVerPersonas As System.Windows.Forms.Button
    Friend WithEvents TxtCelularContacto As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtFonoContacto As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtEMailContacto As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtIdEPAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaSupervisor As System.Windows.Forms.Button
    Friend WithEvents TxtIdSupervisor As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonActualizar As System.Windows.Forms.Button
    Friend WithEvents DGVParametros As System.Windows.Forms.DataGridView
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Idresrvad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdContDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDesde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdTipoDesde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Largo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obligatorio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Uso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonElim As System.Windows.Forms.Button
    Friend WithEvents PanelParametros As System.Windows.Forms.Panel
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ComboBoxFormato As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonImprimir2 As System.Windows.Forms.Button
    Friend WithEvents ComboTipoContrato As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
