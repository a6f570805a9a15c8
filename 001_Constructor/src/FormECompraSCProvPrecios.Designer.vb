<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraSCProvPrecios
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
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.txtMonedaProv = New System.Windows.Forms.TextBox()
        Me.txtDireccionAtiende = New System.Windows.Forms.TextBox()
        Me.txtSucursalAtiende = New System.Windows.Forms.TextBox()
        Me.txtLugarPago = New System.Windows.Forms.TextBox()
        Me.txtFormaPago = New System.Windows.Forms.TextBox()
        Me.txtNotasProveedor = New System.Windows.Forms.TextBox()
        Me.txtCel_Atiende = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFono_Atiende = New System.Windows.Forms.TextBox()
        Me.txtEmail_Atiende = New System.Windows.Forms.TextBox()
        Me.txtAtiende = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtIdSCotCabezaProv = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TxtNroCotObra = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtIdSCotCabeza = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.IdSCotDetalleProv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdSCotDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonPrecios = New System.Windows.Forms.Button()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtIva = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtMoneda = New System.Windows.Forms.TextBox()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TextBox13)
        Me.PanelCabeza.Controls.Add(Me.txtMonedaProv)
        Me.PanelCabeza.Controls.Add(Me.txtDireccionAtiende)
        Me.PanelCabeza.Controls.Add(Me.txtSucursalAtiende)
        Me.PanelCabeza.Controls.Add(Me.txtLugarPago)
        Me.PanelCabeza.Controls.Add(Me.txtFormaPago)
        Me.PanelCabeza.Controls.Add(Me.txtNotasProveedor)
        Me.PanelCabeza.Controls.Add(Me.txtCel_Atiende)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.txtFono_Atiende)
        Me.PanelCabeza.Controls.Add(Me.txtEmail_Atiende)
        Me.PanelCabeza.Controls.Add(Me.txtAtiende)
        Me.PanelCabeza.Controls.Add(Me.TextBox2)
        Me.PanelCabeza.Controls.Add(Me.Label20)
        Me.PanelCabeza.Controls.Add(Me.TxtIdSCotCabezaProv)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TextBox1)
        Me.PanelCabeza.Controls.Add(Me.TxtNroCotObra)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtIdSCotCabeza)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Location = New System.Drawing.Point(13, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1248, 137)
        Me.PanelCabeza.TabIndex = 137
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(1141, 31)
        Me.TextBox13.MaxLength = 100
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(89, 20)
        Me.TextBox13.TabIndex = 153
        '
        'txtMonedaProv
        '
        Me.txtMonedaProv.Enabled = False
        Me.txtMonedaProv.Location = New System.Drawing.Point(1141, 79)
        Me.txtMonedaProv.MaxLength = 100
        Me.txtMonedaProv.Name = "txtMonedaProv"
        Me.txtMonedaProv.ReadOnly = True
        Me.txtMonedaProv.Size = New System.Drawing.Size(89, 20)
        Me.txtMonedaProv.TabIndex = 152
        '
        'txtDireccionAtiende
        '
        Me.txtDireccionAtiende.Enabled = False
        Me.txtDireccionAtiende.Location = New System.Drawing.Point(930, 105)
        Me.txtDireccionAtiende.MaxLength = 100
        Me.txtDireccionAtiende.Name = "txtDireccionAtiende"
        Me.txtDireccionAtiende.ReadOnly = True
        Me.txtDireccionAtiende.Size = New System.Drawing.Size(300, 20)
        Me.txtDireccionAtiende.TabIndex = 151
        '
        'txtSucursalAtiende
        '
        Me.txtSucursalAtiende.Enabled = False
        Me.txtSucursalAtiende.Location = New System.Drawing.Point(930, 79)
        Me.txtSucursalAtiende.MaxLength = 100
        Me.txtSucursalAtiende.Name = "txtSucursalAtiende"
        Me.txtSucursalAtiende.ReadOnly = True
        Me.txtSucursalAtiende.Size = New System.Drawing.Size(131, 20)
        Me.txtSucursalAtiende.TabIndex = 150
        '
        'txtLugarPago
        '
        Me.txtLugarPago.Enabled = False
        Me.txtLugarPago.Location = New System.Drawing.Point(930, 55)
        Me.txtLugarPago.MaxLength = 100
        Me.txtLugarPago.Name = "txtLugarPago"
        Me.txtLugarPago.ReadOnly = True
        Me.txtLugarPago.Size = New System.Drawing.Size(300, 20)
        Me.txtLugarPago.TabIndex = 149
        '
        'txtFormaPago
        '
        Me.txtFormaPago.Enabled = False
        Me.txtFormaPago.Location = New System.Drawing.Point(930, 31)
        Me.txtFormaPago.MaxLength = 100
        Me.txtFormaPago.Name = "txtFormaPago"
        Me.txtFormaPago.ReadOnly = True
        Me.txtFormaPago.Size = New System.Drawing.Size(131, 20)
        Me.txtFormaPago.TabIndex = 148
        '
        'txtNotasProveedor
        '
        Me.txtNotasProveedor.Enabled = False
        Me.txtNotasProveedor.Location = New System.Drawing.Point(930, 8)
        Me.txtNotasProveedor.MaxLength = 100
        Me.txtNotasProveedor.Name = "txtNotasProveedor"
        Me.txtNotasProveedor.ReadOnly = True
        Me.txtNotasProveedor.Size = New System.Drawing.Size(300, 20)
        Me.txtNotasProveedor.TabIndex = 147
        '
        'txtCel_Atiende
        '
        Me.txtCel_Atiende.Enabled = False
        Me.txtCel_Atiende.Location = New System.Drawing.Point(409, 106)
        Me.txtCel_Atiende.Name = "txtCel_Atiende"
        Me.txtCel_Atiende.ReadOnly = True
        Me.txtCel_Atiende.Size = New System.Drawing.Size(221, 20)
        Me.txtCel_Atiende.TabIndex = 146
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(338, 113)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(61, 13)
        Me.Label21.TabIndex = 145
        Me.Label21.Text = "Cel Atiende"
        '
        'txtFono_Atiende
        '
        Me.txtFono_Atiende.Enabled = False
        Me.txtFono_Atiende.Location = New System.Drawing.Point(409, 80)
        Me.txtFono_Atiende.Name = "txtFono_Atiende"
        Me.txtFono_Atiende.ReadOnly = True
        Me.txtFono_Atiende.Size = New System.Drawing.Size(221, 20)
        Me.txtFono_Atiende.TabIndex = 144
        '
        'txtEmail_Atiende
        '
        Me.txtEmail_Atiende.Enabled = False
        Me.txtEmail_Atiende.Location = New System.Drawing.Point(409, 55)
        Me.txtEmail_Atiende.Name = "txtEmail_Atiende"
        Me.txtEmail_Atiende.ReadOnly = True
        Me.txtEmail_Atiende.Size = New System.Drawing.Size(221, 20)
        Me.txtEmail_Atiende.TabIndex = 143
        '
        'txtAtiende
        '
        Me.txtAtiende.Enabled = False
        Me.txtAtiende.Location = New System.Drawing.Point(409, 29)
        Me.txtAtiende.Name = "txtAtiende"
        Me.txtAtiende.ReadOnly = True
        Me.txtAtiende.Size = New System.Drawing.Size(221, 20)
        Me.txtAtiende.TabIndex = 142
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(104, 57)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(221, 20)
        Me.TextBox2.TabIndex = 141
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(1067, 35)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 13)
        Me.Label20.TabIndex = 140
        Me.Label20.Text = "CambioProv"
        '
        'TxtIdSCotCabezaProv
        '
        Me.TxtIdSCotCabezaProv.Location = New System.Drawing.Point(757, 5)
        Me.TxtIdSCotCabezaProv.Name = "TxtIdSCotCabezaProv"
        Me.TxtIdSCotCabezaProv.ReadOnly = True
        Me.TxtIdSCotCabezaProv.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdSCotCabezaProv.TabIndex = 126
        Me.TxtIdSCotCabezaProv.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(1067, 83)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(68, 13)
        Me.Label19.TabIndex = 139
        Me.Label19.Text = "MonedaProv"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(104, 4)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(63, 20)
        Me.TxtObra.TabIndex = 50
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(833, 108)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 13)
        Me.Label18.TabIndex = 138
        Me.Label18.Text = "Dirección Atiende"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(49, 9)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 49
        Me.LabelObra.Text = "Obra"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(837, 83)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 13)
        Me.Label17.TabIndex = 137
        Me.Label17.Text = "Sucursal Atiende"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(409, 5)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(344, 20)
        Me.TxtNombre.TabIndex = 4
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(104, 30)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(221, 20)
        Me.TextBox1.TabIndex = 127
        '
        'TxtNroCotObra
        '
        Me.TxtNroCotObra.Enabled = False
        Me.TxtNroCotObra.Location = New System.Drawing.Point(240, 4)
        Me.TxtNroCotObra.MaxLength = 15
        Me.TxtNroCotObra.Name = "TxtNroCotObra"
        Me.TxtNroCotObra.ReadOnly = True
        Me.TxtNroCotObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroCotObra.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(835, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 13)
        Me.Label15.TabIndex = 136
        Me.Label15.Text = "Lugar de Entrega"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(343, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Proveedor"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 128
        Me.Label6.Text = "Nombre Legal"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(170, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Nº Solicitud"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(802, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(123, 13)
        Me.Label14.TabIndex = 135
        Me.Label14.Text = "Forma de Pago Ofertada"
        '
        'TxtIdSCotCabeza
        '
        Me.TxtIdSCotCabeza.Location = New System.Drawing.Point(231, 4)
        Me.TxtIdSCotCabeza.Name = "TxtIdSCotCabeza"
        Me.TxtIdSCotCabeza.ReadOnly = True
        Me.TxtIdSCotCabeza.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdSCotCabeza.TabIndex = 125
        Me.TxtIdSCotCabeza.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 13)
        Me.Label7.TabIndex = 129
        Me.Label7.Text = "Nombre Comercial"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(820, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 13)
        Me.Label12.TabIndex = 134
        Me.Label12.Text = "Notas del Proveedor"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(331, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 132
        Me.Label10.Text = "Fono Atiende"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(356, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 130
        Me.Label8.Text = "Atiende"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(330, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 131
        Me.Label9.Text = "Email Atiende"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(25, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 136
        Me.LblAccion.Text = "Accion"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(25, 268)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 135
        Me.Label13.Text = "Recursos"
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdSCotDetalleProv, Me.IdSCotDetalle, Me.IdRec, Me.Nombre, Me.Unidad, Me.UniEmbalaje, Me.Cantidad, Me.Notas, Me.Precio, Me.DescDet, Me.SubTot})
        Me.DGVRecursos.Location = New System.Drawing.Point(14, 284)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.Size = New System.Drawing.Size(1247, 201)
        Me.DGVRecursos.TabIndex = 127
        '
        'IdSCotDetalleProv
        '
        Me.IdSCotDetalleProv.DataPropertyName = "IdSCotDetalleProv"
        Me.IdSCotDetalleProv.HeaderText = "IdSCotDetalleProv"
        Me.IdSCotDetalleProv.Name = "IdSCotDetalleProv"
        Me.IdSCotDetalleProv.Visible = False
        '
        'IdSCotDetalle
        '
        Me.IdSCotDetalle.DataPropertyName = "IdSCotDetalle"
        Me.IdSCotDetalle.HeaderText = "IdSCotDetalle"
        Me.IdSCotDetalle.Name = "IdSCotDetalle"
        Me.IdSCotDetalle.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.Visible = False
        Me.IdRec.Width = 60
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.Width = 300
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.Width = 50
        '
        'UniEmbalaje
        '
        Me.UniEmbalaje.DataPropertyName = "UniEmbalaje"
        Me.UniEmbalaje.HeaderText = "U.Emb."
        Me.UniEmbalaje.Name = "UniEmbalaje"
        Me.UniEmbalaje.Width = 50
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle30
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.Width = 70
        '
        'Notas
        '
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.Width = 130
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle31
        Me.Precio.HeaderText = "Precio"
        Me.Precio.MaxInputLength = 10
        Me.Precio.Name = "Precio"
        Me.Precio.Width = 80
        '
        'DescDet
        '
        Me.DescDet.DataPropertyName = "DescDet"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        Me.DescDet.DefaultCellStyle = DataGridViewCellStyle32
        Me.DescDet.HeaderText = "Desc.%"
        Me.DescDet.Name = "DescDet"
        Me.DescDet.Width = 70
        '
        'SubTot
        '
        Me.SubTot.DataPropertyName = "SubTot"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N2"
        Me.SubTot.DefaultCellStyle = DataGridViewCellStyle33
        Me.SubTot.HeaderText = "Subtotal"
        Me.SubTot.Name = "SubTot"
        Me.SubTot.Width = 80
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(501, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(410, 23)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "Solicitud de Cotizacion Precios por Proveedor"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(0, 515)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1261, 31)
        Me.PictureBox4.TabIndex = 134
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1261, 29)
        Me.PictureBox3.TabIndex = 133
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1261, 76)
        Me.PictureBox2.TabIndex = 132
        Me.PictureBox2.TabStop = False
        '
        'ButtonPrecios
        '
        Me.ButtonPrecios.Location = New System.Drawing.Point(1143, 56)
        Me.ButtonPrecios.Name = "ButtonPrecios"
        Me.ButtonPrecios.Size = New System.Drawing.Size(89, 20)
        Me.ButtonPrecios.TabIndex = 139
        Me.ButtonPrecios.Text = "Cambio Precios"
        Me.ButtonPrecios.UseVisualStyleBackColor = True
        Me.ButtonPrecios.Visible = False
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(859, 491)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(89, 20)
        Me.TxtTotal.TabIndex = 141
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(812, 494)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 140
        Me.Label3.Text = "Total"
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(683, 491)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.ReadOnly = True
        Me.TxtIva.Size = New System.Drawing.Size(89, 20)
        Me.TxtIva.TabIndex = 143
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(646, 494)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 142
        Me.Label4.Text = "Iva"
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(519, 491)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(89, 20)
        Me.TxtNeto.TabIndex = 145
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(473, 494)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 144
        Me.Label5.Text = "Neto"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(928, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.TxtMoneda)
        Me.Panel1.Location = New System.Drawing.Point(13, 225)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1248, 39)
        Me.Panel1.TabIndex = 410
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(21, 14)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 414
        Me.Label22.Text = "Moneda"
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(73, 14)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(188, 20)
        Me.TxtMoneda.TabIndex = 412
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(69, 494)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.ReadOnly = True
        Me.TxtCambio.Size = New System.Drawing.Size(85, 20)
        Me.TxtCambio.TabIndex = 411
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCambio.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(25, 498)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 413
        Me.Label23.Text = "Cambio"
        Me.Label23.Visible = False
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(13, 53)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 414
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'FormECompraSCProvPrecios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1262, 546)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TxtCambio)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtNeto)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtIva)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonPrecios)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormECompraSCProvPrecios"
        Me.Text = "Solicitud de Cotizacion. Precios por Proveedor"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroCotObra As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtIdSCotCabeza As System.Windows.Forms.TextBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVRecursos As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPrecios As System.Windows.Forms.Button
    Friend WithEvents TxtIdSCotCabezaProv As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtIva As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNeto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAtiende As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtEmail_Atiende As System.Windows.Forms.TextBox
    Friend WithEvents txtFono_Atiende As System.Windows.Forms.TextBox
    Friend WithEvents txtNotasProveedor As System.Windows.Forms.TextBox
    Friend WithEvents txtCel_Atiende As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtLugarPago As System.Windows.Forms.TextBox
    Friend WithEvents txtFormaPago As System.Windows.Forms.TextBox
    Friend WithEvents txtSucursalAtiende As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents txtMonedaProv As System.Windows.Forms.TextBox
    Friend WithEvents txtDireccionAtiende As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents IdSCotDetalleProv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdSCotDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniEmbalaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTot As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
