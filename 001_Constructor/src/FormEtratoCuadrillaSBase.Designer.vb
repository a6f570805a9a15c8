<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEtratoCuadrillaSBase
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
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtTotalPer = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.LblAvisoSaldo = New System.Windows.Forms.Label()
        Me.TxtSumaCantDetPer = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DGVTrateros = New System.Windows.Forms.DataGridView()
        Me.CCuadrilla = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.totaltratos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BASESXCUADRILLA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SALDOTRATO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.txtano = New System.Windows.Forms.TextBox()
        Me.txtmes = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblAvisoRec = New System.Windows.Forms.Label()
        Me.TxtNombreVar = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCodigoVar = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaVariables = New System.Windows.Forms.Button()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TxtIdRTratos = New System.Windows.Forms.TextBox()
        Me.DGVUbicac = New System.Windows.Forms.DataGridView()
        Me.Nficha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombres = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cuadrilla = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiasAsistido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Porcentaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.monto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RutFicha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Porc_Cuadrilla = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Totalapagar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblobra = New System.Windows.Forms.Label()
        Me.txtobra = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DTPFhasta = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPFdesde = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btn_calcular1 = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.ButtonExportar = New System.Windows.Forms.Button()
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Tabvistas = New System.Windows.Forms.TabControl()
        Me.TabVista = New System.Windows.Forms.TabPage()
        Me.TabCalculos = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ComboMes = New System.Windows.Forms.ComboBox()
        Me.btnbuscar2 = New System.Windows.Forms.Button()
        Me.txtano2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelObra2 = New System.Windows.Forms.Label()
        Me.txtobra2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dgvcaldetalle = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcalccabeza = New System.Windows.Forms.DataGridView()
        Me.txtcolfdesde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtcolfhasta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtcolcodvar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtcolnumcuadrilla = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtcoltotaltratos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtcoltotalbases = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtcolsaldotratos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtcolfechacreacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Grilla1 = New Constructor.Grilla()
        CType(Me.DGVTrateros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVUbicac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Tabvistas.SuspendLayout()
        Me.TabVista.SuspendLayout()
        Me.TabCalculos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvcaldetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvcalccabeza, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(826, 474)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 461
        Me.Label23.Text = "Valor"
        Me.Label23.Visible = False
        '
        'TxtTotalPer
        '
        Me.TxtTotalPer.Location = New System.Drawing.Point(863, 470)
        Me.TxtTotalPer.MaxLength = 10
        Me.TxtTotalPer.Name = "TxtTotalPer"
        Me.TxtTotalPer.ReadOnly = True
        Me.TxtTotalPer.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalPer.TabIndex = 459
        Me.TxtTotalPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalPer.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(806, 14)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 458
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'LblAvisoSaldo
        '
        Me.LblAvisoSaldo.AutoSize = True
        Me.LblAvisoSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoSaldo.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoSaldo.Location = New System.Drawing.Point(12, 620)
        Me.LblAvisoSaldo.Name = "LblAvisoSaldo"
        Me.LblAvisoSaldo.Size = New System.Drawing.Size(0, 13)
        Me.LblAvisoSaldo.TabIndex = 443
        '
        'TxtSumaCantDetPer
        '
        Me.TxtSumaCantDetPer.Location = New System.Drawing.Point(735, 470)
        Me.TxtSumaCantDetPer.MaxLength = 10
        Me.TxtSumaCantDetPer.Name = "TxtSumaCantDetPer"
        Me.TxtSumaCantDetPer.ReadOnly = True
        Me.TxtSumaCantDetPer.Size = New System.Drawing.Size(85, 20)
        Me.TxtSumaCantDetPer.TabIndex = 440
        Me.TxtSumaCantDetPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSumaCantDetPer.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(680, 474)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 439
        Me.Label17.Text = "Cantidad"
        Me.Label17.Visible = False
        '
        'DGVTrateros
        '
        Me.DGVTrateros.AllowUserToAddRows = False
        Me.DGVTrateros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVTrateros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTrateros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CCuadrilla, Me.totaltratos, Me.BASESXCUADRILLA, Me.SALDOTRATO})
        Me.DGVTrateros.Location = New System.Drawing.Point(6, 120)
        Me.DGVTrateros.Name = "DGVTrateros"
        Me.DGVTrateros.ReadOnly = True
        Me.DGVTrateros.Size = New System.Drawing.Size(747, 177)
        Me.DGVTrateros.TabIndex = 434
        '
        'CCuadrilla
        '
        Me.CCuadrilla.DataPropertyName = "NUMEROCUATRILLA"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N0"
        Me.CCuadrilla.DefaultCellStyle = DataGridViewCellStyle25
        Me.CCuadrilla.HeaderText = "Cuadrilla"
        Me.CCuadrilla.Name = "CCuadrilla"
        Me.CCuadrilla.ReadOnly = True
        '
        'totaltratos
        '
        Me.totaltratos.DataPropertyName = "TOTALTRATOXCUADRILLA"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N0"
        Me.totaltratos.DefaultCellStyle = DataGridViewCellStyle26
        Me.totaltratos.HeaderText = "Total Tratos"
        Me.totaltratos.Name = "totaltratos"
        Me.totaltratos.ReadOnly = True
        '
        'BASESXCUADRILLA
        '
        Me.BASESXCUADRILLA.DataPropertyName = "BASESXCUADRILLA"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N0"
        Me.BASESXCUADRILLA.DefaultCellStyle = DataGridViewCellStyle27
        Me.BASESXCUADRILLA.HeaderText = "Total Base Cuadrilla"
        Me.BASESXCUADRILLA.Name = "BASESXCUADRILLA"
        Me.BASESXCUADRILLA.ReadOnly = True
        Me.BASESXCUADRILLA.Width = 200
        '
        'SALDOTRATO
        '
        Me.SALDOTRATO.DataPropertyName = "SALDOTRATO"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N0"
        Me.SALDOTRATO.DefaultCellStyle = DataGridViewCellStyle28
        Me.SALDOTRATO.HeaderText = "Saldo Tratos"
        Me.SALDOTRATO.Name = "SALDOTRATO"
        Me.SALDOTRATO.ReadOnly = True
        Me.SALDOTRATO.Width = 200
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(198, 13)
        Me.Label6.TabIndex = 433
        Me.Label6.Text = "Calculo Tratos por Sueldos Bases"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.txtano)
        Me.PanelCabeza.Controls.Add(Me.txtmes)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.LblAvisoRec)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreVar)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.TxtCodigoVar)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaVariables)
        Me.PanelCabeza.Location = New System.Drawing.Point(244, 6)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(509, 92)
        Me.PanelCabeza.TabIndex = 431
        '
        'txtano
        '
        Me.txtano.Location = New System.Drawing.Point(89, 41)
        Me.txtano.MaxLength = 10
        Me.txtano.Name = "txtano"
        Me.txtano.ReadOnly = True
        Me.txtano.Size = New System.Drawing.Size(69, 20)
        Me.txtano.TabIndex = 303
        '
        'txtmes
        '
        Me.txtmes.Location = New System.Drawing.Point(89, 18)
        Me.txtmes.MaxLength = 10
        Me.txtmes.Name = "txtmes"
        Me.txtmes.ReadOnly = True
        Me.txtmes.Size = New System.Drawing.Size(49, 20)
        Me.txtmes.TabIndex = 302
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 13)
        Me.Label8.TabIndex = 301
        Me.Label8.Text = "Año"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 300
        Me.Label7.Text = "Mes"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(2, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(135, 13)
        Me.Label9.TabIndex = 299
        Me.Label9.Text = "Periodo Remuneracion"
        '
        'LblAvisoRec
        '
        Me.LblAvisoRec.AutoSize = True
        Me.LblAvisoRec.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoRec.Location = New System.Drawing.Point(75, 176)
        Me.LblAvisoRec.Name = "LblAvisoRec"
        Me.LblAvisoRec.Size = New System.Drawing.Size(0, 13)
        Me.LblAvisoRec.TabIndex = 295
        '
        'TxtNombreVar
        '
        Me.TxtNombreVar.Location = New System.Drawing.Point(188, 64)
        Me.TxtNombreVar.MaxLength = 10
        Me.TxtNombreVar.Name = "TxtNombreVar"
        Me.TxtNombreVar.ReadOnly = True
        Me.TxtNombreVar.Size = New System.Drawing.Size(231, 20)
        Me.TxtNombreVar.TabIndex = 263
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 262
        Me.Label3.Text = "Sueldo Base"
        '
        'TxtCodigoVar
        '
        Me.TxtCodigoVar.Location = New System.Drawing.Point(89, 63)
        Me.TxtCodigoVar.MaxLength = 10
        Me.TxtCodigoVar.Name = "TxtCodigoVar"
        Me.TxtCodigoVar.ReadOnly = True
        Me.TxtCodigoVar.Size = New System.Drawing.Size(69, 20)
        Me.TxtCodigoVar.TabIndex = 261
        '
        'ButtonAyudaVariables
        '
        Me.ButtonAyudaVariables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaVariables.Location = New System.Drawing.Point(164, 64)
        Me.ButtonAyudaVariables.Name = "ButtonAyudaVariables"
        Me.ButtonAyudaVariables.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaVariables.TabIndex = 8
        Me.ButtonAyudaVariables.Text = "?"
        Me.ButtonAyudaVariables.UseVisualStyleBackColor = True
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 14)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 430
        Me.LblAccion.Text = "Accion"
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(5, 56)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 410
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-3, 610)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1080, 23)
        Me.PictureBox4.TabIndex = 429
        Me.PictureBox4.TabStop = False
        '
        'TxtIdRTratos
        '
        Me.TxtIdRTratos.Location = New System.Drawing.Point(522, 18)
        Me.TxtIdRTratos.Name = "TxtIdRTratos"
        Me.TxtIdRTratos.ReadOnly = True
        Me.TxtIdRTratos.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdRTratos.TabIndex = 451
        Me.TxtIdRTratos.Visible = False
        '
        'DGVUbicac
        '
        Me.DGVUbicac.AllowUserToAddRows = False
        Me.DGVUbicac.AllowUserToDeleteRows = False
        Me.DGVUbicac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVUbicac.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVUbicac.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nficha, Me.Nombres, Me.valor, Me.Cuadrilla, Me.DiasAsistido, Me.Porcentaje, Me.monto, Me.RutFicha, Me.Porc_Cuadrilla, Me.Totalapagar})
        Me.DGVUbicac.Location = New System.Drawing.Point(7, 318)
        Me.DGVUbicac.Name = "DGVUbicac"
        Me.DGVUbicac.ReadOnly = True
        Me.DGVUbicac.RowHeadersWidth = 10
        Me.DGVUbicac.Size = New System.Drawing.Size(941, 146)
        Me.DGVUbicac.TabIndex = 425
        '
        'Nficha
        '
        Me.Nficha.DataPropertyName = "Nficha"
        Me.Nficha.HeaderText = "Ficha"
        Me.Nficha.Name = "Nficha"
        Me.Nficha.ReadOnly = True
        '
        'Nombres
        '
        Me.Nombres.DataPropertyName = "Nombres"
        Me.Nombres.HeaderText = "Nombres"
        Me.Nombres.Name = "Nombres"
        Me.Nombres.ReadOnly = True
        Me.Nombres.Width = 220
        '
        'valor
        '
        Me.valor.DataPropertyName = "valor"
        DataGridViewCellStyle29.Format = "N0"
        DataGridViewCellStyle29.NullValue = Nothing
        Me.valor.DefaultCellStyle = DataGridViewCellStyle29
        Me.valor.HeaderText = "Sueldo Base"
        Me.valor.Name = "valor"
        Me.valor.ReadOnly = True
        Me.valor.Width = 85
        '
        'Cuadrilla
        '
        Me.Cuadrilla.DataPropertyName = "NUMEROCUATRILLA"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N0"
        Me.Cuadrilla.DefaultCellStyle = DataGridViewCellStyle30
        Me.Cuadrilla.HeaderText = "Cuadrilla"
        Me.Cuadrilla.Name = "Cuadrilla"
        Me.Cuadrilla.ReadOnly = True
        Me.Cuadrilla.Width = 55
        '
        'DiasAsistido
        '
        Me.DiasAsistido.DataPropertyName = "DiasAsistido"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N0"
        Me.DiasAsistido.DefaultCellStyle = DataGridViewCellStyle31
        Me.DiasAsistido.HeaderText = "Dias Asistencia"
        Me.DiasAsistido.Name = "DiasAsistido"
        Me.DiasAsistido.ReadOnly = True
        Me.DiasAsistido.Width = 65
        '
        'Porcentaje
        '
        Me.Porcentaje.DataPropertyName = "Porcentaje"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N0"
        Me.Porcentaje.DefaultCellStyle = DataGridViewCellStyle32
        Me.Porcentaje.HeaderText = "% S.Base a Cuadrilla"
        Me.Porcentaje.Name = "Porcentaje"
        Me.Porcentaje.ReadOnly = True
        Me.Porcentaje.Width = 65
        '
        'monto
        '
        Me.monto.DataPropertyName = "monto"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N0"
        Me.monto.DefaultCellStyle = DataGridViewCellStyle33
        Me.monto.HeaderText = "Monto Final"
        Me.monto.Name = "monto"
        Me.monto.ReadOnly = True
        Me.monto.Width = 85
        '
        'RutFicha
        '
        Me.RutFicha.DataPropertyName = "Rut"
        Me.RutFicha.HeaderText = "Rut"
        Me.RutFicha.Name = "RutFicha"
        Me.RutFicha.ReadOnly = True
        Me.RutFicha.Visible = False
        '
        'Porc_Cuadrilla
        '
        Me.Porc_Cuadrilla.DataPropertyName = "Porc_Cuadrilla"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "n2"
        Me.Porc_Cuadrilla.DefaultCellStyle = DataGridViewCellStyle34
        Me.Porc_Cuadrilla.HeaderText = "% Part. en Cuadrilla"
        Me.Porc_Cuadrilla.Name = "Porc_Cuadrilla"
        Me.Porc_Cuadrilla.ReadOnly = True
        '
        'Totalapagar
        '
        Me.Totalapagar.DataPropertyName = "Totalapagar"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N0"
        Me.Totalapagar.DefaultCellStyle = DataGridViewCellStyle35
        Me.Totalapagar.HeaderText = "Total a Pagar"
        Me.Totalapagar.Name = "Totalapagar"
        Me.Totalapagar.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(565, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(212, 23)
        Me.Label1.TabIndex = 426
        Me.Label1.Text = "Control sueldo variable"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-3, 51)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1081, 29)
        Me.PictureBox3.TabIndex = 428
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-3, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1081, 76)
        Me.PictureBox2.TabIndex = 427
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblobra)
        Me.Panel1.Controls.Add(Me.txtobra)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.DTPFhasta)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.DTPFdesde)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(231, 92)
        Me.Panel1.TabIndex = 462
        '
        'lblobra
        '
        Me.lblobra.AutoSize = True
        Me.lblobra.Location = New System.Drawing.Point(13, 23)
        Me.lblobra.Name = "lblobra"
        Me.lblobra.Size = New System.Drawing.Size(33, 13)
        Me.lblobra.TabIndex = 305
        Me.lblobra.Text = "Obra "
        '
        'txtobra
        '
        Me.txtobra.Location = New System.Drawing.Point(96, 18)
        Me.txtobra.MaxLength = 10
        Me.txtobra.Name = "txtobra"
        Me.txtobra.ReadOnly = True
        Me.txtobra.Size = New System.Drawing.Size(122, 20)
        Me.txtobra.TabIndex = 304
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(2, -1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 298
        Me.Label5.Text = "Periodo Tratos"
        '
        'DTPFhasta
        '
        Me.DTPFhasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFhasta.Location = New System.Drawing.Point(96, 64)
        Me.DTPFhasta.Name = "DTPFhasta"
        Me.DTPFhasta.Size = New System.Drawing.Size(91, 20)
        Me.DTPFhasta.TabIndex = 296
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 297
        Me.Label4.Text = "Fecha Hasta:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(75, 176)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 295
        '
        'DTPFdesde
        '
        Me.DTPFdesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFdesde.Location = New System.Drawing.Point(96, 41)
        Me.DTPFdesde.Name = "DTPFdesde"
        Me.DTPFdesde.Size = New System.Drawing.Size(91, 20)
        Me.DTPFdesde.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Fecha Desde:"
        '
        'btn_calcular1
        '
        Me.btn_calcular1.Location = New System.Drawing.Point(779, 15)
        Me.btn_calcular1.Name = "btn_calcular1"
        Me.btn_calcular1.Size = New System.Drawing.Size(144, 41)
        Me.btn_calcular1.TabIndex = 463
        Me.btn_calcular1.Text = "Calcular"
        Me.btn_calcular1.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(779, 64)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(144, 41)
        Me.ButtonGrabar.TabIndex = 464
        Me.ButtonGrabar.Text = "Grabar a Tratos"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 303)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(187, 13)
        Me.Label11.TabIndex = 465
        Me.Label11.Text = "Detalle de Calculo Por Cuadrilla"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(779, 111)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(144, 32)
        Me.Button1.TabIndex = 466
        Me.Button1.Text = "Imprimir"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Location = New System.Drawing.Point(779, 149)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(144, 43)
        Me.ButtonExportar.TabIndex = 618
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        Me.ButtonExportar.Visible = False
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(779, 198)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 43)
        Me.Button2.TabIndex = 620
        Me.Button2.Text = "Ver Tratos Por ficha"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Tabvistas
        '
        Me.Tabvistas.Controls.Add(Me.TabVista)
        Me.Tabvistas.Controls.Add(Me.TabCalculos)
        Me.Tabvistas.Location = New System.Drawing.Point(4, 84)
        Me.Tabvistas.Name = "Tabvistas"
        Me.Tabvistas.SelectedIndex = 0
        Me.Tabvistas.Size = New System.Drawing.Size(962, 525)
        Me.Tabvistas.TabIndex = 621
        '
        'TabVista
        '
        Me.TabVista.BackColor = System.Drawing.SystemColors.Control
        Me.TabVista.Controls.Add(Me.Panel1)
        Me.TabVista.Controls.Add(Me.TxtTotalPer)
        Me.TabVista.Controls.Add(Me.Label23)
        Me.TabVista.Controls.Add(Me.Label11)
        Me.TabVista.Controls.Add(Me.Button2)
        Me.TabVista.Controls.Add(Me.PanelCabeza)
        Me.TabVista.Controls.Add(Me.ButtonExportar)
        Me.TabVista.Controls.Add(Me.TxtSumaCantDetPer)
        Me.TabVista.Controls.Add(Me.btn_calcular1)
        Me.TabVista.Controls.Add(Me.Label17)
        Me.TabVista.Controls.Add(Me.Button1)
        Me.TabVista.Controls.Add(Me.ButtonGrabar)
        Me.TabVista.Controls.Add(Me.Label6)
        Me.TabVista.Controls.Add(Me.DGVTrateros)
        Me.TabVista.Controls.Add(Me.DGVUbicac)
        Me.TabVista.Location = New System.Drawing.Point(4, 22)
        Me.TabVista.Name = "TabVista"
        Me.TabVista.Padding = New System.Windows.Forms.Padding(3)
        Me.TabVista.Size = New System.Drawing.Size(954, 499)
        Me.TabVista.TabIndex = 0
        Me.TabVista.Text = "Vista Previa Calculos"
        '
        'TabCalculos
        '
        Me.TabCalculos.BackColor = System.Drawing.SystemColors.Control
        Me.TabCalculos.Controls.Add(Me.Label16)
        Me.TabCalculos.Controls.Add(Me.Label14)
        Me.TabCalculos.Controls.Add(Me.Panel2)
        Me.TabCalculos.Controls.Add(Me.dgvcaldetalle)
        Me.TabCalculos.Controls.Add(Me.dgvcalccabeza)
        Me.TabCalculos.Controls.Add(Me.Label13)
        Me.TabCalculos.Location = New System.Drawing.Point(4, 22)
        Me.TabCalculos.Name = "TabCalculos"
        Me.TabCalculos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCalculos.Size = New System.Drawing.Size(954, 499)
        Me.TabCalculos.TabIndex = 1
        Me.TabCalculos.Text = "Calculos Registrados"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 226)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(187, 13)
        Me.Label16.TabIndex = 466
        Me.Label16.Text = "Detalle de Calculo Por Cuadrilla"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(198, 13)
        Me.Label14.TabIndex = 464
        Me.Label14.Text = "Calculo Tratos por Sueldos Bases"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ComboMes)
        Me.Panel2.Controls.Add(Me.btnbuscar2)
        Me.Panel2.Controls.Add(Me.txtano2)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.LabelObra2)
        Me.Panel2.Controls.Add(Me.txtobra2)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Location = New System.Drawing.Point(6, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(582, 41)
        Me.Panel2.TabIndex = 463
        '
        'ComboMes
        '
        Me.ComboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(353, 9)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(75, 21)
        Me.ComboMes.TabIndex = 465
        '
        'btnbuscar2
        '
        Me.btnbuscar2.Location = New System.Drawing.Point(458, 5)
        Me.btnbuscar2.Name = "btnbuscar2"
        Me.btnbuscar2.Size = New System.Drawing.Size(113, 28)
        Me.btnbuscar2.TabIndex = 464
        Me.btnbuscar2.Text = "Buscar"
        Me.btnbuscar2.UseVisualStyleBackColor = True
        '
        'txtano2
        '
        Me.txtano2.Location = New System.Drawing.Point(251, 9)
        Me.txtano2.MaxLength = 10
        Me.txtano2.Name = "txtano2"
        Me.txtano2.ReadOnly = True
        Me.txtano2.Size = New System.Drawing.Size(53, 20)
        Me.txtano2.TabIndex = 308
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(320, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 13)
        Me.Label19.TabIndex = 307
        Me.Label19.Text = "Mes"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(219, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(26, 13)
        Me.Label18.TabIndex = 306
        Me.Label18.Text = "Año"
        '
        'LabelObra2
        '
        Me.LabelObra2.AutoSize = True
        Me.LabelObra2.Location = New System.Drawing.Point(9, 14)
        Me.LabelObra2.Name = "LabelObra2"
        Me.LabelObra2.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra2.TabIndex = 305
        Me.LabelObra2.Text = "Obra"
        '
        'txtobra2
        '
        Me.txtobra2.Location = New System.Drawing.Point(77, 10)
        Me.txtobra2.MaxLength = 10
        Me.txtobra2.Name = "txtobra2"
        Me.txtobra2.ReadOnly = True
        Me.txtobra2.Size = New System.Drawing.Size(122, 20)
        Me.txtobra2.TabIndex = 304
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(75, 176)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 13)
        Me.Label15.TabIndex = 295
        '
        'dgvcaldetalle
        '
        Me.dgvcaldetalle.AllowUserToAddRows = False
        Me.dgvcaldetalle.AllowUserToDeleteRows = False
        Me.dgvcaldetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvcaldetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.dgvcaldetalle.Location = New System.Drawing.Point(6, 242)
        Me.dgvcaldetalle.Name = "dgvcaldetalle"
        Me.dgvcaldetalle.ReadOnly = True
        Me.dgvcaldetalle.RowHeadersWidth = 10
        Me.dgvcaldetalle.Size = New System.Drawing.Size(941, 251)
        Me.dgvcaldetalle.TabIndex = 436
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Nficha"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Ficha"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Rut"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Rut"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Nombres"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 220
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "montobase"
        DataGridViewCellStyle36.Format = "N0"
        DataGridViewCellStyle36.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn7.HeaderText = "Sueldo Base"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 85
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "cuadrilla"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Format = "N0"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn8.HeaderText = "Cuadrilla"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 55
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "diasasistencia"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Format = "N0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn9.HeaderText = "Dias Asistencia"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 70
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "porcentaje"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "N0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridViewTextBoxColumn10.HeaderText = "% S.Base a Cuadrilla"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 110
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "montofinal"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle40.Format = "N0"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn11.HeaderText = "Monto Final"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 85
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "porcentaje2"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.Format = "n2"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn13.HeaderText = "% Part. en Cuadrilla"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 110
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "totalapagar"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "N0"
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle42
        Me.DataGridViewTextBoxColumn14.HeaderText = "Total a Pagar"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 90
        '
        'dgvcalccabeza
        '
        Me.dgvcalccabeza.AllowUserToAddRows = False
        Me.dgvcalccabeza.AllowUserToDeleteRows = False
        Me.dgvcalccabeza.AllowUserToOrderColumns = True
        Me.dgvcalccabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvcalccabeza.ColumnHeadersHeight = 20
        Me.dgvcalccabeza.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.txtcolfdesde, Me.txtcolfhasta, Me.txtcolcodvar, Me.txtcolnumcuadrilla, Me.txtcoltotaltratos, Me.txtcoltotalbases, Me.txtcolsaldotratos, Me.txtcolfechacreacion})
        Me.dgvcalccabeza.Location = New System.Drawing.Point(6, 83)
        Me.dgvcalccabeza.Name = "dgvcalccabeza"
        Me.dgvcalccabeza.ReadOnly = True
        Me.dgvcalccabeza.Size = New System.Drawing.Size(941, 140)
        Me.dgvcalccabeza.TabIndex = 435
        '
        'txtcolfdesde
        '
        Me.txtcolfdesde.DataPropertyName = "fdesde"
        Me.txtcolfdesde.HeaderText = "Desde"
        Me.txtcolfdesde.Name = "txtcolfdesde"
        Me.txtcolfdesde.ReadOnly = True
        Me.txtcolfdesde.Width = 90
        '
        'txtcolfhasta
        '
        Me.txtcolfhasta.DataPropertyName = "fhasta"
        Me.txtcolfhasta.HeaderText = "Hasta"
        Me.txtcolfhasta.Name = "txtcolfhasta"
        Me.txtcolfhasta.ReadOnly = True
        Me.txtcolfhasta.Width = 90
        '
        'txtcolcodvar
        '
        Me.txtcolcodvar.DataPropertyName = "codvar"
        Me.txtcolcodvar.HeaderText = "Variable"
        Me.txtcolcodvar.Name = "txtcolcodvar"
        Me.txtcolcodvar.ReadOnly = True
        Me.txtcolcodvar.Width = 80
        '
        'txtcolnumcuadrilla
        '
        Me.txtcolnumcuadrilla.DataPropertyName = "cuadrilla"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "N0"
        Me.txtcolnumcuadrilla.DefaultCellStyle = DataGridViewCellStyle43
        Me.txtcolnumcuadrilla.HeaderText = "Cuadrilla"
        Me.txtcolnumcuadrilla.Name = "txtcolnumcuadrilla"
        Me.txtcolnumcuadrilla.ReadOnly = True
        Me.txtcolnumcuadrilla.Width = 80
        '
        'txtcoltotaltratos
        '
        Me.txtcoltotaltratos.DataPropertyName = "totaltratos"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle44.Format = "N0"
        Me.txtcoltotaltratos.DefaultCellStyle = DataGridViewCellStyle44
        Me.txtcoltotaltratos.HeaderText = "Total Tratos"
        Me.txtcoltotaltratos.Name = "txtcoltotaltratos"
        Me.txtcoltotaltratos.ReadOnly = True
        '
        'txtcoltotalbases
        '
        Me.txtcoltotalbases.DataPropertyName = "totalbases"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle45.Format = "N0"
        Me.txtcoltotalbases.DefaultCellStyle = DataGridViewCellStyle45
        Me.txtcoltotalbases.HeaderText = "Total Base Cuadrilla"
        Me.txtcoltotalbases.Name = "txtcoltotalbases"
        Me.txtcoltotalbases.ReadOnly = True
        Me.txtcoltotalbases.Width = 120
        '
        'txtcolsaldotratos
        '
        Me.txtcolsaldotratos.DataPropertyName = "saldotratos"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.Format = "N0"
        Me.txtcolsaldotratos.DefaultCellStyle = DataGridViewCellStyle46
        Me.txtcolsaldotratos.HeaderText = "Saldo Tratos"
        Me.txtcolsaldotratos.Name = "txtcolsaldotratos"
        Me.txtcolsaldotratos.ReadOnly = True
        Me.txtcolsaldotratos.Width = 120
        '
        'txtcolfechacreacion
        '
        Me.txtcolfechacreacion.DataPropertyName = "fechacreacion"
        Me.txtcolfechacreacion.HeaderText = "Fecha Creacion"
        Me.txtcolfechacreacion.Name = "txtcolfechacreacion"
        Me.txtcolfechacreacion.ReadOnly = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(156, 13)
        Me.Label13.TabIndex = 298
        Me.Label13.Text = "Periodo Tratos Calculados"
        '
        'Grilla1
        '
        Me.Grilla1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance1.BorderColor = System.Drawing.Color.White
        Appearance1.BorderColor2 = System.Drawing.Color.White
        Me.Grilla1.DisplayLayout.Appearance = Appearance1
        Me.Grilla1.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Me.Grilla1.Location = New System.Drawing.Point(102, 248)
        Me.Grilla1.Name = "Grilla1"
        Me.Grilla1.Size = New System.Drawing.Size(606, 114)
        Me.Grilla1.TabIndex = 619
        Me.Grilla1.Text = "Grilla1"
        '
        'FormEtratoCuadrillaSBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(969, 631)
        Me.Controls.Add(Me.Tabvistas)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAvisoSaldo)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.TxtIdRTratos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Grilla1)
        Me.Name = "FormEtratoCuadrillaSBase"
        Me.Text = "Control sueldo variable"
        CType(Me.DGVTrateros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVUbicac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tabvistas.ResumeLayout(False)
        Me.TabVista.ResumeLayout(False)
        Me.TabVista.PerformLayout()
        Me.TabCalculos.ResumeLayout(False)
        Me.TabCalculos.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgvcaldetalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvcalccabeza, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalPer As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents LblAvisoSaldo As System.Windows.Forms.Label
    Friend WithEvents TxtSumaCantDetPer As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DGVTrateros As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents LblAvisoRec As System.Windows.Forms.Label
    Friend WithEvents TxtNombreVar As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoVar As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaVariables As System.Windows.Forms.Button
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdRTratos As System.Windows.Forms.TextBox
    Friend WithEvents DGVUbicac As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPFdesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtano As System.Windows.Forms.TextBox
    Friend WithEvents txtmes As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTPFhasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_calcular1 As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents lblobra As System.Windows.Forms.Label
    Friend WithEvents txtobra As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CCuadrilla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents totaltratos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BASESXCUADRILLA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SALDOTRATO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nficha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombres As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cuadrilla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiasAsistido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Porcentaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents monto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RutFicha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Porc_Cuadrilla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Totalapagar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Grilla1 As Constructor.Grilla
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Tabvistas As System.Windows.Forms.TabControl
    Friend WithEvents TabVista As System.Windows.Forms.TabPage
    Friend WithEvents TabCalculos As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnbuscar2 As System.Windows.Forms.Button
    Friend WithEvents txtano2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LabelObra2 As System.Windows.Forms.Label
    Friend WithEvents txtobra2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dgvcaldetalle As System.Windows.Forms.DataGridView
    Friend WithEvents dgvcalccabeza As System.Windows.Forms.DataGridView
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtcolfdesde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtcolfhasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtcolcodvar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtcolnumcuadrilla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtcoltotaltratos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtcoltotalbases As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtcolsaldotratos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtcolfechacreacion As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
