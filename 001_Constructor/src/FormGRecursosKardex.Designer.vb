<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGRecursosKardex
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.ButtonDocto = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDocto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Entra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bodega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtEntraCantidad = New System.Windows.Forms.TextBox()
        Me.TxtSaleCantidad = New System.Windows.Forms.TextBox()
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.BtnVerDetalle = New System.Windows.Forms.Button()
        Me.TxtEntraTotal = New System.Windows.Forms.TextBox()
        Me.TxtSaleTotal = New System.Windows.Forms.TextBox()
        Me.TxtSaldoCantidad = New System.Windows.Forms.TextBox()
        Me.TxtSaldoTotal = New System.Windows.Forms.TextBox()
        Me.LblCantidad = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.LblEntrada = New System.Windows.Forms.Label()
        Me.LblSalida = New System.Windows.Forms.Label()
        Me.LblSaldo = New System.Windows.Forms.Label()
        Me.LblPrecPromPondActual = New System.Windows.Forms.Label()
        Me.TxtPrecPromPondAct = New System.Windows.Forms.TextBox()
        Me.Grillak = New Constructor.Grilla()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grillak, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonDocto
        '
        Me.ButtonDocto.Location = New System.Drawing.Point(696, 51)
        Me.ButtonDocto.Name = "ButtonDocto"
        Me.ButtonDocto.Size = New System.Drawing.Size(95, 23)
        Me.ButtonDocto.TabIndex = 487
        Me.ButtonDocto.Text = "Ver Documento"
        Me.ButtonDocto.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(612, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 23)
        Me.Label1.TabIndex = 480
        Me.Label1.Text = "Recurso Kardex"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(70, 51)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 474
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(60, 80)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(93, 20)
        Me.TxtIdRec.TabIndex = 470
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 477
        Me.Label3.Text = "Codigo"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(237, 80)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(382, 20)
        Me.TxtNombre.TabIndex = 469
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(187, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 476
        Me.Label2.Text = "Nombre"
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cliente, Me.Empresa, Me.Obra, Me.IdDocto, Me.IdRec, Me.NombreRec, Me.Unidad, Me.Cantidad, Me.Entra, Me.Sale, Me.Tipo, Me.Numero, Me.NombrePer, Me.FEmision, Me.Bodega})
        Me.DGVBuscar.Location = New System.Drawing.Point(17, 113)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(804, 329)
        Me.DGVBuscar.TabIndex = 473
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
        'IdDocto
        '
        Me.IdDocto.DataPropertyName = "IdDocto"
        Me.IdDocto.Frozen = True
        Me.IdDocto.HeaderText = "IdDocto"
        Me.IdDocto.Name = "IdDocto"
        Me.IdDocto.ReadOnly = True
        Me.IdDocto.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.Frozen = True
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Visible = False
        Me.IdRec.Width = 70
        '
        'NombreRec
        '
        Me.NombreRec.DataPropertyName = "NombreRec"
        Me.NombreRec.Frozen = True
        Me.NombreRec.HeaderText = "Nombre"
        Me.NombreRec.Name = "NombreRec"
        Me.NombreRec.ReadOnly = True
        Me.NombreRec.Visible = False
        Me.NombreRec.Width = 450
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.Frozen = True
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Visible = False
        Me.Unidad.Width = 45
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Visible = False
        Me.Cantidad.Width = 70
        '
        'Entra
        '
        Me.Entra.DataPropertyName = "Entra"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.Entra.DefaultCellStyle = DataGridViewCellStyle2
        Me.Entra.HeaderText = "Entra"
        Me.Entra.Name = "Entra"
        Me.Entra.ReadOnly = True
        '
        'Sale
        '
        Me.Sale.DataPropertyName = "Sale"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.Sale.DefaultCellStyle = DataGridViewCellStyle3
        Me.Sale.HeaderText = "Sale"
        Me.Sale.Name = "Sale"
        Me.Sale.ReadOnly = True
        '
        'Tipo
        '
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.ReadOnly = True
        '
        'Numero
        '
        Me.Numero.DataPropertyName = "Numero"
        Me.Numero.HeaderText = "Numero"
        Me.Numero.Name = "Numero"
        Me.Numero.ReadOnly = True
        Me.Numero.Width = 80
        '
        'NombrePer
        '
        Me.NombrePer.DataPropertyName = "NombrePer"
        Me.NombrePer.HeaderText = "Proveedor"
        Me.NombrePer.Name = "NombrePer"
        Me.NombrePer.ReadOnly = True
        Me.NombrePer.Width = 180
        '
        'FEmision
        '
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "Fecha"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 90
        '
        'Bodega
        '
        Me.Bodega.DataPropertyName = "Bodega"
        Me.Bodega.HeaderText = "Bodega"
        Me.Bodega.Name = "Bodega"
        Me.Bodega.ReadOnly = True
        Me.Bodega.Width = 90
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 545)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(856, 37)
        Me.PictureBox4.TabIndex = 482
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(856, 45)
        Me.PictureBox2.TabIndex = 479
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(856, 31)
        Me.PictureBox3.TabIndex = 481
        Me.PictureBox3.TabStop = False
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(698, 80)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(93, 20)
        Me.TxtUnidad.TabIndex = 488
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(651, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 489
        Me.Label4.Text = "Unidad"
        '
        'TxtEntraCantidad
        '
        Me.TxtEntraCantidad.Location = New System.Drawing.Point(60, 466)
        Me.TxtEntraCantidad.Name = "TxtEntraCantidad"
        Me.TxtEntraCantidad.ReadOnly = True
        Me.TxtEntraCantidad.Size = New System.Drawing.Size(93, 20)
        Me.TxtEntraCantidad.TabIndex = 490
        Me.TxtEntraCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSaleCantidad
        '
        Me.TxtSaleCantidad.Location = New System.Drawing.Point(60, 492)
        Me.TxtSaleCantidad.Name = "TxtSaleCantidad"
        Me.TxtSaleCantidad.ReadOnly = True
        Me.TxtSaleCantidad.Size = New System.Drawing.Size(93, 20)
        Me.TxtSaleCantidad.TabIndex = 491
        Me.TxtSaleCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'BtnVerDetalle
        '
        Me.BtnVerDetalle.Location = New System.Drawing.Point(716, 490)
        Me.BtnVerDetalle.Name = "BtnVerDetalle"
        Me.BtnVerDetalle.Size = New System.Drawing.Size(75, 23)
        Me.BtnVerDetalle.TabIndex = 620
        Me.BtnVerDetalle.Text = "Ver Detalle"
        Me.BtnVerDetalle.UseVisualStyleBackColor = True
        '
        'TxtEntraTotal
        '
        Me.TxtEntraTotal.Location = New System.Drawing.Point(159, 466)
        Me.TxtEntraTotal.Name = "TxtEntraTotal"
        Me.TxtEntraTotal.ReadOnly = True
        Me.TxtEntraTotal.Size = New System.Drawing.Size(93, 20)
        Me.TxtEntraTotal.TabIndex = 490
        Me.TxtEntraTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSaleTotal
        '
        Me.TxtSaleTotal.Location = New System.Drawing.Point(159, 492)
        Me.TxtSaleTotal.Name = "TxtSaleTotal"
        Me.TxtSaleTotal.ReadOnly = True
        Me.TxtSaleTotal.Size = New System.Drawing.Size(93, 20)
        Me.TxtSaleTotal.TabIndex = 491
        Me.TxtSaleTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSaldoCantidad
        '
        Me.TxtSaldoCantidad.Location = New System.Drawing.Point(60, 518)
        Me.TxtSaldoCantidad.Name = "TxtSaldoCantidad"
        Me.TxtSaldoCantidad.ReadOnly = True
        Me.TxtSaldoCantidad.Size = New System.Drawing.Size(93, 20)
        Me.TxtSaldoCantidad.TabIndex = 491
        Me.TxtSaldoCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSaldoTotal
        '
        Me.TxtSaldoTotal.Location = New System.Drawing.Point(159, 518)
        Me.TxtSaldoTotal.Name = "TxtSaldoTotal"
        Me.TxtSaldoTotal.ReadOnly = True
        Me.TxtSaldoTotal.Size = New System.Drawing.Size(93, 20)
        Me.TxtSaldoTotal.TabIndex = 491
        Me.TxtSaldoTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblCantidad
        '
        Me.LblCantidad.AutoSize = True
        Me.LblCantidad.Location = New System.Drawing.Point(89, 450)
        Me.LblCantidad.Name = "LblCantidad"
        Me.LblCantidad.Size = New System.Drawing.Size(49, 13)
        Me.LblCantidad.TabIndex = 621
        Me.LblCantidad.Text = "Cantidad"
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Location = New System.Drawing.Point(187, 450)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(31, 13)
        Me.LblTotal.TabIndex = 621
        Me.LblTotal.Text = "Total"
        '
        'LblEntrada
        '
        Me.LblEntrada.AutoSize = True
        Me.LblEntrada.Location = New System.Drawing.Point(12, 469)
        Me.LblEntrada.Name = "LblEntrada"
        Me.LblEntrada.Size = New System.Drawing.Size(44, 13)
        Me.LblEntrada.TabIndex = 622
        Me.LblEntrada.Text = "Entrada"
        '
        'LblSalida
        '
        Me.LblSalida.AutoSize = True
        Me.LblSalida.Location = New System.Drawing.Point(12, 495)
        Me.LblSalida.Name = "LblSalida"
        Me.LblSalida.Size = New System.Drawing.Size(36, 13)
        Me.LblSalida.TabIndex = 622
        Me.LblSalida.Text = "Salida"
        '
        'LblSaldo
        '
        Me.LblSaldo.AutoSize = True
        Me.LblSaldo.Location = New System.Drawing.Point(12, 521)
        Me.LblSaldo.Name = "LblSaldo"
        Me.LblSaldo.Size = New System.Drawing.Size(34, 13)
        Me.LblSaldo.TabIndex = 622
        Me.LblSaldo.Text = "Saldo"
        '
        'LblPrecPromPondActual
        '
        Me.LblPrecPromPondActual.AutoSize = True
        Me.LblPrecPromPondActual.Location = New System.Drawing.Point(351, 495)
        Me.LblPrecPromPondActual.Name = "LblPrecPromPondActual"
        Me.LblPrecPromPondActual.Size = New System.Drawing.Size(172, 13)
        Me.LblPrecPromPondActual.TabIndex = 621
        Me.LblPrecPromPondActual.Text = "Precio Promedio Ponderado Actual"
        '
        'TxtPrecPromPondAct
        '
        Me.TxtPrecPromPondAct.Location = New System.Drawing.Point(529, 492)
        Me.TxtPrecPromPondAct.Name = "TxtPrecPromPondAct"
        Me.TxtPrecPromPondAct.ReadOnly = True
        Me.TxtPrecPromPondAct.Size = New System.Drawing.Size(93, 20)
        Me.TxtPrecPromPondAct.TabIndex = 490
        Me.TxtPrecPromPondAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Grillak
        '
        Me.Grillak.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BorderColor = System.Drawing.Color.White
        Appearance1.BorderColor2 = System.Drawing.Color.White
        Me.Grillak.DisplayLayout.Appearance = Appearance1
        Me.Grillak.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Me.Grillak.Location = New System.Drawing.Point(52, 231)
        Me.Grillak.Name = "Grillak"
        Me.Grillak.Size = New System.Drawing.Size(710, 203)
        Me.Grillak.TabIndex = 619
        Me.Grillak.Text = "Grillak"
        Me.Grillak.Visible = False
        '
        'FormGRecursosKardex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(832, 581)
        Me.Controls.Add(Me.LblSaldo)
        Me.Controls.Add(Me.LblSalida)
        Me.Controls.Add(Me.LblEntrada)
        Me.Controls.Add(Me.LblPrecPromPondActual)
        Me.Controls.Add(Me.LblTotal)
        Me.Controls.Add(Me.LblCantidad)
        Me.Controls.Add(Me.BtnVerDetalle)
        Me.Controls.Add(Me.Grillak)
        Me.Controls.Add(Me.TxtSaldoTotal)
        Me.Controls.Add(Me.TxtSaleTotal)
        Me.Controls.Add(Me.TxtSaldoCantidad)
        Me.Controls.Add(Me.TxtPrecPromPondAct)
        Me.Controls.Add(Me.TxtEntraTotal)
        Me.Controls.Add(Me.TxtSaleCantidad)
        Me.Controls.Add(Me.TxtEntraCantidad)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonDocto)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormGRecursosKardex"
        Me.Text = "Recurso - Kardex"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grillak, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonDocto As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtEntraCantidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtSaleCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDocto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Entra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bodega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Grillak As Constructor.Grilla
    Friend WithEvents BtnVerDetalle As System.Windows.Forms.Button
    Friend WithEvents TxtEntraTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtSaleTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtSaldoCantidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtSaldoTotal As System.Windows.Forms.TextBox
    Friend WithEvents LblCantidad As System.Windows.Forms.Label
    Friend WithEvents LblTotal As System.Windows.Forms.Label
    Friend WithEvents LblEntrada As System.Windows.Forms.Label
    Friend WithEvents LblSalida As System.Windows.Forms.Label
    Friend WithEvents LblSaldo As System.Windows.Forms.Label
    Friend WithEvents LblPrecPromPondActual As System.Windows.Forms.Label
    Friend WithEvents TxtPrecPromPondAct As System.Windows.Forms.TextBox
End Class
