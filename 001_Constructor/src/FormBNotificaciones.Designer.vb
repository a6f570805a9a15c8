<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBNotificaciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBNotificaciones))
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonCambioAprob = New System.Windows.Forms.Button
        Me.PanelCambiaAprob = New System.Windows.Forms.Panel
        Me.ButtonGrabarCambioUnidad = New System.Windows.Forms.Button
        Me.ButtonSalirCambiaUnidad = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.ButtonAyudaUsuarioNuevo5 = New System.Windows.Forms.Button
        Me.TxtUsuarioNuevo5 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ComboTipoDoc5 = New System.Windows.Forms.ComboBox
        Me.ButtonAyudaUsuarioActual5 = New System.Windows.Forms.Button
        Me.TxtUsuarioActual5 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCambiaAprob.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-2, 362)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(925, 35)
        Me.PictureBox4.TabIndex = 93
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(432, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(359, 23)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Notificacion de Aprobaciones Busqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(924, 45)
        Me.PictureBox2.TabIndex = 90
        Me.PictureBox2.TabStop = False
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(24, 47)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 0
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(734, 45)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 3
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoDoc, Me.tipo, Me.Usuario1, Me.Usuario2, Me.Usuario3, Me.Usuario4, Me.Desde1, Me.Hasta1, Me.Desde2, Me.Hasta2, Me.Desde3, Me.Hasta3, Me.Desde4, Me.Hasta4})
        Me.DGVBuscar.Location = New System.Drawing.Point(24, 74)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(818, 284)
        Me.DGVBuscar.TabIndex = 2
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 42)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(924, 31)
        Me.PictureBox3.TabIndex = 92
        Me.PictureBox3.TabStop = False
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(127, 47)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.TabIndex = 1
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(797, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 4
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonCambioAprob
        '
        Me.ButtonCambioAprob.Location = New System.Drawing.Point(347, 47)
        Me.ButtonCambioAprob.Name = "ButtonCambioAprob"
        Me.ButtonCambioAprob.Size = New System.Drawing.Size(136, 23)
        Me.ButtonCambioAprob.TabIndex = 94
        Me.ButtonCambioAprob.Text = "Cambio masivo de aprob."
        Me.ButtonCambioAprob.UseVisualStyleBackColor = True
        Me.ButtonCambioAprob.Visible = False
        '
        'PanelCambiaAprob
        '
        Me.PanelCambiaAprob.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanelCambiaAprob.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCambiaAprob.Controls.Add(Me.ButtonGrabarCambioUnidad)
        Me.PanelCambiaAprob.Controls.Add(Me.ButtonSalirCambiaUnidad)
        Me.PanelCambiaAprob.Controls.Add(Me.Label21)
        Me.PanelCambiaAprob.Controls.Add(Me.ButtonAyudaUsuarioNuevo5)
        Me.PanelCambiaAprob.Controls.Add(Me.TxtUsuarioNuevo5)
        Me.PanelCambiaAprob.Controls.Add(Me.Label20)
        Me.PanelCambiaAprob.Controls.Add(Me.ComboTipoDoc5)
        Me.PanelCambiaAprob.Controls.Add(Me.ButtonAyudaUsuarioActual5)
        Me.PanelCambiaAprob.Controls.Add(Me.TxtUsuarioActual5)
        Me.PanelCambiaAprob.Controls.Add(Me.Label17)
        Me.PanelCambiaAprob.Controls.Add(Me.Label16)
        Me.PanelCambiaAprob.Location = New System.Drawing.Point(252, 74)
        Me.PanelCambiaAprob.Name = "PanelCambiaAprob"
        Me.PanelCambiaAprob.Size = New System.Drawing.Size(476, 220)
        Me.PanelCambiaAprob.TabIndex = 95
        '
        'ButtonGrabarCambioUnidad
        '
        Me.ButtonGrabarCambioUnidad.Image = CType(resources.GetObject("ButtonGrabarCambioUnidad.Image"), System.Drawing.Image)
        Me.ButtonGrabarCambioUnidad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabarCambioUnidad.Location = New System.Drawing.Point(373, 176)
        Me.ButtonGrabarCambioUnidad.Name = "ButtonGrabarCambioUnidad"
        Me.ButtonGrabarCambioUnidad.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabarCambioUnidad.TabIndex = 363
        Me.ButtonGrabarCambioUnidad.Text = "Grabar"
        Me.ButtonGrabarCambioUnidad.UseVisualStyleBackColor = True
        '
        'ButtonSalirCambiaUnidad
        '
        Me.ButtonSalirCambiaUnidad.BackColor = System.Drawing.Color.Tomato
        Me.ButtonSalirCambiaUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSalirCambiaUnidad.Location = New System.Drawing.Point(430, 3)
        Me.ButtonSalirCambiaUnidad.Name = "ButtonSalirCambiaUnidad"
        Me.ButtonSalirCambiaUnidad.Size = New System.Drawing.Size(29, 23)
        Me.ButtonSalirCambiaUnidad.TabIndex = 362
        Me.ButtonSalirCambiaUnidad.Text = "X"
        Me.ButtonSalirCambiaUnidad.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(45, 152)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 13)
        Me.Label21.TabIndex = 361
        Me.Label21.Text = "Tipo Documento"
        '
        'ButtonAyudaUsuarioNuevo5
        '
        Me.ButtonAyudaUsuarioNuevo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUsuarioNuevo5.Location = New System.Drawing.Point(267, 109)
        Me.ButtonAyudaUsuarioNuevo5.Name = "ButtonAyudaUsuarioNuevo5"
        Me.ButtonAyudaUsuarioNuevo5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUsuarioNuevo5.TabIndex = 360
        Me.ButtonAyudaUsuarioNuevo5.Text = "?"
        Me.ButtonAyudaUsuarioNuevo5.UseVisualStyleBackColor = True
        '
        'TxtUsuarioNuevo5
        '
        Me.TxtUsuarioNuevo5.Location = New System.Drawing.Point(144, 109)
        Me.TxtUsuarioNuevo5.MaxLength = 10
        Me.TxtUsuarioNuevo5.Multiline = True
        Me.TxtUsuarioNuevo5.Name = "TxtUsuarioNuevo5"
        Me.TxtUsuarioNuevo5.ReadOnly = True
        Me.TxtUsuarioNuevo5.Size = New System.Drawing.Size(117, 20)
        Me.TxtUsuarioNuevo5.TabIndex = 359
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(45, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 13)
        Me.Label20.TabIndex = 358
        Me.Label20.Text = "Usuario Nuevo"
        '
        'ComboTipoDoc5
        '
        Me.ComboTipoDoc5.FormattingEnabled = True
        Me.ComboTipoDoc5.Location = New System.Drawing.Point(144, 149)
        Me.ComboTipoDoc5.Name = "ComboTipoDoc5"
        Me.ComboTipoDoc5.Size = New System.Drawing.Size(191, 21)
        Me.ComboTipoDoc5.TabIndex = 357
        '
        'ButtonAyudaUsuarioActual5
        '
        Me.ButtonAyudaUsuarioActual5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUsuarioActual5.Location = New System.Drawing.Point(267, 80)
        Me.ButtonAyudaUsuarioActual5.Name = "ButtonAyudaUsuarioActual5"
        Me.ButtonAyudaUsuarioActual5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUsuarioActual5.TabIndex = 356
        Me.ButtonAyudaUsuarioActual5.Text = "?"
        Me.ButtonAyudaUsuarioActual5.UseVisualStyleBackColor = True
        '
        'TxtUsuarioActual5
        '
        Me.TxtUsuarioActual5.Location = New System.Drawing.Point(144, 80)
        Me.TxtUsuarioActual5.MaxLength = 10
        Me.TxtUsuarioActual5.Multiline = True
        Me.TxtUsuarioActual5.Name = "TxtUsuarioActual5"
        Me.TxtUsuarioActual5.ReadOnly = True
        Me.TxtUsuarioActual5.Size = New System.Drawing.Size(117, 20)
        Me.TxtUsuarioActual5.TabIndex = 355
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(45, 83)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 13)
        Me.Label17.TabIndex = 354
        Me.Label17.Text = "Usuario Actual"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(24, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(350, 13)
        Me.Label16.TabIndex = 353
        Me.Label16.Text = "Cambia Aprobador actual de un tipo de documento por nuevo Aprobador"
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo Doct."
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        Me.TipoDoc.Visible = False
        Me.TipoDoc.Width = 150
        '
        'tipo
        '
        Me.tipo.DataPropertyName = "tipo"
        Me.tipo.HeaderText = "tipo"
        Me.tipo.Name = "tipo"
        Me.tipo.ReadOnly = True
        '
        'Usuario1
        '
        Me.Usuario1.DataPropertyName = "Usuario1"
        Me.Usuario1.HeaderText = "Usuario1"
        Me.Usuario1.Name = "Usuario1"
        Me.Usuario1.ReadOnly = True
        Me.Usuario1.Width = 150
        '
        'Usuario2
        '
        Me.Usuario2.DataPropertyName = "Usuario2"
        Me.Usuario2.HeaderText = "Usuario2"
        Me.Usuario2.Name = "Usuario2"
        Me.Usuario2.ReadOnly = True
        Me.Usuario2.Width = 150
        '
        'Usuario3
        '
        Me.Usuario3.DataPropertyName = "Usuario3"
        Me.Usuario3.HeaderText = "Usuario3"
        Me.Usuario3.Name = "Usuario3"
        Me.Usuario3.ReadOnly = True
        Me.Usuario3.Width = 150
        '
        'Usuario4
        '
        Me.Usuario4.DataPropertyName = "Usuario4"
        Me.Usuario4.HeaderText = "Usuario4"
        Me.Usuario4.Name = "Usuario4"
        Me.Usuario4.ReadOnly = True
        Me.Usuario4.Width = 150
        '
        'Desde1
        '
        Me.Desde1.DataPropertyName = "Desde1"
        Me.Desde1.HeaderText = "Desde1"
        Me.Desde1.Name = "Desde1"
        Me.Desde1.ReadOnly = True
        Me.Desde1.Visible = False
        '
        'Hasta1
        '
        Me.Hasta1.DataPropertyName = "Hasta1"
        Me.Hasta1.HeaderText = "Hasta1"
        Me.Hasta1.Name = "Hasta1"
        Me.Hasta1.ReadOnly = True
        Me.Hasta1.Visible = False
        '
        'Desde2
        '
        Me.Desde2.DataPropertyName = "Desde2"
        Me.Desde2.HeaderText = "Desde2"
        Me.Desde2.Name = "Desde2"
        Me.Desde2.ReadOnly = True
        Me.Desde2.Visible = False
        '
        'Hasta2
        '
        Me.Hasta2.DataPropertyName = "Hasta2"
        Me.Hasta2.HeaderText = "Hasta2"
        Me.Hasta2.Name = "Hasta2"
        Me.Hasta2.ReadOnly = True
        Me.Hasta2.Visible = False
        '
        'Desde3
        '
        Me.Desde3.DataPropertyName = "Desde3"
        Me.Desde3.HeaderText = "Desde3"
        Me.Desde3.Name = "Desde3"
        Me.Desde3.ReadOnly = True
        Me.Desde3.Visible = False
        '
        'Hasta3
        '
        Me.Hasta3.DataPropertyName = "Hasta3"
        Me.Hasta3.HeaderText = "Hasta3"
        Me.Hasta3.Name = "Hasta3"
        Me.Hasta3.ReadOnly = True
        Me.Hasta3.Visible = False
        '
        'Desde4
        '
        Me.Desde4.DataPropertyName = "Desde4"
        Me.Desde4.HeaderText = "Desde4"
        Me.Desde4.Name = "Desde4"
        Me.Desde4.ReadOnly = True
        Me.Desde4.Visible = False
        '
        'Hasta4
        '
        Me.Hasta4.DataPropertyName = "Hasta4"
        Me.Hasta4.HeaderText = "Hasta4"
        Me.Hasta4.Name = "Hasta4"
        Me.Hasta4.ReadOnly = True
        Me.Hasta4.Visible = False
        '
        'FormBNotificaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 394)
        Me.Controls.Add(Me.PanelCambiaAprob)
        Me.Controls.Add(Me.ButtonCambioAprob)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBNotificaciones"
        Me.Text = "Notificacion de Aprobaciones"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCambiaAprob.ResumeLayout(False)
        Me.PanelCambiaAprob.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonCambioAprob As System.Windows.Forms.Button
    Friend WithEvents PanelCambiaAprob As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaUsuarioNuevo5 As System.Windows.Forms.Button
    Friend WithEvents TxtUsuarioNuevo5 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoDoc5 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyudaUsuarioActual5 As System.Windows.Forms.Button
    Friend WithEvents TxtUsuarioActual5 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ButtonSalirCambiaUnidad As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabarCambioUnidad As System.Windows.Forms.Button
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
