<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUtilCompras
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
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtObra1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboTipo1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtIdRecA1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtNombreA1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtIdRecN1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtNombreN1 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecursoA1 = New System.Windows.Forms.Button
        Me.ButtonAyudaRecursoN1 = New System.Windows.Forms.Button
        Me.ButtonGrabar1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(12, 15)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Text = "Obra"
        '
        'TxtObra1
        '
        Me.TxtObra1.Location = New System.Drawing.Point(122, 12)
        Me.TxtObra1.Name = "TxtObra1"
        Me.TxtObra1.Size = New System.Drawing.Size(235, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(372, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Documento"
        '
        'ComboTipo1
        '
        Me.ComboTipo1.Location = New System.Drawing.Point(482, 12)
        Me.ComboTipo1.Name = "ComboTipo1"
        Me.ComboTipo1.Size = New System.Drawing.Size(235, 20)
        Me.ComboTipo1.FormattingEnabled = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Recurso actual"
        '
        'TxtIdRecA1
        '
        Me.TxtIdRecA1.Location = New System.Drawing.Point(122, 40)
        Me.TxtIdRecA1.Name = "TxtIdRecA1"
        Me.TxtIdRecA1.Size = New System.Drawing.Size(235, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(372, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Nombre"
        '
        'TxtNombreA1
        '
        Me.TxtNombreA1.Location = New System.Drawing.Point(482, 40)
        Me.TxtNombreA1.Name = "TxtNombreA1"
        Me.TxtNombreA1.Size = New System.Drawing.Size(235, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Recurso nuevo"
        '
        'TxtIdRecN1
        '
        Me.TxtIdRecN1.Location = New System.Drawing.Point(122, 68)
        Me.TxtIdRecN1.Name = "TxtIdRecN1"
        Me.TxtIdRecN1.Size = New System.Drawing.Size(235, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(372, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Nombre"
        '
        'TxtNombreN1
        '
        Me.TxtNombreN1.Location = New System.Drawing.Point(482, 68)
        Me.TxtNombreN1.Name = "TxtNombreN1"
        Me.TxtNombreN1.Size = New System.Drawing.Size(235, 20)
        '
        'ButtonAyudaRecursoA1
        '
        Me.ButtonAyudaRecursoA1.Location = New System.Drawing.Point(12, 100)
        Me.ButtonAyudaRecursoA1.Name = "ButtonAyudaRecursoA1"
        Me.ButtonAyudaRecursoA1.Size = New System.Drawing.Size(95, 25)
        Me.ButtonAyudaRecursoA1.Text = "Actual..."
        Me.ButtonAyudaRecursoA1.UseVisualStyleBackColor = True
        '
        'ButtonAyudaRecursoN1
        '
        Me.ButtonAyudaRecursoN1.Location = New System.Drawing.Point(112, 100)
        Me.ButtonAyudaRecursoN1.Name = "ButtonAyudaRecursoN1"
        Me.ButtonAyudaRecursoN1.Size = New System.Drawing.Size(95, 25)
        Me.ButtonAyudaRecursoN1.Text = "Nuevo..."
        Me.ButtonAyudaRecursoN1.UseVisualStyleBackColor = True
        '
        'ButtonGrabar1
        '
        Me.ButtonGrabar1.Location = New System.Drawing.Point(212, 100)
        Me.ButtonGrabar1.Name = "ButtonGrabar1"
        Me.ButtonGrabar1.Size = New System.Drawing.Size(95, 25)
        Me.ButtonGrabar1.Text = "Cambiar"
        Me.ButtonGrabar1.UseVisualStyleBackColor = True
        '
        'FormUtilCompras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 190)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.TxtObra1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboTipo1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtIdRecA1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtNombreA1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtIdRecN1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtNombreN1)
        Me.Controls.Add(Me.ButtonAyudaRecursoA1)
        Me.Controls.Add(Me.ButtonAyudaRecursoN1)
        Me.Controls.Add(Me.ButtonGrabar1)
        Me.Name = "FormUtilCompras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Utilidades de Compras"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboTipo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRecA1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreA1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRecN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreN1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecursoA1 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaRecursoN1 As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar1 As System.Windows.Forms.Button
End Class
