<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEMaqRepartir
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEMaqRepartir))
        Me.TxtIdCabeza = New System.Windows.Forms.TextBox
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TxtNombrePartidaAct = New System.Windows.Forms.TextBox
        Me.TxtPartidaAct = New System.Windows.Forms.TextBox
        Me.TxtNombreAreaAct = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtCodigoAreaAct = New System.Windows.Forms.TextBox
        Me.ButtonRepartir = New System.Windows.Forms.Button
        Me.TxtSaldo = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.TxtCantidadAct = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtIdDetAct = New System.Windows.Forms.TextBox
        Me.ButtonElimina6 = New System.Windows.Forms.Button
        Me.ButtonElimina5 = New System.Windows.Forms.Button
        Me.ButtonElimina4 = New System.Windows.Forms.Button
        Me.ButtonElimina3 = New System.Windows.Forms.Button
        Me.ButtonElimina2 = New System.Windows.Forms.Button
        Me.ButtonElimina1 = New System.Windows.Forms.Button
        Me.TxtIdDet6 = New System.Windows.Forms.TextBox
        Me.TxtIdDet5 = New System.Windows.Forms.TextBox
        Me.TxtIdDet4 = New System.Windows.Forms.TextBox
        Me.TxtIdDet3 = New System.Windows.Forms.TextBox
        Me.TxtIdDet2 = New System.Windows.Forms.TextBox
        Me.TxtIdDet1 = New System.Windows.Forms.TextBox
        Me.TxtPartida6 = New System.Windows.Forms.TextBox
        Me.TxtPartida5 = New System.Windows.Forms.TextBox
        Me.TxtPartida4 = New System.Windows.Forms.TextBox
        Me.TxtPartida3 = New System.Windows.Forms.TextBox
        Me.TxtPartida2 = New System.Windows.Forms.TextBox
        Me.TxtPartida1 = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea6 = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea5 = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea4 = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea3 = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea2 = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea1 = New System.Windows.Forms.TextBox
        Me.TxtNombrePartida6 = New System.Windows.Forms.TextBox
        Me.TxtNombreArea6 = New System.Windows.Forms.TextBox
        Me.TxtCantidad6 = New System.Windows.Forms.TextBox
        Me.TxtNombrePartida5 = New System.Windows.Forms.TextBox
        Me.TxtNombreArea5 = New System.Windows.Forms.TextBox
        Me.TxtCantidad5 = New System.Windows.Forms.TextBox
        Me.TxtNombrePartida4 = New System.Windows.Forms.TextBox
        Me.TxtNombreArea4 = New System.Windows.Forms.TextBox
        Me.TxtCantidad4 = New System.Windows.Forms.TextBox
        Me.TxtNombrePartida3 = New System.Windows.Forms.TextBox
        Me.TxtNombreArea3 = New System.Windows.Forms.TextBox
        Me.TxtCantidad3 = New System.Windows.Forms.TextBox
        Me.TxtNombrePartida2 = New System.Windows.Forms.TextBox
        Me.TxtNombreArea2 = New System.Windows.Forms.TextBox
        Me.TxtCantidad2 = New System.Windows.Forms.TextBox
        Me.TxtNombrePartida1 = New System.Windows.Forms.TextBox
        Me.TxtNombreArea1 = New System.Windows.Forms.TextBox
        Me.TxtCantidad1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtPartida = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTodo = New System.Windows.Forms.TextBox
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.txtpu = New System.Windows.Forms.TextBox
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtIdCabeza
        '
        Me.TxtIdCabeza.Location = New System.Drawing.Point(62, 48)
        Me.TxtIdCabeza.Name = "TxtIdCabeza"
        Me.TxtIdCabeza.ReadOnly = True
        Me.TxtIdCabeza.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdCabeza.TabIndex = 262
        Me.TxtIdCabeza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdCabeza.Visible = False
        '
        'TxtIdDetalle
        '
        Me.TxtIdDetalle.Location = New System.Drawing.Point(3, 48)
        Me.TxtIdDetalle.Name = "TxtIdDetalle"
        Me.TxtIdDetalle.ReadOnly = True
        Me.TxtIdDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdDetalle.TabIndex = 236
        Me.TxtIdDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdDetalle.Visible = False
        '
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(132, 48)
        Me.TxtIdDet.MaxLength = 10
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.ReadOnly = True
        Me.TxtIdDet.Size = New System.Drawing.Size(42, 20)
        Me.TxtIdDet.TabIndex = 273
        Me.TxtIdDet.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(198, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(326, 23)
        Me.Label12.TabIndex = 288
        Me.Label12.Text = "Consumo Maquinaria Repartir Linea"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(553, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(485, 45)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 278
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(606, 29)
        Me.PictureBox3.TabIndex = 289
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(606, 45)
        Me.PictureBox2.TabIndex = 287
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 518)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(619, 33)
        Me.PictureBox1.TabIndex = 286
        Me.PictureBox1.TabStop = False
        '
        'TxtNombrePartidaAct
        '
        Me.TxtNombrePartidaAct.Location = New System.Drawing.Point(189, 292)
        Me.TxtNombrePartidaAct.MaxLength = 10
        Me.TxtNombrePartidaAct.Name = "TxtNombrePartidaAct"
        Me.TxtNombrePartidaAct.ReadOnly = True
        Me.TxtNombrePartidaAct.Size = New System.Drawing.Size(230, 20)
        Me.TxtNombrePartidaAct.TabIndex = 416
        '
        'TxtPartidaAct
        '
        Me.TxtPartidaAct.Location = New System.Drawing.Point(110, 292)
        Me.TxtPartidaAct.MaxLength = 10
        Me.TxtPartidaAct.Name = "TxtPartidaAct"
        Me.TxtPartidaAct.ReadOnly = True
        Me.TxtPartidaAct.Size = New System.Drawing.Size(73, 20)
        Me.TxtPartidaAct.TabIndex = 415
        '
        'TxtNombreAreaAct
        '
        Me.TxtNombreAreaAct.Location = New System.Drawing.Point(189, 266)
        Me.TxtNombreAreaAct.MaxLength = 10
        Me.TxtNombreAreaAct.Name = "TxtNombreAreaAct"
        Me.TxtNombreAreaAct.ReadOnly = True
        Me.TxtNombreAreaAct.Size = New System.Drawing.Size(190, 20)
        Me.TxtNombreAreaAct.TabIndex = 414
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 269)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 413
        Me.Label10.Text = "Area/Partida"
        '
        'TxtCodigoAreaAct
        '
        Me.TxtCodigoAreaAct.Location = New System.Drawing.Point(110, 266)
        Me.TxtCodigoAreaAct.MaxLength = 10
        Me.TxtCodigoAreaAct.Name = "TxtCodigoAreaAct"
        Me.TxtCodigoAreaAct.ReadOnly = True
        Me.TxtCodigoAreaAct.Size = New System.Drawing.Size(73, 20)
        Me.TxtCodigoAreaAct.TabIndex = 412
        '
        'ButtonRepartir
        '
        Me.ButtonRepartir.Location = New System.Drawing.Point(457, 240)
        Me.ButtonRepartir.Name = "ButtonRepartir"
        Me.ButtonRepartir.Size = New System.Drawing.Size(117, 21)
        Me.ButtonRepartir.TabIndex = 411
        Me.ButtonRepartir.Text = "Repartir"
        Me.ButtonRepartir.UseVisualStyleBackColor = True
        '
        'TxtSaldo
        '
        Me.TxtSaldo.Location = New System.Drawing.Point(510, 267)
        Me.TxtSaldo.MaxLength = 15
        Me.TxtSaldo.Name = "TxtSaldo"
        Me.TxtSaldo.ReadOnly = True
        Me.TxtSaldo.Size = New System.Drawing.Size(64, 20)
        Me.TxtSaldo.TabIndex = 410
        Me.TxtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(421, 270)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 13)
        Me.Label15.TabIndex = 409
        Me.Label15.Text = "Saldo a Repartir"
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(381, 266)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 408
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'TxtCantidadAct
        '
        Me.TxtCantidadAct.Location = New System.Drawing.Point(510, 293)
        Me.TxtCantidadAct.MaxLength = 15
        Me.TxtCantidadAct.Name = "TxtCantidadAct"
        Me.TxtCantidadAct.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidadAct.TabIndex = 407
        Me.TxtCantidadAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(452, 295)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 406
        Me.Label13.Text = "Cantidad"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 240)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 13)
        Me.Label14.TabIndex = 405
        Me.Label14.Text = "Reemplazar por :"
        '
        'TxtIdDetAct
        '
        Me.TxtIdDetAct.Location = New System.Drawing.Point(95, 292)
        Me.TxtIdDetAct.MaxLength = 10
        Me.TxtIdDetAct.Name = "TxtIdDetAct"
        Me.TxtIdDetAct.ReadOnly = True
        Me.TxtIdDetAct.Size = New System.Drawing.Size(42, 20)
        Me.TxtIdDetAct.TabIndex = 417
        Me.TxtIdDetAct.Visible = False
        '
        'ButtonElimina6
        '
        Me.ButtonElimina6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina6.Location = New System.Drawing.Point(558, 490)
        Me.ButtonElimina6.Name = "ButtonElimina6"
        Me.ButtonElimina6.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina6.TabIndex = 463
        Me.ButtonElimina6.Text = "X"
        Me.ButtonElimina6.UseVisualStyleBackColor = True
        '
        'ButtonElimina5
        '
        Me.ButtonElimina5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina5.Location = New System.Drawing.Point(558, 465)
        Me.ButtonElimina5.Name = "ButtonElimina5"
        Me.ButtonElimina5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina5.TabIndex = 462
        Me.ButtonElimina5.Text = "X"
        Me.ButtonElimina5.UseVisualStyleBackColor = True
        '
        'ButtonElimina4
        '
        Me.ButtonElimina4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina4.Location = New System.Drawing.Point(558, 440)
        Me.ButtonElimina4.Name = "ButtonElimina4"
        Me.ButtonElimina4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina4.TabIndex = 461
        Me.ButtonElimina4.Text = "X"
        Me.ButtonElimina4.UseVisualStyleBackColor = True
        '
        'ButtonElimina3
        '
        Me.ButtonElimina3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina3.Location = New System.Drawing.Point(558, 414)
        Me.ButtonElimina3.Name = "ButtonElimina3"
        Me.ButtonElimina3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina3.TabIndex = 460
        Me.ButtonElimina3.Text = "X"
        Me.ButtonElimina3.UseVisualStyleBackColor = True
        '
        'ButtonElimina2
        '
        Me.ButtonElimina2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina2.Location = New System.Drawing.Point(558, 388)
        Me.ButtonElimina2.Name = "ButtonElimina2"
        Me.ButtonElimina2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina2.TabIndex = 459
        Me.ButtonElimina2.Text = "X"
        Me.ButtonElimina2.UseVisualStyleBackColor = True
        '
        'ButtonElimina1
        '
        Me.ButtonElimina1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina1.Location = New System.Drawing.Point(558, 361)
        Me.ButtonElimina1.Name = "ButtonElimina1"
        Me.ButtonElimina1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina1.TabIndex = 458
        Me.ButtonElimina1.Text = "X"
        Me.ButtonElimina1.UseVisualStyleBackColor = True
        '
        'TxtIdDet6
        '
        Me.TxtIdDet6.Location = New System.Drawing.Point(554, 491)
        Me.TxtIdDet6.MaxLength = 10
        Me.TxtIdDet6.Name = "TxtIdDet6"
        Me.TxtIdDet6.ReadOnly = True
        Me.TxtIdDet6.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet6.TabIndex = 457
        Me.TxtIdDet6.Visible = False
        '
        'TxtIdDet5
        '
        Me.TxtIdDet5.Location = New System.Drawing.Point(554, 465)
        Me.TxtIdDet5.MaxLength = 10
        Me.TxtIdDet5.Name = "TxtIdDet5"
        Me.TxtIdDet5.ReadOnly = True
        Me.TxtIdDet5.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet5.TabIndex = 456
        Me.TxtIdDet5.Visible = False
        '
        'TxtIdDet4
        '
        Me.TxtIdDet4.Location = New System.Drawing.Point(554, 439)
        Me.TxtIdDet4.MaxLength = 10
        Me.TxtIdDet4.Name = "TxtIdDet4"
        Me.TxtIdDet4.ReadOnly = True
        Me.TxtIdDet4.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet4.TabIndex = 455
        Me.TxtIdDet4.Visible = False
        '
        'TxtIdDet3
        '
        Me.TxtIdDet3.Location = New System.Drawing.Point(554, 413)
        Me.TxtIdDet3.MaxLength = 10
        Me.TxtIdDet3.Name = "TxtIdDet3"
        Me.TxtIdDet3.ReadOnly = True
        Me.TxtIdDet3.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet3.TabIndex = 454
        Me.TxtIdDet3.Visible = False
        '
        'TxtIdDet2
        '
        Me.TxtIdDet2.Location = New System.Drawing.Point(553, 387)
        Me.TxtIdDet2.MaxLength = 10
        Me.TxtIdDet2.Name = "TxtIdDet2"
        Me.TxtIdDet2.ReadOnly = True
        Me.TxtIdDet2.Size = New System.Drawing.Size(26, 20)
        Me.TxtIdDet2.TabIndex = 453
        '
        'TxtIdDet1
        '
        Me.TxtIdDet1.Location = New System.Drawing.Point(553, 361)
        Me.TxtIdDet1.MaxLength = 10
        Me.TxtIdDet1.Name = "TxtIdDet1"
        Me.TxtIdDet1.ReadOnly = True
        Me.TxtIdDet1.Size = New System.Drawing.Size(24, 20)
        Me.TxtIdDet1.TabIndex = 452
        '
        'TxtPartida6
        '
        Me.TxtPartida6.Location = New System.Drawing.Point(309, 491)
        Me.TxtPartida6.MaxLength = 10
        Me.TxtPartida6.Name = "TxtPartida6"
        Me.TxtPartida6.ReadOnly = True
        Me.TxtPartida6.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida6.TabIndex = 451
        Me.TxtPartida6.Visible = False
        '
        'TxtPartida5
        '
        Me.TxtPartida5.Location = New System.Drawing.Point(309, 465)
        Me.TxtPartida5.MaxLength = 10
        Me.TxtPartida5.Name = "TxtPartida5"
        Me.TxtPartida5.ReadOnly = True
        Me.TxtPartida5.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida5.TabIndex = 450
        Me.TxtPartida5.Visible = False
        '
        'TxtPartida4
        '
        Me.TxtPartida4.Location = New System.Drawing.Point(309, 439)
        Me.TxtPartida4.MaxLength = 10
        Me.TxtPartida4.Name = "TxtPartida4"
        Me.TxtPartida4.ReadOnly = True
        Me.TxtPartida4.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida4.TabIndex = 449
        Me.TxtPartida4.Visible = False
        '
        'TxtPartida3
        '
        Me.TxtPartida3.Location = New System.Drawing.Point(309, 413)
        Me.TxtPartida3.MaxLength = 10
        Me.TxtPartida3.Name = "TxtPartida3"
        Me.TxtPartida3.ReadOnly = True
        Me.TxtPartida3.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida3.TabIndex = 448
        Me.TxtPartida3.Visible = False
        '
        'TxtPartida2
        '
        Me.TxtPartida2.Location = New System.Drawing.Point(309, 387)
        Me.TxtPartida2.MaxLength = 10
        Me.TxtPartida2.Name = "TxtPartida2"
        Me.TxtPartida2.ReadOnly = True
        Me.TxtPartida2.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida2.TabIndex = 447
        Me.TxtPartida2.Visible = False
        '
        'TxtPartida1
        '
        Me.TxtPartida1.Location = New System.Drawing.Point(309, 361)
        Me.TxtPartida1.MaxLength = 10
        Me.TxtPartida1.Name = "TxtPartida1"
        Me.TxtPartida1.ReadOnly = True
        Me.TxtPartida1.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida1.TabIndex = 446
        Me.TxtPartida1.Visible = False
        '
        'TxtCodigoArea6
        '
        Me.TxtCodigoArea6.Location = New System.Drawing.Point(96, 491)
        Me.TxtCodigoArea6.MaxLength = 10
        Me.TxtCodigoArea6.Name = "TxtCodigoArea6"
        Me.TxtCodigoArea6.ReadOnly = True
        Me.TxtCodigoArea6.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea6.TabIndex = 445
        Me.TxtCodigoArea6.Visible = False
        '
        'TxtCodigoArea5
        '
        Me.TxtCodigoArea5.Location = New System.Drawing.Point(96, 465)
        Me.TxtCodigoArea5.MaxLength = 10
        Me.TxtCodigoArea5.Name = "TxtCodigoArea5"
        Me.TxtCodigoArea5.ReadOnly = True
        Me.TxtCodigoArea5.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea5.TabIndex = 444
        Me.TxtCodigoArea5.Visible = False
        '
        'TxtCodigoArea4
        '
        Me.TxtCodigoArea4.Location = New System.Drawing.Point(96, 439)
        Me.TxtCodigoArea4.MaxLength = 10
        Me.TxtCodigoArea4.Name = "TxtCodigoArea4"
        Me.TxtCodigoArea4.ReadOnly = True
        Me.TxtCodigoArea4.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea4.TabIndex = 443
        Me.TxtCodigoArea4.Visible = False
        '
        'TxtCodigoArea3
        '
        Me.TxtCodigoArea3.Location = New System.Drawing.Point(96, 413)
        Me.TxtCodigoArea3.MaxLength = 10
        Me.TxtCodigoArea3.Name = "TxtCodigoArea3"
        Me.TxtCodigoArea3.ReadOnly = True
        Me.TxtCodigoArea3.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea3.TabIndex = 442
        Me.TxtCodigoArea3.Visible = False
        '
        'TxtCodigoArea2
        '
        Me.TxtCodigoArea2.Location = New System.Drawing.Point(96, 387)
        Me.TxtCodigoArea2.MaxLength = 10
        Me.TxtCodigoArea2.Name = "TxtCodigoArea2"
        Me.TxtCodigoArea2.ReadOnly = True
        Me.TxtCodigoArea2.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea2.TabIndex = 441
        Me.TxtCodigoArea2.Visible = False
        '
        'TxtCodigoArea1
        '
        Me.TxtCodigoArea1.Location = New System.Drawing.Point(96, 361)
        Me.TxtCodigoArea1.MaxLength = 10
        Me.TxtCodigoArea1.Name = "TxtCodigoArea1"
        Me.TxtCodigoArea1.ReadOnly = True
        Me.TxtCodigoArea1.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea1.TabIndex = 440
        Me.TxtCodigoArea1.Visible = False
        '
        'TxtNombrePartida6
        '
        Me.TxtNombrePartida6.Location = New System.Drawing.Point(312, 491)
        Me.TxtNombrePartida6.MaxLength = 10
        Me.TxtNombrePartida6.Name = "TxtNombrePartida6"
        Me.TxtNombrePartida6.ReadOnly = True
        Me.TxtNombrePartida6.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida6.TabIndex = 439
        '
        'TxtNombreArea6
        '
        Me.TxtNombreArea6.Location = New System.Drawing.Point(102, 491)
        Me.TxtNombreArea6.MaxLength = 30
        Me.TxtNombreArea6.Name = "TxtNombreArea6"
        Me.TxtNombreArea6.ReadOnly = True
        Me.TxtNombreArea6.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea6.TabIndex = 438
        '
        'TxtCantidad6
        '
        Me.TxtCantidad6.Location = New System.Drawing.Point(26, 491)
        Me.TxtCantidad6.MaxLength = 15
        Me.TxtCantidad6.Name = "TxtCantidad6"
        Me.TxtCantidad6.ReadOnly = True
        Me.TxtCantidad6.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad6.TabIndex = 437
        Me.TxtCantidad6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNombrePartida5
        '
        Me.TxtNombrePartida5.Location = New System.Drawing.Point(312, 465)
        Me.TxtNombrePartida5.MaxLength = 10
        Me.TxtNombrePartida5.Name = "TxtNombrePartida5"
        Me.TxtNombrePartida5.ReadOnly = True
        Me.TxtNombrePartida5.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida5.TabIndex = 436
        '
        'TxtNombreArea5
        '
        Me.TxtNombreArea5.Location = New System.Drawing.Point(102, 465)
        Me.TxtNombreArea5.MaxLength = 50
        Me.TxtNombreArea5.Name = "TxtNombreArea5"
        Me.TxtNombreArea5.ReadOnly = True
        Me.TxtNombreArea5.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea5.TabIndex = 435
        '
        'TxtCantidad5
        '
        Me.TxtCantidad5.Location = New System.Drawing.Point(26, 465)
        Me.TxtCantidad5.MaxLength = 15
        Me.TxtCantidad5.Name = "TxtCantidad5"
        Me.TxtCantidad5.ReadOnly = True
        Me.TxtCantidad5.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad5.TabIndex = 434
        Me.TxtCantidad5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNombrePartida4
        '
        Me.TxtNombrePartida4.Location = New System.Drawing.Point(312, 439)
        Me.TxtNombrePartida4.MaxLength = 10
        Me.TxtNombrePartida4.Name = "TxtNombrePartida4"
        Me.TxtNombrePartida4.ReadOnly = True
        Me.TxtNombrePartida4.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida4.TabIndex = 433
        '
        'TxtNombreArea4
        '
        Me.TxtNombreArea4.Location = New System.Drawing.Point(102, 439)
        Me.TxtNombreArea4.MaxLength = 50
        Me.TxtNombreArea4.Name = "TxtNombreArea4"
        Me.TxtNombreArea4.ReadOnly = True
        Me.TxtNombreArea4.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea4.TabIndex = 432
        '
        'TxtCantidad4
        '
        Me.TxtCantidad4.Location = New System.Drawing.Point(26, 439)
        Me.TxtCantidad4.MaxLength = 15
        Me.TxtCantidad4.Name = "TxtCantidad4"
        Me.TxtCantidad4.ReadOnly = True
        Me.TxtCantidad4.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad4.TabIndex = 431
        Me.TxtCantidad4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNombrePartida3
        '
        Me.TxtNombrePartida3.Location = New System.Drawing.Point(312, 413)
        Me.TxtNombrePartida3.MaxLength = 10
        Me.TxtNombrePartida3.Name = "TxtNombrePartida3"
        Me.TxtNombrePartida3.ReadOnly = True
        Me.TxtNombrePartida3.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida3.TabIndex = 430
        '
        'TxtNombreArea3
        '
        Me.TxtNombreArea3.Location = New System.Drawing.Point(102, 413)
        Me.TxtNombreArea3.MaxLength = 50
        Me.TxtNombreArea3.Name = "TxtNombreArea3"
        Me.TxtNombreArea3.ReadOnly = True
        Me.TxtNombreArea3.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea3.TabIndex = 429
        '
        'TxtCantidad3
        '
        Me.TxtCantidad3.Location = New System.Drawing.Point(26, 413)
        Me.TxtCantidad3.MaxLength = 15
        Me.TxtCantidad3.Name = "TxtCantidad3"
        Me.TxtCantidad3.ReadOnly = True
        Me.TxtCantidad3.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad3.TabIndex = 428
        Me.TxtCantidad3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNombrePartida2
        '
        Me.TxtNombrePartida2.Location = New System.Drawing.Point(312, 387)
        Me.TxtNombrePartida2.MaxLength = 10
        Me.TxtNombrePartida2.Name = "TxtNombrePartida2"
        Me.TxtNombrePartida2.ReadOnly = True
        Me.TxtNombrePartida2.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida2.TabIndex = 427
        '
        'TxtNombreArea2
        '
        Me.TxtNombreArea2.Location = New System.Drawing.Point(102, 387)
        Me.TxtNombreArea2.MaxLength = 50
        Me.TxtNombreArea2.Name = "TxtNombreArea2"
        Me.TxtNombreArea2.ReadOnly = True
        Me.TxtNombreArea2.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea2.TabIndex = 426
        '
        'TxtCantidad2
        '
        Me.TxtCantidad2.Location = New System.Drawing.Point(26, 387)
        Me.TxtCantidad2.MaxLength = 15
        Me.TxtCantidad2.Name = "TxtCantidad2"
        Me.TxtCantidad2.ReadOnly = True
        Me.TxtCantidad2.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad2.TabIndex = 425
        Me.TxtCantidad2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNombrePartida1
        '
        Me.TxtNombrePartida1.Location = New System.Drawing.Point(312, 361)
        Me.TxtNombrePartida1.MaxLength = 10
        Me.TxtNombrePartida1.Name = "TxtNombrePartida1"
        Me.TxtNombrePartida1.ReadOnly = True
        Me.TxtNombrePartida1.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida1.TabIndex = 424
        '
        'TxtNombreArea1
        '
        Me.TxtNombreArea1.Location = New System.Drawing.Point(102, 361)
        Me.TxtNombreArea1.MaxLength = 50
        Me.TxtNombreArea1.Name = "TxtNombreArea1"
        Me.TxtNombreArea1.ReadOnly = True
        Me.TxtNombreArea1.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea1.TabIndex = 423
        '
        'TxtCantidad1
        '
        Me.TxtCantidad1.Location = New System.Drawing.Point(26, 361)
        Me.TxtCantidad1.MaxLength = 15
        Me.TxtCantidad1.Name = "TxtCantidad1"
        Me.TxtCantidad1.ReadOnly = True
        Me.TxtCantidad1.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad1.TabIndex = 422
        Me.TxtCantidad1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(99, 345)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 420
        Me.Label9.Text = "Area"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(309, 345)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 421
        Me.Label4.Text = "Partida"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 345)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 419
        Me.Label8.Text = "Cantidad"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 324)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 418
        Me.Label2.Text = "Resultado"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtPartida)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtCantidad)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtTodo)
        Me.Panel1.Controls.Add(Me.TxtNombrePartida)
        Me.Panel1.Controls.Add(Me.TxtNombreArea)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtCodigoArea)
        Me.Panel1.Location = New System.Drawing.Point(5, 86)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(581, 142)
        Me.Panel1.TabIndex = 466
        '
        'txtPartida
        '
        Me.txtPartida.Location = New System.Drawing.Point(89, 84)
        Me.txtPartida.MaxLength = 10
        Me.txtPartida.Name = "txtPartida"
        Me.txtPartida.ReadOnly = True
        Me.txtPartida.Size = New System.Drawing.Size(106, 20)
        Me.txtPartida.TabIndex = 416
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 336
        Me.Label3.Text = "Partida"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(27, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 335
        Me.Label7.Text = "Cantidad"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(89, 113)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.ReadOnly = True
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 334
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 333
        Me.Label1.Text = "Maquina"
        '
        'txtTodo
        '
        Me.txtTodo.Location = New System.Drawing.Point(85, 6)
        Me.txtTodo.MaxLength = 20
        Me.txtTodo.Multiline = True
        Me.txtTodo.Name = "txtTodo"
        Me.txtTodo.ReadOnly = True
        Me.txtTodo.Size = New System.Drawing.Size(465, 50)
        Me.txtTodo.TabIndex = 332
        '
        'TxtNombrePartida
        '
        Me.TxtNombrePartida.Location = New System.Drawing.Point(206, 84)
        Me.TxtNombrePartida.MaxLength = 10
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.ReadOnly = True
        Me.TxtNombrePartida.Size = New System.Drawing.Size(329, 20)
        Me.TxtNombrePartida.TabIndex = 259
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(206, 62)
        Me.TxtNombreArea.MaxLength = 10
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(329, 20)
        Me.TxtNombreArea.TabIndex = 257
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(41, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 256
        Me.Label6.Text = "Area"
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(89, 62)
        Me.TxtCodigoArea.MaxLength = 10
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(106, 20)
        Me.TxtCodigoArea.TabIndex = 255
        '
        'txtpu
        '
        Me.txtpu.Location = New System.Drawing.Point(197, 49)
        Me.txtpu.MaxLength = 15
        Me.txtpu.Name = "txtpu"
        Me.txtpu.ReadOnly = True
        Me.txtpu.Size = New System.Drawing.Size(106, 20)
        Me.txtpu.TabIndex = 417
        Me.txtpu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtpu.Visible = False
        '
        'FormEMaqRepartir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 552)
        Me.Controls.Add(Me.txtpu)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonElimina6)
        Me.Controls.Add(Me.ButtonElimina5)
        Me.Controls.Add(Me.ButtonElimina4)
        Me.Controls.Add(Me.ButtonElimina3)
        Me.Controls.Add(Me.ButtonElimina2)
        Me.Controls.Add(Me.ButtonElimina1)
        Me.Controls.Add(Me.TxtIdDet6)
        Me.Controls.Add(Me.TxtIdDet5)
        Me.Controls.Add(Me.TxtIdDet4)
        Me.Controls.Add(Me.TxtIdDet3)
        Me.Controls.Add(Me.TxtIdDet2)
        Me.Controls.Add(Me.TxtIdDet1)
        Me.Controls.Add(Me.TxtPartida6)
        Me.Controls.Add(Me.TxtPartida5)
        Me.Controls.Add(Me.TxtPartida4)
        Me.Controls.Add(Me.TxtPartida3)
        Me.Controls.Add(Me.TxtPartida2)
        Me.Controls.Add(Me.TxtPartida1)
        Me.Controls.Add(Me.TxtCodigoArea6)
        Me.Controls.Add(Me.TxtCodigoArea5)
        Me.Controls.Add(Me.TxtCodigoArea4)
        Me.Controls.Add(Me.TxtCodigoArea3)
        Me.Controls.Add(Me.TxtCodigoArea2)
        Me.Controls.Add(Me.TxtCodigoArea1)
        Me.Controls.Add(Me.TxtNombrePartida6)
        Me.Controls.Add(Me.TxtNombreArea6)
        Me.Controls.Add(Me.TxtCantidad6)
        Me.Controls.Add(Me.TxtNombrePartida5)
        Me.Controls.Add(Me.TxtNombreArea5)
        Me.Controls.Add(Me.TxtCantidad5)
        Me.Controls.Add(Me.TxtNombrePartida4)
        Me.Controls.Add(Me.TxtNombreArea4)
        Me.Controls.Add(Me.TxtCantidad4)
        Me.Controls.Add(Me.TxtNombrePartida3)
        Me.Controls.Add(Me.TxtNombreArea3)
        Me.Controls.Add(Me.TxtCantidad3)
        Me.Controls.Add(Me.TxtNombrePartida2)
        Me.Controls.Add(Me.TxtNombreArea2)
        Me.Controls.Add(Me.TxtCantidad2)
        Me.Controls.Add(Me.TxtNombrePartida1)
        Me.Controls.Add(Me.TxtNombreArea1)
        Me.Controls.Add(Me.TxtCantidad1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtNombrePartidaAct)
        Me.Controls.Add(Me.TxtPartidaAct)
        Me.Controls.Add(Me.TxtNombreAreaAct)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtCodigoAreaAct)
        Me.Controls.Add(Me.ButtonRepartir)
        Me.Controls.Add(Me.TxtSaldo)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.Controls.Add(Me.TxtCantidadAct)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtIdDetAct)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtIdCabeza)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.TxtIdDetalle)
        Me.Controls.Add(Me.TxtIdDet)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEMaqRepartir"
        Me.Text = "Consumo Maquinaria - Repartir Linea"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtIdDetalle As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents TxtIdCabeza As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePartidaAct As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartidaAct As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreAreaAct As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoAreaAct As System.Windows.Forms.TextBox
    Friend WithEvents ButtonRepartir As System.Windows.Forms.Button
    Friend WithEvents TxtSaldo As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaAreaPartida As System.Windows.Forms.Button
    Friend WithEvents TxtCantidadAct As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtIdDetAct As System.Windows.Forms.TextBox
    Friend WithEvents ButtonElimina6 As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina5 As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina4 As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina3 As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina2 As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina1 As System.Windows.Forms.Button
    Friend WithEvents TxtIdDet6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombrePartida6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombrePartida5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombrePartida4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombrePartida3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombrePartida2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombrePartida1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTodo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPartida As System.Windows.Forms.TextBox
    Friend WithEvents txtpu As System.Windows.Forms.TextBox
End Class
