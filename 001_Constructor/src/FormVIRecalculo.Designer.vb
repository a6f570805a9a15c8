<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIRecalculo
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelPagos = New System.Windows.Forms.Panel()
        Me.TxtPagadoReal = New System.Windows.Forms.TextBox()
        Me.TxtParidadAlVcto = New System.Windows.Forms.TextBox()
        Me.TxtFechaVctoFin = New System.Windows.Forms.TextBox()
        Me.ButtonRecalcular = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LblMonedaTotPag = New System.Windows.Forms.Label()
        Me.TxtTotalPagosPesos = New System.Windows.Forms.TextBox()
        Me.TxtTotalPagos = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DGVPagos = New System.Windows.Forms.DataGridView()
        Me.IdDetTesoreria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdTesoreria1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDetFinan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdFinan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVctoFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParidadAlVcto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorCuota = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PagadoReal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaldoRecalculo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorCuotaMPais = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Paridad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaParidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorCuotaMProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonGrabarDatos = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.ButtonAyudaAdmin = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtNroMovto = New System.Windows.Forms.TextBox()
        Me.txtGlosa = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtNroAdmin = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblMonedaTOTPais = New System.Windows.Forms.Label()
        Me.lblMonedaTotProy = New System.Windows.Forms.Label()
        Me.TxtTotal1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtTipo = New System.Windows.Forms.Label()
        Me.CbTipoMov = New System.Windows.Forms.ComboBox()
        Me.LblAvisoRec = New System.Windows.Forms.Label()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblAvisoSaldo = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TxtIdFinanciamiento = New System.Windows.Forms.TextBox()
        Me.TxtIdTesoreria = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.PanelFinanciamiento = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DGVParametros = New System.Windows.Forms.DataGridView()
        Me.TxtNroFinanciamiento = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TxtIdDetTesoreria = New System.Windows.Forms.TextBox()
        Me.txtIdDetFinanciamiento = New System.Windows.Forms.TextBox()
        Me.IdFinanciamiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDetFinanciamiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVcto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorpagado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelPagos.SuspendLayout()
        CType(Me.DGVPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        Me.PanelFinanciamiento.SuspendLayout()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelPagos
        '
        Me.PanelPagos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPagos.Controls.Add(Me.TxtPagadoReal)
        Me.PanelPagos.Controls.Add(Me.TxtParidadAlVcto)
        Me.PanelPagos.Controls.Add(Me.TxtFechaVctoFin)
        Me.PanelPagos.Controls.Add(Me.ButtonRecalcular)
        Me.PanelPagos.Controls.Add(Me.Label8)
        Me.PanelPagos.Controls.Add(Me.Label2)
        Me.PanelPagos.Controls.Add(Me.Label23)
        Me.PanelPagos.Controls.Add(Me.LblMonedaTotPag)
        Me.PanelPagos.Controls.Add(Me.TxtTotalPagosPesos)
        Me.PanelPagos.Controls.Add(Me.TxtTotalPagos)
        Me.PanelPagos.Controls.Add(Me.Label29)
        Me.PanelPagos.Controls.Add(Me.DGVPagos)
        Me.PanelPagos.Controls.Add(Me.ButtonGrabarDatos)
        Me.PanelPagos.Location = New System.Drawing.Point(6, 328)
        Me.PanelPagos.Name = "PanelPagos"
        Me.PanelPagos.Size = New System.Drawing.Size(1143, 286)
        Me.PanelPagos.TabIndex = 170
        '
        'TxtPagadoReal
        '
        Me.TxtPagadoReal.Location = New System.Drawing.Point(992, 130)
        Me.TxtPagadoReal.MaxLength = 10
        Me.TxtPagadoReal.Name = "TxtPagadoReal"
        Me.TxtPagadoReal.ReadOnly = True
        Me.TxtPagadoReal.Size = New System.Drawing.Size(96, 20)
        Me.TxtPagadoReal.TabIndex = 777
        Me.TxtPagadoReal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPagadoReal.Visible = False
        '
        'TxtParidadAlVcto
        '
        Me.TxtParidadAlVcto.Location = New System.Drawing.Point(992, 104)
        Me.TxtParidadAlVcto.MaxLength = 10
        Me.TxtParidadAlVcto.Name = "TxtParidadAlVcto"
        Me.TxtParidadAlVcto.ReadOnly = True
        Me.TxtParidadAlVcto.Size = New System.Drawing.Size(96, 20)
        Me.TxtParidadAlVcto.TabIndex = 776
        Me.TxtParidadAlVcto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtParidadAlVcto.Visible = False
        '
        'TxtFechaVctoFin
        '
        Me.TxtFechaVctoFin.Location = New System.Drawing.Point(992, 78)
        Me.TxtFechaVctoFin.MaxLength = 10
        Me.TxtFechaVctoFin.Name = "TxtFechaVctoFin"
        Me.TxtFechaVctoFin.ReadOnly = True
        Me.TxtFechaVctoFin.Size = New System.Drawing.Size(96, 20)
        Me.TxtFechaVctoFin.TabIndex = 775
        Me.TxtFechaVctoFin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtFechaVctoFin.Visible = False
        '
        'ButtonRecalcular
        '
        Me.ButtonRecalcular.Location = New System.Drawing.Point(598, 250)
        Me.ButtonRecalcular.Name = "ButtonRecalcular"
        Me.ButtonRecalcular.Size = New System.Drawing.Size(72, 20)
        Me.ButtonRecalcular.TabIndex = 0
        Me.ButtonRecalcular.Text = "Recalcular"
        Me.ButtonRecalcular.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(657, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(308, 26)
        Me.Label8.TabIndex = 773
        Me.Label8.Text = "Datos del pago"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(288, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(369, 26)
        Me.Label2.TabIndex = 772
        Me.Label2.Text = "Recalculo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 13)
        Me.Label23.TabIndex = 771
        Me.Label23.Text = "PAGOS"
        '
        'LblMonedaTotPag
        '
        Me.LblMonedaTotPag.AutoSize = True
        Me.LblMonedaTotPag.Location = New System.Drawing.Point(344, 254)
        Me.LblMonedaTotPag.Name = "LblMonedaTotPag"
        Me.LblMonedaTotPag.Size = New System.Drawing.Size(21, 13)
        Me.LblMonedaTotPag.TabIndex = 770
        Me.LblMonedaTotPag.Text = "UF"
        Me.LblMonedaTotPag.Visible = False
        '
        'TxtTotalPagosPesos
        '
        Me.TxtTotalPagosPesos.Location = New System.Drawing.Point(473, 251)
        Me.TxtTotalPagosPesos.MaxLength = 10
        Me.TxtTotalPagosPesos.Name = "TxtTotalPagosPesos"
        Me.TxtTotalPagosPesos.ReadOnly = True
        Me.TxtTotalPagosPesos.Size = New System.Drawing.Size(96, 20)
        Me.TxtTotalPagosPesos.TabIndex = 767
        Me.TxtTotalPagosPesos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalPagos
        '
        Me.TxtTotalPagos.Location = New System.Drawing.Point(371, 251)
        Me.TxtTotalPagos.MaxLength = 10
        Me.TxtTotalPagos.Name = "TxtTotalPagos"
        Me.TxtTotalPagos.ReadOnly = True
        Me.TxtTotalPagos.Size = New System.Drawing.Size(96, 20)
        Me.TxtTotalPagos.TabIndex = 764
        Me.TxtTotalPagos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(303, 254)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(31, 13)
        Me.Label29.TabIndex = 763
        Me.Label29.Text = "Total"
        '
        'DGVPagos
        '
        Me.DGVPagos.AllowUserToAddRows = False
        Me.DGVPagos.AllowUserToDeleteRows = False
        Me.DGVPagos.AllowUserToOrderColumns = True
        Me.DGVPagos.AllowUserToResizeRows = False
        Me.DGVPagos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVPagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDetTesoreria, Me.IdTesoreria1, Me.IdDetFinan, Me.IdFinan, Me.Concepto, Me.FechaVctoFin, Me.ParidadAlVcto, Me.ValorCuota, Me.PagadoReal, Me.SaldoRecalculo, Me.ValorCuotaMPais, Me.Paridad, Me.FechaParidad, Me.ValorCuotaMProy})
        Me.DGVPagos.Location = New System.Drawing.Point(3, 32)
        Me.DGVPagos.MultiSelect = False
        Me.DGVPagos.Name = "DGVPagos"
        Me.DGVPagos.RowHeadersWidth = 10
        Me.DGVPagos.RowTemplate.Height = 15
        Me.DGVPagos.Size = New System.Drawing.Size(962, 209)
        Me.DGVPagos.TabIndex = 1
        '
        'IdDetTesoreria
        '
        Me.IdDetTesoreria.DataPropertyName = "IdDetTesoreria"
        Me.IdDetTesoreria.Frozen = True
        Me.IdDetTesoreria.HeaderText = "Id Pago"
        Me.IdDetTesoreria.Name = "IdDetTesoreria"
        Me.IdDetTesoreria.ReadOnly = True
        Me.IdDetTesoreria.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IdDetTesoreria.Visible = False
        Me.IdDetTesoreria.Width = 48
        '
        'IdTesoreria1
        '
        Me.IdTesoreria1.DataPropertyName = "IdTesoreria"
        Me.IdTesoreria1.HeaderText = "Id Tesor."
        Me.IdTesoreria1.Name = "IdTesoreria1"
        Me.IdTesoreria1.ReadOnly = True
        Me.IdTesoreria1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IdTesoreria1.Width = 54
        '
        'IdDetFinan
        '
        Me.IdDetFinan.DataPropertyName = "IdDetFinan"
        Me.IdDetFinan.HeaderText = "Id Finan."
        Me.IdDetFinan.Name = "IdDetFinan"
        Me.IdDetFinan.ReadOnly = True
        Me.IdDetFinan.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IdDetFinan.Width = 54
        '
        'IdFinan
        '
        Me.IdFinan.DataPropertyName = "IdFinan"
        Me.IdFinan.HeaderText = "IdFinan"
        Me.IdFinan.Name = "IdFinan"
        Me.IdFinan.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IdFinan.Visible = False
        '
        'Concepto
        '
        Me.Concepto.DataPropertyName = "Concepto"
        Me.Concepto.HeaderText = "Concepto"
        Me.Concepto.Name = "Concepto"
        Me.Concepto.ReadOnly = True
        '
        'FechaVctoFin
        '
        Me.FechaVctoFin.DataPropertyName = "FechaVctoFin"
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.FechaVctoFin.DefaultCellStyle = DataGridViewCellStyle9
        Me.FechaVctoFin.HeaderText = "F.Vcto."
        Me.FechaVctoFin.MaxInputLength = 10
        Me.FechaVctoFin.Name = "FechaVctoFin"
        Me.FechaVctoFin.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FechaVctoFin.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FechaVctoFin.Width = 69
        '
        'ParidadAlVcto
        '
        Me.ParidadAlVcto.DataPropertyName = "ParidadAlVcto"
        DataGridViewCellStyle10.Format = "n2"
        Me.ParidadAlVcto.DefaultCellStyle = DataGridViewCellStyle10
        Me.ParidadAlVcto.HeaderText = "Paridad al Vcto."
        Me.ParidadAlVcto.MaxInputLength = 8
        Me.ParidadAlVcto.Name = "ParidadAlVcto"
        Me.ParidadAlVcto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ParidadAlVcto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ParidadAlVcto.Width = 68
        '
        'ValorCuota
        '
        Me.ValorCuota.DataPropertyName = "ValorCuota"
        DataGridViewCellStyle11.Format = "n2"
        Me.ValorCuota.DefaultCellStyle = DataGridViewCellStyle11
        Me.ValorCuota.HeaderText = "Valor Cuota"
        Me.ValorCuota.Name = "ValorCuota"
        Me.ValorCuota.ReadOnly = True
        Me.ValorCuota.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValorCuota.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PagadoReal
        '
        Me.PagadoReal.DataPropertyName = "PagadoReal"
        DataGridViewCellStyle12.Format = "n2"
        Me.PagadoReal.DefaultCellStyle = DataGridViewCellStyle12
        Me.PagadoReal.HeaderText = "Pagado Real"
        Me.PagadoReal.Name = "PagadoReal"
        Me.PagadoReal.ReadOnly = True
        Me.PagadoReal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PagadoReal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SaldoRecalculo
        '
        Me.SaldoRecalculo.DataPropertyName = "SaldoRecalculo"
        DataGridViewCellStyle13.Format = "n2"
        Me.SaldoRecalculo.DefaultCellStyle = DataGridViewCellStyle13
        Me.SaldoRecalculo.HeaderText = "Saldo"
        Me.SaldoRecalculo.Name = "SaldoRecalculo"
        Me.SaldoRecalculo.ReadOnly = True
        Me.SaldoRecalculo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SaldoRecalculo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ValorCuotaMPais
        '
        Me.ValorCuotaMPais.DataPropertyName = "ValorCuotaMPais"
        DataGridViewCellStyle14.Format = "n0"
        Me.ValorCuotaMPais.DefaultCellStyle = DataGridViewCellStyle14
        Me.ValorCuotaMPais.HeaderText = "Pago"
        Me.ValorCuotaMPais.Name = "ValorCuotaMPais"
        Me.ValorCuotaMPais.ReadOnly = True
        Me.ValorCuotaMPais.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValorCuotaMPais.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValorCuotaMPais.Width = 80
        '
        'Paridad
        '
        Me.Paridad.DataPropertyName = "Paridad"
        DataGridViewCellStyle15.Format = "n2"
        Me.Paridad.DefaultCellStyle = DataGridViewCellStyle15
        Me.Paridad.HeaderText = "Paridad"
        Me.Paridad.Name = "Paridad"
        Me.Paridad.ReadOnly = True
        Me.Paridad.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Paridad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Paridad.Width = 75
        '
        'FechaParidad
        '
        Me.FechaParidad.DataPropertyName = "FechaParidad"
        Me.FechaParidad.HeaderText = "Fecha"
        Me.FechaParidad.Name = "FechaParidad"
        Me.FechaParidad.ReadOnly = True
        Me.FechaParidad.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FechaParidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FechaParidad.Width = 69
        '
        'ValorCuotaMProy
        '
        Me.ValorCuotaMProy.DataPropertyName = "ValorCuotaMProy"
        DataGridViewCellStyle16.Format = "n2"
        Me.ValorCuotaMProy.DefaultCellStyle = DataGridViewCellStyle16
        Me.ValorCuotaMProy.HeaderText = "Equivalente"
        Me.ValorCuotaMProy.Name = "ValorCuotaMProy"
        Me.ValorCuotaMProy.ReadOnly = True
        Me.ValorCuotaMProy.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValorCuotaMProy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValorCuotaMProy.Width = 80
        '
        'ButtonGrabarDatos
        '
        Me.ButtonGrabarDatos.Location = New System.Drawing.Point(693, 250)
        Me.ButtonGrabarDatos.Name = "ButtonGrabarDatos"
        Me.ButtonGrabarDatos.Size = New System.Drawing.Size(72, 20)
        Me.ButtonGrabarDatos.TabIndex = 2
        Me.ButtonGrabarDatos.Text = "Grabar"
        Me.ButtonGrabarDatos.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaAdmin)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.TxtEstadoAprobado)
        Me.PanelCabeza.Controls.Add(Me.TxtEstado)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.TxtNroMovto)
        Me.PanelCabeza.Controls.Add(Me.txtGlosa)
        Me.PanelCabeza.Controls.Add(Me.Label27)
        Me.PanelCabeza.Controls.Add(Me.TxtNroAdmin)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.TxtIdAdmin)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.LblMonedaTOTPais)
        Me.PanelCabeza.Controls.Add(Me.lblMonedaTotProy)
        Me.PanelCabeza.Controls.Add(Me.TxtTotal1)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtTotal)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.TxtTipo)
        Me.PanelCabeza.Controls.Add(Me.CbTipoMov)
        Me.PanelCabeza.Controls.Add(Me.LblAvisoRec)
        Me.PanelCabeza.Controls.Add(Me.DTPFecha)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Location = New System.Drawing.Point(6, 80)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1137, 33)
        Me.PanelCabeza.TabIndex = 169
        '
        'ButtonAyudaAdmin
        '
        Me.ButtonAyudaAdmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAdmin.Location = New System.Drawing.Point(101, 6)
        Me.ButtonAyudaAdmin.Name = "ButtonAyudaAdmin"
        Me.ButtonAyudaAdmin.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAdmin.TabIndex = 1
        Me.ButtonAyudaAdmin.Text = "?"
        Me.ButtonAyudaAdmin.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(987, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 774
        Me.Label5.Text = "Aprobado"
        Me.Label5.Visible = False
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(1046, 31)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 775
        Me.TxtEstadoAprobado.Visible = False
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(927, 30)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstado.TabIndex = 773
        Me.TxtEstado.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(868, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 772
        Me.Label4.Text = "Estado"
        Me.Label4.Visible = False
        '
        'TxtNroMovto
        '
        Me.TxtNroMovto.Enabled = False
        Me.TxtNroMovto.Location = New System.Drawing.Point(343, 30)
        Me.TxtNroMovto.MaxLength = 500
        Me.TxtNroMovto.Multiline = True
        Me.TxtNroMovto.Name = "TxtNroMovto"
        Me.TxtNroMovto.ReadOnly = True
        Me.TxtNroMovto.Size = New System.Drawing.Size(87, 21)
        Me.TxtNroMovto.TabIndex = 771
        Me.TxtNroMovto.Text = "TxtNroMovto"
        Me.TxtNroMovto.Visible = False
        '
        'txtGlosa
        '
        Me.txtGlosa.BackColor = System.Drawing.SystemColors.Control
        Me.txtGlosa.Enabled = False
        Me.txtGlosa.Location = New System.Drawing.Point(436, 30)
        Me.txtGlosa.MaxLength = 500
        Me.txtGlosa.Multiline = True
        Me.txtGlosa.Name = "txtGlosa"
        Me.txtGlosa.Size = New System.Drawing.Size(121, 21)
        Me.txtGlosa.TabIndex = 770
        Me.txtGlosa.Text = "txtGlosa"
        Me.txtGlosa.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(128, 9)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(54, 13)
        Me.Label27.TabIndex = 769
        Me.Label27.Text = "Nº Cliente"
        '
        'TxtNroAdmin
        '
        Me.TxtNroAdmin.Location = New System.Drawing.Point(185, 5)
        Me.TxtNroAdmin.Name = "TxtNroAdmin"
        Me.TxtNroAdmin.ReadOnly = True
        Me.TxtNroAdmin.Size = New System.Drawing.Size(30, 20)
        Me.TxtNroAdmin.TabIndex = 2
        Me.TxtNroAdmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(349, 5)
        Me.TxtNombre.MaxLength = 120
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(265, 20)
        Me.TxtNombre.TabIndex = 4
        '
        'TxtRut
        '
        Me.TxtRut.Enabled = False
        Me.TxtRut.Location = New System.Drawing.Point(273, 5)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.ReadOnly = True
        Me.TxtRut.Size = New System.Drawing.Size(69, 20)
        Me.TxtRut.TabIndex = 3
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Enabled = False
        Me.TxtIdAdmin.Location = New System.Drawing.Point(56, 5)
        Me.TxtIdAdmin.MaxLength = 20
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.ReadOnly = True
        Me.TxtIdAdmin.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdAdmin.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 767
        Me.Label6.Text = "NºAdmin."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(225, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 766
        Me.Label10.Text = "Rut Clte."
        '
        'LblMonedaTOTPais
        '
        Me.LblMonedaTOTPais.AutoSize = True
        Me.LblMonedaTOTPais.Location = New System.Drawing.Point(762, 34)
        Me.LblMonedaTOTPais.Name = "LblMonedaTOTPais"
        Me.LblMonedaTOTPais.Size = New System.Drawing.Size(13, 13)
        Me.LblMonedaTOTPais.TabIndex = 765
        Me.LblMonedaTOTPais.Text = "$"
        '
        'lblMonedaTotProy
        '
        Me.lblMonedaTotProy.AutoSize = True
        Me.lblMonedaTotProy.Location = New System.Drawing.Point(602, 34)
        Me.lblMonedaTotProy.Name = "lblMonedaTotProy"
        Me.lblMonedaTotProy.Size = New System.Drawing.Size(27, 13)
        Me.lblMonedaTotProy.TabIndex = 764
        Me.lblMonedaTotProy.Text = "U.F."
        '
        'TxtTotal1
        '
        Me.TxtTotal1.Enabled = False
        Me.TxtTotal1.Location = New System.Drawing.Point(783, 30)
        Me.TxtTotal1.MaxLength = 500
        Me.TxtTotal1.Multiline = True
        Me.TxtTotal1.Name = "TxtTotal1"
        Me.TxtTotal1.ReadOnly = True
        Me.TxtTotal1.Size = New System.Drawing.Size(87, 21)
        Me.TxtTotal1.TabIndex = 729
        Me.TxtTotal1.Text = "TxtTotal1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(734, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 728
        Me.Label7.Text = "Total"
        '
        'TxtTotal
        '
        Me.TxtTotal.Enabled = False
        Me.TxtTotal.Location = New System.Drawing.Point(637, 30)
        Me.TxtTotal.MaxLength = 500
        Me.TxtTotal.Multiline = True
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(87, 21)
        Me.TxtTotal.TabIndex = 727
        Me.TxtTotal.Text = "TxtTotal"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(574, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 726
        Me.Label3.Text = "Total"
        '
        'TxtTipo
        '
        Me.TxtTipo.AutoSize = True
        Me.TxtTipo.Location = New System.Drawing.Point(749, 9)
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.Size = New System.Drawing.Size(55, 13)
        Me.TxtTipo.TabIndex = 725
        Me.TxtTipo.Text = "Tipo Mov."
        '
        'CbTipoMov
        '
        Me.CbTipoMov.BackColor = System.Drawing.SystemColors.Control
        Me.CbTipoMov.Enabled = False
        Me.CbTipoMov.FormattingEnabled = True
        Me.CbTipoMov.Location = New System.Drawing.Point(808, 5)
        Me.CbTipoMov.Name = "CbTipoMov"
        Me.CbTipoMov.Size = New System.Drawing.Size(78, 21)
        Me.CbTipoMov.TabIndex = 6
        '
        'LblAvisoRec
        '
        Me.LblAvisoRec.AutoSize = True
        Me.LblAvisoRec.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoRec.Location = New System.Drawing.Point(75, 178)
        Me.LblAvisoRec.Name = "LblAvisoRec"
        Me.LblAvisoRec.Size = New System.Drawing.Size(0, 13)
        Me.LblAvisoRec.TabIndex = 295
        '
        'DTPFecha
        '
        Me.DTPFecha.Enabled = False
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(665, 6)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(81, 20)
        Me.DTPFecha.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(622, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Fecha"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(24, 11)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 168
        Me.LblAccion.Text = "Accion"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(931, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 23)
        Me.Label1.TabIndex = 164
        Me.Label1.Text = "Recalculo"
        '
        'LblAvisoSaldo
        '
        Me.LblAvisoSaldo.AutoSize = True
        Me.LblAvisoSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoSaldo.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoSaldo.Location = New System.Drawing.Point(14, 617)
        Me.LblAvisoSaldo.Name = "LblAvisoSaldo"
        Me.LblAvisoSaldo.Size = New System.Drawing.Size(0, 13)
        Me.LblAvisoSaldo.TabIndex = 279
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1109, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtIdFinanciamiento
        '
        Me.TxtIdFinanciamiento.Enabled = False
        Me.TxtIdFinanciamiento.Location = New System.Drawing.Point(302, 53)
        Me.TxtIdFinanciamiento.MaxLength = 20
        Me.TxtIdFinanciamiento.Name = "TxtIdFinanciamiento"
        Me.TxtIdFinanciamiento.ReadOnly = True
        Me.TxtIdFinanciamiento.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdFinanciamiento.TabIndex = 666
        Me.TxtIdFinanciamiento.Visible = False
        '
        'TxtIdTesoreria
        '
        Me.TxtIdTesoreria.Enabled = False
        Me.TxtIdTesoreria.Location = New System.Drawing.Point(347, 53)
        Me.TxtIdTesoreria.MaxLength = 20
        Me.TxtIdTesoreria.Name = "TxtIdTesoreria"
        Me.TxtIdTesoreria.ReadOnly = True
        Me.TxtIdTesoreria.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdTesoreria.TabIndex = 664
        Me.TxtIdTesoreria.Visible = False
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Enabled = False
        Me.TxtIdPer.Location = New System.Drawing.Point(392, 53)
        Me.TxtIdPer.MaxLength = 20
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdPer.TabIndex = 667
        Me.TxtIdPer.Visible = False
        '
        'PanelFinanciamiento
        '
        Me.PanelFinanciamiento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFinanciamiento.Controls.Add(Me.Label12)
        Me.PanelFinanciamiento.Controls.Add(Me.DGVParametros)
        Me.PanelFinanciamiento.Location = New System.Drawing.Point(6, 119)
        Me.PanelFinanciamiento.Name = "PanelFinanciamiento"
        Me.PanelFinanciamiento.Size = New System.Drawing.Size(587, 203)
        Me.PanelFinanciamiento.TabIndex = 755
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 13)
        Me.Label12.TabIndex = 766
        Me.Label12.Text = "FINANCIAMIENTO"
        '
        'DGVParametros
        '
        Me.DGVParametros.AllowUserToAddRows = False
        Me.DGVParametros.AllowUserToDeleteRows = False
        Me.DGVParametros.AllowUserToOrderColumns = True
        Me.DGVParametros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVParametros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParametros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdFinanciamiento, Me.IdDetFinanciamiento, Me.Nombre, Me.FechaVcto, Me.Valor, Me.valorpagado, Me.Saldo})
        Me.DGVParametros.Location = New System.Drawing.Point(6, 23)
        Me.DGVParametros.MultiSelect = False
        Me.DGVParametros.Name = "DGVParametros"
        Me.DGVParametros.RowHeadersWidth = 10
        Me.DGVParametros.RowTemplate.Height = 15
        Me.DGVParametros.Size = New System.Drawing.Size(563, 173)
        Me.DGVParametros.TabIndex = 712
        '
        'TxtNroFinanciamiento
        '
        Me.TxtNroFinanciamiento.Enabled = False
        Me.TxtNroFinanciamiento.Location = New System.Drawing.Point(505, 53)
        Me.TxtNroFinanciamiento.MaxLength = 20
        Me.TxtNroFinanciamiento.Name = "TxtNroFinanciamiento"
        Me.TxtNroFinanciamiento.ReadOnly = True
        Me.TxtNroFinanciamiento.Size = New System.Drawing.Size(39, 20)
        Me.TxtNroFinanciamiento.TabIndex = 756
        Me.TxtNroFinanciamiento.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 641)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1273, 23)
        Me.PictureBox4.TabIndex = 167
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 48)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1243, 29)
        Me.PictureBox3.TabIndex = 166
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1243, 76)
        Me.PictureBox2.TabIndex = 165
        Me.PictureBox2.TabStop = False
        '
        'TxtIdDetTesoreria
        '
        Me.TxtIdDetTesoreria.Enabled = False
        Me.TxtIdDetTesoreria.Location = New System.Drawing.Point(550, 53)
        Me.TxtIdDetTesoreria.MaxLength = 20
        Me.TxtIdDetTesoreria.Name = "TxtIdDetTesoreria"
        Me.TxtIdDetTesoreria.ReadOnly = True
        Me.TxtIdDetTesoreria.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdDetTesoreria.TabIndex = 781
        Me.TxtIdDetTesoreria.Visible = False
        '
        'txtIdDetFinanciamiento
        '
        Me.txtIdDetFinanciamiento.Enabled = False
        Me.txtIdDetFinanciamiento.Location = New System.Drawing.Point(595, 53)
        Me.txtIdDetFinanciamiento.MaxLength = 20
        Me.txtIdDetFinanciamiento.Name = "txtIdDetFinanciamiento"
        Me.txtIdDetFinanciamiento.ReadOnly = True
        Me.txtIdDetFinanciamiento.Size = New System.Drawing.Size(39, 20)
        Me.txtIdDetFinanciamiento.TabIndex = 782
        Me.txtIdDetFinanciamiento.Visible = False
        '
        'IdFinanciamiento
        '
        Me.IdFinanciamiento.DataPropertyName = "IdFinanciamiento"
        Me.IdFinanciamiento.HeaderText = "IdFinanciamiento"
        Me.IdFinanciamiento.Name = "IdFinanciamiento"
        Me.IdFinanciamiento.ReadOnly = True
        Me.IdFinanciamiento.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IdFinanciamiento.Visible = False
        Me.IdFinanciamiento.Width = 15
        '
        'IdDetFinanciamiento
        '
        Me.IdDetFinanciamiento.DataPropertyName = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento.HeaderText = "Id Finan."
        Me.IdDetFinanciamiento.Name = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento.ReadOnly = True
        Me.IdDetFinanciamiento.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IdDetFinanciamiento.Width = 54
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "NombreFinanciamiento"
        Me.Nombre.HeaderText = "Concepto"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'FechaVcto
        '
        Me.FechaVcto.DataPropertyName = "fechavcto"
        DataGridViewCellStyle17.Format = "d"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.FechaVcto.DefaultCellStyle = DataGridViewCellStyle17
        Me.FechaVcto.HeaderText = "F.Vcto."
        Me.FechaVcto.Name = "FechaVcto"
        Me.FechaVcto.ReadOnly = True
        Me.FechaVcto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FechaVcto.Width = 69
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "n2"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle18
        Me.Valor.HeaderText = "Total "
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'valorpagado
        '
        Me.valorpagado.DataPropertyName = "Valorpagado"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "n2"
        Me.valorpagado.DefaultCellStyle = DataGridViewCellStyle19
        Me.valorpagado.HeaderText = "Pagado"
        Me.valorpagado.Name = "valorpagado"
        Me.valorpagado.ReadOnly = True
        Me.valorpagado.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle20.Format = "n2"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle20
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'FormVIRecalculo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1155, 662)
        Me.Controls.Add(Me.txtIdDetFinanciamiento)
        Me.Controls.Add(Me.TxtIdDetTesoreria)
        Me.Controls.Add(Me.TxtNroFinanciamiento)
        Me.Controls.Add(Me.PanelFinanciamiento)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.TxtIdFinanciamiento)
        Me.Controls.Add(Me.TxtIdTesoreria)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAvisoSaldo)
        Me.Controls.Add(Me.PanelPagos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormVIRecalculo"
        Me.Text = "Recalculo"
        Me.PanelPagos.ResumeLayout(False)
        Me.PanelPagos.PerformLayout()
        CType(Me.DGVPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.PanelFinanciamiento.ResumeLayout(False)
        Me.PanelFinanciamiento.PerformLayout()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelPagos As System.Windows.Forms.Panel
    Friend WithEvents ButtonGrabarDatos As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents DTPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblAvisoSaldo As System.Windows.Forms.Label
    Friend WithEvents LblAvisoRec As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtIdFinanciamiento As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdTesoreria As System.Windows.Forms.TextBox
    Friend WithEvents TxtTipo As System.Windows.Forms.Label
    Friend WithEvents CbTipoMov As System.Windows.Forms.ComboBox
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtTotal As TextBox
    Friend WithEvents TxtTotal1 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents DGVPagos As DataGridView
    Friend WithEvents TxtTotalPagos As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents TxtTotalPagosPesos As TextBox
    Friend WithEvents PanelFinanciamiento As Panel
    Friend WithEvents DGVParametros As DataGridView
    Friend WithEvents TxtNroFinanciamiento As TextBox
    Friend WithEvents LblMonedaTOTPais As Label
    Friend WithEvents lblMonedaTotProy As Label
    Friend WithEvents TxtNroAdmin As TextBox
    Friend WithEvents TxtNombre As TextBox
    Friend WithEvents TxtRut As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents LblMonedaTotPag As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ButtonRecalcular As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents txtGlosa As TextBox
    Friend WithEvents TxtNroMovto As TextBox
    Friend WithEvents TxtIdDetTesoreria As TextBox
    Friend WithEvents txtIdDetFinanciamiento As TextBox
    Friend WithEvents TxtFechaVctoFin As TextBox
    Friend WithEvents TxtParidadAlVcto As TextBox
    Friend WithEvents TxtPagadoReal As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TxtEstadoAprobado As TextBox
    Friend WithEvents TxtEstado As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents IdDetTesoreria As DataGridViewTextBoxColumn
    Friend WithEvents IdTesoreria1 As DataGridViewTextBoxColumn
    Friend WithEvents IdDetFinan As DataGridViewTextBoxColumn
    Friend WithEvents IdFinan As DataGridViewTextBoxColumn
    Friend WithEvents Concepto As DataGridViewTextBoxColumn
    Friend WithEvents FechaVctoFin As DataGridViewTextBoxColumn
    Friend WithEvents ParidadAlVcto As DataGridViewTextBoxColumn
    Friend WithEvents ValorCuota As DataGridViewTextBoxColumn
    Friend WithEvents PagadoReal As DataGridViewTextBoxColumn
    Friend WithEvents SaldoRecalculo As DataGridViewTextBoxColumn
    Friend WithEvents ValorCuotaMPais As DataGridViewTextBoxColumn
    Friend WithEvents Paridad As DataGridViewTextBoxColumn
    Friend WithEvents FechaParidad As DataGridViewTextBoxColumn
    Friend WithEvents ValorCuotaMProy As DataGridViewTextBoxColumn
    Friend WithEvents ButtonAyudaAdmin As Button
    Friend WithEvents IdFinanciamiento As DataGridViewTextBoxColumn
    Friend WithEvents IdDetFinanciamiento As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
    Friend WithEvents FechaVcto As DataGridViewTextBoxColumn
    Friend WithEvents Valor As DataGridViewTextBoxColumn
    Friend WithEvents valorpagado As DataGridViewTextBoxColumn
    Friend WithEvents Saldo As DataGridViewTextBoxColumn
End Class
