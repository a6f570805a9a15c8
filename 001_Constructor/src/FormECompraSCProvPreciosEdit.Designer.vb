<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraSCProvPreciosEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormECompraSCProvPreciosEdit))
        Me.TxtIdSCotCabezaProv = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtPrecio = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TxtIdSCotCabeza = New System.Windows.Forms.TextBox()
        Me.TxtIdSCotDetalleProv = New System.Windows.Forms.TextBox()
        Me.TxtIdSCotDetalle = New System.Windows.Forms.TextBox()
        Me.TxtSubTot = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDescDet = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TxtTotalImp = New System.Windows.Forms.TextBox()
        Me.LblImp3 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.LblImp2 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtPrecioImp = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtIdSCotCabezaProv
        '
        Me.TxtIdSCotCabezaProv.Location = New System.Drawing.Point(102, 78)
        Me.TxtIdSCotCabezaProv.Name = "TxtIdSCotCabezaProv"
        Me.TxtIdSCotCabezaProv.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSCotCabezaProv.TabIndex = 298
        Me.TxtIdSCotCabezaProv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSCotCabezaProv.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(70, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(364, 23)
        Me.Label12.TabIndex = 297
        Me.Label12.Text = "Precios - Solicitud de Cotizacion Edición"
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(160, 150)
        Me.TxtPrecio.MaxLength = 30
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(84, 20)
        Me.TxtPrecio.TabIndex = 288
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(71, 153)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 293
        Me.Label1.Text = "Precio"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(350, 44)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 290
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(501, 29)
        Me.PictureBox3.TabIndex = 299
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(501, 45)
        Me.PictureBox2.TabIndex = 296
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 236)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(501, 45)
        Me.PictureBox1.TabIndex = 292
        Me.PictureBox1.TabStop = False
        '
        'TxtIdSCotCabeza
        '
        Me.TxtIdSCotCabeza.Location = New System.Drawing.Point(172, 78)
        Me.TxtIdSCotCabeza.Name = "TxtIdSCotCabeza"
        Me.TxtIdSCotCabeza.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSCotCabeza.TabIndex = 316
        Me.TxtIdSCotCabeza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSCotCabeza.Visible = False
        '
        'TxtIdSCotDetalleProv
        '
        Me.TxtIdSCotDetalleProv.Location = New System.Drawing.Point(235, 77)
        Me.TxtIdSCotDetalleProv.Name = "TxtIdSCotDetalleProv"
        Me.TxtIdSCotDetalleProv.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSCotDetalleProv.TabIndex = 317
        Me.TxtIdSCotDetalleProv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSCotDetalleProv.Visible = False
        '
        'TxtIdSCotDetalle
        '
        Me.TxtIdSCotDetalle.Location = New System.Drawing.Point(304, 78)
        Me.TxtIdSCotDetalle.Name = "TxtIdSCotDetalle"
        Me.TxtIdSCotDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdSCotDetalle.TabIndex = 318
        Me.TxtIdSCotDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdSCotDetalle.Visible = False
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Location = New System.Drawing.Point(160, 204)
        Me.TxtSubTot.MaxLength = 30
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.ReadOnly = True
        Me.TxtSubTot.Size = New System.Drawing.Size(84, 20)
        Me.TxtSubTot.TabIndex = 319
        Me.TxtSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(71, 207)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 320
        Me.Label2.Text = "SubTotal"
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Location = New System.Drawing.Point(160, 176)
        Me.TxtDescDet.MaxLength = 30
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.Size = New System.Drawing.Size(84, 20)
        Me.TxtDescDet.TabIndex = 321
        Me.TxtDescDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(71, 179)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 322
        Me.Label3.Text = "Descto.%"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(160, 124)
        Me.TxtCantidad.MaxLength = 30
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.ReadOnly = True
        Me.TxtCantidad.Size = New System.Drawing.Size(84, 20)
        Me.TxtCantidad.TabIndex = 323
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(71, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 324
        Me.Label4.Text = "Cantidad"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(451, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtTotalImp
        '
        Me.TxtTotalImp.Location = New System.Drawing.Point(322, 204)
        Me.TxtTotalImp.MaxLength = 15
        Me.TxtTotalImp.Name = "TxtTotalImp"
        Me.TxtTotalImp.ReadOnly = True
        Me.TxtTotalImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtTotalImp.TabIndex = 656
        Me.TxtTotalImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblImp3
        '
        Me.LblImp3.AutoSize = True
        Me.LblImp3.Location = New System.Drawing.Point(285, 207)
        Me.LblImp3.Name = "LblImp3"
        Me.LblImp3.Size = New System.Drawing.Size(27, 13)
        Me.LblImp3.TabIndex = 660
        Me.LblImp3.Text = " IVA"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(257, 207)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(31, 13)
        Me.Label49.TabIndex = 659
        Me.Label49.Text = "Total"
        '
        'LblImp2
        '
        Me.LblImp2.AutoSize = True
        Me.LblImp2.Location = New System.Drawing.Point(278, 153)
        Me.LblImp2.Name = "LblImp2"
        Me.LblImp2.Size = New System.Drawing.Size(27, 13)
        Me.LblImp2.TabIndex = 658
        Me.LblImp2.Text = " IVA"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(257, 153)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(26, 13)
        Me.Label50.TabIndex = 657
        Me.Label50.Text = "Con"
        '
        'TxtPrecioImp
        '
        Me.TxtPrecioImp.Location = New System.Drawing.Point(322, 150)
        Me.TxtPrecioImp.MaxLength = 15
        Me.TxtPrecioImp.Name = "TxtPrecioImp"
        Me.TxtPrecioImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtPrecioImp.TabIndex = 655
        Me.TxtPrecioImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FormECompraSCProvPreciosEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 279)
        Me.Controls.Add(Me.TxtTotalImp)
        Me.Controls.Add(Me.LblImp3)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.LblImp2)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.TxtPrecioImp)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtDescDet)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtSubTot)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtIdSCotDetalle)
        Me.Controls.Add(Me.TxtIdSCotDetalleProv)
        Me.Controls.Add(Me.TxtIdSCotCabeza)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtIdSCotCabezaProv)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormECompraSCProvPreciosEdit"
        Me.Text = "Solicitud de Cotizacion - Agregar Precios"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdSCotCabezaProv As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdSCotCabeza As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdSCotDetalleProv As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdSCotDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtSubTot As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtDescDet As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtTotalImp As System.Windows.Forms.TextBox
    Friend WithEvents LblImp3 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LblImp2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecioImp As System.Windows.Forms.TextBox
End Class
