<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemConfigContratos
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
        Me.TxtId = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtUso = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboEstado = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonAgregarArchivo = New System.Windows.Forms.Button
        Me.ButtonEditarArchivo = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.DGVArchivos = New System.Windows.Forms.DataGridView
        Me.ColId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNombreArchivo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColUso = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DGVArchivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.Text = "Id"
        '
        'TxtId
        '
        Me.TxtId.Location = New System.Drawing.Point(150, 12)
        Me.TxtId.Name = "TxtId"
        Me.TxtId.Size = New System.Drawing.Size(300, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.Text = "Tipo Contrato"
        '
        'TxtUso
        '
        Me.TxtUso.Location = New System.Drawing.Point(150, 39)
        Me.TxtUso.Name = "TxtUso"
        Me.TxtUso.Size = New System.Drawing.Size(300, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.Text = "Vigente"
        '
        'ComboEstado
        '
        Me.ComboEstado.Location = New System.Drawing.Point(150, 66)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(300, 20)
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(12, 99)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(90, 25)
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(108, 99)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(204, 99)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(300, 99)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonAgregarArchivo
        '
        Me.ButtonAgregarArchivo.Location = New System.Drawing.Point(396, 99)
        Me.ButtonAgregarArchivo.Name = "ButtonAgregarArchivo"
        Me.ButtonAgregarArchivo.Size = New System.Drawing.Size(90, 25)
        Me.ButtonAgregarArchivo.Text = "Plantilla +"
        Me.ButtonAgregarArchivo.UseVisualStyleBackColor = True
        '
        'ButtonEditarArchivo
        '
        Me.ButtonEditarArchivo.Location = New System.Drawing.Point(492, 99)
        Me.ButtonEditarArchivo.Name = "ButtonEditarArchivo"
        Me.ButtonEditarArchivo.Size = New System.Drawing.Size(90, 25)
        Me.ButtonEditarArchivo.Text = "Plantilla"
        Me.ButtonEditarArchivo.UseVisualStyleBackColor = True
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.Location = New System.Drawing.Point(598, 105)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Text = ""
        '
        'DGVArchivos
        '
        Me.DGVArchivos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVArchivos.AllowUserToAddRows = False
        Me.DGVArchivos.AllowUserToDeleteRows = False
        Me.DGVArchivos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVArchivos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColId, Me.ColNombreArchivo, Me.ColUso})
        Me.DGVArchivos.Location = New System.Drawing.Point(12, 134)
        Me.DGVArchivos.Name = "DGVArchivos"
        Me.DGVArchivos.ReadOnly = True
        Me.DGVArchivos.Size = New System.Drawing.Size(760, 160)
        '
        'ColId
        '
        Me.ColId.DataPropertyName = "Id"
        Me.ColId.HeaderText = "Id"
        Me.ColId.Name = "Id"
        Me.ColId.Visible = False
        '
        'ColNombreArchivo
        '
        Me.ColNombreArchivo.DataPropertyName = "NombreArchivo"
        Me.ColNombreArchivo.HeaderText = "NombreArchivo"
        Me.ColNombreArchivo.Name = "NombreArchivo"
        '
        'ColUso
        '
        Me.ColUso.DataPropertyName = "Uso"
        Me.ColUso.HeaderText = "Uso"
        Me.ColUso.Name = "Uso"
        Me.ColUso.Visible = False
        '
        'FormERemConfigContratos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 314)
        Me.Controls.Add(Me.TxtId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtUso)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonAgregarArchivo)
        Me.Controls.Add(Me.ButtonEditarArchivo)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.DGVArchivos)
        Me.Name = "FormERemConfigContratos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configura Contrato"
        CType(Me.DGVArchivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtUso As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonAgregarArchivo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditarArchivo As System.Windows.Forms.Button
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents DGVArchivos As System.Windows.Forms.DataGridView
    Friend WithEvents ColId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreArchivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUso As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
