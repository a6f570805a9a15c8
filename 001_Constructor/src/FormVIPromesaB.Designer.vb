<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIPromesaB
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
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ComboEstadoAprobado = New System.Windows.Forms.ComboBox()
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker()
        Me.ComboEstado = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtNroPromesa = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.NroPromesa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoPromesa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CLIENTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EMPRESA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODPROY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEMISION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDPER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RUT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDCONTACTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ESTADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ESTADOAPROBADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDCOT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDRESERVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPromesa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboProyecto = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtidAdmin = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.txtNombreAdmin = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(890, 16)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 85
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(111, 15)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 88
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(22, 15)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 87
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(202, 15)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 86
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1018, 50)
        Me.PictureBox3.TabIndex = 91
        Me.PictureBox3.TabStop = False
        '
        'ComboEstadoAprobado
        '
        Me.ComboEstadoAprobado.FormattingEnabled = True
        Me.ComboEstadoAprobado.Location = New System.Drawing.Point(73, 217)
        Me.ComboEstadoAprobado.Name = "ComboEstadoAprobado"
        Me.ComboEstadoAprobado.Size = New System.Drawing.Size(121, 21)
        Me.ComboEstadoAprobado.TabIndex = 115
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(73, 159)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(121, 20)
        Me.DTPHasta.TabIndex = 114
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(73, 130)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(121, 20)
        Me.DTPDesde.TabIndex = 113
        '
        'ComboEstado
        '
        Me.ComboEstado.FormattingEnabled = True
        Me.ComboEstado.Location = New System.Drawing.Point(73, 189)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(121, 21)
        Me.ComboEstado.TabIndex = 112
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "Estado"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 220)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 110
        Me.Label5.Text = "Aprobado"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 165)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Hasta"
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(73, 295)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 104
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "Desde"
        '
        'TxtNroPromesa
        '
        Me.TxtNroPromesa.Location = New System.Drawing.Point(73, 104)
        Me.TxtNroPromesa.Name = "TxtNroPromesa"
        Me.TxtNroPromesa.Size = New System.Drawing.Size(121, 20)
        Me.TxtNroPromesa.TabIndex = 103
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 107
        Me.Label3.Text = "NºPromesa"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(73, 77)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(121, 20)
        Me.TxtNombre.TabIndex = 102
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(1, 50)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(222, 298)
        Me.PictureBox1.TabIndex = 105
        Me.PictureBox1.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.BackgroundColor = System.Drawing.Color.White
        Me.DGVBuscar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NroPromesa, Me.Nombre, Me.descripcion, Me.TipoPromesa, Me.CLIENTE, Me.EMPRESA, Me.CODPROY, Me.FEMISION, Me.IDPER, Me.RUT, Me.IDCONTACTO, Me.ESTADO, Me.ESTADOAPROBADO, Me.IDCOT, Me.IDRESERVA, Me.IdPromesa})
        Me.DGVBuscar.Location = New System.Drawing.Point(230, 49)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(788, 416)
        Me.DGVBuscar.TabIndex = 116
        '
        'NroPromesa
        '
        Me.NroPromesa.DataPropertyName = "NroPromesa"
        Me.NroPromesa.HeaderText = "NroPromesa"
        Me.NroPromesa.Name = "NroPromesa"
        Me.NroPromesa.ReadOnly = True
        Me.NroPromesa.Width = 70
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 200
        '
        'descripcion
        '
        Me.descripcion.DataPropertyName = "descripcion"
        Me.descripcion.HeaderText = "Descripción"
        Me.descripcion.Name = "descripcion"
        Me.descripcion.ReadOnly = True
        Me.descripcion.Width = 150
        '
        'TipoPromesa
        '
        Me.TipoPromesa.DataPropertyName = "TipoPromesa"
        Me.TipoPromesa.HeaderText = "TipoPromesa"
        Me.TipoPromesa.Name = "TipoPromesa"
        Me.TipoPromesa.ReadOnly = True
        '
        'CLIENTE
        '
        Me.CLIENTE.DataPropertyName = "CLIENTE"
        Me.CLIENTE.HeaderText = "Cliente"
        Me.CLIENTE.Name = "CLIENTE"
        Me.CLIENTE.ReadOnly = True
        Me.CLIENTE.Visible = False
        '
        'EMPRESA
        '
        Me.EMPRESA.DataPropertyName = "EMPRESA"
        Me.EMPRESA.HeaderText = "Empresa"
        Me.EMPRESA.Name = "EMPRESA"
        Me.EMPRESA.ReadOnly = True
        Me.EMPRESA.Visible = False
        '
        'CODPROY
        '
        Me.CODPROY.DataPropertyName = "CODPROY"
        Me.CODPROY.HeaderText = "CodProy"
        Me.CODPROY.Name = "CODPROY"
        Me.CODPROY.ReadOnly = True
        Me.CODPROY.Visible = False
        '
        'FEMISION
        '
        Me.FEMISION.DataPropertyName = "FEMISION"
        Me.FEMISION.HeaderText = "F.Emisión"
        Me.FEMISION.Name = "FEMISION"
        Me.FEMISION.ReadOnly = True
        '
        'IDPER
        '
        Me.IDPER.DataPropertyName = "IDPER"
        Me.IDPER.HeaderText = "IDPER"
        Me.IDPER.Name = "IDPER"
        Me.IDPER.ReadOnly = True
        Me.IDPER.Visible = False
        '
        'RUT
        '
        Me.RUT.DataPropertyName = "RUT"
        Me.RUT.HeaderText = "Rut"
        Me.RUT.Name = "RUT"
        Me.RUT.ReadOnly = True
        '
        'IDCONTACTO
        '
        Me.IDCONTACTO.DataPropertyName = "IDCONTACTO"
        Me.IDCONTACTO.HeaderText = "IDCONTACTO"
        Me.IDCONTACTO.Name = "IDCONTACTO"
        Me.IDCONTACTO.ReadOnly = True
        Me.IDCONTACTO.Visible = False
        '
        'ESTADO
        '
        Me.ESTADO.DataPropertyName = "ESTADO"
        Me.ESTADO.HeaderText = "Estado"
        Me.ESTADO.Name = "ESTADO"
        Me.ESTADO.ReadOnly = True
        '
        'ESTADOAPROBADO
        '
        Me.ESTADOAPROBADO.DataPropertyName = "ESTADOAPROBADO"
        Me.ESTADOAPROBADO.HeaderText = "EstadoAprobado"
        Me.ESTADOAPROBADO.Name = "ESTADOAPROBADO"
        Me.ESTADOAPROBADO.ReadOnly = True
        '
        'IDCOT
        '
        Me.IDCOT.DataPropertyName = "IDCOT"
        Me.IDCOT.HeaderText = "Cotiz"
        Me.IDCOT.Name = "IDCOT"
        Me.IDCOT.ReadOnly = True
        '
        'IDRESERVA
        '
        Me.IDRESERVA.DataPropertyName = "IDRESERVA"
        Me.IDRESERVA.HeaderText = "Reserva"
        Me.IDRESERVA.Name = "IDRESERVA"
        Me.IDRESERVA.ReadOnly = True
        '
        'IdPromesa
        '
        Me.IdPromesa.DataPropertyName = "IdPromesa"
        Me.IdPromesa.HeaderText = "Estado Aprobado"
        Me.IdPromesa.Name = "IdPromesa"
        Me.IdPromesa.ReadOnly = True
        Me.IdPromesa.Visible = False
        '
        'ComboProyecto
        '
        Me.ComboProyecto.Enabled = False
        Me.ComboProyecto.FormattingEnabled = True
        Me.ComboProyecto.Location = New System.Drawing.Point(73, 250)
        Me.ComboProyecto.Name = "ComboProyecto"
        Me.ComboProyecto.Size = New System.Drawing.Size(121, 21)
        Me.ComboProyecto.TabIndex = 119
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(11, 253)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "Proyecto"
        '
        'txtidAdmin
        '
        Me.txtidAdmin.Location = New System.Drawing.Point(555, 15)
        Me.txtidAdmin.Name = "txtidAdmin"
        Me.txtidAdmin.Size = New System.Drawing.Size(41, 20)
        Me.txtidAdmin.TabIndex = 120
        Me.txtidAdmin.Visible = False
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(568, 15)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(41, 20)
        Me.TxtIdPer.TabIndex = 121
        Me.TxtIdPer.Visible = False
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(579, 15)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(41, 20)
        Me.TxtRut.TabIndex = 122
        Me.TxtRut.Visible = False
        '
        'txtNombreAdmin
        '
        Me.txtNombreAdmin.Location = New System.Drawing.Point(590, 15)
        Me.txtNombreAdmin.Name = "txtNombreAdmin"
        Me.txtNombreAdmin.Size = New System.Drawing.Size(37, 20)
        Me.txtNombreAdmin.TabIndex = 123
        Me.txtNombreAdmin.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.Location = New System.Drawing.Point(317, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 23)
        Me.Button1.TabIndex = 124
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'FormVIPromesaB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 477)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtNombreAdmin)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.txtidAdmin)
        Me.Controls.Add(Me.ComboProyecto)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ComboEstadoAprobado)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtNroPromesa)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormVIPromesaB"
        Me.Text = "Búsqueda de Promesa"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboEstadoAprobado As System.Windows.Forms.ComboBox
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNroPromesa As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents NroPromesa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoPromesa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLIENTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EMPRESA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODPROY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEMISION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDPER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RUT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDCONTACTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ESTADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ESTADOAPROBADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDCOT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDRESERVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPromesa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboProyecto As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtidAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents txtNombreAdmin As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
