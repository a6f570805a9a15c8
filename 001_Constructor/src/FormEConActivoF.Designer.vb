<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEConActivoF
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEConActivoF))
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonNuevo1 = New System.Windows.Forms.Button
        Me.DGVBuscar1 = New System.Windows.Forms.DataGridView
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Contabilizar = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.lstMeses = New System.Windows.Forms.ListBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lstAnios = New System.Windows.Forms.ListBox
        Me.lstCuentas = New System.Windows.Forms.ListBox
        Me.ComboTipoDoc1 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtDescripcion1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtNroDoc1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ButtonBuscar1 = New System.Windows.Forms.Button
        Me.txtproveedor = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button12 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnpanelgrabar = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.cbopanelcta = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cbopanelmes = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cbopanelanio = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.IdAct = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumActivo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ano = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tipodoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorInicial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Altas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FactorCM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CorrecMone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorActual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtroValor1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtroValor2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NuevoValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VidaUtilAsignada = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VidaUtilConsumida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DepreciacionApertura = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmDeprecAcumulada = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DepreciacionDelEjercicio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotDepreciacionAcum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorNetoContable = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(985, 4)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 178
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonNuevo1
        '
        Me.ButtonNuevo1.Location = New System.Drawing.Point(15, 95)
        Me.ButtonNuevo1.Name = "ButtonNuevo1"
        Me.ButtonNuevo1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo1.TabIndex = 176
        Me.ButtonNuevo1.Text = "Nuevo"
        Me.ButtonNuevo1.UseVisualStyleBackColor = True
        '
        'DGVBuscar1
        '
        Me.DGVBuscar1.AllowUserToAddRows = False
        Me.DGVBuscar1.AllowUserToDeleteRows = False
        Me.DGVBuscar1.AllowUserToOrderColumns = True
        Me.DGVBuscar1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar1.BackgroundColor = System.Drawing.Color.White
        Me.DGVBuscar1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAct, Me.NumActivo, Me.Ano, Me.Mes, Me.Cuenta, Me.Tipodoc, Me.NroDoc, Me.FechaDoc, Me.rut, Me.Nombre, Me.Cantidad, Me.Descripcion, Me.ValorInicial, Me.Altas, Me.FactorCM, Me.CorrecMone, Me.ValorActual, Me.OtroValor1, Me.OtroValor2, Me.NuevoValor, Me.VidaUtilAsignada, Me.VidaUtilConsumida, Me.DepreciacionApertura, Me.CmDeprecAcumulada, Me.DepreciacionDelEjercicio, Me.TotDepreciacionAcum, Me.ValorNetoContable})
        Me.DGVBuscar1.Location = New System.Drawing.Point(5, 237)
        Me.DGVBuscar1.Name = "DGVBuscar1"
        Me.DGVBuscar1.ReadOnly = True
        Me.DGVBuscar1.RowHeadersWidth = 11
        Me.DGVBuscar1.RowTemplate.Height = 15
        Me.DGVBuscar1.Size = New System.Drawing.Size(1259, 307)
        Me.DGVBuscar1.TabIndex = 173
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(437, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(83, 20)
        Me.TextBox1.TabIndex = 575
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Location = New System.Drawing.Point(448, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 576
        Me.Label1.Text = "Valor Inicial"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(700, 39)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 23)
        Me.Button1.TabIndex = 627
        Me.Button1.Text = "Importar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.PowderBlue
        Me.Label3.Location = New System.Drawing.Point(544, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 629
        Me.Label3.Text = "Altas"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(525, 22)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(83, 20)
        Me.TextBox2.TabIndex = 628
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.PowderBlue
        Me.Label4.Location = New System.Drawing.Point(619, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 631
        Me.Label4.Text = "Valor Actual"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(613, 22)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(83, 20)
        Me.TextBox3.TabIndex = 630
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.PowderBlue
        Me.Label5.Location = New System.Drawing.Point(712, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 633
        Me.Label5.Text = "Nuevo Valor"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(702, 22)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(83, 20)
        Me.TextBox4.TabIndex = 632
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.PowderBlue
        Me.Label7.Location = New System.Drawing.Point(983, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 13)
        Me.Label7.TabIndex = 645
        Me.Label7.Text = "Depre. Ejerc."
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(974, 22)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(83, 20)
        Me.TextBox6.TabIndex = 644
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.PowderBlue
        Me.Label12.Location = New System.Drawing.Point(877, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 13)
        Me.Label12.TabIndex = 643
        Me.Label12.Text = "Cm. Depre. Acum."
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(881, 22)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(83, 20)
        Me.TextBox7.TabIndex = 642
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.PowderBlue
        Me.Label13.Location = New System.Drawing.Point(799, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 641
        Me.Label13.Text = "Depre. Apert."
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(790, 22)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(83, 20)
        Me.TextBox8.TabIndex = 640
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.PowderBlue
        Me.Label16.Location = New System.Drawing.Point(1164, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 13)
        Me.Label16.TabIndex = 649
        Me.Label16.Text = "Neto Contable"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(1160, 23)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(83, 20)
        Me.TextBox11.TabIndex = 648
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.PowderBlue
        Me.Label17.Location = New System.Drawing.Point(1072, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 647
        Me.Label17.Text = "Depre. Acum."
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(1067, 23)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(83, 20)
        Me.TextBox12.TabIndex = 646
        '
        'Contabilizar
        '
        Me.Contabilizar.Location = New System.Drawing.Point(1053, 39)
        Me.Contabilizar.Name = "Contabilizar"
        Me.Contabilizar.Size = New System.Drawing.Size(83, 23)
        Me.Contabilizar.TabIndex = 650
        Me.Contabilizar.Text = "Contabilizar"
        Me.Contabilizar.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(14, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 23)
        Me.Button2.TabIndex = 651
        Me.Button2.Text = "Nuevo"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(103, 7)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(83, 23)
        Me.Button3.TabIndex = 652
        Me.Button3.Text = "Editar"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(192, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(83, 23)
        Me.Button4.TabIndex = 653
        Me.Button4.Text = "Eliminar"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(102, 95)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(83, 23)
        Me.Button5.TabIndex = 654
        Me.Button5.Text = "Eliminar"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(789, 39)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(148, 23)
        Me.Button7.TabIndex = 659
        Me.Button7.Text = "Calcular Vida útil Consumida"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(951, 39)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(96, 23)
        Me.Button8.TabIndex = 660
        Me.Button8.Text = "Llenar Factor"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(102, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 13)
        Me.Label20.TabIndex = 677
        Me.Label20.Text = "Mes"
        '
        'lstMeses
        '
        Me.lstMeses.FormattingEnabled = True
        Me.lstMeses.Location = New System.Drawing.Point(102, 22)
        Me.lstMeses.Name = "lstMeses"
        Me.lstMeses.Size = New System.Drawing.Size(83, 69)
        Me.lstMeses.TabIndex = 676
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(198, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 13)
        Me.Label19.TabIndex = 675
        Me.Label19.Text = "Cuenta"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(26, 13)
        Me.Label18.TabIndex = 674
        Me.Label18.Text = "Año"
        '
        'lstAnios
        '
        Me.lstAnios.FormattingEnabled = True
        Me.lstAnios.Location = New System.Drawing.Point(13, 22)
        Me.lstAnios.Name = "lstAnios"
        Me.lstAnios.Size = New System.Drawing.Size(83, 69)
        Me.lstAnios.TabIndex = 673
        '
        'lstCuentas
        '
        Me.lstCuentas.FormattingEnabled = True
        Me.lstCuentas.Location = New System.Drawing.Point(193, 21)
        Me.lstCuentas.Name = "lstCuentas"
        Me.lstCuentas.Size = New System.Drawing.Size(245, 69)
        Me.lstCuentas.TabIndex = 672
        '
        'ComboTipoDoc1
        '
        Me.ComboTipoDoc1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboTipoDoc1.FormattingEnabled = True
        Me.ComboTipoDoc1.Location = New System.Drawing.Point(511, 13)
        Me.ComboTipoDoc1.Name = "ComboTipoDoc1"
        Me.ComboTipoDoc1.Size = New System.Drawing.Size(104, 21)
        Me.ComboTipoDoc1.TabIndex = 670
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(448, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 671
        Me.Label11.Text = "TipoDoc"
        '
        'TxtDescripcion1
        '
        Me.TxtDescripcion1.Location = New System.Drawing.Point(511, 40)
        Me.TxtDescripcion1.Name = "TxtDescripcion1"
        Me.TxtDescripcion1.Size = New System.Drawing.Size(211, 20)
        Me.TxtDescripcion1.TabIndex = 665
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(448, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 669
        Me.Label10.Text = "Descripcion"
        '
        'TxtNroDoc1
        '
        Me.TxtNroDoc1.Location = New System.Drawing.Point(672, 13)
        Me.TxtNroDoc1.Name = "TxtNroDoc1"
        Me.TxtNroDoc1.Size = New System.Drawing.Size(50, 20)
        Me.TxtNroDoc1.TabIndex = 663
        Me.TxtNroDoc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(621, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 668
        Me.Label9.Text = "NºDoct."
        '
        'ButtonBuscar1
        '
        Me.ButtonBuscar1.Location = New System.Drawing.Point(755, 41)
        Me.ButtonBuscar1.Name = "ButtonBuscar1"
        Me.ButtonBuscar1.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar1.TabIndex = 666
        Me.ButtonBuscar1.Text = "Buscar"
        Me.ButtonBuscar1.UseVisualStyleBackColor = True
        '
        'txtproveedor
        '
        Me.txtproveedor.Location = New System.Drawing.Point(511, 65)
        Me.txtproveedor.Name = "txtproveedor"
        Me.txtproveedor.Size = New System.Drawing.Size(211, 20)
        Me.txtproveedor.TabIndex = 664
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(448, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 667
        Me.Label8.Text = "Proveedor"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.lstAnios)
        Me.Panel1.Controls.Add(Me.ButtonBuscar1)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.lstMeses)
        Me.Panel1.Controls.Add(Me.txtproveedor)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.TxtNroDoc1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lstCuentas)
        Me.Panel1.Controls.Add(Me.TxtDescripcion1)
        Me.Panel1.Controls.Add(Me.ComboTipoDoc1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.ButtonNuevo1)
        Me.Panel1.Location = New System.Drawing.Point(4, 68)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1241, 125)
        Me.Panel1.TabIndex = 678
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(191, 95)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(110, 23)
        Me.Button12.TabIndex = 678
        Me.Button12.Text = "Trasladar Todo"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Location = New System.Drawing.Point(5, 196)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(302, 35)
        Me.Panel2.TabIndex = 678
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.PowderBlue
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.TextBox11)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.TextBox12)
        Me.Panel3.Controls.Add(Me.TextBox6)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.TextBox7)
        Me.Panel3.Controls.Add(Me.TextBox8)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Location = New System.Drawing.Point(12, 553)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1250, 48)
        Me.Panel3.TabIndex = 680
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(353, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 650
        Me.Label2.Text = "TOTALES"
        '
        'btnpanelgrabar
        '
        Me.btnpanelgrabar.Location = New System.Drawing.Point(318, 160)
        Me.btnpanelgrabar.Name = "btnpanelgrabar"
        Me.btnpanelgrabar.Size = New System.Drawing.Size(64, 20)
        Me.btnpanelgrabar.TabIndex = 179
        Me.btnpanelgrabar.Text = "Grabar"
        Me.btnpanelgrabar.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 35)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(147, 13)
        Me.Label30.TabIndex = 174
        Me.Label30.Text = "Creación Nuevo Período"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Panel5.Controls.Add(Me.cbopanelcta)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.btnpanelgrabar)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.cbopanelmes)
        Me.Panel5.Controls.Add(Me.Label28)
        Me.Panel5.Controls.Add(Me.cbopanelanio)
        Me.Panel5.Controls.Add(Me.Label29)
        Me.Panel5.Controls.Add(Me.PictureBox2)
        Me.Panel5.Controls.Add(Me.Button6)
        Me.Panel5.Controls.Add(Me.PictureBox5)
        Me.Panel5.Location = New System.Drawing.Point(480, 301)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(424, 218)
        Me.Panel5.TabIndex = 683
        Me.Panel5.Visible = False
        '
        'cbopanelcta
        '
        Me.cbopanelcta.BackColor = System.Drawing.SystemColors.Window
        Me.cbopanelcta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbopanelcta.FormattingEnabled = True
        Me.cbopanelcta.Location = New System.Drawing.Point(123, 119)
        Me.cbopanelcta.Name = "cbopanelcta"
        Me.cbopanelcta.Size = New System.Drawing.Size(259, 21)
        Me.cbopanelcta.TabIndex = 336
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(32, 122)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(81, 13)
        Me.Label26.TabIndex = 335
        Me.Label26.Text = "Nombre Cuenta"
        '
        'cbopanelmes
        '
        Me.cbopanelmes.BackColor = System.Drawing.SystemColors.Window
        Me.cbopanelmes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbopanelmes.Enabled = False
        Me.cbopanelmes.FormattingEnabled = True
        Me.cbopanelmes.Location = New System.Drawing.Point(123, 86)
        Me.cbopanelmes.Name = "cbopanelmes"
        Me.cbopanelmes.Size = New System.Drawing.Size(74, 21)
        Me.cbopanelmes.TabIndex = 189
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(33, 89)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(27, 13)
        Me.Label28.TabIndex = 188
        Me.Label28.Text = "Mes"
        '
        'cbopanelanio
        '
        Me.cbopanelanio.BackColor = System.Drawing.SystemColors.Window
        Me.cbopanelanio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbopanelanio.FormattingEnabled = True
        Me.cbopanelanio.Location = New System.Drawing.Point(123, 58)
        Me.cbopanelanio.Name = "cbopanelanio"
        Me.cbopanelanio.Size = New System.Drawing.Size(74, 21)
        Me.cbopanelanio.TabIndex = 187
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(33, 61)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(26, 13)
        Me.Label29.TabIndex = 186
        Me.Label29.Text = "Año"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(2, 188)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox2.TabIndex = 184
        Me.PictureBox2.TabStop = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Red
        Me.Button6.Location = New System.Drawing.Point(383, 6)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(31, 20)
        Me.Button6.TabIndex = 182
        Me.Button6.Text = "X"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox5.TabIndex = 183
        Me.PictureBox5.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 33)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1276, 34)
        Me.PictureBox3.TabIndex = 624
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 550)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1276, 56)
        Me.PictureBox4.TabIndex = 191
        Me.PictureBox4.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(1276, 33)
        Me.PictureBox8.TabIndex = 623
        Me.PictureBox8.TabStop = False
        '
        'IdAct
        '
        Me.IdAct.DataPropertyName = "IdAct"
        Me.IdAct.HeaderText = "IdAct"
        Me.IdAct.Name = "IdAct"
        Me.IdAct.ReadOnly = True
        Me.IdAct.Visible = False
        '
        'NumActivo
        '
        Me.NumActivo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NumActivo.DataPropertyName = "NumActivo"
        Me.NumActivo.HeaderText = "Num Activo"
        Me.NumActivo.Name = "NumActivo"
        Me.NumActivo.ReadOnly = True
        Me.NumActivo.Width = 55
        '
        'Ano
        '
        Me.Ano.DataPropertyName = "Ano"
        Me.Ano.HeaderText = "Ano"
        Me.Ano.Name = "Ano"
        Me.Ano.ReadOnly = True
        Me.Ano.Visible = False
        '
        'Mes
        '
        Me.Mes.DataPropertyName = "Mes"
        Me.Mes.HeaderText = "Mes"
        Me.Mes.Name = "Mes"
        Me.Mes.ReadOnly = True
        Me.Mes.Visible = False
        '
        'Cuenta
        '
        Me.Cuenta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.Name = "Cuenta"
        Me.Cuenta.ReadOnly = True
        Me.Cuenta.Visible = False
        '
        'Tipodoc
        '
        Me.Tipodoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Tipodoc.DataPropertyName = "Tipodoc"
        Me.Tipodoc.HeaderText = "Tipo"
        Me.Tipodoc.Name = "Tipodoc"
        Me.Tipodoc.ReadOnly = True
        Me.Tipodoc.Visible = False
        '
        'NroDoc
        '
        Me.NroDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "Numero"
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        Me.NroDoc.Visible = False
        Me.NroDoc.Width = 70
        '
        'FechaDoc
        '
        Me.FechaDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FechaDoc.DataPropertyName = "FechaDoc"
        Me.FechaDoc.HeaderText = "F.Doc"
        Me.FechaDoc.Name = "FechaDoc"
        Me.FechaDoc.ReadOnly = True
        Me.FechaDoc.Width = 90
        '
        'rut
        '
        Me.rut.DataPropertyName = "rut"
        Me.rut.HeaderText = "rut"
        Me.rut.Name = "rut"
        Me.rut.ReadOnly = True
        Me.rut.Visible = False
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Nombre.DefaultCellStyle = DataGridViewCellStyle1
        Me.Nombre.HeaderText = "Proveedor"
        Me.Nombre.MinimumWidth = 120
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Visible = False
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 65
        '
        'Descripcion
        '
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Descripcion.DataPropertyName = "Descripcion"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Descripcion.DefaultCellStyle = DataGridViewCellStyle2
        Me.Descripcion.HeaderText = "Descricpion"
        Me.Descripcion.MinimumWidth = 120
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        '
        'ValorInicial
        '
        Me.ValorInicial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValorInicial.DataPropertyName = "ValorInicial"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.ValorInicial.DefaultCellStyle = DataGridViewCellStyle3
        Me.ValorInicial.HeaderText = "Valor Inicial"
        Me.ValorInicial.Name = "ValorInicial"
        Me.ValorInicial.ReadOnly = True
        Me.ValorInicial.Width = 90
        '
        'Altas
        '
        Me.Altas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Altas.DataPropertyName = "Altas"
        Me.Altas.HeaderText = "Altas"
        Me.Altas.Name = "Altas"
        Me.Altas.ReadOnly = True
        Me.Altas.Width = 90
        '
        'FactorCM
        '
        Me.FactorCM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FactorCM.DataPropertyName = "FactorCM"
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.FactorCM.DefaultCellStyle = DataGridViewCellStyle4
        Me.FactorCM.HeaderText = "Factor"
        Me.FactorCM.Name = "FactorCM"
        Me.FactorCM.ReadOnly = True
        Me.FactorCM.Width = 45
        '
        'CorrecMone
        '
        Me.CorrecMone.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CorrecMone.DataPropertyName = "CorrecMone"
        Me.CorrecMone.HeaderText = "Correc Mone"
        Me.CorrecMone.Name = "CorrecMone"
        Me.CorrecMone.ReadOnly = True
        Me.CorrecMone.Width = 80
        '
        'ValorActual
        '
        Me.ValorActual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValorActual.DataPropertyName = "ValorActual"
        Me.ValorActual.HeaderText = "Valor Actual"
        Me.ValorActual.Name = "ValorActual"
        Me.ValorActual.ReadOnly = True
        Me.ValorActual.Width = 90
        '
        'OtroValor1
        '
        Me.OtroValor1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OtroValor1.DataPropertyName = "OtroValor1"
        Me.OtroValor1.HeaderText = "OtroValor1"
        Me.OtroValor1.Name = "OtroValor1"
        Me.OtroValor1.ReadOnly = True
        Me.OtroValor1.Visible = False
        Me.OtroValor1.Width = 5
        '
        'OtroValor2
        '
        Me.OtroValor2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OtroValor2.DataPropertyName = "OtroValor2"
        Me.OtroValor2.HeaderText = "OtroValor2"
        Me.OtroValor2.Name = "OtroValor2"
        Me.OtroValor2.ReadOnly = True
        Me.OtroValor2.Visible = False
        Me.OtroValor2.Width = 5
        '
        'NuevoValor
        '
        Me.NuevoValor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NuevoValor.DataPropertyName = "NuevoValor"
        Me.NuevoValor.HeaderText = "Nuevo Valor"
        Me.NuevoValor.Name = "NuevoValor"
        Me.NuevoValor.ReadOnly = True
        Me.NuevoValor.Visible = False
        Me.NuevoValor.Width = 90
        '
        'VidaUtilAsignada
        '
        Me.VidaUtilAsignada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VidaUtilAsignada.DataPropertyName = "VidaUtilAsignada"
        Me.VidaUtilAsignada.HeaderText = "Vida Util Asig."
        Me.VidaUtilAsignada.Name = "VidaUtilAsignada"
        Me.VidaUtilAsignada.ReadOnly = True
        Me.VidaUtilAsignada.Width = 45
        '
        'VidaUtilConsumida
        '
        Me.VidaUtilConsumida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VidaUtilConsumida.DataPropertyName = "VidaUtilConsumida"
        Me.VidaUtilConsumida.HeaderText = "Vida Util Consumida"
        Me.VidaUtilConsumida.Name = "VidaUtilConsumida"
        Me.VidaUtilConsumida.ReadOnly = True
        Me.VidaUtilConsumida.Width = 45
        '
        'DepreciacionApertura
        '
        Me.DepreciacionApertura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DepreciacionApertura.DataPropertyName = "DepreciacionApertura"
        Me.DepreciacionApertura.HeaderText = "Depreciación Apertura"
        Me.DepreciacionApertura.Name = "DepreciacionApertura"
        Me.DepreciacionApertura.ReadOnly = True
        Me.DepreciacionApertura.Width = 90
        '
        'CmDeprecAcumulada
        '
        Me.CmDeprecAcumulada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CmDeprecAcumulada.DataPropertyName = "CmDeprecAcumulada"
        Me.CmDeprecAcumulada.HeaderText = "CmDeprec. Acumulada"
        Me.CmDeprecAcumulada.Name = "CmDeprecAcumulada"
        Me.CmDeprecAcumulada.ReadOnly = True
        Me.CmDeprecAcumulada.Width = 90
        '
        'DepreciacionDelEjercicio
        '
        Me.DepreciacionDelEjercicio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DepreciacionDelEjercicio.DataPropertyName = "DepreciacionDelEjercicio"
        Me.DepreciacionDelEjercicio.HeaderText = "Depreciacion Del Ejercicio"
        Me.DepreciacionDelEjercicio.Name = "DepreciacionDelEjercicio"
        Me.DepreciacionDelEjercicio.ReadOnly = True
        Me.DepreciacionDelEjercicio.Width = 90
        '
        'TotDepreciacionAcum
        '
        Me.TotDepreciacionAcum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotDepreciacionAcum.DataPropertyName = "TotDepreciacionAcum"
        Me.TotDepreciacionAcum.HeaderText = "Tot Depreciación Acum"
        Me.TotDepreciacionAcum.Name = "TotDepreciacionAcum"
        Me.TotDepreciacionAcum.ReadOnly = True
        Me.TotDepreciacionAcum.Width = 90
        '
        'ValorNetoContable
        '
        Me.ValorNetoContable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValorNetoContable.DataPropertyName = "ValorNetoContable"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.ValorNetoContable.DefaultCellStyle = DataGridViewCellStyle5
        Me.ValorNetoContable.HeaderText = "Valor Neto Contable"
        Me.ValorNetoContable.MinimumWidth = 80
        Me.ValorNetoContable.Name = "ValorNetoContable"
        Me.ValorNetoContable.ReadOnly = True
        Me.ValorNetoContable.Width = 90
        '
        'FormEConActivoF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1276, 606)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Contabilizar)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.DGVBuscar1)
        Me.Controls.Add(Me.PictureBox8)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormEConActivoF"
        Me.Text = "Activo Fijo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonNuevo1 As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Contabilizar As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lstMeses As System.Windows.Forms.ListBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lstAnios As System.Windows.Forms.ListBox
    Friend WithEvents lstCuentas As System.Windows.Forms.ListBox
    Friend WithEvents ComboTipoDoc1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtNroDoc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscar1 As System.Windows.Forms.Button
    Friend WithEvents txtproveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents btnpanelgrabar As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents cbopanelcta As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cbopanelmes As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cbopanelanio As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents IdAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumActivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ano As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipodoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorInicial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Altas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FactorCM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CorrecMone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorActual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtroValor1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtroValor2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NuevoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VidaUtilAsignada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VidaUtilConsumida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DepreciacionApertura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmDeprecAcumulada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DepreciacionDelEjercicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotDepreciacionAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorNetoContable As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
