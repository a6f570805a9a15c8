<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemObligadPrevVer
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
        Me.DGVBuscar2 = New System.Windows.Forms.DataGridView()
        CType(Me.DGVBuscar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVBuscar2
        '
        Me.DGVBuscar2.AllowUserToAddRows = False
        Me.DGVBuscar2.AllowUserToDeleteRows = False
        Me.DGVBuscar2.AllowUserToOrderColumns = True
        Me.DGVBuscar2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar2.Location = New System.Drawing.Point(1, 12)
        Me.DGVBuscar2.Name = "DGVBuscar2"
        Me.DGVBuscar2.ReadOnly = True
        Me.DGVBuscar2.RowTemplate.Height = 15
        Me.DGVBuscar2.Size = New System.Drawing.Size(1014, 509)
        Me.DGVBuscar2.TabIndex = 550
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1023, 533)
        Me.Controls.Add(Me.DGVBuscar2)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.DGVBuscar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVBuscar2 As System.Windows.Forms.DataGridView
End Class
