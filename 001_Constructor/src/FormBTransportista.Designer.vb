<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBTransportista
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
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PanelContacto = New System.Windows.Forms.Panel()
        Me.ButtonConBorrar = New System.Windows.Forms.Button()
        Me.ButtonConEditar = New System.Windows.Forms.Button()
        Me.ButtonConNueva = New System.Windows.Forms.Button()
        Me.txtidper = New System.Windows.Forms.TextBox()
        Me.TxtRazonsocial = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtModelo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPatente = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmbEstado = New System.Windows.Forms.ComboBox()
        Me.txtRut = New System.Windows.Forms.TextBox()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdTransportista = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Patente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obligatorio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RutChofer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreChofer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Direccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelContacto.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(865, 48)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 1
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-14, 358)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(975, 32)
        Me.PictureBox4.TabIndex = 80
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(697, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(206, 23)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Trasportista Busqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(962, 45)
        Me.PictureBox2.TabIndex = 77
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(962, 31)
        Me.PictureBox3.TabIndex = 79
        Me.PictureBox3.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cliente, Me.Empresa, Me.Sucursal, Me.IdPer, Me.IdTransportista, Me.Patente, Me.Modelo, Me.Obligatorio, Me.RutChofer, Me.NombreChofer, Me.Estado, Me.Descripcion, Me.Direccion})
        Me.DGVBuscar.Location = New System.Drawing.Point(226, 81)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.Size = New System.Drawing.Size(642, 271)
        Me.DGVBuscar.TabIndex = 0
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(919, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 3
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelContacto
        '
        Me.PanelContacto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContacto.Controls.Add(Me.ButtonConBorrar)
        Me.PanelContacto.Controls.Add(Me.ButtonConEditar)
        Me.PanelContacto.Controls.Add(Me.ButtonConNueva)
        Me.PanelContacto.Location = New System.Drawing.Point(874, 81)
        Me.PanelContacto.Name = "PanelContacto"
        Me.PanelContacto.Size = New System.Drawing.Size(83, 113)
        Me.PanelContacto.TabIndex = 81
        '
        'ButtonConBorrar
        '
        Me.ButtonConBorrar.Location = New System.Drawing.Point(7, 58)
        Me.ButtonConBorrar.Name = "ButtonConBorrar"
        Me.ButtonConBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonConBorrar.TabIndex = 18
        Me.ButtonConBorrar.Text = "Eliminar"
        Me.ButtonConBorrar.UseVisualStyleBackColor = True
        '
        'ButtonConEditar
        '
        Me.ButtonConEditar.Location = New System.Drawing.Point(7, 32)
        Me.ButtonConEditar.Name = "ButtonConEditar"
        Me.ButtonConEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonConEditar.TabIndex = 17
        Me.ButtonConEditar.Text = "Editar"
        Me.ButtonConEditar.UseVisualStyleBackColor = True
        '
        'ButtonConNueva
        '
        Me.ButtonConNueva.Location = New System.Drawing.Point(7, 6)
        Me.ButtonConNueva.Name = "ButtonConNueva"
        Me.ButtonConNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonConNueva.TabIndex = 16
        Me.ButtonConNueva.Text = "Nuevo"
        Me.ButtonConNueva.UseVisualStyleBackColor = True
        '
        'txtidper
        '
        Me.txtidper.Location = New System.Drawing.Point(12, 12)
        Me.txtidper.Name = "txtidper"
        Me.txtidper.Size = New System.Drawing.Size(52, 20)
        Me.txtidper.TabIndex = 82
        '
        'TxtRazonsocial
        '
        Me.TxtRazonsocial.Location = New System.Drawing.Point(12, 50)
        Me.TxtRazonsocial.Name = "TxtRazonsocial"
        Me.TxtRazonsocial.ReadOnly = True
        Me.TxtRazonsocial.Size = New System.Drawing.Size(126, 20)
        Me.TxtRazonsocial.TabIndex = 83
        Me.TxtRazonsocial.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(21, 169)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 255
        Me.Label11.Text = "Vigente"
        '
        'txtModelo
        '
        Me.txtModelo.Location = New System.Drawing.Point(88, 140)
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.Size = New System.Drawing.Size(114, 20)
        Me.txtModelo.TabIndex = 252
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 145)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 253
        Me.Label10.Text = "Modelo"
        '
        'txtPatente
        '
        Me.txtPatente.Location = New System.Drawing.Point(88, 116)
        Me.txtPatente.Name = "txtPatente"
        Me.txtPatente.Size = New System.Drawing.Size(114, 20)
        Me.txtPatente.TabIndex = 250
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 251
        Me.Label9.Text = "Pantente"
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(77, 219)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 245
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(6, 82)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(214, 270)
        Me.PictureBox1.TabIndex = 246
        Me.PictureBox1.TabStop = False
        '
        'cmbEstado
        '
        Me.cmbEstado.FormattingEnabled = True
        Me.cmbEstado.Location = New System.Drawing.Point(88, 166)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.Size = New System.Drawing.Size(50, 21)
        Me.cmbEstado.TabIndex = 258
        '
        'txtRut
        '
        Me.txtRut.Location = New System.Drawing.Point(24, 50)
        Me.txtRut.Name = "txtRut"
        Me.txtRut.Size = New System.Drawing.Size(114, 20)
        Me.txtRut.TabIndex = 259
        Me.txtRut.Visible = False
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
        'Sucursal
        '
        Me.Sucursal.DataPropertyName = "Sucursal"
        Me.Sucursal.HeaderText = "Sucursal"
        Me.Sucursal.Name = "Sucursal"
        Me.Sucursal.ReadOnly = True
        Me.Sucursal.Visible = False
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'IdTransportista
        '
        Me.IdTransportista.DataPropertyName = "IdTransportista"
        Me.IdTransportista.HeaderText = "IdTransportista"
        Me.IdTransportista.Name = "IdTransportista"
        Me.IdTransportista.ReadOnly = True
        Me.IdTransportista.Visible = False
        '
        'Patente
        '
        Me.Patente.DataPropertyName = "Patente"
        Me.Patente.HeaderText = "Patente"
        Me.Patente.Name = "Patente"
        Me.Patente.ReadOnly = True
        '
        'Modelo
        '
        Me.Modelo.DataPropertyName = "Modelo"
        Me.Modelo.HeaderText = "Marca/Modelo"
        Me.Modelo.Name = "Modelo"
        Me.Modelo.ReadOnly = True
        '
        'Obligatorio
        '
        Me.Obligatorio.DataPropertyName = "Obligatorio"
        Me.Obligatorio.HeaderText = "Obligatorio"
        Me.Obligatorio.Name = "Obligatorio"
        Me.Obligatorio.ReadOnly = True
        Me.Obligatorio.Visible = False
        '
        'RutChofer
        '
        Me.RutChofer.DataPropertyName = "RutChofer"
        Me.RutChofer.HeaderText = "Rut"
        Me.RutChofer.Name = "RutChofer"
        Me.RutChofer.ReadOnly = True
        '
        'NombreChofer
        '
        Me.NombreChofer.DataPropertyName = "NombreChofer"
        Me.NombreChofer.FillWeight = 300.0!
        Me.NombreChofer.HeaderText = "Nombre"
        Me.NombreChofer.Name = "NombreChofer"
        Me.NombreChofer.ReadOnly = True
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripción"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Visible = False
        '
        'Direccion
        '
        Me.Direccion.HeaderText = "Direccion"
        Me.Direccion.Name = "Direccion"
        Me.Direccion.ReadOnly = True
        Me.Direccion.Visible = False
        '
        'FormBTransportista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(961, 387)
        Me.Controls.Add(Me.cmbEstado)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtModelo)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtPatente)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PanelContacto)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.txtidper)
        Me.Controls.Add(Me.TxtRazonsocial)
        Me.Controls.Add(Me.txtRut)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBTransportista"
        Me.Text = "Trasportista"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelContacto.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PanelContacto As System.Windows.Forms.Panel
    Friend WithEvents ButtonConBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonConEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonConNueva As System.Windows.Forms.Button
    Friend WithEvents txtidper As System.Windows.Forms.TextBox
    Friend WithEvents TxtRazonsocial As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtModelo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPatente As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbEstado As System.Windows.Forms.ComboBox
    Friend WithEvents txtRut As System.Windows.Forms.TextBox
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdTransportista As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Patente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Modelo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obligatorio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RutChofer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreChofer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Direccion As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
