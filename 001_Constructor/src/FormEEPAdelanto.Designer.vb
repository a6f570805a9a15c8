<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEPAdelanto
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelRecursos = New System.Windows.Forms.Panel
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonRecEditar = New System.Windows.Forms.Button
        Me.ButtonRecNueva = New System.Windows.Forms.Button
        Me.ButtonFacturar = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.TxtMoneda = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboTipoDev = New System.Windows.Forms.ComboBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.TxtNroContrato = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtFecha = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtIdEPAdmin = New System.Windows.Forms.TextBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.DGVAdelantos = New System.Windows.Forms.DataGridView
        Me.IdEPAdelanto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdEPAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Facturado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TxtTotalAdelantos = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DGVDetalle = New System.Windows.Forms.DataGridView
        Me.IdEPCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroEP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Adelanto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Anticipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Moneda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cambio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Suma1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descuento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PorcRetencion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Retencion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Neto1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Iva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RetencionIva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalEP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalFacturado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalFactRetencion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.PanelDevolucion = New System.Windows.Forms.Panel
        Me.TxtDevolucion6 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtDevolucion5 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtDevolucion4 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtDevolucion3 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtDevolucion2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtDevolucion1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVAdelantos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDevolucion.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(491, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(350, 23)
        Me.Label12.TabIndex = 239
        Me.Label12.Text = "Adelantos de Estados de Pago Edicion"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(799, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 13)
        Me.Label6.TabIndex = 254
        Me.Label6.Text = "Edición de Líneas"
        '
        'PanelRecursos
        '
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(800, 194)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(82, 95)
        Me.PanelRecursos.TabIndex = 250
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(3, 59)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 10
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(3, 33)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 9
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(3, 7)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 8
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'ButtonFacturar
        '
        Me.ButtonFacturar.Location = New System.Drawing.Point(805, 295)
        Me.ButtonFacturar.Name = "ButtonFacturar"
        Me.ButtonFacturar.Size = New System.Drawing.Size(63, 25)
        Me.ButtonFacturar.TabIndex = 133
        Me.ButtonFacturar.Text = "Facturar"
        Me.ButtonFacturar.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoDev)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.TxtNroContrato)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtFecha)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtIdEPAdmin)
        Me.PanelCabeza.Location = New System.Drawing.Point(7, 81)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(693, 91)
        Me.PanelCabeza.TabIndex = 249
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(73, 62)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(101, 20)
        Me.TxtMoneda.TabIndex = 621
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 63)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 620
        Me.Label15.Text = "Moneda"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(495, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(172, 13)
        Me.Label4.TabIndex = 143
        Me.Label4.Text = "Metodo de devolucion de adelanto"
        '
        'ComboTipoDev
        '
        Me.ComboTipoDev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDev.FormattingEnabled = True
        Me.ComboTipoDev.Location = New System.Drawing.Point(490, 34)
        Me.ComboTipoDev.Name = "ComboTipoDev"
        Me.ComboTipoDev.Size = New System.Drawing.Size(188, 21)
        Me.ComboTipoDev.TabIndex = 142
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(190, 39)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 141
        Me.LabelObra.Text = "Obra"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(255, 36)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(228, 20)
        Me.TxtObra.TabIndex = 140
        '
        'TxtNroContrato
        '
        Me.TxtNroContrato.Location = New System.Drawing.Point(75, 10)
        Me.TxtNroContrato.Name = "TxtNroContrato"
        Me.TxtNroContrato.ReadOnly = True
        Me.TxtNroContrato.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroContrato.TabIndex = 134
        Me.TxtNroContrato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(190, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 139
        Me.Label19.Text = "Contratista"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(255, 10)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(228, 20)
        Me.TxtNombre.TabIndex = 2
        '
        'TxtFecha
        '
        Me.TxtFecha.Location = New System.Drawing.Point(75, 36)
        Me.TxtFecha.Name = "TxtFecha"
        Me.TxtFecha.ReadOnly = True
        Me.TxtFecha.Size = New System.Drawing.Size(86, 20)
        Me.TxtFecha.TabIndex = 137
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 136
        Me.Label18.Text = "Fecha"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 135
        Me.Label17.Text = "NºContrato"
        '
        'TxtIdEPAdmin
        '
        Me.TxtIdEPAdmin.Location = New System.Drawing.Point(127, 10)
        Me.TxtIdEPAdmin.Name = "TxtIdEPAdmin"
        Me.TxtIdEPAdmin.ReadOnly = True
        Me.TxtIdEPAdmin.Size = New System.Drawing.Size(47, 20)
        Me.TxtIdEPAdmin.TabIndex = 133
        Me.TxtIdEPAdmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEPAdmin.Visible = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(186, 55)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 245
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(729, 55)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 241
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(1, 573)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(924, 23)
        Me.PictureBox4.TabIndex = 248
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(819, 55)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 240
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DGVAdelantos
        '
        Me.DGVAdelantos.AllowUserToAddRows = False
        Me.DGVAdelantos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVAdelantos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAdelantos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdEPAdelanto, Me.IdEPAdmin, Me.Fecha, Me.Descripcion, Me.Neto, Me.IdCabeza, Me.TipoDoc, Me.NroDoc, Me.Facturado, Me.Saldo})
        Me.DGVAdelantos.Location = New System.Drawing.Point(7, 178)
        Me.DGVAdelantos.Name = "DGVAdelantos"
        Me.DGVAdelantos.ReadOnly = True
        Me.DGVAdelantos.Size = New System.Drawing.Size(786, 206)
        Me.DGVAdelantos.TabIndex = 242
        '
        'IdEPAdelanto
        '
        Me.IdEPAdelanto.DataPropertyName = "IdEPAdelanto"
        Me.IdEPAdelanto.HeaderText = "IdEPAdelanto"
        Me.IdEPAdelanto.Name = "IdEPAdelanto"
        Me.IdEPAdelanto.ReadOnly = True
        Me.IdEPAdelanto.Visible = False
        '
        'IdEPAdmin
        '
        Me.IdEPAdmin.DataPropertyName = "IdEPAdmin"
        Me.IdEPAdmin.HeaderText = "IdEPAdmin"
        Me.IdEPAdmin.Name = "IdEPAdmin"
        Me.IdEPAdmin.ReadOnly = True
        Me.IdEPAdmin.Visible = False
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 320
        '
        'Neto
        '
        Me.Neto.DataPropertyName = "Neto"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N0"
        Me.Neto.DefaultCellStyle = DataGridViewCellStyle1
        Me.Neto.HeaderText = "Neto"
        Me.Neto.Name = "Neto"
        Me.Neto.ReadOnly = True
        '
        'IdCabeza
        '
        Me.IdCabeza.DataPropertyName = "IdCabeza"
        Me.IdCabeza.HeaderText = "IdCabeza"
        Me.IdCabeza.Name = "IdCabeza"
        Me.IdCabeza.ReadOnly = True
        Me.IdCabeza.Visible = False
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo Doct."
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        Me.TipoDoc.Visible = False
        '
        'NroDoc
        '
        Me.NroDoc.DataPropertyName = "NroDoc"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NroDoc.DefaultCellStyle = DataGridViewCellStyle2
        Me.NroDoc.HeaderText = "NºDoct."
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        Me.NroDoc.Visible = False
        '
        'Facturado
        '
        Me.Facturado.DataPropertyName = "Facturado"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.Facturado.DefaultCellStyle = DataGridViewCellStyle3
        Me.Facturado.HeaderText = "Facturado"
        Me.Facturado.Name = "Facturado"
        Me.Facturado.ReadOnly = True
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle4
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 49)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(925, 29)
        Me.PictureBox3.TabIndex = 247
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(925, 76)
        Me.PictureBox2.TabIndex = 246
        Me.PictureBox2.TabStop = False
        '
        'TxtTotalAdelantos
        '
        Me.TxtTotalAdelantos.Location = New System.Drawing.Point(683, 390)
        Me.TxtTotalAdelantos.Name = "TxtTotalAdelantos"
        Me.TxtTotalAdelantos.ReadOnly = True
        Me.TxtTotalAdelantos.Size = New System.Drawing.Size(108, 20)
        Me.TxtTotalAdelantos.TabIndex = 257
        Me.TxtTotalAdelantos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(646, 393)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 256
        Me.Label5.Text = "Total"
        '
        'DGVDetalle
        '
        Me.DGVDetalle.AllowUserToAddRows = False
        Me.DGVDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdEPCabeza, Me.NroEP, Me.Desde, Me.Hasta, Me.Adelanto, Me.Anticipo, Me.Estado, Me.EstadoAprobado, Me.Moneda, Me.Cambio, Me.Suma1, Me.Descuento, Me.PorcRetencion, Me.Retencion, Me.Neto1, Me.Iva, Me.RetencionIva, Me.TotalEP, Me.TotalFacturado, Me.TotalFactRetencion})
        Me.DGVDetalle.Location = New System.Drawing.Point(12, 420)
        Me.DGVDetalle.Name = "DGVDetalle"
        Me.DGVDetalle.ReadOnly = True
        Me.DGVDetalle.Size = New System.Drawing.Size(465, 148)
        Me.DGVDetalle.TabIndex = 258
        '
        'IdEPCabeza
        '
        Me.IdEPCabeza.DataPropertyName = "IdEPCabeza"
        Me.IdEPCabeza.HeaderText = "IdEPCabeza"
        Me.IdEPCabeza.Name = "IdEPCabeza"
        Me.IdEPCabeza.ReadOnly = True
        Me.IdEPCabeza.Visible = False
        '
        'NroEP
        '
        Me.NroEP.DataPropertyName = "NroEP"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NroEP.DefaultCellStyle = DataGridViewCellStyle5
        Me.NroEP.HeaderText = "NroEP"
        Me.NroEP.Name = "NroEP"
        Me.NroEP.ReadOnly = True
        '
        'Desde
        '
        Me.Desde.DataPropertyName = "Desde"
        Me.Desde.HeaderText = "Desde"
        Me.Desde.Name = "Desde"
        Me.Desde.ReadOnly = True
        '
        'Hasta
        '
        Me.Hasta.DataPropertyName = "Hasta"
        Me.Hasta.HeaderText = "Hasta"
        Me.Hasta.Name = "Hasta"
        Me.Hasta.ReadOnly = True
        '
        'Adelanto
        '
        Me.Adelanto.DataPropertyName = "Adelanto"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.Adelanto.DefaultCellStyle = DataGridViewCellStyle6
        Me.Adelanto.HeaderText = "Adelanto"
        Me.Adelanto.Name = "Adelanto"
        Me.Adelanto.ReadOnly = True
        '
        'Anticipo
        '
        Me.Anticipo.DataPropertyName = "Anticipo"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.Anticipo.DefaultCellStyle = DataGridViewCellStyle7
        Me.Anticipo.HeaderText = "Anticipo"
        Me.Anticipo.Name = "Anticipo"
        Me.Anticipo.ReadOnly = True
        Me.Anticipo.Visible = False
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Visible = False
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "EstadoAprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Visible = False
        '
        'Moneda
        '
        Me.Moneda.DataPropertyName = "Moneda"
        Me.Moneda.HeaderText = "Moneda"
        Me.Moneda.Name = "Moneda"
        Me.Moneda.ReadOnly = True
        Me.Moneda.Visible = False
        '
        'Cambio
        '
        Me.Cambio.DataPropertyName = "Cambio"
        Me.Cambio.HeaderText = "Cambio"
        Me.Cambio.Name = "Cambio"
        Me.Cambio.ReadOnly = True
        Me.Cambio.Visible = False
        '
        'Suma1
        '
        Me.Suma1.DataPropertyName = "Suma"
        Me.Suma1.HeaderText = "Suma"
        Me.Suma1.Name = "Suma1"
        Me.Suma1.ReadOnly = True
        Me.Suma1.Visible = False
        '
        'Descuento
        '
        Me.Descuento.DataPropertyName = "Descuento"
        Me.Descuento.HeaderText = "Descuento"
        Me.Descuento.Name = "Descuento"
        Me.Descuento.ReadOnly = True
        Me.Descuento.Visible = False
        '
        'PorcRetencion
        '
        Me.PorcRetencion.DataPropertyName = "PorcRetencion"
        Me.PorcRetencion.HeaderText = "PorcRetencion"
        Me.PorcRetencion.Name = "PorcRetencion"
        Me.PorcRetencion.ReadOnly = True
        Me.PorcRetencion.Visible = False
        '
        'Retencion
        '
        Me.Retencion.DataPropertyName = "Retencion"
        Me.Retencion.HeaderText = "Retencion"
        Me.Retencion.Name = "Retencion"
        Me.Retencion.ReadOnly = True
        Me.Retencion.Visible = False
        '
        'Neto1
        '
        Me.Neto1.DataPropertyName = "Neto"
        Me.Neto1.HeaderText = "Neto"
        Me.Neto1.Name = "Neto1"
        Me.Neto1.ReadOnly = True
        Me.Neto1.Visible = False
        '
        'Iva
        '
        Me.Iva.DataPropertyName = "Iva"
        Me.Iva.HeaderText = "Iva"
        Me.Iva.Name = "Iva"
        Me.Iva.ReadOnly = True
        Me.Iva.Visible = False
        '
        'RetencionIva
        '
        Me.RetencionIva.DataPropertyName = "RetencionIva"
        Me.RetencionIva.HeaderText = "RetencionIva"
        Me.RetencionIva.Name = "RetencionIva"
        Me.RetencionIva.ReadOnly = True
        Me.RetencionIva.Visible = False
        '
        'TotalEP
        '
        Me.TotalEP.DataPropertyName = "TotalEP"
        Me.TotalEP.HeaderText = "TotalEP"
        Me.TotalEP.Name = "TotalEP"
        Me.TotalEP.ReadOnly = True
        Me.TotalEP.Visible = False
        '
        'TotalFacturado
        '
        Me.TotalFacturado.DataPropertyName = "TotalFacturado"
        Me.TotalFacturado.HeaderText = "TotalFacturado"
        Me.TotalFacturado.Name = "TotalFacturado"
        Me.TotalFacturado.ReadOnly = True
        Me.TotalFacturado.Visible = False
        '
        'TotalFactRetencion
        '
        Me.TotalFactRetencion.DataPropertyName = "TotalFactRetencion"
        Me.TotalFactRetencion.HeaderText = "TotalFactRetencion"
        Me.TotalFactRetencion.Name = "TotalFactRetencion"
        Me.TotalFactRetencion.ReadOnly = True
        Me.TotalFactRetencion.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 397)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 13)
        Me.Label2.TabIndex = 259
        Me.Label2.Text = "Devolucion de adelanto"
        '
        'PanelDevolucion
        '
        Me.PanelDevolucion.Controls.Add(Me.TxtDevolucion6)
        Me.PanelDevolucion.Controls.Add(Me.Label11)
        Me.PanelDevolucion.Controls.Add(Me.TxtDevolucion5)
        Me.PanelDevolucion.Controls.Add(Me.Label10)
        Me.PanelDevolucion.Controls.Add(Me.TxtDevolucion4)
        Me.PanelDevolucion.Controls.Add(Me.Label9)
        Me.PanelDevolucion.Controls.Add(Me.TxtDevolucion3)
        Me.PanelDevolucion.Controls.Add(Me.Label8)
        Me.PanelDevolucion.Controls.Add(Me.TxtDevolucion2)
        Me.PanelDevolucion.Controls.Add(Me.Label7)
        Me.PanelDevolucion.Controls.Add(Me.TxtDevolucion1)
        Me.PanelDevolucion.Controls.Add(Me.Label3)
        Me.PanelDevolucion.Location = New System.Drawing.Point(505, 420)
        Me.PanelDevolucion.Name = "PanelDevolucion"
        Me.PanelDevolucion.Size = New System.Drawing.Size(297, 147)
        Me.PanelDevolucion.TabIndex = 260
        '
        'TxtDevolucion6
        '
        Me.TxtDevolucion6.Location = New System.Drawing.Point(202, 123)
        Me.TxtDevolucion6.Name = "TxtDevolucion6"
        Me.TxtDevolucion6.ReadOnly = True
        Me.TxtDevolucion6.Size = New System.Drawing.Size(85, 20)
        Me.TxtDevolucion6.TabIndex = 269
        Me.TxtDevolucion6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(165, 13)
        Me.Label11.TabIndex = 268
        Me.Label11.Text = "Saldo a devolver al presente E.P."
        '
        'TxtDevolucion5
        '
        Me.TxtDevolucion5.Location = New System.Drawing.Point(201, 100)
        Me.TxtDevolucion5.Name = "TxtDevolucion5"
        Me.TxtDevolucion5.ReadOnly = True
        Me.TxtDevolucion5.Size = New System.Drawing.Size(85, 20)
        Me.TxtDevolucion5.TabIndex = 267
        Me.TxtDevolucion5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 103)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 13)
        Me.Label10.TabIndex = 266
        Me.Label10.Text = "Devuelto al E.P. anterior"
        '
        'TxtDevolucion4
        '
        Me.TxtDevolucion4.Location = New System.Drawing.Point(202, 77)
        Me.TxtDevolucion4.Name = "TxtDevolucion4"
        Me.TxtDevolucion4.ReadOnly = True
        Me.TxtDevolucion4.Size = New System.Drawing.Size(85, 20)
        Me.TxtDevolucion4.TabIndex = 265
        Me.TxtDevolucion4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(145, 13)
        Me.Label9.TabIndex = 264
        Me.Label9.Text = "Monto acumulado a devolver"
        '
        'TxtDevolucion3
        '
        Me.TxtDevolucion3.Location = New System.Drawing.Point(202, 54)
        Me.TxtDevolucion3.Name = "TxtDevolucion3"
        Me.TxtDevolucion3.ReadOnly = True
        Me.TxtDevolucion3.Size = New System.Drawing.Size(85, 20)
        Me.TxtDevolucion3.TabIndex = 263
        Me.TxtDevolucion3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 13)
        Me.Label8.TabIndex = 262
        Me.Label8.Text = "Porcentaje de avance"
        '
        'TxtDevolucion2
        '
        Me.TxtDevolucion2.Location = New System.Drawing.Point(201, 31)
        Me.TxtDevolucion2.Name = "TxtDevolucion2"
        Me.TxtDevolucion2.ReadOnly = True
        Me.TxtDevolucion2.Size = New System.Drawing.Size(85, 20)
        Me.TxtDevolucion2.TabIndex = 261
        Me.TxtDevolucion2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(165, 13)
        Me.Label7.TabIndex = 260
        Me.Label7.Text = "Monto avanzado al presente E.P."
        '
        'TxtDevolucion1
        '
        Me.TxtDevolucion1.Location = New System.Drawing.Point(201, 8)
        Me.TxtDevolucion1.Name = "TxtDevolucion1"
        Me.TxtDevolucion1.ReadOnly = True
        Me.TxtDevolucion1.Size = New System.Drawing.Size(85, 20)
        Me.TxtDevolucion1.TabIndex = 259
        Me.TxtDevolucion1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "Monto Asignacion"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(863, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(865, 90)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 410
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(865, 115)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 409
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(715, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 407
        Me.Label13.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(774, 116)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 408
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(774, 90)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstado.TabIndex = 406
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(715, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 405
        Me.Label14.Text = "Estado"
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(639, 54)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 411
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(471, 57)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 413
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(404, 56)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 412
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'FormEEPAdelanto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(906, 593)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.ButtonFacturar)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonEstado)
        Me.Controls.Add(Me.ButtonAprobado)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtEstadoAprobado)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PanelDevolucion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGVDetalle)
        Me.Controls.Add(Me.TxtTotalAdelantos)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.DGVAdelantos)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEEPAdelanto"
        Me.Text = "Adelantos de Estado de Pago"
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVAdelantos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDevolucion.ResumeLayout(False)
        Me.PanelDevolucion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelRecursos As System.Windows.Forms.Panel
    Friend WithEvents ButtonFacturar As System.Windows.Forms.Button
    Friend WithEvents ButtonRecBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonRecEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonRecNueva As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtFecha As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtNroContrato As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdEPAdmin As System.Windows.Forms.TextBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents DGVAdelantos As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoDev As System.Windows.Forms.ComboBox
    Friend WithEvents TxtTotalAdelantos As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DGVDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelDevolucion As System.Windows.Forms.Panel
    Friend WithEvents TxtDevolucion6 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtDevolucion5 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtDevolucion4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtDevolucion3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDevolucion2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtDevolucion1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents IdEPCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroEP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adelanto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anticipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Moneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cambio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Suma1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcRetencion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Retencion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Neto1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RetencionIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalEP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalFacturado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalFactRetencion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdEPAdelanto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdEPAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Facturado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonEstado As System.Windows.Forms.Button
    Friend WithEvents ButtonAprobado As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ButtonEnviar As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
End Class
