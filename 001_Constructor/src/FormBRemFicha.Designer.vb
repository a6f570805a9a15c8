<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBRemFicha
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
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.ColIdFicha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNFicha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColRut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColApellido1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColApellido2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNombres = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCargo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCResultado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColIdPer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColAno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColMes = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.Text = "Rut"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(150, 93)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(300, 20)
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 126)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(108, 126)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(90, 25)
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(204, 126)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(90, 25)
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(300, 126)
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
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdFicha, Me.ColNFicha, Me.ColRut, Me.ColApellido1, Me.ColApellido2, Me.ColNombres, Me.ColCargo1, Me.ColCResultado, Me.ColIdPer, Me.ColAno, Me.ColMes})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 161)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.Size = New System.Drawing.Size(760, 300)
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
        'ColIdPer
        '
        Me.ColIdPer.DataPropertyName = "IdPer"
        Me.ColIdPer.HeaderText = "IdPer"
        Me.ColIdPer.Name = "IdPer"
        Me.ColIdPer.Visible = False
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
        'FormBRemFicha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 481)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCResultado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Name = "FormBRemFicha"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fichas"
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
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents ColIdFicha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNFicha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColApellido1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColApellido2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombres As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCargo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMes As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
