<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPlanCuenta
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
        Me.LblTxtCuentaB = New System.Windows.Forms.Label
        Me.TxtCuentaB = New System.Windows.Forms.TextBox
        Me.LblTxtNombreB = New System.Windows.Forms.Label
        Me.TxtNombreB = New System.Windows.Forms.TextBox
        Me.LblLblAno = New System.Windows.Forms.Label
        Me.LblAno = New System.Windows.Forms.Label
        Me.LblTxtIdCtaCont = New System.Windows.Forms.Label
        Me.TxtIdCtaCont = New System.Windows.Forms.TextBox
        Me.LblTxtCuenta = New System.Windows.Forms.Label
        Me.TxtCuenta = New System.Windows.Forms.TextBox
        Me.LblTxtNombre = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LblTxtCorrelativo = New System.Windows.Forms.Label
        Me.TxtCorrelativo = New System.Windows.Forms.TextBox
        Me.LblComboCClasificador = New System.Windows.Forms.Label
        Me.ComboCClasificador = New System.Windows.Forms.ComboBox
        Me.LblComboCCResultado = New System.Windows.Forms.Label
        Me.ComboCCResultado = New System.Windows.Forms.ComboBox
        Me.LblComboCDocumento = New System.Windows.Forms.Label
        Me.ComboCDocumento = New System.Windows.Forms.ComboBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdCtaCont = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Correlativo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CClasificador = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CCResultado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonClasificador = New System.Windows.Forms.Button
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtCuentaB.AutoSize = True
        Me.LblTxtCuentaB.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtCuentaB.Name = "LblTxtCuentaB"
        Me.LblTxtCuentaB.Text = "Buscar Cuenta"
        Me.TxtCuentaB.Location = New System.Drawing.Point(142, 12)
        Me.TxtCuentaB.Name = "TxtCuentaB"
        Me.TxtCuentaB.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtNombreB.AutoSize = True
        Me.LblTxtNombreB.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtNombreB.Name = "LblTxtNombreB"
        Me.LblTxtNombreB.Text = "Buscar Nombre"
        Me.TxtNombreB.Location = New System.Drawing.Point(142, 38)
        Me.TxtNombreB.Name = "TxtNombreB"
        Me.TxtNombreB.Size = New System.Drawing.Size(200, 20)
        Me.LblLblAno.AutoSize = True
        Me.LblLblAno.Location = New System.Drawing.Point(12, 67)
        Me.LblLblAno.Name = "LblLblAno"
        Me.LblLblAno.Text = "Año"
        Me.LblAno.Location = New System.Drawing.Point(142, 64)
        Me.LblAno.Name = "LblAno"
        Me.LblAno.AutoSize = True
        Me.LblAno.Text = ""
        Me.LblTxtIdCtaCont.AutoSize = True
        Me.LblTxtIdCtaCont.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtIdCtaCont.Name = "LblTxtIdCtaCont"
        Me.LblTxtIdCtaCont.Text = "Id"
        Me.TxtIdCtaCont.Location = New System.Drawing.Point(142, 90)
        Me.TxtIdCtaCont.Name = "TxtIdCtaCont"
        Me.TxtIdCtaCont.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtCuenta.AutoSize = True
        Me.LblTxtCuenta.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtCuenta.Name = "LblTxtCuenta"
        Me.LblTxtCuenta.Text = "Cuenta"
        Me.TxtCuenta.Location = New System.Drawing.Point(142, 116)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtNombre.AutoSize = True
        Me.LblTxtNombre.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtNombre.Name = "LblTxtNombre"
        Me.LblTxtNombre.Text = "Nombre"
        Me.TxtNombre.Location = New System.Drawing.Point(142, 142)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(250, 20)
        Me.LblTxtCorrelativo.AutoSize = True
        Me.LblTxtCorrelativo.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtCorrelativo.Name = "LblTxtCorrelativo"
        Me.LblTxtCorrelativo.Text = "Correlativo"
        Me.TxtCorrelativo.Location = New System.Drawing.Point(142, 168)
        Me.TxtCorrelativo.Name = "TxtCorrelativo"
        Me.TxtCorrelativo.Size = New System.Drawing.Size(80, 20)
        Me.LblComboCClasificador.AutoSize = True
        Me.LblComboCClasificador.Location = New System.Drawing.Point(12, 197)
        Me.LblComboCClasificador.Name = "LblComboCClasificador"
        Me.LblComboCClasificador.Text = "Con Clasificador"
        Me.ComboCClasificador.Location = New System.Drawing.Point(142, 194)
        Me.ComboCClasificador.Name = "ComboCClasificador"
        Me.ComboCClasificador.Size = New System.Drawing.Size(60, 20)
        Me.ComboCClasificador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblComboCCResultado.AutoSize = True
        Me.LblComboCCResultado.Location = New System.Drawing.Point(12, 223)
        Me.LblComboCCResultado.Name = "LblComboCCResultado"
        Me.LblComboCCResultado.Text = "Con Centro Resultado"
        Me.ComboCCResultado.Location = New System.Drawing.Point(142, 220)
        Me.ComboCCResultado.Name = "ComboCCResultado"
        Me.ComboCCResultado.Size = New System.Drawing.Size(60, 20)
        Me.ComboCCResultado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblComboCDocumento.AutoSize = True
        Me.LblComboCDocumento.Location = New System.Drawing.Point(12, 249)
        Me.LblComboCDocumento.Name = "LblComboCDocumento"
        Me.LblComboCDocumento.Text = "Con Documento"
        Me.ComboCDocumento.Location = New System.Drawing.Point(142, 246)
        Me.ComboCDocumento.Name = "ComboCDocumento"
        Me.ComboCDocumento.Size = New System.Drawing.Size(60, 20)
        Me.ComboCDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IdCtaCont.DataPropertyName = "IdCtaCont"
        Me.IdCtaCont.HeaderText = ""
        Me.IdCtaCont.Name = "IdCtaCont"
        Me.IdCtaCont.Visible = False
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.Name = "Cuenta"
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Correlativo.DataPropertyName = "Correlativo"
        Me.Correlativo.HeaderText = "Correlativo"
        Me.Correlativo.Name = "Correlativo"
        Me.CClasificador.DataPropertyName = "CClasificador"
        Me.CClasificador.HeaderText = "Clasificador"
        Me.CClasificador.Name = "CClasificador"
        Me.CCResultado.DataPropertyName = "CCResultado"
        Me.CCResultado.HeaderText = "C.Resultado"
        Me.CCResultado.Name = "CCResultado"
        Me.CDocumento.DataPropertyName = "CDocumento"
        Me.CDocumento.HeaderText = "Documento"
        Me.CDocumento.Name = "CDocumento"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCtaCont, Me.Cuenta, Me.Nombre, Me.Correlativo, Me.CClasificador, Me.CCResultado, Me.CDocumento})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 278)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 300)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 586)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        Me.ButtonBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonNuevo.Location = New System.Drawing.Point(108, 586)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(90, 28)
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.ButtonNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonGrabar.Location = New System.Drawing.Point(204, 586)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEliminar.Location = New System.Drawing.Point(300, 586)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonClasificador.Location = New System.Drawing.Point(396, 586)
        Me.ButtonClasificador.Name = "ButtonClasificador"
        Me.ButtonClasificador.Size = New System.Drawing.Size(90, 28)
        Me.ButtonClasificador.Text = "Clasificador"
        Me.ButtonClasificador.UseVisualStyleBackColor = True
        Me.ButtonClasificador.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(492, 586)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        Me.ButtonSeleccionar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(588, 586)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 670)
        Me.Controls.Add(Me.LblTxtCuentaB)
        Me.Controls.Add(Me.TxtCuentaB)
        Me.Controls.Add(Me.LblTxtNombreB)
        Me.Controls.Add(Me.TxtNombreB)
        Me.Controls.Add(Me.LblLblAno)
        Me.Controls.Add(Me.LblAno)
        Me.Controls.Add(Me.LblTxtIdCtaCont)
        Me.Controls.Add(Me.TxtIdCtaCont)
        Me.Controls.Add(Me.LblTxtCuenta)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.LblTxtNombre)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LblTxtCorrelativo)
        Me.Controls.Add(Me.TxtCorrelativo)
        Me.Controls.Add(Me.LblComboCClasificador)
        Me.Controls.Add(Me.ComboCClasificador)
        Me.Controls.Add(Me.LblComboCCResultado)
        Me.Controls.Add(Me.ComboCCResultado)
        Me.Controls.Add(Me.LblComboCDocumento)
        Me.Controls.Add(Me.ComboCDocumento)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonClasificador)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEPlanCuenta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Plan de Cuentas"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtCuentaB As System.Windows.Forms.Label
    Friend WithEvents TxtCuentaB As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombreB As System.Windows.Forms.Label
    Friend WithEvents TxtNombreB As System.Windows.Forms.TextBox
    Friend WithEvents LblLblAno As System.Windows.Forms.Label
    Friend WithEvents LblAno As System.Windows.Forms.Label
    Friend WithEvents LblTxtIdCtaCont As System.Windows.Forms.Label
    Friend WithEvents TxtIdCtaCont As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCuenta As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCorrelativo As System.Windows.Forms.Label
    Friend WithEvents TxtCorrelativo As System.Windows.Forms.TextBox
    Friend WithEvents LblComboCClasificador As System.Windows.Forms.Label
    Friend WithEvents ComboCClasificador As System.Windows.Forms.ComboBox
    Friend WithEvents LblComboCCResultado As System.Windows.Forms.Label
    Friend WithEvents ComboCCResultado As System.Windows.Forms.ComboBox
    Friend WithEvents LblComboCDocumento As System.Windows.Forms.Label
    Friend WithEvents ComboCDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdCtaCont As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Correlativo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClasificador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonClasificador As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
