<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBGlosas2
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
        Me.LabelCResultado = New System.Windows.Forms.Label
        Me.TxtCResultado = New System.Windows.Forms.TextBox
        Me.LabelActivo = New System.Windows.Forms.Label
        Me.ComboActivo = New System.Windows.Forms.ComboBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(409, 12)
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.TabIndex = 3
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'LabelCResultado
        '
        Me.LabelCResultado.Location = New System.Drawing.Point(12, 48)
        Me.LabelCResultado.Name = "LabelCResultado"
        Me.LabelCResultado.AutoSize = True
        Me.LabelCResultado.Text = "C. Resultado"
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(90, 45)
        Me.TxtCResultado.Size = New System.Drawing.Size(250, 20)
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.TabIndex = 4
        Me.TxtCResultado.Text = ""
        '
        'LabelActivo
        '
        Me.LabelActivo.Location = New System.Drawing.Point(360, 48)
        Me.LabelActivo.Name = "LabelActivo"
        Me.LabelActivo.AutoSize = True
        Me.LabelActivo.Text = "Activo"
        '
        'ComboActivo
        '
        Me.ComboActivo.Location = New System.Drawing.Point(410, 45)
        Me.ComboActivo.Size = New System.Drawing.Size(82, 21)
        Me.ComboActivo.Name = "ComboActivo"
        Me.ComboActivo.TabIndex = 5
        Me.ComboActivo.Text = ""
        Me.ComboActivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboActivo.Items.AddRange(New Object() {"Si", "No"})
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CResultado, Me.Activo})
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 75)
        Me.DGVBuscar.Size = New System.Drawing.Size(480, 330)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.TabIndex = 6
        '
        'CResultado
        '
        Me.CResultado.DataPropertyName = "CResultado"
        Me.CResultado.HeaderText = "Centro de Resultado"
        Me.CResultado.Name = "CResultado"
        Me.CResultado.ReadOnly = True
        Me.CResultado.Width = 330
        '
        'Activo
        '
        Me.Activo.DataPropertyName = "Activo"
        Me.Activo.HeaderText = "Activo"
        Me.Activo.Name = "Activo"
        Me.Activo.ReadOnly = True
        Me.Activo.Width = 80
        '
        'FormBGlosas2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 420)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ComboActivo)
        Me.Controls.Add(Me.LabelActivo)
        Me.Controls.Add(Me.TxtCResultado)
        Me.Controls.Add(Me.LabelCResultado)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBGlosas2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Centros de Resultado"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents LabelCResultado As System.Windows.Forms.Label
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents LabelActivo As System.Windows.Forms.Label
    Friend WithEvents ComboActivo As System.Windows.Forms.ComboBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Activo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
