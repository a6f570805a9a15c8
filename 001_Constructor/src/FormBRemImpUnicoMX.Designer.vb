<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBRemImpUnicoMX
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
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.ColAno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColMes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColTramo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColTopeMIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColTopeMax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColPorcentaje = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCuotaFija = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.Text = "Año"
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(150, 12)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.Size = New System.Drawing.Size(300, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.Text = "Mes"
        '
        'ComboMes
        '
        Me.ComboMes.Location = New System.Drawing.Point(150, 39)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(300, 20)
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 72)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(108, 72)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(90, 25)
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(204, 72)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColAno, Me.ColMes, Me.ColTramo, Me.ColTopeMIN, Me.ColTopeMax, Me.ColPorcentaje, Me.ColCuotaFija})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 107)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.Size = New System.Drawing.Size(760, 300)
        '
        'ColAno
        '
        Me.ColAno.DataPropertyName = "Ano"
        Me.ColAno.HeaderText = "Ano"
        Me.ColAno.Name = "Ano"
        '
        'ColMes
        '
        Me.ColMes.DataPropertyName = "Mes"
        Me.ColMes.HeaderText = "Mes"
        Me.ColMes.Name = "Mes"
        '
        'ColTramo
        '
        Me.ColTramo.DataPropertyName = "Tramo"
        Me.ColTramo.HeaderText = "Tramo"
        Me.ColTramo.Name = "Tramo"
        '
        'ColTopeMIN
        '
        Me.ColTopeMIN.DataPropertyName = "TopeMIN"
        Me.ColTopeMIN.HeaderText = "TopeMIN"
        Me.ColTopeMIN.Name = "TopeMIN"
        '
        'ColTopeMax
        '
        Me.ColTopeMax.DataPropertyName = "TopeMax"
        Me.ColTopeMax.HeaderText = "TopeMax"
        Me.ColTopeMax.Name = "TopeMax"
        '
        'ColPorcentaje
        '
        Me.ColPorcentaje.DataPropertyName = "Porcentaje"
        Me.ColPorcentaje.HeaderText = "Porcentaje"
        Me.ColPorcentaje.Name = "Porcentaje"
        '
        'ColCuotaFija
        '
        Me.ColCuotaFija.DataPropertyName = "CuotaFija"
        Me.ColCuotaFija.HeaderText = "CuotaFija"
        Me.ColCuotaFija.Name = "CuotaFija"
        '
        'FormBRemImpUnicoMX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 427)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Name = "FormBRemImpUnicoMX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabla ISR"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents ColAno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTramo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTopeMIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTopeMax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPorcentaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCuotaFija As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
