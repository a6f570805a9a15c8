<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVISeguimientoBAct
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboEstado = New System.Windows.Forms.ComboBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaAgendada = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdSegDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdSeg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Contacto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Actividad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Compromiso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.DTPAgendadoHasta = New System.Windows.Forms.DateTimePicker
        Me.DTPAgendadoDesde = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboResponsable = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtContacto = New System.Windows.Forms.TextBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ComboProyecto = New System.Windows.Forms.ComboBox
        Me.LblProy = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 555
        Me.Label3.Text = "Estado"
        '
        'ComboEstado
        '
        Me.ComboEstado.FormattingEnabled = True
        Me.ComboEstado.Location = New System.Drawing.Point(97, 92)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(106, 21)
        Me.ComboEstado.TabIndex = 554
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(260, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 547
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(97, 344)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 542
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(2, 52)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(214, 332)
        Me.PictureBox1.TabIndex = 548
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(116, 13)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 545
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
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DGVBuscar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fecha, Me.FechaAgendada, Me.Usuario, Me.Nombre, Me.IdSegDet, Me.Hora, Me.IdSeg, Me.Contacto, Me.Actividad, Me.Compromiso, Me.Estado, Me.Usuario1, Me.Cliente, Me.Empresa})
        Me.DGVBuscar.Location = New System.Drawing.Point(220, 52)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(967, 435)
        Me.DGVBuscar.TabIndex = 543
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.MinimumWidth = 85
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        '
        'FechaAgendada
        '
        Me.FechaAgendada.DataPropertyName = "FAgendada"
        Me.FechaAgendada.HeaderText = "FechaAgendada"
        Me.FechaAgendada.MinimumWidth = 85
        Me.FechaAgendada.Name = "FechaAgendada"
        Me.FechaAgendada.ReadOnly = True
        '
        'Usuario
        '
        Me.Usuario.DataPropertyName = "Responsable"
        Me.Usuario.HeaderText = "Responsable"
        Me.Usuario.MinimumWidth = 100
        Me.Usuario.Name = "Usuario"
        Me.Usuario.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Cliente"
        Me.Nombre.MinimumWidth = 100
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 150
        '
        'IdSegDet
        '
        Me.IdSegDet.DataPropertyName = "IdSegDet"
        Me.IdSegDet.HeaderText = "IdSegDet"
        Me.IdSegDet.Name = "IdSegDet"
        Me.IdSegDet.ReadOnly = True
        Me.IdSegDet.Visible = False
        Me.IdSegDet.Width = 5
        '
        'Hora
        '
        Me.Hora.DataPropertyName = "Hora"
        Me.Hora.HeaderText = "Hora"
        Me.Hora.MinimumWidth = 65
        Me.Hora.Name = "Hora"
        Me.Hora.ReadOnly = True
        Me.Hora.Visible = False
        '
        'IdSeg
        '
        Me.IdSeg.DataPropertyName = "IdSeg"
        Me.IdSeg.HeaderText = "IdSeg"
        Me.IdSeg.MinimumWidth = 65
        Me.IdSeg.Name = "IdSeg"
        Me.IdSeg.ReadOnly = True
        Me.IdSeg.Visible = False
        '
        'Contacto
        '
        Me.Contacto.DataPropertyName = "Contacto"
        Me.Contacto.HeaderText = "Contacto"
        Me.Contacto.MinimumWidth = 100
        Me.Contacto.Name = "Contacto"
        Me.Contacto.ReadOnly = True
        '
        'Actividad
        '
        Me.Actividad.DataPropertyName = "Actividad"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Actividad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Actividad.FillWeight = 200.0!
        Me.Actividad.HeaderText = "Actividad"
        Me.Actividad.MinimumWidth = 200
        Me.Actividad.Name = "Actividad"
        Me.Actividad.ReadOnly = True
        Me.Actividad.Width = 200
        '
        'Compromiso
        '
        Me.Compromiso.DataPropertyName = "Compromiso"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Compromiso.DefaultCellStyle = DataGridViewCellStyle2
        Me.Compromiso.FillWeight = 200.0!
        Me.Compromiso.HeaderText = "Compromiso"
        Me.Compromiso.MinimumWidth = 200
        Me.Compromiso.Name = "Compromiso"
        Me.Compromiso.ReadOnly = True
        Me.Compromiso.Width = 200
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "EstadoLin"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.MinimumWidth = 75
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        '
        'Usuario1
        '
        Me.Usuario1.DataPropertyName = "Usuario"
        Me.Usuario1.HeaderText = "Usuario"
        Me.Usuario1.MinimumWidth = 75
        Me.Usuario1.Name = "Usuario1"
        Me.Usuario1.ReadOnly = True
        Me.Usuario1.Visible = False
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.MinimumWidth = 75
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.MinimumWidth = 75
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        Me.Empresa.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1199, 50)
        Me.PictureBox3.TabIndex = 552
        Me.PictureBox3.TabStop = False
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(94, 297)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(105, 20)
        Me.DTPHasta.TabIndex = 557
        Me.DTPHasta.Value = New Date(2014, 1, 1, 0, 0, 0, 0)
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(94, 273)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(105, 20)
        Me.DTPDesde.TabIndex = 556
        Me.DTPDesde.Value = New Date(2013, 1, 1, 0, 0, 0, 0)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 300)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 559
        Me.Label4.Text = "Hasta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 275)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 558
        Me.Label6.Text = "Desde"
        '
        'DTPAgendadoHasta
        '
        Me.DTPAgendadoHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPAgendadoHasta.Location = New System.Drawing.Point(98, 224)
        Me.DTPAgendadoHasta.Name = "DTPAgendadoHasta"
        Me.DTPAgendadoHasta.Size = New System.Drawing.Size(105, 20)
        Me.DTPAgendadoHasta.TabIndex = 561
        Me.DTPAgendadoHasta.Value = New Date(2014, 1, 1, 0, 0, 0, 0)
        '
        'DTPAgendadoDesde
        '
        Me.DTPAgendadoDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPAgendadoDesde.Location = New System.Drawing.Point(98, 200)
        Me.DTPAgendadoDesde.Name = "DTPAgendadoDesde"
        Me.DTPAgendadoDesde.Size = New System.Drawing.Size(105, 20)
        Me.DTPAgendadoDesde.TabIndex = 560
        Me.DTPAgendadoDesde.Value = New Date(2013, 1, 1, 0, 0, 0, 0)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 563
        Me.Label5.Text = "Hasta"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 202)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 562
        Me.Label7.Text = "Desde"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(28, 249)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 564
        Me.Label8.Text = "Fecha"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(28, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 13)
        Me.Label9.TabIndex = 565
        Me.Label9.Text = "Fecha Agendada"
        '
        'ComboResponsable
        '
        Me.ComboResponsable.FormattingEnabled = True
        Me.ComboResponsable.Location = New System.Drawing.Point(97, 121)
        Me.ComboResponsable.Name = "ComboResponsable"
        Me.ComboResponsable.Size = New System.Drawing.Size(106, 21)
        Me.ComboResponsable.TabIndex = 568
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 567
        Me.Label10.Text = "Responsable"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 152)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.TabIndex = 569
        Me.Label11.Text = "Nombre Contacto"
        '
        'TxtContacto
        '
        Me.TxtContacto.Location = New System.Drawing.Point(97, 149)
        Me.TxtContacto.Name = "TxtContacto"
        Me.TxtContacto.Size = New System.Drawing.Size(105, 20)
        Me.TxtContacto.TabIndex = 572
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(16, 12)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 573
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Visible = False
        '
        'ComboProyecto
        '
        Me.ComboProyecto.FormattingEnabled = True
        Me.ComboProyecto.Location = New System.Drawing.Point(97, 65)
        Me.ComboProyecto.Name = "ComboProyecto"
        Me.ComboProyecto.Size = New System.Drawing.Size(106, 21)
        Me.ComboProyecto.TabIndex = 579
        '
        'LblProy
        '
        Me.LblProy.AutoSize = True
        Me.LblProy.Location = New System.Drawing.Point(9, 71)
        Me.LblProy.Name = "LblProy"
        Me.LblProy.Size = New System.Drawing.Size(49, 13)
        Me.LblProy.TabIndex = 580
        Me.LblProy.Text = "Proyecto"
        '
        'FormVISeguimientoBAct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1199, 499)
        Me.Controls.Add(Me.ComboProyecto)
        Me.Controls.Add(Me.LblProy)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.TxtContacto)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ComboResponsable)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.DTPAgendadoHasta)
        Me.Controls.Add(Me.DTPAgendadoDesde)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormVISeguimientoBAct"
        Me.Text = "Agenda"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DTPAgendadoHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPAgendadoDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboResponsable As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtContacto As System.Windows.Forms.TextBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ComboProyecto As System.Windows.Forms.ComboBox
    Friend WithEvents LblProy As System.Windows.Forms.Label
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaAgendada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdSegDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdSeg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Contacto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Actividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Compromiso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
