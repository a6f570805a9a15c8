<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfTiposFacturas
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
        Me.LabelDesde = New System.Windows.Forms.Label
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker
        Me.LabelHasta = New System.Windows.Forms.Label
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker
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
        'LabelDesde
        '
        Me.LabelDesde.Location = New System.Drawing.Point(12, 51)
        Me.LabelDesde.Name = "LabelDesde"
        Me.LabelDesde.AutoSize = True
        Me.LabelDesde.Text = "Desde"
        '
        'DTPDesde
        '
        Me.DTPDesde.Location = New System.Drawing.Point(110, 48)
        Me.DTPDesde.Size = New System.Drawing.Size(100, 20)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.TabIndex = 1
        Me.DTPDesde.Text = ""
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'LabelHasta
        '
        Me.LabelHasta.Location = New System.Drawing.Point(225, 51)
        Me.LabelHasta.Name = "LabelHasta"
        Me.LabelHasta.AutoSize = True
        Me.LabelHasta.Text = "Hasta"
        '
        'DTPHasta
        '
        Me.DTPHasta.Location = New System.Drawing.Point(270, 48)
        Me.DTPHasta.Size = New System.Drawing.Size(100, 20)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.TabIndex = 2
        Me.DTPHasta.Text = ""
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'LabelRut
        '
        Me.LabelRut.Location = New System.Drawing.Point(12, 79)
        Me.LabelRut.Name = "LabelRut"
        Me.LabelRut.AutoSize = True
        Me.LabelRut.Text = "Cliente"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(110, 76)
        Me.TxtRut.Size = New System.Drawing.Size(100, 20)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.TabIndex = 3
        Me.TxtRut.Text = ""
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(213, 75)
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.TabIndex = 4
        Me.ButtonAyudaPersona.Text = "..."
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(242, 76)
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.TabIndex = 5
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
        Me.ComboTipoInforme.TabIndex = 6
        Me.ComboTipoInforme.Text = ""
        Me.ComboTipoInforme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoInforme.Items.AddRange(New Object() {"Facturas Emitidas", "Facturas por Cliente", "Facturas Anuladas"})
        '
        'FormInfTiposFacturas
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
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.LabelHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.LabelDesde)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfTiposFacturas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informes de Facturas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents LabelDesde As System.Windows.Forms.Label
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelHasta As System.Windows.Forms.Label
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPersona As System.Windows.Forms.Button
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LabelTipoInforme As System.Windows.Forms.Label
    Friend WithEvents ComboTipoInforme As System.Windows.Forms.ComboBox
End Class
