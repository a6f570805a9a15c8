<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEPagoEditUbic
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEEPagoEditUbic))
        Me.TxtCantAcum = New System.Windows.Forms.TextBox
        Me.TxtCantAnterior = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtCantAvance = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtTotAvance = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtIdEPDetalleUbic = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtUbicacion = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtGrupoUbic = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtTotAnterior = New System.Windows.Forms.TextBox
        Me.TxtTotAcum = New System.Windows.Forms.TextBox
        Me.TxtFactor = New System.Windows.Forms.TextBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtCantAcum
        '
        Me.TxtCantAcum.Location = New System.Drawing.Point(378, 242)
        Me.TxtCantAcum.MaxLength = 15
        Me.TxtCantAcum.Name = "TxtCantAcum"
        Me.TxtCantAcum.ReadOnly = True
        Me.TxtCantAcum.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantAcum.TabIndex = 398
        Me.TxtCantAcum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantAnterior
        '
        Me.TxtCantAnterior.Location = New System.Drawing.Point(257, 242)
        Me.TxtCantAnterior.MaxLength = 15
        Me.TxtCantAnterior.Name = "TxtCantAnterior"
        Me.TxtCantAnterior.ReadOnly = True
        Me.TxtCantAnterior.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantAnterior.TabIndex = 396
        Me.TxtCantAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(142, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 397
        Me.Label4.Text = "AVANCE"
        '
        'TxtCantAvance
        '
        Me.TxtCantAvance.Location = New System.Drawing.Point(138, 242)
        Me.TxtCantAvance.MaxLength = 15
        Me.TxtCantAvance.Name = "TxtCantAvance"
        Me.TxtCantAvance.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantAvance.TabIndex = 394
        Me.TxtCantAvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 245)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 395
        Me.Label2.Text = "Cantidad"
        '
        'TxtTotAvance
        '
        Me.TxtTotAvance.Location = New System.Drawing.Point(139, 273)
        Me.TxtTotAvance.MaxLength = 15
        Me.TxtTotAvance.Name = "TxtTotAvance"
        Me.TxtTotAvance.ReadOnly = True
        Me.TxtTotAvance.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotAvance.TabIndex = 392
        Me.TxtTotAvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(30, 276)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 393
        Me.Label13.Text = "Total"
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(138, 155)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.ReadOnly = True
        Me.TxtPrecio.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio.TabIndex = 390
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(31, 158)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 391
        Me.Label11.Text = "Precio"
        '
        'TxtIdEPDetalleUbic
        '
        Me.TxtIdEPDetalleUbic.Location = New System.Drawing.Point(140, 76)
        Me.TxtIdEPDetalleUbic.Name = "TxtIdEPDetalleUbic"
        Me.TxtIdEPDetalleUbic.ReadOnly = True
        Me.TxtIdEPDetalleUbic.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdEPDetalleUbic.TabIndex = 388
        Me.TxtIdEPDetalleUbic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEPDetalleUbic.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(197, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(253, 23)
        Me.Label12.TabIndex = 387
        Me.Label12.Text = "Estado de Pago - Ubicacion"
        '
        'TxtUbicacion
        '
        Me.TxtUbicacion.Location = New System.Drawing.Point(140, 123)
        Me.TxtUbicacion.MaxLength = 30
        Me.TxtUbicacion.Name = "TxtUbicacion"
        Me.TxtUbicacion.ReadOnly = True
        Me.TxtUbicacion.Size = New System.Drawing.Size(107, 20)
        Me.TxtUbicacion.TabIndex = 381
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 384
        Me.Label3.Text = "Ubicacion"
        '
        'TxtGrupoUbic
        '
        Me.TxtGrupoUbic.Location = New System.Drawing.Point(140, 97)
        Me.TxtGrupoUbic.MaxLength = 20
        Me.TxtGrupoUbic.Name = "TxtGrupoUbic"
        Me.TxtGrupoUbic.ReadOnly = True
        Me.TxtGrupoUbic.Size = New System.Drawing.Size(106, 20)
        Me.TxtGrupoUbic.TabIndex = 378
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 383
        Me.Label1.Text = "Grupo Ubicacion"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(394, 45)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 380
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(515, 29)
        Me.PictureBox3.TabIndex = 389
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(515, 45)
        Me.PictureBox2.TabIndex = 386
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 335)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(515, 45)
        Me.PictureBox1.TabIndex = 382
        Me.PictureBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(259, 216)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 400
        Me.Label5.Text = "ANTERIOR"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(375, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 401
        Me.Label7.Text = "A PÀGAR"
        '
        'TxtTotAnterior
        '
        Me.TxtTotAnterior.Location = New System.Drawing.Point(257, 273)
        Me.TxtTotAnterior.MaxLength = 15
        Me.TxtTotAnterior.Name = "TxtTotAnterior"
        Me.TxtTotAnterior.ReadOnly = True
        Me.TxtTotAnterior.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotAnterior.TabIndex = 402
        Me.TxtTotAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotAcum
        '
        Me.TxtTotAcum.Location = New System.Drawing.Point(378, 273)
        Me.TxtTotAcum.MaxLength = 15
        Me.TxtTotAcum.Name = "TxtTotAcum"
        Me.TxtTotAcum.ReadOnly = True
        Me.TxtTotAcum.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotAcum.TabIndex = 403
        Me.TxtTotAcum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(293, 79)
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.ReadOnly = True
        Me.TxtFactor.Size = New System.Drawing.Size(70, 20)
        Me.TxtFactor.TabIndex = 404
        Me.TxtFactor.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(464, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 405
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(138, 181)
        Me.TxtUnidad.MaxLength = 15
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtUnidad.TabIndex = 406
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(31, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 407
        Me.Label6.Text = "Unidad"
        '
        'FormEEPagoEditUbic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 377)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtFactor)
        Me.Controls.Add(Me.TxtTotAcum)
        Me.Controls.Add(Me.TxtTotAnterior)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtCantAcum)
        Me.Controls.Add(Me.TxtCantAnterior)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtCantAvance)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtTotAvance)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtIdEPDetalleUbic)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TxtUbicacion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtGrupoUbic)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEEPagoEditUbic"
        Me.Text = "Estado de Pago - Ubicacion"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtCantAcum As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantAnterior As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCantAvance As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtTotAvance As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdEPDetalleUbic As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtUbicacion As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtGrupoUbic As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtTotAnterior As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotAcum As System.Windows.Forms.TextBox
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
