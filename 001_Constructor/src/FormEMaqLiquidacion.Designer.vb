<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEMaqLiquidacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEMaqLiquidacion))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblhextra = New System.Windows.Forms.Label
        Me.lblpusinop = New System.Windows.Forms.Label
        Me.lbldiasmin = New System.Windows.Forms.Label
        Me.lbl3t = New System.Windows.Forms.Label
        Me.lbl2t = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtcantMinimoOC = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTipoMinimo = New System.Windows.Forms.TextBox
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtNumLiq = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.DtpHasta = New System.Windows.Forms.DateTimePicker
        Me.DTPdesde = New System.Windows.Forms.DateTimePicker
        Me.ComboTipoMaquina = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtidCabeza = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PanelHorometro = New System.Windows.Forms.Panel
        Me.TxtIdMaq = New System.Windows.Forms.TextBox
        Me.TxtIdMLiq = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TxtTodo = New System.Windows.Forms.TextBox
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonFacturar = New System.Windows.Forms.Button
        Me.DGVTarifas = New System.Windows.Forms.DataGridView
        Me.IdMaq = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdMLiq = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoConsumoMaq = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoMaquina = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Operador = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoMinimo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NBitacora = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Minimo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NEntra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NSale = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Distancia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Capacidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdMaqTray = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TarifaTrayecto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUnitarios = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PanelMinimoDia = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtFactorMinimo = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtDiasCorridos = New System.Windows.Forms.TextBox
        Me.txtCantMinima = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCantHormetro = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtNotas = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtNotasDescuento = New System.Windows.Forms.TextBox
        Me.txtNeto = New System.Windows.Forms.TextBox
        Me.TxtDescuento = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtCantAPagar = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtSbTotal = New System.Windows.Forms.TextBox
        Me.TxtId_Archivo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPUnitarios = New System.Windows.Forms.TextBox
        Me.lblMoneda = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtNroMaq = New System.Windows.Forms.TextBox
        Me.PanelCabeza.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVTarifas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelMinimoDia.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1116, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 431
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(27, 10)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 437
        Me.LblAccion.Text = "Accion"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.lblhextra)
        Me.PanelCabeza.Controls.Add(Me.lblpusinop)
        Me.PanelCabeza.Controls.Add(Me.lbldiasmin)
        Me.PanelCabeza.Controls.Add(Me.lbl3t)
        Me.PanelCabeza.Controls.Add(Me.lbl2t)
        Me.PanelCabeza.Controls.Add(Me.Label26)
        Me.PanelCabeza.Controls.Add(Me.Label25)
        Me.PanelCabeza.Controls.Add(Me.Label24)
        Me.PanelCabeza.Controls.Add(Me.Label20)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TextBox1)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.txtcantMinimoOC)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.txtTipoMinimo)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.TxtNumLiq)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.TxtUnidad)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.DTPFecha)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.DtpHasta)
        Me.PanelCabeza.Controls.Add(Me.DTPdesde)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoMaquina)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Location = New System.Drawing.Point(4, 107)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(907, 120)
        Me.PanelCabeza.TabIndex = 436
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(632, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 579
        Me.Label17.Text = "seg.O.C."
        '
        'lblhextra
        '
        Me.lblhextra.AutoSize = True
        Me.lblhextra.Location = New System.Drawing.Point(787, 65)
        Me.lblhextra.Name = "lblhextra"
        Me.lblhextra.Size = New System.Drawing.Size(10, 13)
        Me.lblhextra.TabIndex = 578
        Me.lblhextra.Text = "."
        '
        'lblpusinop
        '
        Me.lblpusinop.AutoSize = True
        Me.lblpusinop.Location = New System.Drawing.Point(622, 65)
        Me.lblpusinop.Name = "lblpusinop"
        Me.lblpusinop.Size = New System.Drawing.Size(10, 13)
        Me.lblpusinop.TabIndex = 577
        Me.lblpusinop.Text = "."
        '
        'lbldiasmin
        '
        Me.lbldiasmin.AutoSize = True
        Me.lbldiasmin.Location = New System.Drawing.Point(460, 65)
        Me.lbldiasmin.Name = "lbldiasmin"
        Me.lbldiasmin.Size = New System.Drawing.Size(10, 13)
        Me.lbldiasmin.TabIndex = 576
        Me.lbldiasmin.Text = "."
        '
        'lbl3t
        '
        Me.lbl3t.AutoSize = True
        Me.lbl3t.Location = New System.Drawing.Point(329, 65)
        Me.lbl3t.Name = "lbl3t"
        Me.lbl3t.Size = New System.Drawing.Size(10, 13)
        Me.lbl3t.TabIndex = 575
        Me.lbl3t.Text = "."
        '
        'lbl2t
        '
        Me.lbl2t.AutoSize = True
        Me.lbl2t.Location = New System.Drawing.Point(136, 65)
        Me.lbl2t.Name = "lbl2t"
        Me.lbl2t.Size = New System.Drawing.Size(10, 13)
        Me.lbl2t.TabIndex = 574
        Me.lbl2t.Text = "."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(706, 65)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 13)
        Me.Label26.TabIndex = 573
        Me.Label26.Text = "PU Hora Extra:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(535, 65)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 13)
        Me.Label25.TabIndex = 572
        Me.Label25.Text = "PU Sin Operador:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(391, 65)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.TabIndex = 571
        Me.Label24.Text = "DiasParaMin:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(203, 65)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(128, 13)
        Me.Label20.TabIndex = 570
        Me.Label20.Text = "Cant.Mínimo Tripe Turno:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(132, 13)
        Me.Label19.TabIndex = 569
        Me.Label19.Text = "Cant.Mínimo Doble Turno:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(6, 93)
        Me.TextBox1.MaxLength = 15
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(869, 20)
        Me.TextBox1.TabIndex = 568
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(631, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 13)
        Me.Label16.TabIndex = 567
        Me.Label16.Text = "Cant Mínimo"
        '
        'txtcantMinimoOC
        '
        Me.txtcantMinimoOC.Location = New System.Drawing.Point(704, 32)
        Me.txtcantMinimoOC.MaxLength = 15
        Me.txtcantMinimoOC.Name = "txtcantMinimoOC"
        Me.txtcantMinimoOC.ReadOnly = True
        Me.txtcantMinimoOC.Size = New System.Drawing.Size(87, 20)
        Me.txtcantMinimoOC.TabIndex = 566
        Me.txtcantMinimoOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(471, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 565
        Me.Label9.Text = "Tipo Mínimo"
        '
        'txtTipoMinimo
        '
        Me.txtTipoMinimo.Location = New System.Drawing.Point(538, 36)
        Me.txtTipoMinimo.MaxLength = 20
        Me.txtTipoMinimo.Name = "txtTipoMinimo"
        Me.txtTipoMinimo.ReadOnly = True
        Me.txtTipoMinimo.Size = New System.Drawing.Size(87, 20)
        Me.txtTipoMinimo.TabIndex = 564
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(704, 8)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(87, 20)
        Me.TxtObra.TabIndex = 559
        Me.TxtObra.Text = "<"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(631, 15)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 558
        Me.LabelObra.Text = "Obra"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(471, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 557
        Me.Label4.Text = "N°Liq."
        '
        'TxtNumLiq
        '
        Me.TxtNumLiq.Location = New System.Drawing.Point(538, 12)
        Me.TxtNumLiq.MaxLength = 10
        Me.TxtNumLiq.Name = "TxtNumLiq"
        Me.TxtNumLiq.ReadOnly = True
        Me.TxtNumLiq.Size = New System.Drawing.Size(87, 20)
        Me.TxtNumLiq.TabIndex = 556
        Me.TxtNumLiq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(337, 39)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 13)
        Me.Label21.TabIndex = 541
        Me.Label21.Text = "Unid"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(372, 36)
        Me.TxtUnidad.MaxLength = 15
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(88, 20)
        Me.TxtUnidad.TabIndex = 540
        Me.TxtUnidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 537
        Me.Label8.Text = "Tipo Maquina"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 533
        Me.Label5.Text = "Fecha"
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(78, 12)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(95, 20)
        Me.DTPFecha.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(334, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 530
        Me.Label3.Text = "Hasta"
        '
        'DtpHasta
        '
        Me.DtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpHasta.Location = New System.Drawing.Point(372, 12)
        Me.DtpHasta.Name = "DtpHasta"
        Me.DtpHasta.Size = New System.Drawing.Size(88, 20)
        Me.DtpHasta.TabIndex = 2
        '
        'DTPdesde
        '
        Me.DTPdesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPdesde.Location = New System.Drawing.Point(230, 12)
        Me.DTPdesde.Name = "DTPdesde"
        Me.DTPdesde.Size = New System.Drawing.Size(95, 20)
        Me.DTPdesde.TabIndex = 1
        '
        'ComboTipoMaquina
        '
        Me.ComboTipoMaquina.Location = New System.Drawing.Point(78, 36)
        Me.ComboTipoMaquina.MaxLength = 50
        Me.ComboTipoMaquina.Name = "ComboTipoMaquina"
        Me.ComboTipoMaquina.ReadOnly = True
        Me.ComboTipoMaquina.Size = New System.Drawing.Size(253, 20)
        Me.ComboTipoMaquina.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(181, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Desde"
        '
        'TxtidCabeza
        '
        Me.TxtidCabeza.Location = New System.Drawing.Point(795, 53)
        Me.TxtidCabeza.MaxLength = 10
        Me.TxtidCabeza.Multiline = True
        Me.TxtidCabeza.Name = "TxtidCabeza"
        Me.TxtidCabeza.ReadOnly = True
        Me.TxtidCabeza.Size = New System.Drawing.Size(87, 20)
        Me.TxtidCabeza.TabIndex = 561
        Me.TxtidCabeza.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.TxtEstado)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Location = New System.Drawing.Point(917, 107)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(219, 94)
        Me.Panel1.TabIndex = 551
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(161, 8)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 0
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(161, 39)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 1
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 131
        Me.Label7.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(70, 39)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 132
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(70, 8)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstado.TabIndex = 130
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 129
        Me.Label13.Text = "Estado"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 670)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1190, 23)
        Me.PictureBox1.TabIndex = 434
        Me.PictureBox1.TabStop = False
        '
        'PanelHorometro
        '
        Me.PanelHorometro.Location = New System.Drawing.Point(999, 47)
        Me.PanelHorometro.Name = "PanelHorometro"
        Me.PanelHorometro.Size = New System.Drawing.Size(30, 31)
        Me.PanelHorometro.TabIndex = 542
        '
        'TxtIdMaq
        '
        Me.TxtIdMaq.Location = New System.Drawing.Point(906, 51)
        Me.TxtIdMaq.MaxLength = 10
        Me.TxtIdMaq.Multiline = True
        Me.TxtIdMaq.Name = "TxtIdMaq"
        Me.TxtIdMaq.ReadOnly = True
        Me.TxtIdMaq.Size = New System.Drawing.Size(87, 20)
        Me.TxtIdMaq.TabIndex = 526
        Me.TxtIdMaq.Visible = False
        '
        'TxtIdMLiq
        '
        Me.TxtIdMLiq.Location = New System.Drawing.Point(1091, 51)
        Me.TxtIdMLiq.MaxLength = 10
        Me.TxtIdMLiq.Name = "TxtIdMLiq"
        Me.TxtIdMLiq.ReadOnly = True
        Me.TxtIdMLiq.Size = New System.Drawing.Size(87, 20)
        Me.TxtIdMLiq.TabIndex = 0
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(802, 48)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(80, 26)
        Me.ButtonGrabar.TabIndex = 8
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(71, 50)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 1
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(1, 50)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 0
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(533, 50)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 6
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(2917, 29)
        Me.PictureBox3.TabIndex = 435
        Me.PictureBox3.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(856, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(242, 23)
        Me.Label12.TabIndex = 433
        Me.Label12.Text = "Liquidación de Maquinaria"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1190, 45)
        Me.PictureBox2.TabIndex = 432
        Me.PictureBox2.TabStop = False
        '
        'TxtTodo
        '
        Me.TxtTodo.Location = New System.Drawing.Point(4, 81)
        Me.TxtTodo.MaxLength = 15
        Me.TxtTodo.Name = "TxtTodo"
        Me.TxtTodo.ReadOnly = True
        Me.TxtTodo.Size = New System.Drawing.Size(766, 20)
        Me.TxtTodo.TabIndex = 438
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(287, 50)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 4
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(215, 50)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNotas.TabIndex = 3
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(617, 50)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 7
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(142, 50)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 2
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonFacturar
        '
        Me.ButtonFacturar.Location = New System.Drawing.Point(384, 51)
        Me.ButtonFacturar.Name = "ButtonFacturar"
        Me.ButtonFacturar.Size = New System.Drawing.Size(83, 20)
        Me.ButtonFacturar.TabIndex = 5
        Me.ButtonFacturar.Text = "Facturacion"
        Me.ButtonFacturar.UseVisualStyleBackColor = True
        '
        'DGVTarifas
        '
        Me.DGVTarifas.AllowUserToAddRows = False
        Me.DGVTarifas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVTarifas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVTarifas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVTarifas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTarifas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdMaq, Me.Fecha, Me.Dia, Me.IdMLiq, Me.TipoConsumoMaq, Me.TipoMaquina, Me.Operador, Me.TipoMinimo, Me.NBitacora, Me.Minimo, Me.NEntra, Me.NSale, Me.Distancia, Me.Capacidad, Me.IdMaqTray, Me.TarifaTrayecto, Me.Cantidad, Me.PUnitarios, Me.Total, Me.Notas, Me.Estado})
        Me.DGVTarifas.Location = New System.Drawing.Point(4, 233)
        Me.DGVTarifas.Name = "DGVTarifas"
        Me.DGVTarifas.ReadOnly = True
        Me.DGVTarifas.RowHeadersWidth = 10
        Me.DGVTarifas.Size = New System.Drawing.Size(1181, 240)
        Me.DGVTarifas.TabIndex = 9
        '
        'IdMaq
        '
        Me.IdMaq.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdMaq.DataPropertyName = "IdMaq"
        Me.IdMaq.HeaderText = "IdMaq"
        Me.IdMaq.Name = "IdMaq"
        Me.IdMaq.ReadOnly = True
        Me.IdMaq.Visible = False
        '
        'Fecha
        '
        Me.Fecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 70
        '
        'Dia
        '
        Me.Dia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Dia.DataPropertyName = "Dia"
        Me.Dia.HeaderText = "Dia"
        Me.Dia.Name = "Dia"
        Me.Dia.ReadOnly = True
        Me.Dia.Width = 65
        '
        'IdMLiq
        '
        Me.IdMLiq.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdMLiq.DataPropertyName = "IdMLiq"
        Me.IdMLiq.HeaderText = "IdMLiq"
        Me.IdMLiq.Name = "IdMLiq"
        Me.IdMLiq.ReadOnly = True
        Me.IdMLiq.Visible = False
        '
        'TipoConsumoMaq
        '
        Me.TipoConsumoMaq.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoConsumoMaq.DataPropertyName = "TipoConsumoMaq"
        Me.TipoConsumoMaq.HeaderText = "Tipo"
        Me.TipoConsumoMaq.Name = "TipoConsumoMaq"
        Me.TipoConsumoMaq.ReadOnly = True
        '
        'TipoMaquina
        '
        Me.TipoMaquina.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoMaquina.DataPropertyName = "TipoMaquina"
        Me.TipoMaquina.HeaderText = "TipoMaquina"
        Me.TipoMaquina.Name = "TipoMaquina"
        Me.TipoMaquina.ReadOnly = True
        Me.TipoMaquina.Visible = False
        '
        'Operador
        '
        Me.Operador.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Operador.DataPropertyName = "Operador"
        Me.Operador.HeaderText = "Operador"
        Me.Operador.Name = "Operador"
        Me.Operador.ReadOnly = True
        '
        'TipoMinimo
        '
        Me.TipoMinimo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoMinimo.DataPropertyName = "TipoMinimo"
        Me.TipoMinimo.HeaderText = "TipoMinimo"
        Me.TipoMinimo.Name = "TipoMinimo"
        Me.TipoMinimo.ReadOnly = True
        Me.TipoMinimo.Visible = False
        '
        'NBitacora
        '
        Me.NBitacora.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NBitacora.DataPropertyName = "NBitacora"
        Me.NBitacora.HeaderText = "NBitacora"
        Me.NBitacora.Name = "NBitacora"
        Me.NBitacora.ReadOnly = True
        Me.NBitacora.Width = 70
        '
        'Minimo
        '
        Me.Minimo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Minimo.DataPropertyName = "Minimo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "n2"
        Me.Minimo.DefaultCellStyle = DataGridViewCellStyle6
        Me.Minimo.HeaderText = "Minimo"
        Me.Minimo.Name = "Minimo"
        Me.Minimo.ReadOnly = True
        Me.Minimo.Width = 75
        '
        'NEntra
        '
        Me.NEntra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NEntra.DataPropertyName = "NEntra"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "n2"
        Me.NEntra.DefaultCellStyle = DataGridViewCellStyle7
        Me.NEntra.HeaderText = "Hr.Entra"
        Me.NEntra.Name = "NEntra"
        Me.NEntra.ReadOnly = True
        Me.NEntra.Width = 65
        '
        'NSale
        '
        Me.NSale.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NSale.DataPropertyName = "NSale"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "n2"
        Me.NSale.DefaultCellStyle = DataGridViewCellStyle8
        Me.NSale.HeaderText = "Hr.Sale"
        Me.NSale.Name = "NSale"
        Me.NSale.ReadOnly = True
        Me.NSale.Width = 65
        '
        'Distancia
        '
        Me.Distancia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Distancia.DataPropertyName = "Distancia"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "n2"
        Me.Distancia.DefaultCellStyle = DataGridViewCellStyle9
        Me.Distancia.HeaderText = "Distancia"
        Me.Distancia.Name = "Distancia"
        Me.Distancia.ReadOnly = True
        Me.Distancia.Width = 60
        '
        'Capacidad
        '
        Me.Capacidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Capacidad.DataPropertyName = "Capacidad"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "n2"
        Me.Capacidad.DefaultCellStyle = DataGridViewCellStyle10
        Me.Capacidad.HeaderText = "Capacidad"
        Me.Capacidad.Name = "Capacidad"
        Me.Capacidad.ReadOnly = True
        Me.Capacidad.Width = 60
        '
        'IdMaqTray
        '
        Me.IdMaqTray.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdMaqTray.DataPropertyName = "IdMaqTray"
        Me.IdMaqTray.HeaderText = "IdMaqTray"
        Me.IdMaqTray.Name = "IdMaqTray"
        Me.IdMaqTray.ReadOnly = True
        Me.IdMaqTray.Visible = False
        '
        'TarifaTrayecto
        '
        Me.TarifaTrayecto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TarifaTrayecto.DataPropertyName = "TarifaTrayecto"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "n2"
        Me.TarifaTrayecto.DefaultCellStyle = DataGridViewCellStyle11
        Me.TarifaTrayecto.HeaderText = "TarifaTrayecto"
        Me.TarifaTrayecto.Name = "TarifaTrayecto"
        Me.TarifaTrayecto.ReadOnly = True
        Me.TarifaTrayecto.Width = 85
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle12
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 75
        '
        'PUnitarios
        '
        Me.PUnitarios.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PUnitarios.DataPropertyName = "PUnitarios"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.PUnitarios.DefaultCellStyle = DataGridViewCellStyle13
        Me.PUnitarios.HeaderText = "P.Unitario"
        Me.PUnitarios.Name = "PUnitarios"
        Me.PUnitarios.ReadOnly = True
        Me.PUnitarios.Width = 85
        '
        'Total
        '
        Me.Total.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.Total.DefaultCellStyle = DataGridViewCellStyle14
        Me.Total.HeaderText = "SubTotal"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Width = 85
        '
        'Notas
        '
        Me.Notas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        '
        'Estado
        '
        Me.Estado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.PanelMinimoDia)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.txtNotas)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.TxtNotasDescuento)
        Me.Panel3.Controls.Add(Me.txtNeto)
        Me.Panel3.Controls.Add(Me.TxtDescuento)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.TxtCantAPagar)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.txtSbTotal)
        Me.Panel3.Controls.Add(Me.TxtId_Archivo)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.txtPUnitarios)
        Me.Panel3.Location = New System.Drawing.Point(4, 479)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(757, 185)
        Me.Panel3.TabIndex = 569
        '
        'PanelMinimoDia
        '
        Me.PanelMinimoDia.Controls.Add(Me.Label6)
        Me.PanelMinimoDia.Controls.Add(Me.TxtFactorMinimo)
        Me.PanelMinimoDia.Controls.Add(Me.Label18)
        Me.PanelMinimoDia.Controls.Add(Me.TxtDiasCorridos)
        Me.PanelMinimoDia.Controls.Add(Me.txtCantMinima)
        Me.PanelMinimoDia.Controls.Add(Me.Label10)
        Me.PanelMinimoDia.Controls.Add(Me.txtCantHormetro)
        Me.PanelMinimoDia.Location = New System.Drawing.Point(236, 3)
        Me.PanelMinimoDia.Name = "PanelMinimoDia"
        Me.PanelMinimoDia.Size = New System.Drawing.Size(247, 83)
        Me.PanelMinimoDia.TabIndex = 591
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 584
        Me.Label6.Text = "Dias Corridos"
        '
        'TxtFactorMinimo
        '
        Me.TxtFactorMinimo.Location = New System.Drawing.Point(170, 28)
        Me.TxtFactorMinimo.MaxLength = 15
        Me.TxtFactorMinimo.Name = "TxtFactorMinimo"
        Me.TxtFactorMinimo.ReadOnly = True
        Me.TxtFactorMinimo.Size = New System.Drawing.Size(65, 20)
        Me.TxtFactorMinimo.TabIndex = 582
        Me.TxtFactorMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtFactorMinimo.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 13)
        Me.Label18.TabIndex = 581
        Me.Label18.Text = "Cantidad Mínimo"
        '
        'TxtDiasCorridos
        '
        Me.TxtDiasCorridos.Location = New System.Drawing.Point(127, 53)
        Me.TxtDiasCorridos.MaxLength = 20
        Me.TxtDiasCorridos.Name = "TxtDiasCorridos"
        Me.TxtDiasCorridos.Size = New System.Drawing.Size(107, 20)
        Me.TxtDiasCorridos.TabIndex = 583
        Me.TxtDiasCorridos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCantMinima
        '
        Me.txtCantMinima.Location = New System.Drawing.Point(127, 29)
        Me.txtCantMinima.MaxLength = 15
        Me.txtCantMinima.Name = "txtCantMinima"
        Me.txtCantMinima.ReadOnly = True
        Me.txtCantMinima.Size = New System.Drawing.Size(107, 20)
        Me.txtCantMinima.TabIndex = 580
        Me.txtCantMinima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 13)
        Me.Label10.TabIndex = 578
        Me.Label10.Text = "Cantidad por Horómetro"
        '
        'txtCantHormetro
        '
        Me.txtCantHormetro.Location = New System.Drawing.Point(127, 4)
        Me.txtCantHormetro.MaxLength = 15
        Me.txtCantHormetro.Name = "txtCantHormetro"
        Me.txtCantHormetro.ReadOnly = True
        Me.txtCantHormetro.Size = New System.Drawing.Size(107, 20)
        Me.txtCantHormetro.TabIndex = 577
        Me.txtCantHormetro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(375, 117)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 13)
        Me.Label23.TabIndex = 590
        Me.Label23.Text = "Notas Generales"
        Me.Label23.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(400, 121)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(101, 13)
        Me.Label22.TabIndex = 589
        Me.Label22.Text = "Notas al Descuento"
        Me.Label22.Visible = False
        '
        'txtNotas
        '
        Me.txtNotas.Location = New System.Drawing.Point(478, 113)
        Me.txtNotas.MaxLength = 50
        Me.txtNotas.Multiline = True
        Me.txtNotas.Name = "txtNotas"
        Me.txtNotas.Size = New System.Drawing.Size(317, 37)
        Me.txtNotas.TabIndex = 3
        Me.txtNotas.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 570
        Me.Label2.Text = "Cantidad a Pagar"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 82)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 13)
        Me.Label15.TabIndex = 585
        Me.Label15.Text = "Neto"
        Me.Label15.Visible = False
        '
        'TxtNotasDescuento
        '
        Me.TxtNotasDescuento.Location = New System.Drawing.Point(504, 97)
        Me.TxtNotasDescuento.MaxLength = 50
        Me.TxtNotasDescuento.Multiline = True
        Me.TxtNotasDescuento.Name = "TxtNotasDescuento"
        Me.TxtNotasDescuento.Size = New System.Drawing.Size(215, 44)
        Me.TxtNotasDescuento.TabIndex = 2
        Me.TxtNotasDescuento.Visible = False
        '
        'txtNeto
        '
        Me.txtNeto.Location = New System.Drawing.Point(114, 82)
        Me.txtNeto.MaxLength = 10
        Me.txtNeto.Multiline = True
        Me.txtNeto.Name = "txtNeto"
        Me.txtNeto.ReadOnly = True
        Me.txtNeto.Size = New System.Drawing.Size(96, 20)
        Me.txtNeto.TabIndex = 584
        Me.txtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNeto.Visible = False
        '
        'TxtDescuento
        '
        Me.TxtDescuento.Location = New System.Drawing.Point(515, 138)
        Me.TxtDescuento.MaxLength = 10
        Me.TxtDescuento.Multiline = True
        Me.TxtDescuento.Name = "TxtDescuento"
        Me.TxtDescuento.Size = New System.Drawing.Size(96, 20)
        Me.TxtDescuento.TabIndex = 1
        Me.TxtDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDescuento.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(412, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 583
        Me.Label14.Text = "Descuento"
        Me.Label14.Visible = False
        '
        'TxtCantAPagar
        '
        Me.TxtCantAPagar.Location = New System.Drawing.Point(114, 7)
        Me.TxtCantAPagar.MaxLength = 10
        Me.TxtCantAPagar.Multiline = True
        Me.TxtCantAPagar.Name = "TxtCantAPagar"
        Me.TxtCantAPagar.ReadOnly = True
        Me.TxtCantAPagar.Size = New System.Drawing.Size(96, 20)
        Me.TxtCantAPagar.TabIndex = 0
        Me.TxtCantAPagar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(12, 35)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(62, 13)
        Me.Label38.TabIndex = 575
        Me.Label38.Text = "Precio Unit."
        '
        'txtSbTotal
        '
        Me.txtSbTotal.Location = New System.Drawing.Point(114, 56)
        Me.txtSbTotal.MaxLength = 10
        Me.txtSbTotal.Multiline = True
        Me.txtSbTotal.Name = "txtSbTotal"
        Me.txtSbTotal.ReadOnly = True
        Me.txtSbTotal.Size = New System.Drawing.Size(96, 20)
        Me.txtSbTotal.TabIndex = 580
        Me.txtSbTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtId_Archivo
        '
        Me.TxtId_Archivo.Location = New System.Drawing.Point(504, 28)
        Me.TxtId_Archivo.MaxLength = 10
        Me.TxtId_Archivo.Name = "TxtId_Archivo"
        Me.TxtId_Archivo.Size = New System.Drawing.Size(87, 20)
        Me.TxtId_Archivo.TabIndex = 569
        Me.TxtId_Archivo.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 59)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 581
        Me.Label11.Text = "Total"
        '
        'txtPUnitarios
        '
        Me.txtPUnitarios.Location = New System.Drawing.Point(114, 31)
        Me.txtPUnitarios.MaxLength = 15
        Me.txtPUnitarios.Name = "txtPUnitarios"
        Me.txtPUnitarios.ReadOnly = True
        Me.txtPUnitarios.Size = New System.Drawing.Size(96, 20)
        Me.txtPUnitarios.TabIndex = 574
        Me.txtPUnitarios.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMoneda
        '
        Me.lblMoneda.AutoSize = True
        Me.lblMoneda.Location = New System.Drawing.Point(846, 84)
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.Size = New System.Drawing.Size(10, 13)
        Me.lblMoneda.TabIndex = 581
        Me.lblMoneda.Text = "."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(799, 84)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 13)
        Me.Label28.TabIndex = 580
        Me.Label28.Text = "Moneda:"
        '
        'TxtNroMaq
        '
        Me.TxtNroMaq.Location = New System.Drawing.Point(1011, 47)
        Me.TxtNroMaq.MaxLength = 10
        Me.TxtNroMaq.Multiline = True
        Me.TxtNroMaq.Name = "TxtNroMaq"
        Me.TxtNroMaq.ReadOnly = True
        Me.TxtNroMaq.Size = New System.Drawing.Size(87, 20)
        Me.TxtNroMaq.TabIndex = 582
        Me.TxtNroMaq.Visible = False
        '
        'FormEMaqLiquidacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1190, 693)
        Me.Controls.Add(Me.TxtNroMaq)
        Me.Controls.Add(Me.lblMoneda)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.DGVTarifas)
        Me.Controls.Add(Me.ButtonFacturar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.TxtidCabeza)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.TxtTodo)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TxtIdMaq)
        Me.Controls.Add(Me.TxtIdMLiq)
        Me.Controls.Add(Me.PanelHorometro)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormEMaqLiquidacion"
        Me.Text = "Liquidacion de Maquinaria"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVTarifas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelMinimoDia.ResumeLayout(False)
        Me.PanelMinimoDia.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtIdMaq As System.Windows.Forms.TextBox
    Friend WithEvents ComboTipoMaquina As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdMLiq As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPdesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtTodo As System.Windows.Forms.TextBox
    Friend WithEvents PanelHorometro As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonEstado As System.Windows.Forms.Button
    Friend WithEvents ButtonAprobado As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents ButtonEnviar As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNumLiq As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFacturar As System.Windows.Forms.Button
    Friend WithEvents TxtidCabeza As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtcantMinimoOC As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTipoMinimo As System.Windows.Forms.TextBox
    Friend WithEvents DGVTarifas As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtNotasDescuento As System.Windows.Forms.TextBox
    Friend WithEvents TxtId_Archivo As System.Windows.Forms.TextBox
    Friend WithEvents txtNeto As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescuento As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtCantAPagar As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtSbTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPUnitarios As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PanelMinimoDia As System.Windows.Forms.Panel
    Friend WithEvents TxtFactorMinimo As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCantMinima As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCantHormetro As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDiasCorridos As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents IdMaq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMLiq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoConsumoMaq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoMaquina As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Operador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoMinimo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NBitacora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Minimo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NEntra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NSale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Distancia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Capacidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMaqTray As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TarifaTrayecto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitarios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl3t As System.Windows.Forms.Label
    Friend WithEvents lbl2t As System.Windows.Forms.Label
    Friend WithEvents lblhextra As System.Windows.Forms.Label
    Friend WithEvents lblpusinop As System.Windows.Forms.Label
    Friend WithEvents lbldiasmin As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblMoneda As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtNroMaq As System.Windows.Forms.TextBox
End Class
