<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAAsignaEP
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
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.TxtUsuario = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ButtonAprobar = New System.Windows.Forms.Button
        Me.ComboObra = New System.Windows.Forms.ComboBox
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker
        Me.ComboEstadoEP = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtSolicita = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdEpAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroContrato = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Especialidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(998, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 144
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(830, 48)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 142
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'TxtUsuario
        '
        Me.TxtUsuario.Location = New System.Drawing.Point(77, 106)
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.ReadOnly = True
        Me.TxtUsuario.Size = New System.Drawing.Size(111, 20)
        Me.TxtUsuario.TabIndex = 156
        Me.TxtUsuario.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 155
        Me.Label7.Text = "Usuario"
        '
        'ButtonAprobar
        '
        Me.ButtonAprobar.Location = New System.Drawing.Point(935, 48)
        Me.ButtonAprobar.Name = "ButtonAprobar"
        Me.ButtonAprobar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonAprobar.TabIndex = 143
        Me.ButtonAprobar.Text = "Aprobar"
        Me.ButtonAprobar.UseVisualStyleBackColor = True
        '
        'ComboObra
        '
        Me.ComboObra.FormattingEnabled = True
        Me.ComboObra.Location = New System.Drawing.Point(77, 228)
        Me.ComboObra.Name = "ComboObra"
        Me.ComboObra.Size = New System.Drawing.Size(111, 21)
        Me.ComboObra.TabIndex = 139
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(77, 156)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(111, 20)
        Me.DTPHasta.TabIndex = 136
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(77, 132)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(111, 20)
        Me.DTPDesde.TabIndex = 135
        '
        'ComboEstadoEP
        '
        Me.ComboEstadoEP.FormattingEnabled = True
        Me.ComboEstadoEP.Location = New System.Drawing.Point(77, 203)
        Me.ComboEstadoEP.Name = "ComboEstadoEP"
        Me.ComboEstadoEP.Size = New System.Drawing.Size(111, 21)
        Me.ComboEstadoEP.TabIndex = 138
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(486, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(393, 23)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "Asignación de Estados de Pago Aprobacion"
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(77, 270)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 140
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 149
        Me.Label6.Text = "Desde"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 150
        Me.Label3.Text = "Hasta"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(20, 231)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 148
        Me.LabelObra.Text = "Obra"
        '
        'TxtSolicita
        '
        Me.TxtSolicita.Location = New System.Drawing.Point(77, 180)
        Me.TxtSolicita.Name = "TxtSolicita"
        Me.TxtSolicita.Size = New System.Drawing.Size(111, 20)
        Me.TxtSolicita.TabIndex = 137
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 208)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 147
        Me.Label4.Text = "Estado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 186)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "Solicita"
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdEpAdmin, Me.Obra, Me.Nombre, Me.NroContrato, Me.Especialidad, Me.FEmision, Me.Estado, Me.EstadoAprobado, Me.Usuario1, Me.Fecha1, Me.Usuario2, Me.Fecha2, Me.Usuario3, Me.Fecha3, Me.Usuario4, Me.Fecha4})
        Me.DGVBuscar.Location = New System.Drawing.Point(216, 77)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(831, 316)
        Me.DGVBuscar.TabIndex = 141
        '
        'IdEpAdmin
        '
        Me.IdEpAdmin.DataPropertyName = "IdEpAdmin"
        Me.IdEpAdmin.HeaderText = "IdEpAdmin"
        Me.IdEpAdmin.Name = "IdEpAdmin"
        Me.IdEpAdmin.ReadOnly = True
        Me.IdEpAdmin.Visible = False
        Me.IdEpAdmin.Width = 30
        '
        'Obra
        '
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.ReadOnly = True
        Me.Obra.Visible = False
        Me.Obra.Width = 50
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 150
        '
        'NroContrato
        '
        Me.NroContrato.DataPropertyName = "NroContrato"
        Me.NroContrato.HeaderText = "N°Cont."
        Me.NroContrato.Name = "NroContrato"
        Me.NroContrato.ReadOnly = True
        Me.NroContrato.Width = 65
        '
        'Especialidad
        '
        Me.Especialidad.DataPropertyName = "Especialidad"
        Me.Especialidad.HeaderText = "Especialidad"
        Me.Especialidad.Name = "Especialidad"
        Me.Especialidad.ReadOnly = True
        Me.Especialidad.Width = 150
        '
        'FEmision
        '
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "FEmision"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 65
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Width = 65
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "Estado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Width = 65
        '
        'Usuario1
        '
        Me.Usuario1.DataPropertyName = "Usuario1"
        Me.Usuario1.HeaderText = "Usuario1"
        Me.Usuario1.Name = "Usuario1"
        Me.Usuario1.ReadOnly = True
        '
        'Fecha1
        '
        Me.Fecha1.DataPropertyName = "Fecha1"
        Me.Fecha1.HeaderText = "Fecha1"
        Me.Fecha1.Name = "Fecha1"
        Me.Fecha1.ReadOnly = True
        Me.Fecha1.Width = 65
        '
        'Usuario2
        '
        Me.Usuario2.DataPropertyName = "Usuario2"
        Me.Usuario2.HeaderText = "Usuario2"
        Me.Usuario2.Name = "Usuario2"
        Me.Usuario2.ReadOnly = True
        '
        'Fecha2
        '
        Me.Fecha2.DataPropertyName = "Fecha2"
        Me.Fecha2.HeaderText = "Fecha2"
        Me.Fecha2.Name = "Fecha2"
        Me.Fecha2.ReadOnly = True
        Me.Fecha2.Width = 65
        '
        'Usuario3
        '
        Me.Usuario3.DataPropertyName = "Usuario3"
        Me.Usuario3.HeaderText = "Usuario3"
        Me.Usuario3.Name = "Usuario3"
        Me.Usuario3.ReadOnly = True
        '
        'Fecha3
        '
        Me.Fecha3.DataPropertyName = "Fecha3"
        Me.Fecha3.HeaderText = "Fecha3"
        Me.Fecha3.Name = "Fecha3"
        Me.Fecha3.ReadOnly = True
        Me.Fecha3.Width = 65
        '
        'Usuario4
        '
        Me.Usuario4.DataPropertyName = "Usuario4"
        Me.Usuario4.HeaderText = "Usuario4"
        Me.Usuario4.Name = "Usuario4"
        Me.Usuario4.ReadOnly = True
        '
        'Fecha4
        '
        Me.Fecha4.DataPropertyName = "Fecha4"
        Me.Fecha4.HeaderText = "Fecha4"
        Me.Fecha4.Name = "Fecha4"
        Me.Fecha4.ReadOnly = True
        Me.Fecha4.Width = 65
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-2, 395)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1098, 32)
        Me.PictureBox4.TabIndex = 154
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-2, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1073, 45)
        Me.PictureBox2.TabIndex = 151
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(7, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(203, 255)
        Me.PictureBox1.TabIndex = 145
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1073, 31)
        Me.PictureBox3.TabIndex = 153
        Me.PictureBox3.TabStop = False
        '
        'FormAAsignaEP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1052, 415)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.TxtUsuario)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ButtonAprobar)
        Me.Controls.Add(Me.ComboObra)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.ComboEstadoEP)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.TxtSolicita)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormAAsignaEP"
        Me.Text = "Asignación"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButtonAprobar As System.Windows.Forms.Button
    Friend WithEvents ComboObra As System.Windows.Forms.ComboBox
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboEstadoEP As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtSolicita As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents IdEpAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroContrato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Especialidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
