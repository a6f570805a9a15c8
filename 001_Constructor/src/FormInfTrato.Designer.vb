Partial Class FormInfTrato
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControlOpc = New System.Windows.Forms.TabControl()
        Me.TPValeTrato = New System.Windows.Forms.TabPage()
        Me.ComboTipoImp1 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtIdRec1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNombre1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtNombrePartida1 = New System.Windows.Forms.TextBox()
        Me.TxtPartida1 = New System.Windows.Forms.TextBox()
        Me.TxtNombreArea1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtCodigoArea1 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaAreaPartida1 = New System.Windows.Forms.Button()
        Me.TxtIdDet1 = New System.Windows.Forms.TextBox()
        Me.TxtIdAnalisis1 = New System.Windows.Forms.TextBox()
        Me.ButtonImprimir1 = New System.Windows.Forms.Button()
        Me.TxtNombreObra1 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra1 = New System.Windows.Forms.Button()
        Me.TxtObra1 = New System.Windows.Forms.TextBox()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.TPTratoResumen = New System.Windows.Forms.TabPage()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ComboEstadoAprobado2 = New System.Windows.Forms.ComboBox()
        Me.TxtRut2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboEstado2 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DTPFHasta2 = New System.Windows.Forms.DateTimePicker()
        Me.TxtNombrePer2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaPersona2 = New System.Windows.Forms.Button()
        Me.TxtIdPer2 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DTPFDesde2 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonImprimir2 = New System.Windows.Forms.Button()
        Me.TxtNombreObra2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra2 = New System.Windows.Forms.Button()
        Me.TxtObra2 = New System.Windows.Forms.TextBox()
        Me.LabelObraResumido = New System.Windows.Forms.Label()
        Me.TPResumenPeriodo = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboEstadoAprobado3 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboEstado3 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.DTPFDesde3 = New System.Windows.Forms.DateTimePicker()
        Me.DTPFHasta3 = New System.Windows.Forms.DateTimePicker()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtNombreObra3 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra3 = New System.Windows.Forms.Button()
        Me.TxtObra3 = New System.Windows.Forms.TextBox()
        Me.LabelObraResumen = New System.Windows.Forms.Label()
        Me.ButtonImprimir3 = New System.Windows.Forms.Button()
        Me.TPTratoPersona = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboEstadoAprobado4 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboEstado4 = New System.Windows.Forms.ComboBox()
        Me.ButtonAyudaPersona4 = New System.Windows.Forms.Button()
        Me.TxtNombrePer4 = New System.Windows.Forms.TextBox()
        Me.TxtRut4 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtIdPer4 = New System.Windows.Forms.TextBox()
        Me.DTPFHasta4 = New System.Windows.Forms.DateTimePicker()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.DTPFDesde4 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonImprimir4 = New System.Windows.Forms.Button()
        Me.TxtNombreObra4 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra4 = New System.Windows.Forms.Button()
        Me.TxtObra4 = New System.Windows.Forms.TextBox()
        Me.LabelObraPersona = New System.Windows.Forms.Label()
        Me.TPTratosArea = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboEstadoAprobado5 = New System.Windows.Forms.ComboBox()
        Me.TxtNombreArea5 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaArea5 = New System.Windows.Forms.Button()
        Me.TxtCodigoArea5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboEstado5 = New System.Windows.Forms.ComboBox()
        Me.DTPFHasta5 = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DTPFDesde5 = New System.Windows.Forms.DateTimePicker()
        Me.TxtNombreObra5 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra5 = New System.Windows.Forms.Button()
        Me.TxtObra5 = New System.Windows.Forms.TextBox()
        Me.LabelObraArea = New System.Windows.Forms.Label()
        Me.ButtonImprimir5 = New System.Windows.Forms.Button()
        Me.TPTratosClasificado = New System.Windows.Forms.TabPage()
        Me.DTPFHasta6 = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.DTPFDesde6 = New System.Windows.Forms.DateTimePicker()
        Me.TxtNombreObra6 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra6 = New System.Windows.Forms.Button()
        Me.TxtObra6 = New System.Windows.Forms.TextBox()
        Me.LabelObraClasificados = New System.Windows.Forms.Label()
        Me.ButtonImprimir6 = New System.Windows.Forms.Button()
        Me.TPTratoListaPpto = New System.Windows.Forms.TabPage()
        Me.TxtNombreArea7 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaArea7 = New System.Windows.Forms.Button()
        Me.TxtCodigoArea7 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtNombreObra7 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra7 = New System.Windows.Forms.Button()
        Me.TxtObra7 = New System.Windows.Forms.TextBox()
        Me.LabelObraListado = New System.Windows.Forms.Label()
        Me.ButtonImprimir7 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TxtCuadrilla8 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.DTPDesde8 = New System.Windows.Forms.DateTimePicker()
        Me.DTPHasta8 = New System.Windows.Forms.DateTimePicker()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ButtonAyudaPer8 = New System.Windows.Forms.Button()
        Me.TxtNombrePersona8 = New System.Windows.Forms.TextBox()
        Me.TxtRut8 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtIdPer8 = New System.Windows.Forms.TextBox()
        Me.ButtonImprimir8 = New System.Windows.Forms.Button()
        Me.TxtNombreObra8 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra8 = New System.Windows.Forms.Button()
        Me.TxtObra8 = New System.Windows.Forms.TextBox()
        Me.LabelObraDetalle = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TabControlOpc.SuspendLayout()
        Me.TPValeTrato.SuspendLayout()
        Me.TPTratoResumen.SuspendLayout()
        Me.TPResumenPeriodo.SuspendLayout()
        Me.TPTratoPersona.SuspendLayout()
        Me.TPTratosArea.SuspendLayout()
        Me.TPTratosClasificado.SuspendLayout()
        Me.TPTratoListaPpto.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControlOpc
        '
        Me.TabControlOpc.Controls.Add(Me.TPValeTrato)
        Me.TabControlOpc.Controls.Add(Me.TPTratoResumen)
        Me.TabControlOpc.Controls.Add(Me.TPResumenPeriodo)
        Me.TabControlOpc.Controls.Add(Me.TPTratoPersona)
        Me.TabControlOpc.Controls.Add(Me.TPTratosArea)
        Me.TabControlOpc.Controls.Add(Me.TPTratosClasificado)
        Me.TabControlOpc.Controls.Add(Me.TPTratoListaPpto)
        Me.TabControlOpc.Controls.Add(Me.TabPage1)
        Me.TabControlOpc.Location = New System.Drawing.Point(16, 79)
        Me.TabControlOpc.Name = "TabControlOpc"
        Me.TabControlOpc.SelectedIndex = 0
        Me.TabControlOpc.Size = New System.Drawing.Size(753, 272)
        Me.TabControlOpc.TabIndex = 275
        '
        'TPValeTrato
        '
        Me.TPValeTrato.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TPValeTrato.Controls.Add(Me.ComboTipoImp1)
        Me.TPValeTrato.Controls.Add(Me.Label18)
        Me.TPValeTrato.Controls.Add(Me.TxtIdRec1)
        Me.TPValeTrato.Controls.Add(Me.Label5)
        Me.TPValeTrato.Controls.Add(Me.TxtNombre1)
        Me.TPValeTrato.Controls.Add(Me.Label15)
        Me.TPValeTrato.Controls.Add(Me.TxtNombrePartida1)
        Me.TPValeTrato.Controls.Add(Me.TxtPartida1)
        Me.TPValeTrato.Controls.Add(Me.TxtNombreArea1)
        Me.TPValeTrato.Controls.Add(Me.Label16)
        Me.TPValeTrato.Controls.Add(Me.TxtCodigoArea1)
        Me.TPValeTrato.Controls.Add(Me.ButtonAyudaAreaPartida1)
        Me.TPValeTrato.Controls.Add(Me.TxtIdDet1)
        Me.TPValeTrato.Controls.Add(Me.TxtIdAnalisis1)
        Me.TPValeTrato.Controls.Add(Me.ButtonImprimir1)
        Me.TPValeTrato.Controls.Add(Me.TxtNombreObra1)
        Me.TPValeTrato.Controls.Add(Me.ButtonAyudaObra1)
        Me.TPValeTrato.Controls.Add(Me.TxtObra1)
        Me.TPValeTrato.Controls.Add(Me.LabelObra)
        Me.TPValeTrato.Location = New System.Drawing.Point(4, 22)
        Me.TPValeTrato.Name = "TPValeTrato"
        Me.TPValeTrato.Padding = New System.Windows.Forms.Padding(3)
        Me.TPValeTrato.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TPValeTrato.Size = New System.Drawing.Size(745, 246)
        Me.TPValeTrato.TabIndex = 0
        Me.TPValeTrato.Text = "Vale de Tratos"
        Me.TPValeTrato.UseVisualStyleBackColor = True
        '
        'ComboTipoImp1
        '
        Me.ComboTipoImp1.FormattingEnabled = True
        Me.ComboTipoImp1.Location = New System.Drawing.Point(120, 47)
        Me.ComboTipoImp1.Name = "ComboTipoImp1"
        Me.ComboTipoImp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboTipoImp1.Size = New System.Drawing.Size(173, 21)
        Me.ComboTipoImp1.TabIndex = 362
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(38, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 361
        Me.Label18.Text = "Tipo Impresion"
        '
        'TxtIdRec1
        '
        Me.TxtIdRec1.Location = New System.Drawing.Point(120, 138)
        Me.TxtIdRec1.MaxLength = 10
        Me.TxtIdRec1.Name = "TxtIdRec1"
        Me.TxtIdRec1.ReadOnly = True
        Me.TxtIdRec1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtIdRec1.Size = New System.Drawing.Size(75, 20)
        Me.TxtIdRec1.TabIndex = 358
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 357
        Me.Label5.Text = "Recurso"
        '
        'TxtNombre1
        '
        Me.TxtNombre1.Location = New System.Drawing.Point(243, 138)
        Me.TxtNombre1.MaxLength = 10
        Me.TxtNombre1.Name = "TxtNombre1"
        Me.TxtNombre1.ReadOnly = True
        Me.TxtNombre1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNombre1.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombre1.TabIndex = 356
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(38, 115)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 13)
        Me.Label15.TabIndex = 355
        Me.Label15.Text = "Partida"
        '
        'TxtNombrePartida1
        '
        Me.TxtNombrePartida1.Location = New System.Drawing.Point(243, 112)
        Me.TxtNombrePartida1.MaxLength = 10
        Me.TxtNombrePartida1.Name = "TxtNombrePartida1"
        Me.TxtNombrePartida1.ReadOnly = True
        Me.TxtNombrePartida1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNombrePartida1.Size = New System.Drawing.Size(284, 20)
        Me.TxtNombrePartida1.TabIndex = 354
        '
        'TxtPartida1
        '
        Me.TxtPartida1.Location = New System.Drawing.Point(120, 112)
        Me.TxtPartida1.MaxLength = 10
        Me.TxtPartida1.Name = "TxtPartida1"
        Me.TxtPartida1.ReadOnly = True
        Me.TxtPartida1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPartida1.Size = New System.Drawing.Size(75, 20)
        Me.TxtPartida1.TabIndex = 353
        '
        'TxtNombreArea1
        '
        Me.TxtNombreArea1.Location = New System.Drawing.Point(243, 86)
        Me.TxtNombreArea1.MaxLength = 10
        Me.TxtNombreArea1.Name = "TxtNombreArea1"
        Me.TxtNombreArea1.ReadOnly = True
        Me.TxtNombreArea1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNombreArea1.Size = New System.Drawing.Size(284, 20)
        Me.TxtNombreArea1.TabIndex = 352
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(38, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 351
        Me.Label16.Text = "Area"
        '
        'TxtCodigoArea1
        '
        Me.TxtCodigoArea1.Location = New System.Drawing.Point(120, 87)
        Me.TxtCodigoArea1.MaxLength = 10
        Me.TxtCodigoArea1.Name = "TxtCodigoArea1"
        Me.TxtCodigoArea1.ReadOnly = True
        Me.TxtCodigoArea1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCodigoArea1.Size = New System.Drawing.Size(75, 20)
        Me.TxtCodigoArea1.TabIndex = 350
        '
        'ButtonAyudaAreaPartida1
        '
        Me.ButtonAyudaAreaPartida1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida1.Location = New System.Drawing.Point(197, 87)
        Me.ButtonAyudaAreaPartida1.Name = "ButtonAyudaAreaPartida1"
        Me.ButtonAyudaAreaPartida1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida1.TabIndex = 349
        Me.ButtonAyudaAreaPartida1.Text = "?"
        Me.ButtonAyudaAreaPartida1.UseVisualStyleBackColor = True
        '
        'TxtIdDet1
        '
        Me.TxtIdDet1.Location = New System.Drawing.Point(110, 112)
        Me.TxtIdDet1.Name = "TxtIdDet1"
        Me.TxtIdDet1.ReadOnly = True
        Me.TxtIdDet1.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdDet1.TabIndex = 359
        Me.TxtIdDet1.Visible = False
        '
        'TxtIdAnalisis1
        '
        Me.TxtIdAnalisis1.Location = New System.Drawing.Point(111, 138)
        Me.TxtIdAnalisis1.Name = "TxtIdAnalisis1"
        Me.TxtIdAnalisis1.ReadOnly = True
        Me.TxtIdAnalisis1.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAnalisis1.TabIndex = 360
        Me.TxtIdAnalisis1.Visible = False
        '
        'ButtonImprimir1
        '
        Me.ButtonImprimir1.Location = New System.Drawing.Point(608, 16)
        Me.ButtonImprimir1.Name = "ButtonImprimir1"
        Me.ButtonImprimir1.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir1.TabIndex = 258
        Me.ButtonImprimir1.Text = "Imprimir"
        Me.ButtonImprimir1.UseVisualStyleBackColor = True
        '
        'TxtNombreObra1
        '
        Me.TxtNombreObra1.Location = New System.Drawing.Point(227, 17)
        Me.TxtNombreObra1.MaxLength = 50
        Me.TxtNombreObra1.Name = "TxtNombreObra1"
        Me.TxtNombreObra1.ReadOnly = True
        Me.TxtNombreObra1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNombreObra1.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra1.TabIndex = 348
        '
        'ButtonAyudaObra1
        '
        Me.ButtonAyudaObra1.Enabled = False
        Me.ButtonAyudaObra1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra1.Location = New System.Drawing.Point(203, 17)
        Me.ButtonAyudaObra1.Name = "ButtonAyudaObra1"
        Me.ButtonAyudaObra1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra1.TabIndex = 347
        Me.ButtonAyudaObra1.Text = "?"
        Me.ButtonAyudaObra1.UseVisualStyleBackColor = True
        '
        'TxtObra1
        '
        Me.TxtObra1.Location = New System.Drawing.Point(120, 17)
        Me.TxtObra1.MaxLength = 50
        Me.TxtObra1.Name = "TxtObra1"
        Me.TxtObra1.ReadOnly = True
        Me.TxtObra1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtObra1.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra1.TabIndex = 346
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(38, 20)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 345
        Me.LabelObra.Text = "Obra"
        '
        'TPTratoResumen
        '
        Me.TPTratoResumen.Controls.Add(Me.Label28)
        Me.TPTratoResumen.Controls.Add(Me.ComboEstadoAprobado2)
        Me.TPTratoResumen.Controls.Add(Me.TxtRut2)
        Me.TPTratoResumen.Controls.Add(Me.Label20)
        Me.TPTratoResumen.Controls.Add(Me.ComboEstado2)
        Me.TPTratoResumen.Controls.Add(Me.Label19)
        Me.TPTratoResumen.Controls.Add(Me.DTPFHasta2)
        Me.TPTratoResumen.Controls.Add(Me.TxtNombrePer2)
        Me.TPTratoResumen.Controls.Add(Me.ButtonAyudaPersona2)
        Me.TPTratoResumen.Controls.Add(Me.TxtIdPer2)
        Me.TPTratoResumen.Controls.Add(Me.Label39)
        Me.TPTratoResumen.Controls.Add(Me.Label17)
        Me.TPTratoResumen.Controls.Add(Me.DTPFDesde2)
        Me.TPTratoResumen.Controls.Add(Me.ButtonImprimir2)
        Me.TPTratoResumen.Controls.Add(Me.TxtNombreObra2)
        Me.TPTratoResumen.Controls.Add(Me.ButtonAyudaObra2)
        Me.TPTratoResumen.Controls.Add(Me.TxtObra2)
        Me.TPTratoResumen.Controls.Add(Me.LabelObraResumido)
        Me.TPTratoResumen.Location = New System.Drawing.Point(4, 22)
        Me.TPTratoResumen.Name = "TPTratoResumen"
        Me.TPTratoResumen.Size = New System.Drawing.Size(745, 246)
        Me.TPTratoResumen.TabIndex = 2
        Me.TPTratoResumen.Text = "Tratos Resumido"
        Me.TPTratoResumen.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(50, 177)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(97, 13)
        Me.Label28.TabIndex = 433
        Me.Label28.Text = "Estado Aprobacion"
        '
        'ComboEstadoAprobado2
        '
        Me.ComboEstadoAprobado2.FormattingEnabled = True
        Me.ComboEstadoAprobado2.Location = New System.Drawing.Point(150, 174)
        Me.ComboEstadoAprobado2.Name = "ComboEstadoAprobado2"
        Me.ComboEstadoAprobado2.Size = New System.Drawing.Size(141, 21)
        Me.ComboEstadoAprobado2.TabIndex = 432
        '
        'TxtRut2
        '
        Me.TxtRut2.Location = New System.Drawing.Point(149, 121)
        Me.TxtRut2.MaxLength = 15
        Me.TxtRut2.Name = "TxtRut2"
        Me.TxtRut2.Size = New System.Drawing.Size(75, 20)
        Me.TxtRut2.TabIndex = 431
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(49, 150)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 13)
        Me.Label20.TabIndex = 430
        Me.Label20.Text = "Estado"
        '
        'ComboEstado2
        '
        Me.ComboEstado2.FormattingEnabled = True
        Me.ComboEstado2.Location = New System.Drawing.Point(149, 147)
        Me.ComboEstado2.Name = "ComboEstado2"
        Me.ComboEstado2.Size = New System.Drawing.Size(141, 21)
        Me.ComboEstado2.TabIndex = 429
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(50, 101)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(86, 13)
        Me.Label19.TabIndex = 417
        Me.Label19.Text = "F.Emision  Hasta"
        '
        'DTPFHasta2
        '
        Me.DTPFHasta2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFHasta2.Location = New System.Drawing.Point(150, 95)
        Me.DTPFHasta2.Name = "DTPFHasta2"
        Me.DTPFHasta2.Size = New System.Drawing.Size(141, 20)
        Me.DTPFHasta2.TabIndex = 416
        '
        'TxtNombrePer2
        '
        Me.TxtNombrePer2.Location = New System.Drawing.Point(256, 121)
        Me.TxtNombrePer2.MaxLength = 50
        Me.TxtNombrePer2.Name = "TxtNombrePer2"
        Me.TxtNombrePer2.ReadOnly = True
        Me.TxtNombrePer2.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombrePer2.TabIndex = 405
        '
        'ButtonAyudaPersona2
        '
        Me.ButtonAyudaPersona2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona2.Location = New System.Drawing.Point(232, 121)
        Me.ButtonAyudaPersona2.Name = "ButtonAyudaPersona2"
        Me.ButtonAyudaPersona2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona2.TabIndex = 404
        Me.ButtonAyudaPersona2.Text = "?"
        Me.ButtonAyudaPersona2.UseVisualStyleBackColor = True
        '
        'TxtIdPer2
        '
        Me.TxtIdPer2.Location = New System.Drawing.Point(137, 120)
        Me.TxtIdPer2.MaxLength = 50
        Me.TxtIdPer2.Name = "TxtIdPer2"
        Me.TxtIdPer2.ReadOnly = True
        Me.TxtIdPer2.Size = New System.Drawing.Size(45, 20)
        Me.TxtIdPer2.TabIndex = 403
        Me.TxtIdPer2.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(49, 124)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(41, 13)
        Me.Label39.TabIndex = 402
        Me.Label39.Text = "Tratero"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(50, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 13)
        Me.Label17.TabIndex = 363
        Me.Label17.Text = "F.Emision  Desde"
        '
        'DTPFDesde2
        '
        Me.DTPFDesde2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde2.Location = New System.Drawing.Point(149, 69)
        Me.DTPFDesde2.Name = "DTPFDesde2"
        Me.DTPFDesde2.Size = New System.Drawing.Size(141, 20)
        Me.DTPFDesde2.TabIndex = 362
        '
        'ButtonImprimir2
        '
        Me.ButtonImprimir2.Location = New System.Drawing.Point(610, 17)
        Me.ButtonImprimir2.Name = "ButtonImprimir2"
        Me.ButtonImprimir2.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir2.TabIndex = 353
        Me.ButtonImprimir2.Text = "Imprimir"
        Me.ButtonImprimir2.UseVisualStyleBackColor = True
        '
        'TxtNombreObra2
        '
        Me.TxtNombreObra2.Location = New System.Drawing.Point(256, 43)
        Me.TxtNombreObra2.MaxLength = 50
        Me.TxtNombreObra2.Name = "TxtNombreObra2"
        Me.TxtNombreObra2.ReadOnly = True
        Me.TxtNombreObra2.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra2.TabIndex = 352
        '
        'ButtonAyudaObra2
        '
        Me.ButtonAyudaObra2.Enabled = False
        Me.ButtonAyudaObra2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra2.Location = New System.Drawing.Point(232, 43)
        Me.ButtonAyudaObra2.Name = "ButtonAyudaObra2"
        Me.ButtonAyudaObra2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra2.TabIndex = 351
        Me.ButtonAyudaObra2.Text = "?"
        Me.ButtonAyudaObra2.UseVisualStyleBackColor = True
        '
        'TxtObra2
        '
        Me.TxtObra2.Location = New System.Drawing.Point(149, 43)
        Me.TxtObra2.MaxLength = 50
        Me.TxtObra2.Name = "TxtObra2"
        Me.TxtObra2.ReadOnly = True
        Me.TxtObra2.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra2.TabIndex = 350
        '
        'LabelObraResumido
        '
        Me.LabelObraResumido.AutoSize = True
        Me.LabelObraResumido.Location = New System.Drawing.Point(49, 46)
        Me.LabelObraResumido.Name = "LabelObraResumido"
        Me.LabelObraResumido.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraResumido.TabIndex = 349
        Me.LabelObraResumido.Text = "Obra"
        '
        'TPResumenPeriodo
        '
        Me.TPResumenPeriodo.Controls.Add(Me.Label26)
        Me.TPResumenPeriodo.Controls.Add(Me.ComboEstadoAprobado3)
        Me.TPResumenPeriodo.Controls.Add(Me.Label1)
        Me.TPResumenPeriodo.Controls.Add(Me.ComboEstado3)
        Me.TPResumenPeriodo.Controls.Add(Me.Label21)
        Me.TPResumenPeriodo.Controls.Add(Me.DTPFDesde3)
        Me.TPResumenPeriodo.Controls.Add(Me.DTPFHasta3)
        Me.TPResumenPeriodo.Controls.Add(Me.Label35)
        Me.TPResumenPeriodo.Controls.Add(Me.TxtNombreObra3)
        Me.TPResumenPeriodo.Controls.Add(Me.ButtonAyudaObra3)
        Me.TPResumenPeriodo.Controls.Add(Me.TxtObra3)
        Me.TPResumenPeriodo.Controls.Add(Me.LabelObraResumen)
        Me.TPResumenPeriodo.Controls.Add(Me.ButtonImprimir3)
        Me.TPResumenPeriodo.Location = New System.Drawing.Point(4, 22)
        Me.TPResumenPeriodo.Name = "TPResumenPeriodo"
        Me.TPResumenPeriodo.Size = New System.Drawing.Size(745, 246)
        Me.TPResumenPeriodo.TabIndex = 6
        Me.TPResumenPeriodo.Text = "Resumen por Periodo"
        Me.TPResumenPeriodo.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(52, 175)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(89, 13)
        Me.Label26.TabIndex = 436
        Me.Label26.Text = "Estado Aprobado"
        '
        'ComboEstadoAprobado3
        '
        Me.ComboEstadoAprobado3.FormattingEnabled = True
        Me.ComboEstadoAprobado3.Location = New System.Drawing.Point(152, 172)
        Me.ComboEstadoAprobado3.Name = "ComboEstadoAprobado3"
        Me.ComboEstadoAprobado3.Size = New System.Drawing.Size(141, 21)
        Me.ComboEstadoAprobado3.TabIndex = 435
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(52, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 434
        Me.Label1.Text = "Estado"
        '
        'ComboEstado3
        '
        Me.ComboEstado3.FormattingEnabled = True
        Me.ComboEstado3.Location = New System.Drawing.Point(152, 145)
        Me.ComboEstado3.Name = "ComboEstado3"
        Me.ComboEstado3.Size = New System.Drawing.Size(141, 21)
        Me.ComboEstado3.TabIndex = 433
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(53, 84)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(89, 13)
        Me.Label21.TabIndex = 432
        Me.Label21.Text = "F.Emision  Desde"
        '
        'DTPFDesde3
        '
        Me.DTPFDesde3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde3.Location = New System.Drawing.Point(152, 78)
        Me.DTPFDesde3.Name = "DTPFDesde3"
        Me.DTPFDesde3.Size = New System.Drawing.Size(141, 20)
        Me.DTPFDesde3.TabIndex = 431
        '
        'DTPFHasta3
        '
        Me.DTPFHasta3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFHasta3.Location = New System.Drawing.Point(152, 105)
        Me.DTPFHasta3.Name = "DTPFHasta3"
        Me.DTPFHasta3.Size = New System.Drawing.Size(141, 20)
        Me.DTPFHasta3.TabIndex = 389
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(52, 111)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(86, 13)
        Me.Label35.TabIndex = 387
        Me.Label35.Text = "F.Emision  Hasta"
        '
        'TxtNombreObra3
        '
        Me.TxtNombreObra3.Location = New System.Drawing.Point(259, 42)
        Me.TxtNombreObra3.MaxLength = 50
        Me.TxtNombreObra3.Name = "TxtNombreObra3"
        Me.TxtNombreObra3.ReadOnly = True
        Me.TxtNombreObra3.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra3.TabIndex = 381
        '
        'ButtonAyudaObra3
        '
        Me.ButtonAyudaObra3.Enabled = False
        Me.ButtonAyudaObra3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra3.Location = New System.Drawing.Point(235, 42)
        Me.ButtonAyudaObra3.Name = "ButtonAyudaObra3"
        Me.ButtonAyudaObra3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra3.TabIndex = 380
        Me.ButtonAyudaObra3.Text = "?"
        Me.ButtonAyudaObra3.UseVisualStyleBackColor = True
        '
        'TxtObra3
        '
        Me.TxtObra3.Location = New System.Drawing.Point(152, 42)
        Me.TxtObra3.MaxLength = 50
        Me.TxtObra3.Name = "TxtObra3"
        Me.TxtObra3.ReadOnly = True
        Me.TxtObra3.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra3.TabIndex = 379
        '
        'LabelObraResumen
        '
        Me.LabelObraResumen.AutoSize = True
        Me.LabelObraResumen.Location = New System.Drawing.Point(52, 45)
        Me.LabelObraResumen.Name = "LabelObraResumen"
        Me.LabelObraResumen.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraResumen.TabIndex = 378
        Me.LabelObraResumen.Text = "Obra"
        '
        'ButtonImprimir3
        '
        Me.ButtonImprimir3.Location = New System.Drawing.Point(610, 24)
        Me.ButtonImprimir3.Name = "ButtonImprimir3"
        Me.ButtonImprimir3.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir3.TabIndex = 353
        Me.ButtonImprimir3.Text = "Imprimir"
        Me.ButtonImprimir3.UseVisualStyleBackColor = True
        '
        'TPTratoPersona
        '
        Me.TPTratoPersona.Controls.Add(Me.Label27)
        Me.TPTratoPersona.Controls.Add(Me.ComboEstadoAprobado4)
        Me.TPTratoPersona.Controls.Add(Me.Label14)
        Me.TPTratoPersona.Controls.Add(Me.ComboEstado4)
        Me.TPTratoPersona.Controls.Add(Me.ButtonAyudaPersona4)
        Me.TPTratoPersona.Controls.Add(Me.TxtNombrePer4)
        Me.TPTratoPersona.Controls.Add(Me.TxtRut4)
        Me.TPTratoPersona.Controls.Add(Me.Label8)
        Me.TPTratoPersona.Controls.Add(Me.TxtIdPer4)
        Me.TPTratoPersona.Controls.Add(Me.DTPFHasta4)
        Me.TPTratoPersona.Controls.Add(Me.Label42)
        Me.TPTratoPersona.Controls.Add(Me.Label43)
        Me.TPTratoPersona.Controls.Add(Me.DTPFDesde4)
        Me.TPTratoPersona.Controls.Add(Me.ButtonImprimir4)
        Me.TPTratoPersona.Controls.Add(Me.TxtNombreObra4)
        Me.TPTratoPersona.Controls.Add(Me.ButtonAyudaObra4)
        Me.TPTratoPersona.Controls.Add(Me.TxtObra4)
        Me.TPTratoPersona.Controls.Add(Me.LabelObraPersona)
        Me.TPTratoPersona.Location = New System.Drawing.Point(4, 22)
        Me.TPTratoPersona.Name = "TPTratoPersona"
        Me.TPTratoPersona.Size = New System.Drawing.Size(745, 246)
        Me.TPTratoPersona.TabIndex = 5
        Me.TPTratoPersona.Text = "Detallado por Persona"
        Me.TPTratoPersona.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(63, 192)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(97, 13)
        Me.Label27.TabIndex = 430
        Me.Label27.Text = "Estado Aprobacion"
        '
        'ComboEstadoAprobado4
        '
        Me.ComboEstadoAprobado4.FormattingEnabled = True
        Me.ComboEstadoAprobado4.Location = New System.Drawing.Point(163, 189)
        Me.ComboEstadoAprobado4.Name = "ComboEstadoAprobado4"
        Me.ComboEstadoAprobado4.Size = New System.Drawing.Size(145, 21)
        Me.ComboEstadoAprobado4.TabIndex = 429
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(63, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 428
        Me.Label14.Text = "Estado"
        '
        'ComboEstado4
        '
        Me.ComboEstado4.FormattingEnabled = True
        Me.ComboEstado4.Location = New System.Drawing.Point(163, 162)
        Me.ComboEstado4.Name = "ComboEstado4"
        Me.ComboEstado4.Size = New System.Drawing.Size(145, 21)
        Me.ComboEstado4.TabIndex = 427
        '
        'ButtonAyudaPersona4
        '
        Me.ButtonAyudaPersona4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona4.Location = New System.Drawing.Point(246, 126)
        Me.ButtonAyudaPersona4.Name = "ButtonAyudaPersona4"
        Me.ButtonAyudaPersona4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona4.TabIndex = 411
        Me.ButtonAyudaPersona4.Text = "?"
        Me.ButtonAyudaPersona4.UseVisualStyleBackColor = True
        '
        'TxtNombrePer4
        '
        Me.TxtNombrePer4.Location = New System.Drawing.Point(270, 126)
        Me.TxtNombrePer4.MaxLength = 100
        Me.TxtNombrePer4.Name = "TxtNombrePer4"
        Me.TxtNombrePer4.ReadOnly = True
        Me.TxtNombrePer4.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombrePer4.TabIndex = 410
        '
        'TxtRut4
        '
        Me.TxtRut4.Location = New System.Drawing.Point(163, 126)
        Me.TxtRut4.MaxLength = 15
        Me.TxtRut4.Name = "TxtRut4"
        Me.TxtRut4.Size = New System.Drawing.Size(75, 20)
        Me.TxtRut4.TabIndex = 407
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(63, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 408
        Me.Label8.Text = "Proveedor Rut"
        '
        'TxtIdPer4
        '
        Me.TxtIdPer4.Location = New System.Drawing.Point(153, 126)
        Me.TxtIdPer4.Name = "TxtIdPer4"
        Me.TxtIdPer4.ReadOnly = True
        Me.TxtIdPer4.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer4.TabIndex = 409
        Me.TxtIdPer4.Visible = False
        '
        'DTPFHasta4
        '
        Me.DTPFHasta4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFHasta4.Location = New System.Drawing.Point(163, 98)
        Me.DTPFHasta4.Name = "DTPFHasta4"
        Me.DTPFHasta4.Size = New System.Drawing.Size(145, 20)
        Me.DTPFHasta4.TabIndex = 393
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(117, 104)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(35, 13)
        Me.Label42.TabIndex = 392
        Me.Label42.Text = "Hasta"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(63, 76)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(89, 13)
        Me.Label43.TabIndex = 391
        Me.Label43.Text = "F.Emision  Desde"
        '
        'DTPFDesde4
        '
        Me.DTPFDesde4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde4.Location = New System.Drawing.Point(163, 72)
        Me.DTPFDesde4.Name = "DTPFDesde4"
        Me.DTPFDesde4.Size = New System.Drawing.Size(145, 20)
        Me.DTPFDesde4.TabIndex = 390
        '
        'ButtonImprimir4
        '
        Me.ButtonImprimir4.Location = New System.Drawing.Point(610, 19)
        Me.ButtonImprimir4.Name = "ButtonImprimir4"
        Me.ButtonImprimir4.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir4.TabIndex = 353
        Me.ButtonImprimir4.Text = "Imprimir"
        Me.ButtonImprimir4.UseVisualStyleBackColor = True
        '
        'TxtNombreObra4
        '
        Me.TxtNombreObra4.Location = New System.Drawing.Point(270, 46)
        Me.TxtNombreObra4.MaxLength = 50
        Me.TxtNombreObra4.Name = "TxtNombreObra4"
        Me.TxtNombreObra4.ReadOnly = True
        Me.TxtNombreObra4.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra4.TabIndex = 352
        '
        'ButtonAyudaObra4
        '
        Me.ButtonAyudaObra4.Enabled = False
        Me.ButtonAyudaObra4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra4.Location = New System.Drawing.Point(246, 46)
        Me.ButtonAyudaObra4.Name = "ButtonAyudaObra4"
        Me.ButtonAyudaObra4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra4.TabIndex = 351
        Me.ButtonAyudaObra4.Text = "?"
        Me.ButtonAyudaObra4.UseVisualStyleBackColor = True
        '
        'TxtObra4
        '
        Me.TxtObra4.Location = New System.Drawing.Point(163, 46)
        Me.TxtObra4.MaxLength = 50
        Me.TxtObra4.Name = "TxtObra4"
        Me.TxtObra4.ReadOnly = True
        Me.TxtObra4.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra4.TabIndex = 350
        '
        'LabelObraPersona
        '
        Me.LabelObraPersona.AutoSize = True
        Me.LabelObraPersona.Location = New System.Drawing.Point(63, 49)
        Me.LabelObraPersona.Name = "LabelObraPersona"
        Me.LabelObraPersona.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraPersona.TabIndex = 349
        Me.LabelObraPersona.Text = "Obra"
        '
        'TPTratosArea
        '
        Me.TPTratosArea.Controls.Add(Me.Label30)
        Me.TPTratosArea.Controls.Add(Me.ComboEstadoAprobado5)
        Me.TPTratosArea.Controls.Add(Me.TxtNombreArea5)
        Me.TPTratosArea.Controls.Add(Me.ButtonAyudaArea5)
        Me.TPTratosArea.Controls.Add(Me.TxtCodigoArea5)
        Me.TPTratosArea.Controls.Add(Me.Label6)
        Me.TPTratosArea.Controls.Add(Me.Label13)
        Me.TPTratosArea.Controls.Add(Me.ComboEstado5)
        Me.TPTratosArea.Controls.Add(Me.DTPFHasta5)
        Me.TPTratosArea.Controls.Add(Me.Label9)
        Me.TPTratosArea.Controls.Add(Me.Label10)
        Me.TPTratosArea.Controls.Add(Me.DTPFDesde5)
        Me.TPTratosArea.Controls.Add(Me.TxtNombreObra5)
        Me.TPTratosArea.Controls.Add(Me.ButtonAyudaObra5)
        Me.TPTratosArea.Controls.Add(Me.TxtObra5)
        Me.TPTratosArea.Controls.Add(Me.LabelObraArea)
        Me.TPTratosArea.Controls.Add(Me.ButtonImprimir5)
        Me.TPTratosArea.Location = New System.Drawing.Point(4, 22)
        Me.TPTratosArea.Name = "TPTratosArea"
        Me.TPTratosArea.Size = New System.Drawing.Size(745, 246)
        Me.TPTratosArea.TabIndex = 3
        Me.TPTratosArea.Text = "Tratos por Area"
        Me.TPTratosArea.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(69, 176)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(89, 13)
        Me.Label30.TabIndex = 432
        Me.Label30.Text = "Estado Aprobado"
        '
        'ComboEstadoAprobado5
        '
        Me.ComboEstadoAprobado5.FormattingEnabled = True
        Me.ComboEstadoAprobado5.Location = New System.Drawing.Point(169, 173)
        Me.ComboEstadoAprobado5.Name = "ComboEstadoAprobado5"
        Me.ComboEstadoAprobado5.Size = New System.Drawing.Size(166, 21)
        Me.ComboEstadoAprobado5.TabIndex = 431
        '
        'TxtNombreArea5
        '
        Me.TxtNombreArea5.Location = New System.Drawing.Point(276, 211)
        Me.TxtNombreArea5.MaxLength = 50
        Me.TxtNombreArea5.Name = "TxtNombreArea5"
        Me.TxtNombreArea5.ReadOnly = True
        Me.TxtNombreArea5.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreArea5.TabIndex = 430
        '
        'ButtonAyudaArea5
        '
        Me.ButtonAyudaArea5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaArea5.Location = New System.Drawing.Point(252, 211)
        Me.ButtonAyudaArea5.Name = "ButtonAyudaArea5"
        Me.ButtonAyudaArea5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaArea5.TabIndex = 429
        Me.ButtonAyudaArea5.Text = "?"
        Me.ButtonAyudaArea5.UseVisualStyleBackColor = True
        '
        'TxtCodigoArea5
        '
        Me.TxtCodigoArea5.Location = New System.Drawing.Point(169, 211)
        Me.TxtCodigoArea5.MaxLength = 50
        Me.TxtCodigoArea5.Name = "TxtCodigoArea5"
        Me.TxtCodigoArea5.ReadOnly = True
        Me.TxtCodigoArea5.Size = New System.Drawing.Size(75, 20)
        Me.TxtCodigoArea5.TabIndex = 428
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(69, 214)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 427
        Me.Label6.Text = "Area"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(69, 147)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 426
        Me.Label13.Text = "Estado"
        '
        'ComboEstado5
        '
        Me.ComboEstado5.FormattingEnabled = True
        Me.ComboEstado5.Location = New System.Drawing.Point(169, 144)
        Me.ComboEstado5.Name = "ComboEstado5"
        Me.ComboEstado5.Size = New System.Drawing.Size(166, 21)
        Me.ComboEstado5.TabIndex = 425
        '
        'DTPFHasta5
        '
        Me.DTPFHasta5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFHasta5.Location = New System.Drawing.Point(169, 108)
        Me.DTPFHasta5.Name = "DTPFHasta5"
        Me.DTPFHasta5.Size = New System.Drawing.Size(139, 20)
        Me.DTPFHasta5.TabIndex = 419
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(123, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 418
        Me.Label9.Text = "Hasta"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(69, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 13)
        Me.Label10.TabIndex = 417
        Me.Label10.Text = "F.Emision  Desde"
        '
        'DTPFDesde5
        '
        Me.DTPFDesde5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde5.Location = New System.Drawing.Point(169, 80)
        Me.DTPFDesde5.Name = "DTPFDesde5"
        Me.DTPFDesde5.Size = New System.Drawing.Size(139, 20)
        Me.DTPFDesde5.TabIndex = 416
        '
        'TxtNombreObra5
        '
        Me.TxtNombreObra5.Location = New System.Drawing.Point(276, 45)
        Me.TxtNombreObra5.MaxLength = 50
        Me.TxtNombreObra5.Name = "TxtNombreObra5"
        Me.TxtNombreObra5.ReadOnly = True
        Me.TxtNombreObra5.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra5.TabIndex = 415
        '
        'ButtonAyudaObra5
        '
        Me.ButtonAyudaObra5.Enabled = False
        Me.ButtonAyudaObra5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra5.Location = New System.Drawing.Point(252, 45)
        Me.ButtonAyudaObra5.Name = "ButtonAyudaObra5"
        Me.ButtonAyudaObra5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra5.TabIndex = 414
        Me.ButtonAyudaObra5.Text = "?"
        Me.ButtonAyudaObra5.UseVisualStyleBackColor = True
        '
        'TxtObra5
        '
        Me.TxtObra5.Location = New System.Drawing.Point(169, 45)
        Me.TxtObra5.MaxLength = 50
        Me.TxtObra5.Name = "TxtObra5"
        Me.TxtObra5.ReadOnly = True
        Me.TxtObra5.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra5.TabIndex = 413
        '
        'LabelObraArea
        '
        Me.LabelObraArea.AutoSize = True
        Me.LabelObraArea.Location = New System.Drawing.Point(69, 48)
        Me.LabelObraArea.Name = "LabelObraArea"
        Me.LabelObraArea.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraArea.TabIndex = 412
        Me.LabelObraArea.Text = "Obra"
        '
        'ButtonImprimir5
        '
        Me.ButtonImprimir5.Location = New System.Drawing.Point(610, 20)
        Me.ButtonImprimir5.Name = "ButtonImprimir5"
        Me.ButtonImprimir5.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir5.TabIndex = 354
        Me.ButtonImprimir5.Text = "Imprimir"
        Me.ButtonImprimir5.UseVisualStyleBackColor = True
        '
        'TPTratosClasificado
        '
        Me.TPTratosClasificado.Controls.Add(Me.DTPFHasta6)
        Me.TPTratosClasificado.Controls.Add(Me.Label22)
        Me.TPTratosClasificado.Controls.Add(Me.Label23)
        Me.TPTratosClasificado.Controls.Add(Me.DTPFDesde6)
        Me.TPTratosClasificado.Controls.Add(Me.TxtNombreObra6)
        Me.TPTratosClasificado.Controls.Add(Me.ButtonAyudaObra6)
        Me.TPTratosClasificado.Controls.Add(Me.TxtObra6)
        Me.TPTratosClasificado.Controls.Add(Me.LabelObraClasificados)
        Me.TPTratosClasificado.Controls.Add(Me.ButtonImprimir6)
        Me.TPTratosClasificado.Location = New System.Drawing.Point(4, 22)
        Me.TPTratosClasificado.Name = "TPTratosClasificado"
        Me.TPTratosClasificado.Size = New System.Drawing.Size(745, 246)
        Me.TPTratosClasificado.TabIndex = 7
        Me.TPTratosClasificado.Text = "Tratos Clasificados"
        Me.TPTratosClasificado.UseVisualStyleBackColor = True
        '
        'DTPFHasta6
        '
        Me.DTPFHasta6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFHasta6.Location = New System.Drawing.Point(169, 108)
        Me.DTPFHasta6.Name = "DTPFHasta6"
        Me.DTPFHasta6.Size = New System.Drawing.Size(139, 20)
        Me.DTPFHasta6.TabIndex = 428
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(123, 114)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 427
        Me.Label22.Text = "Hasta"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(69, 84)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 13)
        Me.Label23.TabIndex = 426
        Me.Label23.Text = "F.Emision  Desde"
        '
        'DTPFDesde6
        '
        Me.DTPFDesde6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde6.Location = New System.Drawing.Point(169, 80)
        Me.DTPFDesde6.Name = "DTPFDesde6"
        Me.DTPFDesde6.Size = New System.Drawing.Size(139, 20)
        Me.DTPFDesde6.TabIndex = 425
        '
        'TxtNombreObra6
        '
        Me.TxtNombreObra6.Location = New System.Drawing.Point(276, 45)
        Me.TxtNombreObra6.MaxLength = 50
        Me.TxtNombreObra6.Name = "TxtNombreObra6"
        Me.TxtNombreObra6.ReadOnly = True
        Me.TxtNombreObra6.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra6.TabIndex = 424
        '
        'ButtonAyudaObra6
        '
        Me.ButtonAyudaObra6.Enabled = False
        Me.ButtonAyudaObra6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra6.Location = New System.Drawing.Point(252, 45)
        Me.ButtonAyudaObra6.Name = "ButtonAyudaObra6"
        Me.ButtonAyudaObra6.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra6.TabIndex = 423
        Me.ButtonAyudaObra6.Text = "?"
        Me.ButtonAyudaObra6.UseVisualStyleBackColor = True
        '
        'TxtObra6
        '
        Me.TxtObra6.Location = New System.Drawing.Point(169, 45)
        Me.TxtObra6.MaxLength = 50
        Me.TxtObra6.Name = "TxtObra6"
        Me.TxtObra6.ReadOnly = True
        Me.TxtObra6.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra6.TabIndex = 422
        '
        'LabelObraClasificados
        '
        Me.LabelObraClasificados.AutoSize = True
        Me.LabelObraClasificados.Location = New System.Drawing.Point(69, 48)
        Me.LabelObraClasificados.Name = "LabelObraClasificados"
        Me.LabelObraClasificados.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraClasificados.TabIndex = 421
        Me.LabelObraClasificados.Text = "Obra"
        '
        'ButtonImprimir6
        '
        Me.ButtonImprimir6.Location = New System.Drawing.Point(610, 20)
        Me.ButtonImprimir6.Name = "ButtonImprimir6"
        Me.ButtonImprimir6.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir6.TabIndex = 420
        Me.ButtonImprimir6.Text = "Imprimir"
        Me.ButtonImprimir6.UseVisualStyleBackColor = True
        '
        'TPTratoListaPpto
        '
        Me.TPTratoListaPpto.Controls.Add(Me.TxtNombreArea7)
        Me.TPTratoListaPpto.Controls.Add(Me.ButtonAyudaArea7)
        Me.TPTratoListaPpto.Controls.Add(Me.TxtCodigoArea7)
        Me.TPTratoListaPpto.Controls.Add(Me.Label25)
        Me.TPTratoListaPpto.Controls.Add(Me.TxtNombreObra7)
        Me.TPTratoListaPpto.Controls.Add(Me.ButtonAyudaObra7)
        Me.TPTratoListaPpto.Controls.Add(Me.TxtObra7)
        Me.TPTratoListaPpto.Controls.Add(Me.LabelObraListado)
        Me.TPTratoListaPpto.Controls.Add(Me.ButtonImprimir7)
        Me.TPTratoListaPpto.Location = New System.Drawing.Point(4, 22)
        Me.TPTratoListaPpto.Name = "TPTratoListaPpto"
        Me.TPTratoListaPpto.Size = New System.Drawing.Size(745, 246)
        Me.TPTratoListaPpto.TabIndex = 8
        Me.TPTratoListaPpto.Text = "Listado de Tratos"
        Me.TPTratoListaPpto.UseVisualStyleBackColor = True
        '
        'TxtNombreArea7
        '
        Me.TxtNombreArea7.Location = New System.Drawing.Point(265, 85)
        Me.TxtNombreArea7.MaxLength = 50
        Me.TxtNombreArea7.Name = "TxtNombreArea7"
        Me.TxtNombreArea7.ReadOnly = True
        Me.TxtNombreArea7.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreArea7.TabIndex = 445
        '
        'ButtonAyudaArea7
        '
        Me.ButtonAyudaArea7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaArea7.Location = New System.Drawing.Point(241, 85)
        Me.ButtonAyudaArea7.Name = "ButtonAyudaArea7"
        Me.ButtonAyudaArea7.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaArea7.TabIndex = 444
        Me.ButtonAyudaArea7.Text = "?"
        Me.ButtonAyudaArea7.UseVisualStyleBackColor = True
        '
        'TxtCodigoArea7
        '
        Me.TxtCodigoArea7.Location = New System.Drawing.Point(158, 85)
        Me.TxtCodigoArea7.MaxLength = 50
        Me.TxtCodigoArea7.Name = "TxtCodigoArea7"
        Me.TxtCodigoArea7.ReadOnly = True
        Me.TxtCodigoArea7.Size = New System.Drawing.Size(75, 20)
        Me.TxtCodigoArea7.TabIndex = 443
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(58, 88)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 13)
        Me.Label25.TabIndex = 442
        Me.Label25.Text = "Area"
        '
        'TxtNombreObra7
        '
        Me.TxtNombreObra7.Location = New System.Drawing.Point(265, 49)
        Me.TxtNombreObra7.MaxLength = 50
        Me.TxtNombreObra7.Name = "TxtNombreObra7"
        Me.TxtNombreObra7.ReadOnly = True
        Me.TxtNombreObra7.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra7.TabIndex = 435
        '
        'ButtonAyudaObra7
        '
        Me.ButtonAyudaObra7.Enabled = False
        Me.ButtonAyudaObra7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra7.Location = New System.Drawing.Point(241, 49)
        Me.ButtonAyudaObra7.Name = "ButtonAyudaObra7"
        Me.ButtonAyudaObra7.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra7.TabIndex = 434
        Me.ButtonAyudaObra7.Text = "?"
        Me.ButtonAyudaObra7.UseVisualStyleBackColor = True
        '
        'TxtObra7
        '
        Me.TxtObra7.Location = New System.Drawing.Point(158, 49)
        Me.TxtObra7.MaxLength = 50
        Me.TxtObra7.Name = "TxtObra7"
        Me.TxtObra7.ReadOnly = True
        Me.TxtObra7.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra7.TabIndex = 433
        '
        'LabelObraListado
        '
        Me.LabelObraListado.AutoSize = True
        Me.LabelObraListado.Location = New System.Drawing.Point(58, 52)
        Me.LabelObraListado.Name = "LabelObraListado"
        Me.LabelObraListado.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraListado.TabIndex = 432
        Me.LabelObraListado.Text = "Obra"
        '
        'ButtonImprimir7
        '
        Me.ButtonImprimir7.Location = New System.Drawing.Point(599, 24)
        Me.ButtonImprimir7.Name = "ButtonImprimir7"
        Me.ButtonImprimir7.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir7.TabIndex = 431
        Me.ButtonImprimir7.Text = "Imprimir"
        Me.ButtonImprimir7.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TxtCuadrilla8)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.DTPDesde8)
        Me.TabPage1.Controls.Add(Me.DTPHasta8)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaPer8)
        Me.TabPage1.Controls.Add(Me.TxtNombrePersona8)
        Me.TabPage1.Controls.Add(Me.TxtRut8)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.TxtIdPer8)
        Me.TabPage1.Controls.Add(Me.ButtonImprimir8)
        Me.TabPage1.Controls.Add(Me.TxtNombreObra8)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaObra8)
        Me.TabPage1.Controls.Add(Me.TxtObra8)
        Me.TabPage1.Controls.Add(Me.LabelObraDetalle)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(745, 246)
        Me.TabPage1.TabIndex = 9
        Me.TabPage1.Text = "Detalle por Cuadrilla"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TxtCuadrilla8
        '
        Me.TxtCuadrilla8.Location = New System.Drawing.Point(167, 134)
        Me.TxtCuadrilla8.MaxLength = 15
        Me.TxtCuadrilla8.Name = "TxtCuadrilla8"
        Me.TxtCuadrilla8.Size = New System.Drawing.Size(75, 20)
        Me.TxtCuadrilla8.TabIndex = 453
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(67, 137)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(62, 13)
        Me.Label31.TabIndex = 454
        Me.Label31.Text = "N° Cuadrilla"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(68, 87)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(89, 13)
        Me.Label34.TabIndex = 452
        Me.Label34.Text = "F.Emision  Desde"
        '
        'DTPDesde8
        '
        Me.DTPDesde8.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde8.Location = New System.Drawing.Point(167, 81)
        Me.DTPDesde8.Name = "DTPDesde8"
        Me.DTPDesde8.Size = New System.Drawing.Size(141, 20)
        Me.DTPDesde8.TabIndex = 451
        '
        'DTPHasta8
        '
        Me.DTPHasta8.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta8.Location = New System.Drawing.Point(167, 108)
        Me.DTPHasta8.Name = "DTPHasta8"
        Me.DTPHasta8.Size = New System.Drawing.Size(141, 20)
        Me.DTPHasta8.TabIndex = 450
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(67, 114)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(86, 13)
        Me.Label36.TabIndex = 449
        Me.Label36.Text = "F.Emision  Hasta"
        '
        'ButtonAyudaPer8
        '
        Me.ButtonAyudaPer8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPer8.Location = New System.Drawing.Point(250, 161)
        Me.ButtonAyudaPer8.Name = "ButtonAyudaPer8"
        Me.ButtonAyudaPer8.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPer8.TabIndex = 444
        Me.ButtonAyudaPer8.Text = "?"
        Me.ButtonAyudaPer8.UseVisualStyleBackColor = True
        Me.ButtonAyudaPer8.Visible = False
        '
        'TxtNombrePersona8
        '
        Me.TxtNombrePersona8.Location = New System.Drawing.Point(274, 161)
        Me.TxtNombrePersona8.MaxLength = 100
        Me.TxtNombrePersona8.Name = "TxtNombrePersona8"
        Me.TxtNombrePersona8.ReadOnly = True
        Me.TxtNombrePersona8.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombrePersona8.TabIndex = 443
        Me.TxtNombrePersona8.Visible = False
        '
        'TxtRut8
        '
        Me.TxtRut8.Location = New System.Drawing.Point(167, 161)
        Me.TxtRut8.MaxLength = 15
        Me.TxtRut8.Name = "TxtRut8"
        Me.TxtRut8.Size = New System.Drawing.Size(75, 20)
        Me.TxtRut8.TabIndex = 440
        Me.TxtRut8.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(67, 164)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(76, 13)
        Me.Label33.TabIndex = 441
        Me.Label33.Text = "Proveedor Rut"
        Me.Label33.Visible = False
        '
        'TxtIdPer8
        '
        Me.TxtIdPer8.Location = New System.Drawing.Point(157, 161)
        Me.TxtIdPer8.Name = "TxtIdPer8"
        Me.TxtIdPer8.ReadOnly = True
        Me.TxtIdPer8.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer8.TabIndex = 442
        Me.TxtIdPer8.Visible = False
        '
        'ButtonImprimir8
        '
        Me.ButtonImprimir8.Location = New System.Drawing.Point(614, 28)
        Me.ButtonImprimir8.Name = "ButtonImprimir8"
        Me.ButtonImprimir8.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir8.TabIndex = 435
        Me.ButtonImprimir8.Text = "Imprimir"
        Me.ButtonImprimir8.UseVisualStyleBackColor = True
        '
        'TxtNombreObra8
        '
        Me.TxtNombreObra8.Location = New System.Drawing.Point(274, 55)
        Me.TxtNombreObra8.MaxLength = 50
        Me.TxtNombreObra8.Name = "TxtNombreObra8"
        Me.TxtNombreObra8.ReadOnly = True
        Me.TxtNombreObra8.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra8.TabIndex = 434
        '
        'ButtonAyudaObra8
        '
        Me.ButtonAyudaObra8.Enabled = False
        Me.ButtonAyudaObra8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra8.Location = New System.Drawing.Point(250, 55)
        Me.ButtonAyudaObra8.Name = "ButtonAyudaObra8"
        Me.ButtonAyudaObra8.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra8.TabIndex = 433
        Me.ButtonAyudaObra8.Text = "?"
        Me.ButtonAyudaObra8.UseVisualStyleBackColor = True
        '
        'TxtObra8
        '
        Me.TxtObra8.Location = New System.Drawing.Point(167, 55)
        Me.TxtObra8.MaxLength = 50
        Me.TxtObra8.Name = "TxtObra8"
        Me.TxtObra8.ReadOnly = True
        Me.TxtObra8.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra8.TabIndex = 432
        '
        'LabelObraDetalle
        '
        Me.LabelObraDetalle.AutoSize = True
        Me.LabelObraDetalle.Location = New System.Drawing.Point(67, 58)
        Me.LabelObraDetalle.Name = "LabelObraDetalle"
        Me.LabelObraDetalle.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraDetalle.TabIndex = 431
        Me.LabelObraDetalle.Text = "Obra"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(13, 8)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 274
        Me.LblAccion.Text = "Accion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(788, 29)
        Me.PictureBox3.TabIndex = 273
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 357)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(788, 31)
        Me.PictureBox1.TabIndex = 272
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(501, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 23)
        Me.Label12.TabIndex = 271
        Me.Label12.Text = "Informes de Trato"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(788, 45)
        Me.PictureBox2.TabIndex = 270
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(691, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 405
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormInfTrato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(781, 387)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TabControlOpc)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfTrato"
        Me.Text = "Informes de Trato"
        Me.TabControlOpc.ResumeLayout(False)
        Me.TPValeTrato.ResumeLayout(False)
        Me.TPValeTrato.PerformLayout()
        Me.TPTratoResumen.ResumeLayout(False)
        Me.TPTratoResumen.PerformLayout()
        Me.TPResumenPeriodo.ResumeLayout(False)
        Me.TPResumenPeriodo.PerformLayout()
        Me.TPTratoPersona.ResumeLayout(False)
        Me.TPTratoPersona.PerformLayout()
        Me.TPTratosArea.ResumeLayout(False)
        Me.TPTratosArea.PerformLayout()
        Me.TPTratosClasificado.ResumeLayout(False)
        Me.TPTratosClasificado.PerformLayout()
        Me.TPTratoListaPpto.ResumeLayout(False)
        Me.TPTratoListaPpto.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
