<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPlanCtaClasif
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEPlanCtaClasif))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtClasificador = New System.Windows.Forms.TextBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.DGVGlosa = New System.Windows.Forms.DataGridView()
        Me.IdCtaContClasif = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clasificador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Activo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ComboActivo = New System.Windows.Forms.ComboBox()
        Me.TxtIdCtaCont = New System.Windows.Forms.TextBox()
        Me.TxtIdCtaContClasif = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtNombreB = New System.Windows.Forms.TextBox()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.ComboFActivo = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        CType(Me.DGVGlosa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(687, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "Activo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(210, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Cod.Clasifica"
        '
        'TxtClasificador
        '
        Me.TxtClasificador.Location = New System.Drawing.Point(284, 54)
        Me.TxtClasificador.MaxLength = 20
        Me.TxtClasificador.Name = "TxtClasificador"
        Me.TxtClasificador.Size = New System.Drawing.Size(104, 20)
        Me.TxtClasificador.TabIndex = 82
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(707, 275)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(74, 22)
        Me.ButtonGrabar.TabIndex = 83
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(624, 13)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(117, 22)
        Me.ButtonSeleccionar.TabIndex = 84
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(302, 275)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(74, 22)
        Me.ButtonEliminar.TabIndex = 85
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'DGVGlosa
        '
        Me.DGVGlosa.AllowUserToAddRows = False
        Me.DGVGlosa.AllowUserToDeleteRows = False
        Me.DGVGlosa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGlosa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGlosa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCtaContClasif, Me.Clasificador, Me.Nombre, Me.Activo})
        Me.DGVGlosa.Location = New System.Drawing.Point(192, 81)
        Me.DGVGlosa.MultiSelect = False
        Me.DGVGlosa.Name = "DGVGlosa"
        Me.DGVGlosa.ReadOnly = True
        Me.DGVGlosa.Size = New System.Drawing.Size(612, 179)
        Me.DGVGlosa.TabIndex = 89
        '
        'IdCtaContClasif
        '
        Me.IdCtaContClasif.DataPropertyName = "IdCtaContClasif"
        Me.IdCtaContClasif.HeaderText = "IdCtaContClasif"
        Me.IdCtaContClasif.Name = "IdCtaContClasif"
        Me.IdCtaContClasif.ReadOnly = True
        Me.IdCtaContClasif.Visible = False
        '
        'Clasificador
        '
        Me.Clasificador.DataPropertyName = "Clasificador"
        Me.Clasificador.HeaderText = "Clasificador"
        Me.Clasificador.Name = "Clasificador"
        Me.Clasificador.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 400
        '
        'Activo
        '
        Me.Activo.DataPropertyName = "Activo"
        Me.Activo.HeaderText = "Activo"
        Me.Activo.Name = "Activo"
        Me.Activo.ReadOnly = True
        Me.Activo.Width = 60
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 266)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(851, 45)
        Me.PictureBox1.TabIndex = 88
        Me.PictureBox1.TabStop = False
        '
        'LblTitulo
        '
        Me.LblTitulo.AutoSize = True
        Me.LblTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitulo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblTitulo.Location = New System.Drawing.Point(14, 9)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(114, 23)
        Me.LblTitulo.TabIndex = 87
        Me.LblTitulo.Text = "Clasificador"
        Me.LblTitulo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(820, 45)
        Me.PictureBox2.TabIndex = 86
        Me.PictureBox2.TabStop = False
        '
        'ComboActivo
        '
        Me.ComboActivo.FormattingEnabled = True
        Me.ComboActivo.Location = New System.Drawing.Point(730, 53)
        Me.ComboActivo.Name = "ComboActivo"
        Me.ComboActivo.Size = New System.Drawing.Size(57, 21)
        Me.ComboActivo.TabIndex = 92
        '
        'TxtIdCtaCont
        '
        Me.TxtIdCtaCont.Location = New System.Drawing.Point(320, 54)
        Me.TxtIdCtaCont.Name = "TxtIdCtaCont"
        Me.TxtIdCtaCont.Size = New System.Drawing.Size(56, 20)
        Me.TxtIdCtaCont.TabIndex = 93
        Me.TxtIdCtaCont.Visible = False
        '
        'TxtIdCtaContClasif
        '
        Me.TxtIdCtaContClasif.Location = New System.Drawing.Point(332, 54)
        Me.TxtIdCtaContClasif.Name = "TxtIdCtaContClasif"
        Me.TxtIdCtaContClasif.Size = New System.Drawing.Size(56, 20)
        Me.TxtIdCtaContClasif.TabIndex = 94
        Me.TxtIdCtaContClasif.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtNombreB)
        Me.Panel1.Controls.Add(Me.ButtonBuscar)
        Me.Panel1.Controls.Add(Me.ComboFActivo)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(-1, 81)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(187, 179)
        Me.Panel1.TabIndex = 95
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 407
        Me.Label3.Text = "Busqueda"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 406
        Me.Label6.Text = "Nombre"
        '
        'TxtNombreB
        '
        Me.TxtNombreB.Location = New System.Drawing.Point(61, 22)
        Me.TxtNombreB.MaxLength = 20
        Me.TxtNombreB.Name = "TxtNombreB"
        Me.TxtNombreB.Size = New System.Drawing.Size(95, 20)
        Me.TxtNombreB.TabIndex = 405
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(39, 84)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(74, 22)
        Me.ButtonBuscar.TabIndex = 95
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ComboFActivo
        '
        Me.ComboFActivo.FormattingEnabled = True
        Me.ComboFActivo.Location = New System.Drawing.Point(61, 48)
        Me.ComboFActivo.Name = "ComboFActivo"
        Me.ComboFActivo.Size = New System.Drawing.Size(95, 21)
        Me.ComboFActivo.TabIndex = 94
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "Activo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(394, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(444, 54)
        Me.TxtNombre.MaxLength = 20
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(237, 20)
        Me.TxtNombre.TabIndex = 96
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(761, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormEPlanCtaClasif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 305)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ComboActivo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtClasificador)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.DGVGlosa)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TxtIdCtaCont)
        Me.Controls.Add(Me.TxtIdCtaContClasif)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEPlanCtaClasif"
        Me.Text = "Clasificador Cuenta Contable"
        CType(Me.DGVGlosa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtClasificador As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents DGVGlosa As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitulo As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboActivo As System.Windows.Forms.ComboBox
    Friend WithEvents TxtIdCtaCont As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdCtaContClasif As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ComboFActivo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreB As System.Windows.Forms.TextBox
    Friend WithEvents IdCtaContClasif As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clasificador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Activo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
