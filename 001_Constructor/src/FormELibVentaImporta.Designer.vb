<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormELibVentaImporta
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
        Me.ButtonArchivo = New System.Windows.Forms.Button
        Me.TxtArchivo = New System.Windows.Forms.TextBox
        Me.LabelAno = New System.Windows.Forms.Label
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.LabelMes = New System.Windows.Forms.Label
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.ButtonImportar = New System.Windows.Forms.Button
        Me.DGVDetalle = New System.Windows.Forms.DataGridView
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonArchivo
        '
        Me.ButtonArchivo.Location = New System.Drawing.Point(12, 12)
        Me.ButtonArchivo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonArchivo.Name = "ButtonArchivo"
        Me.ButtonArchivo.TabIndex = 0
        Me.ButtonArchivo.Text = "Archivo..."
        Me.ButtonArchivo.UseVisualStyleBackColor = True
        '
        'TxtArchivo
        '
        Me.TxtArchivo.Location = New System.Drawing.Point(101, 13)
        Me.TxtArchivo.Size = New System.Drawing.Size(380, 20)
        Me.TxtArchivo.Name = "TxtArchivo"
        Me.TxtArchivo.TabIndex = 1
        Me.TxtArchivo.Text = ""
        Me.TxtArchivo.ReadOnly = True
        '
        'LabelAno
        '
        Me.LabelAno.Location = New System.Drawing.Point(12, 47)
        Me.LabelAno.Name = "LabelAno"
        Me.LabelAno.AutoSize = True
        Me.LabelAno.Text = "Año"
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(45, 44)
        Me.TxtAno.Size = New System.Drawing.Size(60, 20)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.TabIndex = 2
        Me.TxtAno.Text = ""
        '
        'LabelMes
        '
        Me.LabelMes.Location = New System.Drawing.Point(115, 47)
        Me.LabelMes.Name = "LabelMes"
        Me.LabelMes.AutoSize = True
        Me.LabelMes.Text = "Mes"
        '
        'ComboMes
        '
        Me.ComboMes.Location = New System.Drawing.Point(145, 43)
        Me.ComboMes.Size = New System.Drawing.Size(50, 21)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.TabIndex = 3
        Me.ComboMes.Text = ""
        Me.ComboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'ButtonImportar
        '
        Me.ButtonImportar.Location = New System.Drawing.Point(398, 42)
        Me.ButtonImportar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImportar.Name = "ButtonImportar"
        Me.ButtonImportar.TabIndex = 4
        Me.ButtonImportar.Text = "Importar"
        Me.ButtonImportar.UseVisualStyleBackColor = True
        '
        'DGVDetalle
        '
        Me.DGVDetalle.AllowUserToAddRows = False
        Me.DGVDetalle.AllowUserToDeleteRows = False
        Me.DGVDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetalle.ReadOnly = True
        Me.DGVDetalle.RowTemplate.Height = 15
        Me.DGVDetalle.Location = New System.Drawing.Point(12, 75)
        Me.DGVDetalle.Size = New System.Drawing.Size(770, 360)
        Me.DGVDetalle.Name = "DGVDetalle"
        Me.DGVDetalle.TabIndex = 5
        '
        'OpenFileDialog1
        '
        '
        'FormELibVentaImporta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(795, 450)
        Me.Controls.Add(Me.DGVDetalle)
        Me.Controls.Add(Me.ButtonImportar)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.LabelMes)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.LabelAno)
        Me.Controls.Add(Me.TxtArchivo)
        Me.Controls.Add(Me.ButtonArchivo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormELibVentaImporta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importa Libro de Ventas"
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonArchivo As System.Windows.Forms.Button
    Friend WithEvents TxtArchivo As System.Windows.Forms.TextBox
    Friend WithEvents LabelAno As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents LabelMes As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonImportar As System.Windows.Forms.Button
    Friend WithEvents DGVDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
