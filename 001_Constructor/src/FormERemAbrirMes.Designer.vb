<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemAbrirMes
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
        Me.TxtCResultado = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonAbrir = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.LblEstado = New System.Windows.Forms.Label
        Me.DGVAnterior = New System.Windows.Forms.DataGridView
        Me.ColIdFicha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNFicha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColRut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColApellido1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColApellido2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNombres = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCargo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCResultado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.ColBIdFicha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColBNFicha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColBRut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColBApellido1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColBApellido2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColBNombres = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColBCargo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColBCResultado = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DGVAnterior, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.Text = "Centro Resultado"
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(150, 66)
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.Size = New System.Drawing.Size(300, 20)
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 99)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ButtonAbrir
        '
        Me.ButtonAbrir.Location = New System.Drawing.Point(108, 99)
        Me.ButtonAbrir.Name = "ButtonAbrir"
        Me.ButtonAbrir.Size = New System.Drawing.Size(90, 25)
        Me.ButtonAbrir.Text = "Abrir Mes"
        Me.ButtonAbrir.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(204, 99)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'LblEstado
        '
        Me.LblEstado.AutoSize = True
        Me.LblEstado.Location = New System.Drawing.Point(310, 105)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Text = ""
        '
        'DGVAnterior
        '
        Me.DGVAnterior.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVAnterior.AllowUserToAddRows = False
        Me.DGVAnterior.AllowUserToDeleteRows = False
        Me.DGVAnterior.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAnterior.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdFicha, Me.ColNFicha, Me.ColRut, Me.ColApellido1, Me.ColApellido2, Me.ColNombres, Me.ColCargo1, Me.ColCResultado})
        Me.DGVAnterior.Location = New System.Drawing.Point(12, 134)
        Me.DGVAnterior.Name = "DGVAnterior"
        Me.DGVAnterior.ReadOnly = True
        Me.DGVAnterior.Size = New System.Drawing.Size(760, 200)
        '
        'ColIdFicha
        '
        Me.ColIdFicha.DataPropertyName = "IdFicha"
        Me.ColIdFicha.HeaderText = "IdFicha"
        Me.ColIdFicha.Name = "IdFicha"
        Me.ColIdFicha.Visible = False
        '
        'ColNFicha
        '
        Me.ColNFicha.DataPropertyName = "NFicha"
        Me.ColNFicha.HeaderText = "NFicha"
        Me.ColNFicha.Name = "NFicha"
        '
        'ColRut
        '
        Me.ColRut.DataPropertyName = "Rut"
        Me.ColRut.HeaderText = "Rut"
        Me.ColRut.Name = "Rut"
        '
        'ColApellido1
        '
        Me.ColApellido1.DataPropertyName = "Apellido1"
        Me.ColApellido1.HeaderText = "Apellido1"
        Me.ColApellido1.Name = "Apellido1"
        '
        'ColApellido2
        '
        Me.ColApellido2.DataPropertyName = "Apellido2"
        Me.ColApellido2.HeaderText = "Apellido2"
        Me.ColApellido2.Name = "Apellido2"
        '
        'ColNombres
        '
        Me.ColNombres.DataPropertyName = "Nombres"
        Me.ColNombres.HeaderText = "Nombres"
        Me.ColNombres.Name = "Nombres"
        '
        'ColCargo1
        '
        Me.ColCargo1.DataPropertyName = "Cargo1"
        Me.ColCargo1.HeaderText = "Cargo1"
        Me.ColCargo1.Name = "Cargo1"
        '
        'ColCResultado
        '
        Me.ColCResultado.DataPropertyName = "CResultado"
        Me.ColCResultado.HeaderText = "CResultado"
        Me.ColCResultado.Name = "CResultado"
        '
        'DGVBuscar
        '
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColBIdFicha, Me.ColBNFicha, Me.ColBRut, Me.ColBApellido1, Me.ColBApellido2, Me.ColBNombres, Me.ColBCargo1, Me.ColBCResultado})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 344)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.Size = New System.Drawing.Size(760, 200)
        '
        'ColBIdFicha
        '
        Me.ColBIdFicha.DataPropertyName = "IdFicha"
        Me.ColBIdFicha.HeaderText = "IdFicha"
        Me.ColBIdFicha.Name = "IdFicha"
        Me.ColBIdFicha.Visible = False
        '
        'ColBNFicha
        '
        Me.ColBNFicha.DataPropertyName = "NFicha"
        Me.ColBNFicha.HeaderText = "NFicha"
        Me.ColBNFicha.Name = "NFicha"
        '
        'ColBRut
        '
        Me.ColBRut.DataPropertyName = "Rut"
        Me.ColBRut.HeaderText = "Rut"
        Me.ColBRut.Name = "Rut"
        '
        'ColBApellido1
        '
        Me.ColBApellido1.DataPropertyName = "Apellido1"
        Me.ColBApellido1.HeaderText = "Apellido1"
        Me.ColBApellido1.Name = "Apellido1"
        '
        'ColBApellido2
        '
        Me.ColBApellido2.DataPropertyName = "Apellido2"
        Me.ColBApellido2.HeaderText = "Apellido2"
        Me.ColBApellido2.Name = "Apellido2"
        '
        'ColBNombres
        '
        Me.ColBNombres.DataPropertyName = "Nombres"
        Me.ColBNombres.HeaderText = "Nombres"
        Me.ColBNombres.Name = "Nombres"
        '
        'ColBCargo1
        '
        Me.ColBCargo1.DataPropertyName = "Cargo1"
        Me.ColBCargo1.HeaderText = "Cargo1"
        Me.ColBCargo1.Name = "Cargo1"
        '
        'ColBCResultado
        '
        Me.ColBCResultado.DataPropertyName = "CResultado"
        Me.ColBCResultado.HeaderText = "CResultado"
        Me.ColBCResultado.Name = "CResultado"
        '
        'FormERemAbrirMes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 564)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCResultado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonAbrir)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.LblEstado)
        Me.Controls.Add(Me.DGVAnterior)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Name = "FormERemAbrirMes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fichas del Período"
        CType(Me.DGVAnterior, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonAbrir As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents LblEstado As System.Windows.Forms.Label
    Friend WithEvents DGVAnterior As System.Windows.Forms.DataGridView
    Friend WithEvents ColIdFicha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNFicha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColApellido1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColApellido2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombres As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCargo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents ColBIdFicha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBNFicha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBRut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBApellido1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBApellido2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBNombres As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBCargo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBCResultado As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
