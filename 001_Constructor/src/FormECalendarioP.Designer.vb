<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECalendarioP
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
        Me.LabelAno = New System.Windows.Forms.Label
        Me.NumAno = New System.Windows.Forms.NumericUpDown
        Me.LabelFecha = New System.Windows.Forms.Label
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.NumAno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelAno
        '
        Me.LabelAno.Location = New System.Drawing.Point(12, 17)
        Me.LabelAno.Name = "LabelAno"
        Me.LabelAno.AutoSize = True
        Me.LabelAno.Text = "Año"
        '
        'NumAno
        '
        Me.NumAno.Location = New System.Drawing.Point(50, 14)
        Me.NumAno.Size = New System.Drawing.Size(70, 20)
        Me.NumAno.Name = "NumAno"
        Me.NumAno.TabIndex = 0
        Me.NumAno.Maximum = New Decimal(New Integer() {2999, 0, 0, 0})
        Me.NumAno.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'LabelFecha
        '
        Me.LabelFecha.Location = New System.Drawing.Point(12, 47)
        Me.LabelFecha.Name = "LabelFecha"
        Me.LabelFecha.AutoSize = True
        Me.LabelFecha.Text = "Día de pago"
        '
        'DTPFecha
        '
        Me.DTPFecha.Location = New System.Drawing.Point(90, 44)
        Me.DTPFecha.Size = New System.Drawing.Size(100, 20)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.TabIndex = 1
        Me.DTPFecha.Text = ""
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(200, 43)
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.TabIndex = 2
        Me.ButtonGrabar.Text = "Agregar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(200, 12)
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.TabIndex = 3
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fecha})
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 75)
        Me.DGVBuscar.Size = New System.Drawing.Size(300, 310)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.TabIndex = 4
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 120
        '
        'FormECalendarioP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 400)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.DTPFecha)
        Me.Controls.Add(Me.LabelFecha)
        Me.Controls.Add(Me.NumAno)
        Me.Controls.Add(Me.LabelAno)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormECalendarioP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calendario de Pagos"
        CType(Me.NumAno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelAno As System.Windows.Forms.Label
    Friend WithEvents NumAno As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelFecha As System.Windows.Forms.Label
    Friend WithEvents DTPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
