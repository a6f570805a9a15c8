<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBLocalidades2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBLocalidades2))
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonContraer = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonExpandir = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TxtRegion = New System.Windows.Forms.TextBox
        Me.TxtComuna = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtCiudad = New System.Windows.Forms.TextBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.lblHeader = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.comboComuna = New System.Windows.Forms.ComboBox
        Me.comboProvincia = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblComuna = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.ComboRegion = New System.Windows.Forms.ComboBox
        Me.lblRegion = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(240, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 113
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonContraer
        '
        Me.ButtonContraer.Location = New System.Drawing.Point(22, 51)
        Me.ButtonContraer.Name = "ButtonContraer"
        Me.ButtonContraer.Size = New System.Drawing.Size(89, 20)
        Me.ButtonContraer.TabIndex = 105
        Me.ButtonContraer.Text = "Contraer Todo"
        Me.ButtonContraer.UseVisualStyleBackColor = True
        Me.ButtonContraer.Visible = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(349, 305)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 27)
        Me.ButtonGrabar.TabIndex = 112
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Visible = False
        '
        'ButtonExpandir
        '
        Me.ButtonExpandir.Location = New System.Drawing.Point(8, 51)
        Me.ButtonExpandir.Name = "ButtonExpandir"
        Me.ButtonExpandir.Size = New System.Drawing.Size(89, 20)
        Me.ButtonExpandir.TabIndex = 104
        Me.ButtonExpandir.Text = "Expandir Todo"
        Me.ButtonExpandir.UseVisualStyleBackColor = True
        Me.ButtonExpandir.Visible = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(144, 308)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 110
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Visible = False
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(7, 308)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 108
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.ButtonNuevo.Visible = False
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(77, 308)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 109
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonEliminar.Visible = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(279, 308)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 111
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonEditar.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TxtRegion)
        Me.Panel1.Controls.Add(Me.TxtComuna)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TxtCiudad)
        Me.Panel1.Location = New System.Drawing.Point(7, 218)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(440, 37)
        Me.Panel1.TabIndex = 118
        Me.Panel1.Visible = False
        '
        'TxtRegion
        '
        Me.TxtRegion.Location = New System.Drawing.Point(210, 8)
        Me.TxtRegion.MaxLength = 20
        Me.TxtRegion.Name = "TxtRegion"
        Me.TxtRegion.Size = New System.Drawing.Size(81, 20)
        Me.TxtRegion.TabIndex = 6
        '
        'TxtComuna
        '
        Me.TxtComuna.Location = New System.Drawing.Point(280, 6)
        Me.TxtComuna.MaxLength = 20
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.Size = New System.Drawing.Size(142, 20)
        Me.TxtComuna.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(230, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Comuna"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ciudad"
        '
        'TxtCiudad
        '
        Me.TxtCiudad.Location = New System.Drawing.Point(61, 6)
        Me.TxtCiudad.MaxLength = 20
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.Size = New System.Drawing.Size(143, 20)
        Me.TxtCiudad.TabIndex = 4
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-4, 514)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(465, 26)
        Me.PictureBox4.TabIndex = 117
        Me.PictureBox4.TabStop = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(198, 51)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(71, 20)
        Me.ButtonSeleccionar.TabIndex = 107
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.BackColor = System.Drawing.Color.PowderBlue
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHeader.Location = New System.Drawing.Point(18, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(203, 23)
        Me.lblHeader.TabIndex = 115
        Me.lblHeader.Text = "Provincias - Comunas"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-4, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(592, 45)
        Me.PictureBox2.TabIndex = 114
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-4, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(592, 31)
        Me.PictureBox3.TabIndex = 116
        Me.PictureBox3.TabStop = False
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(8, 276)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(440, 19)
        Me.TreeView1.TabIndex = 106
        Me.TreeView1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Silver
        Me.PictureBox1.Location = New System.Drawing.Point(-4, 301)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(465, 31)
        Me.PictureBox1.TabIndex = 119
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'comboComuna
        '
        Me.comboComuna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboComuna.FormattingEnabled = True
        Me.comboComuna.Location = New System.Drawing.Point(111, 123)
        Me.comboComuna.Name = "comboComuna"
        Me.comboComuna.Size = New System.Drawing.Size(201, 21)
        Me.comboComuna.TabIndex = 123
        '
        'comboProvincia
        '
        Me.comboProvincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboProvincia.FormattingEnabled = True
        Me.comboProvincia.Location = New System.Drawing.Point(111, 155)
        Me.comboProvincia.Name = "comboProvincia"
        Me.comboProvincia.Size = New System.Drawing.Size(201, 21)
        Me.comboProvincia.TabIndex = 122
        Me.comboProvincia.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 158)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 120
        Me.Label11.Text = "Provincia"
        Me.Label11.Visible = False
        '
        'lblComuna
        '
        Me.lblComuna.AutoSize = True
        Me.lblComuna.Location = New System.Drawing.Point(13, 126)
        Me.lblComuna.Name = "lblComuna"
        Me.lblComuna.Size = New System.Drawing.Size(56, 13)
        Me.lblComuna.TabIndex = 121
        Me.lblComuna.Text = "lblComuna"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox5.Location = New System.Drawing.Point(-23, 192)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(592, 26)
        Me.PictureBox5.TabIndex = 124
        Me.PictureBox5.TabStop = False
        '
        'ComboRegion
        '
        Me.ComboRegion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboRegion.FormattingEnabled = True
        Me.ComboRegion.Location = New System.Drawing.Point(111, 89)
        Me.ComboRegion.Name = "ComboRegion"
        Me.ComboRegion.Size = New System.Drawing.Size(201, 21)
        Me.ComboRegion.TabIndex = 126
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.Location = New System.Drawing.Point(13, 92)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(51, 13)
        Me.lblRegion.TabIndex = 125
        Me.lblRegion.Text = "lblRegion"
        '
        'FormBLocalidades2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 215)
        Me.Controls.Add(Me.ComboRegion)
        Me.Controls.Add(Me.lblRegion)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.comboComuna)
        Me.Controls.Add(Me.comboProvincia)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblComuna)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonContraer)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonExpandir)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximumSize = New System.Drawing.Size(430, 254)
        Me.Name = "FormBLocalidades2"
        Me.Text = "Comunas y Provincias"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonContraer As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonExpandir As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TxtComuna As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents comboComuna As System.Windows.Forms.ComboBox
    Friend WithEvents comboProvincia As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblComuna As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboRegion As System.Windows.Forms.ComboBox
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents TxtRegion As System.Windows.Forms.TextBox
End Class
