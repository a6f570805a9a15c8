<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEImportaLibroAuxiliar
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
        Me.LblComboLibro = New System.Windows.Forms.Label
        Me.ComboLibro = New System.Windows.Forms.ComboBox
        Me.LblTxtAno = New System.Windows.Forms.Label
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.LblComboMes = New System.Windows.Forms.Label
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.LblTxtArchivo = New System.Windows.Forms.Label
        Me.TxtArchivo = New System.Windows.Forms.TextBox
        Me.ButtonArchivo = New System.Windows.Forms.Button
        Me.DGVDetalle = New System.Windows.Forms.DataGridView
        Me.ButtonImportar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblComboLibro.AutoSize = True
        Me.LblComboLibro.Location = New System.Drawing.Point(12, 15)
        Me.LblComboLibro.Name = "LblComboLibro"
        Me.LblComboLibro.Text = "Libro"
        Me.ComboLibro.Location = New System.Drawing.Point(142, 12)
        Me.ComboLibro.Name = "ComboLibro"
        Me.ComboLibro.Size = New System.Drawing.Size(150, 20)
        Me.ComboLibro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblTxtAno.AutoSize = True
        Me.LblTxtAno.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtAno.Name = "LblTxtAno"
        Me.LblTxtAno.Text = "Año"
        Me.TxtAno.Location = New System.Drawing.Point(142, 38)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.Size = New System.Drawing.Size(80, 20)
        Me.LblComboMes.AutoSize = True
        Me.LblComboMes.Location = New System.Drawing.Point(12, 67)
        Me.LblComboMes.Name = "LblComboMes"
        Me.LblComboMes.Text = "Mes"
        Me.ComboMes.Location = New System.Drawing.Point(142, 64)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(60, 20)
        Me.ComboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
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
        Me.DGVDetalle.Size = New System.Drawing.Size(680, 300)
        Me.DGVDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonImportar.Location = New System.Drawing.Point(12, 430)
        Me.ButtonImportar.Name = "ButtonImportar"
        Me.ButtonImportar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonImportar.Text = "Importar"
        Me.ButtonImportar.UseVisualStyleBackColor = True
        Me.ButtonImportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 430)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 480)
        Me.Controls.Add(Me.LblComboLibro)
        Me.Controls.Add(Me.ComboLibro)
        Me.Controls.Add(Me.LblTxtAno)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.LblComboMes)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.LblTxtArchivo)
        Me.Controls.Add(Me.TxtArchivo)
        Me.Controls.Add(Me.ButtonArchivo)
        Me.Controls.Add(Me.DGVDetalle)
        Me.Controls.Add(Me.ButtonImportar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEImportaLibroAuxiliar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importacion de Libro Auxiliar"
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblComboLibro As System.Windows.Forms.Label
    Friend WithEvents ComboLibro As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtAno As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents LblComboMes As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtArchivo As System.Windows.Forms.Label
    Friend WithEvents TxtArchivo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonArchivo As System.Windows.Forms.Button
    Friend WithEvents DGVDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonImportar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
