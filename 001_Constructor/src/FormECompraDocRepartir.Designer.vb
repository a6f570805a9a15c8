<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraDocRepartir
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormECompraDocRepartir))
        Me.Panel4 = New System.Windows.Forms.Panel()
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
        Me.TxtIdDet2 = New System.Windows.Forms.TextBox()
        Me.TxtIdDet1 = New System.Windows.Forms.TextBox()
        Me.TxtPartida6 = New System.Windows.Forms.TextBox()
        Me.TxtPartida5 = New System.Windows.Forms.TextBox()
        Me.TxtPartida4 = New System.Windows.Forms.TextBox()
        Me.TxtPartida3 = New System.Windows.Forms.TextBox()
        Me.TxtPartida2 = New System.Windows.Forms.TextBox()
        Me.TxtPartida1 = New System.Windows.Forms.TextBox()
        Me.TxtCodigoArea6 = New System.Windows.Forms.TextBox()
        Me.TxtCodigoArea5 = New System.Windows.Forms.TextBox()
        Me.TxtCodigoArea4 = New System.Windows.Forms.TextBox()
        Me.TxtCodigoArea3 = New System.Windows.Forms.TextBox()
        Me.TxtCodigoArea2 = New System.Windows.Forms.TextBox()
        Me.TxtCodigoArea1 = New System.Windows.Forms.TextBox()
        Me.TxtNombrePartida6 = New System.Windows.Forms.TextBox()
        Me.TxtNombreArea6 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad6 = New System.Windows.Forms.TextBox()
        Me.TxtNombrePartida5 = New System.Windows.Forms.TextBox()
        Me.TxtNombreArea5 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad5 = New System.Windows.Forms.TextBox()
        Me.TxtNombrePartida4 = New System.Windows.Forms.TextBox()
        Me.TxtNombreArea4 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad4 = New System.Windows.Forms.TextBox()
        Me.TxtNombrePartida3 = New System.Windows.Forms.TextBox()
        Me.TxtNombreArea3 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad3 = New System.Windows.Forms.TextBox()
        Me.TxtNombrePartida2 = New System.Windows.Forms.TextBox()
        Me.TxtNombreArea2 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad2 = New System.Windows.Forms.TextBox()
        Me.TxtNombrePartida1 = New System.Windows.Forms.TextBox()
        Me.TxtNombreArea1 = New System.Windows.Forms.TextBox()
        Me.TxtCantidad1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtIdCabeza = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox()
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox()
        Me.TxtPartida = New System.Windows.Forms.TextBox()
        Me.TxtNombreArea = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtIdDet = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TxtNombrePartidaAct = New System.Windows.Forms.TextBox()
        Me.TxtPartidaAct = New System.Windows.Forms.TextBox()
        Me.TxtNombreAreaAct = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtCodigoAreaAct = New System.Windows.Forms.TextBox()
        Me.ButtonRepartir = New System.Windows.Forms.Button()
        Me.TxtSaldo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button()
        Me.TxtCantidadAct = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtIdDetAct = New System.Windows.Forms.TextBox()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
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
        Me.Panel4.Controls.Add(Me.TxtPartida6)
        Me.Panel4.Controls.Add(Me.TxtPartida5)
        Me.Panel4.Controls.Add(Me.TxtPartida4)
        Me.Panel4.Controls.Add(Me.TxtPartida3)
        Me.Panel4.Controls.Add(Me.TxtPartida2)
        Me.Panel4.Controls.Add(Me.TxtPartida1)
        Me.Panel4.Controls.Add(Me.TxtCodigoArea6)
        Me.Panel4.Controls.Add(Me.TxtCodigoArea5)
        Me.Panel4.Controls.Add(Me.TxtCodigoArea4)
        Me.Panel4.Controls.Add(Me.TxtCodigoArea3)
        Me.Panel4.Controls.Add(Me.TxtCodigoArea2)
        Me.Panel4.Controls.Add(Me.TxtCodigoArea1)
        Me.Panel4.Controls.Add(Me.TxtNombrePartida6)
        Me.Panel4.Controls.Add(Me.TxtNombreArea6)
        Me.Panel4.Controls.Add(Me.TxtCantidad6)
        Me.Panel4.Controls.Add(Me.TxtNombrePartida5)
        Me.Panel4.Controls.Add(Me.TxtNombreArea5)
        Me.Panel4.Controls.Add(Me.TxtCantidad5)
        Me.Panel4.Controls.Add(Me.TxtNombrePartida4)
        Me.Panel4.Controls.Add(Me.TxtNombreArea4)
        Me.Panel4.Controls.Add(Me.TxtCantidad4)
        Me.Panel4.Controls.Add(Me.TxtNombrePartida3)
        Me.Panel4.Controls.Add(Me.TxtNombreArea3)
        Me.Panel4.Controls.Add(Me.TxtCantidad3)
        Me.Panel4.Controls.Add(Me.TxtNombrePartida2)
        Me.Panel4.Controls.Add(Me.TxtNombreArea2)
        Me.Panel4.Controls.Add(Me.TxtCantidad2)
        Me.Panel4.Controls.Add(Me.TxtNombrePartida1)
        Me.Panel4.Controls.Add(Me.TxtNombreArea1)
        Me.Panel4.Controls.Add(Me.TxtCantidad1)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Location = New System.Drawing.Point(3, 257)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(581, 215)
        Me.Panel4.TabIndex = 291
        '
        'ButtonElimina6
        '
        Me.ButtonElimina6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina6.Location = New System.Drawing.Point(550, 176)
        Me.ButtonElimina6.Name = "ButtonElimina6"
        Me.ButtonElimina6.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina6.TabIndex = 301
        Me.ButtonElimina6.Text = "X"
        Me.ButtonElimina6.UseVisualStyleBackColor = True
        '
        'ButtonElimina5
        '
        Me.ButtonElimina5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina5.Location = New System.Drawing.Point(550, 151)
        Me.ButtonElimina5.Name = "ButtonElimina5"
        Me.ButtonElimina5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina5.TabIndex = 300
        Me.ButtonElimina5.Text = "X"
        Me.ButtonElimina5.UseVisualStyleBackColor = True
        '
        'ButtonElimina4
        '
        Me.ButtonElimina4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina4.Location = New System.Drawing.Point(550, 126)
        Me.ButtonElimina4.Name = "ButtonElimina4"
        Me.ButtonElimina4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina4.TabIndex = 299
        Me.ButtonElimina4.Text = "X"
        Me.ButtonElimina4.UseVisualStyleBackColor = True
        '
        'ButtonElimina3
        '
        Me.ButtonElimina3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina3.Location = New System.Drawing.Point(550, 100)
        Me.ButtonElimina3.Name = "ButtonElimina3"
        Me.ButtonElimina3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina3.TabIndex = 298
        Me.ButtonElimina3.Text = "X"
        Me.ButtonElimina3.UseVisualStyleBackColor = True
        '
        'ButtonElimina2
        '
        Me.ButtonElimina2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina2.Location = New System.Drawing.Point(550, 74)
        Me.ButtonElimina2.Name = "ButtonElimina2"
        Me.ButtonElimina2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina2.TabIndex = 297
        Me.ButtonElimina2.Text = "X"
        Me.ButtonElimina2.UseVisualStyleBackColor = True
        '
        'ButtonElimina1
        '
        Me.ButtonElimina1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonElimina1.Location = New System.Drawing.Point(550, 47)
        Me.ButtonElimina1.Name = "ButtonElimina1"
        Me.ButtonElimina1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonElimina1.TabIndex = 296
        Me.ButtonElimina1.Text = "X"
        Me.ButtonElimina1.UseVisualStyleBackColor = True
        '
        'TxtIdDet6
        '
        Me.TxtIdDet6.Location = New System.Drawing.Point(546, 177)
        Me.TxtIdDet6.MaxLength = 10
        Me.TxtIdDet6.Name = "TxtIdDet6"
        Me.TxtIdDet6.ReadOnly = True
        Me.TxtIdDet6.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet6.TabIndex = 295
        Me.TxtIdDet6.Visible = False
        '
        'TxtIdDet5
        '
        Me.TxtIdDet5.Location = New System.Drawing.Point(546, 151)
        Me.TxtIdDet5.MaxLength = 10
        Me.TxtIdDet5.Name = "TxtIdDet5"
        Me.TxtIdDet5.ReadOnly = True
        Me.TxtIdDet5.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet5.TabIndex = 294
        Me.TxtIdDet5.Visible = False
        '
        'TxtIdDet4
        '
        Me.TxtIdDet4.Location = New System.Drawing.Point(546, 125)
        Me.TxtIdDet4.MaxLength = 10
        Me.TxtIdDet4.Name = "TxtIdDet4"
        Me.TxtIdDet4.ReadOnly = True
        Me.TxtIdDet4.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet4.TabIndex = 293
        Me.TxtIdDet4.Visible = False
        '
        'TxtIdDet3
        '
        Me.TxtIdDet3.Location = New System.Drawing.Point(546, 99)
        Me.TxtIdDet3.MaxLength = 10
        Me.TxtIdDet3.Name = "TxtIdDet3"
        Me.TxtIdDet3.ReadOnly = True
        Me.TxtIdDet3.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet3.TabIndex = 292
        Me.TxtIdDet3.Visible = False
        '
        'TxtIdDet2
        '
        Me.TxtIdDet2.Location = New System.Drawing.Point(546, 73)
        Me.TxtIdDet2.MaxLength = 10
        Me.TxtIdDet2.Name = "TxtIdDet2"
        Me.TxtIdDet2.ReadOnly = True
        Me.TxtIdDet2.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet2.TabIndex = 291
        Me.TxtIdDet2.Visible = False
        '
        'TxtIdDet1
        '
        Me.TxtIdDet1.Location = New System.Drawing.Point(546, 47)
        Me.TxtIdDet1.MaxLength = 10
        Me.TxtIdDet1.Name = "TxtIdDet1"
        Me.TxtIdDet1.ReadOnly = True
        Me.TxtIdDet1.Size = New System.Drawing.Size(21, 20)
        Me.TxtIdDet1.TabIndex = 290
        Me.TxtIdDet1.Visible = False
        '
        'TxtPartida6
        '
        Me.TxtPartida6.Location = New System.Drawing.Point(301, 177)
        Me.TxtPartida6.MaxLength = 10
        Me.TxtPartida6.Name = "TxtPartida6"
        Me.TxtPartida6.ReadOnly = True
        Me.TxtPartida6.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida6.TabIndex = 289
        Me.TxtPartida6.Visible = False
        '
        'TxtPartida5
        '
        Me.TxtPartida5.Location = New System.Drawing.Point(301, 151)
        Me.TxtPartida5.MaxLength = 10
        Me.TxtPartida5.Name = "TxtPartida5"
        Me.TxtPartida5.ReadOnly = True
        Me.TxtPartida5.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida5.TabIndex = 288
        Me.TxtPartida5.Visible = False
        '
        'TxtPartida4
        '
        Me.TxtPartida4.Location = New System.Drawing.Point(301, 125)
        Me.TxtPartida4.MaxLength = 10
        Me.TxtPartida4.Name = "TxtPartida4"
        Me.TxtPartida4.ReadOnly = True
        Me.TxtPartida4.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida4.TabIndex = 287
        Me.TxtPartida4.Visible = False
        '
        'TxtPartida3
        '
        Me.TxtPartida3.Location = New System.Drawing.Point(301, 99)
        Me.TxtPartida3.MaxLength = 10
        Me.TxtPartida3.Name = "TxtPartida3"
        Me.TxtPartida3.ReadOnly = True
        Me.TxtPartida3.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida3.TabIndex = 286
        Me.TxtPartida3.Visible = False
        '
        'TxtPartida2
        '
        Me.TxtPartida2.Location = New System.Drawing.Point(301, 73)
        Me.TxtPartida2.MaxLength = 10
        Me.TxtPartida2.Name = "TxtPartida2"
        Me.TxtPartida2.ReadOnly = True
        Me.TxtPartida2.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida2.TabIndex = 285
        Me.TxtPartida2.Visible = False
        '
        'TxtPartida1
        '
        Me.TxtPartida1.Location = New System.Drawing.Point(301, 47)
        Me.TxtPartida1.MaxLength = 10
        Me.TxtPartida1.Name = "TxtPartida1"
        Me.TxtPartida1.ReadOnly = True
        Me.TxtPartida1.Size = New System.Drawing.Size(21, 20)
        Me.TxtPartida1.TabIndex = 284
        Me.TxtPartida1.Visible = False
        '
        'TxtCodigoArea6
        '
        Me.TxtCodigoArea6.Location = New System.Drawing.Point(88, 177)
        Me.TxtCodigoArea6.MaxLength = 10
        Me.TxtCodigoArea6.Name = "TxtCodigoArea6"
        Me.TxtCodigoArea6.ReadOnly = True
        Me.TxtCodigoArea6.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea6.TabIndex = 283
        Me.TxtCodigoArea6.Visible = False
        '
        'TxtCodigoArea5
        '
        Me.TxtCodigoArea5.Location = New System.Drawing.Point(88, 151)
        Me.TxtCodigoArea5.MaxLength = 10
        Me.TxtCodigoArea5.Name = "TxtCodigoArea5"
        Me.TxtCodigoArea5.ReadOnly = True
        Me.TxtCodigoArea5.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea5.TabIndex = 282
        Me.TxtCodigoArea5.Visible = False
        '
        'TxtCodigoArea4
        '
        Me.TxtCodigoArea4.Location = New System.Drawing.Point(88, 125)
        Me.TxtCodigoArea4.MaxLength = 10
        Me.TxtCodigoArea4.Name = "TxtCodigoArea4"
        Me.TxtCodigoArea4.ReadOnly = True
        Me.TxtCodigoArea4.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea4.TabIndex = 281
        Me.TxtCodigoArea4.Visible = False
        '
        'TxtCodigoArea3
        '
        Me.TxtCodigoArea3.Location = New System.Drawing.Point(88, 99)
        Me.TxtCodigoArea3.MaxLength = 10
        Me.TxtCodigoArea3.Name = "TxtCodigoArea3"
        Me.TxtCodigoArea3.ReadOnly = True
        Me.TxtCodigoArea3.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea3.TabIndex = 280
        Me.TxtCodigoArea3.Visible = False
        '
        'TxtCodigoArea2
        '
        Me.TxtCodigoArea2.Location = New System.Drawing.Point(88, 73)
        Me.TxtCodigoArea2.MaxLength = 10
        Me.TxtCodigoArea2.Name = "TxtCodigoArea2"
        Me.TxtCodigoArea2.ReadOnly = True
        Me.TxtCodigoArea2.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea2.TabIndex = 279
        Me.TxtCodigoArea2.Visible = False
        '
        'TxtCodigoArea1
        '
        Me.TxtCodigoArea1.Location = New System.Drawing.Point(88, 47)
        Me.TxtCodigoArea1.MaxLength = 10
        Me.TxtCodigoArea1.Name = "TxtCodigoArea1"
        Me.TxtCodigoArea1.ReadOnly = True
        Me.TxtCodigoArea1.Size = New System.Drawing.Size(21, 20)
        Me.TxtCodigoArea1.TabIndex = 278
        Me.TxtCodigoArea1.Visible = False
        '
        'TxtNombrePartida6
        '
        Me.TxtNombrePartida6.Location = New System.Drawing.Point(304, 177)
        Me.TxtNombrePartida6.MaxLength = 10
        Me.TxtNombrePartida6.Name = "TxtNombrePartida6"
        Me.TxtNombrePartida6.ReadOnly = True
        Me.TxtNombrePartida6.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida6.TabIndex = 277
        '
        'TxtNombreArea6
        '
        Me.TxtNombreArea6.Location = New System.Drawing.Point(94, 177)
        Me.TxtNombreArea6.MaxLength = 10
        Me.TxtNombreArea6.Name = "TxtNombreArea6"
        Me.TxtNombreArea6.ReadOnly = True
        Me.TxtNombreArea6.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea6.TabIndex = 276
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
        'TxtNombrePartida5
        '
        Me.TxtNombrePartida5.Location = New System.Drawing.Point(304, 151)
        Me.TxtNombrePartida5.MaxLength = 10
        Me.TxtNombrePartida5.Name = "TxtNombrePartida5"
        Me.TxtNombrePartida5.ReadOnly = True
        Me.TxtNombrePartida5.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida5.TabIndex = 274
        '
        'TxtNombreArea5
        '
        Me.TxtNombreArea5.Location = New System.Drawing.Point(94, 151)
        Me.TxtNombreArea5.MaxLength = 10
        Me.TxtNombreArea5.Name = "TxtNombreArea5"
        Me.TxtNombreArea5.ReadOnly = True
        Me.TxtNombreArea5.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea5.TabIndex = 273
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
        'TxtNombrePartida4
        '
        Me.TxtNombrePartida4.Location = New System.Drawing.Point(304, 125)
        Me.TxtNombrePartida4.MaxLength = 10
        Me.TxtNombrePartida4.Name = "TxtNombrePartida4"
        Me.TxtNombrePartida4.ReadOnly = True
        Me.TxtNombrePartida4.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida4.TabIndex = 271
        '
        'TxtNombreArea4
        '
        Me.TxtNombreArea4.Location = New System.Drawing.Point(94, 125)
        Me.TxtNombreArea4.MaxLength = 10
        Me.TxtNombreArea4.Name = "TxtNombreArea4"
        Me.TxtNombreArea4.ReadOnly = True
        Me.TxtNombreArea4.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea4.TabIndex = 270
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
        'TxtNombrePartida3
        '
        Me.TxtNombrePartida3.Location = New System.Drawing.Point(304, 99)
        Me.TxtNombrePartida3.MaxLength = 10
        Me.TxtNombrePartida3.Name = "TxtNombrePartida3"
        Me.TxtNombrePartida3.ReadOnly = True
        Me.TxtNombrePartida3.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida3.TabIndex = 268
        '
        'TxtNombreArea3
        '
        Me.TxtNombreArea3.Location = New System.Drawing.Point(94, 99)
        Me.TxtNombreArea3.MaxLength = 10
        Me.TxtNombreArea3.Name = "TxtNombreArea3"
        Me.TxtNombreArea3.ReadOnly = True
        Me.TxtNombreArea3.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea3.TabIndex = 267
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
        'TxtNombrePartida2
        '
        Me.TxtNombrePartida2.Location = New System.Drawing.Point(304, 73)
        Me.TxtNombrePartida2.MaxLength = 10
        Me.TxtNombrePartida2.Name = "TxtNombrePartida2"
        Me.TxtNombrePartida2.ReadOnly = True
        Me.TxtNombrePartida2.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida2.TabIndex = 265
        '
        'TxtNombreArea2
        '
        Me.TxtNombreArea2.Location = New System.Drawing.Point(94, 73)
        Me.TxtNombreArea2.MaxLength = 10
        Me.TxtNombreArea2.Name = "TxtNombreArea2"
        Me.TxtNombreArea2.ReadOnly = True
        Me.TxtNombreArea2.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea2.TabIndex = 264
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
        'TxtNombrePartida1
        '
        Me.TxtNombrePartida1.Location = New System.Drawing.Point(304, 47)
        Me.TxtNombrePartida1.MaxLength = 10
        Me.TxtNombrePartida1.Name = "TxtNombrePartida1"
        Me.TxtNombrePartida1.ReadOnly = True
        Me.TxtNombrePartida1.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombrePartida1.TabIndex = 262
        '
        'TxtNombreArea1
        '
        Me.TxtNombreArea1.Location = New System.Drawing.Point(94, 47)
        Me.TxtNombreArea1.MaxLength = 10
        Me.TxtNombreArea1.Name = "TxtNombreArea1"
        Me.TxtNombreArea1.ReadOnly = True
        Me.TxtNombreArea1.Size = New System.Drawing.Size(201, 20)
        Me.TxtNombreArea1.TabIndex = 261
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
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 258
        Me.Label9.Text = "Area"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(301, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 258
        Me.Label4.Text = "Partida"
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
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TxtIdCabeza)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.TxtUniEmbalaje)
        Me.Panel1.Controls.Add(Me.TxtNombrePartida)
        Me.Panel1.Controls.Add(Me.TxtPartida)
        Me.Panel1.Controls.Add(Me.TxtNombreArea)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtCodigoArea)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtCantidad)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtUnidad)
        Me.Panel1.Controls.Add(Me.TxtIdDetalle)
        Me.Panel1.Controls.Add(Me.TxtIdRec)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtIdDet)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(581, 146)
        Me.Panel1.TabIndex = 290
        '
        'TxtIdCabeza
        '
        Me.TxtIdCabeza.Location = New System.Drawing.Point(500, 11)
        Me.TxtIdCabeza.Name = "TxtIdCabeza"
        Me.TxtIdCabeza.ReadOnly = True
        Me.TxtIdCabeza.Size = New System.Drawing.Size(53, 20)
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
        'TxtNombrePartida
        '
        Me.TxtNombrePartida.Location = New System.Drawing.Point(222, 113)
        Me.TxtNombrePartida.MaxLength = 10
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.ReadOnly = True
        Me.TxtNombrePartida.Size = New System.Drawing.Size(322, 20)
        Me.TxtNombrePartida.TabIndex = 259
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(103, 113)
        Me.TxtPartida.MaxLength = 10
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(106, 20)
        Me.TxtPartida.TabIndex = 258
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(222, 87)
        Me.TxtNombreArea.MaxLength = 10
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(322, 20)
        Me.TxtNombreArea.TabIndex = 257
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 256
        Me.Label6.Text = "Area/Partida"
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(103, 87)
        Me.TxtCodigoArea.MaxLength = 10
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(106, 20)
        Me.TxtCodigoArea.TabIndex = 255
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
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(94, 113)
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
        Me.Label12.Size = New System.Drawing.Size(341, 23)
        Me.Label12.TabIndex = 288
        Me.Label12.Text = "Documento de Compra Repartir Linea"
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
        Me.ButtonGrabar.Location = New System.Drawing.Point(485, 44)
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
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-470, 569)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1070, 38)
        Me.PictureBox1.TabIndex = 286
        Me.PictureBox1.TabStop = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(-1, 76)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(588, 484)
        Me.FlowLayoutPanel1.TabIndex = 405
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.TxtNombrePartidaAct)
        Me.Panel3.Controls.Add(Me.TxtPartidaAct)
        Me.Panel3.Controls.Add(Me.TxtNombreAreaAct)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.TxtCodigoAreaAct)
        Me.Panel3.Controls.Add(Me.ButtonRepartir)
        Me.Panel3.Controls.Add(Me.TxtSaldo)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.Panel3.Controls.Add(Me.TxtCantidadAct)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.TxtIdDetAct)
        Me.Panel3.Location = New System.Drawing.Point(3, 155)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(581, 96)
        Me.Panel3.TabIndex = 292
        '
        'TxtNombrePartidaAct
        '
        Me.TxtNombrePartidaAct.Location = New System.Drawing.Point(182, 62)
        Me.TxtNombrePartidaAct.MaxLength = 10
        Me.TxtNombrePartidaAct.Name = "TxtNombrePartidaAct"
        Me.TxtNombrePartidaAct.ReadOnly = True
        Me.TxtNombrePartidaAct.Size = New System.Drawing.Size(230, 20)
        Me.TxtNombrePartidaAct.TabIndex = 271
        '
        'TxtPartidaAct
        '
        Me.TxtPartidaAct.Location = New System.Drawing.Point(103, 62)
        Me.TxtPartidaAct.MaxLength = 10
        Me.TxtPartidaAct.Name = "TxtPartidaAct"
        Me.TxtPartidaAct.ReadOnly = True
        Me.TxtPartidaAct.Size = New System.Drawing.Size(73, 20)
        Me.TxtPartidaAct.TabIndex = 270
        '
        'TxtNombreAreaAct
        '
        Me.TxtNombreAreaAct.Location = New System.Drawing.Point(182, 36)
        Me.TxtNombreAreaAct.MaxLength = 10
        Me.TxtNombreAreaAct.Name = "TxtNombreAreaAct"
        Me.TxtNombreAreaAct.ReadOnly = True
        Me.TxtNombreAreaAct.Size = New System.Drawing.Size(190, 20)
        Me.TxtNombreAreaAct.TabIndex = 269
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 268
        Me.Label10.Text = "Area/Partida"
        '
        'TxtCodigoAreaAct
        '
        Me.TxtCodigoAreaAct.Location = New System.Drawing.Point(103, 36)
        Me.TxtCodigoAreaAct.MaxLength = 10
        Me.TxtCodigoAreaAct.Name = "TxtCodigoAreaAct"
        Me.TxtCodigoAreaAct.ReadOnly = True
        Me.TxtCodigoAreaAct.Size = New System.Drawing.Size(73, 20)
        Me.TxtCodigoAreaAct.TabIndex = 267
        '
        'ButtonRepartir
        '
        Me.ButtonRepartir.Location = New System.Drawing.Point(450, 10)
        Me.ButtonRepartir.Name = "ButtonRepartir"
        Me.ButtonRepartir.Size = New System.Drawing.Size(117, 21)
        Me.ButtonRepartir.TabIndex = 266
        Me.ButtonRepartir.Text = "Repartir"
        Me.ButtonRepartir.UseVisualStyleBackColor = True
        '
        'TxtSaldo
        '
        Me.TxtSaldo.Location = New System.Drawing.Point(503, 37)
        Me.TxtSaldo.MaxLength = 15
        Me.TxtSaldo.Name = "TxtSaldo"
        Me.TxtSaldo.ReadOnly = True
        Me.TxtSaldo.Size = New System.Drawing.Size(64, 20)
        Me.TxtSaldo.TabIndex = 265
        Me.TxtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(414, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 13)
        Me.Label15.TabIndex = 264
        Me.Label15.Text = "Saldo a Repartir"
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(374, 36)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 263
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'TxtCantidadAct
        '
        Me.TxtCantidadAct.Location = New System.Drawing.Point(503, 63)
        Me.TxtCantidadAct.MaxLength = 15
        Me.TxtCantidadAct.Name = "TxtCantidadAct"
        Me.TxtCantidadAct.Size = New System.Drawing.Size(64, 20)
        Me.TxtCantidadAct.TabIndex = 260
        Me.TxtCantidadAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(445, 65)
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
        'TxtIdDetAct
        '
        Me.TxtIdDetAct.Location = New System.Drawing.Point(88, 62)
        Me.TxtIdDetAct.MaxLength = 10
        Me.TxtIdDetAct.Name = "TxtIdDetAct"
        Me.TxtIdDetAct.ReadOnly = True
        Me.TxtIdDetAct.Size = New System.Drawing.Size(42, 20)
        Me.TxtIdDetAct.TabIndex = 272
        Me.TxtIdDetAct.Visible = False
        '
        'FormECompraDocRepartir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 602)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormECompraDocRepartir"
        Me.Text = "Documento de Compra - Repartir Linea"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtNombrePartida2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombrePartida1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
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
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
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
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents TxtIdCabeza As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina6 As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina5 As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina4 As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina3 As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina2 As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina1 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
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
End Class
