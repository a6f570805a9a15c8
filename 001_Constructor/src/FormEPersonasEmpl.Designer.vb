<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPersonasEmpl
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEPersonasEmpl))
        Me.DtpFContrato = New System.Windows.Forms.DateTimePicker
        Me.ButtonAyudaObra = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtNroFichaObra = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.DtpFFiniquito = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboActivo = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtAreaTrabajo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtLabor = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboTipoContrato = New System.Windows.Forms.ComboBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DtpFContrato
        '
        Me.DtpFContrato.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFContrato.Location = New System.Drawing.Point(114, 167)
        Me.DtpFContrato.Name = "DtpFContrato"
        Me.DtpFContrato.Size = New System.Drawing.Size(109, 20)
        Me.DtpFContrato.TabIndex = 8
        Me.DtpFContrato.Value = New Date(2010, 1, 1, 0, 0, 0, 0)
        '
        'ButtonAyudaObra
        '
        Me.ButtonAyudaObra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra.Location = New System.Drawing.Point(229, 115)
        Me.ButtonAyudaObra.Name = "ButtonAyudaObra"
        Me.ButtonAyudaObra.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra.TabIndex = 4
        Me.ButtonAyudaObra.Text = "?"
        Me.ButtonAyudaObra.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 161
        Me.Label4.Text = "Fecha Contrato"
        '
        'TxtNroFichaObra
        '
        Me.TxtNroFichaObra.Location = New System.Drawing.Point(114, 141)
        Me.TxtNroFichaObra.Multiline = True
        Me.TxtNroFichaObra.Name = "TxtNroFichaObra"
        Me.TxtNroFichaObra.Size = New System.Drawing.Size(109, 20)
        Me.TxtNroFichaObra.TabIndex = 6
        Me.TxtNroFichaObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 145)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 159
        Me.Label1.Text = "NºFicha Obra"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(114, 115)
        Me.TxtObra.MaxLength = 20
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(109, 20)
        Me.TxtObra.TabIndex = 140
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(7, 118)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 158
        Me.LabelObra.Text = "Obra"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(390, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(181, 23)
        Me.Label12.TabIndex = 156
        Me.Label12.Text = "Empleados Edición"
        '
        'DtpFFiniquito
        '
        Me.DtpFFiniquito.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFFiniquito.Location = New System.Drawing.Point(114, 220)
        Me.DtpFFiniquito.Name = "DtpFFiniquito"
        Me.DtpFFiniquito.Size = New System.Drawing.Size(106, 20)
        Me.DtpFFiniquito.TabIndex = 12
        Me.DtpFFiniquito.Value = New Date(2010, 1, 1, 0, 0, 0, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 224)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 172
        Me.Label3.Text = "Fecha Finiquito"
        '
        'ComboActivo
        '
        Me.ComboActivo.FormattingEnabled = True
        Me.ComboActivo.Location = New System.Drawing.Point(114, 193)
        Me.ComboActivo.Name = "ComboActivo"
        Me.ComboActivo.Size = New System.Drawing.Size(106, 21)
        Me.ComboActivo.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 174
        Me.Label5.Text = "Activo"
        '
        'TxtAreaTrabajo
        '
        Me.TxtAreaTrabajo.Location = New System.Drawing.Point(114, 247)
        Me.TxtAreaTrabajo.MaxLength = 100
        Me.TxtAreaTrabajo.Name = "TxtAreaTrabajo"
        Me.TxtAreaTrabajo.Size = New System.Drawing.Size(260, 20)
        Me.TxtAreaTrabajo.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 250)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 180
        Me.Label6.Text = "Area de Trabajo"
        '
        'TxtLabor
        '
        Me.TxtLabor.Location = New System.Drawing.Point(114, 273)
        Me.TxtLabor.MaxLength = 100
        Me.TxtLabor.Name = "TxtLabor"
        Me.TxtLabor.Size = New System.Drawing.Size(260, 20)
        Me.TxtLabor.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 276)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 13)
        Me.Label7.TabIndex = 182
        Me.Label7.Text = "Labor/Cargo"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(117, 326)
        Me.TxtNotas.MaxLength = 100
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(487, 20)
        Me.TxtNotas.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 329)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 184
        Me.Label8.Text = "Notas"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 302)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 186
        Me.Label9.Text = "Tipo Contrato"
        '
        'ComboTipoContrato
        '
        Me.ComboTipoContrato.FormattingEnabled = True
        Me.ComboTipoContrato.Location = New System.Drawing.Point(117, 299)
        Me.ComboTipoContrato.Name = "ComboTipoContrato"
        Me.ComboTipoContrato.Size = New System.Drawing.Size(257, 21)
        Me.ComboTipoContrato.TabIndex = 18
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(522, 45)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(87, 26)
        Me.ButtonGrabar.TabIndex = 22
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(639, 29)
        Me.PictureBox3.TabIndex = 170
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 356)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(639, 27)
        Me.PictureBox1.TabIndex = 157
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(639, 45)
        Me.PictureBox2.TabIndex = 155
        Me.PictureBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 158
        Me.Label10.Text = "Empleado"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(114, 89)
        Me.TxtRut.MaxLength = 20
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.ReadOnly = True
        Me.TxtRut.Size = New System.Drawing.Size(109, 20)
        Me.TxtRut.TabIndex = 140
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(229, 89)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 2
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(253, 89)
        Me.TxtNombre.MaxLength = 20
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(351, 20)
        Me.TxtNombre.TabIndex = 179
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(94, 88)
        Me.TxtIdPer.MaxLength = 20
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(23, 20)
        Me.TxtIdPer.TabIndex = 187
        Me.TxtIdPer.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(589, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormEPersonasEmpl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 380)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboTipoContrato)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtLabor)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.TxtAreaTrabajo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboActivo)
        Me.Controls.Add(Me.DtpFFiniquito)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.DtpFContrato)
        Me.Controls.Add(Me.ButtonAyudaPersona)
        Me.Controls.Add(Me.ButtonAyudaObra)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtNroFichaObra)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TxtIdPer)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEPersonasEmpl"
        Me.Text = "Empleados"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents DtpFContrato As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonAyudaObra As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNroFichaObra As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DtpFFiniquito As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboActivo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtAreaTrabajo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtLabor As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoContrato As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPersona As System.Windows.Forms.Button
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
End Class
