<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEmpresas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.LabelEmpresa = New System.Windows.Forms.Label
        Me.TxtEmpresa = New System.Windows.Forms.TextBox
        Me.LabelRut = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.LabelRazonSocial = New System.Windows.Forms.Label
        Me.TxtRazonSocial = New System.Windows.Forms.TextBox
        Me.LabelGiro = New System.Windows.Forms.Label
        Me.TxtGiro = New System.Windows.Forms.TextBox
        Me.LabelDireccion = New System.Windows.Forms.Label
        Me.TxtDireccion = New System.Windows.Forms.TextBox
        Me.LabelComuna = New System.Windows.Forms.Label
        Me.TxtComuna = New System.Windows.Forms.TextBox
        Me.LabelCiudad = New System.Windows.Forms.Label
        Me.TxtCiudad = New System.Windows.Forms.TextBox
        Me.LabelFonos = New System.Windows.Forms.Label
        Me.TxtFonos = New System.Windows.Forms.TextBox
        Me.LabelEMail = New System.Windows.Forms.Label
        Me.TxtEMail = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 12)
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.TabIndex = 0
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(101, 12)
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.TabIndex = 1
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'LabelEmpresa
        '
        Me.LabelEmpresa.Location = New System.Drawing.Point(12, 51)
        Me.LabelEmpresa.Name = "LabelEmpresa"
        Me.LabelEmpresa.AutoSize = True
        Me.LabelEmpresa.Text = "Empresa"
        '
        'TxtEmpresa
        '
        Me.TxtEmpresa.Location = New System.Drawing.Point(100, 48)
        Me.TxtEmpresa.Size = New System.Drawing.Size(300, 20)
        Me.TxtEmpresa.Name = "TxtEmpresa"
        Me.TxtEmpresa.TabIndex = 2
        Me.TxtEmpresa.Text = ""
        '
        'LabelRut
        '
        Me.LabelRut.Location = New System.Drawing.Point(12, 77)
        Me.LabelRut.Name = "LabelRut"
        Me.LabelRut.AutoSize = True
        Me.LabelRut.Text = "Rut"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(100, 74)
        Me.TxtRut.Size = New System.Drawing.Size(300, 20)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.TabIndex = 3
        Me.TxtRut.Text = ""
        '
        'LabelRazonSocial
        '
        Me.LabelRazonSocial.Location = New System.Drawing.Point(12, 103)
        Me.LabelRazonSocial.Name = "LabelRazonSocial"
        Me.LabelRazonSocial.AutoSize = True
        Me.LabelRazonSocial.Text = "Razón Social"
        '
        'TxtRazonSocial
        '
        Me.TxtRazonSocial.Location = New System.Drawing.Point(100, 100)
        Me.TxtRazonSocial.Size = New System.Drawing.Size(300, 20)
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.TabIndex = 4
        Me.TxtRazonSocial.Text = ""
        '
        'LabelGiro
        '
        Me.LabelGiro.Location = New System.Drawing.Point(12, 129)
        Me.LabelGiro.Name = "LabelGiro"
        Me.LabelGiro.AutoSize = True
        Me.LabelGiro.Text = "Giro"
        '
        'TxtGiro
        '
        Me.TxtGiro.Location = New System.Drawing.Point(100, 126)
        Me.TxtGiro.Size = New System.Drawing.Size(300, 20)
        Me.TxtGiro.Name = "TxtGiro"
        Me.TxtGiro.TabIndex = 5
        Me.TxtGiro.Text = ""
        '
        'LabelDireccion
        '
        Me.LabelDireccion.Location = New System.Drawing.Point(12, 155)
        Me.LabelDireccion.Name = "LabelDireccion"
        Me.LabelDireccion.AutoSize = True
        Me.LabelDireccion.Text = "Dirección"
        '
        'TxtDireccion
        '
        Me.TxtDireccion.Location = New System.Drawing.Point(100, 152)
        Me.TxtDireccion.Size = New System.Drawing.Size(300, 20)
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.TabIndex = 6
        Me.TxtDireccion.Text = ""
        '
        'LabelComuna
        '
        Me.LabelComuna.Location = New System.Drawing.Point(12, 181)
        Me.LabelComuna.Name = "LabelComuna"
        Me.LabelComuna.AutoSize = True
        Me.LabelComuna.Text = "Comuna"
        '
        'TxtComuna
        '
        Me.TxtComuna.Location = New System.Drawing.Point(100, 178)
        Me.TxtComuna.Size = New System.Drawing.Size(300, 20)
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.TabIndex = 7
        Me.TxtComuna.Text = ""
        '
        'LabelCiudad
        '
        Me.LabelCiudad.Location = New System.Drawing.Point(12, 207)
        Me.LabelCiudad.Name = "LabelCiudad"
        Me.LabelCiudad.AutoSize = True
        Me.LabelCiudad.Text = "Ciudad"
        '
        'TxtCiudad
        '
        Me.TxtCiudad.Location = New System.Drawing.Point(100, 204)
        Me.TxtCiudad.Size = New System.Drawing.Size(300, 20)
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.TabIndex = 8
        Me.TxtCiudad.Text = ""
        '
        'LabelFonos
        '
        Me.LabelFonos.Location = New System.Drawing.Point(12, 233)
        Me.LabelFonos.Name = "LabelFonos"
        Me.LabelFonos.AutoSize = True
        Me.LabelFonos.Text = "Fonos"
        '
        'TxtFonos
        '
        Me.TxtFonos.Location = New System.Drawing.Point(100, 230)
        Me.TxtFonos.Size = New System.Drawing.Size(300, 20)
        Me.TxtFonos.Name = "TxtFonos"
        Me.TxtFonos.TabIndex = 9
        Me.TxtFonos.Text = ""
        '
        'LabelEMail
        '
        Me.LabelEMail.Location = New System.Drawing.Point(12, 259)
        Me.LabelEMail.Name = "LabelEMail"
        Me.LabelEMail.AutoSize = True
        Me.LabelEMail.Text = "EMail"
        '
        'TxtEMail
        '
        Me.TxtEMail.Location = New System.Drawing.Point(100, 256)
        Me.TxtEMail.Size = New System.Drawing.Size(300, 20)
        Me.TxtEMail.Name = "TxtEMail"
        Me.TxtEMail.TabIndex = 10
        Me.TxtEMail.Text = ""
        '
        'FormEEmpresas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 292)
        Me.Controls.Add(Me.TxtEMail)
        Me.Controls.Add(Me.LabelEMail)
        Me.Controls.Add(Me.TxtFonos)
        Me.Controls.Add(Me.LabelFonos)
        Me.Controls.Add(Me.TxtCiudad)
        Me.Controls.Add(Me.LabelCiudad)
        Me.Controls.Add(Me.TxtComuna)
        Me.Controls.Add(Me.LabelComuna)
        Me.Controls.Add(Me.TxtDireccion)
        Me.Controls.Add(Me.LabelDireccion)
        Me.Controls.Add(Me.TxtGiro)
        Me.Controls.Add(Me.LabelGiro)
        Me.Controls.Add(Me.TxtRazonSocial)
        Me.Controls.Add(Me.LabelRazonSocial)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.LabelRut)
        Me.Controls.Add(Me.TxtEmpresa)
        Me.Controls.Add(Me.LabelEmpresa)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEEmpresas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Empresa"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents LabelEmpresa As System.Windows.Forms.Label
    Friend WithEvents TxtEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents LabelRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents LabelRazonSocial As System.Windows.Forms.Label
    Friend WithEvents TxtRazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents LabelGiro As System.Windows.Forms.Label
    Friend WithEvents TxtGiro As System.Windows.Forms.TextBox
    Friend WithEvents LabelDireccion As System.Windows.Forms.Label
    Friend WithEvents TxtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents LabelComuna As System.Windows.Forms.Label
    Friend WithEvents TxtComuna As System.Windows.Forms.TextBox
    Friend WithEvents LabelCiudad As System.Windows.Forms.Label
    Friend WithEvents TxtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents LabelFonos As System.Windows.Forms.Label
    Friend WithEvents TxtFonos As System.Windows.Forms.TextBox
    Friend WithEvents LabelEMail As System.Windows.Forms.Label
    Friend WithEvents TxtEMail As System.Windows.Forms.TextBox
End Class
