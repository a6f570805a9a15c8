<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBAFP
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
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.ColIdAFP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColAFP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCodAfp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCodAfpPrevired = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColPorcFondoAFP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColPorcAdicAFP = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(108, 18)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(204, 18)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(300, 18)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdAFP, Me.ColAFP, Me.ColCodAfp, Me.ColCodAfpPrevired, Me.ColPorcFondoAFP, Me.ColPorcAdicAFP})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 53)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = False
        Me.DGVBuscar.Size = New System.Drawing.Size(760, 300)
        '
        'ColIdAFP
        '
        Me.ColIdAFP.DataPropertyName = "IdAFP"
        Me.ColIdAFP.HeaderText = "IdAFP"
        Me.ColIdAFP.Name = "IdAFP"
        Me.ColIdAFP.Visible = False
        '
        'ColAFP
        '
        Me.ColAFP.DataPropertyName = "AFP"
        Me.ColAFP.HeaderText = "AFP"
        Me.ColAFP.Name = "AFP"
        '
        'ColCodAfp
        '
        Me.ColCodAfp.DataPropertyName = "CodAfp"
        Me.ColCodAfp.HeaderText = "CodAfp"
        Me.ColCodAfp.Name = "CodAfp"
        '
        'ColCodAfpPrevired
        '
        Me.ColCodAfpPrevired.DataPropertyName = "CodAfpPrevired"
        Me.ColCodAfpPrevired.HeaderText = "CodAfpPrevired"
        Me.ColCodAfpPrevired.Name = "CodAfpPrevired"
        '
        'ColPorcFondoAFP
        '
        Me.ColPorcFondoAFP.DataPropertyName = "PorcFondoAFP"
        Me.ColPorcFondoAFP.HeaderText = "PorcFondoAFP"
        Me.ColPorcFondoAFP.Name = "PorcFondoAFP"
        '
        'ColPorcAdicAFP
        '
        Me.ColPorcAdicAFP.DataPropertyName = "PorcAdicAFP"
        Me.ColPorcAdicAFP.HeaderText = "PorcAdicAFP"
        Me.ColPorcAdicAFP.Name = "PorcAdicAFP"
        '
        'FormBAFP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 373)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Name = "FormBAFP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "A.F.P."
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents ColIdAFP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAFP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCodAfp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCodAfpPrevired As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPorcFondoAFP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPorcAdicAFP As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
