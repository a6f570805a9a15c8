<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBImpEspecifico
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
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.LabelTipo = New System.Windows.Forms.Label
        Me.TxtTipo = New System.Windows.Forms.TextBox
        Me.LabelRecupera = New System.Windows.Forms.Label
        Me.ComboRecupera = New System.Windows.Forms.ComboBox
        Me.LabelPorcentaje = New System.Windows.Forms.Label
        Me.TxtPorcentaje = New System.Windows.Forms.TextBox
        Me.LabelCuenta = New System.Windows.Forms.Label
        Me.TxtCuenta = New System.Windows.Forms.TextBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Recupera = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Porcentaje = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(190, 12)
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.TabIndex = 2
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(509, 12)
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.TabIndex = 3
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'LabelTipo
        '
        Me.LabelTipo.Location = New System.Drawing.Point(12, 48)
        Me.LabelTipo.Name = "LabelTipo"
        Me.LabelTipo.AutoSize = True
        Me.LabelTipo.Text = "Tipo"
        '
        'TxtTipo
        '
        Me.TxtTipo.Location = New System.Drawing.Point(45, 45)
        Me.TxtTipo.Size = New System.Drawing.Size(170, 20)
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.TabIndex = 4
        Me.TxtTipo.Text = ""
        '
        'LabelRecupera
        '
        Me.LabelRecupera.Location = New System.Drawing.Point(222, 48)
        Me.LabelRecupera.Name = "LabelRecupera"
        Me.LabelRecupera.AutoSize = True
        Me.LabelRecupera.Text = "Recupera"
        '
        'ComboRecupera
        '
        Me.ComboRecupera.Location = New System.Drawing.Point(278, 45)
        Me.ComboRecupera.Size = New System.Drawing.Size(50, 21)
        Me.ComboRecupera.Name = "ComboRecupera"
        Me.ComboRecupera.TabIndex = 5
        Me.ComboRecupera.Text = ""
        Me.ComboRecupera.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboRecupera.Items.AddRange(New Object() {"Si", "No"})
        '
        'LabelPorcentaje
        '
        Me.LabelPorcentaje.Location = New System.Drawing.Point(335, 48)
        Me.LabelPorcentaje.Name = "LabelPorcentaje"
        Me.LabelPorcentaje.AutoSize = True
        Me.LabelPorcentaje.Text = "%"
        '
        'TxtPorcentaje
        '
        Me.TxtPorcentaje.Location = New System.Drawing.Point(352, 45)
        Me.TxtPorcentaje.Size = New System.Drawing.Size(60, 20)
        Me.TxtPorcentaje.Name = "TxtPorcentaje"
        Me.TxtPorcentaje.TabIndex = 6
        Me.TxtPorcentaje.Text = ""
        '
        'LabelCuenta
        '
        Me.LabelCuenta.Location = New System.Drawing.Point(420, 48)
        Me.LabelCuenta.Name = "LabelCuenta"
        Me.LabelCuenta.AutoSize = True
        Me.LabelCuenta.Text = "Cuenta"
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(465, 45)
        Me.TxtCuenta.Size = New System.Drawing.Size(127, 20)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.TabIndex = 7
        Me.TxtCuenta.Text = ""
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Tipo, Me.Recupera, Me.Porcentaje, Me.Cuenta})
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 75)
        Me.DGVBuscar.Size = New System.Drawing.Size(580, 330)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.TabIndex = 8
        '
        'Tipo
        '
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.ReadOnly = True
        Me.Tipo.Width = 200
        '
        'Recupera
        '
        Me.Recupera.DataPropertyName = "Recupera"
        Me.Recupera.HeaderText = "Recupera"
        Me.Recupera.Name = "Recupera"
        Me.Recupera.ReadOnly = True
        Me.Recupera.Width = 70
        '
        'Porcentaje
        '
        Me.Porcentaje.DataPropertyName = "Porcentaje"
        Me.Porcentaje.HeaderText = "%"
        Me.Porcentaje.Name = "Porcentaje"
        Me.Porcentaje.ReadOnly = True
        Me.Porcentaje.Width = 70
        '
        'Cuenta
        '
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.Name = "Cuenta"
        Me.Cuenta.ReadOnly = True
        Me.Cuenta.Width = 150
        '
        'FormBImpEspecifico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 420)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.LabelCuenta)
        Me.Controls.Add(Me.TxtPorcentaje)
        Me.Controls.Add(Me.LabelPorcentaje)
        Me.Controls.Add(Me.ComboRecupera)
        Me.Controls.Add(Me.LabelRecupera)
        Me.Controls.Add(Me.TxtTipo)
        Me.Controls.Add(Me.LabelTipo)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBImpEspecifico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impuestos Específicos"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents LabelTipo As System.Windows.Forms.Label
    Friend WithEvents TxtTipo As System.Windows.Forms.TextBox
    Friend WithEvents LabelRecupera As System.Windows.Forms.Label
    Friend WithEvents ComboRecupera As System.Windows.Forms.ComboBox
    Friend WithEvents LabelPorcentaje As System.Windows.Forms.Label
    Friend WithEvents TxtPorcentaje As System.Windows.Forms.TextBox
    Friend WithEvents LabelCuenta As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents Tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Recupera As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Porcentaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cuenta As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
