<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfContLibros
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
        Me.TabControlOpc = New System.Windows.Forms.TabControl()
        Me.TPGeneral = New System.Windows.Forms.TabPage()
        Me.lblOrden = New System.Windows.Forms.Label()
        Me.CboOrden = New System.Windows.Forms.ComboBox()
        Me.chkApaisado = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButtonCResultado = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCuenta = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDetallado = New System.Windows.Forms.RadioButton()
        Me.RadioButtonResumido = New System.Windows.Forms.RadioButton()
        Me.ComboMes = New System.Windows.Forms.ComboBox()
        Me.ComboTipoLibro = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBoxFolio = New System.Windows.Forms.CheckBox()
        Me.TxtAno = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.rbHonorarios = New System.Windows.Forms.RadioButton()
        Me.cbomesesexp = New System.Windows.Forms.ComboBox()
        Me.txtanioexp = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.generarcsv = New System.Windows.Forms.Button()
        Me.rbventas = New System.Windows.Forms.RadioButton()
        Me.rbcompras = New System.Windows.Forms.RadioButton()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TabControlOpc.SuspendLayout()
        Me.TPGeneral.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControlOpc
        '
        Me.TabControlOpc.Controls.Add(Me.TPGeneral)
        Me.TabControlOpc.Controls.Add(Me.TabPage1)
        Me.TabControlOpc.Location = New System.Drawing.Point(15, 79)
        Me.TabControlOpc.Name = "TabControlOpc"
        Me.TabControlOpc.SelectedIndex = 0
        Me.TabControlOpc.Size = New System.Drawing.Size(555, 216)
        Me.TabControlOpc.TabIndex = 0
        '
        'TPGeneral
        '
        Me.TPGeneral.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TPGeneral.Controls.Add(Me.lblOrden)
        Me.TPGeneral.Controls.Add(Me.CboOrden)
        Me.TPGeneral.Controls.Add(Me.chkApaisado)
        Me.TPGeneral.Controls.Add(Me.Panel1)
        Me.TPGeneral.Controls.Add(Me.ComboMes)
        Me.TPGeneral.Controls.Add(Me.ComboTipoLibro)
        Me.TPGeneral.Controls.Add(Me.Label13)
        Me.TPGeneral.Controls.Add(Me.Label1)
        Me.TPGeneral.Controls.Add(Me.CheckBoxFolio)
        Me.TPGeneral.Controls.Add(Me.TxtAno)
        Me.TPGeneral.Controls.Add(Me.Label37)
        Me.TPGeneral.Controls.Add(Me.Label2)
        Me.TPGeneral.Controls.Add(Me.ComboTipoDoc)
        Me.TPGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TPGeneral.Name = "TPGeneral"
        Me.TPGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TPGeneral.Size = New System.Drawing.Size(547, 190)
        Me.TPGeneral.TabIndex = 0
        Me.TPGeneral.Text = "Libros Contables"
        Me.TPGeneral.UseVisualStyleBackColor = True
        '
        'lblOrden
        '
        Me.lblOrden.AutoSize = True
        Me.lblOrden.Location = New System.Drawing.Point(280, 70)
        Me.lblOrden.Name = "lblOrden"
        Me.lblOrden.Size = New System.Drawing.Size(54, 13)
        Me.lblOrden.TabIndex = 34
        Me.lblOrden.Text = "Orden por"
        Me.lblOrden.Visible = False
        '
        'CboOrden
        '
        Me.CboOrden.FormattingEnabled = True
        Me.CboOrden.Location = New System.Drawing.Point(340, 67)
        Me.CboOrden.Name = "CboOrden"
        Me.CboOrden.Size = New System.Drawing.Size(121, 21)
        Me.CboOrden.TabIndex = 33
        Me.CboOrden.Visible = False
        '
        'chkApaisado
        '
        Me.chkApaisado.AutoSize = True
        Me.chkApaisado.Location = New System.Drawing.Point(21, 151)
        Me.chkApaisado.Name = "chkApaisado"
        Me.chkApaisado.Size = New System.Drawing.Size(70, 17)
        Me.chkApaisado.TabIndex = 32
        Me.chkApaisado.Text = "Apaisado"
        Me.chkApaisado.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButtonCResultado)
        Me.Panel1.Controls.Add(Me.RadioButtonCuenta)
        Me.Panel1.Controls.Add(Me.RadioButtonDetallado)
        Me.Panel1.Controls.Add(Me.RadioButtonResumido)
        Me.Panel1.Location = New System.Drawing.Point(110, 94)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(351, 28)
        Me.Panel1.TabIndex = 31
        '
        'RadioButtonCResultado
        '
        Me.RadioButtonCResultado.AutoSize = True
        Me.RadioButtonCResultado.Location = New System.Drawing.Point(238, 6)
        Me.RadioButtonCResultado.Name = "RadioButtonCResultado"
        Me.RadioButtonCResultado.Size = New System.Drawing.Size(102, 17)
        Me.RadioButtonCResultado.TabIndex = 28
        Me.RadioButtonCResultado.Text = "Por C.Resultado"
        Me.RadioButtonCResultado.UseVisualStyleBackColor = True
        '
        'RadioButtonCuenta
        '
        Me.RadioButtonCuenta.AutoSize = True
        Me.RadioButtonCuenta.Location = New System.Drawing.Point(154, 6)
        Me.RadioButtonCuenta.Name = "RadioButtonCuenta"
        Me.RadioButtonCuenta.Size = New System.Drawing.Size(78, 17)
        Me.RadioButtonCuenta.TabIndex = 27
        Me.RadioButtonCuenta.Text = "Por Cuenta"
        Me.RadioButtonCuenta.UseVisualStyleBackColor = True
        '
        'RadioButtonDetallado
        '
        Me.RadioButtonDetallado.AutoSize = True
        Me.RadioButtonDetallado.Location = New System.Drawing.Point(78, 6)
        Me.RadioButtonDetallado.Name = "RadioButtonDetallado"
        Me.RadioButtonDetallado.Size = New System.Drawing.Size(70, 17)
        Me.RadioButtonDetallado.TabIndex = 26
        Me.RadioButtonDetallado.Text = "Detallado"
        Me.RadioButtonDetallado.UseVisualStyleBackColor = True
        '
        'RadioButtonResumido
        '
        Me.RadioButtonResumido.AutoSize = True
        Me.RadioButtonResumido.Checked = True
        Me.RadioButtonResumido.Location = New System.Drawing.Point(5, 7)
        Me.RadioButtonResumido.Name = "RadioButtonResumido"
        Me.RadioButtonResumido.Size = New System.Drawing.Size(72, 17)
        Me.RadioButtonResumido.TabIndex = 25
        Me.RadioButtonResumido.TabStop = True
        Me.RadioButtonResumido.Text = "Resumido"
        Me.RadioButtonResumido.UseVisualStyleBackColor = True
        '
        'ComboMes
        '
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(188, 43)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(53, 21)
        Me.ComboMes.TabIndex = 29
        '
        'ComboTipoLibro
        '
        Me.ComboTipoLibro.FormattingEnabled = True
        Me.ComboTipoLibro.Location = New System.Drawing.Point(110, 16)
        Me.ComboTipoLibro.Name = "ComboTipoLibro"
        Me.ComboTipoLibro.Size = New System.Drawing.Size(170, 21)
        Me.ComboTipoLibro.TabIndex = 28
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(18, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Tipo Libro"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Tipo Informe"
        '
        'CheckBoxFolio
        '
        Me.CheckBoxFolio.AutoSize = True
        Me.CheckBoxFolio.Location = New System.Drawing.Point(21, 128)
        Me.CheckBoxFolio.Name = "CheckBoxFolio"
        Me.CheckBoxFolio.Size = New System.Drawing.Size(95, 17)
        Me.CheckBoxFolio.TabIndex = 25
        Me.CheckBoxFolio.Text = "Hojas Foliadas"
        Me.CheckBoxFolio.UseVisualStyleBackColor = True
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(110, 43)
        Me.TxtAno.MaxLength = 50
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(72, 20)
        Me.TxtAno.TabIndex = 22
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(18, 43)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(43, 13)
        Me.Label37.TabIndex = 21
        Me.Label37.Text = "Periodo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Tipo Documento"
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(110, 67)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(131, 21)
        Me.ComboTipoDoc.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.rbHonorarios)
        Me.TabPage1.Controls.Add(Me.cbomesesexp)
        Me.TabPage1.Controls.Add(Me.txtanioexp)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.generarcsv)
        Me.TabPage1.Controls.Add(Me.rbventas)
        Me.TabPage1.Controls.Add(Me.rbcompras)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(547, 190)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Exportar Libro"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'rbHonorarios
        '
        Me.rbHonorarios.AutoSize = True
        Me.rbHonorarios.Location = New System.Drawing.Point(90, 89)
        Me.rbHonorarios.Name = "rbHonorarios"
        Me.rbHonorarios.Size = New System.Drawing.Size(129, 17)
        Me.rbHonorarios.TabIndex = 33
        Me.rbHonorarios.TabStop = True
        Me.rbHonorarios.Text = "Recibo por honorarios"
        Me.rbHonorarios.UseVisualStyleBackColor = True
        Me.rbHonorarios.Visible = False
        '
        'cbomesesexp
        '
        Me.cbomesesexp.FormattingEnabled = True
        Me.cbomesesexp.Location = New System.Drawing.Point(420, 54)
        Me.cbomesesexp.Name = "cbomesesexp"
        Me.cbomesesexp.Size = New System.Drawing.Size(53, 21)
        Me.cbomesesexp.TabIndex = 32
        '
        'txtanioexp
        '
        Me.txtanioexp.Location = New System.Drawing.Point(342, 54)
        Me.txtanioexp.MaxLength = 50
        Me.txtanioexp.Name = "txtanioexp"
        Me.txtanioexp.ReadOnly = True
        Me.txtanioexp.Size = New System.Drawing.Size(72, 20)
        Me.txtanioexp.TabIndex = 31
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(293, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Periodo"
        '
        'generarcsv
        '
        Me.generarcsv.Location = New System.Drawing.Point(222, 125)
        Me.generarcsv.Name = "generarcsv"
        Me.generarcsv.Size = New System.Drawing.Size(75, 23)
        Me.generarcsv.TabIndex = 2
        Me.generarcsv.Text = "Generar"
        Me.generarcsv.UseVisualStyleBackColor = True
        '
        'rbventas
        '
        Me.rbventas.AutoSize = True
        Me.rbventas.Location = New System.Drawing.Point(163, 55)
        Me.rbventas.Name = "rbventas"
        Me.rbventas.Size = New System.Drawing.Size(84, 17)
        Me.rbventas.TabIndex = 1
        Me.rbventas.TabStop = True
        Me.rbventas.Text = "Libro Ventas"
        Me.rbventas.UseVisualStyleBackColor = True
        '
        'rbcompras
        '
        Me.rbcompras.Location = New System.Drawing.Point(59, 55)
        Me.rbcompras.Name = "rbcompras"
        Me.rbcompras.Size = New System.Drawing.Size(92, 17)
        Me.rbcompras.TabIndex = 0
        Me.rbcompras.TabStop = True
        Me.rbcompras.Text = "Libro Compras"
        Me.rbcompras.UseVisualStyleBackColor = True
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(12, 8)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 229
        Me.LblAccion.Text = "Accion"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(357, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(155, 23)
        Me.Label12.TabIndex = 223
        Me.Label12.Text = "Libros Auxiliares"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Tipo Informe"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(25, 123)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox2.TabIndex = 25
        Me.CheckBox2.Text = "Hojas Foliadas"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(220, 93)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(64, 17)
        Me.RadioButton3.TabIndex = 24
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Detalldo"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(114, 93)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(72, 17)
        Me.RadioButton4.TabIndex = 23
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Resumido"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(114, 18)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(36, 20)
        Me.TextBox2.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Mes"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Obra"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(114, 67)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(170, 20)
        Me.TextBox3.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Tipo Documento"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(114, 42)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(131, 21)
        Me.ComboBox1.TabIndex = 17
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(471, 49)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 230
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(586, 29)
        Me.PictureBox3.TabIndex = 227
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 321)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(586, 31)
        Me.PictureBox1.TabIndex = 226
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(586, 45)
        Me.PictureBox2.TabIndex = 222
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(550, 10)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormInfContLibros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 353)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TabControlOpc)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfContLibros"
        Me.Text = "Libros Auxiliares"
        Me.TabControlOpc.ResumeLayout(False)
        Me.TPGeneral.ResumeLayout(False)
        Me.TPGeneral.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControlOpc As System.Windows.Forms.TabControl
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TPGeneral As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxFolio As System.Windows.Forms.CheckBox
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTipoLibro As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButtonDetallado As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonResumido As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents chkApaisado As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonCResultado As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCuenta As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents rbventas As System.Windows.Forms.RadioButton
    Friend WithEvents rbcompras As System.Windows.Forms.RadioButton
    Friend WithEvents cbomesesexp As System.Windows.Forms.ComboBox
    Friend WithEvents txtanioexp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents generarcsv As System.Windows.Forms.Button
    Friend WithEvents rbHonorarios As System.Windows.Forms.RadioButton
    Friend WithEvents lblOrden As System.Windows.Forms.Label
    Friend WithEvents CboOrden As System.Windows.Forms.ComboBox
End Class
