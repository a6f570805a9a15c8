<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBCompraSR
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
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker
        Me.ComboEstadoSR = New System.Windows.Forms.ComboBox
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtSolicita = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdSCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaVence = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoSR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroSRObra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Solicita = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ModoSR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelObra = New System.Windows.Forms.Label
        Me.ComboObra = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboEstadoAprobado = New System.Windows.Forms.ComboBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TxtNumero = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(78, 125)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(95, 20)
        Me.DTPHasta.TabIndex = 1
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(78, 101)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(95, 20)
        Me.DTPDesde.TabIndex = 0
        '
        'ComboEstadoSR
        '
        Me.ComboEstadoSR.FormattingEnabled = True
        Me.ComboEstadoSR.Location = New System.Drawing.Point(78, 195)
        Me.ComboEstadoSR.Name = "ComboEstadoSR"
        Me.ComboEstadoSR.Size = New System.Drawing.Size(95, 21)
        Me.ComboEstadoSR.TabIndex = 4
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(899, 47)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 10
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(629, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(306, 23)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Solicitudes de Recurso Busqueda"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(120, 49)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 12
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(31, 49)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 11
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(78, 309)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 22)
        Me.ButtonBuscar.TabIndex = 7
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Desde"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 81
        Me.Label3.Text = "Hasta"
        '
        'TxtSolicita
        '
        Me.TxtSolicita.Location = New System.Drawing.Point(78, 147)
        Me.TxtSolicita.Name = "TxtSolicita"
        Me.TxtSolicita.Size = New System.Drawing.Size(95, 20)
        Me.TxtSolicita.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Estado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Solicita"
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(770, 47)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 9
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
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
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdSCabeza, Me.Obra, Me.FEmision, Me.FechaVence, Me.EstadoSR, Me.NroSRObra, Me.Descripcion, Me.Solicita, Me.ModoSR, Me.EstadoAprobado})
        Me.DGVBuscar.Location = New System.Drawing.Point(227, 80)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(789, 273)
        Me.DGVBuscar.TabIndex = 8
        '
        'IdSCabeza
        '
        Me.IdSCabeza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdSCabeza.DataPropertyName = "IdSCabeza"
        Me.IdSCabeza.HeaderText = "IdSCabeza"
        Me.IdSCabeza.Name = "IdSCabeza"
        Me.IdSCabeza.ReadOnly = True
        Me.IdSCabeza.Visible = False
        '
        'Obra
        '
        Me.Obra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.ReadOnly = True
        Me.Obra.Width = 60
        '
        'FEmision
        '
        Me.FEmision.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "F.Emision"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 65
        '
        'FechaVence
        '
        Me.FechaVence.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FechaVence.DataPropertyName = "FechaVence"
        Me.FechaVence.HeaderText = "Vence"
        Me.FechaVence.Name = "FechaVence"
        Me.FechaVence.ReadOnly = True
        Me.FechaVence.Width = 65
        '
        'EstadoSR
        '
        Me.EstadoSR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EstadoSR.DataPropertyName = "EstadoSR"
        Me.EstadoSR.HeaderText = "Estado"
        Me.EstadoSR.Name = "EstadoSR"
        Me.EstadoSR.ReadOnly = True
        '
        'NroSRObra
        '
        Me.NroSRObra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NroSRObra.DataPropertyName = "NroSRObra"
        Me.NroSRObra.HeaderText = "Numero"
        Me.NroSRObra.Name = "NroSRObra"
        Me.NroSRObra.ReadOnly = True
        Me.NroSRObra.Width = 55
        '
        'Descripcion
        '
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        '
        'Solicita
        '
        Me.Solicita.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Solicita.DataPropertyName = "Solicita"
        Me.Solicita.HeaderText = "Solicita"
        Me.Solicita.Name = "Solicita"
        Me.Solicita.ReadOnly = True
        '
        'ModoSR
        '
        Me.ModoSR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ModoSR.DataPropertyName = "ModoSR"
        Me.ModoSR.HeaderText = "Modo"
        Me.ModoSR.Name = "ModoSR"
        Me.ModoSR.ReadOnly = True
        Me.ModoSR.Width = 40
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "Aprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(13, 174)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 79
        Me.LabelObra.Text = "Obra"
        '
        'ComboObra
        '
        Me.ComboObra.FormattingEnabled = True
        Me.ComboObra.Location = New System.Drawing.Point(78, 170)
        Me.ComboObra.Name = "ComboObra"
        Me.ComboObra.Size = New System.Drawing.Size(95, 21)
        Me.ComboObra.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 222)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 79
        Me.Label7.Text = "Aprobado"
        '
        'ComboEstadoAprobado
        '
        Me.ComboEstadoAprobado.FormattingEnabled = True
        Me.ComboEstadoAprobado.Location = New System.Drawing.Point(78, 219)
        Me.ComboEstadoAprobado.Name = "ComboEstadoAprobado"
        Me.ComboEstadoAprobado.Size = New System.Drawing.Size(95, 21)
        Me.ComboEstadoAprobado.TabIndex = 5
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 362)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1018, 32)
        Me.PictureBox4.TabIndex = 85
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1018, 43)
        Me.PictureBox2.TabIndex = 82
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(5, 80)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(216, 273)
        Me.PictureBox1.TabIndex = 77
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1018, 31)
        Me.PictureBox3.TabIndex = 84
        Me.PictureBox3.TabStop = False
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(78, 244)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(95, 20)
        Me.TxtDescripcion.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 247)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 13)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "Descripcion"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(962, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 13
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtNumero
        '
        Me.TxtNumero.Location = New System.Drawing.Point(78, 270)
        Me.TxtNumero.Name = "TxtNumero"
        Me.TxtNumero.Size = New System.Drawing.Size(95, 20)
        Me.TxtNumero.TabIndex = 88
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 274)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "Número"
        '
        'FormBCompraSR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 394)
        Me.Controls.Add(Me.TxtNumero)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.ComboObra)
        Me.Controls.Add(Me.ComboEstadoAprobado)
        Me.Controls.Add(Me.ComboEstadoSR)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtSolicita)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormBCompraSR"
        Me.Text = "Solicitudes de Recurso"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboEstadoSR As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtSolicita As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents ComboObra As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboEstadoAprobado As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents IdSCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoSR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroSRObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Solicita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModoSR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
