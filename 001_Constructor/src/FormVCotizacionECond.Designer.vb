<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVCotizacionECond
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
        Me.TxtIdCondicion = New System.Windows.Forms.TextBox()
        Me.LabelOrden = New System.Windows.Forms.Label()
        Me.TxtOrden = New System.Windows.Forms.TextBox()
        Me.LabelNombre = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.LabelNotas = New System.Windows.Forms.Label()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdCondicion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        'TxtIdCondicion
        '
        Me.TxtIdCondicion.Location = New System.Drawing.Point(285, 13)
        Me.TxtIdCondicion.Name = "TxtIdCondicion"
        Me.TxtIdCondicion.Size = New System.Drawing.Size(60, 20)
        Me.TxtIdCondicion.TabIndex = 3
        Me.TxtIdCondicion.ReadOnly = True
        '
        'LabelOrden
        '
        Me.LabelOrden.Location = New System.Drawing.Point(12, 51)
        Me.LabelOrden.Name = "LabelOrden"
        Me.LabelOrden.AutoSize = True
        Me.LabelOrden.TabIndex = 4
        Me.LabelOrden.Text = "Orden"
        '
        'TxtOrden
        '
        Me.TxtOrden.Location = New System.Drawing.Point(90, 48)
        Me.TxtOrden.Name = "TxtOrden"
        Me.TxtOrden.Size = New System.Drawing.Size(80, 20)
        Me.TxtOrden.TabIndex = 5
        '
        'LabelNombre
        '
        Me.LabelNombre.Location = New System.Drawing.Point(12, 77)
        Me.LabelNombre.Name = "LabelNombre"
        Me.LabelNombre.AutoSize = True
        Me.LabelNombre.TabIndex = 6
        Me.LabelNombre.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(90, 74)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombre.TabIndex = 7
        '
        'LabelNotas
        '
        Me.LabelNotas.Location = New System.Drawing.Point(12, 103)
        Me.LabelNotas.Name = "LabelNotas"
        Me.LabelNotas.AutoSize = True
        Me.LabelNotas.TabIndex = 8
        Me.LabelNotas.Text = "Texto"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(90, 100)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(500, 50)
        Me.TxtNotas.TabIndex = 9
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'DGVBuscar
        '
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 162)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(620, 300)
        Me.DGVBuscar.TabIndex = 10
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.BackgroundColor = System.Drawing.Color.White
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCondicion, Me.ColOrden, Me.ColNombre, Me.ColNotas})
        '
        'IdCondicion
        '
        Me.IdCondicion.DataPropertyName = "IdCondicion"
        Me.IdCondicion.HeaderText = "Id"
        Me.IdCondicion.Name = "IdCondicion"
        Me.IdCondicion.Visible = False
        '
        'ColOrden
        '
        Me.ColOrden.DataPropertyName = "Orden"
        Me.ColOrden.HeaderText = "Orden"
        Me.ColOrden.Name = "ColOrden"
        Me.ColOrden.Width = 80
        '
        'ColNombre
        '
        Me.ColNombre.DataPropertyName = "Nombre"
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.Name = "ColNombre"
        Me.ColNombre.Width = 220
        '
        'ColNotas
        '
        Me.ColNotas.DataPropertyName = "Notas"
        Me.ColNotas.HeaderText = "Texto"
        Me.ColNotas.Name = "ColNotas"
        Me.ColNotas.Width = 220
        '
        'FormVCotizacionECond
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 472)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.LabelNotas)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LabelNombre)
        Me.Controls.Add(Me.TxtOrden)
        Me.Controls.Add(Me.LabelOrden)
        Me.Controls.Add(Me.TxtIdCondicion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Name = "FormVCotizacionECond"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Condiciones de Cotización"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents TxtIdCondicion As System.Windows.Forms.TextBox
    Friend WithEvents LabelOrden As System.Windows.Forms.Label
    Friend WithEvents TxtOrden As System.Windows.Forms.TextBox
    Friend WithEvents LabelNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LabelNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdCondicion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOrden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNotas As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
