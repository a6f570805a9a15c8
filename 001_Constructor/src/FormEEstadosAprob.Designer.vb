<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEstadosAprob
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
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.TxtNroDocObra = New System.Windows.Forms.TextBox()
        Me.TxtTipoDoc = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtNroDoc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtFecha4 = New System.Windows.Forms.TextBox()
        Me.TxtFecha3 = New System.Windows.Forms.TextBox()
        Me.TxtFecha2 = New System.Windows.Forms.TextBox()
        Me.TxtFecha1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtUsuario4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtUsuario3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtUsuario2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtUsuario1 = New System.Windows.Forms.TextBox()
        Me.ButtonAprobar = New System.Windows.Forms.Button()
        Me.ButtonDesaprobar = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonRechazar = New System.Windows.Forms.Button()
        Me.ButtonAprobar1Part = New System.Windows.Forms.Button()
        Me.ButtonAprobMaestro = New System.Windows.Forms.Button()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtNroDocObra)
        Me.PanelCabeza.Controls.Add(Me.TxtTipoDoc)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtNroDoc)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Location = New System.Drawing.Point(12, 80)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(508, 45)
        Me.PanelCabeza.TabIndex = 132
        '
        'TxtNroDocObra
        '
        Me.TxtNroDocObra.Enabled = False
        Me.TxtNroDocObra.Location = New System.Drawing.Point(290, 12)
        Me.TxtNroDocObra.MaxLength = 15
        Me.TxtNroDocObra.Name = "TxtNroDocObra"
        Me.TxtNroDocObra.ReadOnly = True
        Me.TxtNroDocObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroDocObra.TabIndex = 52
        Me.TxtNroDocObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTipoDoc
        '
        Me.TxtTipoDoc.Location = New System.Drawing.Point(112, 12)
        Me.TxtTipoDoc.Name = "TxtTipoDoc"
        Me.TxtTipoDoc.ReadOnly = True
        Me.TxtTipoDoc.Size = New System.Drawing.Size(112, 20)
        Me.TxtTipoDoc.TabIndex = 50
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Documento Tipo"
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.Enabled = False
        Me.TxtNroDoc.Location = New System.Drawing.Point(280, 12)
        Me.TxtNroDoc.MaxLength = 15
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.ReadOnly = True
        Me.TxtNroDoc.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroDoc.TabIndex = 0
        Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNroDoc.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(234, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 315)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(542, 34)
        Me.PictureBox4.TabIndex = 130
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(285, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(202, 23)
        Me.Label1.TabIndex = 127
        Me.Label1.Text = "Estado de Aprobacion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 48)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(543, 29)
        Me.PictureBox3.TabIndex = 129
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(543, 76)
        Me.PictureBox2.TabIndex = 128
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtFecha4)
        Me.Panel1.Controls.Add(Me.TxtFecha3)
        Me.Panel1.Controls.Add(Me.TxtFecha2)
        Me.Panel1.Controls.Add(Me.TxtFecha1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtUsuario4)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TxtUsuario3)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtUsuario2)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtUsuario1)
        Me.Panel1.Location = New System.Drawing.Point(12, 141)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(508, 165)
        Me.Panel1.TabIndex = 133
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(263, 103)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 13)
        Me.Label10.TabIndex = 106
        Me.Label10.Text = "Fecha Aprobacion 4"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(263, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 13)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "Fecha Aprobacion 3"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(263, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 13)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Fecha Aprobacion 2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(263, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 103
        Me.Label7.Text = "Fecha Aprobacion 1"
        '
        'TxtFecha4
        '
        Me.TxtFecha4.Location = New System.Drawing.Point(377, 100)
        Me.TxtFecha4.Name = "TxtFecha4"
        Me.TxtFecha4.ReadOnly = True
        Me.TxtFecha4.Size = New System.Drawing.Size(110, 20)
        Me.TxtFecha4.TabIndex = 102
        '
        'TxtFecha3
        '
        Me.TxtFecha3.Location = New System.Drawing.Point(377, 74)
        Me.TxtFecha3.Name = "TxtFecha3"
        Me.TxtFecha3.ReadOnly = True
        Me.TxtFecha3.Size = New System.Drawing.Size(110, 20)
        Me.TxtFecha3.TabIndex = 101
        '
        'TxtFecha2
        '
        Me.TxtFecha2.Location = New System.Drawing.Point(377, 48)
        Me.TxtFecha2.Name = "TxtFecha2"
        Me.TxtFecha2.ReadOnly = True
        Me.TxtFecha2.Size = New System.Drawing.Size(110, 20)
        Me.TxtFecha2.TabIndex = 100
        '
        'TxtFecha1
        '
        Me.TxtFecha1.Location = New System.Drawing.Point(377, 22)
        Me.TxtFecha1.Name = "TxtFecha1"
        Me.TxtFecha1.ReadOnly = True
        Me.TxtFecha1.Size = New System.Drawing.Size(110, 20)
        Me.TxtFecha1.TabIndex = 99
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 98
        Me.Label5.Text = "Usuario Aprobador 4"
        '
        'TxtUsuario4
        '
        Me.TxtUsuario4.Location = New System.Drawing.Point(127, 100)
        Me.TxtUsuario4.Name = "TxtUsuario4"
        Me.TxtUsuario4.ReadOnly = True
        Me.TxtUsuario4.Size = New System.Drawing.Size(110, 20)
        Me.TxtUsuario4.TabIndex = 97
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "Usuario Aprobador 3"
        '
        'TxtUsuario3
        '
        Me.TxtUsuario3.Location = New System.Drawing.Point(127, 74)
        Me.TxtUsuario3.Name = "TxtUsuario3"
        Me.TxtUsuario3.ReadOnly = True
        Me.TxtUsuario3.Size = New System.Drawing.Size(110, 20)
        Me.TxtUsuario3.TabIndex = 95
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 13)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Usuario Aprobador 2"
        '
        'TxtUsuario2
        '
        Me.TxtUsuario2.Location = New System.Drawing.Point(127, 48)
        Me.TxtUsuario2.Name = "TxtUsuario2"
        Me.TxtUsuario2.ReadOnly = True
        Me.TxtUsuario2.Size = New System.Drawing.Size(110, 20)
        Me.TxtUsuario2.TabIndex = 93
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "Usuario Aprobador 1"
        '
        'TxtUsuario1
        '
        Me.TxtUsuario1.Location = New System.Drawing.Point(127, 22)
        Me.TxtUsuario1.Name = "TxtUsuario1"
        Me.TxtUsuario1.ReadOnly = True
        Me.TxtUsuario1.Size = New System.Drawing.Size(110, 20)
        Me.TxtUsuario1.TabIndex = 91
        '
        'ButtonAprobar
        '
        Me.ButtonAprobar.Location = New System.Drawing.Point(214, 48)
        Me.ButtonAprobar.Name = "ButtonAprobar"
        Me.ButtonAprobar.Size = New System.Drawing.Size(98, 25)
        Me.ButtonAprobar.TabIndex = 134
        Me.ButtonAprobar.Text = "Aprobar"
        Me.ButtonAprobar.UseVisualStyleBackColor = True
        '
        'ButtonDesaprobar
        '
        Me.ButtonDesaprobar.Location = New System.Drawing.Point(318, 48)
        Me.ButtonDesaprobar.Name = "ButtonDesaprobar"
        Me.ButtonDesaprobar.Size = New System.Drawing.Size(98, 25)
        Me.ButtonDesaprobar.TabIndex = 135
        Me.ButtonDesaprobar.Text = "Desaprobar"
        Me.ButtonDesaprobar.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(493, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonRechazar
        '
        Me.ButtonRechazar.Location = New System.Drawing.Point(422, 48)
        Me.ButtonRechazar.Name = "ButtonRechazar"
        Me.ButtonRechazar.Size = New System.Drawing.Size(98, 25)
        Me.ButtonRechazar.TabIndex = 405
        Me.ButtonRechazar.Text = "Rechazar"
        Me.ButtonRechazar.UseVisualStyleBackColor = True
        '
        'ButtonAprobar1Part
        '
        Me.ButtonAprobar1Part.Location = New System.Drawing.Point(6, 48)
        Me.ButtonAprobar1Part.Name = "ButtonAprobar1Part"
        Me.ButtonAprobar1Part.Size = New System.Drawing.Size(98, 25)
        Me.ButtonAprobar1Part.TabIndex = 406
        Me.ButtonAprobar1Part.Text = "Aprobar 1ºPartida"
        Me.ButtonAprobar1Part.UseVisualStyleBackColor = True
        '
        'ButtonAprobMaestro
        '
        Me.ButtonAprobMaestro.Location = New System.Drawing.Point(110, 48)
        Me.ButtonAprobMaestro.Name = "ButtonAprobMaestro"
        Me.ButtonAprobMaestro.Size = New System.Drawing.Size(98, 25)
        Me.ButtonAprobMaestro.TabIndex = 407
        Me.ButtonAprobMaestro.Text = "Aprob.Maestro"
        Me.ButtonAprobMaestro.UseVisualStyleBackColor = True
        '
        'FormEEstadosAprob
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 347)
        Me.Controls.Add(Me.ButtonAprobMaestro)
        Me.Controls.Add(Me.ButtonAprobar1Part)
        Me.Controls.Add(Me.ButtonRechazar)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonDesaprobar)
        Me.Controls.Add(Me.ButtonAprobar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEEstadosAprob"
        Me.Text = "Estados de Aprobacion"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtTipoDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtNroDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNroDocObra As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtFecha4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFecha3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFecha2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFecha1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAprobar As System.Windows.Forms.Button
    Friend WithEvents ButtonDesaprobar As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonRechazar As System.Windows.Forms.Button
    Friend WithEvents ButtonAprobar1Part As System.Windows.Forms.Button
    Friend WithEvents ButtonAprobMaestro As System.Windows.Forms.Button
End Class
