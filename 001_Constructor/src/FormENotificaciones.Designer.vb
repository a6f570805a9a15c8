<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormENotificaciones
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
        Me.LabelTipoDoc = New System.Windows.Forms.Label
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox
        Me.LabelUsuario = New System.Windows.Forms.Label
        Me.LabelDesde = New System.Windows.Forms.Label
        Me.LabelHasta = New System.Windows.Forms.Label
        Me.LabelN1 = New System.Windows.Forms.Label
        Me.TxtUsuario1 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaUsuario1 = New System.Windows.Forms.Button
        Me.TxtDesde1 = New System.Windows.Forms.TextBox
        Me.TxtHasta1 = New System.Windows.Forms.TextBox
        Me.LabelN2 = New System.Windows.Forms.Label
        Me.TxtUsuario2 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaUsuario2 = New System.Windows.Forms.Button
        Me.TxtDesde2 = New System.Windows.Forms.TextBox
        Me.TxtHasta2 = New System.Windows.Forms.TextBox
        Me.LabelN3 = New System.Windows.Forms.Label
        Me.TxtUsuario3 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaUsuario3 = New System.Windows.Forms.Button
        Me.TxtDesde3 = New System.Windows.Forms.TextBox
        Me.TxtHasta3 = New System.Windows.Forms.TextBox
        Me.LabelN4 = New System.Windows.Forms.Label
        Me.TxtUsuario4 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaUsuario4 = New System.Windows.Forms.Button
        Me.TxtDesde4 = New System.Windows.Forms.TextBox
        Me.TxtHasta4 = New System.Windows.Forms.TextBox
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
        'LabelTipoDoc
        '
        Me.LabelTipoDoc.Location = New System.Drawing.Point(12, 50)
        Me.LabelTipoDoc.Name = "LabelTipoDoc"
        Me.LabelTipoDoc.AutoSize = True
        Me.LabelTipoDoc.Text = "Tipo Documento"
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.Location = New System.Drawing.Point(110, 47)
        Me.ComboTipoDoc.Size = New System.Drawing.Size(250, 21)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.TabIndex = 1
        Me.ComboTipoDoc.Text = ""
        Me.ComboTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelUsuario
        '
        Me.LabelUsuario.Location = New System.Drawing.Point(40, 80)
        Me.LabelUsuario.Name = "LabelUsuario"
        Me.LabelUsuario.AutoSize = True
        Me.LabelUsuario.Text = "Usuario"
        '
        'LabelDesde
        '
        Me.LabelDesde.Location = New System.Drawing.Point(200, 80)
        Me.LabelDesde.Name = "LabelDesde"
        Me.LabelDesde.AutoSize = True
        Me.LabelDesde.Text = "Desde"
        '
        'LabelHasta
        '
        Me.LabelHasta.Location = New System.Drawing.Point(300, 80)
        Me.LabelHasta.Name = "LabelHasta"
        Me.LabelHasta.AutoSize = True
        Me.LabelHasta.Text = "Hasta"
        '
        'LabelN1
        '
        Me.LabelN1.Location = New System.Drawing.Point(12, 101)
        Me.LabelN1.Name = "LabelN1"
        Me.LabelN1.AutoSize = True
        Me.LabelN1.Text = "1"
        '
        'TxtUsuario1
        '
        Me.TxtUsuario1.Location = New System.Drawing.Point(40, 98)
        Me.TxtUsuario1.Size = New System.Drawing.Size(120, 20)
        Me.TxtUsuario1.Name = "TxtUsuario1"
        Me.TxtUsuario1.TabIndex = 2
        Me.TxtUsuario1.Text = ""
        Me.TxtUsuario1.ReadOnly = True
        '
        'ButtonAyudaUsuario1
        '
        Me.ButtonAyudaUsuario1.Location = New System.Drawing.Point(163, 97)
        Me.ButtonAyudaUsuario1.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaUsuario1.Name = "ButtonAyudaUsuario1"
        Me.ButtonAyudaUsuario1.TabIndex = 3
        Me.ButtonAyudaUsuario1.Text = "..."
        Me.ButtonAyudaUsuario1.UseVisualStyleBackColor = True
        '
        'TxtDesde1
        '
        Me.TxtDesde1.Location = New System.Drawing.Point(200, 98)
        Me.TxtDesde1.Size = New System.Drawing.Size(90, 20)
        Me.TxtDesde1.Name = "TxtDesde1"
        Me.TxtDesde1.TabIndex = 4
        Me.TxtDesde1.Text = "0"
        '
        'TxtHasta1
        '
        Me.TxtHasta1.Location = New System.Drawing.Point(300, 98)
        Me.TxtHasta1.Size = New System.Drawing.Size(90, 20)
        Me.TxtHasta1.Name = "TxtHasta1"
        Me.TxtHasta1.TabIndex = 5
        Me.TxtHasta1.Text = "0"
        '
        'LabelN2
        '
        Me.LabelN2.Location = New System.Drawing.Point(12, 127)
        Me.LabelN2.Name = "LabelN2"
        Me.LabelN2.AutoSize = True
        Me.LabelN2.Text = "2"
        '
        'TxtUsuario2
        '
        Me.TxtUsuario2.Location = New System.Drawing.Point(40, 124)
        Me.TxtUsuario2.Size = New System.Drawing.Size(120, 20)
        Me.TxtUsuario2.Name = "TxtUsuario2"
        Me.TxtUsuario2.TabIndex = 6
        Me.TxtUsuario2.Text = ""
        Me.TxtUsuario2.ReadOnly = True
        '
        'ButtonAyudaUsuario2
        '
        Me.ButtonAyudaUsuario2.Location = New System.Drawing.Point(163, 123)
        Me.ButtonAyudaUsuario2.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaUsuario2.Name = "ButtonAyudaUsuario2"
        Me.ButtonAyudaUsuario2.TabIndex = 7
        Me.ButtonAyudaUsuario2.Text = "..."
        Me.ButtonAyudaUsuario2.UseVisualStyleBackColor = True
        '
        'TxtDesde2
        '
        Me.TxtDesde2.Location = New System.Drawing.Point(200, 124)
        Me.TxtDesde2.Size = New System.Drawing.Size(90, 20)
        Me.TxtDesde2.Name = "TxtDesde2"
        Me.TxtDesde2.TabIndex = 8
        Me.TxtDesde2.Text = "0"
        '
        'TxtHasta2
        '
        Me.TxtHasta2.Location = New System.Drawing.Point(300, 124)
        Me.TxtHasta2.Size = New System.Drawing.Size(90, 20)
        Me.TxtHasta2.Name = "TxtHasta2"
        Me.TxtHasta2.TabIndex = 9
        Me.TxtHasta2.Text = "0"
        '
        'LabelN3
        '
        Me.LabelN3.Location = New System.Drawing.Point(12, 153)
        Me.LabelN3.Name = "LabelN3"
        Me.LabelN3.AutoSize = True
        Me.LabelN3.Text = "3"
        '
        'TxtUsuario3
        '
        Me.TxtUsuario3.Location = New System.Drawing.Point(40, 150)
        Me.TxtUsuario3.Size = New System.Drawing.Size(120, 20)
        Me.TxtUsuario3.Name = "TxtUsuario3"
        Me.TxtUsuario3.TabIndex = 10
        Me.TxtUsuario3.Text = ""
        Me.TxtUsuario3.ReadOnly = True
        '
        'ButtonAyudaUsuario3
        '
        Me.ButtonAyudaUsuario3.Location = New System.Drawing.Point(163, 149)
        Me.ButtonAyudaUsuario3.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaUsuario3.Name = "ButtonAyudaUsuario3"
        Me.ButtonAyudaUsuario3.TabIndex = 11
        Me.ButtonAyudaUsuario3.Text = "..."
        Me.ButtonAyudaUsuario3.UseVisualStyleBackColor = True
        '
        'TxtDesde3
        '
        Me.TxtDesde3.Location = New System.Drawing.Point(200, 150)
        Me.TxtDesde3.Size = New System.Drawing.Size(90, 20)
        Me.TxtDesde3.Name = "TxtDesde3"
        Me.TxtDesde3.TabIndex = 12
        Me.TxtDesde3.Text = "0"
        '
        'TxtHasta3
        '
        Me.TxtHasta3.Location = New System.Drawing.Point(300, 150)
        Me.TxtHasta3.Size = New System.Drawing.Size(90, 20)
        Me.TxtHasta3.Name = "TxtHasta3"
        Me.TxtHasta3.TabIndex = 13
        Me.TxtHasta3.Text = "0"
        '
        'LabelN4
        '
        Me.LabelN4.Location = New System.Drawing.Point(12, 179)
        Me.LabelN4.Name = "LabelN4"
        Me.LabelN4.AutoSize = True
        Me.LabelN4.Text = "4"
        '
        'TxtUsuario4
        '
        Me.TxtUsuario4.Location = New System.Drawing.Point(40, 176)
        Me.TxtUsuario4.Size = New System.Drawing.Size(120, 20)
        Me.TxtUsuario4.Name = "TxtUsuario4"
        Me.TxtUsuario4.TabIndex = 14
        Me.TxtUsuario4.Text = ""
        Me.TxtUsuario4.ReadOnly = True
        '
        'ButtonAyudaUsuario4
        '
        Me.ButtonAyudaUsuario4.Location = New System.Drawing.Point(163, 175)
        Me.ButtonAyudaUsuario4.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaUsuario4.Name = "ButtonAyudaUsuario4"
        Me.ButtonAyudaUsuario4.TabIndex = 15
        Me.ButtonAyudaUsuario4.Text = "..."
        Me.ButtonAyudaUsuario4.UseVisualStyleBackColor = True
        '
        'TxtDesde4
        '
        Me.TxtDesde4.Location = New System.Drawing.Point(200, 176)
        Me.TxtDesde4.Size = New System.Drawing.Size(90, 20)
        Me.TxtDesde4.Name = "TxtDesde4"
        Me.TxtDesde4.TabIndex = 16
        Me.TxtDesde4.Text = "0"
        '
        'TxtHasta4
        '
        Me.TxtHasta4.Location = New System.Drawing.Point(300, 176)
        Me.TxtHasta4.Size = New System.Drawing.Size(90, 20)
        Me.TxtHasta4.Name = "TxtHasta4"
        Me.TxtHasta4.TabIndex = 17
        Me.TxtHasta4.Text = "0"
        '
        'FormENotificaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(410, 212)
        Me.Controls.Add(Me.TxtHasta4)
        Me.Controls.Add(Me.TxtDesde4)
        Me.Controls.Add(Me.ButtonAyudaUsuario4)
        Me.Controls.Add(Me.TxtUsuario4)
        Me.Controls.Add(Me.LabelN4)
        Me.Controls.Add(Me.TxtHasta3)
        Me.Controls.Add(Me.TxtDesde3)
        Me.Controls.Add(Me.ButtonAyudaUsuario3)
        Me.Controls.Add(Me.TxtUsuario3)
        Me.Controls.Add(Me.LabelN3)
        Me.Controls.Add(Me.TxtHasta2)
        Me.Controls.Add(Me.TxtDesde2)
        Me.Controls.Add(Me.ButtonAyudaUsuario2)
        Me.Controls.Add(Me.TxtUsuario2)
        Me.Controls.Add(Me.LabelN2)
        Me.Controls.Add(Me.TxtHasta1)
        Me.Controls.Add(Me.TxtDesde1)
        Me.Controls.Add(Me.ButtonAyudaUsuario1)
        Me.Controls.Add(Me.TxtUsuario1)
        Me.Controls.Add(Me.LabelN1)
        Me.Controls.Add(Me.LabelHasta)
        Me.Controls.Add(Me.LabelDesde)
        Me.Controls.Add(Me.LabelUsuario)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.LabelTipoDoc)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormENotificaciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Notificación de Aprobación"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents LabelTipoDoc As System.Windows.Forms.Label
    Friend WithEvents ComboTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents LabelUsuario As System.Windows.Forms.Label
    Friend WithEvents LabelDesde As System.Windows.Forms.Label
    Friend WithEvents LabelHasta As System.Windows.Forms.Label
    Friend WithEvents LabelN1 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaUsuario1 As System.Windows.Forms.Button
    Friend WithEvents TxtDesde1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtHasta1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelN2 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaUsuario2 As System.Windows.Forms.Button
    Friend WithEvents TxtDesde2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtHasta2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelN3 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario3 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaUsuario3 As System.Windows.Forms.Button
    Friend WithEvents TxtDesde3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtHasta3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelN4 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario4 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaUsuario4 As System.Windows.Forms.Button
    Friend WithEvents TxtDesde4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtHasta4 As System.Windows.Forms.TextBox
End Class
