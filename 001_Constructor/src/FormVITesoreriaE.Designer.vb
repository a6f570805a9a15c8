<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVITesoreriaE
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.TxtNombreProy = New System.Windows.Forms.TextBox()
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.TxtIdTesoreria = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonAprobado = New System.Windows.Forms.Button()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNotas = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtNroAdmin = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TxtIdFinanciamiento = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PanelDetalle = New System.Windows.Forms.Panel()
        Me.txtSaldoPagar = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtformapago = New System.Windows.Forms.TextBox()
        Me.TxtTotalpeso = New System.Windows.Forms.TextBox()
        Me.totalUF = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.comboTipoFinanciamiento = New System.Windows.Forms.ComboBox()
        Me.txtIdDetFinanciamiento = New System.Windows.Forms.TextBox()
        Me.PanelCobro = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtMontodoc = New System.Windows.Forms.TextBox()
        Me.txttipodoc = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaFichas = New System.Windows.Forms.Button()
        Me.TxtNumDoc = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtbancodoc = New System.Windows.Forms.TextBox()
        Me.Buttonayudabancos = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtparidadcobro = New System.Windows.Forms.TextBox()
        Me.txttotalpesoscobro = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txttotalcobrouf = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.DTPFechaCobro = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDetalle.SuspendLayout()
        Me.PanelCobro.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(361, 35)
        Me.TxtNombre.MaxLength = 120
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(218, 20)
        Me.TxtNombre.TabIndex = 105
        '
        'TxtRut
        '
        Me.TxtRut.Enabled = False
        Me.TxtRut.Location = New System.Drawing.Point(255, 35)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.ReadOnly = True
        Me.TxtRut.Size = New System.Drawing.Size(100, 20)
        Me.TxtRut.TabIndex = 104
        '
        'TxtNombreProy
        '
        Me.TxtNombreProy.Location = New System.Drawing.Point(255, 7)
        Me.TxtNombreProy.MaxLength = 120
        Me.TxtNombreProy.Name = "TxtNombreProy"
        Me.TxtNombreProy.ReadOnly = True
        Me.TxtNombreProy.Size = New System.Drawing.Size(324, 20)
        Me.TxtNombreProy.TabIndex = 1
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(84, 9)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(97, 20)
        Me.DTPFEmision.TabIndex = 100
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(152, 12)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 589
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(209, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Cliente"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "F.Emision"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(200, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Proyecto"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 586
        Me.Label7.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(62, 41)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 587
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Enabled = False
        Me.TxtIdAdmin.Location = New System.Drawing.Point(334, 44)
        Me.TxtIdAdmin.MaxLength = 20
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.ReadOnly = True
        Me.TxtIdAdmin.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdAdmin.TabIndex = 626
        Me.TxtIdAdmin.Visible = False
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(62, 12)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstado.TabIndex = 585
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 584
        Me.Label9.Text = "Estado"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(263, 45)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 19)
        Me.ButtonImprimir.TabIndex = 648
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'TxtIdTesoreria
        '
        Me.TxtIdTesoreria.Enabled = False
        Me.TxtIdTesoreria.Location = New System.Drawing.Point(467, 44)
        Me.TxtIdTesoreria.MaxLength = 20
        Me.TxtIdTesoreria.Name = "TxtIdTesoreria"
        Me.TxtIdTesoreria.ReadOnly = True
        Me.TxtIdTesoreria.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdTesoreria.TabIndex = 620
        Me.TxtIdTesoreria.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ButtonEstado)
        Me.Panel2.Controls.Add(Me.ButtonAprobado)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel2.Controls.Add(Me.TxtEstado)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(664, 76)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(177, 106)
        Me.Panel2.TabIndex = 632
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(152, 41)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 588
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(722, 44)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 640
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        Me.ButtonEnviar.Visible = False
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(194, 45)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 639
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        Me.ButtonNotas.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(829, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 638
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.Button1)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.txtNotas)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.TxtNroAdmin)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreProy)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Location = New System.Drawing.Point(6, 72)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(586, 106)
        Me.PanelCabeza.TabIndex = 637
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(183, 35)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(18, 19)
        Me.Button1.TabIndex = 590
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 613
        Me.Label2.Text = "Notas"
        '
        'txtNotas
        '
        Me.txtNotas.Location = New System.Drawing.Point(84, 61)
        Me.txtNotas.MaxLength = 500
        Me.txtNotas.Multiline = True
        Me.txtNotas.Name = "txtNotas"
        Me.txtNotas.Size = New System.Drawing.Size(495, 36)
        Me.txtNotas.TabIndex = 612
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 611
        Me.Label4.Text = "NºAdmin.Cliente"
        '
        'TxtNroAdmin
        '
        Me.TxtNroAdmin.Location = New System.Drawing.Point(84, 35)
        Me.TxtNroAdmin.Name = "TxtNroAdmin"
        Me.TxtNroAdmin.ReadOnly = True
        Me.TxtNroAdmin.Size = New System.Drawing.Size(96, 20)
        Me.TxtNroAdmin.TabIndex = 610
        Me.TxtNroAdmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Enabled = False
        Me.TxtIdPer.Location = New System.Drawing.Point(16, 79)
        Me.TxtIdPer.MaxLength = 20
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdPer.TabIndex = 103
        Me.TxtIdPer.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(12, 3)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 636
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(76, 45)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 630
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(6, 45)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 628
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(652, 44)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 629
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(0, 403)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(887, 28)
        Me.PictureBox4.TabIndex = 635
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(789, 44)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 627
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(644, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 23)
        Me.Label1.TabIndex = 631
        Me.Label1.Text = "Tesoreria  Edición"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-83, 40)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(970, 29)
        Me.PictureBox3.TabIndex = 634
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-13, -10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(900, 76)
        Me.PictureBox2.TabIndex = 633
        Me.PictureBox2.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(99, 61)
        Me.TextBox1.MaxLength = 500
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(506, 36)
        Me.TextBox1.TabIndex = 612
        '
        'TxtIdFinanciamiento
        '
        Me.TxtIdFinanciamiento.Enabled = False
        Me.TxtIdFinanciamiento.Location = New System.Drawing.Point(377, 44)
        Me.TxtIdFinanciamiento.MaxLength = 20
        Me.TxtIdFinanciamiento.Name = "TxtIdFinanciamiento"
        Me.TxtIdFinanciamiento.ReadOnly = True
        Me.TxtIdFinanciamiento.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdFinanciamiento.TabIndex = 663
        Me.TxtIdFinanciamiento.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(145, 204)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(191, 21)
        Me.ComboBox1.TabIndex = 654
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(490, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 13)
        Me.Label15.TabIndex = 669
        Me.Label15.Text = "Total Pagado"
        '
        'PanelDetalle
        '
        Me.PanelDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDetalle.Controls.Add(Me.txtSaldoPagar)
        Me.PanelDetalle.Controls.Add(Me.Label24)
        Me.PanelDetalle.Controls.Add(Me.Label13)
        Me.PanelDetalle.Controls.Add(Me.txtformapago)
        Me.PanelDetalle.Controls.Add(Me.Label15)
        Me.PanelDetalle.Controls.Add(Me.TxtTotalpeso)
        Me.PanelDetalle.Controls.Add(Me.totalUF)
        Me.PanelDetalle.Controls.Add(Me.Label12)
        Me.PanelDetalle.Controls.Add(Me.DTPFecha)
        Me.PanelDetalle.Controls.Add(Me.Label11)
        Me.PanelDetalle.Controls.Add(Me.Label8)
        Me.PanelDetalle.Controls.Add(Me.comboTipoFinanciamiento)
        Me.PanelDetalle.Location = New System.Drawing.Point(1, 196)
        Me.PanelDetalle.Name = "PanelDetalle"
        Me.PanelDetalle.Size = New System.Drawing.Size(876, 50)
        Me.PanelDetalle.TabIndex = 687
        '
        'txtSaldoPagar
        '
        Me.txtSaldoPagar.Location = New System.Drawing.Point(599, 16)
        Me.txtSaldoPagar.Name = "txtSaldoPagar"
        Me.txtSaldoPagar.ReadOnly = True
        Me.txtSaldoPagar.Size = New System.Drawing.Size(92, 20)
        Me.txtSaldoPagar.TabIndex = 722
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(607, 2)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(74, 13)
        Me.Label24.TabIndex = 721
        Me.Label24.Text = "Saldo a Pagar"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(699, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(79, 13)
        Me.Label13.TabIndex = 720
        Me.Label13.Text = "Forma de Pago"
        '
        'txtformapago
        '
        Me.txtformapago.Location = New System.Drawing.Point(702, 16)
        Me.txtformapago.MaxLength = 120
        Me.txtformapago.Name = "txtformapago"
        Me.txtformapago.ReadOnly = True
        Me.txtformapago.Size = New System.Drawing.Size(167, 20)
        Me.txtformapago.TabIndex = 719
        '
        'TxtTotalpeso
        '
        Me.TxtTotalpeso.Location = New System.Drawing.Point(493, 17)
        Me.TxtTotalpeso.Name = "TxtTotalpeso"
        Me.TxtTotalpeso.ReadOnly = True
        Me.TxtTotalpeso.Size = New System.Drawing.Size(92, 20)
        Me.TxtTotalpeso.TabIndex = 702
        '
        'totalUF
        '
        Me.totalUF.Location = New System.Drawing.Point(393, 18)
        Me.totalUF.Name = "totalUF"
        Me.totalUF.Size = New System.Drawing.Size(94, 20)
        Me.totalUF.TabIndex = 695
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(392, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 694
        Me.Label12.Text = "Total (UF)"
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(288, 17)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(97, 20)
        Me.DTPFecha.TabIndex = 692
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(285, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 691
        Me.Label11.Text = "Fecha  Vcto."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 690
        Me.Label8.Text = "Concepto"
        '
        'comboTipoFinanciamiento
        '
        Me.comboTipoFinanciamiento.FormattingEnabled = True
        Me.comboTipoFinanciamiento.Location = New System.Drawing.Point(2, 16)
        Me.comboTipoFinanciamiento.Name = "comboTipoFinanciamiento"
        Me.comboTipoFinanciamiento.Size = New System.Drawing.Size(269, 21)
        Me.comboTipoFinanciamiento.TabIndex = 693
        '
        'txtIdDetFinanciamiento
        '
        Me.txtIdDetFinanciamiento.Enabled = False
        Me.txtIdDetFinanciamiento.Location = New System.Drawing.Point(422, 44)
        Me.txtIdDetFinanciamiento.MaxLength = 20
        Me.txtIdDetFinanciamiento.Name = "txtIdDetFinanciamiento"
        Me.txtIdDetFinanciamiento.ReadOnly = True
        Me.txtIdDetFinanciamiento.Size = New System.Drawing.Size(39, 20)
        Me.txtIdDetFinanciamiento.TabIndex = 696
        Me.txtIdDetFinanciamiento.Visible = False
        '
        'PanelCobro
        '
        Me.PanelCobro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCobro.Controls.Add(Me.Label16)
        Me.PanelCobro.Controls.Add(Me.TxtMontodoc)
        Me.PanelCobro.Controls.Add(Me.txttipodoc)
        Me.PanelCobro.Controls.Add(Me.ButtonAyudaFichas)
        Me.PanelCobro.Controls.Add(Me.TxtNumDoc)
        Me.PanelCobro.Controls.Add(Me.Label19)
        Me.PanelCobro.Controls.Add(Me.txtbancodoc)
        Me.PanelCobro.Controls.Add(Me.Buttonayudabancos)
        Me.PanelCobro.Controls.Add(Me.Label17)
        Me.PanelCobro.Controls.Add(Me.Label18)
        Me.PanelCobro.Controls.Add(Me.Label6)
        Me.PanelCobro.Controls.Add(Me.txtparidadcobro)
        Me.PanelCobro.Controls.Add(Me.txttotalpesoscobro)
        Me.PanelCobro.Controls.Add(Me.Label14)
        Me.PanelCobro.Controls.Add(Me.txttotalcobrouf)
        Me.PanelCobro.Controls.Add(Me.Label20)
        Me.PanelCobro.Controls.Add(Me.DTPFechaCobro)
        Me.PanelCobro.Controls.Add(Me.Label21)
        Me.PanelCobro.Location = New System.Drawing.Point(115, 263)
        Me.PanelCobro.Name = "PanelCobro"
        Me.PanelCobro.Size = New System.Drawing.Size(618, 134)
        Me.PanelCobro.TabIndex = 707
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(228, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 13)
        Me.Label16.TabIndex = 710
        Me.Label16.Text = "Tipo Documento"
        '
        'TxtMontodoc
        '
        Me.TxtMontodoc.Location = New System.Drawing.Point(341, 92)
        Me.TxtMontodoc.Name = "TxtMontodoc"
        Me.TxtMontodoc.Size = New System.Drawing.Size(131, 20)
        Me.TxtMontodoc.TabIndex = 6
        '
        'txttipodoc
        '
        Me.txttipodoc.Location = New System.Drawing.Point(341, 14)
        Me.txttipodoc.MaxLength = 120
        Me.txttipodoc.Name = "txttipodoc"
        Me.txttipodoc.ReadOnly = True
        Me.txttipodoc.Size = New System.Drawing.Size(242, 20)
        Me.txttipodoc.TabIndex = 709
        '
        'ButtonAyudaFichas
        '
        Me.ButtonAyudaFichas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFichas.Location = New System.Drawing.Point(589, 15)
        Me.ButtonAyudaFichas.Name = "ButtonAyudaFichas"
        Me.ButtonAyudaFichas.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaFichas.TabIndex = 3
        Me.ButtonAyudaFichas.Text = "?"
        Me.ButtonAyudaFichas.UseVisualStyleBackColor = True
        '
        'TxtNumDoc
        '
        Me.TxtNumDoc.Location = New System.Drawing.Point(341, 66)
        Me.TxtNumDoc.Name = "TxtNumDoc"
        Me.TxtNumDoc.Size = New System.Drawing.Size(131, 20)
        Me.TxtNumDoc.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(228, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 13)
        Me.Label19.TabIndex = 713
        Me.Label19.Text = "Banco Documento"
        '
        'txtbancodoc
        '
        Me.txtbancodoc.Location = New System.Drawing.Point(341, 40)
        Me.txtbancodoc.MaxLength = 120
        Me.txtbancodoc.Name = "txtbancodoc"
        Me.txtbancodoc.ReadOnly = True
        Me.txtbancodoc.Size = New System.Drawing.Size(241, 20)
        Me.txtbancodoc.TabIndex = 716
        '
        'Buttonayudabancos
        '
        Me.Buttonayudabancos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonayudabancos.Location = New System.Drawing.Point(588, 39)
        Me.Buttonayudabancos.Name = "Buttonayudabancos"
        Me.Buttonayudabancos.Size = New System.Drawing.Size(18, 19)
        Me.Buttonayudabancos.TabIndex = 4
        Me.Buttonayudabancos.Text = "?"
        Me.Buttonayudabancos.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(228, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 13)
        Me.Label17.TabIndex = 711
        Me.Label17.Text = "N° Documento"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(228, 95)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 13)
        Me.Label18.TabIndex = 712
        Me.Label18.Text = "Monto Documento"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 669
        Me.Label6.Text = "Total ($)"
        '
        'txtparidadcobro
        '
        Me.txtparidadcobro.Location = New System.Drawing.Point(82, 67)
        Me.txtparidadcobro.Name = "txtparidadcobro"
        Me.txtparidadcobro.Size = New System.Drawing.Size(113, 20)
        Me.txtparidadcobro.TabIndex = 2
        Me.txtparidadcobro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttotalpesoscobro
        '
        Me.txttotalpesoscobro.Location = New System.Drawing.Point(82, 93)
        Me.txttotalpesoscobro.Name = "txttotalpesoscobro"
        Me.txttotalpesoscobro.Size = New System.Drawing.Size(113, 20)
        Me.txttotalpesoscobro.TabIndex = 702
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 697
        Me.Label14.Text = "Paridad"
        '
        'txttotalcobrouf
        '
        Me.txttotalcobrouf.Location = New System.Drawing.Point(82, 41)
        Me.txttotalcobrouf.Name = "txttotalcobrouf"
        Me.txttotalcobrouf.Size = New System.Drawing.Size(112, 20)
        Me.txttotalcobrouf.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 13)
        Me.Label20.TabIndex = 694
        Me.Label20.Text = "Total (UF)"
        '
        'DTPFechaCobro
        '
        Me.DTPFechaCobro.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaCobro.Location = New System.Drawing.Point(82, 14)
        Me.DTPFechaCobro.Name = "DTPFechaCobro"
        Me.DTPFechaCobro.Size = New System.Drawing.Size(97, 20)
        Me.DTPFechaCobro.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 691
        Me.Label21.Text = "Fecha Pago"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(113, 249)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(108, 13)
        Me.Label22.TabIndex = 707
        Me.Label22.Text = "Informacion de Cobro"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 181)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(134, 13)
        Me.Label23.TabIndex = 718
        Me.Label23.Text = "Informacion de Movimiento"
        '
        'FormVITesoreriaE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(879, 428)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.PanelCobro)
        Me.Controls.Add(Me.txtIdDetFinanciamiento)
        Me.Controls.Add(Me.PanelDetalle)
        Me.Controls.Add(Me.TxtIdFinanciamiento)
        Me.Controls.Add(Me.TxtIdAdmin)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.TxtIdTesoreria)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonNotas)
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
        Me.Name = "FormVITesoreriaE"
        Me.Text = "Tesoreria"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDetalle.ResumeLayout(False)
        Me.PanelDetalle.PerformLayout()
        Me.PanelCobro.ResumeLayout(False)
        Me.PanelCobro.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreProy As System.Windows.Forms.TextBox
    Friend WithEvents DTPFEmision As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonEstado As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents TxtIdCot As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdTesoreria As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonAprobado As System.Windows.Forms.Button
    Friend WithEvents ButtonEnviar As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents TxtIdReserva As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNroAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TxttotalUf As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdFinanciamiento As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PanelDetalle As System.Windows.Forms.Panel
    Friend WithEvents TxtTotalpeso As System.Windows.Forms.TextBox
    Friend WithEvents txtIdDetFinanciamiento As System.Windows.Forms.TextBox
    Friend WithEvents totalUF As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DTPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents comboTipoFinanciamiento As System.Windows.Forms.ComboBox
    Friend WithEvents PanelCobro As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtparidadcobro As System.Windows.Forms.TextBox
    Friend WithEvents txttotalpesoscobro As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txttotalcobrouf As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaCobro As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtMontodoc As System.Windows.Forms.TextBox
    Friend WithEvents txttipodoc As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaFichas As System.Windows.Forms.Button
    Friend WithEvents TxtNumDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtbancodoc As System.Windows.Forms.TextBox
    Friend WithEvents Buttonayudabancos As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtformapago As System.Windows.Forms.TextBox
    Friend WithEvents txtSaldoPagar As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
End Class
