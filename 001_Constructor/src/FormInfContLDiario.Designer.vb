<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfContLDiario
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
        'CheckBoxFolio
        '
        Me.CheckBoxFolio.Location = New System.Drawing.Point(110, 76)
        Me.CheckBoxFolio.Name = "CheckBoxFolio"
        Me.CheckBoxFolio.TabIndex = 4
        Me.CheckBoxFolio.Text = "Imprimir con folio"
        Me.CheckBoxFolio.AutoSize = True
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
        Me.ComboTipoInforme.Items.AddRange(New Object() {"Libro Diario", "Libro Diario Apaisado"})
        '
        'FormInfContLDiario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 142)
        Me.Controls.Add(Me.ComboTipoInforme)
        Me.Controls.Add(Me.LabelTipoInforme)
        Me.Controls.Add(Me.CheckBoxFolio)
        Me.Controls.Add(Me.ComboMesHasta)
        Me.Controls.Add(Me.LabelMesHasta)
        Me.Controls.Add(Me.ComboMesDesde)
        Me.Controls.Add(Me.LabelMesDesde)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.LabelAno)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfContLDiario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Libro Diario"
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
    Friend WithEvents CheckBoxFolio As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTipoInforme As System.Windows.Forms.Label
    Friend WithEvents ComboTipoInforme As System.Windows.Forms.ComboBox
End Class
