<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPersonasDir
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
        Me.LblTxtSucursal = New System.Windows.Forms.Label
        Me.TxtSucursal = New System.Windows.Forms.TextBox
        Me.LblComboTipoSucursal = New System.Windows.Forms.Label
        Me.ComboTipoSucursal = New System.Windows.Forms.ComboBox
        Me.LblTxtDescripcion = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.LblTxtDireccion = New System.Windows.Forms.Label
        Me.TxtDireccion = New System.Windows.Forms.TextBox
        Me.LblTxtComuna = New System.Windows.Forms.Label
        Me.TxtComuna = New System.Windows.Forms.TextBox
        Me.LblTxtProvincia = New System.Windows.Forms.Label
        Me.TxtProvincia = New System.Windows.Forms.TextBox
        Me.LblTxtRegion = New System.Windows.Forms.Label
        Me.TxtRegion = New System.Windows.Forms.TextBox
        Me.LblTxtWeb = New System.Windows.Forms.Label
        Me.TxtWeb = New System.Windows.Forms.TextBox
        Me.LblTxtTelefono = New System.Windows.Forms.Label
        Me.TxtTelefono = New System.Windows.Forms.TextBox
        Me.LblTxtTelefono2 = New System.Windows.Forms.Label
        Me.TxtTelefono2 = New System.Windows.Forms.TextBox
        Me.LblTxtFax = New System.Windows.Forms.Label
        Me.TxtFax = New System.Windows.Forms.TextBox
        Me.LblTxtCelular = New System.Windows.Forms.Label
        Me.TxtCelular = New System.Windows.Forms.TextBox
        Me.LblTxtNotas = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtIdPer.AutoSize = True
        Me.LblTxtIdPer.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdPer.Name = "LblTxtIdPer"
        Me.LblTxtIdPer.Text = "Id Persona"
        Me.TxtIdPer.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtSucursal.AutoSize = True
        Me.LblTxtSucursal.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtSucursal.Name = "LblTxtSucursal"
        Me.LblTxtSucursal.Text = "Sucursal"
        Me.TxtSucursal.Location = New System.Drawing.Point(142, 38)
        Me.TxtSucursal.Name = "TxtSucursal"
        Me.TxtSucursal.Size = New System.Drawing.Size(100, 20)
        Me.LblComboTipoSucursal.AutoSize = True
        Me.LblComboTipoSucursal.Location = New System.Drawing.Point(12, 67)
        Me.LblComboTipoSucursal.Name = "LblComboTipoSucursal"
        Me.LblComboTipoSucursal.Text = "Tipo Sucursal"
        Me.ComboTipoSucursal.Location = New System.Drawing.Point(142, 64)
        Me.ComboTipoSucursal.Name = "ComboTipoSucursal"
        Me.ComboTipoSucursal.Size = New System.Drawing.Size(150, 20)
        Me.ComboTipoSucursal.FormattingEnabled = True
        Me.LblTxtDescripcion.AutoSize = True
        Me.LblTxtDescripcion.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtDescripcion.Name = "LblTxtDescripcion"
        Me.LblTxtDescripcion.Text = "Descripcion"
        Me.TxtDescripcion.Location = New System.Drawing.Point(142, 90)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(260, 20)
        Me.LblTxtDireccion.AutoSize = True
        Me.LblTxtDireccion.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtDireccion.Name = "LblTxtDireccion"
        Me.LblTxtDireccion.Text = "Direccion"
        Me.TxtDireccion.Location = New System.Drawing.Point(142, 116)
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(260, 20)
        Me.LblTxtComuna.AutoSize = True
        Me.LblTxtComuna.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtComuna.Name = "LblTxtComuna"
        Me.LblTxtComuna.Text = "Comuna"
        Me.TxtComuna.Location = New System.Drawing.Point(142, 142)
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.Size = New System.Drawing.Size(200, 20)
        Me.LblTxtProvincia.AutoSize = True
        Me.LblTxtProvincia.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtProvincia.Name = "LblTxtProvincia"
        Me.LblTxtProvincia.Text = "Provincia"
        Me.TxtProvincia.Location = New System.Drawing.Point(142, 168)
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.Size = New System.Drawing.Size(200, 20)
        Me.LblTxtRegion.AutoSize = True
        Me.LblTxtRegion.Location = New System.Drawing.Point(542, 15)
        Me.LblTxtRegion.Name = "LblTxtRegion"
        Me.LblTxtRegion.Text = "Region"
        Me.TxtRegion.Location = New System.Drawing.Point(672, 12)
        Me.TxtRegion.Name = "TxtRegion"
        Me.TxtRegion.Size = New System.Drawing.Size(200, 20)
        Me.LblTxtWeb.AutoSize = True
        Me.LblTxtWeb.Location = New System.Drawing.Point(542, 41)
        Me.LblTxtWeb.Name = "LblTxtWeb"
        Me.LblTxtWeb.Text = "Web"
        Me.TxtWeb.Location = New System.Drawing.Point(672, 38)
        Me.TxtWeb.Name = "TxtWeb"
        Me.TxtWeb.Size = New System.Drawing.Size(260, 20)
        Me.LblTxtTelefono.AutoSize = True
        Me.LblTxtTelefono.Location = New System.Drawing.Point(542, 67)
        Me.LblTxtTelefono.Name = "LblTxtTelefono"
        Me.LblTxtTelefono.Text = "Telefono"
        Me.TxtTelefono.Location = New System.Drawing.Point(672, 64)
        Me.TxtTelefono.Name = "TxtTelefono"
        Me.TxtTelefono.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtTelefono2.AutoSize = True
        Me.LblTxtTelefono2.Location = New System.Drawing.Point(542, 93)
        Me.LblTxtTelefono2.Name = "LblTxtTelefono2"
        Me.LblTxtTelefono2.Text = "Telefono 2"
        Me.TxtTelefono2.Location = New System.Drawing.Point(672, 90)
        Me.TxtTelefono2.Name = "TxtTelefono2"
        Me.TxtTelefono2.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtFax.AutoSize = True
        Me.LblTxtFax.Location = New System.Drawing.Point(542, 119)
        Me.LblTxtFax.Name = "LblTxtFax"
        Me.LblTxtFax.Text = "Fax"
        Me.TxtFax.Location = New System.Drawing.Point(672, 116)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtCelular.AutoSize = True
        Me.LblTxtCelular.Location = New System.Drawing.Point(542, 145)
        Me.LblTxtCelular.Name = "LblTxtCelular"
        Me.LblTxtCelular.Text = "Celular"
        Me.TxtCelular.Location = New System.Drawing.Point(672, 142)
        Me.TxtCelular.Name = "TxtCelular"
        Me.TxtCelular.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtNotas.AutoSize = True
        Me.LblTxtNotas.Location = New System.Drawing.Point(542, 171)
        Me.LblTxtNotas.Name = "LblTxtNotas"
        Me.LblTxtNotas.Text = "Notas"
        Me.TxtNotas.Location = New System.Drawing.Point(672, 168)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(260, 20)
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Size = New System.Drawing.Size(260, 60)
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 240)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 240)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 290)
        Me.Controls.Add(Me.LblTxtIdPer)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.LblTxtSucursal)
        Me.Controls.Add(Me.TxtSucursal)
        Me.Controls.Add(Me.LblComboTipoSucursal)
        Me.Controls.Add(Me.ComboTipoSucursal)
        Me.Controls.Add(Me.LblTxtDescripcion)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LblTxtDireccion)
        Me.Controls.Add(Me.TxtDireccion)
        Me.Controls.Add(Me.LblTxtComuna)
        Me.Controls.Add(Me.TxtComuna)
        Me.Controls.Add(Me.LblTxtProvincia)
        Me.Controls.Add(Me.TxtProvincia)
        Me.Controls.Add(Me.LblTxtRegion)
        Me.Controls.Add(Me.TxtRegion)
        Me.Controls.Add(Me.LblTxtWeb)
        Me.Controls.Add(Me.TxtWeb)
        Me.Controls.Add(Me.LblTxtTelefono)
        Me.Controls.Add(Me.TxtTelefono)
        Me.Controls.Add(Me.LblTxtTelefono2)
        Me.Controls.Add(Me.TxtTelefono2)
        Me.Controls.Add(Me.LblTxtFax)
        Me.Controls.Add(Me.TxtFax)
        Me.Controls.Add(Me.LblTxtCelular)
        Me.Controls.Add(Me.TxtCelular)
        Me.Controls.Add(Me.LblTxtNotas)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEPersonasDir"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sucursales de Persona"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdPer As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtSucursal As System.Windows.Forms.Label
    Friend WithEvents TxtSucursal As System.Windows.Forms.TextBox
    Friend WithEvents LblComboTipoSucursal As System.Windows.Forms.Label
    Friend WithEvents ComboTipoSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtDireccion As System.Windows.Forms.Label
    Friend WithEvents TxtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtComuna As System.Windows.Forms.Label
    Friend WithEvents TxtComuna As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtProvincia As System.Windows.Forms.Label
    Friend WithEvents TxtProvincia As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtRegion As System.Windows.Forms.Label
    Friend WithEvents TxtRegion As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtWeb As System.Windows.Forms.Label
    Friend WithEvents TxtWeb As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTelefono As System.Windows.Forms.Label
    Friend WithEvents TxtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTelefono2 As System.Windows.Forms.Label
    Friend WithEvents TxtTelefono2 As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtFax As System.Windows.Forms.Label
    Friend WithEvents TxtFax As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCelular As System.Windows.Forms.Label
    Friend WithEvents TxtCelular As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
