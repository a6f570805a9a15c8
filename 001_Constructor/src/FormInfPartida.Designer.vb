<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfPartida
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
        Me.LabelPartida = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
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
        'LabelPartida
        '
        Me.LabelPartida.Location = New System.Drawing.Point(12, 51)
        Me.LabelPartida.Name = "LabelPartida"
        Me.LabelPartida.AutoSize = True
        Me.LabelPartida.Text = "Partida"
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(110, 48)
        Me.TxtPartida.Size = New System.Drawing.Size(100, 20)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.TabIndex = 1
        Me.TxtPartida.Text = ""
        '
        'LabelTipoInforme
        '
        Me.LabelTipoInforme.Location = New System.Drawing.Point(12, 79)
        Me.LabelTipoInforme.Name = "LabelTipoInforme"
        Me.LabelTipoInforme.AutoSize = True
        Me.LabelTipoInforme.Text = "Informe"
        '
        'ComboTipoInforme
        '
        Me.ComboTipoInforme.Location = New System.Drawing.Point(110, 75)
        Me.ComboTipoInforme.Size = New System.Drawing.Size(300, 21)
        Me.ComboTipoInforme.Name = "ComboTipoInforme"
        Me.ComboTipoInforme.TabIndex = 2
        Me.ComboTipoInforme.Text = ""
        Me.ComboTipoInforme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoInforme.Items.AddRange(New Object() {"Listado de Partidas", "Análisis de Precio Unitario"})
        '
        'FormInfPartida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 114)
        Me.Controls.Add(Me.ComboTipoInforme)
        Me.Controls.Add(Me.LabelTipoInforme)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.LabelPartida)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfPartida"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informes de Partidas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents LabelPartida As System.Windows.Forms.Label
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents LabelTipoInforme As System.Windows.Forms.Label
    Friend WithEvents ComboTipoInforme As System.Windows.Forms.ComboBox
End Class
