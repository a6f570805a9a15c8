<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEObrasPieFirma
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
        Me.TxtPFirmaBG1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtTituloBG1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtPFirmaBG2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtTituloBG2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtPFirmaBG3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtTituloBG3 = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Firma 1"
        '
        'TxtPFirmaBG1
        '
        Me.TxtPFirmaBG1.Location = New System.Drawing.Point(122, 12)
        Me.TxtPFirmaBG1.Name = "TxtPFirmaBG1"
        Me.TxtPFirmaBG1.Size = New System.Drawing.Size(175, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(312, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Título 1"
        '
        'TxtTituloBG1
        '
        Me.TxtTituloBG1.Location = New System.Drawing.Point(422, 12)
        Me.TxtTituloBG1.Name = "TxtTituloBG1"
        Me.TxtTituloBG1.Size = New System.Drawing.Size(175, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Firma 2"
        '
        'TxtPFirmaBG2
        '
        Me.TxtPFirmaBG2.Location = New System.Drawing.Point(122, 40)
        Me.TxtPFirmaBG2.Name = "TxtPFirmaBG2"
        Me.TxtPFirmaBG2.Size = New System.Drawing.Size(175, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(312, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Título 2"
        '
        'TxtTituloBG2
        '
        Me.TxtTituloBG2.Location = New System.Drawing.Point(422, 40)
        Me.TxtTituloBG2.Name = "TxtTituloBG2"
        Me.TxtTituloBG2.Size = New System.Drawing.Size(175, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Firma 3"
        '
        'TxtPFirmaBG3
        '
        Me.TxtPFirmaBG3.Location = New System.Drawing.Point(122, 68)
        Me.TxtPFirmaBG3.Name = "TxtPFirmaBG3"
        Me.TxtPFirmaBG3.Size = New System.Drawing.Size(175, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(312, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Título 3"
        '
        'TxtTituloBG3
        '
        Me.TxtTituloBG3.Location = New System.Drawing.Point(422, 68)
        Me.TxtTituloBG3.Name = "TxtTituloBG3"
        Me.TxtTituloBG3.Size = New System.Drawing.Size(175, 20)
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 100)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(95, 25)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonSalir
        '
        Me.ButtonSalir.Location = New System.Drawing.Point(112, 100)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(95, 25)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        '
        'FormEObrasPieFirma
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 190)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtPFirmaBG1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtTituloBG1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtPFirmaBG2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtTituloBG2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtPFirmaBG3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtTituloBG3)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEObrasPieFirma"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pie de Firma"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtPFirmaBG1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtTituloBG1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtPFirmaBG2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtTituloBG2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPFirmaBG3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtTituloBG3 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
