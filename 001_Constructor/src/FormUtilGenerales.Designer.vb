<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUtilGenerales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormUtilGenerales))
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TxtRutN1 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaPersonaA1 = New System.Windows.Forms.Button
        Me.ButtonAyudaPersonaN1 = New System.Windows.Forms.Button
        Me.TxtNombreA1 = New System.Windows.Forms.TextBox
        Me.TxtNombreN1 = New System.Windows.Forms.TextBox
        Me.TxtIdPerN1 = New System.Windows.Forms.TextBox
        Me.TxtIdPerA1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonGrabar1 = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TxtNombreN2 = New System.Windows.Forms.TextBox
        Me.TxtNombreA2 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecursoN2 = New System.Windows.Forms.Button
        Me.ButtonAyudaRecursoA2 = New System.Windows.Forms.Button
        Me.TxtIdRecN2 = New System.Windows.Forms.TextBox
        Me.TxtIdRecA2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ButtonGrabar2 = New System.Windows.Forms.Button
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtFactorN3 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaUnidadN3 = New System.Windows.Forms.Button
        Me.ButtonAyudaUnidadA3 = New System.Windows.Forms.Button
        Me.ButtonAyudaRecurso3 = New System.Windows.Forms.Button
        Me.TxtUnidadN3 = New System.Windows.Forms.TextBox
        Me.TxtUnidadA3 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtNombre3 = New System.Windows.Forms.TextBox
        Me.TxtIdRec3 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button1ButtonGrabar3 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TxtUnidadRec4 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtFactor4 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaUnidad4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.TxtUnidad4 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtNombre4 = New System.Windows.Forms.TextBox
        Me.TxtIdRec4 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ButtonGrabar4 = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label21 = New System.Windows.Forms.Label
        Me.ButtonAyudaUsuarioNuevo5 = New System.Windows.Forms.Button
        Me.TxtUsuarioNuevo5 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ComboTipoDoc5 = New System.Windows.Forms.ComboBox
        Me.ButtonAyudaUsuarioActual5 = New System.Windows.Forms.Button
        Me.TxtUsuarioActual5 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ButtonGrabar5 = New System.Windows.Forms.Button
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TxtCodigoAreaNuevo6 = New System.Windows.Forms.TextBox
        Me.TxtCodigoAreaActual6 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.LabelCambiaCArea = New System.Windows.Forms.Label
        Me.ButtonGrabar6 = New System.Windows.Forms.Button
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.txt_codobraactual = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt_codobranuevo = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.LabelCambiaObra = New System.Windows.Forms.Label
        Me.Btn_GrabaCambioObra = New System.Windows.Forms.Button
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Label29 = New System.Windows.Forms.Label
        Me.ButtonGrabar8 = New System.Windows.Forms.Button
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.TxtCodigoNuevo9 = New System.Windows.Forms.TextBox
        Me.TxtCodigoActual9 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.LabelCambiaCResultado = New System.Windows.Forms.Label
        Me.ButtonGrabar9 = New System.Windows.Forms.Button
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.ButtonGrabar10 = New System.Windows.Forms.Button
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.TxtClaseNuevo10 = New System.Windows.Forms.TextBox
        Me.TxtClaseActual10 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonAyudaPpto6 = New System.Windows.Forms.Button
        Me.TxtNombrePpto6 = New System.Windows.Forms.TextBox
        Me.TxtNroPpto6 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtIdPpto6 = New System.Windows.Forms.TextBox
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
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(690, 8)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 415
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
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
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Location = New System.Drawing.Point(-2, 40)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(726, 302)
        Me.TabControl1.TabIndex = 414
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TxtRutN1)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaPersonaA1)
        Me.TabPage1.Controls.Add(Me.ButtonAyudaPersonaN1)
        Me.TabPage1.Controls.Add(Me.TxtNombreA1)
        Me.TabPage1.Controls.Add(Me.TxtNombreN1)
        Me.TabPage1.Controls.Add(Me.TxtIdPerN1)
        Me.TabPage1.Controls.Add(Me.TxtIdPerA1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.ButtonGrabar1)
        Me.TabPage1.Controls.Add(Me.PictureBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 40)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(718, 258)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Cambio de Personas"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TxtRutN1
        '
        Me.TxtRutN1.Location = New System.Drawing.Point(599, 127)
        Me.TxtRutN1.MaxLength = 10
        Me.TxtRutN1.Multiline = True
        Me.TxtRutN1.Name = "TxtRutN1"
        Me.TxtRutN1.ReadOnly = True
        Me.TxtRutN1.Size = New System.Drawing.Size(95, 20)
        Me.TxtRutN1.TabIndex = 310
        Me.TxtRutN1.Visible = False
        '
        'ButtonAyudaPersonaA1
        '
        Me.ButtonAyudaPersonaA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersonaA1.Location = New System.Drawing.Point(250, 92)
        Me.ButtonAyudaPersonaA1.Name = "ButtonAyudaPersonaA1"
        Me.ButtonAyudaPersonaA1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersonaA1.TabIndex = 309
        Me.ButtonAyudaPersonaA1.Text = "?"
        Me.ButtonAyudaPersonaA1.UseVisualStyleBackColor = True
        '
        'ButtonAyudaPersonaN1
        '
        Me.ButtonAyudaPersonaN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersonaN1.Location = New System.Drawing.Point(250, 127)
        Me.ButtonAyudaPersonaN1.Name = "ButtonAyudaPersonaN1"
        Me.ButtonAyudaPersonaN1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersonaN1.TabIndex = 308
        Me.ButtonAyudaPersonaN1.Text = "?"
        Me.ButtonAyudaPersonaN1.UseVisualStyleBackColor = True
        '
        'TxtNombreA1
        '
        Me.TxtNombreA1.Location = New System.Drawing.Point(274, 91)
        Me.TxtNombreA1.MaxLength = 10
        Me.TxtNombreA1.Multiline = True
        Me.TxtNombreA1.Name = "TxtNombreA1"
        Me.TxtNombreA1.ReadOnly = True
        Me.TxtNombreA1.Size = New System.Drawing.Size(319, 20)
        Me.TxtNombreA1.TabIndex = 307
        '
        'TxtNombreN1
        '
        Me.TxtNombreN1.Location = New System.Drawing.Point(274, 127)
        Me.TxtNombreN1.MaxLength = 10
        Me.TxtNombreN1.Multiline = True
        Me.TxtNombreN1.Name = "TxtNombreN1"
        Me.TxtNombreN1.ReadOnly = True
        Me.TxtNombreN1.Size = New System.Drawing.Size(319, 20)
        Me.TxtNombreN1.TabIndex = 306
        '
        'TxtIdPerN1
        '
        Me.TxtIdPerN1.Location = New System.Drawing.Point(182, 127)
        Me.TxtIdPerN1.MaxLength = 10
        Me.TxtIdPerN1.Multiline = True
        Me.TxtIdPerN1.Name = "TxtIdPerN1"
        Me.TxtIdPerN1.ReadOnly = True
        Me.TxtIdPerN1.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdPerN1.TabIndex = 305
        Me.TxtIdPerN1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPerA1
        '
        Me.TxtIdPerA1.Location = New System.Drawing.Point(182, 91)
        Me.TxtIdPerA1.MaxLength = 10
        Me.TxtIdPerA1.Multiline = True
        Me.TxtIdPerA1.Name = "TxtIdPerA1"
        Me.TxtIdPerA1.ReadOnly = True
        Me.TxtIdPerA1.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdPerA1.TabIndex = 304
        Me.TxtIdPerA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(42, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 303
        Me.Label2.Text = "Persona Nueva"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(42, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 302
        Me.Label1.Text = "Persona Actual"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(390, 13)
        Me.Label4.TabIndex = 301
        Me.Label4.Text = "Cambia las Persona de Actual a Nueva en todo el sistema para la actual empresa"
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
        Me.TabPage2.Controls.Add(Me.TxtNombreN2)
        Me.TabPage2.Controls.Add(Me.TxtNombreA2)
        Me.TabPage2.Controls.Add(Me.ButtonAyudaRecursoN2)
        Me.TabPage2.Controls.Add(Me.ButtonAyudaRecursoA2)
        Me.TabPage2.Controls.Add(Me.TxtIdRecN2)
        Me.TabPage2.Controls.Add(Me.TxtIdRecA2)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.ButtonGrabar2)
        Me.TabPage2.Controls.Add(Me.PictureBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 40)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(718, 258)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Cambio de Recursos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TxtNombreN2
        '
        Me.TxtNombreN2.Location = New System.Drawing.Point(281, 126)
        Me.TxtNombreN2.MaxLength = 10
        Me.TxtNombreN2.Multiline = True
        Me.TxtNombreN2.Name = "TxtNombreN2"
        Me.TxtNombreN2.ReadOnly = True
        Me.TxtNombreN2.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombreN2.TabIndex = 317
        '
        'TxtNombreA2
        '
        Me.TxtNombreA2.Location = New System.Drawing.Point(281, 90)
        Me.TxtNombreA2.MaxLength = 10
        Me.TxtNombreA2.Multiline = True
        Me.TxtNombreA2.Name = "TxtNombreA2"
        Me.TxtNombreA2.ReadOnly = True
        Me.TxtNombreA2.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombreA2.TabIndex = 316
        '
        'ButtonAyudaRecursoN2
        '
        Me.ButtonAyudaRecursoN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecursoN2.Location = New System.Drawing.Point(257, 126)
        Me.ButtonAyudaRecursoN2.Name = "ButtonAyudaRecursoN2"
        Me.ButtonAyudaRecursoN2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecursoN2.TabIndex = 315
        Me.ButtonAyudaRecursoN2.Text = "?"
        Me.ButtonAyudaRecursoN2.UseVisualStyleBackColor = True
        '
        'ButtonAyudaRecursoA2
        '
        Me.ButtonAyudaRecursoA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecursoA2.Location = New System.Drawing.Point(257, 90)
        Me.ButtonAyudaRecursoA2.Name = "ButtonAyudaRecursoA2"
        Me.ButtonAyudaRecursoA2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecursoA2.TabIndex = 314
        Me.ButtonAyudaRecursoA2.Text = "?"
        Me.ButtonAyudaRecursoA2.UseVisualStyleBackColor = True
        '
        'TxtIdRecN2
        '
        Me.TxtIdRecN2.Location = New System.Drawing.Point(185, 126)
        Me.TxtIdRecN2.MaxLength = 10
        Me.TxtIdRecN2.Multiline = True
        Me.TxtIdRecN2.Name = "TxtIdRecN2"
        Me.TxtIdRecN2.ReadOnly = True
        Me.TxtIdRecN2.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecN2.TabIndex = 313
        '
        'TxtIdRecA2
        '
        Me.TxtIdRecA2.Location = New System.Drawing.Point(185, 90)
        Me.TxtIdRecA2.MaxLength = 10
        Me.TxtIdRecA2.Multiline = True
        Me.TxtIdRecA2.Name = "TxtIdRecA2"
        Me.TxtIdRecA2.ReadOnly = True
        Me.TxtIdRecA2.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRecA2.TabIndex = 312
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 311
        Me.Label3.Text = "Recurso Nueva"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(45, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 310
        Me.Label6.Text = "Recurso Actual"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(43, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(375, 13)
        Me.Label7.TabIndex = 309
        Me.Label7.Text = "Cambia Recurso de Actual a Nuevo en todo el sistema para la actual empresa"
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
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.TxtFactorN3)
        Me.TabPage3.Controls.Add(Me.ButtonAyudaUnidadN3)
        Me.TabPage3.Controls.Add(Me.ButtonAyudaUnidadA3)
        Me.TabPage3.Controls.Add(Me.ButtonAyudaRecurso3)
        Me.TabPage3.Controls.Add(Me.TxtUnidadN3)
        Me.TabPage3.Controls.Add(Me.TxtUnidadA3)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.TxtNombre3)
        Me.TabPage3.Controls.Add(Me.TxtIdRec3)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Button1ButtonGrabar3)
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 40)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(718, 258)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Cambio de Unidades"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(368, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 328
        Me.Label5.Text = "Factor Nuevo"
        '
        'TxtFactorN3
        '
        Me.TxtFactorN3.Location = New System.Drawing.Point(450, 158)
        Me.TxtFactorN3.MaxLength = 10
        Me.TxtFactorN3.Multiline = True
        Me.TxtFactorN3.Name = "TxtFactorN3"
        Me.TxtFactorN3.ReadOnly = True
        Me.TxtFactorN3.Size = New System.Drawing.Size(88, 20)
        Me.TxtFactorN3.TabIndex = 327
        '
        'ButtonAyudaUnidadN3
        '
        Me.ButtonAyudaUnidadN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidadN3.Location = New System.Drawing.Point(317, 159)
        Me.ButtonAyudaUnidadN3.Name = "ButtonAyudaUnidadN3"
        Me.ButtonAyudaUnidadN3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidadN3.TabIndex = 326
        Me.ButtonAyudaUnidadN3.Text = "?"
        Me.ButtonAyudaUnidadN3.UseVisualStyleBackColor = True
        '
        'ButtonAyudaUnidadA3
        '
        Me.ButtonAyudaUnidadA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidadA3.Location = New System.Drawing.Point(317, 123)
        Me.ButtonAyudaUnidadA3.Name = "ButtonAyudaUnidadA3"
        Me.ButtonAyudaUnidadA3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidadA3.TabIndex = 325
        Me.ButtonAyudaUnidadA3.Text = "?"
        Me.ButtonAyudaUnidadA3.UseVisualStyleBackColor = True
        '
        'ButtonAyudaRecurso3
        '
        Me.ButtonAyudaRecurso3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso3.Location = New System.Drawing.Point(250, 85)
        Me.ButtonAyudaRecurso3.Name = "ButtonAyudaRecurso3"
        Me.ButtonAyudaRecurso3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecurso3.TabIndex = 324
        Me.ButtonAyudaRecurso3.Text = "?"
        Me.ButtonAyudaRecurso3.UseVisualStyleBackColor = True
        '
        'TxtUnidadN3
        '
        Me.TxtUnidadN3.Location = New System.Drawing.Point(183, 159)
        Me.TxtUnidadN3.MaxLength = 10
        Me.TxtUnidadN3.Multiline = True
        Me.TxtUnidadN3.Name = "TxtUnidadN3"
        Me.TxtUnidadN3.ReadOnly = True
        Me.TxtUnidadN3.Size = New System.Drawing.Size(128, 20)
        Me.TxtUnidadN3.TabIndex = 323
        '
        'TxtUnidadA3
        '
        Me.TxtUnidadA3.Location = New System.Drawing.Point(183, 123)
        Me.TxtUnidadA3.MaxLength = 10
        Me.TxtUnidadA3.Multiline = True
        Me.TxtUnidadA3.Name = "TxtUnidadA3"
        Me.TxtUnidadA3.ReadOnly = True
        Me.TxtUnidadA3.Size = New System.Drawing.Size(128, 20)
        Me.TxtUnidadA3.TabIndex = 322
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(43, 162)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 321
        Me.Label9.Text = "Unidad Nueva"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(43, 126)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 320
        Me.Label10.Text = "Unidad Actual"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(43, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(510, 13)
        Me.Label8.TabIndex = 319
        Me.Label8.Text = "Si la unidad actual es la unidad del Recurso, entonces transformara la unidad Nue" & _
            "va a Unidad de Recurso"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(43, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(618, 13)
        Me.Label11.TabIndex = 319
        Me.Label11.Text = "Cambia las Unidades de Embalaje de Actual a Nueva convirtiendo cantidades y preci" & _
            "os en todo el sistema para la actual empresa"
        '
        'TxtNombre3
        '
        Me.TxtNombre3.Location = New System.Drawing.Point(276, 85)
        Me.TxtNombre3.MaxLength = 50
        Me.TxtNombre3.Name = "TxtNombre3"
        Me.TxtNombre3.ReadOnly = True
        Me.TxtNombre3.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombre3.TabIndex = 317
        '
        'TxtIdRec3
        '
        Me.TxtIdRec3.Location = New System.Drawing.Point(183, 85)
        Me.TxtIdRec3.MaxLength = 10
        Me.TxtIdRec3.Multiline = True
        Me.TxtIdRec3.Name = "TxtIdRec3"
        Me.TxtIdRec3.ReadOnly = True
        Me.TxtIdRec3.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdRec3.TabIndex = 316
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(43, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 13)
        Me.Label13.TabIndex = 318
        Me.Label13.Text = "Recurso"
        '
        'Button1ButtonGrabar3
        '
        Me.Button1ButtonGrabar3.Image = CType(resources.GetObject("Button1ButtonGrabar3.Image"), System.Drawing.Image)
        Me.Button1ButtonGrabar3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1ButtonGrabar3.Location = New System.Drawing.Point(595, 0)
        Me.Button1ButtonGrabar3.Name = "Button1ButtonGrabar3"
        Me.Button1ButtonGrabar3.Size = New System.Drawing.Size(86, 26)
        Me.Button1ButtonGrabar3.TabIndex = 315
        Me.Button1ButtonGrabar3.Text = "Grabar"
        Me.Button1ButtonGrabar3.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox3.TabIndex = 314
        Me.PictureBox3.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TxtUnidadRec4)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.TxtFactor4)
        Me.TabPage4.Controls.Add(Me.ButtonAyudaUnidad4)
        Me.TabPage4.Controls.Add(Me.Button3)
        Me.TabPage4.Controls.Add(Me.TxtUnidad4)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.TxtNombre4)
        Me.TabPage4.Controls.Add(Me.TxtIdRec4)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.ButtonGrabar4)
        Me.TabPage4.Controls.Add(Me.PictureBox6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 40)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(718, 258)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Reparar Factor de Unidades"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TxtUnidadRec4
        '
        Me.TxtUnidadRec4.Location = New System.Drawing.Point(544, 85)
        Me.TxtUnidadRec4.MaxLength = 10
        Me.TxtUnidadRec4.Multiline = True
        Me.TxtUnidadRec4.Name = "TxtUnidadRec4"
        Me.TxtUnidadRec4.ReadOnly = True
        Me.TxtUnidadRec4.Size = New System.Drawing.Size(88, 20)
        Me.TxtUnidadRec4.TabIndex = 345
        Me.TxtUnidadRec4.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(368, 132)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 13)
        Me.Label14.TabIndex = 344
        Me.Label14.Text = "Factor Nuevo"
        '
        'TxtFactor4
        '
        Me.TxtFactor4.Location = New System.Drawing.Point(450, 129)
        Me.TxtFactor4.MaxLength = 10
        Me.TxtFactor4.Multiline = True
        Me.TxtFactor4.Name = "TxtFactor4"
        Me.TxtFactor4.Size = New System.Drawing.Size(88, 20)
        Me.TxtFactor4.TabIndex = 343
        '
        'ButtonAyudaUnidad4
        '
        Me.ButtonAyudaUnidad4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidad4.Location = New System.Drawing.Point(317, 130)
        Me.ButtonAyudaUnidad4.Name = "ButtonAyudaUnidad4"
        Me.ButtonAyudaUnidad4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidad4.TabIndex = 342
        Me.ButtonAyudaUnidad4.Text = "?"
        Me.ButtonAyudaUnidad4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(250, 85)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(18, 19)
        Me.Button3.TabIndex = 340
        Me.Button3.Text = "?"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TxtUnidad4
        '
        Me.TxtUnidad4.Location = New System.Drawing.Point(183, 130)
        Me.TxtUnidad4.MaxLength = 10
        Me.TxtUnidad4.Multiline = True
        Me.TxtUnidad4.Name = "TxtUnidad4"
        Me.TxtUnidad4.ReadOnly = True
        Me.TxtUnidad4.Size = New System.Drawing.Size(128, 20)
        Me.TxtUnidad4.TabIndex = 339
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(43, 133)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 337
        Me.Label15.Text = "Unidad "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(43, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(585, 13)
        Me.Label18.TabIndex = 335
        Me.Label18.Text = "Cambia el Factor de las Unidades de Embalaje sin modificar cantidades y precios e" & _
            "n todo el sistema para la actual empresa"
        '
        'TxtNombre4
        '
        Me.TxtNombre4.Location = New System.Drawing.Point(276, 85)
        Me.TxtNombre4.MaxLength = 50
        Me.TxtNombre4.Name = "TxtNombre4"
        Me.TxtNombre4.ReadOnly = True
        Me.TxtNombre4.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombre4.TabIndex = 332
        '
        'TxtIdRec4
        '
        Me.TxtIdRec4.Location = New System.Drawing.Point(183, 85)
        Me.TxtIdRec4.MaxLength = 10
        Me.TxtIdRec4.Multiline = True
        Me.TxtIdRec4.Name = "TxtIdRec4"
        Me.TxtIdRec4.ReadOnly = True
        Me.TxtIdRec4.Size = New System.Drawing.Size(61, 20)
        Me.TxtIdRec4.TabIndex = 331
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(43, 88)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 13)
        Me.Label19.TabIndex = 333
        Me.Label19.Text = "Recurso"
        '
        'ButtonGrabar4
        '
        Me.ButtonGrabar4.Image = CType(resources.GetObject("ButtonGrabar4.Image"), System.Drawing.Image)
        Me.ButtonGrabar4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar4.Location = New System.Drawing.Point(595, 0)
        Me.ButtonGrabar4.Name = "ButtonGrabar4"
        Me.ButtonGrabar4.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar4.TabIndex = 330
        Me.ButtonGrabar4.Text = "Grabar"
        Me.ButtonGrabar4.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Silver
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox6.TabIndex = 329
        Me.PictureBox6.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.ButtonAyudaUsuarioNuevo5)
        Me.TabPage5.Controls.Add(Me.TxtUsuarioNuevo5)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.ComboTipoDoc5)
        Me.TabPage5.Controls.Add(Me.ButtonAyudaUsuarioActual5)
        Me.TabPage5.Controls.Add(Me.TxtUsuarioActual5)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.ButtonGrabar5)
        Me.TabPage5.Controls.Add(Me.PictureBox7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 40)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(718, 258)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Cambio masivo de aprobador"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(65, 168)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 13)
        Me.Label21.TabIndex = 352
        Me.Label21.Text = "Tipo Documento"
        '
        'ButtonAyudaUsuarioNuevo5
        '
        Me.ButtonAyudaUsuarioNuevo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUsuarioNuevo5.Location = New System.Drawing.Point(288, 126)
        Me.ButtonAyudaUsuarioNuevo5.Name = "ButtonAyudaUsuarioNuevo5"
        Me.ButtonAyudaUsuarioNuevo5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUsuarioNuevo5.TabIndex = 351
        Me.ButtonAyudaUsuarioNuevo5.Text = "?"
        Me.ButtonAyudaUsuarioNuevo5.UseVisualStyleBackColor = True
        '
        'TxtUsuarioNuevo5
        '
        Me.TxtUsuarioNuevo5.Location = New System.Drawing.Point(164, 125)
        Me.TxtUsuarioNuevo5.MaxLength = 10
        Me.TxtUsuarioNuevo5.Multiline = True
        Me.TxtUsuarioNuevo5.Name = "TxtUsuarioNuevo5"
        Me.TxtUsuarioNuevo5.ReadOnly = True
        Me.TxtUsuarioNuevo5.Size = New System.Drawing.Size(117, 20)
        Me.TxtUsuarioNuevo5.TabIndex = 349
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(65, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 13)
        Me.Label20.TabIndex = 348
        Me.Label20.Text = "Usuario Nuevo"
        '
        'ComboTipoDoc5
        '
        Me.ComboTipoDoc5.FormattingEnabled = True
        Me.ComboTipoDoc5.Location = New System.Drawing.Point(164, 165)
        Me.ComboTipoDoc5.Name = "ComboTipoDoc5"
        Me.ComboTipoDoc5.Size = New System.Drawing.Size(191, 21)
        Me.ComboTipoDoc5.TabIndex = 347
        '
        'ButtonAyudaUsuarioActual5
        '
        Me.ButtonAyudaUsuarioActual5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUsuarioActual5.Location = New System.Drawing.Point(288, 97)
        Me.ButtonAyudaUsuarioActual5.Name = "ButtonAyudaUsuarioActual5"
        Me.ButtonAyudaUsuarioActual5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUsuarioActual5.TabIndex = 342
        Me.ButtonAyudaUsuarioActual5.Text = "?"
        Me.ButtonAyudaUsuarioActual5.UseVisualStyleBackColor = True
        '
        'TxtUsuarioActual5
        '
        Me.TxtUsuarioActual5.Location = New System.Drawing.Point(164, 96)
        Me.TxtUsuarioActual5.MaxLength = 10
        Me.TxtUsuarioActual5.Multiline = True
        Me.TxtUsuarioActual5.Name = "TxtUsuarioActual5"
        Me.TxtUsuarioActual5.ReadOnly = True
        Me.TxtUsuarioActual5.Size = New System.Drawing.Size(117, 20)
        Me.TxtUsuarioActual5.TabIndex = 340
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(65, 99)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 13)
        Me.Label17.TabIndex = 339
        Me.Label17.Text = "Usuario Actual"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(44, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(350, 13)
        Me.Label16.TabIndex = 338
        Me.Label16.Text = "Cambia Aprobador actual de un tipo de documento por nuevo Aprobador"
        '
        'ButtonGrabar5
        '
        Me.ButtonGrabar5.Image = CType(resources.GetObject("ButtonGrabar5.Image"), System.Drawing.Image)
        Me.ButtonGrabar5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar5.Location = New System.Drawing.Point(596, 2)
        Me.ButtonGrabar5.Name = "ButtonGrabar5"
        Me.ButtonGrabar5.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar5.TabIndex = 337
        Me.ButtonGrabar5.Text = "Grabar"
        Me.ButtonGrabar5.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Silver
        Me.PictureBox7.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(722, 29)
        Me.PictureBox7.TabIndex = 336
        Me.PictureBox7.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ButtonAyudaPpto6)
        Me.TabPage6.Controls.Add(Me.TxtNombrePpto6)
        Me.TabPage6.Controls.Add(Me.TxtNroPpto6)
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.TxtIdPpto6)
        Me.TabPage6.Controls.Add(Me.TxtCodigoAreaNuevo6)
        Me.TabPage6.Controls.Add(Me.TxtCodigoAreaActual6)
        Me.TabPage6.Controls.Add(Me.Label24)
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.LabelCambiaCArea)
        Me.TabPage6.Controls.Add(Me.ButtonGrabar6)
        Me.TabPage6.Controls.Add(Me.PictureBox8)
        Me.TabPage6.Location = New System.Drawing.Point(4, 40)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(718, 258)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Cambia Codigo de Area"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TxtCodigoAreaNuevo6
        '
        Me.TxtCodigoAreaNuevo6.Location = New System.Drawing.Point(164, 163)
        Me.TxtCodigoAreaNuevo6.MaxLength = 10
        Me.TxtCodigoAreaNuevo6.Multiline = True
        Me.TxtCodigoAreaNuevo6.Name = "TxtCodigoAreaNuevo6"
        Me.TxtCodigoAreaNuevo6.Size = New System.Drawing.Size(117, 20)
        Me.TxtCodigoAreaNuevo6.TabIndex = 348
        '
        'TxtCodigoAreaActual6
        '
        Me.TxtCodigoAreaActual6.Location = New System.Drawing.Point(164, 130)
        Me.TxtCodigoAreaActual6.MaxLength = 10
        Me.TxtCodigoAreaActual6.Multiline = True
        Me.TxtCodigoAreaActual6.Name = "TxtCodigoAreaActual6"
        Me.TxtCodigoAreaActual6.Size = New System.Drawing.Size(117, 20)
        Me.TxtCodigoAreaActual6.TabIndex = 347
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(65, 166)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(75, 13)
        Me.Label24.TabIndex = 346
        Me.Label24.Text = "Codigo Nuevo"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(65, 133)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 13)
        Me.Label22.TabIndex = 346
        Me.Label22.Text = "Codigo Actual"
        '
        'LabelCambiaCArea
        '
        Me.LabelCambiaCArea.AutoSize = True
        Me.LabelCambiaCArea.Location = New System.Drawing.Point(43, 44)
        Me.LabelCambiaCArea.Name = "LabelCambiaCArea"
        Me.LabelCambiaCArea.Size = New System.Drawing.Size(339, 13)
        Me.LabelCambiaCArea.TabIndex = 345
        Me.LabelCambiaCArea.Text = "Cambia Codigo de area Actual por otro Nuevo en la Obra especificada"
        '
        'ButtonGrabar6
        '
        Me.ButtonGrabar6.Image = CType(resources.GetObject("ButtonGrabar6.Image"), System.Drawing.Image)
        Me.ButtonGrabar6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar6.Location = New System.Drawing.Point(595, 3)
        Me.ButtonGrabar6.Name = "ButtonGrabar6"
        Me.ButtonGrabar6.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar6.TabIndex = 344
        Me.ButtonGrabar6.Text = "Grabar"
        Me.ButtonGrabar6.UseVisualStyleBackColor = True
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Silver
        Me.PictureBox8.Location = New System.Drawing.Point(0, 2)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(718, 29)
        Me.PictureBox8.TabIndex = 343
        Me.PictureBox8.TabStop = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.txt_codobraactual)
        Me.TabPage7.Controls.Add(Me.Label26)
        Me.TabPage7.Controls.Add(Me.txt_codobranuevo)
        Me.TabPage7.Controls.Add(Me.Label27)
        Me.TabPage7.Controls.Add(Me.LabelCambiaObra)
        Me.TabPage7.Controls.Add(Me.Btn_GrabaCambioObra)
        Me.TabPage7.Controls.Add(Me.PictureBox9)
        Me.TabPage7.Location = New System.Drawing.Point(4, 40)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(718, 258)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Cambio Obra"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'txt_codobraactual
        '
        Me.txt_codobraactual.Location = New System.Drawing.Point(201, 105)
        Me.txt_codobraactual.MaxLength = 10
        Me.txt_codobraactual.Multiline = True
        Me.txt_codobraactual.Name = "txt_codobraactual"
        Me.txt_codobraactual.ReadOnly = True
        Me.txt_codobraactual.Size = New System.Drawing.Size(117, 20)
        Me.txt_codobraactual.TabIndex = 355
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(102, 108)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 13)
        Me.Label26.TabIndex = 354
        Me.Label26.Text = "Codigo Actual"
        '
        'txt_codobranuevo
        '
        Me.txt_codobranuevo.Location = New System.Drawing.Point(201, 141)
        Me.txt_codobranuevo.MaxLength = 10
        Me.txt_codobranuevo.Multiline = True
        Me.txt_codobranuevo.Name = "txt_codobranuevo"
        Me.txt_codobranuevo.Size = New System.Drawing.Size(117, 20)
        Me.txt_codobranuevo.TabIndex = 353
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(102, 144)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 13)
        Me.Label27.TabIndex = 352
        Me.Label27.Text = "Codigo Nuevo"
        '
        'LabelCambiaObra
        '
        Me.LabelCambiaObra.AutoSize = True
        Me.LabelCambiaObra.Location = New System.Drawing.Point(51, 52)
        Me.LabelCambiaObra.Name = "LabelCambiaObra"
        Me.LabelCambiaObra.Size = New System.Drawing.Size(339, 13)
        Me.LabelCambiaObra.TabIndex = 351
        Me.LabelCambiaObra.Text = "Cambia Codigo de area Actual por otro Nuevo en la Obra especificada"
        '
        'Btn_GrabaCambioObra
        '
        Me.Btn_GrabaCambioObra.Image = CType(resources.GetObject("Btn_GrabaCambioObra.Image"), System.Drawing.Image)
        Me.Btn_GrabaCambioObra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_GrabaCambioObra.Location = New System.Drawing.Point(597, 3)
        Me.Btn_GrabaCambioObra.Name = "Btn_GrabaCambioObra"
        Me.Btn_GrabaCambioObra.Size = New System.Drawing.Size(86, 26)
        Me.Btn_GrabaCambioObra.TabIndex = 345
        Me.Btn_GrabaCambioObra.Text = "Grabar"
        Me.Btn_GrabaCambioObra.UseVisualStyleBackColor = True
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Silver
        Me.PictureBox9.Location = New System.Drawing.Point(3, 2)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(718, 29)
        Me.PictureBox9.TabIndex = 344
        Me.PictureBox9.TabStop = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label29)
        Me.TabPage8.Controls.Add(Me.ButtonGrabar8)
        Me.TabPage8.Controls.Add(Me.PictureBox10)
        Me.TabPage8.Location = New System.Drawing.Point(4, 40)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(718, 258)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Importa Recursos"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(44, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(353, 13)
        Me.Label29.TabIndex = 354
        Me.Label29.Text = "Importa Recursos de Archivo de texto o Excel según el formato señalado."
        '
        'ButtonGrabar8
        '
        Me.ButtonGrabar8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar8.Location = New System.Drawing.Point(590, 1)
        Me.ButtonGrabar8.Name = "ButtonGrabar8"
        Me.ButtonGrabar8.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar8.TabIndex = 353
        Me.ButtonGrabar8.Text = "Ingresar"
        Me.ButtonGrabar8.UseVisualStyleBackColor = True
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Silver
        Me.PictureBox10.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(718, 29)
        Me.PictureBox10.TabIndex = 352
        Me.PictureBox10.TabStop = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.TxtCodigoNuevo9)
        Me.TabPage9.Controls.Add(Me.TxtCodigoActual9)
        Me.TabPage9.Controls.Add(Me.Label31)
        Me.TabPage9.Controls.Add(Me.Label32)
        Me.TabPage9.Controls.Add(Me.LabelCambiaCResultado)
        Me.TabPage9.Controls.Add(Me.ButtonGrabar9)
        Me.TabPage9.Controls.Add(Me.PictureBox11)
        Me.TabPage9.Location = New System.Drawing.Point(4, 40)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(718, 258)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Cambia C.Resultado"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TxtCodigoNuevo9
        '
        Me.TxtCodigoNuevo9.Location = New System.Drawing.Point(166, 114)
        Me.TxtCodigoNuevo9.MaxLength = 20
        Me.TxtCodigoNuevo9.Multiline = True
        Me.TxtCodigoNuevo9.Name = "TxtCodigoNuevo9"
        Me.TxtCodigoNuevo9.Size = New System.Drawing.Size(179, 20)
        Me.TxtCodigoNuevo9.TabIndex = 357
        '
        'TxtCodigoActual9
        '
        Me.TxtCodigoActual9.Location = New System.Drawing.Point(166, 81)
        Me.TxtCodigoActual9.MaxLength = 20
        Me.TxtCodigoActual9.Multiline = True
        Me.TxtCodigoActual9.Name = "TxtCodigoActual9"
        Me.TxtCodigoActual9.Size = New System.Drawing.Size(179, 20)
        Me.TxtCodigoActual9.TabIndex = 356
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(67, 117)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 13)
        Me.Label31.TabIndex = 355
        Me.Label31.Text = "Codigo Nuevo"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(67, 84)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(73, 13)
        Me.Label32.TabIndex = 354
        Me.Label32.Text = "Codigo Actual"
        '
        'LabelCambiaCResultado
        '
        Me.LabelCambiaCResultado.AutoSize = True
        Me.LabelCambiaCResultado.Location = New System.Drawing.Point(42, 42)
        Me.LabelCambiaCResultado.Name = "LabelCambiaCResultado"
        Me.LabelCambiaCResultado.Size = New System.Drawing.Size(420, 13)
        Me.LabelCambiaCResultado.TabIndex = 353
        Me.LabelCambiaCResultado.Text = "Cambia Codigo de Centro de Resultados Actual por otro Nuevo en la Obra especifica" & _
            "da"
        '
        'ButtonGrabar9
        '
        Me.ButtonGrabar9.Image = CType(resources.GetObject("ButtonGrabar9.Image"), System.Drawing.Image)
        Me.ButtonGrabar9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar9.Location = New System.Drawing.Point(594, 1)
        Me.ButtonGrabar9.Name = "ButtonGrabar9"
        Me.ButtonGrabar9.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar9.TabIndex = 352
        Me.ButtonGrabar9.Text = "Grabar"
        Me.ButtonGrabar9.UseVisualStyleBackColor = True
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Silver
        Me.PictureBox11.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(718, 29)
        Me.PictureBox11.TabIndex = 351
        Me.PictureBox11.TabStop = False
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.ButtonGrabar10)
        Me.TabPage10.Controls.Add(Me.PictureBox12)
        Me.TabPage10.Controls.Add(Me.TxtClaseNuevo10)
        Me.TabPage10.Controls.Add(Me.TxtClaseActual10)
        Me.TabPage10.Controls.Add(Me.Label30)
        Me.TabPage10.Controls.Add(Me.Label34)
        Me.TabPage10.Controls.Add(Me.Label35)
        Me.TabPage10.Location = New System.Drawing.Point(4, 40)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(718, 258)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Cambia Clase  Recurso"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'ButtonGrabar10
        '
        Me.ButtonGrabar10.Image = CType(resources.GetObject("ButtonGrabar10.Image"), System.Drawing.Image)
        Me.ButtonGrabar10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar10.Location = New System.Drawing.Point(596, 0)
        Me.ButtonGrabar10.Name = "ButtonGrabar10"
        Me.ButtonGrabar10.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar10.TabIndex = 364
        Me.ButtonGrabar10.Text = "Grabar"
        Me.ButtonGrabar10.UseVisualStyleBackColor = True
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Silver
        Me.PictureBox12.Location = New System.Drawing.Point(3, 0)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(718, 29)
        Me.PictureBox12.TabIndex = 363
        Me.PictureBox12.TabStop = False
        '
        'TxtClaseNuevo10
        '
        Me.TxtClaseNuevo10.Location = New System.Drawing.Point(272, 142)
        Me.TxtClaseNuevo10.MaxLength = 20
        Me.TxtClaseNuevo10.Multiline = True
        Me.TxtClaseNuevo10.Name = "TxtClaseNuevo10"
        Me.TxtClaseNuevo10.Size = New System.Drawing.Size(179, 20)
        Me.TxtClaseNuevo10.TabIndex = 362
        '
        'TxtClaseActual10
        '
        Me.TxtClaseActual10.Location = New System.Drawing.Point(272, 109)
        Me.TxtClaseActual10.MaxLength = 20
        Me.TxtClaseActual10.Multiline = True
        Me.TxtClaseActual10.Name = "TxtClaseActual10"
        Me.TxtClaseActual10.Size = New System.Drawing.Size(179, 20)
        Me.TxtClaseActual10.TabIndex = 361
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(173, 145)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(68, 13)
        Me.Label30.TabIndex = 360
        Me.Label30.Text = "Clase Nueva"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(173, 112)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(66, 13)
        Me.Label34.TabIndex = 359
        Me.Label34.Text = "Clase Actual"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(26, 57)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(635, 39)
        Me.Label35.TabIndex = 358
        Me.Label35.Text = resources.GetString("Label35.Text")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(479, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(194, 23)
        Me.Label12.TabIndex = 412
        Me.Label12.Text = "Utilidades Generales"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-5, 340)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(739, 31)
        Me.PictureBox1.TabIndex = 413
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-2, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(739, 45)
        Me.PictureBox2.TabIndex = 411
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyudaPpto6
        '
        Me.ButtonAyudaPpto6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPpto6.Location = New System.Drawing.Point(266, 92)
        Me.ButtonAyudaPpto6.Name = "ButtonAyudaPpto6"
        Me.ButtonAyudaPpto6.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPpto6.TabIndex = 367
        Me.ButtonAyudaPpto6.Text = "?"
        Me.ButtonAyudaPpto6.UseVisualStyleBackColor = True
        '
        'TxtNombrePpto6
        '
        Me.TxtNombrePpto6.Location = New System.Drawing.Point(303, 92)
        Me.TxtNombrePpto6.MaxLength = 50
        Me.TxtNombrePpto6.Name = "TxtNombrePpto6"
        Me.TxtNombrePpto6.ReadOnly = True
        Me.TxtNombrePpto6.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePpto6.TabIndex = 368
        '
        'TxtNroPpto6
        '
        Me.TxtNroPpto6.Location = New System.Drawing.Point(163, 92)
        Me.TxtNroPpto6.MaxLength = 10
        Me.TxtNroPpto6.Multiline = True
        Me.TxtNroPpto6.Name = "TxtNroPpto6"
        Me.TxtNroPpto6.ReadOnly = True
        Me.TxtNroPpto6.Size = New System.Drawing.Size(101, 20)
        Me.TxtNroPpto6.TabIndex = 365
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(64, 95)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 13)
        Me.Label23.TabIndex = 364
        Me.Label23.Text = "Presupuesto"
        '
        'TxtIdPpto6
        '
        Me.TxtIdPpto6.Location = New System.Drawing.Point(147, 91)
        Me.TxtIdPpto6.MaxLength = 10
        Me.TxtIdPpto6.Multiline = True
        Me.TxtIdPpto6.Name = "TxtIdPpto6"
        Me.TxtIdPpto6.ReadOnly = True
        Me.TxtIdPpto6.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdPpto6.TabIndex = 366
        Me.TxtIdPpto6.Visible = False
        '
        'FormUtilGenerales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 369)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormUtilGenerales"
        Me.Text = "Utilidades Generales"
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
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonGrabar2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNombreA1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreN1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPerN1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPerA1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRecN2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRecA2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TxtUnidadN3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtUnidadA3 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRec3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button1ButtonGrabar3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyudaPersonaA1 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaPersonaN1 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreN2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreA2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecursoN2 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaRecursoA2 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaRecurso3 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaUnidadN3 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaUnidadA3 As System.Windows.Forms.Button
    Friend WithEvents TxtRutN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtFactorN3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtFactor4 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaUnidad4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TxtUnidad4 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRec4 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtUnidadRec4 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaUsuarioNuevo5 As System.Windows.Forms.Button
    Friend WithEvents TxtUsuarioNuevo5 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoDoc5 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyudaUsuarioActual5 As System.Windows.Forms.Button
    Friend WithEvents TxtUsuarioActual5 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar5 As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TxtCodigoAreaNuevo6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoAreaActual6 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LabelCambiaCArea As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txt_codobraactual As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_codobranuevo As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LabelCambiaObra As System.Windows.Forms.Label
    Friend WithEvents Btn_GrabaCambioObra As System.Windows.Forms.Button
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar8 As System.Windows.Forms.Button
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TxtCodigoNuevo9 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoActual9 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents LabelCambiaCResultado As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar9 As System.Windows.Forms.Button
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonGrabar10 As System.Windows.Forms.Button
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtClaseNuevo10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtClaseActual10 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaPpto6 As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePpto6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroPpto6 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPpto6 As System.Windows.Forms.TextBox
End Class
