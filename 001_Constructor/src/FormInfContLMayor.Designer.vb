<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfContLMayor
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
        Me.LabelMesDesde = New System.Windows.Forms.Label
        Me.ComboMesDesde = New System.Windows.Forms.ComboBox
        Me.LabelMesHasta = New System.Windows.Forms.Label
        Me.ComboMesHasta = New System.Windows.Forms.ComboBox
        Me.LabelCuenta1 = New System.Windows.Forms.Label
        Me.TxtCuenta1 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuenta1 = New System.Windows.Forms.Button
        Me.TxtNombreCuenta1 = New System.Windows.Forms.TextBox
        Me.LabelCuenta2 = New System.Windows.Forms.Label
        Me.TxtCuenta2 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuenta2 = New System.Windows.Forms.Button
        Me.TxtNombreCuenta2 = New System.Windows.Forms.TextBox
        Me.LabelCResultado = New System.Windows.Forms.Label
        Me.TxtCResultado = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button
        Me.CheckBoxFolio = New System.Windows.Forms.CheckBox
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
        'LabelMesDesde
        '
        Me.LabelMesDesde.Location = New System.Drawing.Point(185, 51)
        Me.LabelMesDesde.Name = "LabelMesDesde"
        Me.LabelMesDesde.AutoSize = True
        Me.LabelMesDesde.Text = "Mes desde"
        '
        'ComboMesDesde
        '
        Me.ComboMesDesde.Location = New System.Drawing.Point(245, 47)
        Me.ComboMesDesde.Size = New System.Drawing.Size(50, 21)
        Me.ComboMesDesde.Name = "ComboMesDesde"
        Me.ComboMesDesde.TabIndex = 2
        Me.ComboMesDesde.Text = ""
        Me.ComboMesDesde.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelMesHasta
        '
        Me.LabelMesHasta.Location = New System.Drawing.Point(305, 51)
        Me.LabelMesHasta.Name = "LabelMesHasta"
        Me.LabelMesHasta.AutoSize = True
        Me.LabelMesHasta.Text = "hasta"
        '
        'ComboMesHasta
        '
        Me.ComboMesHasta.Location = New System.Drawing.Point(345, 47)
        Me.ComboMesHasta.Size = New System.Drawing.Size(50, 21)
        Me.ComboMesHasta.Name = "ComboMesHasta"
        Me.ComboMesHasta.TabIndex = 3
        Me.ComboMesHasta.Text = ""
        Me.ComboMesHasta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelCuenta1
        '
        Me.LabelCuenta1.Location = New System.Drawing.Point(12, 79)
        Me.LabelCuenta1.Name = "LabelCuenta1"
        Me.LabelCuenta1.AutoSize = True
        Me.LabelCuenta1.Text = "Cuenta desde"
        '
        'TxtCuenta1
        '
        Me.TxtCuenta1.Location = New System.Drawing.Point(110, 76)
        Me.TxtCuenta1.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuenta1.Name = "TxtCuenta1"
        Me.TxtCuenta1.TabIndex = 4
        Me.TxtCuenta1.Text = ""
        '
        'ButtonAyudaCuenta1
        '
        Me.ButtonAyudaCuenta1.Location = New System.Drawing.Point(213, 75)
        Me.ButtonAyudaCuenta1.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaCuenta1.Name = "ButtonAyudaCuenta1"
        Me.ButtonAyudaCuenta1.TabIndex = 5
        Me.ButtonAyudaCuenta1.Text = "..."
        Me.ButtonAyudaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtNombreCuenta1
        '
        Me.TxtNombreCuenta1.Location = New System.Drawing.Point(242, 76)
        Me.TxtNombreCuenta1.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombreCuenta1.Name = "TxtNombreCuenta1"
        Me.TxtNombreCuenta1.TabIndex = 6
        Me.TxtNombreCuenta1.Text = ""
        Me.TxtNombreCuenta1.ReadOnly = True
        '
        'LabelCuenta2
        '
        Me.LabelCuenta2.Location = New System.Drawing.Point(12, 107)
        Me.LabelCuenta2.Name = "LabelCuenta2"
        Me.LabelCuenta2.AutoSize = True
        Me.LabelCuenta2.Text = "Cuenta hasta"
        '
        'TxtCuenta2
        '
        Me.TxtCuenta2.Location = New System.Drawing.Point(110, 104)
        Me.TxtCuenta2.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuenta2.Name = "TxtCuenta2"
        Me.TxtCuenta2.TabIndex = 7
        Me.TxtCuenta2.Text = ""
        '
        'ButtonAyudaCuenta2
        '
        Me.ButtonAyudaCuenta2.Location = New System.Drawing.Point(213, 103)
        Me.ButtonAyudaCuenta2.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaCuenta2.Name = "ButtonAyudaCuenta2"
        Me.ButtonAyudaCuenta2.TabIndex = 8
        Me.ButtonAyudaCuenta2.Text = "..."
        Me.ButtonAyudaCuenta2.UseVisualStyleBackColor = True
        '
        'TxtNombreCuenta2
        '
        Me.TxtNombreCuenta2.Location = New System.Drawing.Point(242, 104)
        Me.TxtNombreCuenta2.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombreCuenta2.Name = "TxtNombreCuenta2"
        Me.TxtNombreCuenta2.TabIndex = 9
        Me.TxtNombreCuenta2.Text = ""
        Me.TxtNombreCuenta2.ReadOnly = True
        '
        'LabelCResultado
        '
        Me.LabelCResultado.Location = New System.Drawing.Point(12, 135)
        Me.LabelCResultado.Name = "LabelCResultado"
        Me.LabelCResultado.AutoSize = True
        Me.LabelCResultado.Text = "C. Resultado"
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(110, 132)
        Me.TxtCResultado.Size = New System.Drawing.Size(150, 20)
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.TabIndex = 10
        Me.TxtCResultado.Text = ""
        '
        'ButtonAyudaCResultado
        '
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(263, 131)
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.TabIndex = 11
        Me.ButtonAyudaCResultado.Text = "..."
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
        '
        'CheckBoxFolio
        '
        Me.CheckBoxFolio.Location = New System.Drawing.Point(110, 160)
        Me.CheckBoxFolio.Name = "CheckBoxFolio"
        Me.CheckBoxFolio.TabIndex = 12
        Me.CheckBoxFolio.Text = "Imprimir con folio"
        Me.CheckBoxFolio.AutoSize = True
        '
        'LabelTipoInforme
        '
        Me.LabelTipoInforme.Location = New System.Drawing.Point(12, 191)
        Me.LabelTipoInforme.Name = "LabelTipoInforme"
        Me.LabelTipoInforme.AutoSize = True
        Me.LabelTipoInforme.Text = "Informe"
        '
        'ComboTipoInforme
        '
        Me.ComboTipoInforme.Location = New System.Drawing.Point(110, 187)
        Me.ComboTipoInforme.Size = New System.Drawing.Size(300, 21)
        Me.ComboTipoInforme.Name = "ComboTipoInforme"
        Me.ComboTipoInforme.TabIndex = 13
        Me.ComboTipoInforme.Text = ""
        Me.ComboTipoInforme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoInforme.Items.AddRange(New Object() {"Totalizado por Cuenta", "Totalizado por Cuenta Apaisado", "Totalizado por Cuenta-Mes", "Totalizado por Cuenta-Mes Apaisado"})
        '
        'FormInfContLMayor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 226)
        Me.Controls.Add(Me.ComboTipoInforme)
        Me.Controls.Add(Me.LabelTipoInforme)
        Me.Controls.Add(Me.CheckBoxFolio)
        Me.Controls.Add(Me.ButtonAyudaCResultado)
        Me.Controls.Add(Me.TxtCResultado)
        Me.Controls.Add(Me.LabelCResultado)
        Me.Controls.Add(Me.TxtNombreCuenta2)
        Me.Controls.Add(Me.ButtonAyudaCuenta2)
        Me.Controls.Add(Me.TxtCuenta2)
        Me.Controls.Add(Me.LabelCuenta2)
        Me.Controls.Add(Me.TxtNombreCuenta1)
        Me.Controls.Add(Me.ButtonAyudaCuenta1)
        Me.Controls.Add(Me.TxtCuenta1)
        Me.Controls.Add(Me.LabelCuenta1)
        Me.Controls.Add(Me.ComboMesHasta)
        Me.Controls.Add(Me.LabelMesHasta)
        Me.Controls.Add(Me.ComboMesDesde)
        Me.Controls.Add(Me.LabelMesDesde)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.LabelAno)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfContLMayor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Libro Mayor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents LabelAno As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents LabelMesDesde As System.Windows.Forms.Label
    Friend WithEvents ComboMesDesde As System.Windows.Forms.ComboBox
    Friend WithEvents LabelMesHasta As System.Windows.Forms.Label
    Friend WithEvents ComboMesHasta As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCuenta1 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCuenta1 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreCuenta1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCuenta2 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCuenta2 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreCuenta2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCResultado As System.Windows.Forms.Label
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCResultado As System.Windows.Forms.Button
    Friend WithEvents CheckBoxFolio As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTipoInforme As System.Windows.Forms.Label
    Friend WithEvents ComboTipoInforme As System.Windows.Forms.ComboBox
End Class
