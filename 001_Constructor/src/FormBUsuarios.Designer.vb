<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBUsuarios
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
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.LabelUsuario = New System.Windows.Forms.Label
        Me.TxtUsuario = New System.Windows.Forms.TextBox
        Me.LabelNombre = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LabelActivo = New System.Windows.Forms.Label
        Me.ComboActivo = New System.Windows.Forms.ComboBox
        Me.LabelEmail = New System.Windows.Forms.Label
        Me.TxtEmail = New System.Windows.Forms.TextBox
        Me.LabelFono = New System.Windows.Forms.Label
        Me.TxtFono = New System.Windows.Forms.TextBox
        Me.LabelPerfil = New System.Windows.Forms.Label
        Me.TxtPerfil = New System.Windows.Forms.TextBox
        Me.ButtonAyudaPerfil = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Perfil = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Activo = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(12, 12)
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.TabIndex = 0
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(101, 12)
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.TabIndex = 1
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(597, 12)
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.TabIndex = 2
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'LabelUsuario
        '
        Me.LabelUsuario.Location = New System.Drawing.Point(12, 48)
        Me.LabelUsuario.Name = "LabelUsuario"
        Me.LabelUsuario.AutoSize = True
        Me.LabelUsuario.Text = "Usuario"
        '
        'TxtUsuario
        '
        Me.TxtUsuario.Location = New System.Drawing.Point(70, 45)
        Me.TxtUsuario.Size = New System.Drawing.Size(100, 20)
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.TabIndex = 3
        Me.TxtUsuario.Text = ""
        Me.TxtUsuario.ReadOnly = True
        '
        'LabelNombre
        '
        Me.LabelNombre.Location = New System.Drawing.Point(180, 48)
        Me.LabelNombre.Name = "LabelNombre"
        Me.LabelNombre.AutoSize = True
        Me.LabelNombre.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(230, 45)
        Me.TxtNombre.Size = New System.Drawing.Size(220, 20)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.TabIndex = 4
        Me.TxtNombre.Text = ""
        '
        'LabelActivo
        '
        Me.LabelActivo.Location = New System.Drawing.Point(460, 48)
        Me.LabelActivo.Name = "LabelActivo"
        Me.LabelActivo.AutoSize = True
        Me.LabelActivo.Text = "Activo"
        '
        'ComboActivo
        '
        Me.ComboActivo.Location = New System.Drawing.Point(505, 45)
        Me.ComboActivo.Size = New System.Drawing.Size(50, 21)
        Me.ComboActivo.Name = "ComboActivo"
        Me.ComboActivo.TabIndex = 5
        Me.ComboActivo.Text = ""
        Me.ComboActivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboActivo.Items.AddRange(New Object() {"Si", "No"})
        '
        'LabelEmail
        '
        Me.LabelEmail.Location = New System.Drawing.Point(12, 74)
        Me.LabelEmail.Name = "LabelEmail"
        Me.LabelEmail.AutoSize = True
        Me.LabelEmail.Text = "Email"
        '
        'TxtEmail
        '
        Me.TxtEmail.Location = New System.Drawing.Point(70, 71)
        Me.TxtEmail.Size = New System.Drawing.Size(200, 20)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.TabIndex = 6
        Me.TxtEmail.Text = ""
        '
        'LabelFono
        '
        Me.LabelFono.Location = New System.Drawing.Point(280, 74)
        Me.LabelFono.Name = "LabelFono"
        Me.LabelFono.AutoSize = True
        Me.LabelFono.Text = "Fono"
        '
        'TxtFono
        '
        Me.TxtFono.Location = New System.Drawing.Point(315, 71)
        Me.TxtFono.Size = New System.Drawing.Size(120, 20)
        Me.TxtFono.Name = "TxtFono"
        Me.TxtFono.TabIndex = 7
        Me.TxtFono.Text = ""
        '
        'LabelPerfil
        '
        Me.LabelPerfil.Location = New System.Drawing.Point(445, 74)
        Me.LabelPerfil.Name = "LabelPerfil"
        Me.LabelPerfil.AutoSize = True
        Me.LabelPerfil.Text = "Perfil"
        '
        'TxtPerfil
        '
        Me.TxtPerfil.Location = New System.Drawing.Point(485, 71)
        Me.TxtPerfil.Size = New System.Drawing.Size(90, 20)
        Me.TxtPerfil.Name = "TxtPerfil"
        Me.TxtPerfil.TabIndex = 8
        Me.TxtPerfil.Text = ""
        Me.TxtPerfil.ReadOnly = True
        '
        'ButtonAyudaPerfil
        '
        Me.ButtonAyudaPerfil.Location = New System.Drawing.Point(578, 70)
        Me.ButtonAyudaPerfil.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaPerfil.Name = "ButtonAyudaPerfil"
        Me.ButtonAyudaPerfil.TabIndex = 9
        Me.ButtonAyudaPerfil.Text = "..."
        Me.ButtonAyudaPerfil.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Usuario, Me.Nombre, Me.Email, Me.Fono, Me.Perfil, Me.Activo})
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 100)
        Me.DGVBuscar.Size = New System.Drawing.Size(668, 345)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.TabIndex = 10
        '
        'Usuario
        '
        Me.Usuario.DataPropertyName = "Usuario"
        Me.Usuario.HeaderText = "Usuario"
        Me.Usuario.Name = "Usuario"
        Me.Usuario.ReadOnly = True
        Me.Usuario.Width = 90
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 200
        '
        'Email
        '
        Me.Email.DataPropertyName = "Email"
        Me.Email.HeaderText = "Email"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        Me.Email.Width = 150
        '
        'Fono
        '
        Me.Fono.DataPropertyName = "Fono"
        Me.Fono.HeaderText = "Fono"
        Me.Fono.Name = "Fono"
        Me.Fono.ReadOnly = True
        Me.Fono.Width = 80
        '
        'Perfil
        '
        Me.Perfil.DataPropertyName = "Perfil"
        Me.Perfil.HeaderText = "Perfil"
        Me.Perfil.Name = "Perfil"
        Me.Perfil.ReadOnly = True
        Me.Perfil.Width = 70
        '
        'Activo
        '
        Me.Activo.DataPropertyName = "Activo"
        Me.Activo.HeaderText = "Activo"
        Me.Activo.Name = "Activo"
        Me.Activo.ReadOnly = True
        Me.Activo.Width = 50
        '
        'FormBUsuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 460)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonAyudaPerfil)
        Me.Controls.Add(Me.TxtPerfil)
        Me.Controls.Add(Me.LabelPerfil)
        Me.Controls.Add(Me.TxtFono)
        Me.Controls.Add(Me.LabelFono)
        Me.Controls.Add(Me.TxtEmail)
        Me.Controls.Add(Me.LabelEmail)
        Me.Controls.Add(Me.ComboActivo)
        Me.Controls.Add(Me.LabelActivo)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LabelNombre)
        Me.Controls.Add(Me.TxtUsuario)
        Me.Controls.Add(Me.LabelUsuario)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBUsuarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Usuarios"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents LabelUsuario As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents LabelNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LabelActivo As System.Windows.Forms.Label
    Friend WithEvents ComboActivo As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEmail As System.Windows.Forms.Label
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents LabelFono As System.Windows.Forms.Label
    Friend WithEvents TxtFono As System.Windows.Forms.TextBox
    Friend WithEvents LabelPerfil As System.Windows.Forms.Label
    Friend WithEvents TxtPerfil As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPerfil As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents Usuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Perfil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Activo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
