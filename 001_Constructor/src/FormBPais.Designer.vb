<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBPais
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
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.TxtCodPais = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.CodPais = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombrePais = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreNivel1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreNivel2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreNivel3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreNivel4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantidadNiveles = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodAreaPais = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecimalesMoneda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreMoneda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SignoMoneda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Continente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SiglaInternet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SistemaNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Idioma = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bandera = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreIDPersona = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreLegal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreComercial = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1050, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 643
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(987, 48)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 639
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 579)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1221, 32)
        Me.PictureBox4.TabIndex = 654
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(831, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 23)
        Me.Label1.TabIndex = 652
        Me.Label1.Text = "Paises Busqueda"
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(24, 48)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 641
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(113, 155)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 637
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtCodPais
        '
        Me.TxtCodPais.Location = New System.Drawing.Point(80, 110)
        Me.TxtCodPais.Name = "TxtCodPais"
        Me.TxtCodPais.Size = New System.Drawing.Size(116, 20)
        Me.TxtCodPais.TabIndex = 633
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 646
        Me.Label3.Text = "Codigo"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(80, 85)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(116, 20)
        Me.TxtNombre.TabIndex = 629
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 645
        Me.Label2.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(9, 78)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(215, 496)
        Me.PictureBox1.TabIndex = 644
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(870, 48)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 640
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1221, 42)
        Me.PictureBox2.TabIndex = 651
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 42)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1221, 31)
        Me.PictureBox3.TabIndex = 653
        Me.PictureBox3.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodPais, Me.NombrePais, Me.NombreNivel1, Me.NombreNivel2, Me.NombreNivel3, Me.NombreNivel4, Me.CantidadNiveles, Me.NombreID, Me.CodAreaPais, Me.DecimalesMoneda, Me.NombreMoneda, Me.SignoMoneda, Me.Continente, Me.SiglaInternet, Me.SistemaNum, Me.Idioma, Me.Bandera, Me.NombreIDPersona, Me.NombreLegal, Me.NombreComercial})
        Me.DGVBuscar.Location = New System.Drawing.Point(230, 77)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(979, 493)
        Me.DGVBuscar.TabIndex = 638
        '
        'CodPais
        '
        Me.CodPais.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CodPais.DataPropertyName = "CodPais"
        Me.CodPais.HeaderText = "CodPais"
        Me.CodPais.Name = "CodPais"
        Me.CodPais.ReadOnly = True
        Me.CodPais.Width = 50
        '
        'NombrePais
        '
        Me.NombrePais.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombrePais.DataPropertyName = "NombrePais"
        Me.NombrePais.HeaderText = "NombrePais"
        Me.NombrePais.MinimumWidth = 80
        Me.NombrePais.Name = "NombrePais"
        Me.NombrePais.ReadOnly = True
        '
        'NombreNivel1
        '
        Me.NombreNivel1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreNivel1.DataPropertyName = "NombreNivel1"
        Me.NombreNivel1.FillWeight = 450.0!
        Me.NombreNivel1.HeaderText = "NombreNivel1"
        Me.NombreNivel1.MinimumWidth = 80
        Me.NombreNivel1.Name = "NombreNivel1"
        Me.NombreNivel1.ReadOnly = True
        '
        'NombreNivel2
        '
        Me.NombreNivel2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreNivel2.DataPropertyName = "NombreNivel2"
        Me.NombreNivel2.HeaderText = "NombreNivel2"
        Me.NombreNivel2.MinimumWidth = 80
        Me.NombreNivel2.Name = "NombreNivel2"
        Me.NombreNivel2.ReadOnly = True
        '
        'NombreNivel3
        '
        Me.NombreNivel3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreNivel3.DataPropertyName = "NombreNivel3"
        Me.NombreNivel3.HeaderText = "NombreNivel3"
        Me.NombreNivel3.MinimumWidth = 80
        Me.NombreNivel3.Name = "NombreNivel3"
        Me.NombreNivel3.ReadOnly = True
        '
        'NombreNivel4
        '
        Me.NombreNivel4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreNivel4.DataPropertyName = "NombreNivel4"
        Me.NombreNivel4.HeaderText = "NombreNivel4"
        Me.NombreNivel4.MinimumWidth = 80
        Me.NombreNivel4.Name = "NombreNivel4"
        Me.NombreNivel4.ReadOnly = True
        '
        'CantidadNiveles
        '
        Me.CantidadNiveles.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantidadNiveles.DataPropertyName = "CantidadNiveles"
        Me.CantidadNiveles.HeaderText = "CantidadNiveles"
        Me.CantidadNiveles.Name = "CantidadNiveles"
        Me.CantidadNiveles.ReadOnly = True
        Me.CantidadNiveles.Width = 25
        '
        'NombreID
        '
        Me.NombreID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreID.DataPropertyName = "NombreID"
        Me.NombreID.HeaderText = "NombreID"
        Me.NombreID.MinimumWidth = 80
        Me.NombreID.Name = "NombreID"
        Me.NombreID.ReadOnly = True
        '
        'CodAreaPais
        '
        Me.CodAreaPais.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CodAreaPais.DataPropertyName = "CodAreaPais"
        Me.CodAreaPais.HeaderText = "CodAreaPais"
        Me.CodAreaPais.Name = "CodAreaPais"
        Me.CodAreaPais.ReadOnly = True
        Me.CodAreaPais.Width = 50
        '
        'DecimalesMoneda
        '
        Me.DecimalesMoneda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DecimalesMoneda.DataPropertyName = "DecimalesMoneda"
        Me.DecimalesMoneda.HeaderText = "DecimalesMoneda"
        Me.DecimalesMoneda.Name = "DecimalesMoneda"
        Me.DecimalesMoneda.ReadOnly = True
        Me.DecimalesMoneda.Width = 80
        '
        'NombreMoneda
        '
        Me.NombreMoneda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreMoneda.DataPropertyName = "NombreMoneda"
        Me.NombreMoneda.HeaderText = "NombreMoneda"
        Me.NombreMoneda.MinimumWidth = 80
        Me.NombreMoneda.Name = "NombreMoneda"
        Me.NombreMoneda.ReadOnly = True
        '
        'SignoMoneda
        '
        Me.SignoMoneda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SignoMoneda.DataPropertyName = "SignoMoneda"
        Me.SignoMoneda.HeaderText = "SignoMoneda"
        Me.SignoMoneda.Name = "SignoMoneda"
        Me.SignoMoneda.ReadOnly = True
        Me.SignoMoneda.Width = 80
        '
        'Continente
        '
        Me.Continente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Continente.DataPropertyName = "Continente"
        Me.Continente.HeaderText = "Continente"
        Me.Continente.Name = "Continente"
        Me.Continente.ReadOnly = True
        Me.Continente.Width = 80
        '
        'SiglaInternet
        '
        Me.SiglaInternet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SiglaInternet.DataPropertyName = "SiglaInternet"
        Me.SiglaInternet.HeaderText = "SiglaInternet"
        Me.SiglaInternet.Name = "SiglaInternet"
        Me.SiglaInternet.ReadOnly = True
        Me.SiglaInternet.Width = 80
        '
        'SistemaNum
        '
        Me.SistemaNum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SistemaNum.DataPropertyName = "SistemaNum"
        Me.SistemaNum.HeaderText = "SistemaNum"
        Me.SistemaNum.Name = "SistemaNum"
        Me.SistemaNum.ReadOnly = True
        Me.SistemaNum.Width = 80
        '
        'Idioma
        '
        Me.Idioma.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Idioma.DataPropertyName = "Idioma"
        Me.Idioma.HeaderText = "Idioma"
        Me.Idioma.Name = "Idioma"
        Me.Idioma.ReadOnly = True
        Me.Idioma.Width = 80
        '
        'Bandera
        '
        Me.Bandera.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Bandera.DataPropertyName = "Bandera"
        Me.Bandera.HeaderText = "Bandera"
        Me.Bandera.MinimumWidth = 80
        Me.Bandera.Name = "Bandera"
        Me.Bandera.ReadOnly = True
        Me.Bandera.Width = 80
        '
        'NombreIDPersona
        '
        Me.NombreIDPersona.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreIDPersona.DataPropertyName = "NombreIDPersona"
        Me.NombreIDPersona.HeaderText = "NombreIDPersona"
        Me.NombreIDPersona.MinimumWidth = 80
        Me.NombreIDPersona.Name = "NombreIDPersona"
        Me.NombreIDPersona.ReadOnly = True
        Me.NombreIDPersona.Width = 80
        '
        'NombreLegal
        '
        Me.NombreLegal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreLegal.DataPropertyName = "NombreLegal"
        Me.NombreLegal.HeaderText = "NombreLegal"
        Me.NombreLegal.MinimumWidth = 100
        Me.NombreLegal.Name = "NombreLegal"
        Me.NombreLegal.ReadOnly = True
        '
        'NombreComercial
        '
        Me.NombreComercial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreComercial.DataPropertyName = "NombreComercial"
        Me.NombreComercial.HeaderText = "NombreComercial"
        Me.NombreComercial.MinimumWidth = 100
        Me.NombreComercial.Name = "NombreComercial"
        Me.NombreComercial.ReadOnly = True
        '
        'FormBPais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1221, 611)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.TxtCodPais)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormBPais"
        Me.Text = "País"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtCodPais As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents CodPais As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePais As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidadNiveles As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodAreaPais As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecimalesMoneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreMoneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SignoMoneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Continente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SiglaInternet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SistemaNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Idioma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bandera As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreIDPersona As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreLegal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreComercial As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
