<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraCCEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormECompraCCEdit))
        Me.TxtTotalCompra = New System.Windows.Forms.TextBox
        Me.TxtCantCompra = New System.Windows.Forms.TextBox
        Me.TxtSubTot = New System.Windows.Forms.TextBox
        Me.TxtDescDet = New System.Windows.Forms.TextBox
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.TxtPrecioPesos = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboEstadoLinea = New System.Windows.Forms.ComboBox
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButtonAyudaUniEmbalaje = New System.Windows.Forms.Button
        Me.ButtonAyudaRecurso1 = New System.Windows.Forms.Button
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TxtIdCCDetalle = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabelMoneda = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtFactor = New System.Windows.Forms.TextBox
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtTotalCompra
        '
        Me.TxtTotalCompra.Location = New System.Drawing.Point(340, 245)
        Me.TxtTotalCompra.MaxLength = 15
        Me.TxtTotalCompra.Name = "TxtTotalCompra"
        Me.TxtTotalCompra.ReadOnly = True
        Me.TxtTotalCompra.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalCompra.TabIndex = 293
        Me.TxtTotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantCompra
        '
        Me.TxtCantCompra.Location = New System.Drawing.Point(340, 220)
        Me.TxtCantCompra.MaxLength = 15
        Me.TxtCantCompra.Name = "TxtCantCompra"
        Me.TxtCantCompra.ReadOnly = True
        Me.TxtCantCompra.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantCompra.TabIndex = 292
        Me.TxtCantCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Location = New System.Drawing.Point(124, 298)
        Me.TxtSubTot.MaxLength = 15
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.ReadOnly = True
        Me.TxtSubTot.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubTot.TabIndex = 291
        Me.TxtSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Location = New System.Drawing.Point(124, 272)
        Me.TxtDescDet.MaxLength = 15
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescDet.TabIndex = 290
        Me.TxtDescDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(124, 246)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecio.TabIndex = 289
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecioPesos
        '
        Me.TxtPrecioPesos.Location = New System.Drawing.Point(340, 350)
        Me.TxtPrecioPesos.MaxLength = 15
        Me.TxtPrecioPesos.Name = "TxtPrecioPesos"
        Me.TxtPrecioPesos.ReadOnly = True
        Me.TxtPrecioPesos.Size = New System.Drawing.Size(106, 20)
        Me.TxtPrecioPesos.TabIndex = 288
        Me.TxtPrecioPesos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(260, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 13)
        Me.Label10.TabIndex = 287
        Me.Label10.Text = "Ayuda desde Presupuesto"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(260, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(172, 13)
        Me.Label6.TabIndex = 286
        Me.Label6.Text = "Ayuda desde maestro de Recursos"
        '
        'ComboEstadoLinea
        '
        Me.ComboEstadoLinea.FormattingEnabled = True
        Me.ComboEstadoLinea.Location = New System.Drawing.Point(124, 350)
        Me.ComboEstadoLinea.Name = "ComboEstadoLinea"
        Me.ComboEstadoLinea.Size = New System.Drawing.Size(130, 21)
        Me.ComboEstadoLinea.TabIndex = 263
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(125, 194)
        Me.TxtUniEmbalaje.MaxLength = 10
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.ReadOnly = True
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(105, 20)
        Me.TxtUniEmbalaje.TabIndex = 282
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 285
        Me.Label2.Text = "Unidad Embalaje"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(124, 152)
        Me.TxtUnidad.MaxLength = 20
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtUnidad.TabIndex = 283
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 156)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 284
        Me.Label5.Text = "Unidad"
        '
        'ButtonAyudaUniEmbalaje
        '
        Me.ButtonAyudaUniEmbalaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUniEmbalaje.Location = New System.Drawing.Point(236, 194)
        Me.ButtonAyudaUniEmbalaje.Name = "ButtonAyudaUniEmbalaje"
        Me.ButtonAyudaUniEmbalaje.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUniEmbalaje.TabIndex = 259
        Me.ButtonAyudaUniEmbalaje.Text = "?"
        Me.ButtonAyudaUniEmbalaje.UseVisualStyleBackColor = True
        '
        'ButtonAyudaRecurso1
        '
        Me.ButtonAyudaRecurso1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso1.Location = New System.Drawing.Point(237, 101)
        Me.ButtonAyudaRecurso1.Name = "ButtonAyudaRecurso1"
        Me.ButtonAyudaRecurso1.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso1.TabIndex = 258
        Me.ButtonAyudaRecurso1.Text = "?"
        Me.ButtonAyudaRecurso1.UseVisualStyleBackColor = True
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(237, 80)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaRecurso.TabIndex = 257
        Me.ButtonAyudaRecurso.Text = "? "
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(358, 46)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 264
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(474, 29)
        Me.PictureBox3.TabIndex = 281
        Me.PictureBox3.TabStop = False
        '
        'TxtIdCCDetalle
        '
        Me.TxtIdCCDetalle.Location = New System.Drawing.Point(124, 76)
        Me.TxtIdCCDetalle.Name = "TxtIdCCDetalle"
        Me.TxtIdCCDetalle.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdCCDetalle.TabIndex = 280
        Me.TxtIdCCDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdCCDetalle.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(139, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(267, 23)
        Me.Label12.TabIndex = 279
        Me.Label12.Text = "Convenio de Compra Edición"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(474, 45)
        Me.PictureBox2.TabIndex = 278
        Me.PictureBox2.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(32, 301)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 275
        Me.Label14.Text = "SubTotal"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(32, 275)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 274
        Me.Label13.Text = "Descuento %"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(285, 353)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 277
        Me.Label11.Text = "Precio $"
        '
        'LabelMoneda
        '
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(32, 249)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(79, 13)
        Me.LabelMoneda.TabIndex = 276
        Me.LabelMoneda.Text = "Precio Moneda"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(124, 324)
        Me.TxtNotas.MaxLength = 60
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(322, 20)
        Me.TxtNotas.TabIndex = 262
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 327)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 273
        Me.Label8.Text = "Notas"
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(346, 170)
        Me.TxtFactor.MaxLength = 15
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.Size = New System.Drawing.Size(45, 20)
        Me.TxtFactor.TabIndex = 261
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtFactor.Visible = False
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(124, 220)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 260
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(240, 248)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 13)
        Me.Label16.TabIndex = 270
        Me.Label16.Text = "Comprado Total"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(240, 222)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 13)
        Me.Label15.TabIndex = 272
        Me.Label15.Text = "Comprado Cantidad"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 271
        Me.Label7.Text = "Cantidad"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 353)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 268
        Me.Label4.Text = "Estado"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(124, 126)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(322, 20)
        Me.TxtNombre.TabIndex = 265
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 269
        Me.Label3.Text = "Nombre"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(124, 97)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec.TabIndex = 256
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 267
        Me.Label1.Text = "Codigo Recurso"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 414)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(474, 45)
        Me.PictureBox1.TabIndex = 266
        Me.PictureBox1.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(426, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormECompraCCEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 458)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtTotalCompra)
        Me.Controls.Add(Me.TxtCantCompra)
        Me.Controls.Add(Me.TxtSubTot)
        Me.Controls.Add(Me.TxtDescDet)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.TxtPrecioPesos)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboEstadoLinea)
        Me.Controls.Add(Me.TxtUniEmbalaje)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonAyudaUniEmbalaje)
        Me.Controls.Add(Me.ButtonAyudaRecurso1)
        Me.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtIdCCDetalle)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LabelMoneda)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtFactor)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormECompraCCEdit"
        Me.Text = "Convenio de Compra"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtTotalCompra As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantCompra As System.Windows.Forms.TextBox
    Friend WithEvents TxtSubTot As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioPesos As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboEstadoLinea As System.Windows.Forms.ComboBox
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaUniEmbalaje As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaRecurso1 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaRecurso As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdCCDetalle As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelMoneda As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
End Class
