<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGRecursosStock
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
        Me.ButtonAyudaClase = New System.Windows.Forms.Button()
        Me.TxtClase = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.TxtBodega = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyudaBodega = New System.Windows.Forms.Button()
        Me.ButtonKardex = New System.Windows.Forms.Button()
        Me.ButtonSalidaBodega = New System.Windows.Forms.Button()
        Me.ButtonSPartidaCompleta = New System.Windows.Forms.Button()
        Me.ButtonSVariasUbic = New System.Windows.Forms.Button()
        Me.TxtNombreClase = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.TxtSaldoA = New System.Windows.Forms.TextBox()
        Me.TxtNombreA = New System.Windows.Forms.TextBox()
        Me.TxtIdRecA = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RbtnTodosRegistros = New System.Windows.Forms.RadioButton()
        Me.RbtnSoloSaldo = New System.Windows.Forms.RadioButton()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyudaClase
        '
        Me.ButtonAyudaClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(154, 194)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 462
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(75, 193)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(78, 20)
        Me.TxtClase.TabIndex = 461
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 460
        Me.Label9.Text = "Bodega"
        Me.Label9.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 510)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1096, 37)
        Me.PictureBox4.TabIndex = 457
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(807, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(220, 23)
        Me.Label1.TabIndex = 455
        Me.Label1.Text = "Recursos Stock Bodega"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1096, 45)
        Me.PictureBox2.TabIndex = 454
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(74, 49)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 447
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(43, 318)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 445
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtBodega
        '
        Me.TxtBodega.Location = New System.Drawing.Point(74, 245)
        Me.TxtBodega.Name = "TxtBodega"
        Me.TxtBodega.ReadOnly = True
        Me.TxtBodega.Size = New System.Drawing.Size(79, 20)
        Me.TxtBodega.TabIndex = 441
        Me.TxtBodega.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 196)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 451
        Me.Label4.Text = "Clase"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(75, 167)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(93, 20)
        Me.TxtIdRec.TabIndex = 440
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 450
        Me.Label3.Text = "Codigo"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(74, 142)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombre.TabIndex = 439
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 449
        Me.Label2.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(4, 116)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(182, 285)
        Me.PictureBox1.TabIndex = 448
        Me.PictureBox1.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cliente, Me.Empresa, Me.Obra, Me.IdRec, Me.NombreRec, Me.Unidad, Me.Clase, Me.NombreClase, Me.Saldo})
        Me.DGVBuscar.Location = New System.Drawing.Point(192, 116)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersVisible = False
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(871, 388)
        Me.DGVBuscar.TabIndex = 446
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1096, 31)
        Me.PictureBox3.TabIndex = 456
        Me.PictureBox3.TabStop = False
        '
        'ButtonAyudaBodega
        '
        Me.ButtonAyudaBodega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBodega.Location = New System.Drawing.Point(154, 245)
        Me.ButtonAyudaBodega.Name = "ButtonAyudaBodega"
        Me.ButtonAyudaBodega.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaBodega.TabIndex = 467
        Me.ButtonAyudaBodega.Text = "?"
        Me.ButtonAyudaBodega.UseVisualStyleBackColor = True
        Me.ButtonAyudaBodega.Visible = False
        '
        'ButtonKardex
        '
        Me.ButtonKardex.Location = New System.Drawing.Point(853, 49)
        Me.ButtonKardex.Name = "ButtonKardex"
        Me.ButtonKardex.Size = New System.Drawing.Size(83, 23)
        Me.ButtonKardex.TabIndex = 468
        Me.ButtonKardex.Text = "Kardex"
        Me.ButtonKardex.UseVisualStyleBackColor = True
        '
        'ButtonSalidaBodega
        '
        Me.ButtonSalidaBodega.Location = New System.Drawing.Point(367, 49)
        Me.ButtonSalidaBodega.Name = "ButtonSalidaBodega"
        Me.ButtonSalidaBodega.Size = New System.Drawing.Size(117, 23)
        Me.ButtonSalidaBodega.TabIndex = 469
        Me.ButtonSalidaBodega.Text = "Salida de Bodega"
        Me.ButtonSalidaBodega.UseVisualStyleBackColor = True
        '
        'ButtonSPartidaCompleta
        '
        Me.ButtonSPartidaCompleta.Location = New System.Drawing.Point(490, 49)
        Me.ButtonSPartidaCompleta.Name = "ButtonSPartidaCompleta"
        Me.ButtonSPartidaCompleta.Size = New System.Drawing.Size(117, 23)
        Me.ButtonSPartidaCompleta.TabIndex = 470
        Me.ButtonSPartidaCompleta.Text = "S.Partida Completa"
        Me.ButtonSPartidaCompleta.UseVisualStyleBackColor = True
        '
        'ButtonSVariasUbic
        '
        Me.ButtonSVariasUbic.Location = New System.Drawing.Point(613, 49)
        Me.ButtonSVariasUbic.Name = "ButtonSVariasUbic"
        Me.ButtonSVariasUbic.Size = New System.Drawing.Size(117, 23)
        Me.ButtonSVariasUbic.TabIndex = 471
        Me.ButtonSVariasUbic.Text = "S.Varias Ubicaciones"
        Me.ButtonSVariasUbic.UseVisualStyleBackColor = True
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(74, 219)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreClase.TabIndex = 472
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 221)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 473
        Me.Label5.Text = "Nomb.Clase"
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(967, 49)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 474
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'TxtSaldoA
        '
        Me.TxtSaldoA.Location = New System.Drawing.Point(934, 86)
        Me.TxtSaldoA.Name = "TxtSaldoA"
        Me.TxtSaldoA.ReadOnly = True
        Me.TxtSaldoA.Size = New System.Drawing.Size(93, 20)
        Me.TxtSaldoA.TabIndex = 475
        Me.TxtSaldoA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNombreA
        '
        Me.TxtNombreA.Location = New System.Drawing.Point(335, 86)
        Me.TxtNombreA.Name = "TxtNombreA"
        Me.TxtNombreA.ReadOnly = True
        Me.TxtNombreA.Size = New System.Drawing.Size(478, 20)
        Me.TxtNombreA.TabIndex = 476
        '
        'TxtIdRecA
        '
        Me.TxtIdRecA.Location = New System.Drawing.Point(263, 86)
        Me.TxtIdRecA.Name = "TxtIdRecA"
        Me.TxtIdRecA.ReadOnly = True
        Me.TxtIdRecA.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecA.TabIndex = 477
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(869, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 478
        Me.Label6.Text = "SALDO"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(189, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 479
        Me.Label7.Text = "Recurso"
        '
        'RbtnTodosRegistros
        '
        Me.RbtnTodosRegistros.AutoSize = True
        Me.RbtnTodosRegistros.Checked = True
        Me.RbtnTodosRegistros.Location = New System.Drawing.Point(18, 271)
        Me.RbtnTodosRegistros.Name = "RbtnTodosRegistros"
        Me.RbtnTodosRegistros.Size = New System.Drawing.Size(118, 17)
        Me.RbtnTodosRegistros.TabIndex = 480
        Me.RbtnTodosRegistros.TabStop = True
        Me.RbtnTodosRegistros.Text = "Todos los Registros"
        Me.RbtnTodosRegistros.UseVisualStyleBackColor = True
        '
        'RbtnSoloSaldo
        '
        Me.RbtnSoloSaldo.AutoSize = True
        Me.RbtnSoloSaldo.Location = New System.Drawing.Point(18, 295)
        Me.RbtnSoloSaldo.Name = "RbtnSoloSaldo"
        Me.RbtnSoloSaldo.Size = New System.Drawing.Size(97, 17)
        Me.RbtnSoloSaldo.TabIndex = 481
        Me.RbtnSoloSaldo.Text = "Solo con Saldo"
        Me.RbtnSoloSaldo.UseVisualStyleBackColor = True
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.Frozen = True
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.Frozen = True
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        Me.Empresa.Visible = False
        '
        'Obra
        '
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.Frozen = True
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.ReadOnly = True
        Me.Obra.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.Frozen = True
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 60
        '
        'NombreRec
        '
        Me.NombreRec.DataPropertyName = "Nombre"
        Me.NombreRec.Frozen = True
        Me.NombreRec.HeaderText = "Nombre"
        Me.NombreRec.Name = "NombreRec"
        Me.NombreRec.ReadOnly = True
        Me.NombreRec.Width = 370
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.Frozen = True
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        '
        'Clase
        '
        Me.Clase.DataPropertyName = "Clase"
        Me.Clase.Frozen = True
        Me.Clase.HeaderText = "Clase"
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        Me.Clase.Width = 60
        '
        'NombreClase
        '
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.Frozen = True
        Me.NombreClase.HeaderText = "Nombre Clase"
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        Me.NombreClase.Width = 220
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "Saldo"
        Me.Saldo.Frozen = True
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Width = 60
        '
        'FormGRecursosStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1066, 543)
        Me.Controls.Add(Me.RbtnSoloSaldo)
        Me.Controls.Add(Me.RbtnTodosRegistros)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtIdRecA)
        Me.Controls.Add(Me.TxtNombreA)
        Me.Controls.Add(Me.TxtSaldoA)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.TxtNombreClase)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonSVariasUbic)
        Me.Controls.Add(Me.ButtonSPartidaCompleta)
        Me.Controls.Add(Me.ButtonSalidaBodega)
        Me.Controls.Add(Me.ButtonKardex)
        Me.Controls.Add(Me.ButtonAyudaBodega)
        Me.Controls.Add(Me.ButtonAyudaClase)
        Me.Controls.Add(Me.TxtClase)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.TxtBodega)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormGRecursosStock"
        Me.Text = "Recursos Stock Bodega"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyudaClase As System.Windows.Forms.Button
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtBodega As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyudaBodega As System.Windows.Forms.Button
    Friend WithEvents ButtonKardex As System.Windows.Forms.Button
    Friend WithEvents ButtonSalidaBodega As System.Windows.Forms.Button
    Friend WithEvents ButtonSPartidaCompleta As System.Windows.Forms.Button
    Friend WithEvents ButtonSVariasUbic As System.Windows.Forms.Button
    Friend WithEvents TxtNombreClase As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents TxtSaldoA As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreA As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRecA As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RbtnTodosRegistros As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnSoloSaldo As System.Windows.Forms.RadioButton
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
