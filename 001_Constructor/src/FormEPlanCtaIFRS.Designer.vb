<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPlanCtaIFRS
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
        Me.LblLblAno = New System.Windows.Forms.Label
        Me.LblAno = New System.Windows.Forms.Label
        Me.LblTxtIdCtaIFRS = New System.Windows.Forms.Label
        Me.TxtIdCtaIFRS = New System.Windows.Forms.TextBox
        Me.LblTxtCuentaIFRS = New System.Windows.Forms.Label
        Me.TxtCuentaIFRS = New System.Windows.Forms.TextBox
        Me.LblTxtNombre = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LblTxtCuenta = New System.Windows.Forms.Label
        Me.TxtCuenta = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuenta = New System.Windows.Forms.Button
        Me.LblNombreCuenta = New System.Windows.Forms.Label
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdCtaIFRS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CuentaIFRS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblLblAno.AutoSize = True
        Me.LblLblAno.Location = New System.Drawing.Point(12, 15)
        Me.LblLblAno.Name = "LblLblAno"
        Me.LblLblAno.Text = "Año"
        Me.LblAno.Location = New System.Drawing.Point(142, 12)
        Me.LblAno.Name = "LblAno"
        Me.LblAno.AutoSize = True
        Me.LblAno.Text = ""
        Me.LblTxtIdCtaIFRS.AutoSize = True
        Me.LblTxtIdCtaIFRS.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtIdCtaIFRS.Name = "LblTxtIdCtaIFRS"
        Me.LblTxtIdCtaIFRS.Text = "Id"
        Me.TxtIdCtaIFRS.Location = New System.Drawing.Point(142, 38)
        Me.TxtIdCtaIFRS.Name = "TxtIdCtaIFRS"
        Me.TxtIdCtaIFRS.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtCuentaIFRS.AutoSize = True
        Me.LblTxtCuentaIFRS.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtCuentaIFRS.Name = "LblTxtCuentaIFRS"
        Me.LblTxtCuentaIFRS.Text = "Cuenta IFRS"
        Me.TxtCuentaIFRS.Location = New System.Drawing.Point(142, 64)
        Me.TxtCuentaIFRS.Name = "TxtCuentaIFRS"
        Me.TxtCuentaIFRS.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtNombre.AutoSize = True
        Me.LblTxtNombre.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtNombre.Name = "LblTxtNombre"
        Me.LblTxtNombre.Text = "Nombre"
        Me.TxtNombre.Location = New System.Drawing.Point(142, 90)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(250, 20)
        Me.LblTxtCuenta.AutoSize = True
        Me.LblTxtCuenta.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtCuenta.Name = "LblTxtCuenta"
        Me.LblTxtCuenta.Text = "Cuenta Contable"
        Me.TxtCuenta.Location = New System.Drawing.Point(142, 116)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(150, 20)
        Me.ButtonAyudaCuenta.Location = New System.Drawing.Point(298, 116)
        Me.ButtonAyudaCuenta.Name = "ButtonAyudaCuenta"
        Me.ButtonAyudaCuenta.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaCuenta.Text = "..."
        Me.ButtonAyudaCuenta.UseVisualStyleBackColor = True
        Me.LblNombreCuenta.Location = New System.Drawing.Point(330, 116)
        Me.LblNombreCuenta.Location = New System.Drawing.Point(330, 119)
        Me.LblNombreCuenta.AutoSize = True
        Me.LblNombreCuenta.Text = ""
        Me.IdCtaIFRS.DataPropertyName = "IdCtaIFRS"
        Me.IdCtaIFRS.HeaderText = ""
        Me.IdCtaIFRS.Name = "IdCtaIFRS"
        Me.IdCtaIFRS.Visible = False
        Me.CuentaIFRS.DataPropertyName = "CuentaIFRS"
        Me.CuentaIFRS.HeaderText = "Cuenta IFRS"
        Me.CuentaIFRS.Name = "CuentaIFRS"
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta Contable"
        Me.Cuenta.Name = "Cuenta"
        Me.NombreCuenta.DataPropertyName = "NombreCuenta"
        Me.NombreCuenta.HeaderText = "Nombre Cuenta"
        Me.NombreCuenta.Name = "NombreCuenta"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCtaIFRS, Me.CuentaIFRS, Me.Nombre, Me.Cuenta, Me.NombreCuenta})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 148)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 300)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonNuevo.Location = New System.Drawing.Point(12, 456)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(90, 28)
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.ButtonNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonGrabar.Location = New System.Drawing.Point(108, 456)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEliminar.Location = New System.Drawing.Point(204, 456)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(300, 456)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 506)
        Me.Controls.Add(Me.LblLblAno)
        Me.Controls.Add(Me.LblAno)
        Me.Controls.Add(Me.LblTxtIdCtaIFRS)
        Me.Controls.Add(Me.TxtIdCtaIFRS)
        Me.Controls.Add(Me.LblTxtCuentaIFRS)
        Me.Controls.Add(Me.TxtCuentaIFRS)
        Me.Controls.Add(Me.LblTxtNombre)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LblTxtCuenta)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.ButtonAyudaCuenta)
        Me.Controls.Add(Me.LblNombreCuenta)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEPlanCtaIFRS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Plan de Cuentas IFRS"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblLblAno As System.Windows.Forms.Label
    Friend WithEvents LblAno As System.Windows.Forms.Label
    Friend WithEvents LblTxtIdCtaIFRS As System.Windows.Forms.Label
    Friend WithEvents TxtIdCtaIFRS As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCuentaIFRS As System.Windows.Forms.Label
    Friend WithEvents TxtCuentaIFRS As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCuenta As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCuenta As System.Windows.Forms.Button
    Friend WithEvents LblNombreCuenta As System.Windows.Forms.Label
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdCtaIFRS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CuentaIFRS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
