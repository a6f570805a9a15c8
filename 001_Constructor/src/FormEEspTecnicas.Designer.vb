<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEspTecnicas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEEspTecnicas))
        Me.ButtonNuevoRama = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonDGVBorrar = New System.Windows.Forms.Button
        Me.ButtonDGVNueva = New System.Windows.Forms.Button
        Me.DGVArchivos = New System.Windows.Forms.DataGridView
        Me.Archivo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdAdjunto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonContraer = New System.Windows.Forms.Button
        Me.ButtonExpandir = New System.Windows.Forms.Button
        Me.ButtonNuevoRaiz = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtCodigo = New System.Windows.Forms.TextBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ofdArchivo = New System.Windows.Forms.OpenFileDialog
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonSubir = New System.Windows.Forms.Button
        CType(Me.DGVArchivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonNuevoRama
        '
        Me.ButtonNuevoRama.Location = New System.Drawing.Point(113, 392)
        Me.ButtonNuevoRama.Name = "ButtonNuevoRama"
        Me.ButtonNuevoRama.Size = New System.Drawing.Size(108, 20)
        Me.ButtonNuevoRama.TabIndex = 8
        Me.ButtonNuevoRama.Text = "Nueva SubCarpeta"
        Me.ButtonNuevoRama.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(283, 423)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(81, 27)
        Me.ButtonGrabar.TabIndex = 2
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonDGVBorrar
        '
        Me.ButtonDGVBorrar.Location = New System.Drawing.Point(527, 90)
        Me.ButtonDGVBorrar.Name = "ButtonDGVBorrar"
        Me.ButtonDGVBorrar.Size = New System.Drawing.Size(102, 20)
        Me.ButtonDGVBorrar.TabIndex = 5
        Me.ButtonDGVBorrar.Text = "Eliminar Archivo"
        Me.ButtonDGVBorrar.UseVisualStyleBackColor = True
        '
        'ButtonDGVNueva
        '
        Me.ButtonDGVNueva.Location = New System.Drawing.Point(419, 90)
        Me.ButtonDGVNueva.Name = "ButtonDGVNueva"
        Me.ButtonDGVNueva.Size = New System.Drawing.Size(102, 20)
        Me.ButtonDGVNueva.TabIndex = 4
        Me.ButtonDGVNueva.Text = "Subir Archivo"
        Me.ButtonDGVNueva.UseVisualStyleBackColor = True
        '
        'DGVArchivos
        '
        Me.DGVArchivos.AllowUserToAddRows = False
        Me.DGVArchivos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVArchivos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Archivo, Me.IdAdjunto})
        Me.DGVArchivos.Location = New System.Drawing.Point(376, 116)
        Me.DGVArchivos.Name = "DGVArchivos"
        Me.DGVArchivos.ReadOnly = True
        Me.DGVArchivos.Size = New System.Drawing.Size(440, 234)
        Me.DGVArchivos.TabIndex = 3
        '
        'Archivo
        '
        Me.Archivo.DataPropertyName = "Archivo"
        Me.Archivo.HeaderText = "Archivo"
        Me.Archivo.Name = "Archivo"
        Me.Archivo.ReadOnly = True
        Me.Archivo.Width = 380
        '
        'IdAdjunto
        '
        Me.IdAdjunto.DataPropertyName = "IdAdjunto"
        Me.IdAdjunto.HeaderText = "IdAdjunto"
        Me.IdAdjunto.Name = "IdAdjunto"
        Me.IdAdjunto.ReadOnly = True
        Me.IdAdjunto.Visible = False
        '
        'ButtonContraer
        '
        Me.ButtonContraer.Location = New System.Drawing.Point(113, 89)
        Me.ButtonContraer.Name = "ButtonContraer"
        Me.ButtonContraer.Size = New System.Drawing.Size(89, 20)
        Me.ButtonContraer.TabIndex = 13
        Me.ButtonContraer.Text = "Contraer Todo"
        Me.ButtonContraer.UseVisualStyleBackColor = True
        '
        'ButtonExpandir
        '
        Me.ButtonExpandir.Location = New System.Drawing.Point(18, 89)
        Me.ButtonExpandir.Name = "ButtonExpandir"
        Me.ButtonExpandir.Size = New System.Drawing.Size(89, 20)
        Me.ButtonExpandir.TabIndex = 12
        Me.ButtonExpandir.Text = "Expandir Todo"
        Me.ButtonExpandir.UseVisualStyleBackColor = True
        '
        'ButtonNuevoRaiz
        '
        Me.ButtonNuevoRaiz.Location = New System.Drawing.Point(17, 392)
        Me.ButtonNuevoRaiz.Name = "ButtonNuevoRaiz"
        Me.ButtonNuevoRaiz.Size = New System.Drawing.Size(90, 20)
        Me.ButtonNuevoRaiz.TabIndex = 7
        Me.ButtonNuevoRaiz.Text = "Nueva Carpeta"
        Me.ButtonNuevoRaiz.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(227, 392)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(99, 20)
        Me.ButtonEliminar.TabIndex = 10
        Me.ButtonEliminar.Text = "Eliminar Carpeta"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtCodigo)
        Me.Panel1.Location = New System.Drawing.Point(14, 356)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(350, 30)
        Me.Panel1.TabIndex = 148
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(63, 4)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(282, 20)
        Me.TxtNombre.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Nombre"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(351, 4)
        Me.TxtCodigo.MaxLength = 20
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.ReadOnly = True
        Me.TxtCodigo.Size = New System.Drawing.Size(64, 20)
        Me.TxtCodigo.TabIndex = 0
        Me.TxtCodigo.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 456)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(842, 32)
        Me.PictureBox4.TabIndex = 147
        Me.PictureBox4.TabStop = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(729, 51)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(85, 20)
        Me.ButtonSeleccionar.TabIndex = 6
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(531, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(242, 23)
        Me.Label1.TabIndex = 145
        Me.Label1.Text = "Especificaciones Tecnicas"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(842, 45)
        Me.PictureBox2.TabIndex = 144
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(842, 39)
        Me.PictureBox3.TabIndex = 146
        Me.PictureBox3.TabStop = False
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(14, 116)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(356, 234)
        Me.TreeView1.TabIndex = 0
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(796, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonSubir
        '
        Me.ButtonSubir.Location = New System.Drawing.Point(590, 51)
        Me.ButtonSubir.Name = "ButtonSubir"
        Me.ButtonSubir.Size = New System.Drawing.Size(84, 20)
        Me.ButtonSubir.TabIndex = 405
        Me.ButtonSubir.Text = "Subir Actual"
        Me.ButtonSubir.UseVisualStyleBackColor = True
        '
        'FormEEspTecnicas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 486)
        Me.Controls.Add(Me.ButtonSubir)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonNuevoRama)
        Me.Controls.Add(Me.ButtonDGVBorrar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonDGVNueva)
        Me.Controls.Add(Me.DGVArchivos)
        Me.Controls.Add(Me.ButtonContraer)
        Me.Controls.Add(Me.ButtonExpandir)
        Me.Controls.Add(Me.ButtonNuevoRaiz)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TreeView1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEEspTecnicas"
        Me.Text = "Especificaciones Tecnicas"
        CType(Me.DGVArchivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonNuevoRama As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonDGVBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonDGVNueva As System.Windows.Forms.Button
    Friend WithEvents DGVArchivos As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonContraer As System.Windows.Forms.Button
    Friend WithEvents ButtonExpandir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevoRaiz As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ofdArchivo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Archivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAdjunto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonSubir As System.Windows.Forms.Button
End Class
