<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIProductosProyectoB
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.txtNombreProyecto = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCodProd = New System.Windows.Forms.TextBox
        Me.txtNombreProd = New System.Windows.Forms.TextBox
        Me.txtUbicacion = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboReserva = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboPromesa = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboEscritura = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboOrden = New System.Windows.Forms.ComboBox
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.IdProyDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdProy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodProd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreProd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UniProd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MtTerreno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MtConstruido = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Reserva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Promesa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Escritura = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(942, 46)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 52
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(719, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(306, 23)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Productos del Proyecto Busqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1119, 45)
        Me.PictureBox2.TabIndex = 56
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 41)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1119, 31)
        Me.PictureBox3.TabIndex = 58
        Me.PictureBox3.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdProyDet, Me.IdProy, Me.CodProd, Me.NombreProd, Me.Ubicacion, Me.UniProd, Me.Precio, Me.MtTerreno, Me.MtConstruido, Me.Reserva, Me.Promesa, Me.Escritura})
        Me.DGVBuscar.Location = New System.Drawing.Point(219, 107)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 10
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(883, 408)
        Me.DGVBuscar.TabIndex = 76
        '
        'txtNombreProyecto
        '
        Me.txtNombreProyecto.Location = New System.Drawing.Point(335, 81)
        Me.txtNombreProyecto.Name = "txtNombreProyecto"
        Me.txtNombreProyecto.ReadOnly = True
        Me.txtNombreProyecto.Size = New System.Drawing.Size(373, 20)
        Me.txtNombreProyecto.TabIndex = 77
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(227, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Nombre Proyectos"
        '
        'txtCodProd
        '
        Me.txtCodProd.Location = New System.Drawing.Point(97, 185)
        Me.txtCodProd.Name = "txtCodProd"
        Me.txtCodProd.Size = New System.Drawing.Size(100, 20)
        Me.txtCodProd.TabIndex = 79
        '
        'txtNombreProd
        '
        Me.txtNombreProd.Location = New System.Drawing.Point(97, 159)
        Me.txtNombreProd.Name = "txtNombreProd"
        Me.txtNombreProd.Size = New System.Drawing.Size(100, 20)
        Me.txtNombreProd.TabIndex = 80
        '
        'txtUbicacion
        '
        Me.txtUbicacion.Location = New System.Drawing.Point(97, 133)
        Me.txtUbicacion.Name = "txtUbicacion"
        Me.txtUbicacion.Size = New System.Drawing.Size(100, 20)
        Me.txtUbicacion.TabIndex = 81
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Ubicación"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 188)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 83
        Me.Label4.Text = "Cod.Produc."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 84
        Me.Label5.Text = "Productos"
        '
        'ComboReserva
        '
        Me.ComboReserva.Enabled = False
        Me.ComboReserva.FormattingEnabled = True
        Me.ComboReserva.Location = New System.Drawing.Point(97, 211)
        Me.ComboReserva.Name = "ComboReserva"
        Me.ComboReserva.Size = New System.Drawing.Size(60, 21)
        Me.ComboReserva.TabIndex = 85
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 214)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Reservada."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 241)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 88
        Me.Label7.Text = "Promesada"
        '
        'ComboPromesa
        '
        Me.ComboPromesa.Enabled = False
        Me.ComboPromesa.FormattingEnabled = True
        Me.ComboPromesa.Location = New System.Drawing.Point(97, 238)
        Me.ComboPromesa.Name = "ComboPromesa"
        Me.ComboPromesa.Size = New System.Drawing.Size(60, 21)
        Me.ComboPromesa.TabIndex = 87
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 268)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "Escriturada"
        '
        'ComboEscritura
        '
        Me.ComboEscritura.Enabled = False
        Me.ComboEscritura.FormattingEnabled = True
        Me.ComboEscritura.Location = New System.Drawing.Point(97, 265)
        Me.ComboEscritura.Name = "ComboEscritura"
        Me.ComboEscritura.Size = New System.Drawing.Size(60, 21)
        Me.ComboEscritura.TabIndex = 89
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 304)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "Orden Pantalla"
        '
        'ComboOrden
        '
        Me.ComboOrden.FormattingEnabled = True
        Me.ComboOrden.Location = New System.Drawing.Point(40, 327)
        Me.ComboOrden.Name = "ComboOrden"
        Me.ComboOrden.Size = New System.Drawing.Size(157, 21)
        Me.ComboOrden.TabIndex = 91
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(60, 358)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 93
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(3, 107)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(210, 408)
        Me.Panel1.TabIndex = 94
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox1.Location = New System.Drawing.Point(-2, 521)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1119, 31)
        Me.PictureBox1.TabIndex = 95
        Me.PictureBox1.TabStop = False
        '
        'IdProyDet
        '
        Me.IdProyDet.DataPropertyName = "IdProyDet"
        Me.IdProyDet.HeaderText = "Id Det"
        Me.IdProyDet.Name = "IdProyDet"
        Me.IdProyDet.ReadOnly = True
        Me.IdProyDet.Visible = False
        '
        'IdProy
        '
        Me.IdProy.DataPropertyName = "CodProy"
        Me.IdProy.HeaderText = "Codigo"
        Me.IdProy.Name = "IdProy"
        Me.IdProy.ReadOnly = True
        Me.IdProy.Visible = False
        Me.IdProy.Width = 65
        '
        'CodProd
        '
        Me.CodProd.DataPropertyName = "CodProd"
        Me.CodProd.HeaderText = "Código"
        Me.CodProd.Name = "CodProd"
        Me.CodProd.ReadOnly = True
        Me.CodProd.Width = 70
        '
        'NombreProd
        '
        Me.NombreProd.DataPropertyName = "NombreProd"
        Me.NombreProd.HeaderText = "Productos"
        Me.NombreProd.Name = "NombreProd"
        Me.NombreProd.ReadOnly = True
        Me.NombreProd.Width = 200
        '
        'Ubicacion
        '
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.ReadOnly = True
        '
        'UniProd
        '
        Me.UniProd.DataPropertyName = "UniProd"
        Me.UniProd.HeaderText = "Unidad"
        Me.UniProd.Name = "UniProd"
        Me.UniProd.ReadOnly = True
        Me.UniProd.Width = 55
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "n2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle34
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 65
        '
        'MtTerreno
        '
        Me.MtTerreno.DataPropertyName = "MtTerreno"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "n2"
        Me.MtTerreno.DefaultCellStyle = DataGridViewCellStyle35
        Me.MtTerreno.HeaderText = "Mt. Terraza"
        Me.MtTerreno.Name = "MtTerreno"
        Me.MtTerreno.ReadOnly = True
        Me.MtTerreno.Width = 70
        '
        'MtConstruido
        '
        Me.MtConstruido.DataPropertyName = "MtConstruido"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "n2"
        Me.MtConstruido.DefaultCellStyle = DataGridViewCellStyle36
        Me.MtConstruido.HeaderText = "Mt. Construido"
        Me.MtConstruido.Name = "MtConstruido"
        Me.MtConstruido.ReadOnly = True
        Me.MtConstruido.Width = 70
        '
        'Reserva
        '
        Me.Reserva.DataPropertyName = "IdReserva"
        Me.Reserva.HeaderText = "Reserva"
        Me.Reserva.Name = "Reserva"
        Me.Reserva.ReadOnly = True
        Me.Reserva.Width = 60
        '
        'Promesa
        '
        Me.Promesa.DataPropertyName = "IdPromesa"
        Me.Promesa.HeaderText = "Promesa"
        Me.Promesa.Name = "Promesa"
        Me.Promesa.ReadOnly = True
        Me.Promesa.Width = 60
        '
        'Escritura
        '
        Me.Escritura.DataPropertyName = "IdEscritura"
        Me.Escritura.HeaderText = "Escritura"
        Me.Escritura.Name = "Escritura"
        Me.Escritura.ReadOnly = True
        Me.Escritura.Width = 60
        '
        'FormVIProductosProyectoB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1111, 554)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboOrden)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComboEscritura)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboPromesa)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboReserva)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtUbicacion)
        Me.Controls.Add(Me.txtNombreProd)
        Me.Controls.Add(Me.txtCodProd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNombreProyecto)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FormVIProductosProyectoB"
        Me.Text = "Productos del Proyecto"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents txtNombreProyecto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodProd As System.Windows.Forms.TextBox
    Friend WithEvents txtNombreProd As System.Windows.Forms.TextBox
    Friend WithEvents txtUbicacion As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboReserva As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboPromesa As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboEscritura As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboOrden As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents IdProyDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MtTerreno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MtConstruido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Reserva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Promesa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Escritura As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
