<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVISeguimientoDocumentalB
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVISeguimientoDocumentalB))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ComboProyecto = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.TxtNroAdmin = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbEstadoTareas = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CmbTipoDoc = New System.Windows.Forms.ComboBox()
        Me.CmbTareas = New System.Windows.Forms.ComboBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.LblIdAdmin = New System.Windows.Forms.Label()
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RazonSocial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idAdminDocum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreGlosa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idParametro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaEntrada = New Infragistics.Win.UltraDataGridView.UltraDateTimeEditorColumn(Me.components)
        Me.FechaSalida = New Infragistics.Win.UltraDataGridView.UltraDateTimeEditorColumn(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboProyecto
        '
        Me.ComboProyecto.Enabled = False
        Me.ComboProyecto.FormattingEnabled = True
        Me.ComboProyecto.Location = New System.Drawing.Point(126, 143)
        Me.ComboProyecto.Name = "ComboProyecto"
        Me.ComboProyecto.Size = New System.Drawing.Size(121, 21)
        Me.ComboProyecto.TabIndex = 156
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(10, 146)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 155
        Me.Label11.Text = "Proyecto"
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(126, 243)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 135
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtNroAdmin
        '
        Me.TxtNroAdmin.Location = New System.Drawing.Point(126, 170)
        Me.TxtNroAdmin.Name = "TxtNroAdmin"
        Me.TxtNroAdmin.Size = New System.Drawing.Size(121, 20)
        Me.TxtNroAdmin.TabIndex = 134
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 173)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "NºAdmin"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 137
        Me.Label2.Text = "Tarea"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(5, 56)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(274, 229)
        Me.PictureBox1.TabIndex = 136
        Me.PictureBox1.TabStop = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(930, 12)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 126
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        Me.ButtonSeleccionar.Visible = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(107, 12)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 129
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(18, 12)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 128
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(196, 12)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 127
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1099, 50)
        Me.PictureBox3.TabIndex = 132
        Me.PictureBox3.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(300, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 159
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 725
        Me.Label1.Text = "Estado Tarea"
        '
        'CmbEstadoTareas
        '
        Me.CmbEstadoTareas.FormattingEnabled = True
        Me.CmbEstadoTareas.Location = New System.Drawing.Point(126, 116)
        Me.CmbEstadoTareas.Name = "CmbEstadoTareas"
        Me.CmbEstadoTareas.Size = New System.Drawing.Size(86, 21)
        Me.CmbEstadoTareas.TabIndex = 724
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 722
        Me.Label8.Text = "Tipo Uso Documental"
        '
        'CmbTipoDoc
        '
        Me.CmbTipoDoc.FormattingEnabled = True
        Me.CmbTipoDoc.Location = New System.Drawing.Point(126, 63)
        Me.CmbTipoDoc.Name = "CmbTipoDoc"
        Me.CmbTipoDoc.Size = New System.Drawing.Size(141, 21)
        Me.CmbTipoDoc.TabIndex = 723
        '
        'CmbTareas
        '
        Me.CmbTareas.FormattingEnabled = True
        Me.CmbTareas.Location = New System.Drawing.Point(126, 90)
        Me.CmbTareas.Name = "CmbTareas"
        Me.CmbTareas.Size = New System.Drawing.Size(141, 21)
        Me.CmbTareas.TabIndex = 726
        '
        'TxtNombre
        '
        Me.TxtNombre.Enabled = False
        Me.TxtNombre.Location = New System.Drawing.Point(10, 321)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(168, 20)
        Me.TxtNombre.TabIndex = 729
        Me.TxtNombre.Visible = False
        '
        'LblIdAdmin
        '
        Me.LblIdAdmin.AutoSize = True
        Me.LblIdAdmin.Location = New System.Drawing.Point(7, 299)
        Me.LblIdAdmin.Name = "LblIdAdmin"
        Me.LblIdAdmin.Size = New System.Drawing.Size(51, 13)
        Me.LblIdAdmin.TabIndex = 728
        Me.LblIdAdmin.Text = "Id. Admin"
        Me.LblIdAdmin.Visible = False
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Enabled = False
        Me.TxtIdAdmin.Location = New System.Drawing.Point(70, 295)
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.Size = New System.Drawing.Size(50, 20)
        Me.TxtIdAdmin.TabIndex = 727
        Me.TxtIdAdmin.Visible = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToResizeRows = False
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.BackgroundColor = System.Drawing.Color.White
        Me.DGVBuscar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAdmin, Me.NroAdmin, Me.RazonSocial, Me.CodProy, Me.NombreCliente, Me.idAdminDocum, Me.NombreGlosa, Me.idParametro, Me.NombreDocumento, Me.Orden, Me.Notas, Me.FechaEntrada, Me.FechaSalida})
        Me.DGVBuscar.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGVBuscar.Location = New System.Drawing.Point(285, 56)
        Me.DGVBuscar.MultiSelect = False
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVBuscar.Size = New System.Drawing.Size(802, 381)
        Me.DGVBuscar.TabIndex = 730
        '
        'IdAdmin
        '
        Me.IdAdmin.DataPropertyName = "IdAdmin"
        Me.IdAdmin.HeaderText = "Id.Admin."
        Me.IdAdmin.Name = "IdAdmin"
        Me.IdAdmin.ReadOnly = True
        Me.IdAdmin.Visible = False
        Me.IdAdmin.Width = 68
        '
        'NroAdmin
        '
        Me.NroAdmin.DataPropertyName = "NroAdmin"
        Me.NroAdmin.HeaderText = "Nro. Admin"
        Me.NroAdmin.Name = "NroAdmin"
        Me.NroAdmin.ReadOnly = True
        Me.NroAdmin.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NroAdmin.Width = 65
        '
        'RazonSocial
        '
        Me.RazonSocial.DataPropertyName = "RazonSocial"
        Me.RazonSocial.HeaderText = "Razon Social"
        Me.RazonSocial.Name = "RazonSocial"
        Me.RazonSocial.ReadOnly = True
        Me.RazonSocial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RazonSocial.Visible = False
        Me.RazonSocial.Width = 150
        '
        'CodProy
        '
        Me.CodProy.DataPropertyName = "CodProy"
        Me.CodProy.HeaderText = "Cod.Proy."
        Me.CodProy.Name = "CodProy"
        Me.CodProy.ReadOnly = True
        Me.CodProy.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CodProy.Width = 59
        '
        'NombreCliente
        '
        Me.NombreCliente.DataPropertyName = "NombreCliente"
        Me.NombreCliente.HeaderText = "Nombre Cliente"
        Me.NombreCliente.Name = "NombreCliente"
        Me.NombreCliente.ReadOnly = True
        Me.NombreCliente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NombreCliente.Width = 150
        '
        'idAdminDocum
        '
        Me.idAdminDocum.DataPropertyName = "idAdminDocum"
        Me.idAdminDocum.HeaderText = "IdAdminDocum"
        Me.idAdminDocum.Name = "idAdminDocum"
        Me.idAdminDocum.ReadOnly = True
        Me.idAdminDocum.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.idAdminDocum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.idAdminDocum.Visible = False
        Me.idAdminDocum.Width = 50
        '
        'NombreGlosa
        '
        Me.NombreGlosa.DataPropertyName = "NombreGlosa"
        Me.NombreGlosa.HeaderText = "Uso Docum."
        Me.NombreGlosa.Name = "NombreGlosa"
        Me.NombreGlosa.ReadOnly = True
        Me.NombreGlosa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'idParametro
        '
        Me.idParametro.DataPropertyName = "idParametro"
        Me.idParametro.HeaderText = "Id."
        Me.idParametro.Name = "idParametro"
        Me.idParametro.ReadOnly = True
        Me.idParametro.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.idParametro.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.idParametro.Width = 44
        '
        'NombreDocumento
        '
        Me.NombreDocumento.DataPropertyName = "NombreDocumento"
        Me.NombreDocumento.HeaderText = "Tarea"
        Me.NombreDocumento.Name = "NombreDocumento"
        Me.NombreDocumento.ReadOnly = True
        Me.NombreDocumento.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NombreDocumento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NombreDocumento.Width = 130
        '
        'Orden
        '
        Me.Orden.DataPropertyName = "Orden"
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.ReadOnly = True
        Me.Orden.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Orden.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Orden.Width = 45
        '
        'Notas
        '
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'FechaEntrada
        '
        Me.FechaEntrada.DataPropertyName = "FechaEntrada"
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = "01/01/1900"
        Me.FechaEntrada.DefaultCellStyle = DataGridViewCellStyle1
        Me.FechaEntrada.DefaultNewRowValue = resources.GetObject("FechaEntrada.DefaultNewRowValue")
        Me.FechaEntrada.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.FechaEntrada.DropDownCalendarAlignment = Infragistics.Win.DropDownListAlignment.Right
        Me.FechaEntrada.HeaderText = "Fecha Entrada"
        Me.FechaEntrada.MaskInput = ""
        Me.FechaEntrada.Name = "FechaEntrada"
        Me.FechaEntrada.PromptChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FechaEntrada.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FechaEntrada.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.FechaEntrada.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        '
        'FechaSalida
        '
        Me.FechaSalida.DataPropertyName = "FechaSalida"
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = "01/01/1900"
        Me.FechaSalida.DefaultCellStyle = DataGridViewCellStyle2
        Me.FechaSalida.DefaultNewRowValue = New Date(CType(0, Long))
        Me.FechaSalida.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.FechaSalida.DropDownCalendarAlignment = Infragistics.Win.DropDownListAlignment.Right
        Me.FechaSalida.HeaderText = "Fecha Salida"
        Me.FechaSalida.MaskInput = ""
        Me.FechaSalida.Name = "FechaSalida"
        Me.FechaSalida.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FechaSalida.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.FechaSalida.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        '
        'FormVISeguimientoDocumentalB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1099, 449)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LblIdAdmin)
        Me.Controls.Add(Me.TxtIdAdmin)
        Me.Controls.Add(Me.CmbTareas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbEstadoTareas)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CmbTipoDoc)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ComboProyecto)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.TxtNroAdmin)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormVISeguimientoDocumentalB"
        Me.Text = "Seguimiento Documental"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboProyecto As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtNroAdmin As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbEstadoTareas As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmbTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents CmbTareas As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblIdAdmin As System.Windows.Forms.Label
    Friend WithEvents TxtIdAdmin As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RazonSocial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idAdminDocum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreGlosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idParametro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaEntrada As Infragistics.Win.UltraDataGridView.UltraDateTimeEditorColumn
    Friend WithEvents FechaSalida As Infragistics.Win.UltraDataGridView.UltraDateTimeEditorColumn
End Class
