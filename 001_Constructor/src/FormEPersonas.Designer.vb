<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPersonas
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
        Me.LblTxtRut = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.LblTxtRazonSocial = New System.Windows.Forms.Label
        Me.TxtRazonSocial = New System.Windows.Forms.TextBox
        Me.LblTxtNombre = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LblTxtApellido1 = New System.Windows.Forms.Label
        Me.TxtApellido1 = New System.Windows.Forms.TextBox
        Me.LblTxtApellido2 = New System.Windows.Forms.Label
        Me.TxtApellido2 = New System.Windows.Forms.TextBox
        Me.LblTxtNombres = New System.Windows.Forms.Label
        Me.TxtNombres = New System.Windows.Forms.TextBox
        Me.LblTxtGiro = New System.Windows.Forms.Label
        Me.TxtGiro = New System.Windows.Forms.TextBox
        Me.LblTxtWeb = New System.Windows.Forms.Label
        Me.TxtWeb = New System.Windows.Forms.TextBox
        Me.LblTxtDescripcion = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.LblComboVigente = New System.Windows.Forms.Label
        Me.ComboVigente = New System.Windows.Forms.ComboBox
        Me.CheckBCliente = New System.Windows.Forms.CheckBox
        Me.CheckBProveedor = New System.Windows.Forms.CheckBox
        Me.CheckBEmpleado = New System.Windows.Forms.CheckBox
        Me.CheckBContratista = New System.Windows.Forms.CheckBox
        Me.LblTxtNotas = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonSucursales = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.ButtonContactos = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtIdPer.AutoSize = True
        Me.LblTxtIdPer.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdPer.Name = "LblTxtIdPer"
        Me.LblTxtIdPer.Text = "Id"
        Me.TxtIdPer.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtRut.AutoSize = True
        Me.LblTxtRut.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtRut.Name = "LblTxtRut"
        Me.LblTxtRut.Text = "Rut"
        Me.TxtRut.Location = New System.Drawing.Point(142, 38)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtRazonSocial.AutoSize = True
        Me.LblTxtRazonSocial.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtRazonSocial.Name = "LblTxtRazonSocial"
        Me.LblTxtRazonSocial.Text = "Razon Social"
        Me.TxtRazonSocial.Location = New System.Drawing.Point(142, 64)
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Size = New System.Drawing.Size(260, 20)
        Me.LblTxtNombre.AutoSize = True
        Me.LblTxtNombre.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtNombre.Name = "LblTxtNombre"
        Me.LblTxtNombre.Text = "Nombre"
        Me.TxtNombre.Location = New System.Drawing.Point(142, 90)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(260, 20)
        Me.LblTxtApellido1.AutoSize = True
        Me.LblTxtApellido1.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtApellido1.Name = "LblTxtApellido1"
        Me.LblTxtApellido1.Text = "Apellido Paterno"
        Me.TxtApellido1.Location = New System.Drawing.Point(142, 116)
        Me.TxtApellido1.Name = "TxtApellido1"
        Me.TxtApellido1.Size = New System.Drawing.Size(200, 20)
        Me.LblTxtApellido2.AutoSize = True
        Me.LblTxtApellido2.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtApellido2.Name = "LblTxtApellido2"
        Me.LblTxtApellido2.Text = "Apellido Materno"
        Me.TxtApellido2.Location = New System.Drawing.Point(142, 142)
        Me.TxtApellido2.Name = "TxtApellido2"
        Me.TxtApellido2.Size = New System.Drawing.Size(200, 20)
        Me.LblTxtNombres.AutoSize = True
        Me.LblTxtNombres.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtNombres.Name = "LblTxtNombres"
        Me.LblTxtNombres.Text = "Nombres"
        Me.TxtNombres.Location = New System.Drawing.Point(142, 168)
        Me.TxtNombres.Name = "TxtNombres"
        Me.TxtNombres.Size = New System.Drawing.Size(200, 20)
        Me.LblTxtGiro.AutoSize = True
        Me.LblTxtGiro.Location = New System.Drawing.Point(12, 197)
        Me.LblTxtGiro.Name = "LblTxtGiro"
        Me.LblTxtGiro.Text = "Giro"
        Me.TxtGiro.Location = New System.Drawing.Point(142, 194)
        Me.TxtGiro.Name = "TxtGiro"
        Me.TxtGiro.Size = New System.Drawing.Size(260, 20)
        Me.LblTxtWeb.AutoSize = True
        Me.LblTxtWeb.Location = New System.Drawing.Point(542, 15)
        Me.LblTxtWeb.Name = "LblTxtWeb"
        Me.LblTxtWeb.Text = "Web"
        Me.TxtWeb.Location = New System.Drawing.Point(672, 12)
        Me.TxtWeb.Name = "TxtWeb"
        Me.TxtWeb.Size = New System.Drawing.Size(260, 20)
        Me.LblTxtDescripcion.AutoSize = True
        Me.LblTxtDescripcion.Location = New System.Drawing.Point(542, 41)
        Me.LblTxtDescripcion.Name = "LblTxtDescripcion"
        Me.LblTxtDescripcion.Text = "Descripcion"
        Me.TxtDescripcion.Location = New System.Drawing.Point(672, 38)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(260, 20)
        Me.LblComboVigente.AutoSize = True
        Me.LblComboVigente.Location = New System.Drawing.Point(542, 67)
        Me.LblComboVigente.Name = "LblComboVigente"
        Me.LblComboVigente.Text = "Vigente"
        Me.ComboVigente.Location = New System.Drawing.Point(672, 64)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(80, 20)
        Me.ComboVigente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CheckBCliente.Location = New System.Drawing.Point(672, 90)
        Me.CheckBCliente.Name = "CheckBCliente"
        Me.CheckBCliente.AutoSize = True
        Me.CheckBCliente.Text = "Cliente"
        Me.CheckBProveedor.Location = New System.Drawing.Point(672, 116)
        Me.CheckBProveedor.Name = "CheckBProveedor"
        Me.CheckBProveedor.AutoSize = True
        Me.CheckBProveedor.Text = "Proveedor"
        Me.CheckBEmpleado.Location = New System.Drawing.Point(672, 142)
        Me.CheckBEmpleado.Name = "CheckBEmpleado"
        Me.CheckBEmpleado.AutoSize = True
        Me.CheckBEmpleado.Text = "Empleado"
        Me.CheckBContratista.Location = New System.Drawing.Point(672, 168)
        Me.CheckBContratista.Name = "CheckBContratista"
        Me.CheckBContratista.AutoSize = True
        Me.CheckBContratista.Text = "Contratista"
        Me.LblTxtNotas.AutoSize = True
        Me.LblTxtNotas.Location = New System.Drawing.Point(542, 197)
        Me.LblTxtNotas.Name = "LblTxtNotas"
        Me.LblTxtNotas.Text = "Notas"
        Me.TxtNotas.Location = New System.Drawing.Point(672, 194)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(260, 20)
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Size = New System.Drawing.Size(260, 60)
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 266)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEliminar.Location = New System.Drawing.Point(108, 266)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSucursales.Location = New System.Drawing.Point(204, 266)
        Me.ButtonSucursales.Name = "ButtonSucursales"
        Me.ButtonSucursales.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSucursales.Text = "Sucursales"
        Me.ButtonSucursales.UseVisualStyleBackColor = True
        Me.ButtonSucursales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonContactos.Location = New System.Drawing.Point(300, 266)
        Me.ButtonContactos.Name = "ButtonContactos"
        Me.ButtonContactos.Size = New System.Drawing.Size(90, 28)
        Me.ButtonContactos.Text = "Contactos"
        Me.ButtonContactos.UseVisualStyleBackColor = True
        Me.ButtonContactos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(396, 266)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 316)
        Me.Controls.Add(Me.LblTxtIdPer)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.LblTxtRut)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.LblTxtRazonSocial)
        Me.Controls.Add(Me.TxtRazonSocial)
        Me.Controls.Add(Me.LblTxtNombre)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LblTxtApellido1)
        Me.Controls.Add(Me.TxtApellido1)
        Me.Controls.Add(Me.LblTxtApellido2)
        Me.Controls.Add(Me.TxtApellido2)
        Me.Controls.Add(Me.LblTxtNombres)
        Me.Controls.Add(Me.TxtNombres)
        Me.Controls.Add(Me.LblTxtGiro)
        Me.Controls.Add(Me.TxtGiro)
        Me.Controls.Add(Me.LblTxtWeb)
        Me.Controls.Add(Me.TxtWeb)
        Me.Controls.Add(Me.LblTxtDescripcion)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LblComboVigente)
        Me.Controls.Add(Me.ComboVigente)
        Me.Controls.Add(Me.CheckBCliente)
        Me.Controls.Add(Me.CheckBProveedor)
        Me.Controls.Add(Me.CheckBEmpleado)
        Me.Controls.Add(Me.CheckBContratista)
        Me.Controls.Add(Me.LblTxtNotas)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonSucursales)
        Me.Controls.Add(Me.ButtonContactos)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEPersonas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Personas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdPer As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtRazonSocial As System.Windows.Forms.Label
    Friend WithEvents TxtRazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtApellido1 As System.Windows.Forms.Label
    Friend WithEvents TxtApellido1 As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtApellido2 As System.Windows.Forms.Label
    Friend WithEvents TxtApellido2 As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombres As System.Windows.Forms.Label
    Friend WithEvents TxtNombres As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtGiro As System.Windows.Forms.Label
    Friend WithEvents TxtGiro As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtWeb As System.Windows.Forms.Label
    Friend WithEvents TxtWeb As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LblComboVigente As System.Windows.Forms.Label
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBCliente As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBProveedor As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBEmpleado As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBContratista As System.Windows.Forms.CheckBox
    Friend WithEvents LblTxtNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonSucursales As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
    Friend WithEvents ButtonContactos As System.Windows.Forms.Button
End Class
