<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEDteFolios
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
        Me.LblComboTipoDoc = New System.Windows.Forms.Label
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox
        Me.LblTxtArchivo = New System.Windows.Forms.Label
        Me.TxtArchivo = New System.Windows.Forms.TextBox
        Me.ButtonArchivo = New System.Windows.Forms.Button
        Me.DGVFolios = New System.Windows.Forms.DataGridView
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonCargarCAF = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.DGVFolios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblComboTipoDoc.AutoSize = True
        Me.LblComboTipoDoc.Location = New System.Drawing.Point(12, 15)
        Me.LblComboTipoDoc.Name = "LblComboTipoDoc"
        Me.LblComboTipoDoc.Text = "Tipo Documento"
        Me.ComboTipoDoc.Location = New System.Drawing.Point(142, 12)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(250, 20)
        Me.ComboTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblTxtArchivo.AutoSize = True
        Me.LblTxtArchivo.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtArchivo.Name = "LblTxtArchivo"
        Me.LblTxtArchivo.Text = "Archivo CAF"
        Me.TxtArchivo.Location = New System.Drawing.Point(142, 38)
        Me.TxtArchivo.Name = "TxtArchivo"
        Me.TxtArchivo.Size = New System.Drawing.Size(350, 20)
        Me.ButtonArchivo.Location = New System.Drawing.Point(498, 38)
        Me.ButtonArchivo.Name = "ButtonArchivo"
        Me.ButtonArchivo.Size = New System.Drawing.Size(26, 20)
        Me.ButtonArchivo.Text = "..."
        Me.ButtonArchivo.UseVisualStyleBackColor = True
        Me.DGVFolios.AllowUserToAddRows = False
        Me.DGVFolios.AllowUserToDeleteRows = False
        Me.DGVFolios.ReadOnly = True
        Me.DGVFolios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFolios.Location = New System.Drawing.Point(12, 70)
        Me.DGVFolios.Name = "DGVFolios"
        Me.DGVFolios.Size = New System.Drawing.Size(680, 260)
        Me.DGVFolios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 338)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        Me.ButtonBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonCargarCAF.Location = New System.Drawing.Point(108, 338)
        Me.ButtonCargarCAF.Name = "ButtonCargarCAF"
        Me.ButtonCargarCAF.Size = New System.Drawing.Size(90, 28)
        Me.ButtonCargarCAF.Text = "Cargar CAF"
        Me.ButtonCargarCAF.UseVisualStyleBackColor = True
        Me.ButtonCargarCAF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(204, 338)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 388)
        Me.Controls.Add(Me.LblComboTipoDoc)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.LblTxtArchivo)
        Me.Controls.Add(Me.TxtArchivo)
        Me.Controls.Add(Me.ButtonArchivo)
        Me.Controls.Add(Me.DGVFolios)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonCargarCAF)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEDteFolios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administracion de Folios"
        CType(Me.DGVFolios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblComboTipoDoc As System.Windows.Forms.Label
    Friend WithEvents ComboTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtArchivo As System.Windows.Forms.Label
    Friend WithEvents TxtArchivo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonArchivo As System.Windows.Forms.Button
    Friend WithEvents DGVFolios As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonCargarCAF As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
