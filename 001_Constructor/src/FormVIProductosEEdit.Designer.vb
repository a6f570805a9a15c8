<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIProductosEEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVIProductosEEdit))
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.txtconstruido = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTerreno = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Total = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.lbldescuento = New System.Windows.Forms.Label()
        Me.ButtonAyudaProd = New System.Windows.Forms.Button()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.TxtUbicacion = New System.Windows.Forms.TextBox()
        Me.TxtPrecio = New System.Windows.Forms.TextBox()
        Me.TxtNombreProd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCodProd = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtIdClave = New System.Windows.Forms.TextBox()
        Me.TxtIdClaveDet = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtUniProd = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.LabelTit = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(438, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 2
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(28, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 445
        Me.LblAccion.Text = "Accion"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.txtconstruido)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.txtTerreno)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.txtTotal)
        Me.PanelCabeza.Controls.Add(Me.Total)
        Me.PanelCabeza.Controls.Add(Me.txtDesc)
        Me.PanelCabeza.Controls.Add(Me.lbldescuento)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaProd)
        Me.PanelCabeza.Controls.Add(Me.TxtNotas)
        Me.PanelCabeza.Controls.Add(Me.TxtUbicacion)
        Me.PanelCabeza.Controls.Add(Me.TxtPrecio)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreProd)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtCodProd)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Controls.Add(Me.TxtIdClave)
        Me.PanelCabeza.Controls.Add(Me.TxtIdClaveDet)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.TxtUniProd)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Location = New System.Drawing.Point(2, 77)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(464, 279)
        Me.PanelCabeza.TabIndex = 0
        '
        'txtconstruido
        '
        Me.txtconstruido.Location = New System.Drawing.Point(265, 85)
        Me.txtconstruido.MaxLength = 20
        Me.txtconstruido.Name = "txtconstruido"
        Me.txtconstruido.ReadOnly = True
        Me.txtconstruido.Size = New System.Drawing.Size(60, 20)
        Me.txtconstruido.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(185, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 574
        Me.Label9.Text = "Mt. Construido"
        '
        'txtTerreno
        '
        Me.txtTerreno.Location = New System.Drawing.Point(90, 85)
        Me.txtTerreno.MaxLength = 20
        Me.txtTerreno.Name = "txtTerreno"
        Me.txtTerreno.ReadOnly = True
        Me.txtTerreno.Size = New System.Drawing.Size(60, 20)
        Me.txtTerreno.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 571
        Me.Label8.Text = "Mt. Terreno"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(156, 139)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 570
        Me.Label7.Text = "%"
        '
        'txtTotal
        '
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(90, 165)
        Me.txtTotal.MaxLength = 20
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(133, 20)
        Me.txtTotal.TabIndex = 7
        '
        'Total
        '
        Me.Total.AutoSize = True
        Me.Total.Location = New System.Drawing.Point(24, 168)
        Me.Total.Name = "Total"
        Me.Total.Size = New System.Drawing.Size(31, 13)
        Me.Total.TabIndex = 568
        Me.Total.Text = "Total"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(90, 136)
        Me.txtDesc.MaxLength = 20
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(60, 20)
        Me.txtDesc.TabIndex = 6
        '
        'lbldescuento
        '
        Me.lbldescuento.AutoSize = True
        Me.lbldescuento.Location = New System.Drawing.Point(24, 139)
        Me.lbldescuento.Name = "lbldescuento"
        Me.lbldescuento.Size = New System.Drawing.Size(35, 13)
        Me.lbldescuento.TabIndex = 566
        Me.lbldescuento.Text = "Desc."
        '
        'ButtonAyudaProd
        '
        Me.ButtonAyudaProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaProd.Location = New System.Drawing.Point(229, 10)
        Me.ButtonAyudaProd.Name = "ButtonAyudaProd"
        Me.ButtonAyudaProd.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaProd.TabIndex = 565
        Me.ButtonAyudaProd.Text = "?"
        Me.ButtonAyudaProd.UseVisualStyleBackColor = True
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(90, 222)
        Me.TxtNotas.MaxLength = 200
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(346, 43)
        Me.TxtNotas.TabIndex = 9
        '
        'TxtUbicacion
        '
        Me.TxtUbicacion.Location = New System.Drawing.Point(90, 196)
        Me.TxtUbicacion.MaxLength = 20
        Me.TxtUbicacion.Name = "TxtUbicacion"
        Me.TxtUbicacion.ReadOnly = True
        Me.TxtUbicacion.Size = New System.Drawing.Size(133, 20)
        Me.TxtUbicacion.TabIndex = 8
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(90, 110)
        Me.TxtPrecio.MaxLength = 20
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(133, 20)
        Me.TxtPrecio.TabIndex = 5
        '
        'TxtNombreProd
        '
        Me.TxtNombreProd.Location = New System.Drawing.Point(90, 35)
        Me.TxtNombreProd.MaxLength = 20
        Me.TxtNombreProd.Name = "TxtNombreProd"
        Me.TxtNombreProd.ReadOnly = True
        Me.TxtNombreProd.Size = New System.Drawing.Size(346, 20)
        Me.TxtNombreProd.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 561
        Me.Label2.Text = "Nombre"
        '
        'TxtCodProd
        '
        Me.TxtCodProd.Location = New System.Drawing.Point(90, 9)
        Me.TxtCodProd.MaxLength = 20
        Me.TxtCodProd.Name = "TxtCodProd"
        Me.TxtCodProd.ReadOnly = True
        Me.TxtCodProd.Size = New System.Drawing.Size(133, 20)
        Me.TxtCodProd.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 559
        Me.Label1.Text = "Codigo"
        '
        'TxtIdClave
        '
        Me.TxtIdClave.Location = New System.Drawing.Point(411, 270)
        Me.TxtIdClave.MaxLength = 20
        Me.TxtIdClave.Name = "TxtIdClave"
        Me.TxtIdClave.Size = New System.Drawing.Size(38, 20)
        Me.TxtIdClave.TabIndex = 557
        Me.TxtIdClave.Visible = False
        '
        'TxtIdClaveDet
        '
        Me.TxtIdClaveDet.Location = New System.Drawing.Point(364, 270)
        Me.TxtIdClaveDet.MaxLength = 20
        Me.TxtIdClaveDet.Name = "TxtIdClaveDet"
        Me.TxtIdClaveDet.Size = New System.Drawing.Size(41, 20)
        Me.TxtIdClaveDet.TabIndex = 556
        Me.TxtIdClaveDet.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 555
        Me.Label5.Text = "Notas"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 199)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 553
        Me.Label4.Text = "Ubicacion"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 229
        Me.Label6.Text = "Precio"
        '
        'TxtUniProd
        '
        Me.TxtUniProd.Location = New System.Drawing.Point(90, 61)
        Me.TxtUniProd.MaxLength = 20
        Me.TxtUniProd.Name = "TxtUniProd"
        Me.TxtUniProd.ReadOnly = True
        Me.TxtUniProd.Size = New System.Drawing.Size(133, 20)
        Me.TxtUniProd.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 195
        Me.Label3.Text = "Unidad"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 362)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(474, 28)
        Me.PictureBox1.TabIndex = 434
        Me.PictureBox1.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(386, 48)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(80, 23)
        Me.ButtonGrabar.TabIndex = 1
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(474, 29)
        Me.PictureBox3.TabIndex = 443
        Me.PictureBox3.TabStop = False
        '
        'LabelTit
        '
        Me.LabelTit.AutoSize = True
        Me.LabelTit.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTit.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTit.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelTit.Location = New System.Drawing.Point(256, 9)
        Me.LabelTit.Name = "LabelTit"
        Me.LabelTit.Size = New System.Drawing.Size(83, 23)
        Me.LabelTit.TabIndex = 442
        Me.LabelTit.Text = "Reserva"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(474, 45)
        Me.PictureBox2.TabIndex = 441
        Me.PictureBox2.TabStop = False
        '
        'FormVIProductosEEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 390)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.LabelTit)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "FormVIProductosEEdit"
        Me.Text = "Producto"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtIdClave As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdClaveDet As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtUniProd As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelTit As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNombreProd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodProd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents TxtUbicacion As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaProd As System.Windows.Forms.Button
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Total As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents lbldescuento As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtconstruido As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTerreno As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
