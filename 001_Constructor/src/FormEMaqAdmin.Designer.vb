<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEMaqAdmin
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
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelDetalle = New System.Windows.Forms.Panel
        Me.ButtonTrayectos = New System.Windows.Forms.Button
        Me.ButtonLiquidaciones = New System.Windows.Forms.Button
        Me.ButtonConsumos = New System.Windows.Forms.Button
        Me.ButtonIngreso = New System.Windows.Forms.Button
        Me.TxtMarca = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtModelo = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.TxtIdMaq = New System.Windows.Forms.TextBox
        Me.TxtPatente = New System.Windows.Forms.TextBox
        Me.ComboEstadoMaq = New System.Windows.Forms.ComboBox
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.Txtrut = New System.Windows.Forms.TextBox
        Me.TxtSigla = New System.Windows.Forms.TextBox
        Me.txtNombre = New System.Windows.Forms.TextBox
        Me.TxtrazonSocial = New System.Windows.Forms.TextBox
        Me.txtTodo = New System.Windows.Forms.TextBox
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.TxtNroMaq = New System.Windows.Forms.TextBox
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonDatos = New System.Windows.Forms.Button
        Me.PanelDetalle.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(737, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 448
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(362, 55)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 446
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(288, 55)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 445
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 11)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 444
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(101, 54)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 439
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(26, 54)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 438
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(579, 54)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 437
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(693, 54)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 436
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(372, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(340, 23)
        Me.Label1.TabIndex = 441
        Me.Label1.Text = "Ingreso de Maquinaria a Obra Edicion"
        '
        'PanelDetalle
        '
        Me.PanelDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDetalle.Controls.Add(Me.ButtonDatos)
        Me.PanelDetalle.Controls.Add(Me.ButtonTrayectos)
        Me.PanelDetalle.Controls.Add(Me.ButtonLiquidaciones)
        Me.PanelDetalle.Controls.Add(Me.ButtonConsumos)
        Me.PanelDetalle.Controls.Add(Me.ButtonIngreso)
        Me.PanelDetalle.Location = New System.Drawing.Point(6, 189)
        Me.PanelDetalle.Name = "PanelDetalle"
        Me.PanelDetalle.Size = New System.Drawing.Size(766, 74)
        Me.PanelDetalle.TabIndex = 452
        '
        'ButtonTrayectos
        '
        Me.ButtonTrayectos.Location = New System.Drawing.Point(595, 14)
        Me.ButtonTrayectos.Name = "ButtonTrayectos"
        Me.ButtonTrayectos.Size = New System.Drawing.Size(109, 29)
        Me.ButtonTrayectos.TabIndex = 227
        Me.ButtonTrayectos.Text = "Trayectos"
        Me.ButtonTrayectos.UseVisualStyleBackColor = True
        '
        'ButtonLiquidaciones
        '
        Me.ButtonLiquidaciones.Location = New System.Drawing.Point(466, 14)
        Me.ButtonLiquidaciones.Name = "ButtonLiquidaciones"
        Me.ButtonLiquidaciones.Size = New System.Drawing.Size(109, 29)
        Me.ButtonLiquidaciones.TabIndex = 226
        Me.ButtonLiquidaciones.Text = "Liquidaciones"
        Me.ButtonLiquidaciones.UseVisualStyleBackColor = True
        '
        'ButtonConsumos
        '
        Me.ButtonConsumos.Location = New System.Drawing.Point(326, 14)
        Me.ButtonConsumos.Name = "ButtonConsumos"
        Me.ButtonConsumos.Size = New System.Drawing.Size(109, 29)
        Me.ButtonConsumos.TabIndex = 225
        Me.ButtonConsumos.Text = "Consumos"
        Me.ButtonConsumos.UseVisualStyleBackColor = True
        '
        'ButtonIngreso
        '
        Me.ButtonIngreso.Location = New System.Drawing.Point(194, 14)
        Me.ButtonIngreso.Name = "ButtonIngreso"
        Me.ButtonIngreso.Size = New System.Drawing.Size(109, 29)
        Me.ButtonIngreso.TabIndex = 224
        Me.ButtonIngreso.Text = "Ingreso"
        Me.ButtonIngreso.UseVisualStyleBackColor = True
        '
        'TxtMarca
        '
        Me.TxtMarca.Location = New System.Drawing.Point(496, 23)
        Me.TxtMarca.Name = "TxtMarca"
        Me.TxtMarca.ReadOnly = True
        Me.TxtMarca.Size = New System.Drawing.Size(93, 20)
        Me.TxtMarca.TabIndex = 175
        Me.TxtMarca.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Máquina"
        '
        'TxtModelo
        '
        Me.TxtModelo.Location = New System.Drawing.Point(496, 13)
        Me.TxtModelo.Name = "TxtModelo"
        Me.TxtModelo.ReadOnly = True
        Me.TxtModelo.Size = New System.Drawing.Size(93, 20)
        Me.TxtModelo.TabIndex = 179
        Me.TxtModelo.Visible = False
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(592, 12)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 49
        Me.LabelObra.Text = "Obra"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(658, 8)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(91, 20)
        Me.TxtObra.TabIndex = 50
        '
        'TxtIdMaq
        '
        Me.TxtIdMaq.Location = New System.Drawing.Point(496, 3)
        Me.TxtIdMaq.Name = "TxtIdMaq"
        Me.TxtIdMaq.ReadOnly = True
        Me.TxtIdMaq.Size = New System.Drawing.Size(83, 20)
        Me.TxtIdMaq.TabIndex = 125
        Me.TxtIdMaq.Visible = False
        '
        'TxtPatente
        '
        Me.TxtPatente.Location = New System.Drawing.Point(479, 2)
        Me.TxtPatente.Name = "TxtPatente"
        Me.TxtPatente.ReadOnly = True
        Me.TxtPatente.Size = New System.Drawing.Size(100, 20)
        Me.TxtPatente.TabIndex = 181
        Me.TxtPatente.Visible = False
        '
        'ComboEstadoMaq
        '
        Me.ComboEstadoMaq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEstadoMaq.Enabled = False
        Me.ComboEstadoMaq.FormattingEnabled = True
        Me.ComboEstadoMaq.Location = New System.Drawing.Point(467, 9)
        Me.ComboEstadoMaq.Name = "ComboEstadoMaq"
        Me.ComboEstadoMaq.Size = New System.Drawing.Size(108, 21)
        Me.ComboEstadoMaq.TabIndex = 149
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(179, 10)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 139
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(427, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 13)
        Me.Label10.TabIndex = 141
        Me.Label10.Text = "Prov.Rut"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(97, 9)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer.TabIndex = 142
        Me.TxtIdPer.Visible = False
        '
        'Txtrut
        '
        Me.Txtrut.Location = New System.Drawing.Point(93, 9)
        Me.Txtrut.MaxLength = 15
        Me.Txtrut.Name = "Txtrut"
        Me.Txtrut.Size = New System.Drawing.Size(80, 20)
        Me.Txtrut.TabIndex = 138
        '
        'TxtSigla
        '
        Me.TxtSigla.Location = New System.Drawing.Point(496, 19)
        Me.TxtSigla.Name = "TxtSigla"
        Me.TxtSigla.ReadOnly = True
        Me.TxtSigla.Size = New System.Drawing.Size(93, 20)
        Me.TxtSigla.TabIndex = 184
        Me.TxtSigla.Visible = False
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(496, 13)
        Me.txtNombre.MaxLength = 15
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.Size = New System.Drawing.Size(93, 20)
        Me.txtNombre.TabIndex = 176
        Me.txtNombre.Visible = False
        '
        'TxtrazonSocial
        '
        Me.TxtrazonSocial.Location = New System.Drawing.Point(199, 9)
        Me.TxtrazonSocial.MaxLength = 15
        Me.TxtrazonSocial.Name = "TxtrazonSocial"
        Me.TxtrazonSocial.ReadOnly = True
        Me.TxtrazonSocial.Size = New System.Drawing.Size(219, 20)
        Me.TxtrazonSocial.TabIndex = 188
        '
        'txtTodo
        '
        Me.txtTodo.Location = New System.Drawing.Point(93, 38)
        Me.txtTodo.MaxLength = 15
        Me.txtTodo.Name = "txtTodo"
        Me.txtTodo.ReadOnly = True
        Me.txtTodo.Size = New System.Drawing.Size(656, 20)
        Me.txtTodo.TabIndex = 189
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ComboEstadoMaq)
        Me.PanelCabeza.Controls.Add(Me.TxtNroMaq)
        Me.PanelCabeza.Controls.Add(Me.TxtUnidad)
        Me.PanelCabeza.Controls.Add(Me.txtTodo)
        Me.PanelCabeza.Controls.Add(Me.TxtrazonSocial)
        Me.PanelCabeza.Controls.Add(Me.txtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtSigla)
        Me.PanelCabeza.Controls.Add(Me.Txtrut)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.TxtPatente)
        Me.PanelCabeza.Controls.Add(Me.TxtIdMaq)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.TxtModelo)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtMarca)
        Me.PanelCabeza.Location = New System.Drawing.Point(6, 81)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(766, 78)
        Me.PanelCabeza.TabIndex = 450
        '
        'TxtNroMaq
        '
        Me.TxtNroMaq.Location = New System.Drawing.Point(496, 2)
        Me.TxtNroMaq.MaxLength = 15
        Me.TxtNroMaq.Name = "TxtNroMaq"
        Me.TxtNroMaq.ReadOnly = True
        Me.TxtNroMaq.Size = New System.Drawing.Size(93, 20)
        Me.TxtNroMaq.TabIndex = 191
        Me.TxtNroMaq.Visible = False
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(496, 2)
        Me.TxtUnidad.MaxLength = 15
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(93, 20)
        Me.TxtUnidad.TabIndex = 190
        Me.TxtUnidad.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-12, 379)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(801, 45)
        Me.PictureBox1.TabIndex = 453
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-24, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1081, 29)
        Me.PictureBox3.TabIndex = 443
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-3, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1081, 76)
        Me.PictureBox2.TabIndex = 442
        Me.PictureBox2.TabStop = False
        '
        'ButtonDatos
        '
        Me.ButtonDatos.Location = New System.Drawing.Point(64, 14)
        Me.ButtonDatos.Name = "ButtonDatos"
        Me.ButtonDatos.Size = New System.Drawing.Size(109, 29)
        Me.ButtonDatos.TabIndex = 228
        Me.ButtonDatos.Text = "Contrato"
        Me.ButtonDatos.UseVisualStyleBackColor = True
        '
        'FormEMaqAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 422)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PanelDetalle)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormEMaqAdmin"
        Me.Text = "Maquinaria"
        Me.PanelDetalle.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelDetalle As System.Windows.Forms.Panel
    Friend WithEvents ButtonTrayectos As System.Windows.Forms.Button
    Friend WithEvents ButtonLiquidaciones As System.Windows.Forms.Button
    Friend WithEvents ButtonConsumos As System.Windows.Forms.Button
    Friend WithEvents ButtonIngreso As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtMarca As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtModelo As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdMaq As System.Windows.Forms.TextBox
    Friend WithEvents TxtPatente As System.Windows.Forms.TextBox
    Friend WithEvents ComboEstadoMaq As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyudaPersona As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents Txtrut As System.Windows.Forms.TextBox
    Friend WithEvents TxtSigla As System.Windows.Forms.TextBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtrazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents txtTodo As System.Windows.Forms.TextBox
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroMaq As System.Windows.Forms.TextBox
    Friend WithEvents ButtonDatos As System.Windows.Forms.Button
End Class
