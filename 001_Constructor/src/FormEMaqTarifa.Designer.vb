<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEMaqTarifa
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
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtMoneda = New System.Windows.Forms.TextBox()
        Me.txtidrec = New System.Windows.Forms.TextBox()
        Me.DtpFechaEmision = New System.Windows.Forms.DateTimePicker()
        Me.TxtIdper = New System.Windows.Forms.TextBox()
        Me.FemisionOC = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtValConsumo = New System.Windows.Forms.TextBox()
        Me.TxtCantConsumo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtSubTotOC = New System.Windows.Forms.TextBox()
        Me.TxtPrecioOC = New System.Windows.Forms.TextBox()
        Me.TxtCantidadOC = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaOC = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboVigencia = New System.Windows.Forms.ComboBox()
        Me.TxtIdODetalle = New System.Windows.Forms.TextBox()
        Me.TxtIdMaq = New System.Windows.Forms.TextBox()
        Me.DTPVigenciaHasta = New System.Windows.Forms.DateTimePicker()
        Me.DTPVigenciaDesde = New System.Windows.Forms.DateTimePicker()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtNroOCObra = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtIdMaqDet = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(543, 17)
        Me.ButtonAyuda.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(30, 35)
        Me.ButtonAyuda.TabIndex = 426
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.txtidrec)
        Me.PanelCabeza.Controls.Add(Me.DtpFechaEmision)
        Me.PanelCabeza.Controls.Add(Me.TxtIdper)
        Me.PanelCabeza.Controls.Add(Me.FemisionOC)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.TxtValConsumo)
        Me.PanelCabeza.Controls.Add(Me.TxtCantConsumo)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.TxtSubTotOC)
        Me.PanelCabeza.Controls.Add(Me.TxtPrecioOC)
        Me.PanelCabeza.Controls.Add(Me.TxtCantidadOC)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaOC)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.ComboVigencia)
        Me.PanelCabeza.Controls.Add(Me.TxtIdODetalle)
        Me.PanelCabeza.Controls.Add(Me.TxtIdMaq)
        Me.PanelCabeza.Controls.Add(Me.DTPVigenciaHasta)
        Me.PanelCabeza.Controls.Add(Me.DTPVigenciaDesde)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtNroOCObra)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.TxtIdMaqDet)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Location = New System.Drawing.Point(9, 123)
        Me.PanelCabeza.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(616, 336)
        Me.PanelCabeza.TabIndex = 417
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 196)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 20)
        Me.Label3.TabIndex = 170
        Me.Label3.Text = "Moneda"
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Enabled = False
        Me.TxtMoneda.Location = New System.Drawing.Point(129, 192)
        Me.TxtMoneda.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtMoneda.MaxLength = 15
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(133, 26)
        Me.TxtMoneda.TabIndex = 169
        Me.TxtMoneda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtidrec
        '
        Me.txtidrec.Enabled = False
        Me.txtidrec.Location = New System.Drawing.Point(393, 305)
        Me.txtidrec.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtidrec.MaxLength = 15
        Me.txtidrec.Name = "txtidrec"
        Me.txtidrec.ReadOnly = True
        Me.txtidrec.Size = New System.Drawing.Size(133, 26)
        Me.txtidrec.TabIndex = 168
        Me.txtidrec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtidrec.Visible = False
        '
        'DtpFechaEmision
        '
        Me.DtpFechaEmision.Enabled = False
        Me.DtpFechaEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFechaEmision.Location = New System.Drawing.Point(129, 51)
        Me.DtpFechaEmision.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DtpFechaEmision.Name = "DtpFechaEmision"
        Me.DtpFechaEmision.Size = New System.Drawing.Size(133, 26)
        Me.DtpFechaEmision.TabIndex = 167
        '
        'TxtIdper
        '
        Me.TxtIdper.Enabled = False
        Me.TxtIdper.Location = New System.Drawing.Point(393, 275)
        Me.TxtIdper.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdper.MaxLength = 15
        Me.TxtIdper.Name = "TxtIdper"
        Me.TxtIdper.ReadOnly = True
        Me.TxtIdper.Size = New System.Drawing.Size(133, 26)
        Me.TxtIdper.TabIndex = 166
        Me.TxtIdper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdper.Visible = False
        '
        'FemisionOC
        '
        Me.FemisionOC.Enabled = False
        Me.FemisionOC.Location = New System.Drawing.Point(393, 217)
        Me.FemisionOC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FemisionOC.MaxLength = 15
        Me.FemisionOC.Name = "FemisionOC"
        Me.FemisionOC.ReadOnly = True
        Me.FemisionOC.Size = New System.Drawing.Size(133, 26)
        Me.FemisionOC.TabIndex = 165
        Me.FemisionOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FemisionOC.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(268, 305)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 20)
        Me.Label10.TabIndex = 164
        Me.Label10.Text = "Total"
        Me.Label10.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(338, 102)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 20)
        Me.Label11.TabIndex = 163
        Me.Label11.Text = "Hasta"
        '
        'TxtValConsumo
        '
        Me.TxtValConsumo.Enabled = False
        Me.TxtValConsumo.Location = New System.Drawing.Point(326, 252)
        Me.TxtValConsumo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtValConsumo.MaxLength = 15
        Me.TxtValConsumo.Name = "TxtValConsumo"
        Me.TxtValConsumo.ReadOnly = True
        Me.TxtValConsumo.Size = New System.Drawing.Size(133, 26)
        Me.TxtValConsumo.TabIndex = 162
        Me.TxtValConsumo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtValConsumo.Visible = False
        '
        'TxtCantConsumo
        '
        Me.TxtCantConsumo.Enabled = False
        Me.TxtCantConsumo.Location = New System.Drawing.Point(326, 217)
        Me.TxtCantConsumo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCantConsumo.MaxLength = 15
        Me.TxtCantConsumo.Name = "TxtCantConsumo"
        Me.TxtCantConsumo.ReadOnly = True
        Me.TxtCantConsumo.Size = New System.Drawing.Size(133, 26)
        Me.TxtCantConsumo.TabIndex = 161
        Me.TxtCantConsumo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCantConsumo.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(321, 18)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(260, 25)
        Me.Label8.TabIndex = 159
        Me.Label8.Text = "Vigencia del Precio Unitarios"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(31, 160)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 20)
        Me.Label7.TabIndex = 158
        Me.Label7.Text = "Total"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(31, 122)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 20)
        Me.Label6.TabIndex = 157
        Me.Label6.Text = "Precio"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 88)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 20)
        Me.Label5.TabIndex = 156
        Me.Label5.Text = "Cantidad"
        '
        'TxtSubTotOC
        '
        Me.TxtSubTotOC.Enabled = False
        Me.TxtSubTotOC.Location = New System.Drawing.Point(129, 156)
        Me.TxtSubTotOC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtSubTotOC.MaxLength = 15
        Me.TxtSubTotOC.Name = "TxtSubTotOC"
        Me.TxtSubTotOC.ReadOnly = True
        Me.TxtSubTotOC.Size = New System.Drawing.Size(133, 26)
        Me.TxtSubTotOC.TabIndex = 155
        Me.TxtSubTotOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecioOC
        '
        Me.TxtPrecioOC.Enabled = False
        Me.TxtPrecioOC.Location = New System.Drawing.Point(129, 121)
        Me.TxtPrecioOC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtPrecioOC.MaxLength = 15
        Me.TxtPrecioOC.Name = "TxtPrecioOC"
        Me.TxtPrecioOC.ReadOnly = True
        Me.TxtPrecioOC.Size = New System.Drawing.Size(133, 26)
        Me.TxtPrecioOC.TabIndex = 154
        Me.TxtPrecioOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidadOC
        '
        Me.TxtCantidadOC.Enabled = False
        Me.TxtCantidadOC.Location = New System.Drawing.Point(129, 86)
        Me.TxtCantidadOC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCantidadOC.MaxLength = 15
        Me.TxtCantidadOC.Name = "TxtCantidadOC"
        Me.TxtCantidadOC.ReadOnly = True
        Me.TxtCantidadOC.Size = New System.Drawing.Size(133, 26)
        Me.TxtCantidadOC.TabIndex = 153
        Me.TxtCantidadOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonAyudaOC
        '
        Me.ButtonAyudaOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaOC.Location = New System.Drawing.Point(270, 16)
        Me.ButtonAyudaOC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonAyudaOC.Name = "ButtonAyudaOC"
        Me.ButtonAyudaOC.Size = New System.Drawing.Size(24, 27)
        Me.ButtonAyudaOC.TabIndex = 152
        Me.ButtonAyudaOC.Text = "?"
        Me.ButtonAyudaOC.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 230)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "Vigente"
        '
        'ComboVigencia
        '
        Me.ComboVigencia.FormattingEnabled = True
        Me.ComboVigencia.Location = New System.Drawing.Point(129, 226)
        Me.ComboVigencia.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboVigencia.Name = "ComboVigencia"
        Me.ComboVigencia.Size = New System.Drawing.Size(133, 28)
        Me.ComboVigencia.TabIndex = 151
        '
        'TxtIdODetalle
        '
        Me.TxtIdODetalle.Location = New System.Drawing.Point(824, 368)
        Me.TxtIdODetalle.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdODetalle.Name = "TxtIdODetalle"
        Me.TxtIdODetalle.ReadOnly = True
        Me.TxtIdODetalle.Size = New System.Drawing.Size(13, 26)
        Me.TxtIdODetalle.TabIndex = 129
        Me.TxtIdODetalle.Visible = False
        '
        'TxtIdMaq
        '
        Me.TxtIdMaq.Location = New System.Drawing.Point(800, 368)
        Me.TxtIdMaq.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdMaq.Name = "TxtIdMaq"
        Me.TxtIdMaq.ReadOnly = True
        Me.TxtIdMaq.Size = New System.Drawing.Size(13, 26)
        Me.TxtIdMaq.TabIndex = 128
        Me.TxtIdMaq.Visible = False
        '
        'DTPVigenciaHasta
        '
        Me.DTPVigenciaHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPVigenciaHasta.Location = New System.Drawing.Point(426, 102)
        Me.DTPVigenciaHasta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DTPVigenciaHasta.Name = "DTPVigenciaHasta"
        Me.DTPVigenciaHasta.Size = New System.Drawing.Size(133, 26)
        Me.DTPVigenciaHasta.TabIndex = 2
        '
        'DTPVigenciaDesde
        '
        Me.DTPVigenciaDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPVigenciaDesde.Location = New System.Drawing.Point(426, 65)
        Me.DTPVigenciaDesde.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DTPVigenciaDesde.Name = "DTPVigenciaDesde"
        Me.DTPVigenciaDesde.Size = New System.Drawing.Size(130, 26)
        Me.DTPVigenciaDesde.TabIndex = 1
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(314, 177)
        Me.TxtObra.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(133, 26)
        Me.TxtObra.TabIndex = 50
        Me.TxtObra.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(338, 63)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 20)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Desde"
        '
        'TxtNroOCObra
        '
        Me.TxtNroOCObra.Enabled = False
        Me.TxtNroOCObra.Location = New System.Drawing.Point(129, 18)
        Me.TxtNroOCObra.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtNroOCObra.MaxLength = 15
        Me.TxtNroOCObra.Name = "TxtNroOCObra"
        Me.TxtNroOCObra.ReadOnly = True
        Me.TxtNroOCObra.Size = New System.Drawing.Size(133, 26)
        Me.TxtNroOCObra.TabIndex = 0
        Me.TxtNroOCObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(31, 54)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 20)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Fecha OC."
        '
        'TxtIdMaqDet
        '
        Me.TxtIdMaqDet.Location = New System.Drawing.Point(782, 368)
        Me.TxtIdMaqDet.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdMaqDet.Name = "TxtIdMaqDet"
        Me.TxtIdMaqDet.ReadOnly = True
        Me.TxtIdMaqDet.Size = New System.Drawing.Size(13, 26)
        Me.TxtIdMaqDet.TabIndex = 125
        Me.TxtIdMaqDet.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 21)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 20)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero OC"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(36, 17)
        Me.LblAccion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(68, 23)
        Me.LblAccion.TabIndex = 416
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(123, 83)
        Me.ButtonEliminar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(96, 31)
        Me.ButtonEliminar.TabIndex = 410
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(18, 83)
        Me.ButtonNuevo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(96, 31)
        Me.ButtonNuevo.TabIndex = 409
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(364, 83)
        Me.ButtonEditar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(96, 31)
        Me.ButtonEditar.TabIndex = 407
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(470, 83)
        Me.ButtonGrabar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(96, 31)
        Me.ButtonGrabar.TabIndex = 406
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(160, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 34)
        Me.Label1.TabIndex = 412
        Me.Label1.Text = "Maquinaria - Tarifas Edicion"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-2, 480)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(628, 35)
        Me.PictureBox4.TabIndex = 415
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 74)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(966, 45)
        Me.PictureBox3.TabIndex = 414
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-2, -3)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(628, 117)
        Me.PictureBox2.TabIndex = 413
        Me.PictureBox2.TabStop = False
        '
        'FormEMaqTarifa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 515)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormEMaqTarifa"
        Me.Text = "Maquinaria - Tarifas"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents DTPVigenciaHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPVigenciaDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtNroOCObra As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtIdMaqDet As System.Windows.Forms.TextBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdODetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdMaq As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboVigencia As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyudaOC As System.Windows.Forms.Button
    Friend WithEvents TxtCantidadOC As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotOC As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioOC As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtValConsumo As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantConsumo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents FemisionOC As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdper As System.Windows.Forms.TextBox
    Friend WithEvents DtpFechaEmision As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtidrec As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtMoneda As System.Windows.Forms.TextBox
End Class
