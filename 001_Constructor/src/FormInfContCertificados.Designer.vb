<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfContCertificados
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
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.LabelAno = New System.Windows.Forms.Label
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.LabelRut = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LabelTipoInforme = New System.Windows.Forms.Label
        Me.ComboTipoInforme = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(12, 12)
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.TabIndex = 0
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'LabelAno
        '
        Me.LabelAno.Location = New System.Drawing.Point(12, 51)
        Me.LabelAno.Name = "LabelAno"
        Me.LabelAno.AutoSize = True
        Me.LabelAno.Text = "Año"
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(110, 48)
        Me.TxtAno.Size = New System.Drawing.Size(60, 20)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.TabIndex = 1
        Me.TxtAno.Text = ""
        '
        'LabelRut
        '
        Me.LabelRut.Location = New System.Drawing.Point(12, 79)
        Me.LabelRut.Name = "LabelRut"
        Me.LabelRut.AutoSize = True
        Me.LabelRut.Text = "Rut"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(110, 76)
        Me.TxtRut.Size = New System.Drawing.Size(100, 20)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.TabIndex = 2
        Me.TxtRut.Text = ""
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(213, 75)
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.TabIndex = 3
        Me.ButtonAyudaPersona.Text = "..."
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(242, 76)
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.TabIndex = 4
        Me.TxtNombre.Text = ""
        Me.TxtNombre.ReadOnly = True
        '
        'LabelTipoInforme
        '
        Me.LabelTipoInforme.Location = New System.Drawing.Point(12, 107)
        Me.LabelTipoInforme.Name = "LabelTipoInforme"
        Me.LabelTipoInforme.AutoSize = True
        Me.LabelTipoInforme.Text = "Informe"
        '
        'ComboTipoInforme
        '
        Me.ComboTipoInforme.Location = New System.Drawing.Point(110, 103)
        Me.ComboTipoInforme.Size = New System.Drawing.Size(300, 21)
        Me.ComboTipoInforme.Name = "ComboTipoInforme"
        Me.ComboTipoInforme.TabIndex = 5
        Me.ComboTipoInforme.Text = ""
        Me.ComboTipoInforme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoInforme.Items.AddRange(New Object() {"Certificado de Honorarios", "Certificado de Remuneraciones", "Declaración Jurada Honorarios", "Declaración Jurada Remuneraciones"})
        '
        'FormInfContCertificados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 142)
        Me.Controls.Add(Me.ComboTipoInforme)
        Me.Controls.Add(Me.LabelTipoInforme)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.ButtonAyudaPersona)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.LabelRut)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.LabelAno)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfContCertificados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Declaraciones y Certificados"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents LabelAno As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents LabelRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPersona As System.Windows.Forms.Button
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LabelTipoInforme As System.Windows.Forms.Label
    Friend WithEvents ComboTipoInforme As System.Windows.Forms.ComboBox
End Class
