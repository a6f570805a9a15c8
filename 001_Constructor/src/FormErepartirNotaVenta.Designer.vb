<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormErepartirNotaVenta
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
        Me.ButtonElimina6 = New System.Windows.Forms.Button()
        Me.ButtonElimina5 = New System.Windows.Forms.Button()
        Me.ButtonElimina4 = New System.Windows.Forms.Button()
        Me.ButtonElimina3 = New System.Windows.Forms.Button()
        Me.ButtonElimina2 = New System.Windows.Forms.Button()
        Me.ButtonElimina1 = New System.Windows.Forms.Button()
        Me.TxtIdDet6 = New System.Windows.Forms.TextBox()
        Me.TxtIdDet5 = New System.Windows.Forms.TextBox()
        Me.TxtIdDet4 = New System.Windows.Forms.TextBox()
        Me.TxtIdDet3 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TxtDescripcionOC = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtIdNV = New System.Windows.Forms.TextBox()
        Me.ButtonRepartir = New System.Windows.Forms.Button()
        Me.TxtSaldo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ButtonAyudaNotaVenta = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtNumNV = New System.Windows.Forms.TextBox()
        Me.TxtCantidadAct = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtIdCabeza = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtDescripcion6 = New System.Windows.Forms.TextBox()
        Me.txtNroNV6 = New System.Windows.Forms.TextBox()
        Me.txtDescripcion5 = New System.Windows.Forms.TextBox()
        Me.txtDescripcion4 = New System.Windows.Forms.TextBox()
        Me.txtDescripcion3 = New System.Windows.Forms.TextBox()
        Me.txtDescripcion2 = New System.Windows.Forms.TextBox()
        Me.txtNroVN5 = New System.Windows.Forms.TextBox()
        Me.txtNroNV4 = New System.Windows.Forms.TextBox()
        Me.txtNroNV3 = New System.Windows.Forms.TextBox()
        Me.txtNroNV2 = New System.Windows.Forms.TextBox()
        Me.txtDescripcion1 = New System.Windows.Forms.TextBox()
        Me.txtNroNV1 = New System.Windows.Forms.TextBox()
        Me.TxtIdDet2 = New System.Windows.Forms.TextBox()
        Me.TxtIdDet1 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad6 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad5 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad4 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad3 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad2 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIdNV3 = New System.Windows.Forms.TextBox()
        Me.txtIdNV4 = New System.Windows.Forms.TextBox()
        Me.txtIdNV5 = New System.Windows.Forms.TextBox()
        Me.txtIdNV6 = New System.Windows.Forms.TextBox()
        Me.txtIdNV2 = New System.Windows.Forms.TextBox()
        Me.txtIdNV1 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonElimina6
        '
        Me.ButtonElimina6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina6.Location = New System.Drawing.Point(526, 176)
        Me.ButtonElimina6.Name = "ButtonElimina6"
        Me.ButtonElimina6.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina6.TabIndex = 301
        Me.ButtonElimina6.Text = "X"
        Me.ButtonElimina6.UseVisualStyleBackColor = True
        '
        'ButtonElimina5
        '
        Me.ButtonElimina5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina5.Location = New System.Drawing.Point(526, 151)
        Me.ButtonElimina5.Name = "ButtonElimina5"
        Me.ButtonElimina5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina5.TabIndex = 300
        Me.ButtonElimina5.Text = "X"
        Me.ButtonElimina5.UseVisualStyleBackColor = True
        '
        'ButtonElimina4
        '
        Me.ButtonElimina4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina4.Location = New System.Drawing.Point(526, 126)
        Me.ButtonElimina4.Name = "ButtonElimina4"
        Me.ButtonElimina4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina4.TabIndex = 299
        Me.ButtonElimina4.Text = "X"
        Me.ButtonElimina4.UseVisualStyleBackColor = True
        '
        'ButtonElimina3
        '
        Me.ButtonElimina3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina3.Location = New System.Drawing.Point(526, 100)
        Me.ButtonElimina3.Name = "ButtonElimina3"
        Me.ButtonElimina3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina3.TabIndex = 298
        Me.ButtonElimina3.Text = "X"
        Me.ButtonElimina3.UseVisualStyleBackColor = True
        '
        'ButtonElimina2
        '
        Me.ButtonElimina2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina2.Location = New System.Drawing.Point(526, 74)
        Me.ButtonElimina2.Name = "ButtonElimina2"
        Me.ButtonElimina2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina2.TabIndex = 297
        Me.ButtonElimina2.Text = "X"
        Me.ButtonElimina2.UseVisualStyleBackColor = True
        '
        'ButtonElimina1
        '
        Me.ButtonElimina1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina1.Location = New System.Drawing.Point(526, 47)
        Me.ButtonElimina1.Name = "ButtonElimina1"
        Me.ButtonElimina1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina1.TabIndex = 296
        Me.ButtonElimina1.Text = "X"
        Me.ButtonElimina1.UseVisualStyleBackColor = True
        '
        'TxtIdDet6
        '
        Me.TxtIdDet6.Location = New System.Drawing.Point(522, 177)
        Me.TxtIdDet6.MaxLength = 10
        Me.TxtIdDet6.Name = "TxtIdDet6"
        Me.TxtIdDet6.ReadOnly = True
        Me.TxtIdDet6.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet6.TabIndex = 295
        Me.TxtIdDet6.Visible = False
        '
        'TxtIdDet5
        '
        Me.TxtIdDet5.Location = New System.Drawing.Point(522, 151)
        Me.TxtIdDet5.MaxLength = 10
        Me.TxtIdDet5.Name = "TxtIdDet5"
        Me.TxtIdDet5.ReadOnly = True
        Me.TxtIdDet5.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet5.TabIndex = 294
        Me.TxtIdDet5.Visible = False
        '
        'TxtIdDet4
        '
        Me.TxtIdDet4.Location = New System.Drawing.Point(522, 125)
        Me.TxtIdDet4.MaxLength = 10
        Me.TxtIdDet4.Name = "TxtIdDet4"
        Me.TxtIdDet4.ReadOnly = True
        Me.TxtIdDet4.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet4.TabIndex = 293
        Me.TxtIdDet4.Visible = False
        '
        'TxtIdDet3
        '
        Me.TxtIdDet3.Location = New System.Drawing.Point(522, 99)
        Me.TxtIdDet3.MaxLength = 10
        Me.TxtIdDet3.Name = "TxtIdDet3"
        Me.TxtIdDet3.ReadOnly = True
        Me.TxtIdDet3.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet3.TabIndex = 292
        Me.TxtIdDet3.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.TxtDescripcionOC)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.txtIdNV)
        Me.Panel3.Controls.Add(Me.ButtonRepartir)
        Me.Panel3.Controls.Add(Me.TxtSaldo)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.ButtonAyudaNotaVenta)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.TxtNumNV)
        Me.Panel3.Controls.Add(Me.TxtCantidadAct)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Location = New System.Drawing.Point(3, 106)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(555, 96)
        Me.Panel3.TabIndex = 292
        '
        'TxtDescripcionOC
        '
        Me.TxtDescripcionOC.Location = New System.Drawing.Point(124, 62)
        Me.TxtDescripcionOC.MaxLength = 15
        Me.TxtDescripcionOC.Name = "TxtDescripcionOC"
        Me.TxtDescripcionOC.ReadOnly = True
        Me.TxtDescripcionOC.Size = New System.Drawing.Size(219, 20)
        Me.TxtDescripcionOC.TabIndex = 622
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(36, 65)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(63, 13)
        Me.Label35.TabIndex = 623
        Me.Label35.Text = "Descripción"
        '
        'txtIdNV
        '
        Me.txtIdNV.Location = New System.Drawing.Point(283, 37)
        Me.txtIdNV.MaxLength = 15
        Me.txtIdNV.Name = "txtIdNV"
        Me.txtIdNV.ReadOnly = True
        Me.txtIdNV.Size = New System.Drawing.Size(60, 20)
        Me.txtIdNV.TabIndex = 624
        Me.txtIdNV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdNV.Visible = False
        '
        'ButtonRepartir
        '
        Me.ButtonRepartir.Location = New System.Drawing.Point(409, 14)
        Me.ButtonRepartir.Name = "ButtonRepartir"
        Me.ButtonRepartir.Size = New System.Drawing.Size(117, 21)
        Me.ButtonRepartir.TabIndex = 266
        Me.ButtonRepartir.Text = "Repartir"
        Me.ButtonRepartir.UseVisualStyleBackColor = True
        '
        'TxtSaldo
        '
        Me.TxtSaldo.Location = New System.Drawing.Point(445, 41)
        Me.TxtSaldo.MaxLength = 15
        Me.TxtSaldo.Name = "TxtSaldo"
        Me.TxtSaldo.ReadOnly = True
        Me.TxtSaldo.Size = New System.Drawing.Size(81, 20)
        Me.TxtSaldo.TabIndex = 265
        Me.TxtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(356, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 13)
        Me.Label15.TabIndex = 264
        Me.Label15.Text = "Saldo a Repartir"
        '
        'ButtonAyudaNotaVenta
        '
        Me.ButtonAyudaNotaVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaNotaVenta.Location = New System.Drawing.Point(243, 38)
        Me.ButtonAyudaNotaVenta.Name = "ButtonAyudaNotaVenta"
        Me.ButtonAyudaNotaVenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaNotaVenta.TabIndex = 619
        Me.ButtonAyudaNotaVenta.Text = "?"
        Me.ButtonAyudaNotaVenta.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(36, 40)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 13)
        Me.Label34.TabIndex = 618
        Me.Label34.Text = "N° NV Asociada"
        '
        'TxtNumNV
        '
        Me.TxtNumNV.Location = New System.Drawing.Point(124, 37)
        Me.TxtNumNV.MaxLength = 15
        Me.TxtNumNV.Name = "TxtNumNV"
        Me.TxtNumNV.Size = New System.Drawing.Size(106, 20)
        Me.TxtNumNV.TabIndex = 617
        Me.TxtNumNV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidadAct
        '
        Me.TxtCantidadAct.Location = New System.Drawing.Point(445, 67)
        Me.TxtCantidadAct.MaxLength = 15
        Me.TxtCantidadAct.Name = "TxtCantidadAct"
        Me.TxtCantidadAct.Size = New System.Drawing.Size(81, 20)
        Me.TxtCantidadAct.TabIndex = 260
        Me.TxtCantidadAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(387, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 257
        Me.Label13.Text = "Cantidad"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 13)
        Me.Label14.TabIndex = 233
        Me.Label14.Text = "Reemplazar por :"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-296, 520)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(887, 38)
        Me.PictureBox1.TabIndex = 407
        Me.PictureBox1.TabStop = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(-3, 78)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(574, 434)
        Me.FlowLayoutPanel1.TabIndex = 412
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TxtIdCabeza)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.TxtUniEmbalaje)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtCantidad)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtUnidad)
        Me.Panel1.Controls.Add(Me.TxtIdDetalle)
        Me.Panel1.Controls.Add(Me.TxtIdRec)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(555, 97)
        Me.Panel1.TabIndex = 290
        '
        'TxtIdCabeza
        '
        Me.TxtIdCabeza.Location = New System.Drawing.Point(500, 11)
        Me.TxtIdCabeza.Name = "TxtIdCabeza"
        Me.TxtIdCabeza.ReadOnly = True
        Me.TxtIdCabeza.Size = New System.Drawing.Size(44, 20)
        Me.TxtIdCabeza.TabIndex = 262
        Me.TxtIdCabeza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdCabeza.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(219, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 261
        Me.Label11.Text = "Unidad Embalaje"
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(312, 59)
        Me.TxtUniEmbalaje.MaxLength = 10
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.ReadOnly = True
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(69, 20)
        Me.TxtUniEmbalaje.TabIndex = 260
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 242
        Me.Label7.Text = "Cantidad"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(103, 59)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.ReadOnly = True
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 241
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 230
        Me.Label3.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(103, 33)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(280, 20)
        Me.TxtNombre.TabIndex = 225
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(389, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 240
        Me.Label5.Text = "Unidad"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(441, 33)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(103, 20)
        Me.TxtUnidad.TabIndex = 239
        '
        'TxtIdDetalle
        '
        Me.TxtIdDetalle.Location = New System.Drawing.Point(441, 11)
        Me.TxtIdDetalle.Name = "TxtIdDetalle"
        Me.TxtIdDetalle.ReadOnly = True
        Me.TxtIdDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdDetalle.TabIndex = 236
        Me.TxtIdDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdDetalle.Visible = False
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(103, 7)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec.TabIndex = 215
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 228
        Me.Label1.Text = "Codigo Recurso"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.txtDescripcion6)
        Me.Panel4.Controls.Add(Me.txtNroNV6)
        Me.Panel4.Controls.Add(Me.txtDescripcion5)
        Me.Panel4.Controls.Add(Me.txtDescripcion4)
        Me.Panel4.Controls.Add(Me.txtDescripcion3)
        Me.Panel4.Controls.Add(Me.txtDescripcion2)
        Me.Panel4.Controls.Add(Me.txtNroVN5)
        Me.Panel4.Controls.Add(Me.txtNroNV4)
        Me.Panel4.Controls.Add(Me.txtNroNV3)
        Me.Panel4.Controls.Add(Me.txtNroNV2)
        Me.Panel4.Controls.Add(Me.txtDescripcion1)
        Me.Panel4.Controls.Add(Me.txtNroNV1)
        Me.Panel4.Controls.Add(Me.ButtonElimina6)
        Me.Panel4.Controls.Add(Me.ButtonElimina5)
        Me.Panel4.Controls.Add(Me.ButtonElimina4)
        Me.Panel4.Controls.Add(Me.ButtonElimina3)
        Me.Panel4.Controls.Add(Me.ButtonElimina2)
        Me.Panel4.Controls.Add(Me.ButtonElimina1)
        Me.Panel4.Controls.Add(Me.TxtIdDet6)
        Me.Panel4.Controls.Add(Me.TxtIdDet5)
        Me.Panel4.Controls.Add(Me.TxtIdDet4)
        Me.Panel4.Controls.Add(Me.TxtIdDet3)
        Me.Panel4.Controls.Add(Me.TxtIdDet2)
        Me.Panel4.Controls.Add(Me.TxtIdDet1)
        Me.Panel4.Controls.Add(Me.TxtCantidad6)
        Me.Panel4.Controls.Add(Me.TxtCantidad5)
        Me.Panel4.Controls.Add(Me.TxtCantidad4)
        Me.Panel4.Controls.Add(Me.TxtCantidad3)
        Me.Panel4.Controls.Add(Me.TxtCantidad2)
        Me.Panel4.Controls.Add(Me.TxtCantidad1)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.txtIdNV3)
        Me.Panel4.Controls.Add(Me.txtIdNV4)
        Me.Panel4.Controls.Add(Me.txtIdNV5)
        Me.Panel4.Controls.Add(Me.txtIdNV6)
        Me.Panel4.Controls.Add(Me.txtIdNV2)
        Me.Panel4.Controls.Add(Me.txtIdNV1)
        Me.Panel4.Location = New System.Drawing.Point(3, 208)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(555, 215)
        Me.Panel4.TabIndex = 291
        '
        'txtDescripcion6
        '
        Me.txtDescripcion6.Location = New System.Drawing.Point(222, 177)
        Me.txtDescripcion6.MaxLength = 15
        Me.txtDescripcion6.Name = "txtDescripcion6"
        Me.txtDescripcion6.ReadOnly = True
        Me.txtDescripcion6.Size = New System.Drawing.Size(298, 20)
        Me.txtDescripcion6.TabIndex = 633
        '
        'txtNroNV6
        '
        Me.txtNroNV6.Location = New System.Drawing.Point(94, 176)
        Me.txtNroNV6.MaxLength = 15
        Me.txtNroNV6.Name = "txtNroNV6"
        Me.txtNroNV6.ReadOnly = True
        Me.txtNroNV6.Size = New System.Drawing.Size(106, 20)
        Me.txtNroNV6.TabIndex = 632
        Me.txtNroNV6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescripcion5
        '
        Me.txtDescripcion5.Location = New System.Drawing.Point(222, 150)
        Me.txtDescripcion5.MaxLength = 15
        Me.txtDescripcion5.Name = "txtDescripcion5"
        Me.txtDescripcion5.ReadOnly = True
        Me.txtDescripcion5.Size = New System.Drawing.Size(298, 20)
        Me.txtDescripcion5.TabIndex = 631
        '
        'txtDescripcion4
        '
        Me.txtDescripcion4.Location = New System.Drawing.Point(222, 126)
        Me.txtDescripcion4.MaxLength = 15
        Me.txtDescripcion4.Name = "txtDescripcion4"
        Me.txtDescripcion4.ReadOnly = True
        Me.txtDescripcion4.Size = New System.Drawing.Size(298, 20)
        Me.txtDescripcion4.TabIndex = 630
        '
        'txtDescripcion3
        '
        Me.txtDescripcion3.Location = New System.Drawing.Point(222, 99)
        Me.txtDescripcion3.MaxLength = 15
        Me.txtDescripcion3.Name = "txtDescripcion3"
        Me.txtDescripcion3.ReadOnly = True
        Me.txtDescripcion3.Size = New System.Drawing.Size(298, 20)
        Me.txtDescripcion3.TabIndex = 629
        '
        'txtDescripcion2
        '
        Me.txtDescripcion2.Location = New System.Drawing.Point(222, 74)
        Me.txtDescripcion2.MaxLength = 15
        Me.txtDescripcion2.Name = "txtDescripcion2"
        Me.txtDescripcion2.ReadOnly = True
        Me.txtDescripcion2.Size = New System.Drawing.Size(298, 20)
        Me.txtDescripcion2.TabIndex = 628
        '
        'txtNroVN5
        '
        Me.txtNroVN5.Location = New System.Drawing.Point(94, 150)
        Me.txtNroVN5.MaxLength = 15
        Me.txtNroVN5.Name = "txtNroVN5"
        Me.txtNroVN5.ReadOnly = True
        Me.txtNroVN5.Size = New System.Drawing.Size(106, 20)
        Me.txtNroVN5.TabIndex = 627
        Me.txtNroVN5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNroNV4
        '
        Me.txtNroNV4.Location = New System.Drawing.Point(94, 125)
        Me.txtNroNV4.MaxLength = 15
        Me.txtNroNV4.Name = "txtNroNV4"
        Me.txtNroNV4.ReadOnly = True
        Me.txtNroNV4.Size = New System.Drawing.Size(106, 20)
        Me.txtNroNV4.TabIndex = 626
        Me.txtNroNV4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNroNV3
        '
        Me.txtNroNV3.Location = New System.Drawing.Point(94, 99)
        Me.txtNroNV3.MaxLength = 15
        Me.txtNroNV3.Name = "txtNroNV3"
        Me.txtNroNV3.ReadOnly = True
        Me.txtNroNV3.Size = New System.Drawing.Size(106, 20)
        Me.txtNroNV3.TabIndex = 625
        Me.txtNroNV3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNroNV2
        '
        Me.txtNroNV2.Location = New System.Drawing.Point(94, 73)
        Me.txtNroNV2.MaxLength = 15
        Me.txtNroNV2.Name = "txtNroNV2"
        Me.txtNroNV2.ReadOnly = True
        Me.txtNroNV2.Size = New System.Drawing.Size(106, 20)
        Me.txtNroNV2.TabIndex = 624
        Me.txtNroNV2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescripcion1
        '
        Me.txtDescripcion1.Location = New System.Drawing.Point(222, 47)
        Me.txtDescripcion1.MaxLength = 15
        Me.txtDescripcion1.Name = "txtDescripcion1"
        Me.txtDescripcion1.ReadOnly = True
        Me.txtDescripcion1.Size = New System.Drawing.Size(298, 20)
        Me.txtDescripcion1.TabIndex = 623
        '
        'txtNroNV1
        '
        Me.txtNroNV1.Location = New System.Drawing.Point(94, 46)
        Me.txtNroNV1.MaxLength = 15
        Me.txtNroNV1.Name = "txtNroNV1"
        Me.txtNroNV1.ReadOnly = True
        Me.txtNroNV1.Size = New System.Drawing.Size(106, 20)
        Me.txtNroNV1.TabIndex = 618
        Me.txtNroNV1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdDet2
        '
        Me.TxtIdDet2.Location = New System.Drawing.Point(522, 73)
        Me.TxtIdDet2.MaxLength = 10
        Me.TxtIdDet2.Name = "TxtIdDet2"
        Me.TxtIdDet2.ReadOnly = True
        Me.TxtIdDet2.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet2.TabIndex = 291
        Me.TxtIdDet2.Visible = False
        '
        'TxtIdDet1
        '
        Me.TxtIdDet1.Location = New System.Drawing.Point(522, 47)
        Me.TxtIdDet1.MaxLength = 10
        Me.TxtIdDet1.Name = "TxtIdDet1"
        Me.TxtIdDet1.ReadOnly = True
        Me.TxtIdDet1.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet1.TabIndex = 290
        Me.TxtIdDet1.Visible = False
        '
        'TxtCantidad6
        '
        Me.TxtCantidad6.Location = New System.Drawing.Point(18, 177)
        Me.TxtCantidad6.MaxLength = 15
        Me.TxtCantidad6.Name = "TxtCantidad6"
        Me.TxtCantidad6.ReadOnly = True
        Me.TxtCantidad6.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad6.TabIndex = 275
        Me.TxtCantidad6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidad5
        '
        Me.TxtCantidad5.Location = New System.Drawing.Point(18, 151)
        Me.TxtCantidad5.MaxLength = 15
        Me.TxtCantidad5.Name = "TxtCantidad5"
        Me.TxtCantidad5.ReadOnly = True
        Me.TxtCantidad5.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad5.TabIndex = 272
        Me.TxtCantidad5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidad4
        '
        Me.TxtCantidad4.Location = New System.Drawing.Point(18, 125)
        Me.TxtCantidad4.MaxLength = 15
        Me.TxtCantidad4.Name = "TxtCantidad4"
        Me.TxtCantidad4.ReadOnly = True
        Me.TxtCantidad4.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad4.TabIndex = 269
        Me.TxtCantidad4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidad3
        '
        Me.TxtCantidad3.Location = New System.Drawing.Point(18, 99)
        Me.TxtCantidad3.MaxLength = 15
        Me.TxtCantidad3.Name = "TxtCantidad3"
        Me.TxtCantidad3.ReadOnly = True
        Me.TxtCantidad3.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad3.TabIndex = 266
        Me.TxtCantidad3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidad2
        '
        Me.TxtCantidad2.Location = New System.Drawing.Point(18, 73)
        Me.TxtCantidad2.MaxLength = 15
        Me.TxtCantidad2.Name = "TxtCantidad2"
        Me.TxtCantidad2.ReadOnly = True
        Me.TxtCantidad2.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad2.TabIndex = 263
        Me.TxtCantidad2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantidad1
        '
        Me.TxtCantidad1.Location = New System.Drawing.Point(18, 47)
        Me.TxtCantidad1.MaxLength = 15
        Me.TxtCantidad1.Name = "TxtCantidad1"
        Me.TxtCantidad1.ReadOnly = True
        Me.TxtCantidad1.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidad1.TabIndex = 260
        Me.TxtCantidad1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(91, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 258
        Me.Label9.Text = "N° Nota de venta"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(221, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 258
        Me.Label4.Text = "Descripción "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 257
        Me.Label8.Text = "Cantidad"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 233
        Me.Label2.Text = "Resultado"
        '
        'txtIdNV3
        '
        Me.txtIdNV3.Location = New System.Drawing.Point(94, 99)
        Me.txtIdNV3.MaxLength = 15
        Me.txtIdNV3.Name = "txtIdNV3"
        Me.txtIdNV3.ReadOnly = True
        Me.txtIdNV3.Size = New System.Drawing.Size(60, 20)
        Me.txtIdNV3.TabIndex = 640
        Me.txtIdNV3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdNV3.Visible = False
        '
        'txtIdNV4
        '
        Me.txtIdNV4.Location = New System.Drawing.Point(94, 124)
        Me.txtIdNV4.MaxLength = 15
        Me.txtIdNV4.Name = "txtIdNV4"
        Me.txtIdNV4.ReadOnly = True
        Me.txtIdNV4.Size = New System.Drawing.Size(60, 20)
        Me.txtIdNV4.TabIndex = 639
        Me.txtIdNV4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdNV4.Visible = False
        '
        'txtIdNV5
        '
        Me.txtIdNV5.Location = New System.Drawing.Point(94, 150)
        Me.txtIdNV5.MaxLength = 15
        Me.txtIdNV5.Name = "txtIdNV5"
        Me.txtIdNV5.ReadOnly = True
        Me.txtIdNV5.Size = New System.Drawing.Size(60, 20)
        Me.txtIdNV5.TabIndex = 638
        Me.txtIdNV5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdNV5.Visible = False
        '
        'txtIdNV6
        '
        Me.txtIdNV6.Location = New System.Drawing.Point(94, 175)
        Me.txtIdNV6.MaxLength = 15
        Me.txtIdNV6.Name = "txtIdNV6"
        Me.txtIdNV6.ReadOnly = True
        Me.txtIdNV6.Size = New System.Drawing.Size(60, 20)
        Me.txtIdNV6.TabIndex = 637
        Me.txtIdNV6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdNV6.Visible = False
        '
        'txtIdNV2
        '
        Me.txtIdNV2.Location = New System.Drawing.Point(94, 74)
        Me.txtIdNV2.MaxLength = 15
        Me.txtIdNV2.Name = "txtIdNV2"
        Me.txtIdNV2.ReadOnly = True
        Me.txtIdNV2.Size = New System.Drawing.Size(60, 20)
        Me.txtIdNV2.TabIndex = 635
        Me.txtIdNV2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdNV2.Visible = False
        '
        'txtIdNV1
        '
        Me.txtIdNV1.Location = New System.Drawing.Point(94, 47)
        Me.txtIdNV1.MaxLength = 15
        Me.txtIdNV1.Name = "txtIdNV1"
        Me.txtIdNV1.ReadOnly = True
        Me.txtIdNV1.Size = New System.Drawing.Size(60, 20)
        Me.txtIdNV1.TabIndex = 634
        Me.txtIdNV1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdNV1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-3, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(606, 45)
        Me.PictureBox2.TabIndex = 408
        Me.PictureBox2.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(483, 46)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 406
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-3, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(606, 29)
        Me.PictureBox3.TabIndex = 410
        Me.PictureBox3.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(86, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(442, 23)
        Me.Label12.TabIndex = 409
        Me.Label12.Text = "Documento de Compra Repartir Línea Nota Venta"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(534, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 411
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormErepartirNotaVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(581, 554)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormErepartirNotaVenta"
        Me.Text = "Repartir Nota de Venta"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ButtonRepartir As System.Windows.Forms.Button
    Friend WithEvents TxtSaldo As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidadAct As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TxtIdCabeza As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TxtIdDet2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcionOC As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtIdNV As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaNotaVenta As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtNumNV As System.Windows.Forms.TextBox
    Friend WithEvents txtDescripcion6 As System.Windows.Forms.TextBox
    Friend WithEvents txtNroNV6 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescripcion5 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescripcion4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescripcion3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescripcion2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNroVN5 As System.Windows.Forms.TextBox
    Friend WithEvents txtNroNV4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNroNV3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNroNV2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescripcion1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNroNV1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIdNV3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIdNV4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIdNV5 As System.Windows.Forms.TextBox
    Friend WithEvents txtIdNV6 As System.Windows.Forms.TextBox
    Friend WithEvents txtIdNV2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIdNV1 As System.Windows.Forms.TextBox
End Class
