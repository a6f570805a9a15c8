<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormETrasportista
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
        Me.LabelIdPer = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.LabelRut = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.LabelRazonSocial = New System.Windows.Forms.Label
        Me.TxtRazonSocial = New System.Windows.Forms.TextBox
        Me.LabelPatente = New System.Windows.Forms.Label
        Me.TxtPatente = New System.Windows.Forms.TextBox
        Me.LabelModelo = New System.Windows.Forms.Label
        Me.TxtModelo = New System.Windows.Forms.TextBox
        Me.LabelRutChofer = New System.Windows.Forms.Label
        Me.TxtRutChofer = New System.Windows.Forms.TextBox
        Me.LabelNombreChofer = New System.Windows.Forms.Label
        Me.TxtNombreChofer = New System.Windows.Forms.TextBox
        Me.LabelDescripcion = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.LabelEstado = New System.Windows.Forms.Label
        Me.ComboEstado = New System.Windows.Forms.ComboBox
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
        'LabelIdPer
        '
        Me.LabelIdPer.Location = New System.Drawing.Point(12, 51)
        Me.LabelIdPer.Name = "LabelIdPer"
        Me.LabelIdPer.AutoSize = True
        Me.LabelIdPer.Text = "Id Persona"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(100, 48)
        Me.TxtIdPer.Size = New System.Drawing.Size(260, 20)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.TabIndex = 1
        Me.TxtIdPer.Text = ""
        Me.TxtIdPer.ReadOnly = True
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
        Me.TxtRut.Size = New System.Drawing.Size(260, 20)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.TabIndex = 2
        Me.TxtRut.Text = ""
        Me.TxtRut.ReadOnly = True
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
        Me.TxtRazonSocial.Size = New System.Drawing.Size(260, 20)
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.TabIndex = 3
        Me.TxtRazonSocial.Text = ""
        Me.TxtRazonSocial.ReadOnly = True
        '
        'LabelPatente
        '
        Me.LabelPatente.Location = New System.Drawing.Point(12, 129)
        Me.LabelPatente.Name = "LabelPatente"
        Me.LabelPatente.AutoSize = True
        Me.LabelPatente.Text = "Patente"
        '
        'TxtPatente
        '
        Me.TxtPatente.Location = New System.Drawing.Point(100, 126)
        Me.TxtPatente.Size = New System.Drawing.Size(260, 20)
        Me.TxtPatente.Name = "TxtPatente"
        Me.TxtPatente.TabIndex = 4
        Me.TxtPatente.Text = ""
        '
        'LabelModelo
        '
        Me.LabelModelo.Location = New System.Drawing.Point(12, 155)
        Me.LabelModelo.Name = "LabelModelo"
        Me.LabelModelo.AutoSize = True
        Me.LabelModelo.Text = "Modelo"
        '
        'TxtModelo
        '
        Me.TxtModelo.Location = New System.Drawing.Point(100, 152)
        Me.TxtModelo.Size = New System.Drawing.Size(260, 20)
        Me.TxtModelo.Name = "TxtModelo"
        Me.TxtModelo.TabIndex = 5
        Me.TxtModelo.Text = ""
        '
        'LabelRutChofer
        '
        Me.LabelRutChofer.Location = New System.Drawing.Point(12, 181)
        Me.LabelRutChofer.Name = "LabelRutChofer"
        Me.LabelRutChofer.AutoSize = True
        Me.LabelRutChofer.Text = "Rut Chofer"
        '
        'TxtRutChofer
        '
        Me.TxtRutChofer.Location = New System.Drawing.Point(100, 178)
        Me.TxtRutChofer.Size = New System.Drawing.Size(260, 20)
        Me.TxtRutChofer.Name = "TxtRutChofer"
        Me.TxtRutChofer.TabIndex = 6
        Me.TxtRutChofer.Text = ""
        '
        'LabelNombreChofer
        '
        Me.LabelNombreChofer.Location = New System.Drawing.Point(12, 207)
        Me.LabelNombreChofer.Name = "LabelNombreChofer"
        Me.LabelNombreChofer.AutoSize = True
        Me.LabelNombreChofer.Text = "Nombre Chofer"
        '
        'TxtNombreChofer
        '
        Me.TxtNombreChofer.Location = New System.Drawing.Point(100, 204)
        Me.TxtNombreChofer.Size = New System.Drawing.Size(260, 20)
        Me.TxtNombreChofer.Name = "TxtNombreChofer"
        Me.TxtNombreChofer.TabIndex = 7
        Me.TxtNombreChofer.Text = ""
        '
        'LabelDescripcion
        '
        Me.LabelDescripcion.Location = New System.Drawing.Point(12, 233)
        Me.LabelDescripcion.Name = "LabelDescripcion"
        Me.LabelDescripcion.AutoSize = True
        Me.LabelDescripcion.Text = "Descripción"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(100, 230)
        Me.TxtDescripcion.Size = New System.Drawing.Size(260, 20)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.TabIndex = 8
        Me.TxtDescripcion.Text = ""
        '
        'LabelEstado
        '
        Me.LabelEstado.Location = New System.Drawing.Point(12, 259)
        Me.LabelEstado.Name = "LabelEstado"
        Me.LabelEstado.AutoSize = True
        Me.LabelEstado.Text = "Activo"
        '
        'ComboEstado
        '
        Me.ComboEstado.Location = New System.Drawing.Point(100, 256)
        Me.ComboEstado.Size = New System.Drawing.Size(60, 21)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.TabIndex = 9
        Me.ComboEstado.Text = ""
        Me.ComboEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEstado.Items.AddRange(New Object() {"Si", "No"})
        '
        'FormETrasportista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 292)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.LabelEstado)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LabelDescripcion)
        Me.Controls.Add(Me.TxtNombreChofer)
        Me.Controls.Add(Me.LabelNombreChofer)
        Me.Controls.Add(Me.TxtRutChofer)
        Me.Controls.Add(Me.LabelRutChofer)
        Me.Controls.Add(Me.TxtModelo)
        Me.Controls.Add(Me.LabelModelo)
        Me.Controls.Add(Me.TxtPatente)
        Me.Controls.Add(Me.LabelPatente)
        Me.Controls.Add(Me.TxtRazonSocial)
        Me.Controls.Add(Me.LabelRazonSocial)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.LabelRut)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.LabelIdPer)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormETrasportista"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transportista"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents LabelIdPer As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents LabelRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents LabelRazonSocial As System.Windows.Forms.Label
    Friend WithEvents TxtRazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents LabelPatente As System.Windows.Forms.Label
    Friend WithEvents TxtPatente As System.Windows.Forms.TextBox
    Friend WithEvents LabelModelo As System.Windows.Forms.Label
    Friend WithEvents TxtModelo As System.Windows.Forms.TextBox
    Friend WithEvents LabelRutChofer As System.Windows.Forms.Label
    Friend WithEvents TxtRutChofer As System.Windows.Forms.TextBox
    Friend WithEvents LabelNombreChofer As System.Windows.Forms.Label
    Friend WithEvents TxtNombreChofer As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LabelEstado As System.Windows.Forms.Label
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
End Class
