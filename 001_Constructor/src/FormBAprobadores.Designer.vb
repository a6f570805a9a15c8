<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBAprobadores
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
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.TipoDoc = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Usuario1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelObra
        '
        Me.LabelObra.Location = New System.Drawing.Point(12, 16)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Text = "Obra"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(50, 13)
        Me.TxtObra.Size = New System.Drawing.Size(120, 20)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.TabIndex = 0
        Me.TxtObra.Text = ""
        Me.TxtObra.ReadOnly = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(880, 12)
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.TabIndex = 1
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(969, 12)
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.TabIndex = 2
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoDoc, Me.Usuario1, Me.Desde1, Me.Hasta1, Me.Usuario2, Me.Desde2, Me.Hasta2, Me.Usuario3, Me.Desde3, Me.Hasta3, Me.Usuario4, Me.Desde4, Me.Hasta4})
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 45)
        Me.DGVBuscar.Size = New System.Drawing.Size(1056, 365)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.TabIndex = 3
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo Documento"
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.Width = 150
        '
        'Usuario1
        '
        Me.Usuario1.DataPropertyName = "Usuario1"
        Me.Usuario1.HeaderText = "Usuario 1"
        Me.Usuario1.Name = "Usuario1"
        Me.Usuario1.Width = 80
        '
        'Desde1
        '
        Me.Desde1.DataPropertyName = "Desde1"
        Me.Desde1.HeaderText = "Desde 1"
        Me.Desde1.Name = "Desde1"
        Me.Desde1.Width = 70
        '
        'Hasta1
        '
        Me.Hasta1.DataPropertyName = "Hasta1"
        Me.Hasta1.HeaderText = "Hasta 1"
        Me.Hasta1.Name = "Hasta1"
        Me.Hasta1.Width = 70
        '
        'Usuario2
        '
        Me.Usuario2.DataPropertyName = "Usuario2"
        Me.Usuario2.HeaderText = "Usuario 2"
        Me.Usuario2.Name = "Usuario2"
        Me.Usuario2.Width = 80
        '
        'Desde2
        '
        Me.Desde2.DataPropertyName = "Desde2"
        Me.Desde2.HeaderText = "Desde 2"
        Me.Desde2.Name = "Desde2"
        Me.Desde2.Width = 70
        '
        'Hasta2
        '
        Me.Hasta2.DataPropertyName = "Hasta2"
        Me.Hasta2.HeaderText = "Hasta 2"
        Me.Hasta2.Name = "Hasta2"
        Me.Hasta2.Width = 70
        '
        'Usuario3
        '
        Me.Usuario3.DataPropertyName = "Usuario3"
        Me.Usuario3.HeaderText = "Usuario 3"
        Me.Usuario3.Name = "Usuario3"
        Me.Usuario3.Width = 80
        '
        'Desde3
        '
        Me.Desde3.DataPropertyName = "Desde3"
        Me.Desde3.HeaderText = "Desde 3"
        Me.Desde3.Name = "Desde3"
        Me.Desde3.Width = 70
        '
        'Hasta3
        '
        Me.Hasta3.DataPropertyName = "Hasta3"
        Me.Hasta3.HeaderText = "Hasta 3"
        Me.Hasta3.Name = "Hasta3"
        Me.Hasta3.Width = 70
        '
        'Usuario4
        '
        Me.Usuario4.DataPropertyName = "Usuario4"
        Me.Usuario4.HeaderText = "Usuario 4"
        Me.Usuario4.Name = "Usuario4"
        Me.Usuario4.Width = 80
        '
        'Desde4
        '
        Me.Desde4.DataPropertyName = "Desde4"
        Me.Desde4.HeaderText = "Desde 4"
        Me.Desde4.Name = "Desde4"
        Me.Desde4.Width = 70
        '
        'Hasta4
        '
        Me.Hasta4.DataPropertyName = "Hasta4"
        Me.Hasta4.HeaderText = "Hasta 4"
        Me.Hasta4.Name = "Hasta4"
        Me.Hasta4.Width = 70
        Me.DGVBuscar.AllowUserToAddRows = False
        '
        'FormBAprobadores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1080, 420)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.LabelObra)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBAprobadores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aprobadores"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Usuario1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
