<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfContLMayorP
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ComboTipoInforme = New System.Windows.Forms.ComboBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtCResultado = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCuenta2A = New System.Windows.Forms.Button()
        Me.ButtonAyudaCuenta1A = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtCorrelativo2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCuenta2 = New System.Windows.Forms.Button()
        Me.TxtNombreCuenta2 = New System.Windows.Forms.TextBox()
        Me.TxtCuenta2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtCorrelativo1 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtNombreCuenta1 = New System.Windows.Forms.TextBox()
        Me.TxtCuenta1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboMesHasta = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboMesDesde = New System.Windows.Forms.ComboBox()
        Me.CheckBoxFolio = New System.Windows.Forms.CheckBox()
        Me.TxtAno = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonExportar = New System.Windows.Forms.Button()
        Me.ButtonVerDoc = New System.Windows.Forms.Button()
        Me.ButtonVoucher = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdMovtoDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Glosa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdLibroCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clasificador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.Grilla = New Constructor.Grilla()
        Me.TxtSumaDebe = New System.Windows.Forms.TextBox()
        Me.TxtSumaHaber = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1078, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 440
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(959, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 23)
        Me.Label12.TabIndex = 427
        Me.Label12.Text = "Libro Mayor"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(766, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 13)
        Me.Label11.TabIndex = 439
        Me.Label11.Text = "Tipo de Informe"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(986, 12)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(106, 20)
        Me.ButtonImprimir.TabIndex = 30
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ComboTipoInforme
        '
        Me.ComboTipoInforme.FormattingEnabled = True
        Me.ComboTipoInforme.Location = New System.Drawing.Point(769, 33)
        Me.ComboTipoInforme.Name = "ComboTipoInforme"
        Me.ComboTipoInforme.Size = New System.Drawing.Size(211, 21)
        Me.ComboTipoInforme.TabIndex = 26
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(12, 16)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 429
        Me.LblAccion.Text = "Accion"
        '
        'ButtonAyudaCResultado
        '
        Me.ButtonAyudaCResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(746, 35)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaCResultado.TabIndex = 22
        Me.ButtonAyudaCResultado.Text = "?"
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(631, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(123, 13)
        Me.Label21.TabIndex = 437
        Me.Label21.Text = "Centro de Resultado"
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(634, 35)
        Me.TxtCResultado.MaxLength = 10
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(106, 20)
        Me.TxtCResultado.TabIndex = 436
        '
        'ButtonAyudaCuenta2A
        '
        Me.ButtonAyudaCuenta2A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta2A.Location = New System.Drawing.Point(612, 35)
        Me.ButtonAyudaCuenta2A.Name = "ButtonAyudaCuenta2A"
        Me.ButtonAyudaCuenta2A.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta2A.TabIndex = 20
        Me.ButtonAyudaCuenta2A.Text = "?"
        Me.ButtonAyudaCuenta2A.UseVisualStyleBackColor = True
        '
        'ButtonAyudaCuenta1A
        '
        Me.ButtonAyudaCuenta1A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta1A.Location = New System.Drawing.Point(405, 36)
        Me.ButtonAyudaCuenta1A.Name = "ButtonAyudaCuenta1A"
        Me.ButtonAyudaCuenta1A.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta1A.TabIndex = 12
        Me.ButtonAyudaCuenta1A.Text = "?"
        Me.ButtonAyudaCuenta1A.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(427, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 435
        Me.Label9.Text = "Correlativo"
        '
        'TxtCorrelativo2
        '
        Me.TxtCorrelativo2.Location = New System.Drawing.Point(426, 35)
        Me.TxtCorrelativo2.MaxLength = 10
        Me.TxtCorrelativo2.Name = "TxtCorrelativo2"
        Me.TxtCorrelativo2.Size = New System.Drawing.Size(58, 20)
        Me.TxtCorrelativo2.TabIndex = 14
        '
        'ButtonAyudaCuenta2
        '
        Me.ButtonAyudaCuenta2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta2.Location = New System.Drawing.Point(589, 35)
        Me.ButtonAyudaCuenta2.Name = "ButtonAyudaCuenta2"
        Me.ButtonAyudaCuenta2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta2.TabIndex = 18
        Me.ButtonAyudaCuenta2.Text = "?"
        Me.ButtonAyudaCuenta2.UseVisualStyleBackColor = True
        '
        'TxtNombreCuenta2
        '
        Me.TxtNombreCuenta2.Location = New System.Drawing.Point(450, 61)
        Me.TxtNombreCuenta2.MaxLength = 20
        Me.TxtNombreCuenta2.Name = "TxtNombreCuenta2"
        Me.TxtNombreCuenta2.ReadOnly = True
        Me.TxtNombreCuenta2.Size = New System.Drawing.Size(183, 20)
        Me.TxtNombreCuenta2.TabIndex = 433
        '
        'TxtCuenta2
        '
        Me.TxtCuenta2.Location = New System.Drawing.Point(490, 35)
        Me.TxtCuenta2.MaxLength = 10
        Me.TxtCuenta2.Name = "TxtCuenta2"
        Me.TxtCuenta2.Size = New System.Drawing.Size(93, 20)
        Me.TxtCuenta2.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(492, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 434
        Me.Label10.Text = "Codigo"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(212, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 432
        Me.Label7.Text = "Correlativo"
        '
        'TxtCorrelativo1
        '
        Me.TxtCorrelativo1.Location = New System.Drawing.Point(215, 35)
        Me.TxtCorrelativo1.MaxLength = 10
        Me.TxtCorrelativo1.Name = "TxtCorrelativo1"
        Me.TxtCorrelativo1.Size = New System.Drawing.Size(48, 20)
        Me.TxtCorrelativo1.TabIndex = 6
        '
        'ButtonAyudaCuenta1
        '
        Me.ButtonAyudaCuenta1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta1.Location = New System.Drawing.Point(381, 36)
        Me.ButtonAyudaCuenta1.Name = "ButtonAyudaCuenta1"
        Me.ButtonAyudaCuenta1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta1.TabIndex = 10
        Me.ButtonAyudaCuenta1.Text = "?"
        Me.ButtonAyudaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtNombreCuenta1
        '
        Me.TxtNombreCuenta1.Location = New System.Drawing.Point(215, 61)
        Me.TxtNombreCuenta1.MaxLength = 20
        Me.TxtNombreCuenta1.Name = "TxtNombreCuenta1"
        Me.TxtNombreCuenta1.ReadOnly = True
        Me.TxtNombreCuenta1.Size = New System.Drawing.Size(229, 20)
        Me.TxtNombreCuenta1.TabIndex = 430
        '
        'TxtCuenta1
        '
        Me.TxtCuenta1.Location = New System.Drawing.Point(271, 35)
        Me.TxtCuenta1.MaxLength = 10
        Me.TxtCuenta1.Name = "TxtCuenta1"
        Me.TxtCuenta1.Size = New System.Drawing.Size(104, 20)
        Me.TxtCuenta1.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(285, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 431
        Me.Label8.Text = "Codigo"
        '
        'ComboMesHasta
        '
        Me.ComboMesHasta.FormattingEnabled = True
        Me.ComboMesHasta.Location = New System.Drawing.Point(150, 33)
        Me.ComboMesHasta.Name = "ComboMesHasta"
        Me.ComboMesHasta.Size = New System.Drawing.Size(53, 21)
        Me.ComboMesHasta.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 425
        Me.Label6.Text = "Año"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(80, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 424
        Me.Label5.Text = "Mes Desde"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(147, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 423
        Me.Label4.Text = "Mes Hasta"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(80, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 422
        Me.Label3.Text = "Periodo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(430, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 421
        Me.Label1.Text = "Hasta"
        '
        'ComboMesDesde
        '
        Me.ComboMesDesde.FormattingEnabled = True
        Me.ComboMesDesde.Location = New System.Drawing.Point(83, 33)
        Me.ComboMesDesde.Name = "ComboMesDesde"
        Me.ComboMesDesde.Size = New System.Drawing.Size(53, 21)
        Me.ComboMesDesde.TabIndex = 2
        '
        'CheckBoxFolio
        '
        Me.CheckBoxFolio.AutoSize = True
        Me.CheckBoxFolio.Location = New System.Drawing.Point(639, 64)
        Me.CheckBoxFolio.Name = "CheckBoxFolio"
        Me.CheckBoxFolio.Size = New System.Drawing.Size(95, 17)
        Me.CheckBoxFolio.TabIndex = 416
        Me.CheckBoxFolio.Text = "Hojas Foliadas"
        Me.CheckBoxFolio.UseVisualStyleBackColor = True
        Me.CheckBoxFolio.Visible = False
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(5, 33)
        Me.TxtAno.MaxLength = 50
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(72, 20)
        Me.TxtAno.TabIndex = 420
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(215, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(47, 13)
        Me.Label37.TabIndex = 419
        Me.Label37.Text = "Cuenta"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(258, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 418
        Me.Label2.Text = "Desde"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 566)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1164, 31)
        Me.PictureBox1.TabIndex = 428
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1164, 45)
        Me.PictureBox2.TabIndex = 426
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonExportar)
        Me.Panel1.Controls.Add(Me.ButtonVerDoc)
        Me.Panel1.Controls.Add(Me.ButtonVoucher)
        Me.Panel1.Controls.Add(Me.ButtonBuscar)
        Me.Panel1.Controls.Add(Me.TxtAno)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.CheckBoxFolio)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.ComboMesDesde)
        Me.Panel1.Controls.Add(Me.ButtonImprimir)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ComboTipoInforme)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.ButtonAyudaCResultado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtCResultado)
        Me.Panel1.Controls.Add(Me.ComboMesHasta)
        Me.Panel1.Controls.Add(Me.ButtonAyudaCuenta2A)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.ButtonAyudaCuenta1A)
        Me.Panel1.Controls.Add(Me.TxtCuenta1)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TxtNombreCuenta1)
        Me.Panel1.Controls.Add(Me.TxtCorrelativo2)
        Me.Panel1.Controls.Add(Me.ButtonAyudaCuenta1)
        Me.Panel1.Controls.Add(Me.ButtonAyudaCuenta2)
        Me.Panel1.Controls.Add(Me.TxtCorrelativo1)
        Me.Panel1.Controls.Add(Me.TxtNombreCuenta2)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtCuenta2)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Location = New System.Drawing.Point(12, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1140, 100)
        Me.Panel1.TabIndex = 441
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Location = New System.Drawing.Point(883, 60)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(97, 20)
        Me.ButtonExportar.TabIndex = 645
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'ButtonVerDoc
        '
        Me.ButtonVerDoc.Location = New System.Drawing.Point(986, 61)
        Me.ButtonVerDoc.Name = "ButtonVerDoc"
        Me.ButtonVerDoc.Size = New System.Drawing.Size(106, 20)
        Me.ButtonVerDoc.TabIndex = 36
        Me.ButtonVerDoc.Text = "Ver Documento"
        Me.ButtonVerDoc.UseVisualStyleBackColor = True
        '
        'ButtonVoucher
        '
        Me.ButtonVoucher.Location = New System.Drawing.Point(986, 36)
        Me.ButtonVoucher.Name = "ButtonVoucher"
        Me.ButtonVoucher.Size = New System.Drawing.Size(106, 20)
        Me.ButtonVoucher.TabIndex = 32
        Me.ButtonVoucher.Text = "Voucher Nuevo"
        Me.ButtonVoucher.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(769, 60)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(100, 20)
        Me.ButtonBuscar.TabIndex = 28
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdMovto, Me.IdMovtoDet, Me.Cuenta, Me.NombreCuenta, Me.Fecha, Me.Mes, Me.TipoMovto, Me.NroMovto, Me.Debe, Me.Haber, Me.Glosa, Me.Rut, Me.IdPer, Me.Nombre, Me.IdLibroCabeza, Me.TipoDoc, Me.NroDoc, Me.FechaDoc, Me.FechaVence, Me.CResultado, Me.Clasificador})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 197)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(1142, 367)
        Me.DGVBuscar.TabIndex = 442
        '
        'IdMovto
        '
        Me.IdMovto.DataPropertyName = "IdMovto"
        Me.IdMovto.HeaderText = "IdMovto"
        Me.IdMovto.Name = "IdMovto"
        Me.IdMovto.ReadOnly = True
        Me.IdMovto.Visible = False
        '
        'IdMovtoDet
        '
        Me.IdMovtoDet.DataPropertyName = "IdMovtoDet"
        Me.IdMovtoDet.HeaderText = "IdMovtoDet"
        Me.IdMovtoDet.Name = "IdMovtoDet"
        Me.IdMovtoDet.ReadOnly = True
        Me.IdMovtoDet.Visible = False
        '
        'Cuenta
        '
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.MinimumWidth = 60
        Me.Cuenta.Name = "Cuenta"
        Me.Cuenta.ReadOnly = True
        '
        'NombreCuenta
        '
        Me.NombreCuenta.DataPropertyName = "NombreCuenta"
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NombreCuenta.DefaultCellStyle = DataGridViewCellStyle5
        Me.NombreCuenta.FillWeight = 150.0!
        Me.NombreCuenta.HeaderText = "NombreCuenta"
        Me.NombreCuenta.MinimumWidth = 100
        Me.NombreCuenta.Name = "NombreCuenta"
        Me.NombreCuenta.ReadOnly = True
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.MinimumWidth = 75
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        '
        'Mes
        '
        Me.Mes.DataPropertyName = "Mes"
        Me.Mes.HeaderText = "Mes"
        Me.Mes.MinimumWidth = 40
        Me.Mes.Name = "Mes"
        Me.Mes.ReadOnly = True
        '
        'TipoMovto
        '
        Me.TipoMovto.DataPropertyName = "TipoMovto"
        Me.TipoMovto.HeaderText = "TipoMovto"
        Me.TipoMovto.MinimumWidth = 75
        Me.TipoMovto.Name = "TipoMovto"
        Me.TipoMovto.ReadOnly = True
        '
        'NroMovto
        '
        Me.NroMovto.DataPropertyName = "NroMovto"
        Me.NroMovto.HeaderText = "N°"
        Me.NroMovto.MinimumWidth = 85
        Me.NroMovto.Name = "NroMovto"
        Me.NroMovto.ReadOnly = True
        '
        'Debe
        '
        Me.Debe.DataPropertyName = "Debe"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.Debe.DefaultCellStyle = DataGridViewCellStyle6
        Me.Debe.HeaderText = "Debe"
        Me.Debe.MinimumWidth = 85
        Me.Debe.Name = "Debe"
        Me.Debe.ReadOnly = True
        '
        'Haber
        '
        Me.Haber.DataPropertyName = "Haber"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.Haber.DefaultCellStyle = DataGridViewCellStyle1
        Me.Haber.HeaderText = "Haber"
        Me.Haber.MinimumWidth = 85
        Me.Haber.Name = "Haber"
        Me.Haber.ReadOnly = True
        '
        'Glosa
        '
        Me.Glosa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Glosa.DataPropertyName = "Glosa"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Glosa.DefaultCellStyle = DataGridViewCellStyle2
        Me.Glosa.FillWeight = 300.0!
        Me.Glosa.HeaderText = "Glosa"
        Me.Glosa.MinimumWidth = 150
        Me.Glosa.Name = "Glosa"
        Me.Glosa.ReadOnly = True
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.FillWeight = 120.0!
        Me.Rut.HeaderText = "Rut"
        Me.Rut.MinimumWidth = 75
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Nombre.DefaultCellStyle = DataGridViewCellStyle3
        Me.Nombre.FillWeight = 200.0!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 100
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'IdLibroCabeza
        '
        Me.IdLibroCabeza.DataPropertyName = "IdLibroCabeza"
        Me.IdLibroCabeza.HeaderText = "IdLibroCabeza"
        Me.IdLibroCabeza.Name = "IdLibroCabeza"
        Me.IdLibroCabeza.ReadOnly = True
        Me.IdLibroCabeza.Visible = False
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "TipoDoc"
        Me.TipoDoc.MinimumWidth = 70
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        '
        'NroDoc
        '
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "N°"
        Me.NroDoc.MinimumWidth = 55
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        '
        'FechaDoc
        '
        Me.FechaDoc.DataPropertyName = "FechaDoc"
        Me.FechaDoc.HeaderText = "F.Doc"
        Me.FechaDoc.MinimumWidth = 75
        Me.FechaDoc.Name = "FechaDoc"
        Me.FechaDoc.ReadOnly = True
        '
        'FechaVence
        '
        Me.FechaVence.DataPropertyName = "FechaVence"
        Me.FechaVence.HeaderText = "F.Vence"
        Me.FechaVence.MinimumWidth = 65
        Me.FechaVence.Name = "FechaVence"
        Me.FechaVence.ReadOnly = True
        '
        'CResultado
        '
        Me.CResultado.DataPropertyName = "CResultado"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CResultado.DefaultCellStyle = DataGridViewCellStyle4
        Me.CResultado.FillWeight = 120.0!
        Me.CResultado.HeaderText = "CResultado"
        Me.CResultado.MinimumWidth = 100
        Me.CResultado.Name = "CResultado"
        Me.CResultado.ReadOnly = True
        '
        'Clasificador
        '
        Me.Clasificador.DataPropertyName = "Clasificador"
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Clasificador.DefaultCellStyle = DataGridViewCellStyle7
        Me.Clasificador.FillWeight = 120.0!
        Me.Clasificador.HeaderText = "Clasificador"
        Me.Clasificador.MinimumWidth = 100
        Me.Clasificador.Name = "Clasificador"
        Me.Clasificador.ReadOnly = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 15)
        Me.Label13.TabIndex = 443
        Me.Label13.Text = "Filtros"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 179)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(185, 15)
        Me.Label14.TabIndex = 444
        Me.Label14.Text = "Doble Clic para ver Voucher"
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'Exportador
        '
        '
        'Grilla
        '
        Appearance34.BackColor = System.Drawing.SystemColors.Window
        Appearance34.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla.DisplayLayout.Appearance = Appearance34
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance35.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance35.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance35
        Appearance36.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance36
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance37.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance37.BackColor2 = System.Drawing.SystemColors.Control
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance37.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance37
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Appearance38.BackColor = System.Drawing.SystemColors.Window
        Appearance38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance38
        Appearance39.BackColor = System.Drawing.SystemColors.Highlight
        Appearance39.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance39
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance40.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance40
        Appearance41.BorderColor = System.Drawing.Color.Silver
        Appearance41.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance41
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Appearance27.BackColor = System.Drawing.SystemColors.Control
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance27.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance27
        Appearance28.TextHAlignAsString = "Left"
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance28
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance29
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance30
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla.Location = New System.Drawing.Point(232, 200)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(345, 248)
        Me.Grilla.TabIndex = 647
        Me.Grilla.Text = "Grilla"
        Me.Grilla.Visible = False
        '
        'TxtSumaDebe
        '
        Me.TxtSumaDebe.Location = New System.Drawing.Point(768, 171)
        Me.TxtSumaDebe.MaxLength = 10
        Me.TxtSumaDebe.Name = "TxtSumaDebe"
        Me.TxtSumaDebe.ReadOnly = True
        Me.TxtSumaDebe.Size = New System.Drawing.Size(104, 20)
        Me.TxtSumaDebe.TabIndex = 648
        Me.TxtSumaDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSumaHaber
        '
        Me.TxtSumaHaber.Location = New System.Drawing.Point(969, 171)
        Me.TxtSumaHaber.MaxLength = 10
        Me.TxtSumaHaber.Name = "TxtSumaHaber"
        Me.TxtSumaHaber.ReadOnly = True
        Me.TxtSumaHaber.Size = New System.Drawing.Size(104, 20)
        Me.TxtSumaHaber.TabIndex = 649
        Me.TxtSumaHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(887, 174)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 650
        Me.Label15.Text = "Sumas HABER"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(700, 174)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 651
        Me.Label16.Text = "Suma DEBE"
        '
        'FormInfContLMayorP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1164, 597)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TxtSumaHaber)
        Me.Controls.Add(Me.TxtSumaDebe)
        Me.Controls.Add(Me.Grilla)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormInfContLMayorP"
        Me.Text = "Libro Mayor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ComboTipoInforme As System.Windows.Forms.ComboBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaCResultado As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCuenta2A As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaCuenta1A As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtCorrelativo2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCuenta2 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreCuenta2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCuenta2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCorrelativo1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCuenta1 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreCuenta1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCuenta1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboMesHasta As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboMesDesde As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxFolio As System.Windows.Forms.CheckBox
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonVoucher As System.Windows.Forms.Button
    Friend WithEvents ButtonVerDoc As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents IdMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMovtoDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clasificador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents Grilla As Grilla
    Friend WithEvents TxtSumaDebe As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumaHaber As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
