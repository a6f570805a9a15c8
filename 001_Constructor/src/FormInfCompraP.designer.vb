<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfCompraP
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
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboFormato1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboTipo1 = New System.Windows.Forms.ComboBox
        Me.TxtIdPpto1 = New System.Windows.Forms.TextBox
        Me.TxtNombreClase1 = New System.Windows.Forms.TextBox
        Me.TxtClase1 = New System.Windows.Forms.TextBox
        Me.TxtNombreObra1 = New System.Windows.Forms.TextBox
        Me.TxtObra1 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaClase1 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButtonImprimir1 = New System.Windows.Forms.Button
        Me.ButtonAyudaObra1 = New System.Windows.Forms.Button
        Me.LabelObra = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RazonSocial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombrePpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clase1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clase2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clase3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clase4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clase5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ppto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PptoValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pedido = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PedidoValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comprado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CompradoValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Recibido = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RecibidoValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(917, 6)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 411
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(8, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 410
        Me.LblAccion.Text = "Accion"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(700, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(190, 23)
        Me.Label12.TabIndex = 407
        Me.Label12.Text = "Gestión de Compras"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonBuscar)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ComboFormato1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ComboTipo1)
        Me.Panel1.Controls.Add(Me.TxtIdPpto1)
        Me.Panel1.Controls.Add(Me.TxtNombreClase1)
        Me.Panel1.Controls.Add(Me.TxtClase1)
        Me.Panel1.Controls.Add(Me.TxtNombreObra1)
        Me.Panel1.Controls.Add(Me.TxtObra1)
        Me.Panel1.Controls.Add(Me.ButtonAyudaClase1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.ButtonImprimir1)
        Me.Panel1.Controls.Add(Me.ButtonAyudaObra1)
        Me.Panel1.Controls.Add(Me.LabelObra)
        Me.Panel1.Location = New System.Drawing.Point(4, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(978, 65)
        Me.Panel1.TabIndex = 358
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(820, 37)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonBuscar.TabIndex = 372
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(655, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 371
        Me.Label3.Text = "Tipo de Formato"
        '
        'ComboFormato1
        '
        Me.ComboFormato1.FormattingEnabled = True
        Me.ComboFormato1.Location = New System.Drawing.Point(658, 31)
        Me.ComboFormato1.Name = "ComboFormato1"
        Me.ComboFormato1.Size = New System.Drawing.Size(156, 21)
        Me.ComboFormato1.TabIndex = 370
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(475, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 369
        Me.Label1.Text = "Tipo Informe"
        '
        'ComboTipo1
        '
        Me.ComboTipo1.FormattingEnabled = True
        Me.ComboTipo1.Location = New System.Drawing.Point(478, 31)
        Me.ComboTipo1.Name = "ComboTipo1"
        Me.ComboTipo1.Size = New System.Drawing.Size(174, 21)
        Me.ComboTipo1.TabIndex = 368
        '
        'TxtIdPpto1
        '
        Me.TxtIdPpto1.Location = New System.Drawing.Point(122, 32)
        Me.TxtIdPpto1.MaxLength = 50
        Me.TxtIdPpto1.Name = "TxtIdPpto1"
        Me.TxtIdPpto1.ReadOnly = True
        Me.TxtIdPpto1.Size = New System.Drawing.Size(75, 20)
        Me.TxtIdPpto1.TabIndex = 367
        Me.TxtIdPpto1.Visible = False
        '
        'TxtNombreClase1
        '
        Me.TxtNombreClase1.Location = New System.Drawing.Point(267, 32)
        Me.TxtNombreClase1.Name = "TxtNombreClase1"
        Me.TxtNombreClase1.ReadOnly = True
        Me.TxtNombreClase1.Size = New System.Drawing.Size(191, 20)
        Me.TxtNombreClase1.TabIndex = 366
        '
        'TxtClase1
        '
        Me.TxtClase1.Location = New System.Drawing.Point(357, 8)
        Me.TxtClase1.MaxLength = 50
        Me.TxtClase1.Name = "TxtClase1"
        Me.TxtClase1.ReadOnly = True
        Me.TxtClase1.Size = New System.Drawing.Size(77, 20)
        Me.TxtClase1.TabIndex = 364
        '
        'TxtNombreObra1
        '
        Me.TxtNombreObra1.Location = New System.Drawing.Point(39, 32)
        Me.TxtNombreObra1.MaxLength = 50
        Me.TxtNombreObra1.Name = "TxtNombreObra1"
        Me.TxtNombreObra1.ReadOnly = True
        Me.TxtNombreObra1.Size = New System.Drawing.Size(213, 20)
        Me.TxtNombreObra1.TabIndex = 362
        '
        'TxtObra1
        '
        Me.TxtObra1.Location = New System.Drawing.Point(75, 8)
        Me.TxtObra1.MaxLength = 50
        Me.TxtObra1.Name = "TxtObra1"
        Me.TxtObra1.ReadOnly = True
        Me.TxtObra1.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra1.TabIndex = 360
        '
        'ButtonAyudaClase1
        '
        Me.ButtonAyudaClase1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase1.Location = New System.Drawing.Point(440, 7)
        Me.ButtonAyudaClase1.Name = "ButtonAyudaClase1"
        Me.ButtonAyudaClase1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase1.TabIndex = 365
        Me.ButtonAyudaClase1.Text = "?"
        Me.ButtonAyudaClase1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(264, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 363
        Me.Label5.Text = "Clase de Recursos"
        '
        'ButtonImprimir1
        '
        Me.ButtonImprimir1.Location = New System.Drawing.Point(820, 11)
        Me.ButtonImprimir1.Name = "ButtonImprimir1"
        Me.ButtonImprimir1.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir1.TabIndex = 358
        Me.ButtonImprimir1.Text = "Imprimir"
        Me.ButtonImprimir1.UseVisualStyleBackColor = True
        '
        'ButtonAyudaObra1
        '
        Me.ButtonAyudaObra1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra1.Location = New System.Drawing.Point(154, 9)
        Me.ButtonAyudaObra1.Name = "ButtonAyudaObra1"
        Me.ButtonAyudaObra1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra1.TabIndex = 361
        Me.ButtonAyudaObra1.Text = "?"
        Me.ButtonAyudaObra1.UseVisualStyleBackColor = True
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(3, 12)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 359
        Me.LabelObra.Text = "Obra"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-5, 358)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1076, 31)
        Me.PictureBox1.TabIndex = 408
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-5, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1076, 32)
        Me.PictureBox2.TabIndex = 406
        Me.PictureBox2.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Empresa, Me.RazonSocial, Me.Rut, Me.IdPpto, Me.NroPpto, Me.NombrePpto, Me.Clase, Me.NombreClase, Me.Clase1, Me.Nombre1, Me.Clase2, Me.Nombre2, Me.Clase3, Me.Nombre3, Me.Clase4, Me.Nombre4, Me.Clase5, Me.Nombre5, Me.IdRec, Me.Nombre, Me.Unidad, Me.Ppto, Me.PptoValor, Me.Pedido, Me.PedidoValor, Me.Comprado, Me.CompradoValor, Me.Recibido, Me.RecibidoValor})
        Me.DGVBuscar.Location = New System.Drawing.Point(-30, 107)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(1142, 246)
        Me.DGVBuscar.TabIndex = 443
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        Me.Empresa.Visible = False
        '
        'RazonSocial
        '
        Me.RazonSocial.DataPropertyName = "RazonSocial"
        Me.RazonSocial.HeaderText = "RazonSocial"
        Me.RazonSocial.Name = "RazonSocial"
        Me.RazonSocial.ReadOnly = True
        Me.RazonSocial.Visible = False
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        Me.Rut.Visible = False
        '
        'IdPpto
        '
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.ReadOnly = True
        Me.IdPpto.Visible = False
        '
        'NroPpto
        '
        Me.NroPpto.DataPropertyName = "NroPpto"
        Me.NroPpto.HeaderText = "NroPpto"
        Me.NroPpto.Name = "NroPpto"
        Me.NroPpto.ReadOnly = True
        Me.NroPpto.Visible = False
        '
        'NombrePpto
        '
        Me.NombrePpto.DataPropertyName = "NombrePpto"
        Me.NombrePpto.HeaderText = "NombrePpto"
        Me.NombrePpto.Name = "NombrePpto"
        Me.NombrePpto.ReadOnly = True
        Me.NombrePpto.Visible = False
        '
        'Clase
        '
        Me.Clase.DataPropertyName = "Clase"
        Me.Clase.HeaderText = "Clase"
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        Me.Clase.Visible = False
        '
        'NombreClase
        '
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.HeaderText = "NombreClase"
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        Me.NombreClase.Visible = False
        '
        'Clase1
        '
        Me.Clase1.DataPropertyName = "Clase1"
        Me.Clase1.HeaderText = "Clase1"
        Me.Clase1.Name = "Clase1"
        Me.Clase1.ReadOnly = True
        Me.Clase1.Visible = False
        '
        'Nombre1
        '
        Me.Nombre1.DataPropertyName = "Nombre1"
        Me.Nombre1.HeaderText = "Nombre1"
        Me.Nombre1.Name = "Nombre1"
        Me.Nombre1.ReadOnly = True
        Me.Nombre1.Visible = False
        '
        'Clase2
        '
        Me.Clase2.DataPropertyName = "Clase2"
        Me.Clase2.HeaderText = "Clase2"
        Me.Clase2.Name = "Clase2"
        Me.Clase2.ReadOnly = True
        Me.Clase2.Visible = False
        '
        'Nombre2
        '
        Me.Nombre2.DataPropertyName = "Nombre2"
        Me.Nombre2.HeaderText = "Nombre2"
        Me.Nombre2.Name = "Nombre2"
        Me.Nombre2.ReadOnly = True
        Me.Nombre2.Visible = False
        '
        'Clase3
        '
        Me.Clase3.DataPropertyName = "Clase3"
        Me.Clase3.HeaderText = "Clase3"
        Me.Clase3.Name = "Clase3"
        Me.Clase3.ReadOnly = True
        Me.Clase3.Visible = False
        '
        'Nombre3
        '
        Me.Nombre3.DataPropertyName = "Nombre3"
        Me.Nombre3.HeaderText = "Nombre3"
        Me.Nombre3.Name = "Nombre3"
        Me.Nombre3.ReadOnly = True
        Me.Nombre3.Visible = False
        '
        'Clase4
        '
        Me.Clase4.DataPropertyName = "Clase4"
        Me.Clase4.HeaderText = "Clase4"
        Me.Clase4.Name = "Clase4"
        Me.Clase4.ReadOnly = True
        Me.Clase4.Visible = False
        '
        'Nombre4
        '
        Me.Nombre4.DataPropertyName = "Nombre4"
        Me.Nombre4.HeaderText = "Nombre4"
        Me.Nombre4.Name = "Nombre4"
        Me.Nombre4.ReadOnly = True
        Me.Nombre4.Visible = False
        '
        'Clase5
        '
        Me.Clase5.DataPropertyName = "Clase5"
        Me.Clase5.HeaderText = "Clase5"
        Me.Clase5.Name = "Clase5"
        Me.Clase5.ReadOnly = True
        Me.Clase5.Visible = False
        '
        'Nombre5
        '
        Me.Nombre5.DataPropertyName = "Nombre5"
        Me.Nombre5.HeaderText = "Nombre5"
        Me.Nombre5.Name = "Nombre5"
        Me.Nombre5.ReadOnly = True
        Me.Nombre5.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "IdRec"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Visible = False
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        '
        'Ppto
        '
        Me.Ppto.DataPropertyName = "Ppto"
        Me.Ppto.HeaderText = "Ppto"
        Me.Ppto.Name = "Ppto"
        Me.Ppto.ReadOnly = True
        '
        'PptoValor
        '
        Me.PptoValor.DataPropertyName = "PptoValor"
        Me.PptoValor.HeaderText = "PptoValor"
        Me.PptoValor.Name = "PptoValor"
        Me.PptoValor.ReadOnly = True
        '
        'Pedido
        '
        Me.Pedido.DataPropertyName = "Pedido"
        Me.Pedido.HeaderText = "Pedido"
        Me.Pedido.Name = "Pedido"
        Me.Pedido.ReadOnly = True
        '
        'PedidoValor
        '
        Me.PedidoValor.DataPropertyName = "PedidoValor"
        Me.PedidoValor.HeaderText = "PedidoValor"
        Me.PedidoValor.Name = "PedidoValor"
        Me.PedidoValor.ReadOnly = True
        '
        'Comprado
        '
        Me.Comprado.DataPropertyName = "Comprado"
        Me.Comprado.HeaderText = "Comprado"
        Me.Comprado.Name = "Comprado"
        Me.Comprado.ReadOnly = True
        '
        'CompradoValor
        '
        Me.CompradoValor.DataPropertyName = "CompradoValor"
        Me.CompradoValor.HeaderText = "CompradoValor"
        Me.CompradoValor.Name = "CompradoValor"
        Me.CompradoValor.ReadOnly = True
        '
        'Recibido
        '
        Me.Recibido.DataPropertyName = "Recibido"
        Me.Recibido.HeaderText = "Recibido"
        Me.Recibido.Name = "Recibido"
        Me.Recibido.ReadOnly = True
        '
        'RecibidoValor
        '
        Me.RecibidoValor.DataPropertyName = "RecibidoValor"
        Me.RecibidoValor.HeaderText = "RecibidoValor"
        Me.RecibidoValor.Name = "RecibidoValor"
        Me.RecibidoValor.ReadOnly = True
        '
        'FormInfCompraP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1083, 460)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormInfCompraP"
        Me.Text = "Gestión de Compras"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboFormato1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboTipo1 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtIdPpto1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreClase1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtClase1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreObra1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtObra1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaClase1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir1 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaObra1 As System.Windows.Forms.Button
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RazonSocial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ppto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PptoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PedidoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comprado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompradoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Recibido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecibidoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
End Class
