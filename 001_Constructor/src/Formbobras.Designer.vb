<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBObras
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
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.LabelBusqueda = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.ComboActivo = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.TxtNombreObra = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreObra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroPptoTrabajo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Activo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fono1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fono2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPptoTrabajo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePptoTrabajo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Contador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(769, 49)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 5
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 364)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(925, 35)
        Me.PictureBox4.TabIndex = 76
        Me.PictureBox4.TabStop = False
        '
        'LabelBusqueda
        '
        Me.LabelBusqueda.AutoSize = True
        Me.LabelBusqueda.BackColor = System.Drawing.Color.PowderBlue
        Me.LabelBusqueda.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBusqueda.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelBusqueda.Location = New System.Drawing.Point(640, 9)
        Me.LabelBusqueda.Name = "LabelBusqueda"
        Me.LabelBusqueda.Size = New System.Drawing.Size(157, 23)
        Me.LabelBusqueda.TabIndex = 74
        Me.LabelBusqueda.Text = "Obras Busqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(924, 45)
        Me.PictureBox2.TabIndex = 73
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(115, 49)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 8
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(25, 49)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 7
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(74, 206)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(57, 23)
        Me.ButtonBuscar.TabIndex = 3
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ComboActivo
        '
        Me.ComboActivo.FormattingEnabled = True
        Me.ComboActivo.Location = New System.Drawing.Point(74, 154)
        Me.ComboActivo.Name = "ComboActivo"
        Me.ComboActivo.Size = New System.Drawing.Size(52, 21)
        Me.ComboActivo.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "Activo"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(74, 126)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.Size = New System.Drawing.Size(101, 20)
        Me.TxtObra.TabIndex = 1
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(9, 130)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 60
        Me.LabelObra.Text = "Obra"
        '
        'TxtNombreObra
        '
        Me.TxtNombreObra.Location = New System.Drawing.Point(74, 98)
        Me.TxtNombreObra.Name = "TxtNombreObra"
        Me.TxtNombreObra.Size = New System.Drawing.Size(101, 20)
        Me.TxtNombreObra.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(4, 78)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(177, 169)
        Me.PictureBox1.TabIndex = 57
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(644, 49)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 6
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Obra, Me.NombreObra, Me.NroPpto, Me.NroPptoTrabajo, Me.Activo, Me.Fono1, Me.Fono2, Me.IdPpto, Me.IdPptoTrabajo, Me.NombrePpto, Me.NombrePptoTrabajo, Me.Contador})
        Me.DGVBuscar.Location = New System.Drawing.Point(187, 76)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(694, 284)
        Me.DGVBuscar.TabIndex = 4
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(924, 31)
        Me.PictureBox3.TabIndex = 75
        Me.PictureBox3.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(832, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 9
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Obra
        '
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.ReadOnly = True
        Me.Obra.Width = 80
        '
        'NombreObra
        '
        Me.NombreObra.DataPropertyName = "NombreObra"
        Me.NombreObra.HeaderText = "Nombre"
        Me.NombreObra.Name = "NombreObra"
        Me.NombreObra.ReadOnly = True
        Me.NombreObra.Width = 180
        '
        'NroPpto
        '
        Me.NroPpto.DataPropertyName = "NroPpto"
        Me.NroPpto.HeaderText = "Pto.Original"
        Me.NroPpto.Name = "NroPpto"
        Me.NroPpto.ReadOnly = True
        Me.NroPpto.Width = 70
        '
        'NroPptoTrabajo
        '
        Me.NroPptoTrabajo.DataPropertyName = "NroPptoTrabajo"
        Me.NroPptoTrabajo.HeaderText = "Pto.Trabajo"
        Me.NroPptoTrabajo.Name = "NroPptoTrabajo"
        Me.NroPptoTrabajo.ReadOnly = True
        Me.NroPptoTrabajo.Width = 70
        '
        'Activo
        '
        Me.Activo.DataPropertyName = "Activo"
        Me.Activo.HeaderText = "Activa"
        Me.Activo.Name = "Activo"
        Me.Activo.ReadOnly = True
        Me.Activo.Width = 50
        '
        'Fono1
        '
        Me.Fono1.DataPropertyName = "Fono1"
        Me.Fono1.HeaderText = "Fono 1"
        Me.Fono1.Name = "Fono1"
        Me.Fono1.ReadOnly = True
        '
        'Fono2
        '
        Me.Fono2.DataPropertyName = "Fono2"
        Me.Fono2.HeaderText = "Fono 2"
        Me.Fono2.Name = "Fono2"
        Me.Fono2.ReadOnly = True
        '
        'IdPpto
        '
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.HeaderText = "Pto.Original"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.ReadOnly = True
        Me.IdPpto.Visible = False
        Me.IdPpto.Width = 70
        '
        'IdPptoTrabajo
        '
        Me.IdPptoTrabajo.DataPropertyName = "IdPptoTrabajo"
        Me.IdPptoTrabajo.HeaderText = "Pto.Trabajo"
        Me.IdPptoTrabajo.Name = "IdPptoTrabajo"
        Me.IdPptoTrabajo.ReadOnly = True
        Me.IdPptoTrabajo.Visible = False
        Me.IdPptoTrabajo.Width = 70
        '
        'NombrePpto
        '
        Me.NombrePpto.DataPropertyName = "NombrePpto"
        Me.NombrePpto.HeaderText = "NombrePpto"
        Me.NombrePpto.Name = "NombrePpto"
        Me.NombrePpto.ReadOnly = True
        Me.NombrePpto.Visible = False
        '
        'NombrePptoTrabajo
        '
        Me.NombrePptoTrabajo.DataPropertyName = "NombrePptoTrabajo"
        Me.NombrePptoTrabajo.HeaderText = "NombrePptoTrabajo"
        Me.NombrePptoTrabajo.Name = "NombrePptoTrabajo"
        Me.NombrePptoTrabajo.ReadOnly = True
        Me.NombrePptoTrabajo.Visible = False
        '
        'Contador
        '
        Me.Contador.HeaderText = "Contador"
        Me.Contador.Name = "Contador"
        Me.Contador.ReadOnly = True
        '
        'FormBObras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 399)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.LabelBusqueda)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ComboActivo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.TxtNombreObra)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBObras"
        Me.Text = "Obras"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelBusqueda As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ComboActivo As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtNombreObra As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroPptoTrabajo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Activo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fono1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fono2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPptoTrabajo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePptoTrabajo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Contador As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
