<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIAdminSeguim
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.TxtIdSeguim = New System.Windows.Forms.TextBox()
        Me.LabelFecha = New System.Windows.Forms.Label()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.LabelFAgenda = New System.Windows.Forms.Label()
        Me.DTPFAgenda = New System.Windows.Forms.DateTimePicker()
        Me.LabelActividad = New System.Windows.Forms.Label()
        Me.TxtActividad = New System.Windows.Forms.TextBox()
        Me.LabelEstado = New System.Windows.Forms.Label()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.LabelNotas = New System.Windows.Forms.Label()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.LabelCliente = New System.Windows.Forms.Label()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdSeguim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFAgenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColActividad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEstado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNotas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(12, 12)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 0
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(101, 12)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 1
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(190, 12)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.TabIndex = 2
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'TxtIdSeguim
        '
        Me.TxtIdSeguim.Location = New System.Drawing.Point(285, 13)
        Me.TxtIdSeguim.Name = "TxtIdSeguim"
        Me.TxtIdSeguim.Size = New System.Drawing.Size(60, 20)
        Me.TxtIdSeguim.TabIndex = 3
        Me.TxtIdSeguim.ReadOnly = True
        '
        'LabelFecha
        '
        Me.LabelFecha.Location = New System.Drawing.Point(12, 51)
        Me.LabelFecha.Name = "LabelFecha"
        Me.LabelFecha.AutoSize = True
        Me.LabelFecha.TabIndex = 4
        Me.LabelFecha.Text = "Fecha"
        '
        'DTPFecha
        '
        Me.DTPFecha.Location = New System.Drawing.Point(90, 48)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(110, 20)
        Me.DTPFecha.TabIndex = 5
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelFAgenda
        '
        Me.LabelFAgenda.Location = New System.Drawing.Point(12, 77)
        Me.LabelFAgenda.Name = "LabelFAgenda"
        Me.LabelFAgenda.AutoSize = True
        Me.LabelFAgenda.TabIndex = 6
        Me.LabelFAgenda.Text = "Agendar"
        '
        'DTPFAgenda
        '
        Me.DTPFAgenda.Location = New System.Drawing.Point(90, 74)
        Me.DTPFAgenda.Name = "DTPFAgenda"
        Me.DTPFAgenda.Size = New System.Drawing.Size(110, 20)
        Me.DTPFAgenda.TabIndex = 7
        Me.DTPFAgenda.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelActividad
        '
        Me.LabelActividad.Location = New System.Drawing.Point(12, 103)
        Me.LabelActividad.Name = "LabelActividad"
        Me.LabelActividad.AutoSize = True
        Me.LabelActividad.TabIndex = 8
        Me.LabelActividad.Text = "Actividad"
        '
        'TxtActividad
        '
        Me.TxtActividad.Location = New System.Drawing.Point(90, 100)
        Me.TxtActividad.Name = "TxtActividad"
        Me.TxtActividad.Size = New System.Drawing.Size(300, 20)
        Me.TxtActividad.TabIndex = 9
        '
        'LabelEstado
        '
        Me.LabelEstado.Location = New System.Drawing.Point(12, 129)
        Me.LabelEstado.Name = "LabelEstado"
        Me.LabelEstado.AutoSize = True
        Me.LabelEstado.TabIndex = 10
        Me.LabelEstado.Text = "Estado"
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(90, 126)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(300, 20)
        Me.TxtEstado.TabIndex = 11
        '
        'LabelNotas
        '
        Me.LabelNotas.Location = New System.Drawing.Point(12, 155)
        Me.LabelNotas.Name = "LabelNotas"
        Me.LabelNotas.AutoSize = True
        Me.LabelNotas.TabIndex = 12
        Me.LabelNotas.Text = "Notas"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(90, 152)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(500, 50)
        Me.TxtNotas.TabIndex = 13
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'LabelCliente
        '
        Me.LabelCliente.Location = New System.Drawing.Point(355, 17)
        Me.LabelCliente.Name = "LabelCliente"
        Me.LabelCliente.AutoSize = True
        Me.LabelCliente.TabIndex = 14
        Me.LabelCliente.Text = ""
        '
        'DGVBuscar
        '
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 214)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(620, 300)
        Me.DGVBuscar.TabIndex = 15
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.BackgroundColor = System.Drawing.Color.White
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdSeguim, Me.ColFecha, Me.ColFAgenda, Me.ColActividad, Me.ColEstado, Me.ColNotas})
        '
        'IdSeguim
        '
        Me.IdSeguim.DataPropertyName = "IdSeguim"
        Me.IdSeguim.HeaderText = "Id"
        Me.IdSeguim.Name = "IdSeguim"
        Me.IdSeguim.Visible = False
        '
        'ColFecha
        '
        Me.ColFecha.DataPropertyName = "Fecha"
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 220
        '
        'ColFAgenda
        '
        Me.ColFAgenda.DataPropertyName = "FAgenda"
        Me.ColFAgenda.HeaderText = "Agendar"
        Me.ColFAgenda.Name = "ColFAgenda"
        Me.ColFAgenda.Width = 220
        '
        'ColActividad
        '
        Me.ColActividad.DataPropertyName = "Actividad"
        Me.ColActividad.HeaderText = "Actividad"
        Me.ColActividad.Name = "ColActividad"
        Me.ColActividad.Width = 220
        '
        'ColEstado
        '
        Me.ColEstado.DataPropertyName = "Estado"
        Me.ColEstado.HeaderText = "Estado"
        Me.ColEstado.Name = "ColEstado"
        Me.ColEstado.Width = 220
        '
        'ColNotas
        '
        Me.ColNotas.DataPropertyName = "Notas"
        Me.ColNotas.HeaderText = "Notas"
        Me.ColNotas.Name = "ColNotas"
        Me.ColNotas.Width = 220
        '
        'FormVIAdminSeguim
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 524)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.LabelCliente)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.LabelNotas)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.LabelEstado)
        Me.Controls.Add(Me.TxtActividad)
        Me.Controls.Add(Me.LabelActividad)
        Me.Controls.Add(Me.DTPFAgenda)
        Me.Controls.Add(Me.LabelFAgenda)
        Me.Controls.Add(Me.DTPFecha)
        Me.Controls.Add(Me.LabelFecha)
        Me.Controls.Add(Me.TxtIdSeguim)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Name = "FormVIAdminSeguim"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seguimiento de la Venta"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents TxtIdSeguim As System.Windows.Forms.TextBox
    Friend WithEvents LabelFecha As System.Windows.Forms.Label
    Friend WithEvents DTPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelFAgenda As System.Windows.Forms.Label
    Friend WithEvents DTPFAgenda As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelActividad As System.Windows.Forms.Label
    Friend WithEvents TxtActividad As System.Windows.Forms.TextBox
    Friend WithEvents LabelEstado As System.Windows.Forms.Label
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents LabelNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents LabelCliente As System.Windows.Forms.Label
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdSeguim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFAgenda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColActividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNotas As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
