<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPerfiles
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEPerfiles))
        Me.PanelOpciones = New System.Windows.Forms.Panel()
        Me.ListMenu = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonOpcPerfil = New System.Windows.Forms.Button()
        Me.ButtonPermitirTodo = New System.Windows.Forms.Button()
        Me.ButtonDenegarTodo = New System.Windows.Forms.Button()
        Me.ButtonOpcEstado = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.ComboActivo = New System.Windows.Forms.ComboBox()
        Me.TxtNombrePerfil = New System.Windows.Forms.TextBox()
        Me.TxtPerfil = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DGVOpciones = New System.Windows.Forms.DataGridView()
        Me.CodigoOpcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ver = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Crear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Editar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eliminar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PanelOpciones.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVOpciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelOpciones
        '
        Me.PanelOpciones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelOpciones.Controls.Add(Me.ListMenu)
        Me.PanelOpciones.Controls.Add(Me.Label5)
        Me.PanelOpciones.Controls.Add(Me.ButtonOpcPerfil)
        Me.PanelOpciones.Controls.Add(Me.ButtonPermitirTodo)
        Me.PanelOpciones.Controls.Add(Me.ButtonDenegarTodo)
        Me.PanelOpciones.Controls.Add(Me.ButtonOpcEstado)
        Me.PanelOpciones.Location = New System.Drawing.Point(9, 155)
        Me.PanelOpciones.Name = "PanelOpciones"
        Me.PanelOpciones.Size = New System.Drawing.Size(140, 367)
        Me.PanelOpciones.TabIndex = 82
        '
        'ListMenu
        '
        Me.ListMenu.FormattingEnabled = True
        Me.ListMenu.Location = New System.Drawing.Point(5, 133)
        Me.ListMenu.Name = "ListMenu"
        Me.ListMenu.Size = New System.Drawing.Size(117, 147)
        Me.ListMenu.TabIndex = 84
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Filro Por Módulo"
        '
        'ButtonOpcPerfil
        '
        Me.ButtonOpcPerfil.Location = New System.Drawing.Point(5, 327)
        Me.ButtonOpcPerfil.Name = "ButtonOpcPerfil"
        Me.ButtonOpcPerfil.Size = New System.Drawing.Size(117, 22)
        Me.ButtonOpcPerfil.TabIndex = 50
        Me.ButtonOpcPerfil.Text = "Llenar"
        Me.ButtonOpcPerfil.UseVisualStyleBackColor = True
        Me.ButtonOpcPerfil.Visible = False
        '
        'ButtonPermitirTodo
        '
        Me.ButtonPermitirTodo.Location = New System.Drawing.Point(6, 38)
        Me.ButtonPermitirTodo.Name = "ButtonPermitirTodo"
        Me.ButtonPermitirTodo.Size = New System.Drawing.Size(117, 20)
        Me.ButtonPermitirTodo.TabIndex = 7
        Me.ButtonPermitirTodo.Text = "Permitir Todo"
        Me.ButtonPermitirTodo.UseVisualStyleBackColor = True
        '
        'ButtonDenegarTodo
        '
        Me.ButtonDenegarTodo.Location = New System.Drawing.Point(5, 64)
        Me.ButtonDenegarTodo.Name = "ButtonDenegarTodo"
        Me.ButtonDenegarTodo.Size = New System.Drawing.Size(117, 20)
        Me.ButtonDenegarTodo.TabIndex = 8
        Me.ButtonDenegarTodo.Text = "DenegarTodo"
        Me.ButtonDenegarTodo.UseVisualStyleBackColor = True
        '
        'ButtonOpcEstado
        '
        Me.ButtonOpcEstado.Location = New System.Drawing.Point(6, 12)
        Me.ButtonOpcEstado.Name = "ButtonOpcEstado"
        Me.ButtonOpcEstado.Size = New System.Drawing.Size(117, 20)
        Me.ButtonOpcEstado.TabIndex = 5
        Me.ButtonOpcEstado.Text = "Cambiar Estado"
        Me.ButtonOpcEstado.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ComboActivo)
        Me.PanelCabeza.Controls.Add(Me.TxtNombrePerfil)
        Me.PanelCabeza.Controls.Add(Me.TxtPerfil)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Location = New System.Drawing.Point(9, 81)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(684, 55)
        Me.PanelCabeza.TabIndex = 81
        '
        'ComboActivo
        '
        Me.ComboActivo.FormattingEnabled = True
        Me.ComboActivo.Location = New System.Drawing.Point(585, 15)
        Me.ComboActivo.Name = "ComboActivo"
        Me.ComboActivo.Size = New System.Drawing.Size(62, 21)
        Me.ComboActivo.TabIndex = 2
        '
        'TxtNombrePerfil
        '
        Me.TxtNombrePerfil.Location = New System.Drawing.Point(247, 16)
        Me.TxtNombrePerfil.Name = "TxtNombrePerfil"
        Me.TxtNombrePerfil.Size = New System.Drawing.Size(265, 20)
        Me.TxtNombrePerfil.TabIndex = 1
        '
        'TxtPerfil
        '
        Me.TxtPerfil.Location = New System.Drawing.Point(65, 16)
        Me.TxtPerfil.Name = "TxtPerfil"
        Me.TxtPerfil.Size = New System.Drawing.Size(85, 20)
        Me.TxtPerfil.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(178, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Descripción"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(542, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Activo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Perfil"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(600, 49)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(92, 27)
        Me.ButtonGrabar.TabIndex = 3
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 10)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 80
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(97, 53)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 11
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(167, 53)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 12
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(26, 53)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 9
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(520, 53)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 10
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(174, 139)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 13)
        Me.Label13.TabIndex = 75
        Me.Label13.Text = "Opciones del Menu - Acceso"
        '
        'DGVOpciones
        '
        Me.DGVOpciones.AllowUserToAddRows = False
        Me.DGVOpciones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVOpciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVOpciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoOpcion, Me.Menu, Me.Nombre, Me.Ver, Me.Crear, Me.Editar, Me.Eliminar})
        Me.DGVOpciones.Location = New System.Drawing.Point(155, 155)
        Me.DGVOpciones.Name = "DGVOpciones"
        Me.DGVOpciones.ReadOnly = True
        Me.DGVOpciones.Size = New System.Drawing.Size(539, 367)
        Me.DGVOpciones.TabIndex = 4
        '
        'CodigoOpcion
        '
        Me.CodigoOpcion.DataPropertyName = "CodigoOpcion"
        Me.CodigoOpcion.HeaderText = "CodigoOpcion"
        Me.CodigoOpcion.Name = "CodigoOpcion"
        Me.CodigoOpcion.ReadOnly = True
        Me.CodigoOpcion.Visible = False
        '
        'Menu
        '
        Me.Menu.DataPropertyName = "Menu"
        Me.Menu.HeaderText = "Menu"
        Me.Menu.Name = "Menu"
        Me.Menu.ReadOnly = True
        Me.Menu.Visible = False
        Me.Menu.Width = 120
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Ver
        '
        Me.Ver.DataPropertyName = "Ver"
        Me.Ver.HeaderText = "Ver"
        Me.Ver.Name = "Ver"
        Me.Ver.ReadOnly = True
        Me.Ver.Width = 90
        '
        'Crear
        '
        Me.Crear.DataPropertyName = "Crear"
        Me.Crear.HeaderText = "Crear"
        Me.Crear.Name = "Crear"
        Me.Crear.ReadOnly = True
        Me.Crear.Width = 90
        '
        'Editar
        '
        Me.Editar.DataPropertyName = "Editar"
        Me.Editar.HeaderText = "Editar"
        Me.Editar.Name = "Editar"
        Me.Editar.ReadOnly = True
        Me.Editar.Width = 90
        '
        'Eliminar
        '
        Me.Eliminar.DataPropertyName = "Eliminar"
        Me.Eliminar.HeaderText = "Eliminar"
        Me.Eliminar.Name = "Eliminar"
        Me.Eliminar.ReadOnly = True
        Me.Eliminar.Width = 90
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(495, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 23)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Perfiles Edicion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(738, 29)
        Me.PictureBox3.TabIndex = 74
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-2, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(738, 76)
        Me.PictureBox2.TabIndex = 73
        Me.PictureBox2.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-2, 528)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(706, 28)
        Me.PictureBox4.TabIndex = 83
        Me.PictureBox4.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(672, 10)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormEPerfiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(711, 556)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PanelOpciones)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DGVOpciones)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEPerfiles"
        Me.Text = "Perfiles"
        Me.PanelOpciones.ResumeLayout(False)
        Me.PanelOpciones.PerformLayout()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVOpciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelOpciones As System.Windows.Forms.Panel
    Friend WithEvents ButtonOpcEstado As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtNombrePerfil As System.Windows.Forms.TextBox
    Friend WithEvents TxtPerfil As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DGVOpciones As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboActivo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonOpcPerfil As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonPermitirTodo As System.Windows.Forms.Button
    Friend WithEvents ButtonDenegarTodo As System.Windows.Forms.Button
    Friend WithEvents CodigoOpcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ver As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Crear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Editar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eliminar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ListMenu As System.Windows.Forms.ListBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
End Class
