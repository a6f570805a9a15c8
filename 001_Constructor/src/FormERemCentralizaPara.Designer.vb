<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemCentralizaPara
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonVariable = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.ColIdCentralizaPara = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCodVar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColDebeHaber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCResultado = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 18)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(108, 18)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(204, 18)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonVariable
        '
        Me.ButtonVariable.Location = New System.Drawing.Point(300, 18)
        Me.ButtonVariable.Name = "ButtonVariable"
        Me.ButtonVariable.Size = New System.Drawing.Size(90, 25)
        Me.ButtonVariable.Text = "Variable"
        Me.ButtonVariable.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdCentralizaPara, Me.ColCodVar, Me.ColNombre, Me.ColCuenta, Me.ColDebeHaber, Me.ColCResultado})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 53)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = False
        Me.DGVBuscar.Size = New System.Drawing.Size(760, 300)
        '
        'ColIdCentralizaPara
        '
        Me.ColIdCentralizaPara.DataPropertyName = "IdCentralizaPara"
        Me.ColIdCentralizaPara.HeaderText = "IdCentralizaPara"
        Me.ColIdCentralizaPara.Name = "IdCentralizaPara"
        Me.ColIdCentralizaPara.Visible = False
        '
        'ColCodVar
        '
        Me.ColCodVar.DataPropertyName = "CodVar"
        Me.ColCodVar.HeaderText = "CodVar"
        Me.ColCodVar.Name = "CodVar"
        '
        'ColNombre
        '
        Me.ColNombre.DataPropertyName = "Nombre"
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.Name = "Nombre"
        '
        'ColCuenta
        '
        Me.ColCuenta.DataPropertyName = "Cuenta"
        Me.ColCuenta.HeaderText = "Cuenta"
        Me.ColCuenta.Name = "Cuenta"
        '
        'ColDebeHaber
        '
        Me.ColDebeHaber.DataPropertyName = "DebeHaber"
        Me.ColDebeHaber.HeaderText = "DebeHaber"
        Me.ColDebeHaber.Name = "DebeHaber"
        '
        'ColCResultado
        '
        Me.ColCResultado.DataPropertyName = "CResultado"
        Me.ColCResultado.HeaderText = "CResultado"
        Me.ColCResultado.Name = "CResultado"
        '
        'FormERemCentralizaPara
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 373)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonVariable)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Name = "FormERemCentralizaPara"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parámetros Centralización"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonVariable As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents ColIdCentralizaPara As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCodVar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebeHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCResultado As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
