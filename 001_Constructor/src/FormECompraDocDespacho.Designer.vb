<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraDocDespacho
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
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ComboObra = New System.Windows.Forms.ComboBox()
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker()
        Me.ButtonSelecTodos = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonSelecReg = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroDespacho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UbicDocto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RazonSocial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Solicita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Giro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Direccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comuna = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Provincia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Suma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Exento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PanelNuevo = New System.Windows.Forms.Panel()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonAyudaUbic = New System.Windows.Forms.Button()
        Me.TxtUbicDoctoA = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtNroDespachoA = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtNroDespacho = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DTPHastaV = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesdeV = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtNroDoc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboDespacho = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonEscapar = New System.Windows.Forms.Button()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.lblRut = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonImpNomina = New System.Windows.Forms.Button()
        Me.ButtonExportarExcel = New System.Windows.Forms.Button()
        Me.ofdArchivo = New System.Windows.Forms.OpenFileDialog()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNuevo.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboObra
        '
        Me.ComboObra.Enabled = False
        Me.ComboObra.FormattingEnabled = True
        Me.ComboObra.Location = New System.Drawing.Point(92, 415)
        Me.ComboObra.Name = "ComboObra"
        Me.ComboObra.Size = New System.Drawing.Size(104, 21)
        Me.ComboObra.TabIndex = 163
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(92, 181)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(103, 20)
        Me.DTPHasta.TabIndex = 158
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(92, 157)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(103, 20)
        Me.DTPDesde.TabIndex = 157
        '
        'ButtonSelecTodos
        '
        Me.ButtonSelecTodos.Location = New System.Drawing.Point(897, 49)
        Me.ButtonSelecTodos.Name = "ButtonSelecTodos"
        Me.ButtonSelecTodos.Size = New System.Drawing.Size(111, 23)
        Me.ButtonSelecTodos.TabIndex = 166
        Me.ButtonSelecTodos.Text = "Selec.Todos"
        Me.ButtonSelecTodos.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 479)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1038, 32)
        Me.PictureBox4.TabIndex = 181
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(727, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(242, 23)
        Me.Label1.TabIndex = 179
        Me.Label1.Text = "Despacho de Documentos"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1038, 43)
        Me.PictureBox2.TabIndex = 178
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(114, 49)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 168
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(25, 49)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 167
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(92, 439)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 164
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 176
        Me.Label6.Text = "Fecha De"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(55, 187)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 177
        Me.Label3.Text = "A"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(22, 418)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 175
        Me.LabelObra.Text = "Obra"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(92, 258)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(104, 20)
        Me.TxtNombre.TabIndex = 160
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 261)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 172
        Me.Label8.Text = "Proveedor"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(13, 134)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(192, 345)
        Me.PictureBox1.TabIndex = 170
        Me.PictureBox1.TabStop = False
        '
        'ButtonSelecReg
        '
        Me.ButtonSelecReg.Location = New System.Drawing.Point(775, 49)
        Me.ButtonSelecReg.Name = "ButtonSelecReg"
        Me.ButtonSelecReg.Size = New System.Drawing.Size(111, 23)
        Me.ButtonSelecReg.TabIndex = 165
        Me.ButtonSelecReg.Text = "Selec.Registro"
        Me.ButtonSelecReg.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCabeza, Me.NroDespacho, Me.UbicDocto, Me.Obra, Me.Nombre, Me.RazonSocial, Me.Rut, Me.TipoDoc, Me.NroDoc, Me.FEmision, Me.FechaDoc, Me.FechaVence, Me.Total, Me.EstadoDoc, Me.EstadoAprobado, Me.Descripcion, Me.FormaPago, Me.Solicita, Me.Giro, Me.Direccion, Me.Comuna, Me.Provincia, Me.Suma, Me.Neto, Me.Exento, Me.Iva})
        Me.DGVBuscar.Location = New System.Drawing.Point(211, 131)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(816, 345)
        Me.DGVBuscar.TabIndex = 169
        '
        'IdCabeza
        '
        Me.IdCabeza.DataPropertyName = "IdCabeza"
        Me.IdCabeza.HeaderText = "IdCabeza"
        Me.IdCabeza.Name = "IdCabeza"
        Me.IdCabeza.ReadOnly = True
        Me.IdCabeza.Visible = False
        '
        'NroDespacho
        '
        Me.NroDespacho.DataPropertyName = "NroDespacho"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NroDespacho.DefaultCellStyle = DataGridViewCellStyle57
        Me.NroDespacho.HeaderText = "NºDesp."
        Me.NroDespacho.Name = "NroDespacho"
        Me.NroDespacho.ReadOnly = True
        Me.NroDespacho.Width = 50
        '
        'UbicDocto
        '
        Me.UbicDocto.DataPropertyName = "UbicDocto"
        Me.UbicDocto.HeaderText = "Ubic.Doct."
        Me.UbicDocto.Name = "UbicDocto"
        Me.UbicDocto.ReadOnly = True
        Me.UbicDocto.Width = 70
        '
        'Obra
        '
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.ReadOnly = True
        Me.Obra.Width = 55
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Proveedor"
        Me.Nombre.HeaderText = "Proveedor"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 150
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
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo Doct."
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        Me.TipoDoc.Width = 80
        '
        'NroDoc
        '
        Me.NroDoc.DataPropertyName = "NroDoc"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NroDoc.DefaultCellStyle = DataGridViewCellStyle58
        Me.NroDoc.HeaderText = "Numero"
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        Me.NroDoc.Width = 70
        '
        'FEmision
        '
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "F.Recepción"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 90
        '
        'FechaDoc
        '
        Me.FechaDoc.DataPropertyName = "FechaDoc"
        Me.FechaDoc.HeaderText = "F.Emisión"
        Me.FechaDoc.Name = "FechaDoc"
        Me.FechaDoc.ReadOnly = True
        Me.FechaDoc.Visible = False
        '
        'FechaVence
        '
        Me.FechaVence.DataPropertyName = "FechaVence"
        Me.FechaVence.HeaderText = "F.Vence"
        Me.FechaVence.Name = "FechaVence"
        Me.FechaVence.ReadOnly = True
        Me.FechaVence.Width = 90
        '
        'Total
        '
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle59.Format = "N0"
        Me.Total.DefaultCellStyle = DataGridViewCellStyle59
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        '
        'EstadoDoc
        '
        Me.EstadoDoc.DataPropertyName = "EstadoDoc"
        Me.EstadoDoc.HeaderText = "Estado"
        Me.EstadoDoc.Name = "EstadoDoc"
        Me.EstadoDoc.ReadOnly = True
        Me.EstadoDoc.Width = 90
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "Aprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Width = 90
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 200
        '
        'FormaPago
        '
        Me.FormaPago.DataPropertyName = "FormaPago"
        Me.FormaPago.HeaderText = "Forma de Pago"
        Me.FormaPago.Name = "FormaPago"
        Me.FormaPago.ReadOnly = True
        Me.FormaPago.Width = 150
        '
        'Solicita
        '
        Me.Solicita.DataPropertyName = "Solicita"
        Me.Solicita.HeaderText = "Solicita"
        Me.Solicita.Name = "Solicita"
        Me.Solicita.ReadOnly = True
        Me.Solicita.Visible = False
        Me.Solicita.Width = 150
        '
        'Giro
        '
        Me.Giro.DataPropertyName = "Giro"
        Me.Giro.HeaderText = "Giro"
        Me.Giro.Name = "Giro"
        Me.Giro.ReadOnly = True
        Me.Giro.Visible = False
        '
        'Direccion
        '
        Me.Direccion.DataPropertyName = "Direccion"
        Me.Direccion.HeaderText = "Direccion"
        Me.Direccion.Name = "Direccion"
        Me.Direccion.ReadOnly = True
        Me.Direccion.Visible = False
        '
        'Comuna
        '
        Me.Comuna.DataPropertyName = "Comuna"
        Me.Comuna.HeaderText = "Comuna"
        Me.Comuna.Name = "Comuna"
        Me.Comuna.ReadOnly = True
        Me.Comuna.Visible = False
        '
        'Provincia
        '
        Me.Provincia.DataPropertyName = "Provincia"
        Me.Provincia.HeaderText = "Provincia"
        Me.Provincia.Name = "Provincia"
        Me.Provincia.ReadOnly = True
        Me.Provincia.Visible = False
        '
        'Suma
        '
        Me.Suma.DataPropertyName = "Suma"
        Me.Suma.HeaderText = "Suma"
        Me.Suma.Name = "Suma"
        Me.Suma.ReadOnly = True
        Me.Suma.Visible = False
        '
        'Neto
        '
        Me.Neto.DataPropertyName = "Neto"
        Me.Neto.HeaderText = "Neto"
        Me.Neto.Name = "Neto"
        Me.Neto.ReadOnly = True
        Me.Neto.Visible = False
        '
        'Exento
        '
        Me.Exento.DataPropertyName = "Exento"
        Me.Exento.HeaderText = "Exento"
        Me.Exento.Name = "Exento"
        Me.Exento.ReadOnly = True
        Me.Exento.Visible = False
        '
        'Iva
        '
        Me.Iva.DataPropertyName = "Iva"
        Me.Iva.HeaderText = "Iva"
        Me.Iva.Name = "Iva"
        Me.Iva.ReadOnly = True
        Me.Iva.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(2066, 31)
        Me.PictureBox3.TabIndex = 180
        Me.PictureBox3.TabStop = False
        '
        'PanelNuevo
        '
        Me.PanelNuevo.Controls.Add(Me.ButtonGrabar)
        Me.PanelNuevo.Controls.Add(Me.ButtonAyudaUbic)
        Me.PanelNuevo.Controls.Add(Me.TxtUbicDoctoA)
        Me.PanelNuevo.Controls.Add(Me.Label28)
        Me.PanelNuevo.Controls.Add(Me.TxtNroDespachoA)
        Me.PanelNuevo.Controls.Add(Me.Label9)
        Me.PanelNuevo.Enabled = False
        Me.PanelNuevo.Location = New System.Drawing.Point(211, 81)
        Me.PanelNuevo.Name = "PanelNuevo"
        Me.PanelNuevo.Size = New System.Drawing.Size(693, 41)
        Me.PanelNuevo.TabIndex = 182
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(599, 7)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 177
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonAyudaUbic
        '
        Me.ButtonAyudaUbic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUbic.Location = New System.Drawing.Point(575, 9)
        Me.ButtonAyudaUbic.Name = "ButtonAyudaUbic"
        Me.ButtonAyudaUbic.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUbic.TabIndex = 174
        Me.ButtonAyudaUbic.Text = "?"
        Me.ButtonAyudaUbic.UseVisualStyleBackColor = True
        '
        'TxtUbicDoctoA
        '
        Me.TxtUbicDoctoA.Location = New System.Drawing.Point(373, 9)
        Me.TxtUbicDoctoA.Name = "TxtUbicDoctoA"
        Me.TxtUbicDoctoA.ReadOnly = True
        Me.TxtUbicDoctoA.Size = New System.Drawing.Size(196, 20)
        Me.TxtUbicDoctoA.TabIndex = 176
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(209, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(140, 13)
        Me.Label28.TabIndex = 175
        Me.Label28.Text = "Ubicacion final Documentos"
        '
        'TxtNroDespachoA
        '
        Me.TxtNroDespachoA.Location = New System.Drawing.Point(88, 9)
        Me.TxtNroDespachoA.Name = "TxtNroDespachoA"
        Me.TxtNroDespachoA.ReadOnly = True
        Me.TxtNroDespachoA.Size = New System.Drawing.Size(104, 20)
        Me.TxtNroDespachoA.TabIndex = 172
        Me.TxtNroDespachoA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 173
        Me.Label9.Text = "NºDespacho"
        '
        'TxtNroDespacho
        '
        Me.TxtNroDespacho.Location = New System.Drawing.Point(91, 360)
        Me.TxtNroDespacho.Name = "TxtNroDespacho"
        Me.TxtNroDespacho.Size = New System.Drawing.Size(103, 20)
        Me.TxtNroDespacho.TabIndex = 183
        Me.TxtNroDespacho.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 363)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 184
        Me.Label10.Text = "NºDesp."
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(91, 309)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(104, 21)
        Me.ComboTipoDoc.TabIndex = 185
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(21, 312)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 186
        Me.Label11.Text = "Tipo Doct."
        '
        'DTPHastaV
        '
        Me.DTPHastaV.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHastaV.Location = New System.Drawing.Point(91, 232)
        Me.DTPHastaV.Name = "DTPHastaV"
        Me.DTPHastaV.Size = New System.Drawing.Size(103, 20)
        Me.DTPHastaV.TabIndex = 188
        '
        'DTPDesdeV
        '
        Me.DTPDesdeV.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesdeV.Location = New System.Drawing.Point(91, 208)
        Me.DTPDesdeV.Name = "DTPDesdeV"
        Me.DTPDesdeV.Size = New System.Drawing.Size(103, 20)
        Me.DTPDesdeV.TabIndex = 187
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 214)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 189
        Me.Label2.Text = "F.Pago De"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(55, 238)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 13)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "A"
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.Location = New System.Drawing.Point(92, 334)
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(103, 20)
        Me.TxtNroDoc.TabIndex = 191
        Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 337)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 192
        Me.Label7.Text = "NºDoct."
        '
        'ComboDespacho
        '
        Me.ComboDespacho.FormattingEnabled = True
        Me.ComboDespacho.Location = New System.Drawing.Point(92, 387)
        Me.ComboDespacho.Name = "ComboDespacho"
        Me.ComboDespacho.Size = New System.Drawing.Size(104, 21)
        Me.ComboDespacho.TabIndex = 193
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 390)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 194
        Me.Label12.Text = "Estado"
        '
        'ButtonEscapar
        '
        Me.ButtonEscapar.Location = New System.Drawing.Point(910, 88)
        Me.ButtonEscapar.Name = "ButtonEscapar"
        Me.ButtonEscapar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEscapar.TabIndex = 195
        Me.ButtonEscapar.Text = "Terminar"
        Me.ButtonEscapar.UseVisualStyleBackColor = True
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(92, 284)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(104, 20)
        Me.TxtRut.TabIndex = 196
        '
        'lblRut
        '
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(21, 287)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(34, 13)
        Me.lblRut.TabIndex = 197
        Me.lblRut.Text = "lblRut"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(988, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(410, 49)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 405
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonEditar.Visible = False
        '
        'ButtonImpNomina
        '
        Me.ButtonImpNomina.Location = New System.Drawing.Point(203, 49)
        Me.ButtonImpNomina.Name = "ButtonImpNomina"
        Me.ButtonImpNomina.Size = New System.Drawing.Size(97, 23)
        Me.ButtonImpNomina.TabIndex = 406
        Me.ButtonImpNomina.Text = "Nomina de Pago"
        Me.ButtonImpNomina.UseVisualStyleBackColor = True
        '
        'ButtonExportarExcel
        '
        Me.ButtonExportarExcel.Location = New System.Drawing.Point(306, 49)
        Me.ButtonExportarExcel.Name = "ButtonExportarExcel"
        Me.ButtonExportarExcel.Size = New System.Drawing.Size(97, 23)
        Me.ButtonExportarExcel.TabIndex = 407
        Me.ButtonExportarExcel.Text = "Exportar Excel"
        Me.ButtonExportarExcel.UseVisualStyleBackColor = True
        '
        'FormECompraDocDespacho
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1038, 511)
        Me.Controls.Add(Me.ButtonExportarExcel)
        Me.Controls.Add(Me.ButtonImpNomina)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.lblRut)
        Me.Controls.Add(Me.ButtonEscapar)
        Me.Controls.Add(Me.ComboDespacho)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtNroDoc)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DTPHastaV)
        Me.Controls.Add(Me.DTPDesdeV)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtNroDespacho)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.PanelNuevo)
        Me.Controls.Add(Me.ComboObra)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.ButtonSelecTodos)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonSelecReg)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormECompraDocDespacho"
        Me.Text = "Despacho de Documentos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNuevo.ResumeLayout(False)
        Me.PanelNuevo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboObra As System.Windows.Forms.ComboBox
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonSelecTodos As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSelecReg As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelNuevo As System.Windows.Forms.Panel
    Friend WithEvents TxtNroDespachoA As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaUbic As System.Windows.Forms.Button
    Friend WithEvents TxtUbicDoctoA As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtNroDespacho As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DTPHastaV As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesdeV As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNroDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboDespacho As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButtonEscapar As System.Windows.Forms.Button
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents lblRut As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonImpNomina As System.Windows.Forms.Button
    Friend WithEvents ButtonExportarExcel As System.Windows.Forms.Button
    Friend WithEvents ofdArchivo As OpenFileDialog
    Friend WithEvents IdCabeza As DataGridViewTextBoxColumn
    Friend WithEvents NroDespacho As DataGridViewTextBoxColumn
    Friend WithEvents UbicDocto As DataGridViewTextBoxColumn
    Friend WithEvents Obra As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
    Friend WithEvents RazonSocial As DataGridViewTextBoxColumn
    Friend WithEvents Rut As DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As DataGridViewTextBoxColumn
    Friend WithEvents FEmision As DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As DataGridViewTextBoxColumn
    Friend WithEvents Total As DataGridViewTextBoxColumn
    Friend WithEvents EstadoDoc As DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As DataGridViewTextBoxColumn
    Friend WithEvents FormaPago As DataGridViewTextBoxColumn
    Friend WithEvents Solicita As DataGridViewTextBoxColumn
    Friend WithEvents Giro As DataGridViewTextBoxColumn
    Friend WithEvents Direccion As DataGridViewTextBoxColumn
    Friend WithEvents Comuna As DataGridViewTextBoxColumn
    Friend WithEvents Provincia As DataGridViewTextBoxColumn
    Friend WithEvents Suma As DataGridViewTextBoxColumn
    Friend WithEvents Neto As DataGridViewTextBoxColumn
    Friend WithEvents Exento As DataGridViewTextBoxColumn
    Friend WithEvents Iva As DataGridViewTextBoxColumn
End Class
