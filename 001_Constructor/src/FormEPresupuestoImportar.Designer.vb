<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPresupuestoImportar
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblTxtIdPpto = New System.Windows.Forms.Label
        Me.TxtIdPpto = New System.Windows.Forms.TextBox
        Me.LblTxtNroPpto = New System.Windows.Forms.Label
        Me.TxtNroPpto = New System.Windows.Forms.TextBox
        Me.LblTxtNombrePpto = New System.Windows.Forms.Label
        Me.TxtNombrePpto = New System.Windows.Forms.TextBox
        Me.LblTxtArchivo = New System.Windows.Forms.Label
        Me.TxtArchivo = New System.Windows.Forms.TextBox
        Me.ButtonArchivo = New System.Windows.Forms.Button
        Me.DGVDetalle = New System.Windows.Forms.DataGridView
        Me.ButtonImportar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtIdPpto.AutoSize = True
        Me.LblTxtIdPpto.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdPpto.Name = "LblTxtIdPpto"
        Me.LblTxtIdPpto.Text = "Id Presupuesto"
        Me.TxtIdPpto.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtNroPpto.AutoSize = True
        Me.LblTxtNroPpto.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtNroPpto.Name = "LblTxtNroPpto"
        Me.LblTxtNroPpto.Text = "Nº Presupuesto"
        Me.TxtNroPpto.Location = New System.Drawing.Point(142, 38)
        Me.TxtNroPpto.Name = "TxtNroPpto"
        Me.TxtNroPpto.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtNombrePpto.AutoSize = True
        Me.LblTxtNombrePpto.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtNombrePpto.Name = "LblTxtNombrePpto"
        Me.LblTxtNombrePpto.Text = "Presupuesto"
        Me.TxtNombrePpto.Location = New System.Drawing.Point(142, 64)
        Me.TxtNombrePpto.Name = "TxtNombrePpto"
        Me.TxtNombrePpto.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtArchivo.AutoSize = True
        Me.LblTxtArchivo.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtArchivo.Name = "LblTxtArchivo"
        Me.LblTxtArchivo.Text = "Archivo"
        Me.TxtArchivo.Location = New System.Drawing.Point(142, 90)
        Me.TxtArchivo.Name = "TxtArchivo"
        Me.TxtArchivo.Size = New System.Drawing.Size(380, 20)
        Me.ButtonArchivo.Location = New System.Drawing.Point(528, 90)
        Me.ButtonArchivo.Name = "ButtonArchivo"
        Me.ButtonArchivo.Size = New System.Drawing.Size(26, 20)
        Me.ButtonArchivo.Text = "..."
        Me.ButtonArchivo.UseVisualStyleBackColor = True
        Me.DGVDetalle.AllowUserToAddRows = False
        Me.DGVDetalle.AllowUserToDeleteRows = False
        Me.DGVDetalle.ReadOnly = True
        Me.DGVDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetalle.Location = New System.Drawing.Point(12, 122)
        Me.DGVDetalle.Name = "DGVDetalle"
        Me.DGVDetalle.Size = New System.Drawing.Size(680, 280)
        Me.DGVDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonImportar.Location = New System.Drawing.Point(12, 410)
        Me.ButtonImportar.Name = "ButtonImportar"
        Me.ButtonImportar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonImportar.Text = "Importar"
        Me.ButtonImportar.UseVisualStyleBackColor = True
        Me.ButtonImportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 410)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 460)
        Me.Controls.Add(Me.LblTxtIdPpto)
        Me.Controls.Add(Me.TxtIdPpto)
        Me.Controls.Add(Me.LblTxtNroPpto)
        Me.Controls.Add(Me.TxtNroPpto)
        Me.Controls.Add(Me.LblTxtNombrePpto)
        Me.Controls.Add(Me.TxtNombrePpto)
        Me.Controls.Add(Me.LblTxtArchivo)
        Me.Controls.Add(Me.TxtArchivo)
        Me.Controls.Add(Me.ButtonArchivo)
        Me.Controls.Add(Me.DGVDetalle)
        Me.Controls.Add(Me.ButtonImportar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEPresupuestoImportar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar Recursos de Partidas"
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdPpto As System.Windows.Forms.Label
    Friend WithEvents TxtIdPpto As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNroPpto As System.Windows.Forms.Label
    Friend WithEvents TxtNroPpto As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombrePpto As System.Windows.Forms.Label
    Friend WithEvents TxtNombrePpto As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtArchivo As System.Windows.Forms.Label
    Friend WithEvents TxtArchivo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonArchivo As System.Windows.Forms.Button
    Friend WithEvents DGVDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonImportar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
