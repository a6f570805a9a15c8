<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBRemObligadaPrevired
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
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ComboAno = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ano = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.imputable = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripción = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Condicion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodVar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Observaciones = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TxtPorcCaja = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonAyudaCaja = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtCodCaja = New System.Windows.Forms.TextBox
        Me.TxtCaja = New System.Windows.Forms.TextBox
        Me.TxtMutual = New System.Windows.Forms.TextBox
        Me.TxtCodMutual = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButtonAyudaMutua = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtPorcMutual = New System.Windows.Forms.TextBox
        Me.TxtNumFun = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBoxObra = New System.Windows.Forms.ComboBox
        Me.Generar = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboTipoPago = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtSucPagoMutual = New System.Windows.Forms.TextBox
        Me.ButtonVer = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.combotipo2 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.combocresultado2 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(1020, 306)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.TabIndex = 514
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonEliminar.Visible = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(1020, 277)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 513
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(9, 85)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(30, 13)
        Me.Label29.TabIndex = 512
        Me.Label29.Text = "Mes "
        '
        'ComboMes
        '
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(45, 82)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(66, 21)
        Me.ComboMes.TabIndex = 511
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1083, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 510
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ComboAno
        '
        Me.ComboAno.FormattingEnabled = True
        Me.ComboAno.Location = New System.Drawing.Point(165, 82)
        Me.ComboAno.Name = "ComboAno"
        Me.ComboAno.Size = New System.Drawing.Size(75, 21)
        Me.ComboAno.TabIndex = 509
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(788, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(289, 23)
        Me.Label1.TabIndex = 506
        Me.Label1.Text = "Parámetros Obligados  Previred"
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(1020, 248)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 501
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.ButtonNuevo.Visible = False
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(260, 80)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 500
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(133, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 504
        Me.Label3.Text = "Año"
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Ano, Me.Mes, Me.imputable, Me.Descripción, Me.Condicion, Me.CodVar, Me.Nombre, Me.Observaciones})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 248)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(1002, 288)
        Me.DGVBuscar.TabIndex = 502
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        '
        'Ano
        '
        Me.Ano.DataPropertyName = "Ano"
        Me.Ano.HeaderText = "Año"
        Me.Ano.Name = "Ano"
        Me.Ano.ReadOnly = True
        Me.Ano.Width = 50
        '
        'Mes
        '
        Me.Mes.DataPropertyName = "Mes"
        Me.Mes.HeaderText = "Mes"
        Me.Mes.Name = "Mes"
        Me.Mes.ReadOnly = True
        Me.Mes.Width = 50
        '
        'imputable
        '
        Me.imputable.DataPropertyName = "imputable"
        Me.imputable.HeaderText = "imputable"
        Me.imputable.Name = "imputable"
        Me.imputable.ReadOnly = True
        Me.imputable.Visible = False
        '
        'Descripción
        '
        Me.Descripción.DataPropertyName = "Descripción"
        Me.Descripción.HeaderText = "Descripción"
        Me.Descripción.Name = "Descripción"
        Me.Descripción.ReadOnly = True
        Me.Descripción.Width = 300
        '
        'Condicion
        '
        Me.Condicion.DataPropertyName = "Condicion"
        Me.Condicion.HeaderText = "Condicion"
        Me.Condicion.Name = "Condicion"
        Me.Condicion.ReadOnly = True
        Me.Condicion.Visible = False
        '
        'CodVar
        '
        Me.CodVar.DataPropertyName = "CodVar"
        Me.CodVar.HeaderText = "CodVar"
        Me.CodVar.Name = "CodVar"
        Me.CodVar.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 300
        '
        'Observaciones
        '
        Me.Observaciones.DataPropertyName = "Observaciones"
        Me.Observaciones.HeaderText = "Observaciones"
        Me.Observaciones.Name = "Observaciones"
        Me.Observaciones.ReadOnly = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 541)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1107, 32)
        Me.PictureBox4.TabIndex = 508
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1107, 45)
        Me.PictureBox2.TabIndex = 505
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 76)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1114, 35)
        Me.PictureBox1.TabIndex = 503
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1107, 31)
        Me.PictureBox3.TabIndex = 507
        Me.PictureBox3.TabStop = False
        '
        'TxtPorcCaja
        '
        Me.TxtPorcCaja.Location = New System.Drawing.Point(505, 6)
        Me.TxtPorcCaja.Name = "TxtPorcCaja"
        Me.TxtPorcCaja.Size = New System.Drawing.Size(53, 20)
        Me.TxtPorcCaja.TabIndex = 515
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 516
        Me.Label2.Text = "Caja de Compensación "
        '
        'ButtonAyudaCaja
        '
        Me.ButtonAyudaCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCaja.Location = New System.Drawing.Point(176, 5)
        Me.ButtonAyudaCaja.Name = "ButtonAyudaCaja"
        Me.ButtonAyudaCaja.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCaja.TabIndex = 517
        Me.ButtonAyudaCaja.Text = "?"
        Me.ButtonAyudaCaja.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(432, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 518
        Me.Label4.Text = "% Cotización"
        '
        'TxtCodCaja
        '
        Me.TxtCodCaja.Location = New System.Drawing.Point(128, 5)
        Me.TxtCodCaja.Name = "TxtCodCaja"
        Me.TxtCodCaja.ReadOnly = True
        Me.TxtCodCaja.Size = New System.Drawing.Size(42, 20)
        Me.TxtCodCaja.TabIndex = 519
        '
        'TxtCaja
        '
        Me.TxtCaja.Location = New System.Drawing.Point(200, 4)
        Me.TxtCaja.Name = "TxtCaja"
        Me.TxtCaja.ReadOnly = True
        Me.TxtCaja.Size = New System.Drawing.Size(226, 20)
        Me.TxtCaja.TabIndex = 520
        '
        'TxtMutual
        '
        Me.TxtMutual.Location = New System.Drawing.Point(200, 26)
        Me.TxtMutual.Name = "TxtMutual"
        Me.TxtMutual.ReadOnly = True
        Me.TxtMutual.Size = New System.Drawing.Size(226, 20)
        Me.TxtMutual.TabIndex = 526
        '
        'TxtCodMutual
        '
        Me.TxtCodMutual.Location = New System.Drawing.Point(128, 27)
        Me.TxtCodMutual.Name = "TxtCodMutual"
        Me.TxtCodMutual.ReadOnly = True
        Me.TxtCodMutual.Size = New System.Drawing.Size(42, 20)
        Me.TxtCodMutual.TabIndex = 525
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(432, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 524
        Me.Label5.Text = "% Cotización"
        '
        'ButtonAyudaMutua
        '
        Me.ButtonAyudaMutua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMutua.Location = New System.Drawing.Point(176, 26)
        Me.ButtonAyudaMutua.Name = "ButtonAyudaMutua"
        Me.ButtonAyudaMutua.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMutua.TabIndex = 523
        Me.ButtonAyudaMutua.Text = "?"
        Me.ButtonAyudaMutua.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 13)
        Me.Label6.TabIndex = 522
        Me.Label6.Text = "Mutual de Seguridad"
        '
        'TxtPorcMutual
        '
        Me.TxtPorcMutual.Location = New System.Drawing.Point(505, 31)
        Me.TxtPorcMutual.Name = "TxtPorcMutual"
        Me.TxtPorcMutual.Size = New System.Drawing.Size(53, 20)
        Me.TxtPorcMutual.TabIndex = 521
        '
        'TxtNumFun
        '
        Me.TxtNumFun.Location = New System.Drawing.Point(1061, 80)
        Me.TxtNumFun.Name = "TxtNumFun"
        Me.TxtNumFun.Size = New System.Drawing.Size(42, 20)
        Me.TxtNumFun.TabIndex = 528
        Me.TxtNumFun.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 13)
        Me.Label8.TabIndex = 541
        Me.Label8.Text = "Centro de Resultado"
        '
        'ComboBoxObra
        '
        Me.ComboBoxObra.FormattingEnabled = True
        Me.ComboBoxObra.Location = New System.Drawing.Point(128, 49)
        Me.ComboBoxObra.Name = "ComboBoxObra"
        Me.ComboBoxObra.Size = New System.Drawing.Size(298, 21)
        Me.ComboBoxObra.TabIndex = 539
        '
        'Generar
        '
        Me.Generar.Location = New System.Drawing.Point(837, 8)
        Me.Generar.Name = "Generar"
        Me.Generar.Size = New System.Drawing.Size(151, 23)
        Me.Generar.TabIndex = 542
        Me.Generar.Text = "Generar"
        Me.Generar.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(837, 66)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(151, 23)
        Me.Button3.TabIndex = 543
        Me.Button3.Text = "Recaudacion Electronica"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 545
        Me.Label9.Text = "Tipo de Pago"
        '
        'ComboTipoPago
        '
        Me.ComboTipoPago.FormattingEnabled = True
        Me.ComboTipoPago.Location = New System.Drawing.Point(128, 72)
        Me.ComboTipoPago.Name = "ComboTipoPago"
        Me.ComboTipoPago.Size = New System.Drawing.Size(212, 21)
        Me.ComboTipoPago.TabIndex = 544
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(576, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 547
        Me.Label10.Text = "Sucursal de Pago"
        '
        'TxtSucPagoMutual
        '
        Me.TxtSucPagoMutual.Location = New System.Drawing.Point(673, 32)
        Me.TxtSucPagoMutual.Name = "TxtSucPagoMutual"
        Me.TxtSucPagoMutual.Size = New System.Drawing.Size(61, 20)
        Me.TxtSucPagoMutual.TabIndex = 546
        '
        'ButtonVer
        '
        Me.ButtonVer.Location = New System.Drawing.Point(837, 37)
        Me.ButtonVer.Name = "ButtonVer"
        Me.ButtonVer.Size = New System.Drawing.Size(151, 23)
        Me.ButtonVer.TabIndex = 548
        Me.ButtonVer.Text = "Archivo Certificacion F30-1"
        Me.ButtonVer.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 117)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1002, 125)
        Me.TabControl1.TabIndex = 549
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ButtonVer)
        Me.TabPage1.Controls.Add(Me.TxtSucPagoMutual)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.TxtPorcMutual)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TxtPorcCaja)
        Me.TabPage1.Controls.Add(Me.ComboTipoPago)
        Me.TabPage1.Controls.Add(Me.Generar)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.ComboBoxObra)
        Me.TabPage1.Controls.Add(Me.TxtMutual)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtCodMutual)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaMutua)
        Me.TabPage1.Controls.Add(Me.TxtCaja)
        Me.TabPage1.Controls.Add(Me.TxtCodCaja)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaCaja)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(994, 99)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "PREVIRED"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.combotipo2)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.combocresultado2)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(994, 99)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "RECAUDACION ELECTRONICA"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(457, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(151, 31)
        Me.Button1.TabIndex = 548
        Me.Button1.Text = "Generar Archivo RE"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'combotipo2
        '
        Me.combotipo2.FormattingEnabled = True
        Me.combotipo2.Location = New System.Drawing.Point(127, 51)
        Me.combotipo2.Name = "combotipo2"
        Me.combotipo2.Size = New System.Drawing.Size(212, 21)
        Me.combotipo2.TabIndex = 547
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 546
        Me.Label11.Text = "Tipo de Archivo"
        '
        'combocresultado2
        '
        Me.combocresultado2.FormattingEnabled = True
        Me.combocresultado2.Location = New System.Drawing.Point(127, 24)
        Me.combocresultado2.Name = "combocresultado2"
        Me.combocresultado2.Size = New System.Drawing.Size(298, 21)
        Me.combocresultado2.TabIndex = 543
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 542
        Me.Label7.Text = "Centro de Resultado"
        '
        'FormBRemObligadaPrevired
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1107, 573)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TxtNumFun)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ComboAno)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormBRemObligadaPrevired"
        Me.Text = "Parámetros Previred"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ComboAno As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtPorcCaja As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaCaja As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCodCaja As System.Windows.Forms.TextBox
    Friend WithEvents TxtCaja As System.Windows.Forms.TextBox
    Friend WithEvents TxtMutual As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodMutual As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaMutua As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtPorcMutual As System.Windows.Forms.TextBox
    Friend WithEvents TxtNumFun As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxObra As System.Windows.Forms.ComboBox
    Friend WithEvents Generar As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoPago As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtSucPagoMutual As System.Windows.Forms.TextBox
    Friend WithEvents ButtonVer As System.Windows.Forms.Button
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ano As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents imputable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripción As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Condicion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodVar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Observaciones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents combotipo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents combocresultado2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
