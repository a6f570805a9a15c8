<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIRecclasesEn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVIRecclasesEn))
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonContraer = New System.Windows.Forms.Button
        Me.ButtonExpandir = New System.Windows.Forms.Button
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ButtonAyudaCuentaA = New System.Windows.Forms.Button
        Me.ButtonAyudaCuenta = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtCuenta = New System.Windows.Forms.TextBox
        Me.ComboImputable = New System.Windows.Forms.ComboBox
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtClase = New System.Windows.Forms.TextBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonImportaOtraEmp = New System.Windows.Forms.Button
        Me.PanelEmpresaOrigen = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtEmpresaOrigen = New System.Windows.Forms.TextBox
        Me.btnOtraEmpresa = New System.Windows.Forms.Button
        Me.ButtonSalirImporta = New System.Windows.Forms.Button
        Me.btnImportaDesde = New System.Windows.Forms.Button
        Me.Label161 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEmpresaOrigen.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(505, 10)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 407
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(283, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(206, 23)
        Me.Label1.TabIndex = 406
        Me.Label1.Text = "Familias de Productos"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(544, 45)
        Me.PictureBox2.TabIndex = 405
        Me.PictureBox2.TabStop = False
        '
        'ButtonContraer
        '
        Me.ButtonContraer.Location = New System.Drawing.Point(110, 45)
        Me.ButtonContraer.Name = "ButtonContraer"
        Me.ButtonContraer.Size = New System.Drawing.Size(89, 20)
        Me.ButtonContraer.TabIndex = 409
        Me.ButtonContraer.Text = "Contraer Todo"
        Me.ButtonContraer.UseVisualStyleBackColor = True
        '
        'ButtonExpandir
        '
        Me.ButtonExpandir.Location = New System.Drawing.Point(15, 45)
        Me.ButtonExpandir.Name = "ButtonExpandir"
        Me.ButtonExpandir.Size = New System.Drawing.Size(89, 20)
        Me.ButtonExpandir.TabIndex = 408
        Me.ButtonExpandir.Text = "Expandir Todo"
        Me.ButtonExpandir.UseVisualStyleBackColor = True
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(427, 45)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(86, 20)
        Me.ButtonSeleccionar.TabIndex = 410
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Silver
        Me.PictureBox1.Location = New System.Drawing.Point(0, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(544, 31)
        Me.PictureBox1.TabIndex = 411
        Me.PictureBox1.TabStop = False
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(15, 76)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(513, 296)
        Me.TreeView1.TabIndex = 412
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(222, 385)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 417
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(12, 385)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 414
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(152, 385)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 416
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(423, 380)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(89, 27)
        Me.ButtonGrabar.TabIndex = 413
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(82, 385)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 415
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 378)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(544, 31)
        Me.PictureBox3.TabIndex = 418
        Me.PictureBox3.TabStop = False
        '
        'ButtonAyudaCuentaA
        '
        Me.ButtonAyudaCuentaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuentaA.Location = New System.Drawing.Point(484, 56)
        Me.ButtonAyudaCuentaA.Name = "ButtonAyudaCuentaA"
        Me.ButtonAyudaCuentaA.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuentaA.TabIndex = 94
        Me.ButtonAyudaCuentaA.Text = "?"
        Me.ButtonAyudaCuentaA.UseVisualStyleBackColor = True
        Me.ButtonAyudaCuentaA.Visible = False
        '
        'ButtonAyudaCuenta
        '
        Me.ButtonAyudaCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta.Location = New System.Drawing.Point(464, 56)
        Me.ButtonAyudaCuenta.Name = "ButtonAyudaCuenta"
        Me.ButtonAyudaCuenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta.TabIndex = 4
        Me.ButtonAyudaCuenta.Text = "?"
        Me.ButtonAyudaCuenta.UseVisualStyleBackColor = True
        Me.ButtonAyudaCuenta.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(318, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 93
        Me.Label5.Text = "Cuenta"
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(368, 55)
        Me.TxtCuenta.MaxLength = 20
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.ReadOnly = True
        Me.TxtCuenta.Size = New System.Drawing.Size(94, 20)
        Me.TxtCuenta.TabIndex = 3
        Me.TxtCuenta.Visible = False
        '
        'ComboImputable
        '
        Me.ComboImputable.Enabled = False
        Me.ComboImputable.FormattingEnabled = True
        Me.ComboImputable.Location = New System.Drawing.Point(62, 54)
        Me.ComboImputable.Name = "ComboImputable"
        Me.ComboImputable.Size = New System.Drawing.Size(58, 21)
        Me.ComboImputable.TabIndex = 1
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(62, 29)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(427, 20)
        Me.TxtNombre.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Imputable"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Nombre"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonAyudaCuentaA)
        Me.Panel1.Controls.Add(Me.ButtonAyudaCuenta)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtCuenta)
        Me.Panel1.Controls.Add(Me.ComboImputable)
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TxtClase)
        Me.Panel1.Location = New System.Drawing.Point(0, 415)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(513, 85)
        Me.Panel1.TabIndex = 419
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Clase"
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(61, 6)
        Me.TxtClase.MaxLength = 10
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(94, 20)
        Me.TxtClase.TabIndex = 0
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 517)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(544, 32)
        Me.PictureBox4.TabIndex = 420
        Me.PictureBox4.TabStop = False
        '
        'ButtonImportaOtraEmp
        '
        Me.ButtonImportaOtraEmp.Location = New System.Drawing.Point(205, 45)
        Me.ButtonImportaOtraEmp.Name = "ButtonImportaOtraEmp"
        Me.ButtonImportaOtraEmp.Size = New System.Drawing.Size(142, 20)
        Me.ButtonImportaOtraEmp.TabIndex = 421
        Me.ButtonImportaOtraEmp.Text = "Importar de Otra Empresa"
        Me.ButtonImportaOtraEmp.UseVisualStyleBackColor = True
        '
        'PanelEmpresaOrigen
        '
        Me.PanelEmpresaOrigen.Controls.Add(Me.Label21)
        Me.PanelEmpresaOrigen.Controls.Add(Me.TxtEmpresaOrigen)
        Me.PanelEmpresaOrigen.Controls.Add(Me.btnOtraEmpresa)
        Me.PanelEmpresaOrigen.Controls.Add(Me.ButtonSalirImporta)
        Me.PanelEmpresaOrigen.Controls.Add(Me.btnImportaDesde)
        Me.PanelEmpresaOrigen.Controls.Add(Me.Label161)
        Me.PanelEmpresaOrigen.Controls.Add(Me.PictureBox5)
        Me.PanelEmpresaOrigen.Controls.Add(Me.PictureBox6)
        Me.PanelEmpresaOrigen.Location = New System.Drawing.Point(27, 210)
        Me.PanelEmpresaOrigen.Name = "PanelEmpresaOrigen"
        Me.PanelEmpresaOrigen.Size = New System.Drawing.Size(482, 127)
        Me.PanelEmpresaOrigen.TabIndex = 728
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 48)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(97, 13)
        Me.Label21.TabIndex = 732
        Me.Label21.Text = "Empresa de Origen"
        '
        'TxtEmpresaOrigen
        '
        Me.TxtEmpresaOrigen.Enabled = False
        Me.TxtEmpresaOrigen.Location = New System.Drawing.Point(106, 44)
        Me.TxtEmpresaOrigen.MaxLength = 120
        Me.TxtEmpresaOrigen.Name = "TxtEmpresaOrigen"
        Me.TxtEmpresaOrigen.ReadOnly = True
        Me.TxtEmpresaOrigen.Size = New System.Drawing.Size(184, 20)
        Me.TxtEmpresaOrigen.TabIndex = 733
        '
        'btnOtraEmpresa
        '
        Me.btnOtraEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOtraEmpresa.Location = New System.Drawing.Point(296, 45)
        Me.btnOtraEmpresa.Name = "btnOtraEmpresa"
        Me.btnOtraEmpresa.Size = New System.Drawing.Size(18, 19)
        Me.btnOtraEmpresa.TabIndex = 734
        Me.btnOtraEmpresa.Text = "?"
        Me.btnOtraEmpresa.UseVisualStyleBackColor = True
        '
        'ButtonSalirImporta
        '
        Me.ButtonSalirImporta.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirImporta.ForeColor = System.Drawing.Color.Black
        Me.ButtonSalirImporta.Location = New System.Drawing.Point(438, 3)
        Me.ButtonSalirImporta.Name = "ButtonSalirImporta"
        Me.ButtonSalirImporta.Size = New System.Drawing.Size(22, 20)
        Me.ButtonSalirImporta.TabIndex = 736
        Me.ButtonSalirImporta.Text = "X"
        Me.ButtonSalirImporta.UseVisualStyleBackColor = False
        '
        'btnImportaDesde
        '
        Me.btnImportaDesde.Location = New System.Drawing.Point(386, 44)
        Me.btnImportaDesde.Name = "btnImportaDesde"
        Me.btnImportaDesde.Size = New System.Drawing.Size(76, 20)
        Me.btnImportaDesde.TabIndex = 735
        Me.btnImportaDesde.Text = "Grabar"
        Me.btnImportaDesde.UseVisualStyleBackColor = True
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label161.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label161.Location = New System.Drawing.Point(6, 5)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(263, 23)
        Me.Label161.TabIndex = 492
        Me.Label161.Text = "Importar desde otra Empresa"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox5.Location = New System.Drawing.Point(0, 102)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(482, 25)
        Me.PictureBox5.TabIndex = 491
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(482, 28)
        Me.PictureBox6.TabIndex = 487
        Me.PictureBox6.TabStop = False
        '
        'FormVIRecclasesEn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 547)
        Me.Controls.Add(Me.PanelEmpresaOrigen)
        Me.Controls.Add(Me.ButtonImportaOtraEmp)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.ButtonContraer)
        Me.Controls.Add(Me.ButtonExpandir)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormVIRecclasesEn"
        Me.Text = "Familias de Productos"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEmpresaOrigen.ResumeLayout(False)
        Me.PanelEmpresaOrigen.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonContraer As System.Windows.Forms.Button
    Friend WithEvents ButtonExpandir As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyudaCuentaA As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaCuenta As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents ComboImputable As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImportaOtraEmp As System.Windows.Forms.Button
    Friend WithEvents PanelEmpresaOrigen As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtEmpresaOrigen As System.Windows.Forms.TextBox
    Friend WithEvents btnOtraEmpresa As System.Windows.Forms.Button
    Friend WithEvents ButtonSalirImporta As System.Windows.Forms.Button
    Friend WithEvents btnImportaDesde As System.Windows.Forms.Button
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
End Class
