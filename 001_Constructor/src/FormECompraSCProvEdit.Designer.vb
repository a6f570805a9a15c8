<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraSCProvEdit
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.LabelRut = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtMonedaProv = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtAtiende = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtEMail = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtFonoAtiende = New System.Windows.Forms.TextBox
        Me.ButtonAyudaProveedor = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Id proveedor"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(122, 12)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(175, 20)
        '
        'LabelRut
        '
        Me.LabelRut.AutoSize = True
        Me.LabelRut.Location = New System.Drawing.Point(312, 15)
        Me.LabelRut.Name = "LabelRut"
        Me.LabelRut.Text = "Rut"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(422, 12)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(175, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(122, 40)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(175, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(312, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Moneda"
        '
        'TxtMonedaProv
        '
        Me.TxtMonedaProv.Location = New System.Drawing.Point(422, 40)
        Me.TxtMonedaProv.Name = "TxtMonedaProv"
        Me.TxtMonedaProv.Size = New System.Drawing.Size(175, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Atiende"
        '
        'TxtAtiende
        '
        Me.TxtAtiende.Location = New System.Drawing.Point(122, 68)
        Me.TxtAtiende.Name = "TxtAtiende"
        Me.TxtAtiende.Size = New System.Drawing.Size(175, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(312, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "E-mail"
        '
        'TxtEMail
        '
        Me.TxtEMail.Location = New System.Drawing.Point(422, 68)
        Me.TxtEMail.Name = "TxtEMail"
        Me.TxtEMail.Size = New System.Drawing.Size(175, 20)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Fono"
        '
        'TxtFonoAtiende
        '
        Me.TxtFonoAtiende.Location = New System.Drawing.Point(122, 96)
        Me.TxtFonoAtiende.Name = "TxtFonoAtiende"
        Me.TxtFonoAtiende.Size = New System.Drawing.Size(175, 20)
        '
        'ButtonAyudaProveedor
        '
        Me.ButtonAyudaProveedor.Location = New System.Drawing.Point(12, 128)
        Me.ButtonAyudaProveedor.Name = "ButtonAyudaProveedor"
        Me.ButtonAyudaProveedor.Size = New System.Drawing.Size(95, 25)
        Me.ButtonAyudaProveedor.Text = "Proveedor..."
        Me.ButtonAyudaProveedor.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(112, 128)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(95, 25)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonSalir
        '
        Me.ButtonSalir.Location = New System.Drawing.Point(212, 128)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(95, 25)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        '
        'FormECompraSCProvEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 200)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.LabelRut)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtMonedaProv)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtAtiende)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtEMail)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtFonoAtiende)
        Me.Controls.Add(Me.ButtonAyudaProveedor)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormECompraSCProvEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proveedor de Solicitud de Cotización"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents LabelRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtMonedaProv As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtAtiende As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtEMail As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtFonoAtiende As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaProveedor As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
