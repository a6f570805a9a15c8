<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfEPago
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
        Me.TabControlOpc = New System.Windows.Forms.TabControl()
        Me.TPAsignacion = New System.Windows.Forms.TabPage()
        Me.ComboTipoImp1 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtNroContrato1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonAyudaAsignacion1 = New System.Windows.Forms.Button()
        Me.TxtIdEPAdmin1 = New System.Windows.Forms.TextBox()
        Me.ButtonImprimir1 = New System.Windows.Forms.Button()
        Me.TxtNombreObra1 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra1 = New System.Windows.Forms.Button()
        Me.TxtObra1 = New System.Windows.Forms.TextBox()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.TPAsigDifPpto = New System.Windows.Forms.TabPage()
        Me.TxtNombreArea2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaArea2 = New System.Windows.Forms.Button()
        Me.TxtCodigoArea2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonImprimir2 = New System.Windows.Forms.Button()
        Me.TxtNombreObra2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra2 = New System.Windows.Forms.Button()
        Me.TxtObra2 = New System.Windows.Forms.TextBox()
        Me.LabelObraAsignacion = New System.Windows.Forms.Label()
        Me.TPEPago = New System.Windows.Forms.TabPage()
        Me.ComboTipoImp3 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonAyudaEP3 = New System.Windows.Forms.Button()
        Me.TxtNroEP3 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButtonAyudaEPAdmin3 = New System.Windows.Forms.Button()
        Me.TxtNroContrato3 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtNombreObra3 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra3 = New System.Windows.Forms.Button()
        Me.TxtObra3 = New System.Windows.Forms.TextBox()
        Me.LabelObraEPago = New System.Windows.Forms.Label()
        Me.ButtonImprimir3 = New System.Windows.Forms.Button()
        Me.TxtIdEPCabeza3 = New System.Windows.Forms.TextBox()
        Me.TxtIdEPAdmin3 = New System.Windows.Forms.TextBox()
        Me.TPResumenEP = New System.Windows.Forms.TabPage()
        Me.ButtonImprimir4 = New System.Windows.Forms.Button()
        Me.TxtNombreObra4 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra4 = New System.Windows.Forms.Button()
        Me.TxtObra4 = New System.Windows.Forms.TextBox()
        Me.LabelObraResumen = New System.Windows.Forms.Label()
        Me.TPEPagoPeriodo = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DTPHasta5 = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde5 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonImprimir5 = New System.Windows.Forms.Button()
        Me.TxtNombreObra5 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra5 = New System.Windows.Forms.Button()
        Me.TxtObra5 = New System.Windows.Forms.TextBox()
        Me.LabelObraPeriodo = New System.Windows.Forms.Label()
        Me.TPEPxFacturar = New System.Windows.Forms.TabPage()
        Me.ButtonImprimir6 = New System.Windows.Forms.Button()
        Me.TxtNombreObra6 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra6 = New System.Windows.Forms.Button()
        Me.TxtObra6 = New System.Windows.Forms.TextBox()
        Me.LabelObraFacturar = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ComboEstado = New System.Windows.Forms.ComboBox()
        Me.LblEstado = New System.Windows.Forms.Label()
        Me.ComboTipo7 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DTPHasta7 = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde7 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonImprimir7 = New System.Windows.Forms.Button()
        Me.TxtNombreObra7 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaObra7 = New System.Windows.Forms.Button()
        Me.TXTobra7 = New System.Windows.Forms.TextBox()
        Me.LabelObraRetencion = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TabControlOpc.SuspendLayout()
        Me.TPAsignacion.SuspendLayout()
        Me.TPAsigDifPpto.SuspendLayout()
        Me.TPEPago.SuspendLayout()
        Me.TPResumenEP.SuspendLayout()
        Me.TPEPagoPeriodo.SuspendLayout()
        Me.TPEPxFacturar.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControlOpc
        '
        Me.TabControlOpc.Controls.Add(Me.TPAsignacion)
        Me.TabControlOpc.Controls.Add(Me.TPAsigDifPpto)
        Me.TabControlOpc.Controls.Add(Me.TPEPago)
        Me.TabControlOpc.Controls.Add(Me.TPResumenEP)
        Me.TabControlOpc.Controls.Add(Me.TPEPagoPeriodo)
        Me.TabControlOpc.Controls.Add(Me.TPEPxFacturar)
        Me.TabControlOpc.Controls.Add(Me.TabPage1)
        Me.TabControlOpc.Location = New System.Drawing.Point(16, 80)
        Me.TabControlOpc.Name = "TabControlOpc"
        Me.TabControlOpc.SelectedIndex = 0
        Me.TabControlOpc.Size = New System.Drawing.Size(699, 272)
        Me.TabControlOpc.TabIndex = 281
        '
        'TPAsignacion
        '
        Me.TPAsignacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TPAsignacion.Controls.Add(Me.ComboTipoImp1)
        Me.TPAsignacion.Controls.Add(Me.Label18)
        Me.TPAsignacion.Controls.Add(Me.TxtNroContrato1)
        Me.TPAsignacion.Controls.Add(Me.Label5)
        Me.TPAsignacion.Controls.Add(Me.ButtonAyudaAsignacion1)
        Me.TPAsignacion.Controls.Add(Me.TxtIdEPAdmin1)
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
        Me.TPAsignacion.Text = "Asignacion"
        Me.TPAsignacion.UseVisualStyleBackColor = True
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
        'TxtNroContrato1
        '
        Me.TxtNroContrato1.Location = New System.Drawing.Point(120, 89)
        Me.TxtNroContrato1.MaxLength = 10
        Me.TxtNroContrato1.Name = "TxtNroContrato1"
        Me.TxtNroContrato1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNroContrato1.Size = New System.Drawing.Size(75, 20)
        Me.TxtNroContrato1.TabIndex = 358
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 357
        Me.Label5.Text = "NºContrato"
        '
        'ButtonAyudaAsignacion1
        '
        Me.ButtonAyudaAsignacion1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAsignacion1.Location = New System.Drawing.Point(203, 89)
        Me.ButtonAyudaAsignacion1.Name = "ButtonAyudaAsignacion1"
        Me.ButtonAyudaAsignacion1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAsignacion1.TabIndex = 349
        Me.ButtonAyudaAsignacion1.Text = "?"
        Me.ButtonAyudaAsignacion1.UseVisualStyleBackColor = True
        '
        'TxtIdEPAdmin1
        '
        Me.TxtIdEPAdmin1.Location = New System.Drawing.Point(111, 89)
        Me.TxtIdEPAdmin1.Name = "TxtIdEPAdmin1"
        Me.TxtIdEPAdmin1.ReadOnly = True
        Me.TxtIdEPAdmin1.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdEPAdmin1.TabIndex = 360
        Me.TxtIdEPAdmin1.Visible = False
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
        'TPAsigDifPpto
        '
        Me.TPAsigDifPpto.Controls.Add(Me.TxtNombreArea2)
        Me.TPAsigDifPpto.Controls.Add(Me.ButtonAyudaArea2)
        Me.TPAsigDifPpto.Controls.Add(Me.TxtCodigoArea2)
        Me.TPAsigDifPpto.Controls.Add(Me.Label6)
        Me.TPAsigDifPpto.Controls.Add(Me.ButtonImprimir2)
        Me.TPAsigDifPpto.Controls.Add(Me.TxtNombreObra2)
        Me.TPAsigDifPpto.Controls.Add(Me.ButtonAyudaObra2)
        Me.TPAsigDifPpto.Controls.Add(Me.TxtObra2)
        Me.TPAsigDifPpto.Controls.Add(Me.LabelObraAsignacion)
        Me.TPAsigDifPpto.Location = New System.Drawing.Point(4, 22)
        Me.TPAsigDifPpto.Name = "TPAsigDifPpto"
        Me.TPAsigDifPpto.Size = New System.Drawing.Size(691, 246)
        Me.TPAsigDifPpto.TabIndex = 2
        Me.TPAsigDifPpto.Text = "Asignacion Dif.Presupuesto"
        Me.TPAsigDifPpto.UseVisualStyleBackColor = True
        '
        'TxtNombreArea2
        '
        Me.TxtNombreArea2.Location = New System.Drawing.Point(256, 88)
        Me.TxtNombreArea2.MaxLength = 50
        Me.TxtNombreArea2.Name = "TxtNombreArea2"
        Me.TxtNombreArea2.ReadOnly = True
        Me.TxtNombreArea2.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreArea2.TabIndex = 357
        '
        'ButtonAyudaArea2
        '
        Me.ButtonAyudaArea2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaArea2.Location = New System.Drawing.Point(232, 88)
        Me.ButtonAyudaArea2.Name = "ButtonAyudaArea2"
        Me.ButtonAyudaArea2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaArea2.TabIndex = 356
        Me.ButtonAyudaArea2.Text = "?"
        Me.ButtonAyudaArea2.UseVisualStyleBackColor = True
        '
        'TxtCodigoArea2
        '
        Me.TxtCodigoArea2.Location = New System.Drawing.Point(149, 88)
        Me.TxtCodigoArea2.MaxLength = 50
        Me.TxtCodigoArea2.Name = "TxtCodigoArea2"
        Me.TxtCodigoArea2.ReadOnly = True
        Me.TxtCodigoArea2.Size = New System.Drawing.Size(75, 20)
        Me.TxtCodigoArea2.TabIndex = 355
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(49, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 354
        Me.Label6.Text = "Area"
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
        'LabelObraAsignacion
        '
        Me.LabelObraAsignacion.AutoSize = True
        Me.LabelObraAsignacion.Location = New System.Drawing.Point(49, 46)
        Me.LabelObraAsignacion.Name = "LabelObraAsignacion"
        Me.LabelObraAsignacion.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraAsignacion.TabIndex = 349
        Me.LabelObraAsignacion.Text = "Obra"
        '
        'TPEPago
        '
        Me.TPEPago.Controls.Add(Me.ComboTipoImp3)
        Me.TPEPago.Controls.Add(Me.Label11)
        Me.TPEPago.Controls.Add(Me.ButtonAyudaEP3)
        Me.TPEPago.Controls.Add(Me.TxtNroEP3)
        Me.TPEPago.Controls.Add(Me.Label10)
        Me.TPEPago.Controls.Add(Me.ButtonAyudaEPAdmin3)
        Me.TPEPago.Controls.Add(Me.TxtNroContrato3)
        Me.TPEPago.Controls.Add(Me.Label9)
        Me.TPEPago.Controls.Add(Me.TxtNombreObra3)
        Me.TPEPago.Controls.Add(Me.ButtonAyudaObra3)
        Me.TPEPago.Controls.Add(Me.TxtObra3)
        Me.TPEPago.Controls.Add(Me.LabelObraEPago)
        Me.TPEPago.Controls.Add(Me.ButtonImprimir3)
        Me.TPEPago.Controls.Add(Me.TxtIdEPCabeza3)
        Me.TPEPago.Controls.Add(Me.TxtIdEPAdmin3)
        Me.TPEPago.Location = New System.Drawing.Point(4, 22)
        Me.TPEPago.Name = "TPEPago"
        Me.TPEPago.Size = New System.Drawing.Size(691, 246)
        Me.TPEPago.TabIndex = 6
        Me.TPEPago.Text = "Estados de Pago"
        Me.TPEPago.UseVisualStyleBackColor = True
        '
        'ComboTipoImp3
        '
        Me.ComboTipoImp3.FormattingEnabled = True
        Me.ComboTipoImp3.Location = New System.Drawing.Point(152, 68)
        Me.ComboTipoImp3.Name = "ComboTipoImp3"
        Me.ComboTipoImp3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboTipoImp3.Size = New System.Drawing.Size(173, 21)
        Me.ComboTipoImp3.TabIndex = 397
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(52, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 396
        Me.Label11.Text = "Tipo Impresion"
        '
        'ButtonAyudaEP3
        '
        Me.ButtonAyudaEP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaEP3.Location = New System.Drawing.Point(235, 143)
        Me.ButtonAyudaEP3.Name = "ButtonAyudaEP3"
        Me.ButtonAyudaEP3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaEP3.TabIndex = 392
        Me.ButtonAyudaEP3.Text = "?"
        Me.ButtonAyudaEP3.UseVisualStyleBackColor = True
        '
        'TxtNroEP3
        '
        Me.TxtNroEP3.Location = New System.Drawing.Point(152, 143)
        Me.TxtNroEP3.MaxLength = 50
        Me.TxtNroEP3.Name = "TxtNroEP3"
        Me.TxtNroEP3.ReadOnly = True
        Me.TxtNroEP3.Size = New System.Drawing.Size(75, 20)
        Me.TxtNroEP3.TabIndex = 391
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(52, 146)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 390
        Me.Label10.Text = "NºE.Pago"
        '
        'ButtonAyudaEPAdmin3
        '
        Me.ButtonAyudaEPAdmin3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaEPAdmin3.Location = New System.Drawing.Point(235, 117)
        Me.ButtonAyudaEPAdmin3.Name = "ButtonAyudaEPAdmin3"
        Me.ButtonAyudaEPAdmin3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaEPAdmin3.TabIndex = 388
        Me.ButtonAyudaEPAdmin3.Text = "?"
        Me.ButtonAyudaEPAdmin3.UseVisualStyleBackColor = True
        '
        'TxtNroContrato3
        '
        Me.TxtNroContrato3.Location = New System.Drawing.Point(152, 117)
        Me.TxtNroContrato3.MaxLength = 50
        Me.TxtNroContrato3.Name = "TxtNroContrato3"
        Me.TxtNroContrato3.ReadOnly = True
        Me.TxtNroContrato3.Size = New System.Drawing.Size(75, 20)
        Me.TxtNroContrato3.TabIndex = 387
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(52, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 13)
        Me.Label9.TabIndex = 386
        Me.Label9.Text = "NºContrato"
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
        'LabelObraEPago
        '
        Me.LabelObraEPago.AutoSize = True
        Me.LabelObraEPago.Location = New System.Drawing.Point(52, 45)
        Me.LabelObraEPago.Name = "LabelObraEPago"
        Me.LabelObraEPago.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraEPago.TabIndex = 378
        Me.LabelObraEPago.Text = "Obra"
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
        'TxtIdEPCabeza3
        '
        Me.TxtIdEPCabeza3.Location = New System.Drawing.Point(138, 143)
        Me.TxtIdEPCabeza3.MaxLength = 50
        Me.TxtIdEPCabeza3.Name = "TxtIdEPCabeza3"
        Me.TxtIdEPCabeza3.ReadOnly = True
        Me.TxtIdEPCabeza3.Size = New System.Drawing.Size(38, 20)
        Me.TxtIdEPCabeza3.TabIndex = 395
        Me.TxtIdEPCabeza3.Visible = False
        '
        'TxtIdEPAdmin3
        '
        Me.TxtIdEPAdmin3.Location = New System.Drawing.Point(138, 120)
        Me.TxtIdEPAdmin3.MaxLength = 50
        Me.TxtIdEPAdmin3.Name = "TxtIdEPAdmin3"
        Me.TxtIdEPAdmin3.ReadOnly = True
        Me.TxtIdEPAdmin3.Size = New System.Drawing.Size(38, 20)
        Me.TxtIdEPAdmin3.TabIndex = 394
        Me.TxtIdEPAdmin3.Visible = False
        '
        'TPResumenEP
        '
        Me.TPResumenEP.Controls.Add(Me.ButtonImprimir4)
        Me.TPResumenEP.Controls.Add(Me.TxtNombreObra4)
        Me.TPResumenEP.Controls.Add(Me.ButtonAyudaObra4)
        Me.TPResumenEP.Controls.Add(Me.TxtObra4)
        Me.TPResumenEP.Controls.Add(Me.LabelObraResumen)
        Me.TPResumenEP.Location = New System.Drawing.Point(4, 22)
        Me.TPResumenEP.Name = "TPResumenEP"
        Me.TPResumenEP.Size = New System.Drawing.Size(691, 246)
        Me.TPResumenEP.TabIndex = 5
        Me.TPResumenEP.Text = "Resumen E.Pago"
        Me.TPResumenEP.UseVisualStyleBackColor = True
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
        'LabelObraResumen
        '
        Me.LabelObraResumen.AutoSize = True
        Me.LabelObraResumen.Location = New System.Drawing.Point(63, 49)
        Me.LabelObraResumen.Name = "LabelObraResumen"
        Me.LabelObraResumen.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraResumen.TabIndex = 349
        Me.LabelObraResumen.Text = "Obra"
        '
        'TPEPagoPeriodo
        '
        Me.TPEPagoPeriodo.Controls.Add(Me.Label13)
        Me.TPEPagoPeriodo.Controls.Add(Me.Label8)
        Me.TPEPagoPeriodo.Controls.Add(Me.DTPHasta5)
        Me.TPEPagoPeriodo.Controls.Add(Me.DTPDesde5)
        Me.TPEPagoPeriodo.Controls.Add(Me.ButtonImprimir5)
        Me.TPEPagoPeriodo.Controls.Add(Me.TxtNombreObra5)
        Me.TPEPagoPeriodo.Controls.Add(Me.ButtonAyudaObra5)
        Me.TPEPagoPeriodo.Controls.Add(Me.TxtObra5)
        Me.TPEPagoPeriodo.Controls.Add(Me.LabelObraPeriodo)
        Me.TPEPagoPeriodo.Location = New System.Drawing.Point(4, 22)
        Me.TPEPagoPeriodo.Name = "TPEPagoPeriodo"
        Me.TPEPagoPeriodo.Size = New System.Drawing.Size(691, 246)
        Me.TPEPagoPeriodo.TabIndex = 7
        Me.TPEPagoPeriodo.Text = "E.Pago por periodo"
        Me.TPEPagoPeriodo.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(26, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 13)
        Me.Label13.TabIndex = 357
        Me.Label13.Text = "Periodo Desde"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(213, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 356
        Me.Label8.Text = "Hasta"
        '
        'DTPHasta5
        '
        Me.DTPHasta5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta5.Location = New System.Drawing.Point(254, 60)
        Me.DTPHasta5.Name = "DTPHasta5"
        Me.DTPHasta5.Size = New System.Drawing.Size(81, 20)
        Me.DTPHasta5.TabIndex = 355
        '
        'DTPDesde5
        '
        Me.DTPDesde5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde5.Location = New System.Drawing.Point(109, 60)
        Me.DTPDesde5.Name = "DTPDesde5"
        Me.DTPDesde5.Size = New System.Drawing.Size(81, 20)
        Me.DTPDesde5.TabIndex = 354
        '
        'ButtonImprimir5
        '
        Me.ButtonImprimir5.Location = New System.Drawing.Point(597, 24)
        Me.ButtonImprimir5.Name = "ButtonImprimir5"
        Me.ButtonImprimir5.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir5.TabIndex = 349
        Me.ButtonImprimir5.Text = "Imprimir"
        Me.ButtonImprimir5.UseVisualStyleBackColor = True
        '
        'TxtNombreObra5
        '
        Me.TxtNombreObra5.Location = New System.Drawing.Point(216, 25)
        Me.TxtNombreObra5.MaxLength = 50
        Me.TxtNombreObra5.Name = "TxtNombreObra5"
        Me.TxtNombreObra5.ReadOnly = True
        Me.TxtNombreObra5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNombreObra5.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra5.TabIndex = 353
        '
        'ButtonAyudaObra5
        '
        Me.ButtonAyudaObra5.Enabled = False
        Me.ButtonAyudaObra5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra5.Location = New System.Drawing.Point(192, 25)
        Me.ButtonAyudaObra5.Name = "ButtonAyudaObra5"
        Me.ButtonAyudaObra5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra5.TabIndex = 352
        Me.ButtonAyudaObra5.Text = "?"
        Me.ButtonAyudaObra5.UseVisualStyleBackColor = True
        '
        'TxtObra5
        '
        Me.TxtObra5.Location = New System.Drawing.Point(109, 25)
        Me.TxtObra5.MaxLength = 50
        Me.TxtObra5.Name = "TxtObra5"
        Me.TxtObra5.ReadOnly = True
        Me.TxtObra5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtObra5.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra5.TabIndex = 351
        '
        'LabelObraPeriodo
        '
        Me.LabelObraPeriodo.AutoSize = True
        Me.LabelObraPeriodo.Location = New System.Drawing.Point(27, 28)
        Me.LabelObraPeriodo.Name = "LabelObraPeriodo"
        Me.LabelObraPeriodo.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraPeriodo.TabIndex = 350
        Me.LabelObraPeriodo.Text = "Obra"
        '
        'TPEPxFacturar
        '
        Me.TPEPxFacturar.Controls.Add(Me.ButtonImprimir6)
        Me.TPEPxFacturar.Controls.Add(Me.TxtNombreObra6)
        Me.TPEPxFacturar.Controls.Add(Me.ButtonAyudaObra6)
        Me.TPEPxFacturar.Controls.Add(Me.TxtObra6)
        Me.TPEPxFacturar.Controls.Add(Me.LabelObraFacturar)
        Me.TPEPxFacturar.Location = New System.Drawing.Point(4, 22)
        Me.TPEPxFacturar.Name = "TPEPxFacturar"
        Me.TPEPxFacturar.Size = New System.Drawing.Size(691, 246)
        Me.TPEPxFacturar.TabIndex = 8
        Me.TPEPxFacturar.Text = "EP por Facturar"
        Me.TPEPxFacturar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir6
        '
        Me.ButtonImprimir6.Location = New System.Drawing.Point(599, 25)
        Me.ButtonImprimir6.Name = "ButtonImprimir6"
        Me.ButtonImprimir6.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir6.TabIndex = 349
        Me.ButtonImprimir6.Text = "Imprimir"
        Me.ButtonImprimir6.UseVisualStyleBackColor = True
        '
        'TxtNombreObra6
        '
        Me.TxtNombreObra6.Location = New System.Drawing.Point(218, 26)
        Me.TxtNombreObra6.MaxLength = 50
        Me.TxtNombreObra6.Name = "TxtNombreObra6"
        Me.TxtNombreObra6.ReadOnly = True
        Me.TxtNombreObra6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNombreObra6.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra6.TabIndex = 353
        '
        'ButtonAyudaObra6
        '
        Me.ButtonAyudaObra6.Enabled = False
        Me.ButtonAyudaObra6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra6.Location = New System.Drawing.Point(194, 26)
        Me.ButtonAyudaObra6.Name = "ButtonAyudaObra6"
        Me.ButtonAyudaObra6.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra6.TabIndex = 352
        Me.ButtonAyudaObra6.Text = "?"
        Me.ButtonAyudaObra6.UseVisualStyleBackColor = True
        '
        'TxtObra6
        '
        Me.TxtObra6.Location = New System.Drawing.Point(111, 26)
        Me.TxtObra6.MaxLength = 50
        Me.TxtObra6.Name = "TxtObra6"
        Me.TxtObra6.ReadOnly = True
        Me.TxtObra6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtObra6.Size = New System.Drawing.Size(75, 20)
        Me.TxtObra6.TabIndex = 351
        '
        'LabelObraFacturar
        '
        Me.LabelObraFacturar.AutoSize = True
        Me.LabelObraFacturar.Location = New System.Drawing.Point(29, 29)
        Me.LabelObraFacturar.Name = "LabelObraFacturar"
        Me.LabelObraFacturar.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraFacturar.TabIndex = 350
        Me.LabelObraFacturar.Text = "Obra"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ComboEstado)
        Me.TabPage1.Controls.Add(Me.LblEstado)
        Me.TabPage1.Controls.Add(Me.ComboTipo7)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.DTPHasta7)
        Me.TabPage1.Controls.Add(Me.DTPDesde7)
        Me.TabPage1.Controls.Add(Me.ButtonImprimir7)
        Me.TabPage1.Controls.Add(Me.TxtNombreObra7)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaObra7)
        Me.TabPage1.Controls.Add(Me.TXTobra7)
        Me.TabPage1.Controls.Add(Me.LabelObraRetencion)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(691, 246)
        Me.TabPage1.TabIndex = 9
        Me.TabPage1.Text = "Retenc./Adelantos"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ComboEstado
        '
        Me.ComboEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEstado.FormattingEnabled = True
        Me.ComboEstado.Location = New System.Drawing.Point(112, 147)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboEstado.Size = New System.Drawing.Size(173, 21)
        Me.ComboEstado.TabIndex = 370
        Me.ComboEstado.Visible = False
        '
        'LblEstado
        '
        Me.LblEstado.AutoSize = True
        Me.LblEstado.Location = New System.Drawing.Point(30, 150)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(40, 13)
        Me.LblEstado.TabIndex = 369
        Me.LblEstado.Text = "Estado"
        Me.LblEstado.Visible = False
        '
        'ComboTipo7
        '
        Me.ComboTipo7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipo7.FormattingEnabled = True
        Me.ComboTipo7.Location = New System.Drawing.Point(112, 107)
        Me.ComboTipo7.Name = "ComboTipo7"
        Me.ComboTipo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboTipo7.Size = New System.Drawing.Size(173, 21)
        Me.ComboTipo7.TabIndex = 368
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(30, 110)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 13)
        Me.Label19.TabIndex = 367
        Me.Label19.Text = "Tipo Informe"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(29, 72)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 13)
        Me.Label15.TabIndex = 366
        Me.Label15.Text = "Periodo Desde"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(216, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 365
        Me.Label16.Text = "Hasta"
        '
        'DTPHasta7
        '
        Me.DTPHasta7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta7.Location = New System.Drawing.Point(257, 66)
        Me.DTPHasta7.Name = "DTPHasta7"
        Me.DTPHasta7.Size = New System.Drawing.Size(81, 20)
        Me.DTPHasta7.TabIndex = 364
        '
        'DTPDesde7
        '
        Me.DTPDesde7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde7.Location = New System.Drawing.Point(112, 66)
        Me.DTPDesde7.Name = "DTPDesde7"
        Me.DTPDesde7.Size = New System.Drawing.Size(81, 20)
        Me.DTPDesde7.TabIndex = 363
        '
        'ButtonImprimir7
        '
        Me.ButtonImprimir7.Location = New System.Drawing.Point(600, 30)
        Me.ButtonImprimir7.Name = "ButtonImprimir7"
        Me.ButtonImprimir7.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir7.TabIndex = 358
        Me.ButtonImprimir7.Text = "Imprimir"
        Me.ButtonImprimir7.UseVisualStyleBackColor = True
        '
        'TxtNombreObra7
        '
        Me.TxtNombreObra7.Location = New System.Drawing.Point(219, 31)
        Me.TxtNombreObra7.MaxLength = 50
        Me.TxtNombreObra7.Name = "TxtNombreObra7"
        Me.TxtNombreObra7.ReadOnly = True
        Me.TxtNombreObra7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNombreObra7.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombreObra7.TabIndex = 362
        '
        'ButtonAyudaObra7
        '
        Me.ButtonAyudaObra7.Enabled = False
        Me.ButtonAyudaObra7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaObra7.Location = New System.Drawing.Point(195, 31)
        Me.ButtonAyudaObra7.Name = "ButtonAyudaObra7"
        Me.ButtonAyudaObra7.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaObra7.TabIndex = 361
        Me.ButtonAyudaObra7.Text = "?"
        Me.ButtonAyudaObra7.UseVisualStyleBackColor = True
        '
        'TXTobra7
        '
        Me.TXTobra7.Location = New System.Drawing.Point(112, 31)
        Me.TXTobra7.MaxLength = 50
        Me.TXTobra7.Name = "TXTobra7"
        Me.TXTobra7.ReadOnly = True
        Me.TXTobra7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXTobra7.Size = New System.Drawing.Size(75, 20)
        Me.TXTobra7.TabIndex = 360
        '
        'LabelObraRetencion
        '
        Me.LabelObraRetencion.AutoSize = True
        Me.LabelObraRetencion.Location = New System.Drawing.Point(30, 34)
        Me.LabelObraRetencion.Name = "LabelObraRetencion"
        Me.LabelObraRetencion.Size = New System.Drawing.Size(30, 13)
        Me.LabelObraRetencion.TabIndex = 359
        Me.LabelObraRetencion.Text = "Obra"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(13, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 280
        Me.LblAccion.Text = "Accion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(750, 29)
        Me.PictureBox3.TabIndex = 279
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 358)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(750, 31)
        Me.PictureBox1.TabIndex = 278
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(398, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(267, 23)
        Me.Label12.TabIndex = 277
        Me.Label12.Text = "Informes de Estados de Pago"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(750, 45)
        Me.PictureBox2.TabIndex = 276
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
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormInfEPago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 381)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TabControlOpc)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfEPago"
        Me.Text = "Informes de Estados de Pago"
        Me.TabControlOpc.ResumeLayout(False)
        Me.TPAsignacion.ResumeLayout(False)
        Me.TPAsignacion.PerformLayout()
        Me.TPAsigDifPpto.ResumeLayout(False)
        Me.TPAsigDifPpto.PerformLayout()
        Me.TPEPago.ResumeLayout(False)
        Me.TPEPago.PerformLayout()
        Me.TPResumenEP.ResumeLayout(False)
        Me.TPResumenEP.PerformLayout()
        Me.TPEPagoPeriodo.ResumeLayout(False)
        Me.TPEPagoPeriodo.PerformLayout()
        Me.TPEPxFacturar.ResumeLayout(False)
        Me.TPEPxFacturar.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControlOpc As System.Windows.Forms.TabControl
    Friend WithEvents TPAsignacion As System.Windows.Forms.TabPage
    Friend WithEvents ComboTipoImp1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtNroContrato1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaAsignacion1 As System.Windows.Forms.Button
    Friend WithEvents TxtIdEPAdmin1 As System.Windows.Forms.TextBox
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
    Friend WithEvents LabelObraAsignacion As System.Windows.Forms.Label
    Friend WithEvents TPEPago As System.Windows.Forms.TabPage
    Friend WithEvents TxtNombreObra3 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra3 As System.Windows.Forms.Button
    Friend WithEvents TxtObra3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraEPago As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir3 As System.Windows.Forms.Button
    Friend WithEvents TPResumenEP As System.Windows.Forms.TabPage
    Friend WithEvents ButtonImprimir4 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra4 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra4 As System.Windows.Forms.Button
    Friend WithEvents TxtObra4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraResumen As System.Windows.Forms.Label
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNombreArea2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaArea2 As System.Windows.Forms.Button
    Friend WithEvents TxtCodigoArea2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaEP3 As System.Windows.Forms.Button
    Friend WithEvents TxtNroEP3 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaEPAdmin3 As System.Windows.Forms.Button
    Friend WithEvents TxtNroContrato3 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtIdEPCabeza3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdEPAdmin3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboTipoImp3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TPEPagoPeriodo As System.Windows.Forms.TabPage
    Friend WithEvents ButtonImprimir5 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra5 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra5 As System.Windows.Forms.Button
    Friend WithEvents TxtObra5 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraPeriodo As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTPHasta5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TPEPxFacturar As System.Windows.Forms.TabPage
    Friend WithEvents ButtonImprimir6 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra6 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra6 As System.Windows.Forms.Button
    Friend WithEvents TxtObra6 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraFacturar As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DTPHasta7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonImprimir7 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreObra7 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaObra7 As System.Windows.Forms.Button
    Friend WithEvents TXTobra7 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObraRetencion As System.Windows.Forms.Label
    Friend WithEvents ComboTipo7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents LblEstado As System.Windows.Forms.Label
End Class
