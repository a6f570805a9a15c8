Partial Class FormVCotizacionaE
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse en el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonTerminar = New System.Windows.Forms.Button
        Me.ButtonDuplicar = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonSubCategoria = New System.Windows.Forms.Button
        Me.ButtonCategoria = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.ComboSubCategoria = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ComboCategoria = New System.Windows.Forms.ComboBox
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstadoCotizacion = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtcorreocontacto = New System.Windows.Forms.TextBox
        Me.PanelTotales = New System.Windows.Forms.Panel
        Me.TxtTituloIva = New System.Windows.Forms.TextBox
        Me.TxtNotasCot = New System.Windows.Forms.RichTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtIva = New System.Windows.Forms.TextBox
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.TxtNeto = New System.Windows.Forms.TextBox
        Me.TxtExento = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtSuma = New System.Windows.Forms.TextBox
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.PanelRecursos = New System.Windows.Forms.Panel
        Me.ButtonDesdeRec = New System.Windows.Forms.Button
        Me.btnduplicarln = New System.Windows.Forms.Button
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonRecEditar = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ComboVendedor = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ButtonAyudaSuc = New System.Windows.Forms.Button
        Me.TxtCambio = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button
        Me.TxtMoneda = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ButtonAyudaFormaPago = New System.Windows.Forms.Button
        Me.TxtFormaPago = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtNombreSucursal = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.TxtAtencion = New System.Windows.Forms.TextBox
        Me.ButtonAyudaAtencion = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtIdAtencion = New System.Windows.Forms.TextBox
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.DTPFechaVence = New System.Windows.Forms.DateTimePicker
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.TxtNroCotObra = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdCotizacion = New System.Windows.Forms.TextBox
        Me.TxtSucursal = New System.Windows.Forms.TextBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.DGVRecursos = New System.Windows.Forms.DataGridView
        Me.IdCotizacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idRec2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Costo2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdCotizacionDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.margenn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tipo2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Margenn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabDetalle = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtSubTotal = New System.Windows.Forms.TextBox
        Me.txtMargen2 = New System.Windows.Forms.TextBox
        Me.txtMargen1 = New System.Windows.Forms.TextBox
        Me.txtPrecio = New System.Windows.Forms.TextBox
        Me.txtCosto = New System.Windows.Forms.TextBox
        Me.DGVMargen = New System.Windows.Forms.DataGridView
        Me.idCotizacion2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdCotizacionDet2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Código = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreMargen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnidadMargen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantidadMargen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoMargen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostoMargen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Margen1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Margen2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescMargen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecioMargen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.DGVCondiciones = New System.Windows.Forms.DataGridView
        Me.PanelIncremeto = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtLineas = New System.Windows.Forms.TextBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.BotonAceptarIncremento = New System.Windows.Forms.Button
        Me.ButtonExportNV = New System.Windows.Forms.Button
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idCondicion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreCond = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotasCond = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1.SuspendLayout()
        Me.PanelTotales.SuspendLayout()
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDetalle.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DGVMargen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.DGVCondiciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIncremeto.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1103, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 430
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonTerminar
        '
        Me.ButtonTerminar.Location = New System.Drawing.Point(639, 54)
        Me.ButtonTerminar.Name = "ButtonTerminar"
        Me.ButtonTerminar.Size = New System.Drawing.Size(76, 20)
        Me.ButtonTerminar.TabIndex = 29
        Me.ButtonTerminar.Text = "Terminar"
        Me.ButtonTerminar.UseVisualStyleBackColor = True
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(776, 54)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 30
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonSubCategoria)
        Me.Panel1.Controls.Add(Me.ButtonCategoria)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.ComboSubCategoria)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.ComboCategoria)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.TxtEstadoCotizacion)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(1102, 83)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(245, 177)
        Me.Panel1.TabIndex = 425
        '
        'ButtonSubCategoria
        '
        Me.ButtonSubCategoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSubCategoria.Location = New System.Drawing.Point(214, 139)
        Me.ButtonSubCategoria.Name = "ButtonSubCategoria"
        Me.ButtonSubCategoria.Size = New System.Drawing.Size(18, 19)
        Me.ButtonSubCategoria.TabIndex = 15
        Me.ButtonSubCategoria.Text = "?"
        Me.ButtonSubCategoria.UseVisualStyleBackColor = True
        '
        'ButtonCategoria
        '
        Me.ButtonCategoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCategoria.Location = New System.Drawing.Point(214, 92)
        Me.ButtonCategoria.Name = "ButtonCategoria"
        Me.ButtonCategoria.Size = New System.Drawing.Size(18, 19)
        Me.ButtonCategoria.TabIndex = 13
        Me.ButtonCategoria.Text = "?"
        Me.ButtonCategoria.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(18, 120)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 13)
        Me.Label28.TabIndex = 620
        Me.Label28.Text = "Tipo Cotización"
        '
        'ComboSubCategoria
        '
        Me.ComboSubCategoria.FormattingEnabled = True
        Me.ComboSubCategoria.Location = New System.Drawing.Point(21, 139)
        Me.ComboSubCategoria.Name = "ComboSubCategoria"
        Me.ComboSubCategoria.Size = New System.Drawing.Size(187, 21)
        Me.ComboSubCategoria.TabIndex = 14
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(19, 73)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 13)
        Me.Label26.TabIndex = 618
        Me.Label26.Text = "Categoría"
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(167, 16)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 134
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ComboCategoria
        '
        Me.ComboCategoria.FormattingEnabled = True
        Me.ComboCategoria.Location = New System.Drawing.Point(21, 92)
        Me.ComboCategoria.Name = "ComboCategoria"
        Me.ComboCategoria.Size = New System.Drawing.Size(187, 21)
        Me.ComboCategoria.TabIndex = 12
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(167, 45)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 133
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(77, 45)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 139
        '
        'TxtEstadoCotizacion
        '
        Me.TxtEstadoCotizacion.Location = New System.Drawing.Point(77, 16)
        Me.TxtEstadoCotizacion.Name = "TxtEstadoCotizacion"
        Me.TxtEstadoCotizacion.ReadOnly = True
        Me.TxtEstadoCotizacion.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoCotizacion.TabIndex = 138
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        '
        'txtcorreocontacto
        '
        Me.txtcorreocontacto.Location = New System.Drawing.Point(95, 123)
        Me.txtcorreocontacto.MaxLength = 30
        Me.txtcorreocontacto.Name = "txtcorreocontacto"
        Me.txtcorreocontacto.ReadOnly = True
        Me.txtcorreocontacto.Size = New System.Drawing.Size(363, 20)
        Me.txtcorreocontacto.TabIndex = 134
        '
        'PanelTotales
        '
        Me.PanelTotales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelTotales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTotales.Controls.Add(Me.TxtTituloIva)
        Me.PanelTotales.Controls.Add(Me.TxtNotasCot)
        Me.PanelTotales.Controls.Add(Me.Label13)
        Me.PanelTotales.Controls.Add(Me.Label20)
        Me.PanelTotales.Controls.Add(Me.Label17)
        Me.PanelTotales.Controls.Add(Me.Label11)
        Me.PanelTotales.Controls.Add(Me.TxtIva)
        Me.PanelTotales.Controls.Add(Me.TxtTotal)
        Me.PanelTotales.Controls.Add(Me.TxtNeto)
        Me.PanelTotales.Controls.Add(Me.TxtExento)
        Me.PanelTotales.Controls.Add(Me.Label10)
        Me.PanelTotales.Controls.Add(Me.TxtSuma)
        Me.PanelTotales.Location = New System.Drawing.Point(3, 581)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(1219, 55)
        Me.PanelTotales.TabIndex = 424
        '
        'TxtTituloIva
        '
        Me.TxtTituloIva.Location = New System.Drawing.Point(923, 2)
        Me.TxtTituloIva.MaxLength = 15
        Me.TxtTituloIva.Name = "TxtTituloIva"
        Me.TxtTituloIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtTituloIva.TabIndex = 145
        '
        'TxtNotasCot
        '
        Me.TxtNotasCot.Location = New System.Drawing.Point(39, 8)
        Me.TxtNotasCot.MaxLength = 100000
        Me.TxtNotasCot.Name = "TxtNotasCot"
        Me.TxtNotasCot.Size = New System.Drawing.Size(588, 40)
        Me.TxtNotasCot.TabIndex = 20
        Me.TxtNotasCot.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 150
        Me.Label13.Text = "Notas"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(1013, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Total"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(738, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Neto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(829, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Exento"
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(923, 25)
        Me.TxtIva.MaxLength = 15
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtIva.TabIndex = 143
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(1014, 25)
        Me.TxtTotal.MaxLength = 15
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotal.TabIndex = 144
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(741, 25)
        Me.TxtNeto.MaxLength = 15
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNeto.TabIndex = 141
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtExento
        '
        Me.TxtExento.Location = New System.Drawing.Point(832, 25)
        Me.TxtExento.MaxLength = 15
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.ReadOnly = True
        Me.TxtExento.Size = New System.Drawing.Size(85, 20)
        Me.TxtExento.TabIndex = 142
        Me.TxtExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(648, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Suma"
        '
        'TxtSuma
        '
        Me.TxtSuma.Location = New System.Drawing.Point(650, 25)
        Me.TxtSuma.MaxLength = 15
        Me.TxtSuma.Name = "TxtSuma"
        Me.TxtSuma.ReadOnly = True
        Me.TxtSuma.Size = New System.Drawing.Size(85, 20)
        Me.TxtSuma.TabIndex = 140
        Me.TxtSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(989, 54)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 22
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(414, 54)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 28
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(344, 55)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 27
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelRecursos
        '
        Me.PanelRecursos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonDesdeRec)
        Me.PanelRecursos.Controls.Add(Me.btnduplicarln)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Location = New System.Drawing.Point(1232, 292)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(115, 117)
        Me.PanelRecursos.TabIndex = 423
        '
        'ButtonDesdeRec
        '
        Me.ButtonDesdeRec.Location = New System.Drawing.Point(5, 3)
        Me.ButtonDesdeRec.Name = "ButtonDesdeRec"
        Me.ButtonDesdeRec.Size = New System.Drawing.Size(102, 29)
        Me.ButtonDesdeRec.TabIndex = 18
        Me.ButtonDesdeRec.Text = "Desde Recursos"
        Me.ButtonDesdeRec.UseVisualStyleBackColor = True
        '
        'btnduplicarln
        '
        Me.btnduplicarln.Enabled = False
        Me.btnduplicarln.Location = New System.Drawing.Point(6, 84)
        Me.btnduplicarln.Name = "btnduplicarln"
        Me.btnduplicarln.Size = New System.Drawing.Size(101, 20)
        Me.btnduplicarln.TabIndex = 430
        Me.btnduplicarln.Text = "Duplicar Linea"
        Me.btnduplicarln.UseVisualStyleBackColor = True
        Me.btnduplicarln.Visible = False
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(6, 61)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(101, 20)
        Me.ButtonRecBorrar.TabIndex = 20
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(6, 37)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(101, 20)
        Me.ButtonRecEditar.TabIndex = 19
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ComboVendedor)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaSuc)
        Me.PanelCabeza.Controls.Add(Me.txtcorreocontacto)
        Me.PanelCabeza.Controls.Add(Me.TxtCambio)
        Me.PanelCabeza.Controls.Add(Me.Label23)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMoneda)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaFormaPago)
        Me.PanelCabeza.Controls.Add(Me.TxtFormaPago)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreSucursal)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.TxtAtencion)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaAtencion)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.TxtIdAtencion)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaVence)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtNroCotObra)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdCotizacion)
        Me.PanelCabeza.Controls.Add(Me.TxtSucursal)
        Me.PanelCabeza.Location = New System.Drawing.Point(1, 80)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1095, 180)
        Me.PanelCabeza.TabIndex = 422
        '
        'ComboVendedor
        '
        Me.ComboVendedor.FormattingEnabled = True
        Me.ComboVendedor.Location = New System.Drawing.Point(635, 150)
        Me.ComboVendedor.Name = "ComboVendedor"
        Me.ComboVendedor.Size = New System.Drawing.Size(363, 21)
        Me.ComboVendedor.TabIndex = 11
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(547, 155)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 13)
        Me.Label29.TabIndex = 620
        Me.Label29.Text = "Vendedor"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 126)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 13)
        Me.Label19.TabIndex = 615
        Me.Label19.Text = "Email Contacto"
        '
        'ButtonAyudaSuc
        '
        Me.ButtonAyudaSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaSuc.Location = New System.Drawing.Point(464, 152)
        Me.ButtonAyudaSuc.Name = "ButtonAyudaSuc"
        Me.ButtonAyudaSuc.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaSuc.TabIndex = 6
        Me.ButtonAyudaSuc.Text = "?"
        Me.ButtonAyudaSuc.UseVisualStyleBackColor = True
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(905, 123)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(93, 20)
        Me.TxtCambio.TabIndex = 10
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(856, 125)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 149
        Me.Label23.Text = "Cambio"
        '
        'ButtonAyudaMoneda
        '
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(828, 122)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMoneda.TabIndex = 9
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(635, 123)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(188, 20)
        Me.TxtMoneda.TabIndex = 137
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(547, 126)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 145
        Me.Label22.Text = "Moneda"
        '
        'ButtonAyudaFormaPago
        '
        Me.ButtonAyudaFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFormaPago.Location = New System.Drawing.Point(1004, 95)
        Me.ButtonAyudaFormaPago.Name = "ButtonAyudaFormaPago"
        Me.ButtonAyudaFormaPago.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaFormaPago.TabIndex = 8
        Me.ButtonAyudaFormaPago.Text = "?"
        Me.ButtonAyudaFormaPago.UseVisualStyleBackColor = True
        '
        'TxtFormaPago
        '
        Me.TxtFormaPago.Location = New System.Drawing.Point(635, 95)
        Me.TxtFormaPago.MaxLength = 40
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.ReadOnly = True
        Me.TxtFormaPago.Size = New System.Drawing.Size(363, 20)
        Me.TxtFormaPago.TabIndex = 136
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(547, 98)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 13)
        Me.Label21.TabIndex = 142
        Me.Label21.Text = "Forma de Pago"
        '
        'TxtNombreSucursal
        '
        Me.TxtNombreSucursal.Location = New System.Drawing.Point(95, 151)
        Me.TxtNombreSucursal.MaxLength = 100
        Me.TxtNombreSucursal.Name = "TxtNombreSucursal"
        Me.TxtNombreSucursal.ReadOnly = True
        Me.TxtNombreSucursal.Size = New System.Drawing.Size(363, 20)
        Me.TxtNombreSucursal.TabIndex = 139
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 155)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 140
        Me.Label9.Text = "Dirección"
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(464, 38)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 4
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtAtencion
        '
        Me.TxtAtencion.Location = New System.Drawing.Point(95, 95)
        Me.TxtAtencion.Name = "TxtAtencion"
        Me.TxtAtencion.ReadOnly = True
        Me.TxtAtencion.Size = New System.Drawing.Size(363, 20)
        Me.TxtAtencion.TabIndex = 133
        '
        'ButtonAyudaAtencion
        '
        Me.ButtonAyudaAtencion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAtencion.Location = New System.Drawing.Point(464, 95)
        Me.ButtonAyudaAtencion.Name = "ButtonAyudaAtencion"
        Me.ButtonAyudaAtencion.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAtencion.TabIndex = 5
        Me.ButtonAyudaAtencion.Text = "?"
        Me.ButtonAyudaAtencion.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 98)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "Contacto"
        '
        'TxtIdAtencion
        '
        Me.TxtIdAtencion.Location = New System.Drawing.Point(73, 95)
        Me.TxtIdAtencion.Name = "TxtIdAtencion"
        Me.TxtIdAtencion.ReadOnly = True
        Me.TxtIdAtencion.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAtencion.TabIndex = 135
        Me.TxtIdAtencion.Visible = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(95, 67)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(362, 20)
        Me.TxtNombre.TabIndex = 132
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "Nombre Cliente"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(95, 39)
        Me.TxtRut.MaxLength = 15
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(363, 20)
        Me.TxtRut.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Rut"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(74, 38)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer.TabIndex = 131
        Me.TxtIdPer.Visible = False
        '
        'DTPFechaVence
        '
        Me.DTPFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVence.Location = New System.Drawing.Point(251, 11)
        Me.DTPFechaVence.Name = "DTPFechaVence"
        Me.DTPFechaVence.Size = New System.Drawing.Size(91, 20)
        Me.DTPFechaVence.TabIndex = 2
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(95, 11)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(91, 20)
        Me.DTPFEmision.TabIndex = 1
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(786, 11)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(212, 20)
        Me.TxtObra.TabIndex = 135
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(729, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Sucursal"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(635, 38)
        Me.TxtDescripcion.MaxLength = 100000
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(363, 46)
        Me.TxtDescripcion.TabIndex = 7
        '
        'TxtNroCotObra
        '
        Me.TxtNroCotObra.Enabled = False
        Me.TxtNroCotObra.Location = New System.Drawing.Point(635, 11)
        Me.TxtNroCotObra.MaxLength = 15
        Me.TxtNroCotObra.Name = "TxtNroCotObra"
        Me.TxtNroCotObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroCotObra.TabIndex = 0
        Me.TxtNroCotObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(547, 42)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Descripcion"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "F.Emision"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(198, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "F.Vence"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(547, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero"
        '
        'TxtIdCotizacion
        '
        Me.TxtIdCotizacion.Location = New System.Drawing.Point(629, 11)
        Me.TxtIdCotizacion.Name = "TxtIdCotizacion"
        Me.TxtIdCotizacion.ReadOnly = True
        Me.TxtIdCotizacion.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdCotizacion.TabIndex = 125
        Me.TxtIdCotizacion.Visible = False
        '
        'TxtSucursal
        '
        Me.TxtSucursal.Location = New System.Drawing.Point(75, 152)
        Me.TxtSucursal.Name = "TxtSucursal"
        Me.TxtSucursal.ReadOnly = True
        Me.TxtSucursal.Size = New System.Drawing.Size(57, 20)
        Me.TxtSucursal.TabIndex = 141
        Me.TxtSucursal.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 11)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 421
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(98, 54)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 25
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(170, 54)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 26
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(26, 54)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 24
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(863, 54)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 23
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 643)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1359, 29)
        Me.PictureBox4.TabIndex = 420
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1059, 54)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 21
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCotizacion, Me.idRec2, Me.Costo2, Me.IdCotizacionDet, Me.IdRec, Me.Nombre, Me.Unidad, Me.Cantidad, Me.Precio, Me.DescDet, Me.margenn1, Me.tipo2, Me.Margenn2, Me.SubTot, Me.Notas})
        Me.DGVRecursos.Location = New System.Drawing.Point(6, 5)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.RowHeadersWidth = 11
        Me.DGVRecursos.Size = New System.Drawing.Size(1197, 263)
        Me.DGVRecursos.TabIndex = 17
        '
        'IdCotizacion
        '
        Me.IdCotizacion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.IdCotizacion.DataPropertyName = "IdCotizacion"
        Me.IdCotizacion.HeaderText = "IdCotizacion"
        Me.IdCotizacion.MinimumWidth = 100
        Me.IdCotizacion.Name = "IdCotizacion"
        Me.IdCotizacion.ReadOnly = True
        Me.IdCotizacion.Visible = False
        '
        'idRec2
        '
        Me.idRec2.DataPropertyName = "idRec"
        Me.idRec2.HeaderText = "idRec"
        Me.idRec2.Name = "idRec2"
        Me.idRec2.ReadOnly = True
        Me.idRec2.Visible = False
        '
        'Costo2
        '
        Me.Costo2.DataPropertyName = "Costo"
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Costo2.DefaultCellStyle = DataGridViewCellStyle8
        Me.Costo2.HeaderText = "Costo"
        Me.Costo2.Name = "Costo2"
        Me.Costo2.ReadOnly = True
        Me.Costo2.Visible = False
        '
        'IdCotizacionDet
        '
        Me.IdCotizacionDet.DataPropertyName = "IdCotizacionDet"
        Me.IdCotizacionDet.HeaderText = "IdCotizacionDet"
        Me.IdCotizacionDet.Name = "IdCotizacionDet"
        Me.IdCotizacionDet.ReadOnly = True
        Me.IdCotizacionDet.Visible = False
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.FillWeight = 91.37058!
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.MinimumWidth = 60
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 60
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.FillWeight = 296.9763!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 195
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.FillWeight = 61.49236!
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.MinimumWidth = 40
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 80
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.FillWeight = 70.79438!
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.MinimumWidth = 65
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 65
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle2
        Me.Precio.FillWeight = 78.8881!
        Me.Precio.HeaderText = "Precio"
        Me.Precio.MinimumWidth = 85
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 85
        '
        'DescDet
        '
        Me.DescDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DescDet.DataPropertyName = "DescDet"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.DescDet.DefaultCellStyle = DataGridViewCellStyle3
        Me.DescDet.FillWeight = 47.68352!
        Me.DescDet.HeaderText = "Desc.%"
        Me.DescDet.MinimumWidth = 65
        Me.DescDet.Name = "DescDet"
        Me.DescDet.ReadOnly = True
        Me.DescDet.Width = 65
        '
        'margenn1
        '
        Me.margenn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.margenn1.DataPropertyName = "margen1"
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.margenn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.margenn1.HeaderText = "margen1"
        Me.margenn1.Name = "margenn1"
        Me.margenn1.ReadOnly = True
        Me.margenn1.Visible = False
        '
        'tipo2
        '
        Me.tipo2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tipo2.DataPropertyName = "tipo"
        Me.tipo2.HeaderText = "tipo"
        Me.tipo2.Name = "tipo2"
        Me.tipo2.ReadOnly = True
        Me.tipo2.Visible = False
        '
        'Margenn2
        '
        Me.Margenn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Margenn2.DataPropertyName = "Margen2"
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Margenn2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Margenn2.HeaderText = "Margen2"
        Me.Margenn2.Name = "Margenn2"
        Me.Margenn2.ReadOnly = True
        Me.Margenn2.Visible = False
        '
        'SubTot
        '
        Me.SubTot.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTot.DataPropertyName = "SubTot"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.SubTot.DefaultCellStyle = DataGridViewCellStyle6
        Me.SubTot.FillWeight = 76.35808!
        Me.SubTot.HeaderText = "SubTotal"
        Me.SubTot.MinimumWidth = 80
        Me.SubTot.Name = "SubTot"
        Me.SubTot.ReadOnly = True
        Me.SubTot.Width = 80
        '
        'Notas
        '
        Me.Notas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.FillWeight = 173.8466!
        Me.Notas.HeaderText = "Notas"
        Me.Notas.MinimumWidth = 114
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        Me.Notas.Width = 400
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(843, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 23)
        Me.Label1.TabIndex = 417
        Me.Label1.Text = "Cotización de Venta Edición"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 48)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1359, 29)
        Me.PictureBox3.TabIndex = 419
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1359, 48)
        Me.PictureBox2.TabIndex = 418
        Me.PictureBox2.TabStop = False
        '
        'TabDetalle
        '
        Me.TabDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabDetalle.Controls.Add(Me.TabPage1)
        Me.TabDetalle.Controls.Add(Me.TabPage2)
        Me.TabDetalle.Controls.Add(Me.TabPage3)
        Me.TabDetalle.Location = New System.Drawing.Point(3, 270)
        Me.TabDetalle.Name = "TabDetalle"
        Me.TabDetalle.SelectedIndex = 0
        Me.TabDetalle.Size = New System.Drawing.Size(1223, 300)
        Me.TabDetalle.TabIndex = 16
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DGVRecursos)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1215, 274)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Productos"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.txtSubTotal)
        Me.TabPage2.Controls.Add(Me.txtMargen2)
        Me.TabPage2.Controls.Add(Me.txtMargen1)
        Me.TabPage2.Controls.Add(Me.txtPrecio)
        Me.TabPage2.Controls.Add(Me.txtCosto)
        Me.TabPage2.Controls.Add(Me.DGVMargen)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1215, 274)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Margen"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(1076, 229)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(50, 13)
        Me.Label30.TabIndex = 21
        Me.Label30.Text = "SubTotal"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(755, 229)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 13)
        Me.Label25.TabIndex = 20
        Me.Label25.Text = "Gastos Grales."
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(969, 229)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Precio"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(648, 229)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Costo"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(862, 229)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 13)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Utilidades"
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubTotal.Location = New System.Drawing.Point(1079, 248)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtSubTotal.TabIndex = 150
        '
        'txtMargen2
        '
        Me.txtMargen2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMargen2.Location = New System.Drawing.Point(865, 248)
        Me.txtMargen2.Name = "txtMargen2"
        Me.txtMargen2.Size = New System.Drawing.Size(100, 20)
        Me.txtMargen2.TabIndex = 148
        '
        'txtMargen1
        '
        Me.txtMargen1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMargen1.Location = New System.Drawing.Point(758, 248)
        Me.txtMargen1.Name = "txtMargen1"
        Me.txtMargen1.Size = New System.Drawing.Size(100, 20)
        Me.txtMargen1.TabIndex = 147
        '
        'txtPrecio
        '
        Me.txtPrecio.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrecio.Location = New System.Drawing.Point(972, 248)
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(100, 20)
        Me.txtPrecio.TabIndex = 149
        '
        'txtCosto
        '
        Me.txtCosto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCosto.Location = New System.Drawing.Point(651, 248)
        Me.txtCosto.Name = "txtCosto"
        Me.txtCosto.Size = New System.Drawing.Size(100, 20)
        Me.txtCosto.TabIndex = 146
        '
        'DGVMargen
        '
        Me.DGVMargen.AllowUserToAddRows = False
        Me.DGVMargen.AllowUserToDeleteRows = False
        Me.DGVMargen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVMargen.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVMargen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVMargen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idCotizacion2, Me.IdCotizacionDet2, Me.Código, Me.NombreMargen, Me.UnidadMargen, Me.CantidadMargen, Me.TipoMargen, Me.CostoMargen, Me.Margen1, Me.Margen2, Me.DescMargen, Me.PrecioMargen, Me.SubTotal, Me.Notas2})
        Me.DGVMargen.Location = New System.Drawing.Point(8, 6)
        Me.DGVMargen.Name = "DGVMargen"
        Me.DGVMargen.ReadOnly = True
        Me.DGVMargen.RowHeadersWidth = 11
        Me.DGVMargen.Size = New System.Drawing.Size(1199, 220)
        Me.DGVMargen.TabIndex = 16
        '
        'idCotizacion2
        '
        Me.idCotizacion2.DataPropertyName = "idCotizacion"
        Me.idCotizacion2.HeaderText = "idCotizacion"
        Me.idCotizacion2.Name = "idCotizacion2"
        Me.idCotizacion2.ReadOnly = True
        Me.idCotizacion2.Visible = False
        '
        'IdCotizacionDet2
        '
        Me.IdCotizacionDet2.DataPropertyName = "IdCotizacionDet"
        Me.IdCotizacionDet2.HeaderText = "IdCotizacionDet"
        Me.IdCotizacionDet2.Name = "IdCotizacionDet2"
        Me.IdCotizacionDet2.ReadOnly = True
        Me.IdCotizacionDet2.Visible = False
        '
        'Código
        '
        Me.Código.DataPropertyName = "idRec"
        Me.Código.HeaderText = "Código"
        Me.Código.MinimumWidth = 60
        Me.Código.Name = "Código"
        Me.Código.ReadOnly = True
        Me.Código.Width = 60
        '
        'NombreMargen
        '
        Me.NombreMargen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreMargen.DataPropertyName = "Nombre"
        Me.NombreMargen.HeaderText = "Nombre"
        Me.NombreMargen.MinimumWidth = 195
        Me.NombreMargen.Name = "NombreMargen"
        Me.NombreMargen.ReadOnly = True
        '
        'UnidadMargen
        '
        Me.UnidadMargen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UnidadMargen.DataPropertyName = "Unidad"
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.UnidadMargen.DefaultCellStyle = DataGridViewCellStyle7
        Me.UnidadMargen.HeaderText = "Unidad"
        Me.UnidadMargen.Name = "UnidadMargen"
        Me.UnidadMargen.ReadOnly = True
        '
        'CantidadMargen
        '
        Me.CantidadMargen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantidadMargen.DataPropertyName = "Cantidad"
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.CantidadMargen.DefaultCellStyle = DataGridViewCellStyle9
        Me.CantidadMargen.HeaderText = "Cantidad"
        Me.CantidadMargen.Name = "CantidadMargen"
        Me.CantidadMargen.ReadOnly = True
        '
        'TipoMargen
        '
        Me.TipoMargen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TipoMargen.DataPropertyName = "Tipo"
        Me.TipoMargen.HeaderText = "Tipo"
        Me.TipoMargen.MinimumWidth = 50
        Me.TipoMargen.Name = "TipoMargen"
        Me.TipoMargen.ReadOnly = True
        '
        'CostoMargen
        '
        Me.CostoMargen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CostoMargen.DataPropertyName = "Costo"
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.CostoMargen.DefaultCellStyle = DataGridViewCellStyle10
        Me.CostoMargen.HeaderText = "Costo"
        Me.CostoMargen.Name = "CostoMargen"
        Me.CostoMargen.ReadOnly = True
        '
        'Margen1
        '
        Me.Margen1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Margen1.DataPropertyName = "Margen1"
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Margen1.DefaultCellStyle = DataGridViewCellStyle11
        Me.Margen1.HeaderText = "Gastos Generales"
        Me.Margen1.Name = "Margen1"
        Me.Margen1.ReadOnly = True
        '
        'Margen2
        '
        Me.Margen2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Margen2.DataPropertyName = "Margen2"
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Margen2.DefaultCellStyle = DataGridViewCellStyle12
        Me.Margen2.HeaderText = "Utilidades"
        Me.Margen2.Name = "Margen2"
        Me.Margen2.ReadOnly = True
        '
        'DescMargen
        '
        Me.DescMargen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DescMargen.DataPropertyName = "DescDet"
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.DescMargen.DefaultCellStyle = DataGridViewCellStyle13
        Me.DescMargen.HeaderText = "Desc.%"
        Me.DescMargen.Name = "DescMargen"
        Me.DescMargen.ReadOnly = True
        '
        'PrecioMargen
        '
        Me.PrecioMargen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PrecioMargen.DataPropertyName = "Precio"
        DataGridViewCellStyle14.Format = "N0"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.PrecioMargen.DefaultCellStyle = DataGridViewCellStyle14
        Me.PrecioMargen.HeaderText = "Precio"
        Me.PrecioMargen.Name = "PrecioMargen"
        Me.PrecioMargen.ReadOnly = True
        '
        'SubTotal
        '
        Me.SubTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SubTotal.DataPropertyName = "SubTot"
        DataGridViewCellStyle15.Format = "N0"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.SubTotal.DefaultCellStyle = DataGridViewCellStyle15
        Me.SubTotal.HeaderText = "SubTotal"
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.ReadOnly = True
        '
        'Notas2
        '
        Me.Notas2.DataPropertyName = "Notas"
        Me.Notas2.HeaderText = "Notas"
        Me.Notas2.Name = "Notas2"
        Me.Notas2.ReadOnly = True
        Me.Notas2.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.DGVCondiciones)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1215, 274)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Condiciones"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'DGVCondiciones
        '
        Me.DGVCondiciones.AllowUserToAddRows = False
        Me.DGVCondiciones.AllowUserToDeleteRows = False
        Me.DGVCondiciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCondiciones.BackgroundColor = System.Drawing.SystemColors.ActiveBorder
        Me.DGVCondiciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCondiciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sel, Me.Orden, Me.idCondicion, Me.NombreCond, Me.NotasCond})
        Me.DGVCondiciones.Location = New System.Drawing.Point(8, 6)
        Me.DGVCondiciones.Name = "DGVCondiciones"
        Me.DGVCondiciones.Size = New System.Drawing.Size(1199, 262)
        Me.DGVCondiciones.TabIndex = 1
        '
        'PanelIncremeto
        '
        Me.PanelIncremeto.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelIncremeto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIncremeto.Controls.Add(Me.Button3)
        Me.PanelIncremeto.Controls.Add(Me.Label27)
        Me.PanelIncremeto.Controls.Add(Me.TxtLineas)
        Me.PanelIncremeto.Controls.Add(Me.PictureBox9)
        Me.PanelIncremeto.Controls.Add(Me.PictureBox10)
        Me.PanelIncremeto.Controls.Add(Me.BotonAceptarIncremento)
        Me.PanelIncremeto.Location = New System.Drawing.Point(411, 264)
        Me.PanelIncremeto.Name = "PanelIncremeto"
        Me.PanelIncremeto.Size = New System.Drawing.Size(316, 145)
        Me.PanelIncremeto.TabIndex = 619
        Me.PanelIncremeto.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(278, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(31, 20)
        Me.Button3.TabIndex = 188
        Me.Button3.Text = "X"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(11, 47)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 13)
        Me.Label27.TabIndex = 187
        Me.Label27.Text = "Lineas"
        '
        'TxtLineas
        '
        Me.TxtLineas.Location = New System.Drawing.Point(116, 44)
        Me.TxtLineas.MaxLength = 15
        Me.TxtLineas.Name = "TxtLineas"
        Me.TxtLineas.Size = New System.Drawing.Size(91, 20)
        Me.TxtLineas.TabIndex = 186
        Me.TxtLineas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox9.Location = New System.Drawing.Point(-4, 0)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox9.TabIndex = 181
        Me.PictureBox9.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Location = New System.Drawing.Point(-4, 114)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox10.TabIndex = 182
        Me.PictureBox10.TabStop = False
        '
        'BotonAceptarIncremento
        '
        Me.BotonAceptarIncremento.Location = New System.Drawing.Point(217, 77)
        Me.BotonAceptarIncremento.Name = "BotonAceptarIncremento"
        Me.BotonAceptarIncremento.Size = New System.Drawing.Size(64, 20)
        Me.BotonAceptarIncremento.TabIndex = 179
        Me.BotonAceptarIncremento.Text = "Aceptar"
        Me.BotonAceptarIncremento.UseVisualStyleBackColor = True
        '
        'ButtonExportNV
        '
        Me.ButtonExportNV.Location = New System.Drawing.Point(1169, 54)
        Me.ButtonExportNV.Name = "ButtonExportNV"
        Me.ButtonExportNV.Size = New System.Drawing.Size(132, 20)
        Me.ButtonExportNV.TabIndex = 620
        Me.ButtonExportNV.Text = "Generar Nota de Venta"
        Me.ButtonExportNV.UseVisualStyleBackColor = True
        Me.ButtonExportNV.Visible = False
        '
        'Sel
        '
        Me.Sel.FillWeight = 50.0!
        Me.Sel.HeaderText = "Sel"
        Me.Sel.Name = "Sel"
        Me.Sel.Width = 50
        '
        'Orden
        '
        Me.Orden.DataPropertyName = "orden"
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.Width = 50
        '
        'idCondicion
        '
        Me.idCondicion.DataPropertyName = "idCondicion"
        Me.idCondicion.HeaderText = "idCondicion"
        Me.idCondicion.Name = "idCondicion"
        Me.idCondicion.ReadOnly = True
        Me.idCondicion.Visible = False
        '
        'NombreCond
        '
        Me.NombreCond.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreCond.DataPropertyName = "Nombre"
        Me.NombreCond.FillWeight = 200.0!
        Me.NombreCond.HeaderText = "Nombre"
        Me.NombreCond.MinimumWidth = 200
        Me.NombreCond.Name = "NombreCond"
        Me.NombreCond.ReadOnly = True
        Me.NombreCond.Width = 246
        '
        'NotasCond
        '
        Me.NotasCond.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NotasCond.DataPropertyName = "Descripcion"
        Me.NotasCond.FillWeight = 500.0!
        Me.NotasCond.HeaderText = "Notas"
        Me.NotasCond.MinimumWidth = 450
        Me.NotasCond.Name = "NotasCond"
        Me.NotasCond.ReadOnly = True
        '
        'FormVCotizacionaE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1359, 672)
        Me.Controls.Add(Me.ButtonExportNV)
        Me.Controls.Add(Me.PanelIncremeto)
        Me.Controls.Add(Me.TabDetalle)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonTerminar)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MinimizeBox = False
        Me.Name = "FormVCotizacionaE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cotización de Venta"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDetalle.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DGVMargen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DGVCondiciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIncremeto.ResumeLayout(False)
        Me.PanelIncremeto.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
