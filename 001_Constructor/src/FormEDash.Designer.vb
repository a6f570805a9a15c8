<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEDash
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
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.LabelNro = New System.Windows.Forms.Label
        Me.TxtNro = New System.Windows.Forms.TextBox
        Me.LabelDescripcion = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.LabelFechaDesde = New System.Windows.Forms.Label
        Me.DTPFechaDesde = New System.Windows.Forms.DateTimePicker
        Me.LabelFechaHasta = New System.Windows.Forms.Label
        Me.DTPFechaHasta = New System.Windows.Forms.DateTimePicker
        Me.LabelSoloObrasActivas = New System.Windows.Forms.Label
        Me.ComboSoloObrasActivas = New System.Windows.Forms.ComboBox
        Me.LabelEstado = New System.Windows.Forms.Label
        Me.ComboEstado = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 12)
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.TabIndex = 0
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(101, 12)
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.TabIndex = 1
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'LabelNro
        '
        Me.LabelNro.Location = New System.Drawing.Point(12, 51)
        Me.LabelNro.Name = "LabelNro"
        Me.LabelNro.AutoSize = True
        Me.LabelNro.Text = "Número"
        '
        'TxtNro
        '
        Me.TxtNro.Location = New System.Drawing.Point(120, 48)
        Me.TxtNro.Size = New System.Drawing.Size(80, 20)
        Me.TxtNro.Name = "TxtNro"
        Me.TxtNro.TabIndex = 2
        Me.TxtNro.Text = ""
        Me.TxtNro.ReadOnly = True
        '
        'LabelDescripcion
        '
        Me.LabelDescripcion.Location = New System.Drawing.Point(12, 77)
        Me.LabelDescripcion.Name = "LabelDescripcion"
        Me.LabelDescripcion.AutoSize = True
        Me.LabelDescripcion.Text = "Descripción"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(120, 74)
        Me.TxtDescripcion.Size = New System.Drawing.Size(260, 20)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.TabIndex = 3
        Me.TxtDescripcion.Text = ""
        '
        'LabelFechaDesde
        '
        Me.LabelFechaDesde.Location = New System.Drawing.Point(12, 103)
        Me.LabelFechaDesde.Name = "LabelFechaDesde"
        Me.LabelFechaDesde.AutoSize = True
        Me.LabelFechaDesde.Text = "Fecha Desde"
        '
        'DTPFechaDesde
        '
        Me.DTPFechaDesde.Location = New System.Drawing.Point(120, 100)
        Me.DTPFechaDesde.Size = New System.Drawing.Size(100, 20)
        Me.DTPFechaDesde.Name = "DTPFechaDesde"
        Me.DTPFechaDesde.TabIndex = 4
        Me.DTPFechaDesde.Text = ""
        Me.DTPFechaDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'LabelFechaHasta
        '
        Me.LabelFechaHasta.Location = New System.Drawing.Point(12, 129)
        Me.LabelFechaHasta.Name = "LabelFechaHasta"
        Me.LabelFechaHasta.AutoSize = True
        Me.LabelFechaHasta.Text = "Fecha Hasta"
        '
        'DTPFechaHasta
        '
        Me.DTPFechaHasta.Location = New System.Drawing.Point(120, 126)
        Me.DTPFechaHasta.Size = New System.Drawing.Size(100, 20)
        Me.DTPFechaHasta.Name = "DTPFechaHasta"
        Me.DTPFechaHasta.TabIndex = 5
        Me.DTPFechaHasta.Text = ""
        Me.DTPFechaHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'LabelSoloObrasActivas
        '
        Me.LabelSoloObrasActivas.Location = New System.Drawing.Point(12, 155)
        Me.LabelSoloObrasActivas.Name = "LabelSoloObrasActivas"
        Me.LabelSoloObrasActivas.AutoSize = True
        Me.LabelSoloObrasActivas.Text = "Solo obras activas"
        '
        'ComboSoloObrasActivas
        '
        Me.ComboSoloObrasActivas.Location = New System.Drawing.Point(120, 152)
        Me.ComboSoloObrasActivas.Size = New System.Drawing.Size(60, 21)
        Me.ComboSoloObrasActivas.Name = "ComboSoloObrasActivas"
        Me.ComboSoloObrasActivas.TabIndex = 6
        Me.ComboSoloObrasActivas.Text = ""
        Me.ComboSoloObrasActivas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSoloObrasActivas.Items.AddRange(New Object() {"Si", "No"})
        '
        'LabelEstado
        '
        Me.LabelEstado.Location = New System.Drawing.Point(12, 181)
        Me.LabelEstado.Name = "LabelEstado"
        Me.LabelEstado.AutoSize = True
        Me.LabelEstado.Text = "Estado"
        '
        'ComboEstado
        '
        Me.ComboEstado.Location = New System.Drawing.Point(120, 178)
        Me.ComboEstado.Size = New System.Drawing.Size(100, 21)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.TabIndex = 7
        Me.ComboEstado.Text = ""
        Me.ComboEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEstado.Items.AddRange(New Object() {"Activo", "Inactivo"})
        '
        'FormEDash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 230)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.LabelEstado)
        Me.Controls.Add(Me.ComboSoloObrasActivas)
        Me.Controls.Add(Me.LabelSoloObrasActivas)
        Me.Controls.Add(Me.DTPFechaHasta)
        Me.Controls.Add(Me.LabelFechaHasta)
        Me.Controls.Add(Me.DTPFechaDesde)
        Me.Controls.Add(Me.LabelFechaDesde)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LabelDescripcion)
        Me.Controls.Add(Me.TxtNro)
        Me.Controls.Add(Me.LabelNro)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEDash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dashboard"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents LabelNro As System.Windows.Forms.Label
    Friend WithEvents TxtNro As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LabelFechaDesde As System.Windows.Forms.Label
    Friend WithEvents DTPFechaDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelFechaHasta As System.Windows.Forms.Label
    Friend WithEvents DTPFechaHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelSoloObrasActivas As System.Windows.Forms.Label
    Friend WithEvents ComboSoloObrasActivas As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEstado As System.Windows.Forms.Label
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
End Class
