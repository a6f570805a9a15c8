<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfContCResultado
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
        Me.LabelMes = New System.Windows.Forms.Label
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.LabelCResultado = New System.Windows.Forms.Label
        Me.TxtCResultado = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button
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
        'LabelMes
        '
        Me.LabelMes.Location = New System.Drawing.Point(185, 51)
        Me.LabelMes.Name = "LabelMes"
        Me.LabelMes.AutoSize = True
        Me.LabelMes.Text = "Mes"
        '
        'ComboMes
        '
        Me.ComboMes.Location = New System.Drawing.Point(245, 47)
        Me.ComboMes.Size = New System.Drawing.Size(50, 21)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.TabIndex = 2
        Me.ComboMes.Text = ""
        Me.ComboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelCResultado
        '
        Me.LabelCResultado.Location = New System.Drawing.Point(12, 79)
        Me.LabelCResultado.Name = "LabelCResultado"
        Me.LabelCResultado.AutoSize = True
        Me.LabelCResultado.Text = "C. Resultado"
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(110, 76)
        Me.TxtCResultado.Size = New System.Drawing.Size(150, 20)
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.TabIndex = 3
        Me.TxtCResultado.Text = ""
        '
        'ButtonAyudaCResultado
        '
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(263, 75)
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.TabIndex = 4
        Me.ButtonAyudaCResultado.Text = "..."
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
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
        Me.ComboTipoInforme.Items.AddRange(New Object() {"Saldo Bancos por C. Resultado"})
        '
        'FormInfContCResultado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 142)
        Me.Controls.Add(Me.ComboTipoInforme)
        Me.Controls.Add(Me.LabelTipoInforme)
        Me.Controls.Add(Me.ButtonAyudaCResultado)
        Me.Controls.Add(Me.TxtCResultado)
        Me.Controls.Add(Me.LabelCResultado)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.LabelMes)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.LabelAno)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfContCResultado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Saldo Bancos por C. Resultado"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents LabelAno As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents LabelMes As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCResultado As System.Windows.Forms.Label
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCResultado As System.Windows.Forms.Button
    Friend WithEvents LabelTipoInforme As System.Windows.Forms.Label
    Friend WithEvents ComboTipoInforme As System.Windows.Forms.ComboBox
End Class
