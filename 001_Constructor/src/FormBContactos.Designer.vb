<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBContactos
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
        Me.LblTxtIdPer = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.LblTxtRazonSocial = New System.Windows.Forms.Label
        Me.TxtRazonSocial = New System.Windows.Forms.TextBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdContacto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Contacto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cargo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Telefono = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Telefono2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Celular = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EMail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vigente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtIdPer.AutoSize = True
        Me.LblTxtIdPer.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdPer.Name = "LblTxtIdPer"
        Me.LblTxtIdPer.Text = "Id Persona"
        Me.TxtIdPer.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtRazonSocial.AutoSize = True
        Me.LblTxtRazonSocial.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtRazonSocial.Name = "LblTxtRazonSocial"
        Me.LblTxtRazonSocial.Text = "Persona"
        Me.TxtRazonSocial.Location = New System.Drawing.Point(142, 38)
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Size = New System.Drawing.Size(300, 20)
        Me.IdContacto.DataPropertyName = "IdContacto"
        Me.IdContacto.HeaderText = "Id"
        Me.IdContacto.Name = "IdContacto"
        Me.Contacto.DataPropertyName = "Contacto"
        Me.Contacto.HeaderText = "Contacto"
        Me.Contacto.Name = "Contacto"
        Me.Sucursal.DataPropertyName = "Sucursal"
        Me.Sucursal.HeaderText = "Sucursal"
        Me.Sucursal.Name = "Sucursal"
        Me.Cargo.DataPropertyName = "Cargo"
        Me.Cargo.HeaderText = "Cargo"
        Me.Cargo.Name = "Cargo"
        Me.Telefono.DataPropertyName = "Telefono"
        Me.Telefono.HeaderText = "Telefono"
        Me.Telefono.Name = "Telefono"
        Me.Telefono2.DataPropertyName = "Telefono2"
        Me.Telefono2.HeaderText = "Telefono 2"
        Me.Telefono2.Name = "Telefono2"
        Me.Celular.DataPropertyName = "Celular"
        Me.Celular.HeaderText = "Celular"
        Me.Celular.Name = "Celular"
        Me.EMail.DataPropertyName = "EMail"
        Me.EMail.HeaderText = "EMail"
        Me.EMail.Name = "EMail"
        Me.Vigente.DataPropertyName = "Vigente"
        Me.Vigente.HeaderText = "Vigente"
        Me.Vigente.Name = "Vigente"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdContacto, Me.Contacto, Me.Sucursal, Me.Cargo, Me.Telefono, Me.Telefono2, Me.Celular, Me.EMail, Me.Vigente})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 70)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 300)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(12, 378)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        Me.ButtonSeleccionar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 378)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonNuevo.Location = New System.Drawing.Point(204, 378)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(90, 28)
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.ButtonNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditar.Location = New System.Drawing.Point(300, 378)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEliminar.Location = New System.Drawing.Point(396, 378)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 428)
        Me.Controls.Add(Me.LblTxtIdPer)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.LblTxtRazonSocial)
        Me.Controls.Add(Me.TxtRazonSocial)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Name = "FormBContactos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contactos"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdPer As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtRazonSocial As System.Windows.Forms.Label
    Friend WithEvents TxtRazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdContacto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Contacto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cargo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telefono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telefono2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Celular As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EMail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vigente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
End Class
