<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEInformeINE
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
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.LabelMes = New System.Windows.Forms.Label
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.ButtonGenerar = New System.Windows.Forms.Button
        Me.ButtonExportar = New System.Windows.Forms.Button
        Me.DGVDetalle = New System.Windows.Forms.DataGridView
        Me.SaveFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelAno
        '
        Me.LabelAno.Location = New System.Drawing.Point(12, 17)
        Me.LabelAno.Name = "LabelAno"
        Me.LabelAno.AutoSize = True
        Me.LabelAno.Text = "Año"
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(45, 14)
        Me.TxtAno.Size = New System.Drawing.Size(60, 20)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.TabIndex = 0
        Me.TxtAno.Text = ""
        '
        'LabelMes
        '
        Me.LabelMes.Location = New System.Drawing.Point(115, 17)
        Me.LabelMes.Name = "LabelMes"
        Me.LabelMes.AutoSize = True
        Me.LabelMes.Text = "Mes"
        '
        'ComboMes
        '
        Me.ComboMes.Location = New System.Drawing.Point(145, 13)
        Me.ComboMes.Size = New System.Drawing.Size(50, 21)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.TabIndex = 1
        Me.ComboMes.Text = ""
        Me.ComboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'ButtonGenerar
        '
        Me.ButtonGenerar.Location = New System.Drawing.Point(210, 12)
        Me.ButtonGenerar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGenerar.Name = "ButtonGenerar"
        Me.ButtonGenerar.TabIndex = 2
        Me.ButtonGenerar.Text = "Generar"
        Me.ButtonGenerar.UseVisualStyleBackColor = True
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Location = New System.Drawing.Point(299, 12)
        Me.ButtonExportar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.TabIndex = 3
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'DGVDetalle
        '
        Me.DGVDetalle.AllowUserToAddRows = False
        Me.DGVDetalle.AllowUserToDeleteRows = False
        Me.DGVDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetalle.ReadOnly = True
        Me.DGVDetalle.RowTemplate.Height = 15
        Me.DGVDetalle.Location = New System.Drawing.Point(12, 45)
        Me.DGVDetalle.Size = New System.Drawing.Size(770, 390)
        Me.DGVDetalle.Name = "DGVDetalle"
        Me.DGVDetalle.TabIndex = 4
        '
        'SaveFileDialog1
        '
        '
        'FormEInformeINE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(795, 450)
        Me.Controls.Add(Me.DGVDetalle)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.ButtonGenerar)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.LabelMes)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.LabelAno)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEInformeINE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informe INE"
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelAno As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents LabelMes As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonGenerar As System.Windows.Forms.Button
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents DGVDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
