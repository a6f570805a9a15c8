<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfMaquinaria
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
        Me.TabControlOpc = New System.Windows.Forms.TabControl()
        Me.TPAsignacion = New System.Windows.Forms.TabPage()
        Me.ComboTipoMaquina1 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DTPHasta1 = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde1 = New System.Windows.Forms.DateTimePicker()
        Me.ComboTipoImp1 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtNroMaq1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonAyudaIdMaq1 = New System.Windows.Forms.Button()
        Me.ButtonImprimir1 = New System.Windows.Forms.Button()
        Me.TxtNombreObra1 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra1 = New System.Windows.Forms.Button()
        Me.TxtObra1 = New System.Windows.Forms.TextBox()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.TPAsigDifPpto = New System.Windows.Forms.TabPage()
        Me.ComboTipoMaquina2 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtIdMaq2 = New System.Windows.Forms.TextBox()
        Me.ComboTipoImp2 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtNroMaq2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButtonAyudaIdMaq2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DTPHasta2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde2 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonImprimir2 = New System.Windows.Forms.Button()
        Me.TxtNombreObra2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra2 = New System.Windows.Forms.Button()
        Me.TxtObra2 = New System.Windows.Forms.TextBox()
        Me.LabelObraCombustible = New System.Windows.Forms.Label()
        Me.TPEPago = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DTPHasta3 = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde3 = New System.Windows.Forms.DateTimePicker()
        Me.ComboTipoImp3 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonImprimir3 = New System.Windows.Forms.Button()
        Me.TxtNombreObra3 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra3 = New System.Windows.Forms.Button()
        Me.TxtObra3 = New System.Windows.Forms.TextBox()
        Me.LabelObraLiquidaciones = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TxtIdMaq1 = New System.Windows.Forms.TextBox()
        Me.TabControlOpc.SuspendLayout()
        Me.TPAsignacion.SuspendLayout()
        Me.TPAsigDifPpto.SuspendLayout()
        Me.TPEPago.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(690, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 411
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TabControlOpc
        '
        Me.TabControlOpc.Controls.Add(Me.TPAsignacion)
        Me.TabControlOpc.Controls.Add(Me.TPAsigDifPpto)
        Me.TabControlOpc.Controls.Add(Me.TPEPago)
        Me.TabControlOpc.Location = New System.Drawing.Point(15, 80)
        Me.TabControlOpc.Name = "TabControlOpc"
        Me.TabControlOpc.SelectedIndex = 0
        Me.TabControlOpc.Size = New System.Drawing.Size(699, 272)
        Me.TabControlOpc.TabIndex = 410
        '
        'TPAsignacion
        '
        Me.TPAsignacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TPAsignacion.Controls.Add(Me.ComboTipoMaquina1)
        Me.TPAsignacion.Controls.Add(Me.Label20)
        Me.TPAsignacion.Controls.Add(Me.Label13)
        Me.TPAsignacion.Controls.Add(Me.Label8)
        Me.TPAsignacion.Controls.Add(Me.DTPHasta1)
        Me.TPAsignacion.Controls.Add(Me.DTPDesde1)
        Me.TPAsignacion.Controls.Add(Me.ComboTipoImp1)
        Me.TPAsignacion.Controls.Add(Me.Label18)
        Me.TPAsignacion.Controls.Add(Me.TxtNroMaq1)
        Me.TPAsignacion.Controls.Add(Me.Label5)
        Me.TPAsignacion.Controls.Add(Me.ButtonAyudaIdMaq1)
        Me.TPAsignacion.Controls.Add(Me.ButtonImprimir1)
        Me.TPAsignacion.Controls.Add(Me.TxtNombreObra1)
        Me.TPAsignacion.Controls.Add(Me.ButtonAyudaObra1)
        Me.TPAsignacion.Controls.Add(Me.TxtObra1)
        Me.TPAsignacion.Controls.Add(Me.LabelObra)
        Me.TPAsignacion.Location = New System.Drawing.Point(4, 22)
        Me.TPAsignacion.Name = "TPAsignacion"
        Me.TPAsignacion.Padding = New System.Windows.Forms.Padding(3)
        Me.TPAsignacion.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TPAsignacion.Size = New System.Drawing.Size(691, 246)
        Me.TPAsignacion.TabIndex = 0
        Me.TPAsignacion.Text = "Consumo Maquinaria"
        Me.TPAsignacion.UseVisualStyleBackColor = True
        '
        'ComboTipoMaquina1
        '
        Me.ComboTipoMaquina1.FormattingEnabled = True
        Me.ComboTipoMaquina1.Location = New System.Drawing.Point(142, 98)
        Me.ComboTipoMaquina1.Name = "ComboTipoMaquina1"
        Me.ComboTipoMaquina1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboTipoMaquina1.Size = New System.Drawing.Size(173, 21)
        Me.ComboTipoMaquina1.TabIndex = 367
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(38, 101)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 368
        Me.Label20.Text = "Tipo Maquina"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(38, 158)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 13)
        Me.Label13.TabIndex = 366
        Me.Label13.Text = "Periodo Desde"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(246, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 365
        Me.Label8.Text = "Hasta"
        '
        'DTPHasta1
        '
        Me.DTPHasta1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta1.Location = New System.Drawing.Point(287, 154)
        Me.DTPHasta1.Name = "DTPHasta1"
        Me.DTPHasta1.Size = New System.Drawing.Size(81, 20)
        Me.DTPHasta1.TabIndex = 364
        '
        'DTPDesde1
        '
        Me.DTPDesde1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde1.Location = New System.Drawing.Point(142, 154)
        Me.DTPDesde1.Name = "DTPDesde1"
        Me.DTPDesde1.Size = New System.Drawing.Size(81, 20)
        Me.DTPDesde1.TabIndex = 363
        '
        'ComboTipoImp1
        '
        Me.ComboTipoImp1.FormattingEnabled = True
        Me.ComboTipoImp1.Location = New System.Drawing.Point(142, 71)
        Me.ComboTipoImp1.Name = "ComboTipoImp1"
        Me.ComboTipoImp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboTipoImp1.Size = New System.Drawing.Size(173, 21)
        Me.ComboTipoImp1.TabIndex = 362
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(38, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 361
        Me.Label18.Text = "Tipo Impresion"
        '
        'TxtNroMaq1
        '
        Me.TxtNroMaq1.Location = New System.Drawing.Point(142, 126)
        Me.TxtNroMaq1.MaxLength = 10
        Me.TxtNroMaq1.Name = "TxtNroMaq1"
        Me.TxtNroMaq1.ReadOnly = True
        Me.TxtNroMaq1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNroMaq1.Size = New System.Drawing.Size(75, 20)
        Me.TxtNroMaq1.TabIndex = 358
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 357
        Me.Label5.Text = "NºMaquinaria"
        '
        'ButtonAyudaIdMaq1
        '
        Me.ButtonAyudaIdMaq1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaIdMaq1.Location = New System.Drawing.Point(225, 126)
        Me.ButtonAyudaIdMaq1.Name = "ButtonAyudaIdMaq1"
        Me.ButtonAyudaIdMaq1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaIdMaq1.TabIndex = 349
        Me.ButtonAyudaIdMaq1.Text = "?"
        Me.ButtonAyudaIdMaq1.UseVisualStyleBackColor = True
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
        Me.TxtNombreObra1.Location = New System.Drawing.Point(249, 41)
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
        Me.ButtonAyudaObra1.Location = New System.Drawing.Point(225, 41)
        Me.ButtonAyudaObra1.Name = "ButtonAyudaObra1"
        Me.ButtonAyudaObra1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra1.TabIndex = 347
        Me.ButtonAyudaObra1.Text = "?"
        Me.ButtonAyudaObra1.UseVisualStyleBackColor = True
        '
        'TxtObra1
        '
        Me.TxtObra1.Location = New System.Drawing.Point(142, 41)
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
        Me.LabelObra.Location = New System.Drawing.Point(38, 44)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 345
        Me.LabelObra.Text = "Obra"
        '
        'TPAsigDifPpto
        '
        Me.TPAsigDifPpto.Controls.Add(Me.ComboTipoMaquina2)
        Me.TPAsigDifPpto.Controls.Add(Me.Label9)
        Me.TPAsigDifPpto.Controls.Add(Me.TxtIdMaq2)
        Me.TPAsigDifPpto.Controls.Add(Me.ComboTipoImp2)
        Me.TPAsigDifPpto.Controls.Add(Me.Label6)
        Me.TPAsigDifPpto.Controls.Add(Me.TxtNroMaq2)
        Me.TPAsigDifPpto.Controls.Add(Me.Label7)
        Me.TPAsigDifPpto.Controls.Add(Me.ButtonAyudaIdMaq2)
        Me.TPAsigDifPpto.Controls.Add(Me.Label1)
        Me.TPAsigDifPpto.Controls.Add(Me.Label4)
        Me.TPAsigDifPpto.Controls.Add(Me.DTPHasta2)
        Me.TPAsigDifPpto.Controls.Add(Me.DTPDesde2)
        Me.TPAsigDifPpto.Controls.Add(Me.ButtonImprimir2)
        Me.TPAsigDifPpto.Controls.Add(Me.TxtNombreObra2)
        Me.TPAsigDifPpto.Controls.Add(Me.ButtonAyudaObra2)
        Me.TPAsigDifPpto.Controls.Add(Me.TxtObra2)
        Me.TPAsigDifPpto.Controls.Add(Me.LabelObraCombustible)
        Me.TPAsigDifPpto.Location = New System.Drawing.Point(4, 22)
        Me.TPAsigDifPpto.Name = "TPAsigDifPpto"
        Me.TPAsigDifPpto.Size = New System.Drawing.Size(691, 246)
        Me.TPAsigDifPpto.TabIndex = 2
        Me.TPAsigDifPpto.Text = "Consumo Combustible"
        Me.TPAsigDifPpto.UseVisualStyleBackColor = True
        '
        'ComboTipoMaquina2
        '
        Me.ComboTipoMaquina2.FormattingEnabled = True
        Me.ComboTipoMaquina2.Location = New System.Drawing.Point(149, 102)
        Me.ComboTipoMaquina2.Name = "ComboTipoMaquina2"
        Me.ComboTipoMaquina2.Size = New System.Drawing.Size(173, 21)
        Me.ComboTipoMaquina2.TabIndex = 369
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(45, 105)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 370
        Me.Label9.Text = "Tipo Maquina"
        '
        'TxtIdMaq2
        '
        Me.TxtIdMaq2.Location = New System.Drawing.Point(308, 125)
        Me.TxtIdMaq2.MaxLength = 10
        Me.TxtIdMaq2.Name = "TxtIdMaq2"
        Me.TxtIdMaq2.ReadOnly = True
        Me.TxtIdMaq2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtIdMaq2.Size = New System.Drawing.Size(75, 20)
        Me.TxtIdMaq2.TabIndex = 368
        Me.TxtIdMaq2.Visible = False
        '
        'ComboTipoImp2
        '
        Me.ComboTipoImp2.FormattingEnabled = True
        Me.ComboTipoImp2.Location = New System.Drawing.Point(149, 75)
        Me.ComboTipoImp2.Name = "ComboTipoImp2"
        Me.ComboTipoImp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboTipoImp2.Size = New System.Drawing.Size(173, 21)
        Me.ComboTipoImp2.TabIndex = 367
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(49, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 366
        Me.Label6.Text = "Tipo Impresion"
        '
        'TxtNroMaq2
        '
        Me.TxtNroMaq2.Location = New System.Drawing.Point(149, 129)
        Me.TxtNroMaq2.MaxLength = 10
        Me.TxtNroMaq2.Name = "TxtNroMaq2"
        Me.TxtNroMaq2.ReadOnly = True
        Me.TxtNroMaq2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNroMaq2.Size = New System.Drawing.Size(75, 20)
        Me.TxtNroMaq2.TabIndex = 365
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(49, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 364
        Me.Label7.Text = "NºMaquinaria"
        '
        'ButtonAyudaIdMaq2
        '
        Me.ButtonAyudaIdMaq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaIdMaq2.Location = New System.Drawing.Point(232, 129)
        Me.ButtonAyudaIdMaq2.Name = "ButtonAyudaIdMaq2"
        Me.ButtonAyudaIdMaq2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaIdMaq2.TabIndex = 363
        Me.ButtonAyudaIdMaq2.Text = "?"
        Me.ButtonAyudaIdMaq2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(49, 157)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 361
        Me.Label1.Text = "Periodo Desde"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(253, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 360
        Me.Label4.Text = "Hasta"
        '
        'DTPHasta2
        '
        Me.DTPHasta2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta2.Location = New System.Drawing.Point(294, 156)
        Me.DTPHasta2.Name = "DTPHasta2"
        Me.DTPHasta2.Size = New System.Drawing.Size(81, 20)
        Me.DTPHasta2.TabIndex = 359
        '
        'DTPDesde2
        '
        Me.DTPDesde2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde2.Location = New System.Drawing.Point(149, 156)
        Me.DTPDesde2.Name = "DTPDesde2"
        Me.DTPDesde2.Size = New System.Drawing.Size(81, 20)
        Me.DTPDesde2.TabIndex = 358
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
        'LabelObraCombustible
        '
        Me.LabelObraCombustible.AutoSize = True
        Me.LabelObraCombustible.Location = New System.Drawing.Point(49, 46)
        Me.LabelObraCombustible.Name = "LabelObraCombustible"
        Me.LabelObraCombustible.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraCombustible.TabIndex = 349
        Me.LabelObraCombustible.Text = "Obra"
        '
        'TPEPago
        '
        Me.TPEPago.Controls.Add(Me.Label10)
        Me.TPEPago.Controls.Add(Me.DTPHasta3)
        Me.TPEPago.Controls.Add(Me.DTPDesde3)
        Me.TPEPago.Controls.Add(Me.ComboTipoImp3)
        Me.TPEPago.Controls.Add(Me.Label11)
        Me.TPEPago.Controls.Add(Me.ButtonImprimir3)
        Me.TPEPago.Controls.Add(Me.TxtNombreObra3)
        Me.TPEPago.Controls.Add(Me.ButtonAyudaObra3)
        Me.TPEPago.Controls.Add(Me.TxtObra3)
        Me.TPEPago.Controls.Add(Me.LabelObraLiquidaciones)
        Me.TPEPago.Location = New System.Drawing.Point(4, 22)
        Me.TPEPago.Name = "TPEPago"
        Me.TPEPago.Size = New System.Drawing.Size(691, 246)
        Me.TPEPago.TabIndex = 6
        Me.TPEPago.Text = "Liquidaciones"
        Me.TPEPago.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(33, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 13)
        Me.Label10.TabIndex = 376
        Me.Label10.Text = "Periodo Desde"
        '
        'DTPHasta3
        '
        Me.DTPHasta3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta3.Location = New System.Drawing.Point(282, 106)
        Me.DTPHasta3.Name = "DTPHasta3"
        Me.DTPHasta3.Size = New System.Drawing.Size(81, 20)
        Me.DTPHasta3.TabIndex = 375
        '
        'DTPDesde3
        '
        Me.DTPDesde3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde3.Location = New System.Drawing.Point(137, 106)
        Me.DTPDesde3.Name = "DTPDesde3"
        Me.DTPDesde3.Size = New System.Drawing.Size(81, 20)
        Me.DTPDesde3.TabIndex = 374
        '
        'ComboTipoImp3
        '
        Me.ComboTipoImp3.FormattingEnabled = True
        Me.ComboTipoImp3.Location = New System.Drawing.Point(137, 79)
        Me.ComboTipoImp3.Name = "ComboTipoImp3"
        Me.ComboTipoImp3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboTipoImp3.Size = New System.Drawing.Size(173, 21)
        Me.ComboTipoImp3.TabIndex = 373
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(33, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 372
        Me.Label11.Text = "Tipo Impresion"
        '
        'ButtonImprimir3
        '
        Me.ButtonImprimir3.Location = New System.Drawing.Point(603, 24)
        Me.ButtonImprimir3.Name = "ButtonImprimir3"
        Me.ButtonImprimir3.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir3.TabIndex = 367
        Me.ButtonImprimir3.Text = "Imprimir"
        Me.ButtonImprimir3.UseVisualStyleBackColor = True
        '
        'TxtNombreObra3
        '
        Me.TxtNombreObra3.Location = New System.Drawing.Point(244, 49)
        Me.TxtNombreObra3.MaxLength = 50
        Me.TxtNombreObra3.Name = "TxtNombreObra3"
        Me.TxtNombreObra3.ReadOnly = True
        Me.TxtNombreObra3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNombreObra3.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra3.TabIndex = 371
        '
        'ButtonAyudaObra3
        '
        Me.ButtonAyudaObra3.Enabled = False
        Me.ButtonAyudaObra3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra3.Location = New System.Drawing.Point(220, 49)
        Me.ButtonAyudaObra3.Name = "ButtonAyudaObra3"
        Me.ButtonAyudaObra3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra3.TabIndex = 370
        Me.ButtonAyudaObra3.Text = "?"
        Me.ButtonAyudaObra3.UseVisualStyleBackColor = True
        '
        'TxtObra3
        '
        Me.TxtObra3.Location = New System.Drawing.Point(137, 49)
        Me.TxtObra3.MaxLength = 50
        Me.TxtObra3.Name = "TxtObra3"
        Me.TxtObra3.ReadOnly = True
        Me.TxtObra3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtObra3.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra3.TabIndex = 369
        '
        'LabelObraLiquidaciones
        '
        Me.LabelObraLiquidaciones.AutoSize = True
        Me.LabelObraLiquidaciones.Location = New System.Drawing.Point(33, 52)
        Me.LabelObraLiquidaciones.Name = "LabelObraLiquidaciones"
        Me.LabelObraLiquidaciones.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraLiquidaciones.TabIndex = 368
        Me.LabelObraLiquidaciones.Text = "Obra"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(12, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 409
        Me.LblAccion.Text = "Accion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(750, 29)
        Me.PictureBox3.TabIndex = 408
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 358)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(750, 31)
        Me.PictureBox1.TabIndex = 407
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(454, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(216, 23)
        Me.Label12.TabIndex = 406
        Me.Label12.Text = "Informes de Maquinaria"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(750, 45)
        Me.PictureBox2.TabIndex = 405
        Me.PictureBox2.TabStop = False
        '
        'TxtIdMaq1
        '
        Me.TxtIdMaq1.Location = New System.Drawing.Point(306, 111)
        Me.TxtIdMaq1.MaxLength = 10
        Me.TxtIdMaq1.Name = "TxtIdMaq1"
        Me.TxtIdMaq1.ReadOnly = True
        Me.TxtIdMaq1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtIdMaq1.Size = New System.Drawing.Size(75, 20)
        Me.TxtIdMaq1.TabIndex = 358
        Me.TxtIdMaq1.Visible = False
        '
        'FormInfMaquinaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 389)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TabControlOpc)
        Me.Name = "FormInfMaquinaria"
        Me.Text = "Informes de Maquinaria"
        Me.TabControlOpc.ResumeLayout(False)
        Me.TPAsignacion.ResumeLayout(False)
        Me.TPAsignacion.PerformLayout()
        Me.TPAsigDifPpto.ResumeLayout(False)
        Me.TPAsigDifPpto.PerformLayout()
        Me.TPEPago.ResumeLayout(False)
        Me.TPEPago.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TabControlOpc As System.Windows.Forms.TabControl
    Friend WithEvents TPAsignacion As System.Windows.Forms.TabPage
    Friend WithEvents ComboTipoImp1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtNroMaq1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaIdMaq1 As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir1 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra1 As System.Windows.Forms.Button
    Friend WithEvents TxtObra1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TPAsigDifPpto As System.Windows.Forms.TabPage
    Friend WithEvents ButtonImprimir2 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra2 As System.Windows.Forms.Button
    Friend WithEvents TxtObra2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraCombustible As System.Windows.Forms.Label
    Friend WithEvents TPEPago As System.Windows.Forms.TabPage
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTPHasta1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboTipoImp2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNroMaq2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaIdMaq2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPHasta2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtIdMaq2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdMaq1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboTipoMaquina1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoMaquina2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DTPHasta3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboTipoImp3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir3 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra3 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra3 As System.Windows.Forms.Button
    Friend WithEvents TxtObra3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraLiquidaciones As System.Windows.Forms.Label
End Class
