<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECuentaVarias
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormECuentaVarias))
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.LblAno = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonGrabarSeleccion = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtCuenta = New System.Windows.Forms.TextBox
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonEliminarSeleccion = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ChkSeleccionaTodos = New System.Windows.Forms.CheckBox
        Me.ChkSeleccionaCtaVarias = New System.Windows.Forms.CheckBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Seleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Cuenta1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Selecciona = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Correlativo = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(595, 26)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 237
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'LblAno
        '
        Me.LblAno.AutoSize = True
        Me.LblAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAno.Location = New System.Drawing.Point(74, 94)
        Me.LblAno.Name = "LblAno"
        Me.LblAno.Size = New System.Drawing.Size(46, 13)
        Me.LblAno.TabIndex = 246
        Me.LblAno.Text = "LblAno"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 245
        Me.Label3.Text = "Año"
        '
        'ButtonGrabarSeleccion
        '
        Me.ButtonGrabarSeleccion.Location = New System.Drawing.Point(543, 289)
        Me.ButtonGrabarSeleccion.Name = "ButtonGrabarSeleccion"
        Me.ButtonGrabarSeleccion.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabarSeleccion.TabIndex = 6
        Me.ButtonGrabarSeleccion.Text = "Grabar"
        Me.ButtonGrabarSeleccion.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(75, 168)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 3
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 240
        Me.Label7.Text = "Nombre"
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(75, 142)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(104, 20)
        Me.TxtCuenta.TabIndex = 2
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(75, 116)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(104, 20)
        Me.TxtNombre.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 239
        Me.Label8.Text = "Cuenta"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 23)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(662, 30)
        Me.PictureBox3.TabIndex = 243
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 547)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(662, 32)
        Me.PictureBox4.TabIndex = 244
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(662, 23)
        Me.PictureBox2.TabIndex = 241
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(3, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(197, 139)
        Me.PictureBox1.TabIndex = 238
        Me.PictureBox1.TabStop = False
        '
        'ButtonEliminarSeleccion
        '
        Me.ButtonEliminarSeleccion.Location = New System.Drawing.Point(543, 526)
        Me.ButtonEliminarSeleccion.Name = "ButtonEliminarSeleccion"
        Me.ButtonEliminarSeleccion.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminarSeleccion.TabIndex = 9
        Me.ButtonEliminarSeleccion.Text = "Eliminar"
        Me.ButtonEliminarSeleccion.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(213, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 249
        Me.Label1.Text = "Plan de Cuenta"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(206, 319)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 13)
        Me.Label2.TabIndex = 250
        Me.Label2.Text = "Plan de Cuenta Varias"
        '
        'ChkSeleccionaTodos
        '
        Me.ChkSeleccionaTodos.AutoSize = True
        Me.ChkSeleccionaTodos.Location = New System.Drawing.Point(209, 289)
        Me.ChkSeleccionaTodos.Name = "ChkSeleccionaTodos"
        Me.ChkSeleccionaTodos.Size = New System.Drawing.Size(112, 17)
        Me.ChkSeleccionaTodos.TabIndex = 5
        Me.ChkSeleccionaTodos.Text = "Selecciona Todos"
        Me.ChkSeleccionaTodos.UseVisualStyleBackColor = True
        '
        'ChkSeleccionaCtaVarias
        '
        Me.ChkSeleccionaCtaVarias.AutoSize = True
        Me.ChkSeleccionaCtaVarias.Location = New System.Drawing.Point(209, 526)
        Me.ChkSeleccionaCtaVarias.Name = "ChkSeleccionaCtaVarias"
        Me.ChkSeleccionaCtaVarias.Size = New System.Drawing.Size(112, 17)
        Me.ChkSeleccionaCtaVarias.TabIndex = 8
        Me.ChkSeleccionaCtaVarias.Text = "Selecciona Todos"
        Me.ChkSeleccionaCtaVarias.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Seleccion, Me.Cuenta1, Me.Nombre1})
        Me.DataGridView1.Location = New System.Drawing.Point(209, 335)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 15
        Me.DataGridView1.Size = New System.Drawing.Size(417, 185)
        Me.DataGridView1.TabIndex = 253
        '
        'Seleccion
        '
        Me.Seleccion.DataPropertyName = "Seleccion"
        Me.Seleccion.HeaderText = "Sel."
        Me.Seleccion.Name = "Seleccion"
        Me.Seleccion.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Seleccion.Width = 30
        '
        'Cuenta1
        '
        Me.Cuenta1.DataPropertyName = "Cuenta"
        Me.Cuenta1.HeaderText = "Cuenta"
        Me.Cuenta1.Name = "Cuenta1"
        Me.Cuenta1.ReadOnly = True
        '
        'Nombre1
        '
        Me.Nombre1.DataPropertyName = "Nombre"
        Me.Nombre1.HeaderText = "Nombre"
        Me.Nombre1.Name = "Nombre1"
        Me.Nombre1.ReadOnly = True
        Me.Nombre1.Width = 150
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToResizeColumns = False
        Me.DGVBuscar.AllowUserToResizeRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Selecciona, Me.Cuenta, Me.Nombre, Me.Correlativo})
        Me.DGVBuscar.Location = New System.Drawing.Point(209, 80)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowHeadersWidth = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(417, 203)
        Me.DGVBuscar.TabIndex = 254
        '
        'Selecciona
        '
        Me.Selecciona.DataPropertyName = "Seleccion"
        Me.Selecciona.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Selecciona.HeaderText = "Sel."
        Me.Selecciona.Name = "Selecciona"
        Me.Selecciona.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Selecciona.Width = 30
        '
        'Cuenta
        '
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.Name = "Cuenta"
        Me.Cuenta.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 150
        '
        'Correlativo
        '
        Me.Correlativo.DataPropertyName = "Correlativo"
        Me.Correlativo.HeaderText = "Correlativo"
        Me.Correlativo.Name = "Correlativo"
        Me.Correlativo.ReadOnly = True
        Me.Correlativo.Width = 60
        '
        'FormECuentaVarias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(662, 579)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ChkSeleccionaCtaVarias)
        Me.Controls.Add(Me.ChkSeleccionaTodos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonEliminarSeleccion)
        Me.Controls.Add(Me.ButtonGrabarSeleccion)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.LblAno)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormECuentaVarias"
        Me.Text = "Cuentas Contables"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents LblAno As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabarSeleccion As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEliminarSeleccion As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChkSeleccionaTodos As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSeleccionaCtaVarias As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents Seleccion As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cuenta1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Selecciona As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Correlativo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
