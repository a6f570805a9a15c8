<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEActividades1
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
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LabelFecha = New System.Windows.Forms.Label
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker
        Me.LabelResponsable = New System.Windows.Forms.Label
        Me.TxtResponsable = New System.Windows.Forms.TextBox
        Me.LabelEstado = New System.Windows.Forms.Label
        Me.ComboEstado = New System.Windows.Forms.ComboBox
        Me.LabelDescripcion = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdActividad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Responsable = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        'LabelObra
        '
        Me.LabelObra.Location = New System.Drawing.Point(300, 17)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Text = "Obra"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(335, 13)
        Me.TxtObra.Size = New System.Drawing.Size(120, 20)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.TabIndex = 3
        Me.TxtObra.Text = ""
        Me.TxtObra.ReadOnly = True
        '
        'LabelFecha
        '
        Me.LabelFecha.Location = New System.Drawing.Point(12, 50)
        Me.LabelFecha.Name = "LabelFecha"
        Me.LabelFecha.AutoSize = True
        Me.LabelFecha.Text = "Fecha"
        '
        'DTPFecha
        '
        Me.DTPFecha.Location = New System.Drawing.Point(85, 47)
        Me.DTPFecha.Size = New System.Drawing.Size(100, 20)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.TabIndex = 4
        Me.DTPFecha.Text = ""
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'LabelResponsable
        '
        Me.LabelResponsable.Location = New System.Drawing.Point(200, 50)
        Me.LabelResponsable.Name = "LabelResponsable"
        Me.LabelResponsable.AutoSize = True
        Me.LabelResponsable.Text = "Responsable"
        '
        'TxtResponsable
        '
        Me.TxtResponsable.Location = New System.Drawing.Point(270, 47)
        Me.TxtResponsable.Size = New System.Drawing.Size(120, 20)
        Me.TxtResponsable.Name = "TxtResponsable"
        Me.TxtResponsable.TabIndex = 5
        Me.TxtResponsable.Text = ""
        '
        'LabelEstado
        '
        Me.LabelEstado.Location = New System.Drawing.Point(405, 50)
        Me.LabelEstado.Name = "LabelEstado"
        Me.LabelEstado.AutoSize = True
        Me.LabelEstado.Text = "Estado"
        '
        'ComboEstado
        '
        Me.ComboEstado.Location = New System.Drawing.Point(450, 46)
        Me.ComboEstado.Size = New System.Drawing.Size(110, 21)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.TabIndex = 6
        Me.ComboEstado.Text = ""
        Me.ComboEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEstado.Items.AddRange(New Object() {"Pendiente", "En Proceso", "Terminada"})
        '
        'LabelDescripcion
        '
        Me.LabelDescripcion.Location = New System.Drawing.Point(12, 76)
        Me.LabelDescripcion.Name = "LabelDescripcion"
        Me.LabelDescripcion.AutoSize = True
        Me.LabelDescripcion.Text = "Descripción"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(85, 73)
        Me.TxtDescripcion.Size = New System.Drawing.Size(595, 40)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.TabIndex = 7
        Me.TxtDescripcion.Text = ""
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdActividad, Me.Fecha, Me.Descripcion, Me.Responsable, Me.Estado})
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 120)
        Me.DGVBuscar.Size = New System.Drawing.Size(668, 325)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.TabIndex = 8
        '
        'IdActividad
        '
        Me.IdActividad.DataPropertyName = "IdActividad"
        Me.IdActividad.HeaderText = "Nro"
        Me.IdActividad.Name = "IdActividad"
        Me.IdActividad.ReadOnly = True
        Me.IdActividad.Width = 50
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 80
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripción"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 330
        '
        'Responsable
        '
        Me.Responsable.DataPropertyName = "Responsable"
        Me.Responsable.HeaderText = "Responsable"
        Me.Responsable.Name = "Responsable"
        Me.Responsable.ReadOnly = True
        Me.Responsable.Width = 100
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Width = 80
        '
        'FormEActividades1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 460)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LabelDescripcion)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.LabelEstado)
        Me.Controls.Add(Me.TxtResponsable)
        Me.Controls.Add(Me.LabelResponsable)
        Me.Controls.Add(Me.DTPFecha)
        Me.Controls.Add(Me.LabelFecha)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEActividades1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actividades"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LabelFecha As System.Windows.Forms.Label
    Friend WithEvents DTPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelResponsable As System.Windows.Forms.Label
    Friend WithEvents TxtResponsable As System.Windows.Forms.TextBox
    Friend WithEvents LabelEstado As System.Windows.Forms.Label
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdActividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Responsable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
