Partial Class FormInfBodega
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControlOpc = New System.Windows.Forms.TabControl
        Me.TPMovimientos = New System.Windows.Forms.TabPage
        Me.TxtNombreSolicita1 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.ComboTipoDoc1 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboEstadoAprobado1 = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.ComboEstadoDoc1 = New System.Windows.Forms.ComboBox
        Me.DTPFHasta1 = New System.Windows.Forms.DateTimePicker
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.DTPFDesde1 = New System.Windows.Forms.DateTimePicker
        Me.Label58 = New System.Windows.Forms.Label
        Me.TxtNroHasta1 = New System.Windows.Forms.TextBox
        Me.TxtNroDesde1 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.ComboTipo1 = New System.Windows.Forms.ComboBox
        Me.ButtonImprimir1 = New System.Windows.Forms.Button
        Me.TxtNombreObra1 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaObra1 = New System.Windows.Forms.Button
        Me.TxtObra1 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TPKardex = New System.Windows.Forms.TabPage
        Me.Label19 = New System.Windows.Forms.Label
        Me.ButtonAyudaBodega2 = New System.Windows.Forms.Button
        Me.TxtBodega2 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtNombreRec2 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecurso2 = New System.Windows.Forms.Button
        Me.TxtIdRec2 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.DTPFDesde2 = New System.Windows.Forms.DateTimePicker
        Me.ButtonImprimir2 = New System.Windows.Forms.Button
        Me.TxtNombreObra2 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaObra2 = New System.Windows.Forms.Button
        Me.TxtObra2 = New System.Windows.Forms.TextBox
        Me.LabelObraKardex = New System.Windows.Forms.Label
        Me.TPStock = New System.Windows.Forms.TabPage
        Me.Label31 = New System.Windows.Forms.Label
        Me.ComboNivel3 = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ComboTipo3 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ComboRango3 = New System.Windows.Forms.ComboBox
        Me.ButtonAyudaBodega3 = New System.Windows.Forms.Button
        Me.TxtBodega3 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DTPFHasta3 = New System.Windows.Forms.DateTimePicker
        Me.Label35 = New System.Windows.Forms.Label
        Me.TxtNombreObra3 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaObra3 = New System.Windows.Forms.Button
        Me.TxtObra3 = New System.Windows.Forms.TextBox
        Me.LabelObraStock = New System.Windows.Forms.Label
        Me.ButtonImprimir3 = New System.Windows.Forms.Button
        Me.TPPrestamos = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboEstadoDoc4 = New System.Windows.Forms.ComboBox
        Me.ButtonAyudaPersona4 = New System.Windows.Forms.Button
        Me.TxtNombrePer4 = New System.Windows.Forms.TextBox
        Me.TxtRut4 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtIdPer4 = New System.Windows.Forms.TextBox
        Me.DTPFHasta4 = New System.Windows.Forms.DateTimePicker
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.DTPFDesde4 = New System.Windows.Forms.DateTimePicker
        Me.ButtonImprimir4 = New System.Windows.Forms.Button
        Me.TxtNombreObra4 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaObra4 = New System.Windows.Forms.Button
        Me.TxtObra4 = New System.Windows.Forms.TextBox
        Me.LabelObraPrestamos = New System.Windows.Forms.Label
        Me.TPTransferencias = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboTipoInforme5 = New System.Windows.Forms.ComboBox
        Me.LabelTransferencia = New System.Windows.Forms.Label
        Me.TxtNombreObraT5 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaObraT5 = New System.Windows.Forms.Button
        Me.TxtObraT5 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ComboEstadoDoc5 = New System.Windows.Forms.ComboBox
        Me.DTPFHasta5 = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.DTPFDesde5 = New System.Windows.Forms.DateTimePicker
        Me.TxtNombreObra5 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaObra5 = New System.Windows.Forms.Button
        Me.TxtObra5 = New System.Windows.Forms.TextBox
        Me.LabelObraTrans = New System.Windows.Forms.Label
        Me.ButtonImprimir5 = New System.Windows.Forms.Button
        Me.TPDescuento = New System.Windows.Forms.TabPage
        Me.LabelDescuento = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComboEstadoDoc6 = New System.Windows.Forms.ComboBox
        Me.ButtonAyudaPersona6 = New System.Windows.Forms.Button
        Me.TxtNombrePer6 = New System.Windows.Forms.TextBox
        Me.TxtRut6 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtIdPer6 = New System.Windows.Forms.TextBox
        Me.DTPFHasta6 = New System.Windows.Forms.DateTimePicker
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.DTPFDesde6 = New System.Windows.Forms.DateTimePicker
        Me.ButtonImprimir6 = New System.Windows.Forms.Button
        Me.TxtNombreObra6 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaObra6 = New System.Windows.Forms.Button
        Me.TxtObra6 = New System.Windows.Forms.TextBox
        Me.LabelObraDescuento = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TxtNombreObra7 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaObra7 = New System.Windows.Forms.Button
        Me.TxtObra7 = New System.Windows.Forms.TextBox
        Me.LabelObraCuadratura = New System.Windows.Forms.Label
        Me.DTPHasta7 = New System.Windows.Forms.DateTimePicker
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.DTPDesde7 = New System.Windows.Forms.DateTimePicker
        Me.ButtonImprimir7 = New System.Windows.Forms.Button
        Me.LabelCuadratura = New System.Windows.Forms.Label
        Me.LblAccion = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TabControlOpc.SuspendLayout()
        Me.TPMovimientos.SuspendLayout()
        Me.TPKardex.SuspendLayout()
        Me.TPStock.SuspendLayout()
        Me.TPPrestamos.SuspendLayout()
        Me.TPTransferencias.SuspendLayout()
        Me.TPDescuento.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControlOpc
        '
        Me.TabControlOpc.Controls.Add(Me.TPMovimientos)
        Me.TabControlOpc.Controls.Add(Me.TPKardex)
        Me.TabControlOpc.Controls.Add(Me.TPStock)
        Me.TabControlOpc.Controls.Add(Me.TPPrestamos)
        Me.TabControlOpc.Controls.Add(Me.TPTransferencias)
        Me.TabControlOpc.Controls.Add(Me.TPDescuento)
        Me.TabControlOpc.Controls.Add(Me.TabPage2)
        Me.TabControlOpc.Location = New System.Drawing.Point(16, 79)
        Me.TabControlOpc.Name = "TabControlOpc"
        Me.TabControlOpc.SelectedIndex = 0
        Me.TabControlOpc.Size = New System.Drawing.Size(699, 272)
        Me.TabControlOpc.TabIndex = 269
        '
        'TPMovimientos
        '
        Me.TPMovimientos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TPMovimientos.Controls.Add(Me.TxtNombreSolicita1)
        Me.TPMovimientos.Controls.Add(Me.Label33)
        Me.TPMovimientos.Controls.Add(Me.Label21)
        Me.TPMovimientos.Controls.Add(Me.ComboTipoDoc1)
        Me.TPMovimientos.Controls.Add(Me.Label5)
        Me.TPMovimientos.Controls.Add(Me.ComboEstadoAprobado1)
        Me.TPMovimientos.Controls.Add(Me.Label55)
        Me.TPMovimientos.Controls.Add(Me.ComboEstadoDoc1)
        Me.TPMovimientos.Controls.Add(Me.DTPFHasta1)
        Me.TPMovimientos.Controls.Add(Me.Label56)
        Me.TPMovimientos.Controls.Add(Me.Label57)
        Me.TPMovimientos.Controls.Add(Me.DTPFDesde1)
        Me.TPMovimientos.Controls.Add(Me.Label58)
        Me.TPMovimientos.Controls.Add(Me.TxtNroHasta1)
        Me.TPMovimientos.Controls.Add(Me.TxtNroDesde1)
        Me.TPMovimientos.Controls.Add(Me.Label59)
        Me.TPMovimientos.Controls.Add(Me.Label60)
        Me.TPMovimientos.Controls.Add(Me.ComboTipo1)
        Me.TPMovimientos.Controls.Add(Me.ButtonImprimir1)
        Me.TPMovimientos.Controls.Add(Me.TxtNombreObra1)
        Me.TPMovimientos.Controls.Add(Me.ButtonAyudaObra1)
        Me.TPMovimientos.Controls.Add(Me.TxtObra1)
        Me.TPMovimientos.Controls.Add(Me.Label18)
        Me.TPMovimientos.Controls.Add(Me.LabelObra)
        Me.TPMovimientos.Location = New System.Drawing.Point(4, 22)
        Me.TPMovimientos.Name = "TPMovimientos"
        Me.TPMovimientos.Padding = New System.Windows.Forms.Padding(3)
        Me.TPMovimientos.Size = New System.Drawing.Size(691, 246)
        Me.TPMovimientos.TabIndex = 0
        Me.TPMovimientos.Text = "Movimientos Bodega"
        Me.TPMovimientos.UseVisualStyleBackColor = True
        '
        'TxtNombreSolicita1
        '
        Me.TxtNombreSolicita1.Location = New System.Drawing.Point(120, 222)
        Me.TxtNombreSolicita1.MaxLength = 100
        Me.TxtNombreSolicita1.Name = "TxtNombreSolicita1"
        Me.TxtNombreSolicita1.Size = New System.Drawing.Size(248, 20)
        Me.TxtNombreSolicita1.TabIndex = 415
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(20, 224)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(61, 13)
        Me.Label33.TabIndex = 413
        Me.Label33.Text = "Solicita Rut"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(20, 93)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 13)
        Me.Label21.TabIndex = 408
        Me.Label21.Text = "Tipo Documento"
        '
        'ComboTipoDoc1
        '
        Me.ComboTipoDoc1.FormattingEnabled = True
        Me.ComboTipoDoc1.Location = New System.Drawing.Point(120, 90)
        Me.ComboTipoDoc1.Name = "ComboTipoDoc1"
        Me.ComboTipoDoc1.Size = New System.Drawing.Size(166, 21)
        Me.ComboTipoDoc1.TabIndex = 407
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 199)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 401
        Me.Label5.Text = "Estado Aprobado"
        '
        'ComboEstadoAprobado1
        '
        Me.ComboEstadoAprobado1.FormattingEnabled = True
        Me.ComboEstadoAprobado1.Location = New System.Drawing.Point(120, 196)
        Me.ComboEstadoAprobado1.Name = "ComboEstadoAprobado1"
        Me.ComboEstadoAprobado1.Size = New System.Drawing.Size(166, 21)
        Me.ComboEstadoAprobado1.TabIndex = 400
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(20, 172)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(98, 13)
        Me.Label55.TabIndex = 399
        Me.Label55.Text = "Estado Documento"
        '
        'ComboEstadoDoc1
        '
        Me.ComboEstadoDoc1.FormattingEnabled = True
        Me.ComboEstadoDoc1.Location = New System.Drawing.Point(120, 169)
        Me.ComboEstadoDoc1.Name = "ComboEstadoDoc1"
        Me.ComboEstadoDoc1.Size = New System.Drawing.Size(166, 21)
        Me.ComboEstadoDoc1.TabIndex = 398
        '
        'DTPFHasta1
        '
        Me.DTPFHasta1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFHasta1.Location = New System.Drawing.Point(265, 143)
        Me.DTPFHasta1.Name = "DTPFHasta1"
        Me.DTPFHasta1.Size = New System.Drawing.Size(92, 20)
        Me.DTPFHasta1.TabIndex = 397
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(224, 147)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(35, 13)
        Me.Label56.TabIndex = 396
        Me.Label56.Text = "Hasta"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(20, 147)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(89, 13)
        Me.Label57.TabIndex = 395
        Me.Label57.Text = "F.Emision  Desde"
        '
        'DTPFDesde1
        '
        Me.DTPFDesde1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde1.Location = New System.Drawing.Point(120, 143)
        Me.DTPFDesde1.Name = "DTPFDesde1"
        Me.DTPFDesde1.Size = New System.Drawing.Size(92, 20)
        Me.DTPFDesde1.TabIndex = 394
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(224, 120)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(35, 13)
        Me.Label58.TabIndex = 393
        Me.Label58.Text = "Hasta"
        '
        'TxtNroHasta1
        '
        Me.TxtNroHasta1.Location = New System.Drawing.Point(265, 117)
        Me.TxtNroHasta1.MaxLength = 50
        Me.TxtNroHasta1.Name = "TxtNroHasta1"
        Me.TxtNroHasta1.Size = New System.Drawing.Size(93, 20)
        Me.TxtNroHasta1.TabIndex = 392
        Me.TxtNroHasta1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNroDesde1
        '
        Me.TxtNroDesde1.Location = New System.Drawing.Point(120, 117)
        Me.TxtNroDesde1.MaxLength = 50
        Me.TxtNroDesde1.Name = "TxtNroDesde1"
        Me.TxtNroDesde1.Size = New System.Drawing.Size(93, 20)
        Me.TxtNroDesde1.TabIndex = 391
        Me.TxtNroDesde1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(20, 120)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(79, 13)
        Me.Label59.TabIndex = 390
        Me.Label59.Text = "NºDoct. Desde"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(20, 66)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(66, 13)
        Me.Label60.TabIndex = 389
        Me.Label60.Text = "Tipo Informe"
        '
        'ComboTipo1
        '
        Me.ComboTipo1.FormattingEnabled = True
        Me.ComboTipo1.Location = New System.Drawing.Point(120, 63)
        Me.ComboTipo1.Name = "ComboTipo1"
        Me.ComboTipo1.Size = New System.Drawing.Size(166, 21)
        Me.ComboTipo1.TabIndex = 388
        '
        'ButtonImprimir1
        '
        Me.ButtonImprimir1.Location = New System.Drawing.Point(608, 37)
        Me.ButtonImprimir1.Name = "ButtonImprimir1"
        Me.ButtonImprimir1.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir1.TabIndex = 258
        Me.ButtonImprimir1.Text = "Imprimir"
        Me.ButtonImprimir1.UseVisualStyleBackColor = True
        '
        'TxtNombreObra1
        '
        Me.TxtNombreObra1.Location = New System.Drawing.Point(227, 37)
        Me.TxtNombreObra1.MaxLength = 50
        Me.TxtNombreObra1.Name = "TxtNombreObra1"
        Me.TxtNombreObra1.ReadOnly = True
        Me.TxtNombreObra1.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra1.TabIndex = 348
        '
        'ButtonAyudaObra1
        '
        Me.ButtonAyudaObra1.Enabled = False
        Me.ButtonAyudaObra1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra1.Location = New System.Drawing.Point(203, 37)
        Me.ButtonAyudaObra1.Name = "ButtonAyudaObra1"
        Me.ButtonAyudaObra1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra1.TabIndex = 347
        Me.ButtonAyudaObra1.Text = "?"
        Me.ButtonAyudaObra1.UseVisualStyleBackColor = True
        '
        'TxtObra1
        '
        Me.TxtObra1.Location = New System.Drawing.Point(120, 37)
        Me.TxtObra1.MaxLength = 50
        Me.TxtObra1.Name = "TxtObra1"
        Me.TxtObra1.ReadOnly = True
        Me.TxtObra1.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra1.TabIndex = 346
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(20, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(390, 13)
        Me.Label18.TabIndex = 345
        Me.Label18.Text = "Imprime un listado resumido y detallado de Movimientos de Bodega."
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(20, 40)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 345
        Me.LabelObra.Text = "Obra"
        '
        'TPKardex
        '
        Me.TPKardex.Controls.Add(Me.Label19)
        Me.TPKardex.Controls.Add(Me.ButtonAyudaBodega2)
        Me.TPKardex.Controls.Add(Me.TxtBodega2)
        Me.TPKardex.Controls.Add(Me.Label22)
        Me.TPKardex.Controls.Add(Me.TxtNombreRec2)
        Me.TPKardex.Controls.Add(Me.ButtonAyudaRecurso2)
        Me.TPKardex.Controls.Add(Me.TxtIdRec2)
        Me.TPKardex.Controls.Add(Me.Label39)
        Me.TPKardex.Controls.Add(Me.Label17)
        Me.TPKardex.Controls.Add(Me.DTPFDesde2)
        Me.TPKardex.Controls.Add(Me.ButtonImprimir2)
        Me.TPKardex.Controls.Add(Me.TxtNombreObra2)
        Me.TPKardex.Controls.Add(Me.ButtonAyudaObra2)
        Me.TPKardex.Controls.Add(Me.TxtObra2)
        Me.TPKardex.Controls.Add(Me.LabelObraKardex)
        Me.TPKardex.Location = New System.Drawing.Point(4, 22)
        Me.TPKardex.Name = "TPKardex"
        Me.TPKardex.Size = New System.Drawing.Size(691, 246)
        Me.TPKardex.TabIndex = 2
        Me.TPKardex.Text = "Kardex Recurso"
        Me.TPKardex.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(25, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(308, 13)
        Me.Label19.TabIndex = 416
        Me.Label19.Text = "Imprime el detalle de los movimientos de un Recurso."
        '
        'ButtonAyudaBodega2
        '
        Me.ButtonAyudaBodega2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBodega2.Location = New System.Drawing.Point(271, 105)
        Me.ButtonAyudaBodega2.Name = "ButtonAyudaBodega2"
        Me.ButtonAyudaBodega2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaBodega2.TabIndex = 415
        Me.ButtonAyudaBodega2.Text = "?"
        Me.ButtonAyudaBodega2.UseVisualStyleBackColor = True
        '
        'TxtBodega2
        '
        Me.TxtBodega2.Location = New System.Drawing.Point(125, 105)
        Me.TxtBodega2.MaxLength = 50
        Me.TxtBodega2.Name = "TxtBodega2"
        Me.TxtBodega2.ReadOnly = True
        Me.TxtBodega2.Size = New System.Drawing.Size(140, 20)
        Me.TxtBodega2.TabIndex = 414
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(25, 108)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 13)
        Me.Label22.TabIndex = 413
        Me.Label22.Text = "Bodega"
        '
        'TxtNombreRec2
        '
        Me.TxtNombreRec2.Location = New System.Drawing.Point(232, 76)
        Me.TxtNombreRec2.MaxLength = 50
        Me.TxtNombreRec2.Name = "TxtNombreRec2"
        Me.TxtNombreRec2.ReadOnly = True
        Me.TxtNombreRec2.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreRec2.TabIndex = 405
        '
        'ButtonAyudaRecurso2
        '
        Me.ButtonAyudaRecurso2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso2.Location = New System.Drawing.Point(208, 76)
        Me.ButtonAyudaRecurso2.Name = "ButtonAyudaRecurso2"
        Me.ButtonAyudaRecurso2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecurso2.TabIndex = 404
        Me.ButtonAyudaRecurso2.Text = "?"
        Me.ButtonAyudaRecurso2.UseVisualStyleBackColor = True
        '
        'TxtIdRec2
        '
        Me.TxtIdRec2.Location = New System.Drawing.Point(125, 76)
        Me.TxtIdRec2.MaxLength = 50
        Me.TxtIdRec2.Name = "TxtIdRec2"
        Me.TxtIdRec2.ReadOnly = True
        Me.TxtIdRec2.Size = New System.Drawing.Size(75, 20)
        Me.TxtIdRec2.TabIndex = 403
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(25, 79)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(47, 13)
        Me.Label39.TabIndex = 402
        Me.Label39.Text = "Recurso"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(24, 134)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 13)
        Me.Label17.TabIndex = 363
        Me.Label17.Text = "F.Emision  Desde"
        Me.Label17.Visible = False
        '
        'DTPFDesde2
        '
        Me.DTPFDesde2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde2.Location = New System.Drawing.Point(124, 130)
        Me.DTPFDesde2.Name = "DTPFDesde2"
        Me.DTPFDesde2.Size = New System.Drawing.Size(141, 20)
        Me.DTPFDesde2.TabIndex = 362
        Me.DTPFDesde2.Visible = False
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
        Me.TxtNombreObra2.Location = New System.Drawing.Point(232, 50)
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
        Me.ButtonAyudaObra2.Location = New System.Drawing.Point(208, 50)
        Me.ButtonAyudaObra2.Name = "ButtonAyudaObra2"
        Me.ButtonAyudaObra2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra2.TabIndex = 351
        Me.ButtonAyudaObra2.Text = "?"
        Me.ButtonAyudaObra2.UseVisualStyleBackColor = True
        '
        'TxtObra2
        '
        Me.TxtObra2.Location = New System.Drawing.Point(125, 50)
        Me.TxtObra2.MaxLength = 50
        Me.TxtObra2.Name = "TxtObra2"
        Me.TxtObra2.ReadOnly = True
        Me.TxtObra2.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra2.TabIndex = 350
        '
        'LabelObraKardex
        '
        Me.LabelObraKardex.AutoSize = True
        Me.LabelObraKardex.Location = New System.Drawing.Point(25, 53)
        Me.LabelObraKardex.Name = "LabelObraKardex"
        Me.LabelObraKardex.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraKardex.TabIndex = 349
        Me.LabelObraKardex.Text = "Obra"
        '
        'TPStock
        '
        Me.TPStock.Controls.Add(Me.Label31)
        Me.TPStock.Controls.Add(Me.ComboNivel3)
        Me.TPStock.Controls.Add(Me.Label20)
        Me.TPStock.Controls.Add(Me.Label16)
        Me.TPStock.Controls.Add(Me.ComboTipo3)
        Me.TPStock.Controls.Add(Me.Label15)
        Me.TPStock.Controls.Add(Me.ComboRango3)
        Me.TPStock.Controls.Add(Me.ButtonAyudaBodega3)
        Me.TPStock.Controls.Add(Me.TxtBodega3)
        Me.TPStock.Controls.Add(Me.Label1)
        Me.TPStock.Controls.Add(Me.DTPFHasta3)
        Me.TPStock.Controls.Add(Me.Label35)
        Me.TPStock.Controls.Add(Me.TxtNombreObra3)
        Me.TPStock.Controls.Add(Me.ButtonAyudaObra3)
        Me.TPStock.Controls.Add(Me.TxtObra3)
        Me.TPStock.Controls.Add(Me.LabelObraStock)
        Me.TPStock.Controls.Add(Me.ButtonImprimir3)
        Me.TPStock.Location = New System.Drawing.Point(4, 22)
        Me.TPStock.Name = "TPStock"
        Me.TPStock.Size = New System.Drawing.Size(691, 246)
        Me.TPStock.TabIndex = 6
        Me.TPStock.Text = "Stock Recursos"
        Me.TPStock.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(51, 205)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 13)
        Me.Label31.TabIndex = 425
        Me.Label31.Text = "Nivel de Clase"
        '
        'ComboNivel3
        '
        Me.ComboNivel3.FormattingEnabled = True
        Me.ComboNivel3.Location = New System.Drawing.Point(151, 202)
        Me.ComboNivel3.Name = "ComboNivel3"
        Me.ComboNivel3.Size = New System.Drawing.Size(166, 21)
        Me.ComboNivel3.TabIndex = 424
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(53, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(380, 13)
        Me.Label20.TabIndex = 423
        Me.Label20.Text = "Imprime el stock de recursos en bodega en cantidad y valorizado."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(51, 151)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 422
        Me.Label16.Text = "Tipo Informe"
        '
        'ComboTipo3
        '
        Me.ComboTipo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipo3.FormattingEnabled = True
        Me.ComboTipo3.Location = New System.Drawing.Point(151, 148)
        Me.ComboTipo3.Name = "ComboTipo3"
        Me.ComboTipo3.Size = New System.Drawing.Size(166, 21)
        Me.ComboTipo3.TabIndex = 421
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(51, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 13)
        Me.Label15.TabIndex = 420
        Me.Label15.Text = "Rango"
        '
        'ComboRango3
        '
        Me.ComboRango3.FormattingEnabled = True
        Me.ComboRango3.Location = New System.Drawing.Point(151, 175)
        Me.ComboRango3.Name = "ComboRango3"
        Me.ComboRango3.Size = New System.Drawing.Size(166, 21)
        Me.ComboRango3.TabIndex = 419
        '
        'ButtonAyudaBodega3
        '
        Me.ButtonAyudaBodega3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBodega3.Location = New System.Drawing.Point(299, 89)
        Me.ButtonAyudaBodega3.Name = "ButtonAyudaBodega3"
        Me.ButtonAyudaBodega3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaBodega3.TabIndex = 418
        Me.ButtonAyudaBodega3.Text = "?"
        Me.ButtonAyudaBodega3.UseVisualStyleBackColor = True
        '
        'TxtBodega3
        '
        Me.TxtBodega3.Location = New System.Drawing.Point(153, 89)
        Me.TxtBodega3.MaxLength = 50
        Me.TxtBodega3.Name = "TxtBodega3"
        Me.TxtBodega3.ReadOnly = True
        Me.TxtBodega3.Size = New System.Drawing.Size(140, 20)
        Me.TxtBodega3.TabIndex = 417
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(53, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 416
        Me.Label1.Text = "Bodega"
        '
        'DTPFHasta3
        '
        Me.DTPFHasta3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFHasta3.Location = New System.Drawing.Point(153, 115)
        Me.DTPFHasta3.Name = "DTPFHasta3"
        Me.DTPFHasta3.Size = New System.Drawing.Size(92, 20)
        Me.DTPFHasta3.TabIndex = 389
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(53, 121)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(86, 13)
        Me.Label35.TabIndex = 387
        Me.Label35.Text = "F.Emision  Hasta"
        '
        'TxtNombreObra3
        '
        Me.TxtNombreObra3.Location = New System.Drawing.Point(260, 63)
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
        Me.ButtonAyudaObra3.Location = New System.Drawing.Point(236, 63)
        Me.ButtonAyudaObra3.Name = "ButtonAyudaObra3"
        Me.ButtonAyudaObra3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra3.TabIndex = 380
        Me.ButtonAyudaObra3.Text = "?"
        Me.ButtonAyudaObra3.UseVisualStyleBackColor = True
        '
        'TxtObra3
        '
        Me.TxtObra3.Location = New System.Drawing.Point(153, 63)
        Me.TxtObra3.MaxLength = 50
        Me.TxtObra3.Name = "TxtObra3"
        Me.TxtObra3.ReadOnly = True
        Me.TxtObra3.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra3.TabIndex = 379
        '
        'LabelObraStock
        '
        Me.LabelObraStock.AutoSize = True
        Me.LabelObraStock.Location = New System.Drawing.Point(53, 66)
        Me.LabelObraStock.Name = "LabelObraStock"
        Me.LabelObraStock.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraStock.TabIndex = 378
        Me.LabelObraStock.Text = "Obra"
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
        'TPPrestamos
        '
        Me.TPPrestamos.Controls.Add(Me.Label23)
        Me.TPPrestamos.Controls.Add(Me.Label14)
        Me.TPPrestamos.Controls.Add(Me.ComboEstadoDoc4)
        Me.TPPrestamos.Controls.Add(Me.ButtonAyudaPersona4)
        Me.TPPrestamos.Controls.Add(Me.TxtNombrePer4)
        Me.TPPrestamos.Controls.Add(Me.TxtRut4)
        Me.TPPrestamos.Controls.Add(Me.Label8)
        Me.TPPrestamos.Controls.Add(Me.TxtIdPer4)
        Me.TPPrestamos.Controls.Add(Me.DTPFHasta4)
        Me.TPPrestamos.Controls.Add(Me.Label42)
        Me.TPPrestamos.Controls.Add(Me.Label43)
        Me.TPPrestamos.Controls.Add(Me.DTPFDesde4)
        Me.TPPrestamos.Controls.Add(Me.ButtonImprimir4)
        Me.TPPrestamos.Controls.Add(Me.TxtNombreObra4)
        Me.TPPrestamos.Controls.Add(Me.ButtonAyudaObra4)
        Me.TPPrestamos.Controls.Add(Me.TxtObra4)
        Me.TPPrestamos.Controls.Add(Me.LabelObraPrestamos)
        Me.TPPrestamos.Location = New System.Drawing.Point(4, 22)
        Me.TPPrestamos.Name = "TPPrestamos"
        Me.TPPrestamos.Size = New System.Drawing.Size(691, 246)
        Me.TPPrestamos.TabIndex = 5
        Me.TPPrestamos.Text = "Prestamos Personas"
        Me.TPPrestamos.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(63, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(238, 13)
        Me.Label23.TabIndex = 429
        Me.Label23.Text = "Imprime el detalle de préstamos a un Rut"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(63, 142)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 428
        Me.Label14.Text = "Estado"
        '
        'ComboEstadoDoc4
        '
        Me.ComboEstadoDoc4.FormattingEnabled = True
        Me.ComboEstadoDoc4.Location = New System.Drawing.Point(163, 139)
        Me.ComboEstadoDoc4.Name = "ComboEstadoDoc4"
        Me.ComboEstadoDoc4.Size = New System.Drawing.Size(166, 21)
        Me.ComboEstadoDoc4.TabIndex = 427
        '
        'ButtonAyudaPersona4
        '
        Me.ButtonAyudaPersona4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona4.Location = New System.Drawing.Point(246, 113)
        Me.ButtonAyudaPersona4.Name = "ButtonAyudaPersona4"
        Me.ButtonAyudaPersona4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona4.TabIndex = 411
        Me.ButtonAyudaPersona4.Text = "?"
        Me.ButtonAyudaPersona4.UseVisualStyleBackColor = True
        '
        'TxtNombrePer4
        '
        Me.TxtNombrePer4.Location = New System.Drawing.Point(270, 113)
        Me.TxtNombrePer4.MaxLength = 100
        Me.TxtNombrePer4.Name = "TxtNombrePer4"
        Me.TxtNombrePer4.ReadOnly = True
        Me.TxtNombrePer4.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombrePer4.TabIndex = 410
        '
        'TxtRut4
        '
        Me.TxtRut4.Location = New System.Drawing.Point(163, 113)
        Me.TxtRut4.MaxLength = 15
        Me.TxtRut4.Name = "TxtRut4"
        Me.TxtRut4.Size = New System.Drawing.Size(75, 20)
        Me.TxtRut4.TabIndex = 407
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(63, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 13)
        Me.Label8.TabIndex = 408
        Me.Label8.Text = "Solicita Rut"
        '
        'TxtIdPer4
        '
        Me.TxtIdPer4.Location = New System.Drawing.Point(153, 113)
        Me.TxtIdPer4.Name = "TxtIdPer4"
        Me.TxtIdPer4.ReadOnly = True
        Me.TxtIdPer4.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer4.TabIndex = 409
        Me.TxtIdPer4.Visible = False
        '
        'DTPFHasta4
        '
        Me.DTPFHasta4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFHasta4.Location = New System.Drawing.Point(308, 87)
        Me.DTPFHasta4.Name = "DTPFHasta4"
        Me.DTPFHasta4.Size = New System.Drawing.Size(92, 20)
        Me.DTPFHasta4.TabIndex = 393
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(267, 91)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(35, 13)
        Me.Label42.TabIndex = 392
        Me.Label42.Text = "Hasta"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(63, 91)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(89, 13)
        Me.Label43.TabIndex = 391
        Me.Label43.Text = "F.Emision  Desde"
        '
        'DTPFDesde4
        '
        Me.DTPFDesde4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde4.Location = New System.Drawing.Point(163, 87)
        Me.DTPFDesde4.Name = "DTPFDesde4"
        Me.DTPFDesde4.Size = New System.Drawing.Size(92, 20)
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
        Me.TxtNombreObra4.Location = New System.Drawing.Point(270, 61)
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
        Me.ButtonAyudaObra4.Location = New System.Drawing.Point(246, 61)
        Me.ButtonAyudaObra4.Name = "ButtonAyudaObra4"
        Me.ButtonAyudaObra4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra4.TabIndex = 351
        Me.ButtonAyudaObra4.Text = "?"
        Me.ButtonAyudaObra4.UseVisualStyleBackColor = True
        '
        'TxtObra4
        '
        Me.TxtObra4.Location = New System.Drawing.Point(163, 61)
        Me.TxtObra4.MaxLength = 50
        Me.TxtObra4.Name = "TxtObra4"
        Me.TxtObra4.ReadOnly = True
        Me.TxtObra4.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra4.TabIndex = 350
        '
        'LabelObraPrestamos
        '
        Me.LabelObraPrestamos.AutoSize = True
        Me.LabelObraPrestamos.Location = New System.Drawing.Point(63, 64)
        Me.LabelObraPrestamos.Name = "LabelObraPrestamos"
        Me.LabelObraPrestamos.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraPrestamos.TabIndex = 349
        Me.LabelObraPrestamos.Text = "Obra"
        '
        'TPTransferencias
        '
        Me.TPTransferencias.Controls.Add(Me.Label2)
        Me.TPTransferencias.Controls.Add(Me.ComboTipoInforme5)
        Me.TPTransferencias.Controls.Add(Me.LabelTransferencia)
        Me.TPTransferencias.Controls.Add(Me.TxtNombreObraT5)
        Me.TPTransferencias.Controls.Add(Me.ButtonAyudaObraT5)
        Me.TPTransferencias.Controls.Add(Me.TxtObraT5)
        Me.TPTransferencias.Controls.Add(Me.Label6)
        Me.TPTransferencias.Controls.Add(Me.Label13)
        Me.TPTransferencias.Controls.Add(Me.ComboEstadoDoc5)
        Me.TPTransferencias.Controls.Add(Me.DTPFHasta5)
        Me.TPTransferencias.Controls.Add(Me.Label9)
        Me.TPTransferencias.Controls.Add(Me.Label10)
        Me.TPTransferencias.Controls.Add(Me.DTPFDesde5)
        Me.TPTransferencias.Controls.Add(Me.TxtNombreObra5)
        Me.TPTransferencias.Controls.Add(Me.ButtonAyudaObra5)
        Me.TPTransferencias.Controls.Add(Me.TxtObra5)
        Me.TPTransferencias.Controls.Add(Me.LabelObraTrans)
        Me.TPTransferencias.Controls.Add(Me.ButtonImprimir5)
        Me.TPTransferencias.Location = New System.Drawing.Point(4, 22)
        Me.TPTransferencias.Name = "TPTransferencias"
        Me.TPTransferencias.Size = New System.Drawing.Size(691, 246)
        Me.TPTransferencias.TabIndex = 3
        Me.TPTransferencias.Text = "Transferencias Obra"
        Me.TPTransferencias.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(69, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 433
        Me.Label2.Text = "Tipo de informe"
        '
        'ComboTipoInforme5
        '
        Me.ComboTipoInforme5.FormattingEnabled = True
        Me.ComboTipoInforme5.Location = New System.Drawing.Point(196, 82)
        Me.ComboTipoInforme5.Name = "ComboTipoInforme5"
        Me.ComboTipoInforme5.Size = New System.Drawing.Size(166, 21)
        Me.ComboTipoInforme5.TabIndex = 432
        '
        'LabelTransferencia
        '
        Me.LabelTransferencia.AutoSize = True
        Me.LabelTransferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTransferencia.Location = New System.Drawing.Point(69, 20)
        Me.LabelTransferencia.Name = "LabelTransferencia"
        Me.LabelTransferencia.Size = New System.Drawing.Size(346, 13)
        Me.LabelTransferencia.TabIndex = 431
        Me.LabelTransferencia.Text = "Imprime el detalle de transferencias de recursos entre obras"
        '
        'TxtNombreObraT5
        '
        Me.TxtNombreObraT5.Location = New System.Drawing.Point(303, 164)
        Me.TxtNombreObraT5.MaxLength = 50
        Me.TxtNombreObraT5.Name = "TxtNombreObraT5"
        Me.TxtNombreObraT5.ReadOnly = True
        Me.TxtNombreObraT5.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObraT5.TabIndex = 430
        '
        'ButtonAyudaObraT5
        '
        Me.ButtonAyudaObraT5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObraT5.Location = New System.Drawing.Point(279, 164)
        Me.ButtonAyudaObraT5.Name = "ButtonAyudaObraT5"
        Me.ButtonAyudaObraT5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObraT5.TabIndex = 429
        Me.ButtonAyudaObraT5.Text = "?"
        Me.ButtonAyudaObraT5.UseVisualStyleBackColor = True
        '
        'TxtObraT5
        '
        Me.TxtObraT5.Location = New System.Drawing.Point(196, 164)
        Me.TxtObraT5.MaxLength = 50
        Me.TxtObraT5.Name = "TxtObraT5"
        Me.TxtObraT5.ReadOnly = True
        Me.TxtObraT5.Size = New System.Drawing.Size(75, 20)
        Me.TxtObraT5.TabIndex = 428
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(69, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 427
        Me.Label6.Text = "Obra Transferencia"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(69, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 426
        Me.Label13.Text = "Estado"
        '
        'ComboEstadoDoc5
        '
        Me.ComboEstadoDoc5.FormattingEnabled = True
        Me.ComboEstadoDoc5.Location = New System.Drawing.Point(196, 109)
        Me.ComboEstadoDoc5.Name = "ComboEstadoDoc5"
        Me.ComboEstadoDoc5.Size = New System.Drawing.Size(166, 21)
        Me.ComboEstadoDoc5.TabIndex = 425
        '
        'DTPFHasta5
        '
        Me.DTPFHasta5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFHasta5.Location = New System.Drawing.Point(341, 138)
        Me.DTPFHasta5.Name = "DTPFHasta5"
        Me.DTPFHasta5.Size = New System.Drawing.Size(92, 20)
        Me.DTPFHasta5.TabIndex = 419
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(300, 138)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 418
        Me.Label9.Text = "Hasta"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(69, 138)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 13)
        Me.Label10.TabIndex = 417
        Me.Label10.Text = "F.Emision  Desde"
        '
        'DTPFDesde5
        '
        Me.DTPFDesde5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde5.Location = New System.Drawing.Point(196, 138)
        Me.DTPFDesde5.Name = "DTPFDesde5"
        Me.DTPFDesde5.Size = New System.Drawing.Size(92, 20)
        Me.DTPFDesde5.TabIndex = 416
        '
        'TxtNombreObra5
        '
        Me.TxtNombreObra5.Location = New System.Drawing.Point(303, 56)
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
        Me.ButtonAyudaObra5.Location = New System.Drawing.Point(279, 56)
        Me.ButtonAyudaObra5.Name = "ButtonAyudaObra5"
        Me.ButtonAyudaObra5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra5.TabIndex = 414
        Me.ButtonAyudaObra5.Text = "?"
        Me.ButtonAyudaObra5.UseVisualStyleBackColor = True
        '
        'TxtObra5
        '
        Me.TxtObra5.Location = New System.Drawing.Point(196, 56)
        Me.TxtObra5.MaxLength = 50
        Me.TxtObra5.Name = "TxtObra5"
        Me.TxtObra5.ReadOnly = True
        Me.TxtObra5.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra5.TabIndex = 413
        '
        'LabelObraTrans
        '
        Me.LabelObraTrans.AutoSize = True
        Me.LabelObraTrans.Location = New System.Drawing.Point(69, 59)
        Me.LabelObraTrans.Name = "LabelObraTrans"
        Me.LabelObraTrans.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraTrans.TabIndex = 412
        Me.LabelObraTrans.Text = "Obra"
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
        'TPDescuento
        '
        Me.TPDescuento.Controls.Add(Me.LabelDescuento)
        Me.TPDescuento.Controls.Add(Me.Label26)
        Me.TPDescuento.Controls.Add(Me.ComboEstadoDoc6)
        Me.TPDescuento.Controls.Add(Me.ButtonAyudaPersona6)
        Me.TPDescuento.Controls.Add(Me.TxtNombrePer6)
        Me.TPDescuento.Controls.Add(Me.TxtRut6)
        Me.TPDescuento.Controls.Add(Me.Label27)
        Me.TPDescuento.Controls.Add(Me.TxtIdPer6)
        Me.TPDescuento.Controls.Add(Me.DTPFHasta6)
        Me.TPDescuento.Controls.Add(Me.Label28)
        Me.TPDescuento.Controls.Add(Me.Label29)
        Me.TPDescuento.Controls.Add(Me.DTPFDesde6)
        Me.TPDescuento.Controls.Add(Me.ButtonImprimir6)
        Me.TPDescuento.Controls.Add(Me.TxtNombreObra6)
        Me.TPDescuento.Controls.Add(Me.ButtonAyudaObra6)
        Me.TPDescuento.Controls.Add(Me.TxtObra6)
        Me.TPDescuento.Controls.Add(Me.LabelObraDescuento)
        Me.TPDescuento.Location = New System.Drawing.Point(4, 22)
        Me.TPDescuento.Name = "TPDescuento"
        Me.TPDescuento.Padding = New System.Windows.Forms.Padding(3)
        Me.TPDescuento.Size = New System.Drawing.Size(691, 246)
        Me.TPDescuento.TabIndex = 7
        Me.TPDescuento.Text = "Mov.a descuento"
        Me.TPDescuento.UseVisualStyleBackColor = True
        '
        'LabelDescuento
        '
        Me.LabelDescuento.AutoSize = True
        Me.LabelDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescuento.Location = New System.Drawing.Point(61, 25)
        Me.LabelDescuento.Name = "LabelDescuento"
        Me.LabelDescuento.Size = New System.Drawing.Size(281, 13)
        Me.LabelDescuento.TabIndex = 446
        Me.LabelDescuento.Text = "Imprime el detalle de Mov.a Descuento a un Rut"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(61, 148)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 13)
        Me.Label26.TabIndex = 445
        Me.Label26.Text = "Estado"
        '
        'ComboEstadoDoc6
        '
        Me.ComboEstadoDoc6.FormattingEnabled = True
        Me.ComboEstadoDoc6.Location = New System.Drawing.Point(161, 145)
        Me.ComboEstadoDoc6.Name = "ComboEstadoDoc6"
        Me.ComboEstadoDoc6.Size = New System.Drawing.Size(166, 21)
        Me.ComboEstadoDoc6.TabIndex = 444
        '
        'ButtonAyudaPersona6
        '
        Me.ButtonAyudaPersona6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona6.Location = New System.Drawing.Point(244, 119)
        Me.ButtonAyudaPersona6.Name = "ButtonAyudaPersona6"
        Me.ButtonAyudaPersona6.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona6.TabIndex = 443
        Me.ButtonAyudaPersona6.Text = "?"
        Me.ButtonAyudaPersona6.UseVisualStyleBackColor = True
        '
        'TxtNombrePer6
        '
        Me.TxtNombrePer6.Location = New System.Drawing.Point(268, 119)
        Me.TxtNombrePer6.MaxLength = 100
        Me.TxtNombrePer6.Name = "TxtNombrePer6"
        Me.TxtNombrePer6.ReadOnly = True
        Me.TxtNombrePer6.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombrePer6.TabIndex = 442
        '
        'TxtRut6
        '
        Me.TxtRut6.Location = New System.Drawing.Point(161, 119)
        Me.TxtRut6.MaxLength = 15
        Me.TxtRut6.Name = "TxtRut6"
        Me.TxtRut6.Size = New System.Drawing.Size(75, 20)
        Me.TxtRut6.TabIndex = 439
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(61, 122)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(76, 13)
        Me.Label27.TabIndex = 440
        Me.Label27.Text = "Proveedor Rut"
        '
        'TxtIdPer6
        '
        Me.TxtIdPer6.Location = New System.Drawing.Point(151, 119)
        Me.TxtIdPer6.Name = "TxtIdPer6"
        Me.TxtIdPer6.ReadOnly = True
        Me.TxtIdPer6.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer6.TabIndex = 441
        Me.TxtIdPer6.Visible = False
        '
        'DTPFHasta6
        '
        Me.DTPFHasta6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFHasta6.Location = New System.Drawing.Point(306, 93)
        Me.DTPFHasta6.Name = "DTPFHasta6"
        Me.DTPFHasta6.Size = New System.Drawing.Size(92, 20)
        Me.DTPFHasta6.TabIndex = 438
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(265, 97)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 13)
        Me.Label28.TabIndex = 437
        Me.Label28.Text = "Hasta"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(61, 97)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(89, 13)
        Me.Label29.TabIndex = 436
        Me.Label29.Text = "F.Emision  Desde"
        '
        'DTPFDesde6
        '
        Me.DTPFDesde6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFDesde6.Location = New System.Drawing.Point(161, 93)
        Me.DTPFDesde6.Name = "DTPFDesde6"
        Me.DTPFDesde6.Size = New System.Drawing.Size(92, 20)
        Me.DTPFDesde6.TabIndex = 435
        '
        'ButtonImprimir6
        '
        Me.ButtonImprimir6.Location = New System.Drawing.Point(608, 25)
        Me.ButtonImprimir6.Name = "ButtonImprimir6"
        Me.ButtonImprimir6.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir6.TabIndex = 434
        Me.ButtonImprimir6.Text = "Imprimir"
        Me.ButtonImprimir6.UseVisualStyleBackColor = True
        '
        'TxtNombreObra6
        '
        Me.TxtNombreObra6.Location = New System.Drawing.Point(268, 67)
        Me.TxtNombreObra6.MaxLength = 50
        Me.TxtNombreObra6.Name = "TxtNombreObra6"
        Me.TxtNombreObra6.ReadOnly = True
        Me.TxtNombreObra6.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra6.TabIndex = 433
        '
        'ButtonAyudaObra6
        '
        Me.ButtonAyudaObra6.Enabled = False
        Me.ButtonAyudaObra6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra6.Location = New System.Drawing.Point(244, 67)
        Me.ButtonAyudaObra6.Name = "ButtonAyudaObra6"
        Me.ButtonAyudaObra6.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra6.TabIndex = 432
        Me.ButtonAyudaObra6.Text = "?"
        Me.ButtonAyudaObra6.UseVisualStyleBackColor = True
        '
        'TxtObra6
        '
        Me.TxtObra6.Location = New System.Drawing.Point(161, 67)
        Me.TxtObra6.MaxLength = 50
        Me.TxtObra6.Name = "TxtObra6"
        Me.TxtObra6.ReadOnly = True
        Me.TxtObra6.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra6.TabIndex = 431
        '
        'LabelObraDescuento
        '
        Me.LabelObraDescuento.AutoSize = True
        Me.LabelObraDescuento.Location = New System.Drawing.Point(61, 70)
        Me.LabelObraDescuento.Name = "LabelObraDescuento"
        Me.LabelObraDescuento.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraDescuento.TabIndex = 430
        Me.LabelObraDescuento.Text = "Obra"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TxtNombreObra7)
        Me.TabPage2.Controls.Add(Me.ButtonAyudaObra7)
        Me.TabPage2.Controls.Add(Me.TxtObra7)
        Me.TabPage2.Controls.Add(Me.LabelObraCuadratura)
        Me.TabPage2.Controls.Add(Me.DTPHasta7)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.DTPDesde7)
        Me.TabPage2.Controls.Add(Me.ButtonImprimir7)
        Me.TabPage2.Controls.Add(Me.LabelCuadratura)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(691, 246)
        Me.TabPage2.TabIndex = 9
        Me.TabPage2.Text = "Cuadratuda Stock"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TxtNombreObra7
        '
        Me.TxtNombreObra7.Location = New System.Drawing.Point(234, 65)
        Me.TxtNombreObra7.MaxLength = 50
        Me.TxtNombreObra7.Name = "TxtNombreObra7"
        Me.TxtNombreObra7.ReadOnly = True
        Me.TxtNombreObra7.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra7.TabIndex = 437
        '
        'ButtonAyudaObra7
        '
        Me.ButtonAyudaObra7.Enabled = False
        Me.ButtonAyudaObra7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra7.Location = New System.Drawing.Point(210, 65)
        Me.ButtonAyudaObra7.Name = "ButtonAyudaObra7"
        Me.ButtonAyudaObra7.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra7.TabIndex = 436
        Me.ButtonAyudaObra7.Text = "?"
        Me.ButtonAyudaObra7.UseVisualStyleBackColor = True
        '
        'TxtObra7
        '
        Me.TxtObra7.Location = New System.Drawing.Point(127, 65)
        Me.TxtObra7.MaxLength = 50
        Me.TxtObra7.Name = "TxtObra7"
        Me.TxtObra7.ReadOnly = True
        Me.TxtObra7.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra7.TabIndex = 435
        '
        'LabelObraCuadratura
        '
        Me.LabelObraCuadratura.AutoSize = True
        Me.LabelObraCuadratura.Location = New System.Drawing.Point(27, 68)
        Me.LabelObraCuadratura.Name = "LabelObraCuadratura"
        Me.LabelObraCuadratura.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraCuadratura.TabIndex = 434
        Me.LabelObraCuadratura.Text = "Obra"
        '
        'DTPHasta7
        '
        Me.DTPHasta7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta7.Location = New System.Drawing.Point(272, 100)
        Me.DTPHasta7.Name = "DTPHasta7"
        Me.DTPHasta7.Size = New System.Drawing.Size(92, 20)
        Me.DTPHasta7.TabIndex = 424
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(231, 104)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 13)
        Me.Label36.TabIndex = 423
        Me.Label36.Text = "Hasta"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(27, 104)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 13)
        Me.Label37.TabIndex = 422
        Me.Label37.Text = "F.Emision  Desde"
        '
        'DTPDesde7
        '
        Me.DTPDesde7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde7.Location = New System.Drawing.Point(127, 100)
        Me.DTPDesde7.Name = "DTPDesde7"
        Me.DTPDesde7.Size = New System.Drawing.Size(92, 20)
        Me.DTPDesde7.TabIndex = 421
        '
        'ButtonImprimir7
        '
        Me.ButtonImprimir7.Location = New System.Drawing.Point(607, 17)
        Me.ButtonImprimir7.Name = "ButtonImprimir7"
        Me.ButtonImprimir7.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir7.TabIndex = 409
        Me.ButtonImprimir7.Text = "Imprimir"
        Me.ButtonImprimir7.UseVisualStyleBackColor = True
        '
        'LabelCuadratura
        '
        Me.LabelCuadratura.AutoSize = True
        Me.LabelCuadratura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCuadratura.Location = New System.Drawing.Point(19, 17)
        Me.LabelCuadratura.Name = "LabelCuadratura"
        Me.LabelCuadratura.Size = New System.Drawing.Size(219, 13)
        Me.LabelCuadratura.TabIndex = 411
        Me.LabelCuadratura.Text = "Imprime cuadratura de stock por obra"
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
        Me.LblAccion.TabIndex = 268
        Me.LblAccion.Text = "Accion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(750, 29)
        Me.PictureBox3.TabIndex = 267
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 357)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(750, 31)
        Me.PictureBox1.TabIndex = 266
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(481, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(186, 23)
        Me.Label12.TabIndex = 265
        Me.Label12.Text = "Informes de Bodega"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(750, 45)
        Me.PictureBox2.TabIndex = 264
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(691, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 409
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormInfBodega
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 387)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TabControlOpc)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfBodega"
        Me.Text = "Informes de Bodega"
        Me.TabControlOpc.ResumeLayout(False)
        Me.TPMovimientos.ResumeLayout(False)
        Me.TPMovimientos.PerformLayout()
        Me.TPKardex.ResumeLayout(False)
        Me.TPKardex.PerformLayout()
        Me.TPStock.ResumeLayout(False)
        Me.TPStock.PerformLayout()
        Me.TPPrestamos.ResumeLayout(False)
        Me.TPPrestamos.PerformLayout()
        Me.TPTransferencias.ResumeLayout(False)
        Me.TPTransferencias.PerformLayout()
        Me.TPDescuento.ResumeLayout(False)
        Me.TPDescuento.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
