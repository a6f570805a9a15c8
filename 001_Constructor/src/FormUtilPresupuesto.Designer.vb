Partial Class FormUtilPresupuesto
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormUtilPresupuesto))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ButtonAyudaRecDes1 = New System.Windows.Forms.Button
        Me.TxtNombreRecDes1 = New System.Windows.Forms.TextBox
        Me.TxtIdRecDes1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonAyudaRecAnt1 = New System.Windows.Forms.Button
        Me.TxtNombreRecAnt1 = New System.Windows.Forms.TextBox
        Me.TxtIdRecAnt1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonGrabar1 = New System.Windows.Forms.Button
        Me.ButtonAyudaPpto1 = New System.Windows.Forms.Button
        Me.TxtNombrePpto1 = New System.Windows.Forms.TextBox
        Me.TxtNroPpto1 = New System.Windows.Forms.TextBox
        Me.TxtIdPpto1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TxtDesviacion2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonGrabar2 = New System.Windows.Forms.Button
        Me.ButtonAyudaPpto2 = New System.Windows.Forms.Button
        Me.TxtNombrePpto2 = New System.Windows.Forms.TextBox
        Me.TxtNroPpto2 = New System.Windows.Forms.TextBox
        Me.TxtIdPpto2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonGrabar3 = New System.Windows.Forms.Button
        Me.ButtonAyudaPptoD3 = New System.Windows.Forms.Button
        Me.TxtNombrePptoD3 = New System.Windows.Forms.TextBox
        Me.TxtNroPptoD3 = New System.Windows.Forms.TextBox
        Me.TxtIdPptoD3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonAyudaPptoO3 = New System.Windows.Forms.Button
        Me.TxtNombrePptoO3 = New System.Windows.Forms.TextBox
        Me.TxtNroPptoO3 = New System.Windows.Forms.TextBox
        Me.TxtIdPptoO3 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ComboTipo4 = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtAreaNueva4 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ButtonAyudaArea4 = New System.Windows.Forms.Button
        Me.TxtNombreArea4 = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea4 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ButtonAyudaPptoD4 = New System.Windows.Forms.Button
        Me.TxtNombrePptoD4 = New System.Windows.Forms.TextBox
        Me.TxtNroPptoD4 = New System.Windows.Forms.TextBox
        Me.TxtIdPptoD4 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ButtonGrabar4 = New System.Windows.Forms.Button
        Me.ButtonAyudaPptoO4 = New System.Windows.Forms.Button
        Me.TxtNombrePptoO4 = New System.Windows.Forms.TextBox
        Me.TxtNroPptoO4 = New System.Windows.Forms.TextBox
        Me.TxtIdPptoO4 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.ButtonAyudaPartida5 = New System.Windows.Forms.Button
        Me.TxtNombrePartida5 = New System.Windows.Forms.TextBox
        Me.TxtPartida5 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.ButtonGrabar5 = New System.Windows.Forms.Button
        Me.TxtNombrePpto5 = New System.Windows.Forms.TextBox
        Me.TxtNroPpto5 = New System.Windows.Forms.TextBox
        Me.TxtIdPpto5 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label22 = New System.Windows.Forms.Label
        Me.ButtonGrabar6 = New System.Windows.Forms.Button
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.ButtonAyudaPpto6 = New System.Windows.Forms.Button
        Me.TxtNombrePpto6 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtNroPpto6 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtCodigoAreaNuevo6 = New System.Windows.Forms.TextBox
        Me.TxtCodigoAreaActual6 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.LabelCambioCArea = New System.Windows.Forms.Label
        Me.ButtonGrabar7 = New System.Windows.Forms.Button
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.TxtIdPpto6 = New System.Windows.Forms.TextBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.ComboVariaCant8 = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.ButtonAyudaRecurso8 = New System.Windows.Forms.Button
        Me.TxtNombreRec8 = New System.Windows.Forms.TextBox
        Me.TxtIdRec8 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.ButtonAyudaPpto8 = New System.Windows.Forms.Button
        Me.TxtNombrePpto8 = New System.Windows.Forms.TextBox
        Me.TxtNroPpto8 = New System.Windows.Forms.TextBox
        Me.TxtIdPpto8 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TxtPorcLlss8 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.ButtonGrabar8 = New System.Windows.Forms.Button
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-3, 341)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(739, 31)
        Me.PictureBox1.TabIndex = 265
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(383, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(245, 23)
        Me.Label12.TabIndex = 264
        Me.Label12.Text = "Utilidades del Presupuesto"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(739, 45)
        Me.PictureBox2.TabIndex = 263
        Me.PictureBox2.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Location = New System.Drawing.Point(0, 41)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(726, 302)
        Me.TabControl1.TabIndex = 281
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ButtonAyudaRecDes1)
        Me.TabPage1.Controls.Add(Me.TxtNombreRecDes1)
        Me.TabPage1.Controls.Add(Me.TxtIdRecDes1)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaRecAnt1)
        Me.TabPage1.Controls.Add(Me.TxtNombreRecAnt1)
        Me.TabPage1.Controls.Add(Me.TxtIdRecAnt1)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.ButtonGrabar1)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaPpto1)
        Me.TabPage1.Controls.Add(Me.TxtNombrePpto1)
        Me.TabPage1.Controls.Add(Me.TxtNroPpto1)
        Me.TabPage1.Controls.Add(Me.TxtIdPpto1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.PictureBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(718, 276)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Cambio de Recurso"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ButtonAyudaRecDes1
        '
        Me.ButtonAyudaRecDes1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecDes1.Location = New System.Drawing.Point(246, 146)
        Me.ButtonAyudaRecDes1.Name = "ButtonAyudaRecDes1"
        Me.ButtonAyudaRecDes1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecDes1.TabIndex = 306
        Me.ButtonAyudaRecDes1.Text = "?"
        Me.ButtonAyudaRecDes1.UseVisualStyleBackColor = True
        '
        'TxtNombreRecDes1
        '
        Me.TxtNombreRecDes1.Location = New System.Drawing.Point(272, 146)
        Me.TxtNombreRecDes1.MaxLength = 50
        Me.TxtNombreRecDes1.Name = "TxtNombreRecDes1"
        Me.TxtNombreRecDes1.ReadOnly = True
        Me.TxtNombreRecDes1.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombreRecDes1.TabIndex = 308
        '
        'TxtIdRecDes1
        '
        Me.TxtIdRecDes1.Location = New System.Drawing.Point(179, 146)
        Me.TxtIdRecDes1.MaxLength = 10
        Me.TxtIdRecDes1.Multiline = True
        Me.TxtIdRecDes1.Name = "TxtIdRecDes1"
        Me.TxtIdRecDes1.ReadOnly = True
        Me.TxtIdRecDes1.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdRecDes1.TabIndex = 307
        Me.TxtIdRecDes1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(32, 149)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 309
        Me.Label11.Text = "Nuevo Recurso"
        '
        'ButtonAyudaRecAnt1
        '
        Me.ButtonAyudaRecAnt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecAnt1.Location = New System.Drawing.Point(246, 120)
        Me.ButtonAyudaRecAnt1.Name = "ButtonAyudaRecAnt1"
        Me.ButtonAyudaRecAnt1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecAnt1.TabIndex = 302
        Me.ButtonAyudaRecAnt1.Text = "?"
        Me.ButtonAyudaRecAnt1.UseVisualStyleBackColor = True
        '
        'TxtNombreRecAnt1
        '
        Me.TxtNombreRecAnt1.Location = New System.Drawing.Point(272, 120)
        Me.TxtNombreRecAnt1.MaxLength = 50
        Me.TxtNombreRecAnt1.Name = "TxtNombreRecAnt1"
        Me.TxtNombreRecAnt1.ReadOnly = True
        Me.TxtNombreRecAnt1.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombreRecAnt1.TabIndex = 304
        '
        'TxtIdRecAnt1
        '
        Me.TxtIdRecAnt1.Location = New System.Drawing.Point(179, 120)
        Me.TxtIdRecAnt1.MaxLength = 10
        Me.TxtIdRecAnt1.Multiline = True
        Me.TxtIdRecAnt1.Name = "TxtIdRecAnt1"
        Me.TxtIdRecAnt1.ReadOnly = True
        Me.TxtIdRecAnt1.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdRecAnt1.TabIndex = 303
        Me.TxtIdRecAnt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(32, 123)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 13)
        Me.Label10.TabIndex = 305
        Me.Label10.Text = "Recurso a reemplazar"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(365, 13)
        Me.Label4.TabIndex = 301
        Me.Label4.Text = "Reemplaza un recurso del presupuesto por otro  y mantiene valor y cantidad"
        '
        'ButtonGrabar1
        '
        Me.ButtonGrabar1.Image = CType(resources.GetObject("ButtonGrabar1.Image"), System.Drawing.Image)
        Me.ButtonGrabar1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar1.Location = New System.Drawing.Point(598, 0)
        Me.ButtonGrabar1.Name = "ButtonGrabar1"
        Me.ButtonGrabar1.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar1.TabIndex = 300
        Me.ButtonGrabar1.Text = "Grabar"
        Me.ButtonGrabar1.UseVisualStyleBackColor = True
        '
        'ButtonAyudaPpto1
        '
        Me.ButtonAyudaPpto1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPpto1.Location = New System.Drawing.Point(246, 81)
        Me.ButtonAyudaPpto1.Name = "ButtonAyudaPpto1"
        Me.ButtonAyudaPpto1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPpto1.TabIndex = 295
        Me.ButtonAyudaPpto1.Text = "?"
        Me.ButtonAyudaPpto1.UseVisualStyleBackColor = True
        '
        'TxtNombrePpto1
        '
        Me.TxtNombrePpto1.Location = New System.Drawing.Point(272, 81)
        Me.TxtNombrePpto1.MaxLength = 50
        Me.TxtNombrePpto1.Name = "TxtNombrePpto1"
        Me.TxtNombrePpto1.ReadOnly = True
        Me.TxtNombrePpto1.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePpto1.TabIndex = 298
        '
        'TxtNroPpto1
        '
        Me.TxtNroPpto1.Location = New System.Drawing.Point(179, 81)
        Me.TxtNroPpto1.MaxLength = 10
        Me.TxtNroPpto1.Multiline = True
        Me.TxtNroPpto1.Name = "TxtNroPpto1"
        Me.TxtNroPpto1.ReadOnly = True
        Me.TxtNroPpto1.Size = New System.Drawing.Size(61, 20)
        Me.TxtNroPpto1.TabIndex = 297
        Me.TxtNroPpto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPpto1
        '
        Me.TxtIdPpto1.Enabled = False
        Me.TxtIdPpto1.Location = New System.Drawing.Point(151, 81)
        Me.TxtIdPpto1.MaxLength = 10
        Me.TxtIdPpto1.Multiline = True
        Me.TxtIdPpto1.Name = "TxtIdPpto1"
        Me.TxtIdPpto1.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPpto1.TabIndex = 296
        Me.TxtIdPpto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPpto1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 299
        Me.Label5.Text = "Presupuesto"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Silver
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox4.TabIndex = 294
        Me.PictureBox4.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TxtDesviacion2)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.ButtonGrabar2)
        Me.TabPage2.Controls.Add(Me.ButtonAyudaPpto2)
        Me.TabPage2.Controls.Add(Me.TxtNombrePpto2)
        Me.TabPage2.Controls.Add(Me.TxtNroPpto2)
        Me.TabPage2.Controls.Add(Me.TxtIdPpto2)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.PictureBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(718, 276)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Act.Precio desde compra"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TxtDesviacion2
        '
        Me.TxtDesviacion2.Location = New System.Drawing.Point(179, 119)
        Me.TxtDesviacion2.MaxLength = 10
        Me.TxtDesviacion2.Multiline = True
        Me.TxtDesviacion2.Name = "TxtDesviacion2"
        Me.TxtDesviacion2.Size = New System.Drawing.Size(61, 20)
        Me.TxtDesviacion2.TabIndex = 302
        Me.TxtDesviacion2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(32, 122)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(137, 13)
        Me.Label13.TabIndex = 303
        Me.Label13.Text = "Max.desviacion permitida %"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(39, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(308, 13)
        Me.Label6.TabIndex = 301
        Me.Label6.Text = "Actualizar precios de Presupuesto con precios de ultima compra"
        '
        'ButtonGrabar2
        '
        Me.ButtonGrabar2.Image = CType(resources.GetObject("ButtonGrabar2.Image"), System.Drawing.Image)
        Me.ButtonGrabar2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar2.Location = New System.Drawing.Point(595, 0)
        Me.ButtonGrabar2.Name = "ButtonGrabar2"
        Me.ButtonGrabar2.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar2.TabIndex = 300
        Me.ButtonGrabar2.Text = "Grabar"
        Me.ButtonGrabar2.UseVisualStyleBackColor = True
        '
        'ButtonAyudaPpto2
        '
        Me.ButtonAyudaPpto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPpto2.Location = New System.Drawing.Point(246, 81)
        Me.ButtonAyudaPpto2.Name = "ButtonAyudaPpto2"
        Me.ButtonAyudaPpto2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPpto2.TabIndex = 295
        Me.ButtonAyudaPpto2.Text = "?"
        Me.ButtonAyudaPpto2.UseVisualStyleBackColor = True
        '
        'TxtNombrePpto2
        '
        Me.TxtNombrePpto2.Location = New System.Drawing.Point(272, 81)
        Me.TxtNombrePpto2.MaxLength = 50
        Me.TxtNombrePpto2.Name = "TxtNombrePpto2"
        Me.TxtNombrePpto2.ReadOnly = True
        Me.TxtNombrePpto2.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePpto2.TabIndex = 298
        '
        'TxtNroPpto2
        '
        Me.TxtNroPpto2.Location = New System.Drawing.Point(179, 81)
        Me.TxtNroPpto2.MaxLength = 10
        Me.TxtNroPpto2.Multiline = True
        Me.TxtNroPpto2.Name = "TxtNroPpto2"
        Me.TxtNroPpto2.ReadOnly = True
        Me.TxtNroPpto2.Size = New System.Drawing.Size(61, 20)
        Me.TxtNroPpto2.TabIndex = 297
        Me.TxtNroPpto2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPpto2
        '
        Me.TxtIdPpto2.Enabled = False
        Me.TxtIdPpto2.Location = New System.Drawing.Point(151, 81)
        Me.TxtIdPpto2.MaxLength = 10
        Me.TxtIdPpto2.Multiline = True
        Me.TxtIdPpto2.Name = "TxtIdPpto2"
        Me.TxtIdPpto2.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPpto2.TabIndex = 296
        Me.TxtIdPpto2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPpto2.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 13)
        Me.Label7.TabIndex = 299
        Me.Label7.Text = "Presupuesto a modificar"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Silver
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox5.TabIndex = 294
        Me.PictureBox5.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.ButtonGrabar3)
        Me.TabPage3.Controls.Add(Me.ButtonAyudaPptoD3)
        Me.TabPage3.Controls.Add(Me.TxtNombrePptoD3)
        Me.TabPage3.Controls.Add(Me.TxtNroPptoD3)
        Me.TabPage3.Controls.Add(Me.TxtIdPptoD3)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.ButtonAyudaPptoO3)
        Me.TabPage3.Controls.Add(Me.TxtNombrePptoO3)
        Me.TabPage3.Controls.Add(Me.TxtNroPptoO3)
        Me.TabPage3.Controls.Add(Me.TxtIdPptoO3)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(718, 276)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Act.Precio desde otro Ppto."
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(39, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(403, 13)
        Me.Label2.TabIndex = 293
        Me.Label2.Text = "Actualizar precios de Presupuesto a modificar con precios de Presupuesto de origen"
        '
        'ButtonGrabar3
        '
        Me.ButtonGrabar3.Image = CType(resources.GetObject("ButtonGrabar3.Image"), System.Drawing.Image)
        Me.ButtonGrabar3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar3.Location = New System.Drawing.Point(599, 0)
        Me.ButtonGrabar3.Name = "ButtonGrabar3"
        Me.ButtonGrabar3.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar3.TabIndex = 292
        Me.ButtonGrabar3.Text = "Grabar"
        Me.ButtonGrabar3.UseVisualStyleBackColor = True
        '
        'ButtonAyudaPptoD3
        '
        Me.ButtonAyudaPptoD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPptoD3.Location = New System.Drawing.Point(246, 117)
        Me.ButtonAyudaPptoD3.Name = "ButtonAyudaPptoD3"
        Me.ButtonAyudaPptoD3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPptoD3.TabIndex = 287
        Me.ButtonAyudaPptoD3.Text = "?"
        Me.ButtonAyudaPptoD3.UseVisualStyleBackColor = True
        '
        'TxtNombrePptoD3
        '
        Me.TxtNombrePptoD3.Location = New System.Drawing.Point(272, 117)
        Me.TxtNombrePptoD3.MaxLength = 50
        Me.TxtNombrePptoD3.Name = "TxtNombrePptoD3"
        Me.TxtNombrePptoD3.ReadOnly = True
        Me.TxtNombrePptoD3.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePptoD3.TabIndex = 290
        '
        'TxtNroPptoD3
        '
        Me.TxtNroPptoD3.Location = New System.Drawing.Point(179, 117)
        Me.TxtNroPptoD3.MaxLength = 10
        Me.TxtNroPptoD3.Multiline = True
        Me.TxtNroPptoD3.Name = "TxtNroPptoD3"
        Me.TxtNroPptoD3.ReadOnly = True
        Me.TxtNroPptoD3.Size = New System.Drawing.Size(61, 20)
        Me.TxtNroPptoD3.TabIndex = 289
        Me.TxtNroPptoD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPptoD3
        '
        Me.TxtIdPptoD3.Enabled = False
        Me.TxtIdPptoD3.Location = New System.Drawing.Point(151, 117)
        Me.TxtIdPptoD3.MaxLength = 10
        Me.TxtIdPptoD3.Multiline = True
        Me.TxtIdPptoD3.Name = "TxtIdPptoD3"
        Me.TxtIdPptoD3.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPptoD3.TabIndex = 288
        Me.TxtIdPptoD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPptoD3.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 291
        Me.Label3.Text = "Presupuesto a modificar"
        '
        'ButtonAyudaPptoO3
        '
        Me.ButtonAyudaPptoO3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPptoO3.Location = New System.Drawing.Point(246, 81)
        Me.ButtonAyudaPptoO3.Name = "ButtonAyudaPptoO3"
        Me.ButtonAyudaPptoO3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPptoO3.TabIndex = 282
        Me.ButtonAyudaPptoO3.Text = "?"
        Me.ButtonAyudaPptoO3.UseVisualStyleBackColor = True
        '
        'TxtNombrePptoO3
        '
        Me.TxtNombrePptoO3.Location = New System.Drawing.Point(272, 81)
        Me.TxtNombrePptoO3.MaxLength = 50
        Me.TxtNombrePptoO3.Name = "TxtNombrePptoO3"
        Me.TxtNombrePptoO3.ReadOnly = True
        Me.TxtNombrePptoO3.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePptoO3.TabIndex = 285
        '
        'TxtNroPptoO3
        '
        Me.TxtNroPptoO3.Location = New System.Drawing.Point(179, 81)
        Me.TxtNroPptoO3.MaxLength = 10
        Me.TxtNroPptoO3.Multiline = True
        Me.TxtNroPptoO3.Name = "TxtNroPptoO3"
        Me.TxtNroPptoO3.ReadOnly = True
        Me.TxtNroPptoO3.Size = New System.Drawing.Size(61, 20)
        Me.TxtNroPptoO3.TabIndex = 284
        Me.TxtNroPptoO3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPptoO3
        '
        Me.TxtIdPptoO3.Enabled = False
        Me.TxtIdPptoO3.Location = New System.Drawing.Point(151, 81)
        Me.TxtIdPptoO3.MaxLength = 10
        Me.TxtIdPptoO3.Multiline = True
        Me.TxtIdPptoO3.Name = "TxtIdPptoO3"
        Me.TxtIdPptoO3.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPptoO3.TabIndex = 283
        Me.TxtIdPptoO3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPptoO3.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 286
        Me.Label1.Text = "Presupuesto de origen"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(718, 29)
        Me.PictureBox3.TabIndex = 281
        Me.PictureBox3.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ComboTipo4)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.TxtAreaNueva4)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.ButtonAyudaArea4)
        Me.TabPage4.Controls.Add(Me.TxtNombreArea4)
        Me.TabPage4.Controls.Add(Me.TxtCodigoArea4)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.ButtonAyudaPptoD4)
        Me.TabPage4.Controls.Add(Me.TxtNombrePptoD4)
        Me.TabPage4.Controls.Add(Me.TxtNroPptoD4)
        Me.TabPage4.Controls.Add(Me.TxtIdPptoD4)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.ButtonGrabar4)
        Me.TabPage4.Controls.Add(Me.ButtonAyudaPptoO4)
        Me.TabPage4.Controls.Add(Me.TxtNombrePptoO4)
        Me.TabPage4.Controls.Add(Me.TxtNroPptoO4)
        Me.TabPage4.Controls.Add(Me.TxtIdPptoO4)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.PictureBox6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(718, 276)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Importar Area"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ComboTipo4
        '
        Me.ComboTipo4.AllowDrop = True
        Me.ComboTipo4.FormattingEnabled = True
        Me.ComboTipo4.Location = New System.Drawing.Point(179, 195)
        Me.ComboTipo4.Name = "ComboTipo4"
        Me.ComboTipo4.Size = New System.Drawing.Size(250, 21)
        Me.ComboTipo4.TabIndex = 381
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(32, 198)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(119, 13)
        Me.Label36.TabIndex = 313
        Me.Label36.Text = "Respetar precios según"
        '
        'TxtAreaNueva4
        '
        Me.TxtAreaNueva4.Location = New System.Drawing.Point(179, 134)
        Me.TxtAreaNueva4.MaxLength = 10
        Me.TxtAreaNueva4.Multiline = True
        Me.TxtAreaNueva4.Name = "TxtAreaNueva4"
        Me.TxtAreaNueva4.Size = New System.Drawing.Size(61, 20)
        Me.TxtAreaNueva4.TabIndex = 311
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(32, 137)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 13)
        Me.Label16.TabIndex = 312
        Me.Label16.Text = "Codigo nueva Area"
        '
        'ButtonAyudaArea4
        '
        Me.ButtonAyudaArea4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaArea4.Location = New System.Drawing.Point(246, 107)
        Me.ButtonAyudaArea4.Name = "ButtonAyudaArea4"
        Me.ButtonAyudaArea4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaArea4.TabIndex = 307
        Me.ButtonAyudaArea4.Text = "?"
        Me.ButtonAyudaArea4.UseVisualStyleBackColor = True
        '
        'TxtNombreArea4
        '
        Me.TxtNombreArea4.Location = New System.Drawing.Point(272, 107)
        Me.TxtNombreArea4.MaxLength = 50
        Me.TxtNombreArea4.Name = "TxtNombreArea4"
        Me.TxtNombreArea4.ReadOnly = True
        Me.TxtNombreArea4.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombreArea4.TabIndex = 309
        '
        'TxtCodigoArea4
        '
        Me.TxtCodigoArea4.Location = New System.Drawing.Point(179, 107)
        Me.TxtCodigoArea4.MaxLength = 10
        Me.TxtCodigoArea4.Multiline = True
        Me.TxtCodigoArea4.Name = "TxtCodigoArea4"
        Me.TxtCodigoArea4.ReadOnly = True
        Me.TxtCodigoArea4.Size = New System.Drawing.Size(61, 20)
        Me.TxtCodigoArea4.TabIndex = 308
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(32, 110)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 13)
        Me.Label15.TabIndex = 310
        Me.Label15.Text = "Area a importar"
        '
        'ButtonAyudaPptoD4
        '
        Me.ButtonAyudaPptoD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPptoD4.Location = New System.Drawing.Point(246, 163)
        Me.ButtonAyudaPptoD4.Name = "ButtonAyudaPptoD4"
        Me.ButtonAyudaPptoD4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPptoD4.TabIndex = 302
        Me.ButtonAyudaPptoD4.Text = "?"
        Me.ButtonAyudaPptoD4.UseVisualStyleBackColor = True
        '
        'TxtNombrePptoD4
        '
        Me.TxtNombrePptoD4.Location = New System.Drawing.Point(272, 163)
        Me.TxtNombrePptoD4.MaxLength = 50
        Me.TxtNombrePptoD4.Name = "TxtNombrePptoD4"
        Me.TxtNombrePptoD4.ReadOnly = True
        Me.TxtNombrePptoD4.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePptoD4.TabIndex = 305
        '
        'TxtNroPptoD4
        '
        Me.TxtNroPptoD4.Location = New System.Drawing.Point(179, 163)
        Me.TxtNroPptoD4.MaxLength = 10
        Me.TxtNroPptoD4.Multiline = True
        Me.TxtNroPptoD4.Name = "TxtNroPptoD4"
        Me.TxtNroPptoD4.ReadOnly = True
        Me.TxtNroPptoD4.Size = New System.Drawing.Size(61, 20)
        Me.TxtNroPptoD4.TabIndex = 304
        Me.TxtNroPptoD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPptoD4
        '
        Me.TxtIdPptoD4.Enabled = False
        Me.TxtIdPptoD4.Location = New System.Drawing.Point(151, 163)
        Me.TxtIdPptoD4.MaxLength = 10
        Me.TxtIdPptoD4.Multiline = True
        Me.TxtIdPptoD4.Name = "TxtIdPptoD4"
        Me.TxtIdPptoD4.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPptoD4.TabIndex = 303
        Me.TxtIdPptoD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPptoD4.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(32, 166)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 13)
        Me.Label14.TabIndex = 306
        Me.Label14.Text = "Presupuesto de destino"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(39, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(329, 13)
        Me.Label8.TabIndex = 301
        Me.Label8.Text = "Importa Area desde presupuesto de origen a presupuesto de destino"
        '
        'ButtonGrabar4
        '
        Me.ButtonGrabar4.Image = CType(resources.GetObject("ButtonGrabar4.Image"), System.Drawing.Image)
        Me.ButtonGrabar4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar4.Location = New System.Drawing.Point(598, 2)
        Me.ButtonGrabar4.Name = "ButtonGrabar4"
        Me.ButtonGrabar4.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar4.TabIndex = 300
        Me.ButtonGrabar4.Text = "Grabar"
        Me.ButtonGrabar4.UseVisualStyleBackColor = True
        '
        'ButtonAyudaPptoO4
        '
        Me.ButtonAyudaPptoO4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPptoO4.Location = New System.Drawing.Point(246, 81)
        Me.ButtonAyudaPptoO4.Name = "ButtonAyudaPptoO4"
        Me.ButtonAyudaPptoO4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPptoO4.TabIndex = 295
        Me.ButtonAyudaPptoO4.Text = "?"
        Me.ButtonAyudaPptoO4.UseVisualStyleBackColor = True
        '
        'TxtNombrePptoO4
        '
        Me.TxtNombrePptoO4.Location = New System.Drawing.Point(272, 81)
        Me.TxtNombrePptoO4.MaxLength = 50
        Me.TxtNombrePptoO4.Name = "TxtNombrePptoO4"
        Me.TxtNombrePptoO4.ReadOnly = True
        Me.TxtNombrePptoO4.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePptoO4.TabIndex = 298
        '
        'TxtNroPptoO4
        '
        Me.TxtNroPptoO4.Location = New System.Drawing.Point(179, 81)
        Me.TxtNroPptoO4.MaxLength = 10
        Me.TxtNroPptoO4.Multiline = True
        Me.TxtNroPptoO4.Name = "TxtNroPptoO4"
        Me.TxtNroPptoO4.ReadOnly = True
        Me.TxtNroPptoO4.Size = New System.Drawing.Size(61, 20)
        Me.TxtNroPptoO4.TabIndex = 297
        Me.TxtNroPptoO4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPptoO4
        '
        Me.TxtIdPptoO4.Enabled = False
        Me.TxtIdPptoO4.Location = New System.Drawing.Point(151, 81)
        Me.TxtIdPptoO4.MaxLength = 10
        Me.TxtIdPptoO4.Multiline = True
        Me.TxtIdPptoO4.Name = "TxtIdPptoO4"
        Me.TxtIdPptoO4.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPptoO4.TabIndex = 296
        Me.TxtIdPptoO4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPptoO4.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 13)
        Me.Label9.TabIndex = 299
        Me.Label9.Text = "Presupuesto de origen"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Silver
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox6.TabIndex = 294
        Me.PictureBox6.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ButtonAyudaPartida5)
        Me.TabPage5.Controls.Add(Me.TxtNombrePartida5)
        Me.TabPage5.Controls.Add(Me.TxtPartida5)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.ButtonGrabar5)
        Me.TabPage5.Controls.Add(Me.TxtNombrePpto5)
        Me.TabPage5.Controls.Add(Me.TxtNroPpto5)
        Me.TabPage5.Controls.Add(Me.TxtIdPpto5)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.PictureBox8)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(718, 276)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Reempl.Partida Matriz"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'ButtonAyudaPartida5
        '
        Me.ButtonAyudaPartida5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPartida5.Location = New System.Drawing.Point(243, 107)
        Me.ButtonAyudaPartida5.Name = "ButtonAyudaPartida5"
        Me.ButtonAyudaPartida5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPartida5.TabIndex = 325
        Me.ButtonAyudaPartida5.Text = "?"
        Me.ButtonAyudaPartida5.UseVisualStyleBackColor = True
        '
        'TxtNombrePartida5
        '
        Me.TxtNombrePartida5.Location = New System.Drawing.Point(269, 107)
        Me.TxtNombrePartida5.MaxLength = 50
        Me.TxtNombrePartida5.Name = "TxtNombrePartida5"
        Me.TxtNombrePartida5.ReadOnly = True
        Me.TxtNombrePartida5.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePartida5.TabIndex = 327
        '
        'TxtPartida5
        '
        Me.TxtPartida5.Location = New System.Drawing.Point(176, 107)
        Me.TxtPartida5.MaxLength = 10
        Me.TxtPartida5.Multiline = True
        Me.TxtPartida5.Name = "TxtPartida5"
        Me.TxtPartida5.ReadOnly = True
        Me.TxtPartida5.Size = New System.Drawing.Size(61, 20)
        Me.TxtPartida5.TabIndex = 326
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(29, 110)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.TabIndex = 328
        Me.Label23.Text = "Partida"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(36, 45)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(265, 13)
        Me.Label25.TabIndex = 320
        Me.Label25.Text = "Reemplazar Partida Matriz con version de Presupuesto"
        '
        'ButtonGrabar5
        '
        Me.ButtonGrabar5.Image = CType(resources.GetObject("ButtonGrabar5.Image"), System.Drawing.Image)
        Me.ButtonGrabar5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar5.Location = New System.Drawing.Point(598, 0)
        Me.ButtonGrabar5.Name = "ButtonGrabar5"
        Me.ButtonGrabar5.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar5.TabIndex = 319
        Me.ButtonGrabar5.Text = "Grabar"
        Me.ButtonGrabar5.UseVisualStyleBackColor = True
        '
        'TxtNombrePpto5
        '
        Me.TxtNombrePpto5.Location = New System.Drawing.Point(269, 81)
        Me.TxtNombrePpto5.MaxLength = 50
        Me.TxtNombrePpto5.Name = "TxtNombrePpto5"
        Me.TxtNombrePpto5.ReadOnly = True
        Me.TxtNombrePpto5.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePpto5.TabIndex = 317
        '
        'TxtNroPpto5
        '
        Me.TxtNroPpto5.Location = New System.Drawing.Point(176, 81)
        Me.TxtNroPpto5.MaxLength = 10
        Me.TxtNroPpto5.Multiline = True
        Me.TxtNroPpto5.Name = "TxtNroPpto5"
        Me.TxtNroPpto5.ReadOnly = True
        Me.TxtNroPpto5.Size = New System.Drawing.Size(61, 20)
        Me.TxtNroPpto5.TabIndex = 316
        Me.TxtNroPpto5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPpto5
        '
        Me.TxtIdPpto5.Enabled = False
        Me.TxtIdPpto5.Location = New System.Drawing.Point(148, 81)
        Me.TxtIdPpto5.MaxLength = 10
        Me.TxtIdPpto5.Multiline = True
        Me.TxtIdPpto5.Name = "TxtIdPpto5"
        Me.TxtIdPpto5.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPpto5.TabIndex = 315
        Me.TxtIdPpto5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPpto5.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(29, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(113, 13)
        Me.Label26.TabIndex = 318
        Me.Label26.Text = "Presupuesto de origen"
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Silver
        Me.PictureBox8.Location = New System.Drawing.Point(-3, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(721, 29)
        Me.PictureBox8.TabIndex = 313
        Me.PictureBox8.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.ButtonGrabar6)
        Me.TabPage6.Controls.Add(Me.PictureBox9)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(718, 276)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Reempl.Partida Matriz (todas)"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(36, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(279, 13)
        Me.Label22.TabIndex = 323
        Me.Label22.Text = "Reemplazar todas las partidas Matrices con ultima version"
        '
        'ButtonGrabar6
        '
        Me.ButtonGrabar6.Image = CType(resources.GetObject("ButtonGrabar6.Image"), System.Drawing.Image)
        Me.ButtonGrabar6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar6.Location = New System.Drawing.Point(598, 0)
        Me.ButtonGrabar6.Name = "ButtonGrabar6"
        Me.ButtonGrabar6.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar6.TabIndex = 322
        Me.ButtonGrabar6.Text = "Grabar"
        Me.ButtonGrabar6.UseVisualStyleBackColor = True
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Silver
        Me.PictureBox9.Location = New System.Drawing.Point(-3, 0)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(721, 29)
        Me.PictureBox9.TabIndex = 321
        Me.PictureBox9.TabStop = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.ButtonAyudaPpto6)
        Me.TabPage7.Controls.Add(Me.TxtNombrePpto6)
        Me.TabPage7.Controls.Add(Me.Label30)
        Me.TabPage7.Controls.Add(Me.TxtNroPpto6)
        Me.TabPage7.Controls.Add(Me.Label24)
        Me.TabPage7.Controls.Add(Me.TxtCodigoAreaNuevo6)
        Me.TabPage7.Controls.Add(Me.TxtCodigoAreaActual6)
        Me.TabPage7.Controls.Add(Me.Label27)
        Me.TabPage7.Controls.Add(Me.Label28)
        Me.TabPage7.Controls.Add(Me.LabelCambioCArea)
        Me.TabPage7.Controls.Add(Me.ButtonGrabar7)
        Me.TabPage7.Controls.Add(Me.PictureBox10)
        Me.TabPage7.Controls.Add(Me.TxtIdPpto6)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(718, 276)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Cambio Cod.Area"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'ButtonAyudaPpto6
        '
        Me.ButtonAyudaPpto6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPpto6.Location = New System.Drawing.Point(263, 92)
        Me.ButtonAyudaPpto6.Name = "ButtonAyudaPpto6"
        Me.ButtonAyudaPpto6.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPpto6.TabIndex = 362
        Me.ButtonAyudaPpto6.Text = "?"
        Me.ButtonAyudaPpto6.UseVisualStyleBackColor = True
        '
        'TxtNombrePpto6
        '
        Me.TxtNombrePpto6.Location = New System.Drawing.Point(300, 92)
        Me.TxtNombrePpto6.MaxLength = 50
        Me.TxtNombrePpto6.Name = "TxtNombrePpto6"
        Me.TxtNombrePpto6.ReadOnly = True
        Me.TxtNombrePpto6.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePpto6.TabIndex = 363
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(61, 152)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 13)
        Me.Label30.TabIndex = 360
        Me.Label30.Text = "Area"
        '
        'TxtNroPpto6
        '
        Me.TxtNroPpto6.Location = New System.Drawing.Point(160, 92)
        Me.TxtNroPpto6.MaxLength = 10
        Me.TxtNroPpto6.Multiline = True
        Me.TxtNroPpto6.Name = "TxtNroPpto6"
        Me.TxtNroPpto6.ReadOnly = True
        Me.TxtNroPpto6.Size = New System.Drawing.Size(101, 20)
        Me.TxtNroPpto6.TabIndex = 359
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(61, 95)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 13)
        Me.Label24.TabIndex = 358
        Me.Label24.Text = "Presupuesto"
        '
        'TxtCodigoAreaNuevo6
        '
        Me.TxtCodigoAreaNuevo6.Location = New System.Drawing.Point(300, 182)
        Me.TxtCodigoAreaNuevo6.MaxLength = 10
        Me.TxtCodigoAreaNuevo6.Multiline = True
        Me.TxtCodigoAreaNuevo6.Name = "TxtCodigoAreaNuevo6"
        Me.TxtCodigoAreaNuevo6.Size = New System.Drawing.Size(117, 20)
        Me.TxtCodigoAreaNuevo6.TabIndex = 357
        '
        'TxtCodigoAreaActual6
        '
        Me.TxtCodigoAreaActual6.Location = New System.Drawing.Point(300, 149)
        Me.TxtCodigoAreaActual6.MaxLength = 10
        Me.TxtCodigoAreaActual6.Multiline = True
        Me.TxtCodigoAreaActual6.Name = "TxtCodigoAreaActual6"
        Me.TxtCodigoAreaActual6.Size = New System.Drawing.Size(117, 20)
        Me.TxtCodigoAreaActual6.TabIndex = 356
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(201, 185)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 13)
        Me.Label27.TabIndex = 355
        Me.Label27.Text = "Codigo Nuevo"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(201, 152)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(73, 13)
        Me.Label28.TabIndex = 354
        Me.Label28.Text = "Codigo Actual"
        '
        'LabelCambioCArea
        '
        Me.LabelCambioCArea.AutoSize = True
        Me.LabelCambioCArea.Location = New System.Drawing.Point(39, 42)
        Me.LabelCambioCArea.Name = "LabelCambioCArea"
        Me.LabelCambioCArea.Size = New System.Drawing.Size(339, 13)
        Me.LabelCambioCArea.TabIndex = 353
        Me.LabelCambioCArea.Text = "Cambia Codigo de area Actual por otro Nuevo en la Obra especificada"
        '
        'ButtonGrabar7
        '
        Me.ButtonGrabar7.Image = CType(resources.GetObject("ButtonGrabar7.Image"), System.Drawing.Image)
        Me.ButtonGrabar7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar7.Location = New System.Drawing.Point(598, 0)
        Me.ButtonGrabar7.Name = "ButtonGrabar7"
        Me.ButtonGrabar7.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar7.TabIndex = 352
        Me.ButtonGrabar7.Text = "Grabar"
        Me.ButtonGrabar7.UseVisualStyleBackColor = True
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Silver
        Me.PictureBox10.Location = New System.Drawing.Point(-4, 0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox10.TabIndex = 351
        Me.PictureBox10.TabStop = False
        '
        'TxtIdPpto6
        '
        Me.TxtIdPpto6.Location = New System.Drawing.Point(144, 91)
        Me.TxtIdPpto6.MaxLength = 10
        Me.TxtIdPpto6.Multiline = True
        Me.TxtIdPpto6.Name = "TxtIdPpto6"
        Me.TxtIdPpto6.ReadOnly = True
        Me.TxtIdPpto6.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdPpto6.TabIndex = 361
        Me.TxtIdPpto6.Visible = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.ComboVariaCant8)
        Me.TabPage8.Controls.Add(Me.Label34)
        Me.TabPage8.Controls.Add(Me.ButtonAyudaRecurso8)
        Me.TabPage8.Controls.Add(Me.TxtNombreRec8)
        Me.TabPage8.Controls.Add(Me.TxtIdRec8)
        Me.TabPage8.Controls.Add(Me.Label32)
        Me.TabPage8.Controls.Add(Me.ButtonAyudaPpto8)
        Me.TabPage8.Controls.Add(Me.TxtNombrePpto8)
        Me.TabPage8.Controls.Add(Me.TxtNroPpto8)
        Me.TabPage8.Controls.Add(Me.TxtIdPpto8)
        Me.TabPage8.Controls.Add(Me.Label31)
        Me.TabPage8.Controls.Add(Me.TxtPorcLlss8)
        Me.TabPage8.Controls.Add(Me.Label33)
        Me.TabPage8.Controls.Add(Me.Label35)
        Me.TabPage8.Controls.Add(Me.ButtonGrabar8)
        Me.TabPage8.Controls.Add(Me.PictureBox11)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(718, 276)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Cambio % LLSS"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'ComboVariaCant8
        '
        Me.ComboVariaCant8.FormattingEnabled = True
        Me.ComboVariaCant8.Location = New System.Drawing.Point(421, 159)
        Me.ComboVariaCant8.Name = "ComboVariaCant8"
        Me.ComboVariaCant8.Size = New System.Drawing.Size(61, 21)
        Me.ComboVariaCant8.TabIndex = 380
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(66, 162)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(334, 13)
        Me.Label34.TabIndex = 379
        Me.Label34.Text = "Ajustar cantidad para dejar PRECIO UNITARIO sin variacion de valor"
        '
        'ButtonAyudaRecurso8
        '
        Me.ButtonAyudaRecurso8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso8.Location = New System.Drawing.Point(252, 105)
        Me.ButtonAyudaRecurso8.Name = "ButtonAyudaRecurso8"
        Me.ButtonAyudaRecurso8.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecurso8.TabIndex = 375
        Me.ButtonAyudaRecurso8.Text = "?"
        Me.ButtonAyudaRecurso8.UseVisualStyleBackColor = True
        '
        'TxtNombreRec8
        '
        Me.TxtNombreRec8.Location = New System.Drawing.Point(278, 105)
        Me.TxtNombreRec8.MaxLength = 50
        Me.TxtNombreRec8.Name = "TxtNombreRec8"
        Me.TxtNombreRec8.ReadOnly = True
        Me.TxtNombreRec8.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombreRec8.TabIndex = 377
        '
        'TxtIdRec8
        '
        Me.TxtIdRec8.Location = New System.Drawing.Point(185, 105)
        Me.TxtIdRec8.MaxLength = 10
        Me.TxtIdRec8.Multiline = True
        Me.TxtIdRec8.Name = "TxtIdRec8"
        Me.TxtIdRec8.ReadOnly = True
        Me.TxtIdRec8.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdRec8.TabIndex = 376
        Me.TxtIdRec8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(65, 108)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 13)
        Me.Label32.TabIndex = 378
        Me.Label32.Text = "Recurso a reemplazar"
        '
        'ButtonAyudaPpto8
        '
        Me.ButtonAyudaPpto8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPpto8.Location = New System.Drawing.Point(252, 79)
        Me.ButtonAyudaPpto8.Name = "ButtonAyudaPpto8"
        Me.ButtonAyudaPpto8.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPpto8.TabIndex = 371
        Me.ButtonAyudaPpto8.Text = "?"
        Me.ButtonAyudaPpto8.UseVisualStyleBackColor = True
        '
        'TxtNombrePpto8
        '
        Me.TxtNombrePpto8.Location = New System.Drawing.Point(278, 79)
        Me.TxtNombrePpto8.MaxLength = 50
        Me.TxtNombrePpto8.Name = "TxtNombrePpto8"
        Me.TxtNombrePpto8.ReadOnly = True
        Me.TxtNombrePpto8.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePpto8.TabIndex = 374
        '
        'TxtNroPpto8
        '
        Me.TxtNroPpto8.Location = New System.Drawing.Point(185, 79)
        Me.TxtNroPpto8.MaxLength = 10
        Me.TxtNroPpto8.Multiline = True
        Me.TxtNroPpto8.Name = "TxtNroPpto8"
        Me.TxtNroPpto8.ReadOnly = True
        Me.TxtNroPpto8.Size = New System.Drawing.Size(61, 20)
        Me.TxtNroPpto8.TabIndex = 373
        Me.TxtNroPpto8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPpto8
        '
        Me.TxtIdPpto8.Enabled = False
        Me.TxtIdPpto8.Location = New System.Drawing.Point(157, 79)
        Me.TxtIdPpto8.MaxLength = 10
        Me.TxtIdPpto8.Multiline = True
        Me.TxtIdPpto8.Name = "TxtIdPpto8"
        Me.TxtIdPpto8.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPpto8.TabIndex = 372
        Me.TxtIdPpto8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPpto8.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(65, 82)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(66, 13)
        Me.Label31.TabIndex = 370
        Me.Label31.Text = "Presupuesto"
        '
        'TxtPorcLlss8
        '
        Me.TxtPorcLlss8.Location = New System.Drawing.Point(421, 195)
        Me.TxtPorcLlss8.MaxLength = 10
        Me.TxtPorcLlss8.Multiline = True
        Me.TxtPorcLlss8.Name = "TxtPorcLlss8"
        Me.TxtPorcLlss8.Size = New System.Drawing.Size(61, 20)
        Me.TxtPorcLlss8.TabIndex = 367
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(370, 202)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(50, 13)
        Me.Label33.TabIndex = 365
        Me.Label33.Text = "Nuevo %"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(39, 42)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(641, 13)
        Me.Label35.TabIndex = 363
        Me.Label35.Text = "Cambia porcentaje de leyes sociales a Recursos  en Precios Unitarios. Esto cambia" & _
            "rá el precio de las partidas y de todo el presupuesto"
        '
        'ButtonGrabar8
        '
        Me.ButtonGrabar8.Image = CType(resources.GetObject("ButtonGrabar8.Image"), System.Drawing.Image)
        Me.ButtonGrabar8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar8.Location = New System.Drawing.Point(598, 0)
        Me.ButtonGrabar8.Name = "ButtonGrabar8"
        Me.ButtonGrabar8.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar8.TabIndex = 362
        Me.ButtonGrabar8.Text = "Grabar"
        Me.ButtonGrabar8.UseVisualStyleBackColor = True
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Silver
        Me.PictureBox11.Location = New System.Drawing.Point(-4, 0)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox11.TabIndex = 361
        Me.PictureBox11.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(179, 134)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(61, 20)
        Me.TextBox1.TabIndex = 311
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(32, 137)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(98, 13)
        Me.Label17.TabIndex = 312
        Me.Label17.Text = "Codigo nueva Area"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(246, 107)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(18, 19)
        Me.Button1.TabIndex = 307
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(272, 107)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(262, 20)
        Me.TextBox2.TabIndex = 309
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(179, 107)
        Me.TextBox3.MaxLength = 10
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(61, 20)
        Me.TextBox3.TabIndex = 308
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(32, 110)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 13)
        Me.Label18.TabIndex = 310
        Me.Label18.Text = "Area a importar"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(246, 163)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(18, 19)
        Me.Button2.TabIndex = 302
        Me.Button2.Text = "?"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(272, 163)
        Me.TextBox4.MaxLength = 50
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(262, 20)
        Me.TextBox4.TabIndex = 305
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(179, 163)
        Me.TextBox5.MaxLength = 10
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(61, 20)
        Me.TextBox5.TabIndex = 304
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox6
        '
        Me.TextBox6.Enabled = False
        Me.TextBox6.Location = New System.Drawing.Point(151, 163)
        Me.TextBox6.MaxLength = 10
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(27, 20)
        Me.TextBox6.TabIndex = 303
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox6.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(32, 166)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(118, 13)
        Me.Label19.TabIndex = 306
        Me.Label19.Text = "Presupuesto de destino"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(39, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(329, 13)
        Me.Label20.TabIndex = 301
        Me.Label20.Text = "Importa Area desde presupuesto de origen a presupuesto de destino"
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(448, 1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(86, 26)
        Me.Button3.TabIndex = 300
        Me.Button3.Text = "Grabar"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(246, 81)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(18, 19)
        Me.Button4.TabIndex = 295
        Me.Button4.Text = "?"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(272, 81)
        Me.TextBox7.MaxLength = 50
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(262, 20)
        Me.TextBox7.TabIndex = 298
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(179, 81)
        Me.TextBox8.MaxLength = 10
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(61, 20)
        Me.TextBox8.TabIndex = 297
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.Enabled = False
        Me.TextBox9.Location = New System.Drawing.Point(151, 81)
        Me.TextBox9.MaxLength = 10
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(27, 20)
        Me.TextBox9.TabIndex = 296
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox9.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(32, 84)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 13)
        Me.Label21.TabIndex = 299
        Me.Label21.Text = "Presupuesto de origen"
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Silver
        Me.PictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(585, 29)
        Me.PictureBox7.TabIndex = 294
        Me.PictureBox7.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(692, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 405
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormUtilPresupuesto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(724, 371)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormUtilPresupuesto"
        Me.Text = "Utilidades del Presupuesto"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
