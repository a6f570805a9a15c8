<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBRecursosPresupuestoBodMult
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.PanelGrabar = New System.Windows.Forms.Panel
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.TxtNombrePartida1 = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtPartida1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonAyudaBodega = New System.Windows.Forms.Button
        Me.TxtBodega1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LabelMoneda = New System.Windows.Forms.Label
        Me.TxtTotal1 = New System.Windows.Forms.TextBox
        Me.TxtPrecio1 = New System.Windows.Forms.TextBox
        Me.TxtIdBCabeza1 = New System.Windows.Forms.TextBox
        Me.TxtComentario1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtCantidad1 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtUnidad1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtNombre1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtIdRec1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.TxtIdDet1 = New System.Windows.Forms.TextBox
        Me.ButtonAyudaClase = New System.Windows.Forms.Button
        Me.TxtClase = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.TxtNombreClase = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PanelGrabar.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(990, 10)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 285
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelGrabar
        '
        Me.PanelGrabar.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.PanelGrabar.Controls.Add(Me.TxtNombrePartida1)
        Me.PanelGrabar.Controls.Add(Me.TxtCodigoArea1)
        Me.PanelGrabar.Controls.Add(Me.Label8)
        Me.PanelGrabar.Controls.Add(Me.TxtPartida1)
        Me.PanelGrabar.Controls.Add(Me.Label6)
        Me.PanelGrabar.Controls.Add(Me.ButtonAyudaBodega)
        Me.PanelGrabar.Controls.Add(Me.TxtBodega1)
        Me.PanelGrabar.Controls.Add(Me.Label12)
        Me.PanelGrabar.Controls.Add(Me.Label16)
        Me.PanelGrabar.Controls.Add(Me.LabelMoneda)
        Me.PanelGrabar.Controls.Add(Me.TxtTotal1)
        Me.PanelGrabar.Controls.Add(Me.TxtPrecio1)
        Me.PanelGrabar.Controls.Add(Me.TxtIdBCabeza1)
        Me.PanelGrabar.Controls.Add(Me.TxtComentario1)
        Me.PanelGrabar.Controls.Add(Me.Label13)
        Me.PanelGrabar.Controls.Add(Me.TxtCantidad1)
        Me.PanelGrabar.Controls.Add(Me.Label14)
        Me.PanelGrabar.Controls.Add(Me.TxtUnidad1)
        Me.PanelGrabar.Controls.Add(Me.Label10)
        Me.PanelGrabar.Controls.Add(Me.TxtNombre1)
        Me.PanelGrabar.Controls.Add(Me.Label11)
        Me.PanelGrabar.Controls.Add(Me.TxtIdRec1)
        Me.PanelGrabar.Controls.Add(Me.Label17)
        Me.PanelGrabar.Controls.Add(Me.ButtonGrabar)
        Me.PanelGrabar.Controls.Add(Me.TxtIdDet1)
        Me.PanelGrabar.Location = New System.Drawing.Point(9, 78)
        Me.PanelGrabar.Name = "PanelGrabar"
        Me.PanelGrabar.Size = New System.Drawing.Size(1015, 89)
        Me.PanelGrabar.TabIndex = 304
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(798, 9)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 298
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'TxtNombrePartida1
        '
        Me.TxtNombrePartida1.Location = New System.Drawing.Point(798, 33)
        Me.TxtNombrePartida1.MaxLength = 100
        Me.TxtNombrePartida1.Name = "TxtNombrePartida1"
        Me.TxtNombrePartida1.ReadOnly = True
        Me.TxtNombrePartida1.Size = New System.Drawing.Size(203, 20)
        Me.TxtNombrePartida1.TabIndex = 297
        Me.TxtNombrePartida1.TabStop = False
        '
        'TxtCodigoArea1
        '
        Me.TxtCodigoArea1.Location = New System.Drawing.Point(699, 7)
        Me.TxtCodigoArea1.MaxLength = 100
        Me.TxtCodigoArea1.Name = "TxtCodigoArea1"
        Me.TxtCodigoArea1.ReadOnly = True
        Me.TxtCodigoArea1.Size = New System.Drawing.Size(93, 20)
        Me.TxtCodigoArea1.TabIndex = 296
        Me.TxtCodigoArea1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(631, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 295
        Me.Label8.Text = "Codigo Area"
        '
        'TxtPartida1
        '
        Me.TxtPartida1.Location = New System.Drawing.Point(699, 33)
        Me.TxtPartida1.MaxLength = 100
        Me.TxtPartida1.Name = "TxtPartida1"
        Me.TxtPartida1.ReadOnly = True
        Me.TxtPartida1.Size = New System.Drawing.Size(93, 20)
        Me.TxtPartida1.TabIndex = 294
        Me.TxtPartida1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(631, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 293
        Me.Label6.Text = "Partida"
        '
        'ButtonAyudaBodega
        '
        Me.ButtonAyudaBodega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBodega.Location = New System.Drawing.Point(798, 60)
        Me.ButtonAyudaBodega.Name = "ButtonAyudaBodega"
        Me.ButtonAyudaBodega.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaBodega.TabIndex = 11
        Me.ButtonAyudaBodega.Text = "?"
        Me.ButtonAyudaBodega.UseVisualStyleBackColor = True
        '
        'TxtBodega1
        '
        Me.TxtBodega1.Location = New System.Drawing.Point(699, 60)
        Me.TxtBodega1.MaxLength = 100
        Me.TxtBodega1.Name = "TxtBodega1"
        Me.TxtBodega1.ReadOnly = True
        Me.TxtBodega1.Size = New System.Drawing.Size(93, 20)
        Me.TxtBodega1.TabIndex = 292
        Me.TxtBodega1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(631, 63)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 291
        Me.Label12.Text = "Bodega"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(444, 63)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 257
        Me.Label16.Text = "SubTotal"
        '
        'LabelMoneda
        '
        Me.LabelMoneda.AutoSize = True
        Me.LabelMoneda.Location = New System.Drawing.Point(444, 37)
        Me.LabelMoneda.Name = "LabelMoneda"
        Me.LabelMoneda.Size = New System.Drawing.Size(37, 13)
        Me.LabelMoneda.TabIndex = 256
        Me.LabelMoneda.Text = "Precio"
        '
        'TxtTotal1
        '
        Me.TxtTotal1.Location = New System.Drawing.Point(512, 60)
        Me.TxtTotal1.MaxLength = 15
        Me.TxtTotal1.Multiline = True
        Me.TxtTotal1.Name = "TxtTotal1"
        Me.TxtTotal1.ReadOnly = True
        Me.TxtTotal1.Size = New System.Drawing.Size(86, 20)
        Me.TxtTotal1.TabIndex = 238
        Me.TxtTotal1.TabStop = False
        Me.TxtTotal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecio1
        '
        Me.TxtPrecio1.Location = New System.Drawing.Point(512, 34)
        Me.TxtPrecio1.MaxLength = 15
        Me.TxtPrecio1.Name = "TxtPrecio1"
        Me.TxtPrecio1.ReadOnly = True
        Me.TxtPrecio1.Size = New System.Drawing.Size(86, 20)
        Me.TxtPrecio1.TabIndex = 234
        Me.TxtPrecio1.TabStop = False
        Me.TxtPrecio1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdBCabeza1
        '
        Me.TxtIdBCabeza1.Location = New System.Drawing.Point(218, 7)
        Me.TxtIdBCabeza1.Name = "TxtIdBCabeza1"
        Me.TxtIdBCabeza1.ReadOnly = True
        Me.TxtIdBCabeza1.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdBCabeza1.TabIndex = 233
        Me.TxtIdBCabeza1.TabStop = False
        Me.TxtIdBCabeza1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdBCabeza1.Visible = False
        '
        'TxtComentario1
        '
        Me.TxtComentario1.Location = New System.Drawing.Point(106, 60)
        Me.TxtComentario1.MaxLength = 60
        Me.TxtComentario1.Name = "TxtComentario1"
        Me.TxtComentario1.Size = New System.Drawing.Size(322, 20)
        Me.TxtComentario1.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 225
        Me.Label13.Text = "Comentario"
        '
        'TxtCantidad1
        '
        Me.TxtCantidad1.Location = New System.Drawing.Point(512, 7)
        Me.TxtCantidad1.MaxLength = 15
        Me.TxtCantidad1.Name = "TxtCantidad1"
        Me.TxtCantidad1.Size = New System.Drawing.Size(86, 20)
        Me.TxtCantidad1.TabIndex = 9
        Me.TxtCantidad1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(443, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "Cantidad"
        '
        'TxtUnidad1
        '
        Me.TxtUnidad1.Location = New System.Drawing.Point(339, 7)
        Me.TxtUnidad1.MaxLength = 10
        Me.TxtUnidad1.Name = "TxtUnidad1"
        Me.TxtUnidad1.ReadOnly = True
        Me.TxtUnidad1.Size = New System.Drawing.Size(89, 20)
        Me.TxtUnidad1.TabIndex = 218
        Me.TxtUnidad1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(286, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 219
        Me.Label10.Text = "Unidad"
        '
        'TxtNombre1
        '
        Me.TxtNombre1.Location = New System.Drawing.Point(106, 33)
        Me.TxtNombre1.MaxLength = 30
        Me.TxtNombre1.Name = "TxtNombre1"
        Me.TxtNombre1.ReadOnly = True
        Me.TxtNombre1.Size = New System.Drawing.Size(322, 20)
        Me.TxtNombre1.TabIndex = 214
        Me.TxtNombre1.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 216
        Me.Label11.Text = "Nombre"
        '
        'TxtIdRec1
        '
        Me.TxtIdRec1.Location = New System.Drawing.Point(106, 7)
        Me.TxtIdRec1.MaxLength = 20
        Me.TxtIdRec1.Name = "TxtIdRec1"
        Me.TxtIdRec1.ReadOnly = True
        Me.TxtIdRec1.Size = New System.Drawing.Size(106, 20)
        Me.TxtIdRec1.TabIndex = 213
        Me.TxtIdRec1.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 13)
        Me.Label17.TabIndex = 215
        Me.Label17.Text = "Codigo Recurso"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(918, 60)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 12
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'TxtIdDet1
        '
        Me.TxtIdDet1.Location = New System.Drawing.Point(689, 34)
        Me.TxtIdDet1.Name = "TxtIdDet1"
        Me.TxtIdDet1.ReadOnly = True
        Me.TxtIdDet1.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdDet1.TabIndex = 299
        Me.TxtIdDet1.TabStop = False
        Me.TxtIdDet1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdDet1.Visible = False
        '
        'ButtonAyudaClase
        '
        Me.ButtonAyudaClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(180, 216)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 277
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(82, 216)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(92, 20)
        Me.TxtClase.TabIndex = 278
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 219)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 302
        Me.Label7.Text = "Clase Cod."
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(927, 49)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 284
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 503)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1052, 32)
        Me.PictureBox4.TabIndex = 301
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(640, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(334, 23)
        Me.Label1.TabIndex = 299
        Me.Label1.Text = "Recursos Presupuestados Busqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1060, 45)
        Me.PictureBox2.TabIndex = 298
        Me.PictureBox2.TabStop = False
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(82, 337)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 282
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(82, 246)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(116, 20)
        Me.TxtNombreClase.TabIndex = 279
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 249)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 297
        Me.Label4.Text = "Clase Nomb."
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(82, 298)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(116, 20)
        Me.TxtObra.TabIndex = 289
        Me.TxtObra.TabStop = False
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(17, 301)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 294
        Me.LabelObra.Text = "Obra"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(82, 272)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(116, 20)
        Me.TxtIdRec.TabIndex = 280
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 275)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 292
        Me.Label3.Text = "Codigo"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(82, 190)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(92, 20)
        Me.TxtNombre.TabIndex = 276
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 193)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 291
        Me.Label2.Text = "Nombre"
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NombreClase, Me.IdRec, Me.Nombre, Me.Unidad, Me.Cantidad, Me.Clase})
        Me.DGVBuscar.Location = New System.Drawing.Point(217, 166)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(807, 331)
        Me.DGVBuscar.TabIndex = 283
        '
        'NombreClase
        '
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.HeaderText = "Nombre Clase"
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        Me.NombreClase.Width = 150
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 70
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 350
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 80
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'Clase
        '
        Me.Clase.DataPropertyName = "Clase"
        Me.Clase.HeaderText = "Clase"
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        Me.Clase.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1060, 31)
        Me.PictureBox3.TabIndex = 300
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(9, 166)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(202, 331)
        Me.PictureBox1.TabIndex = 290
        Me.PictureBox1.TabStop = False
        '
        'FormBRecursosPresupuestoBodMult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1034, 528)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PanelGrabar)
        Me.Controls.Add(Me.ButtonAyudaClase)
        Me.Controls.Add(Me.TxtClase)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.TxtNombreClase)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBRecursosPresupuestoBodMult"
        Me.Text = "Recursos del Presupuesto"
        Me.PanelGrabar.ResumeLayout(False)
        Me.PanelGrabar.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PanelGrabar As System.Windows.Forms.Panel
    Friend WithEvents ButtonAyudaBodega As System.Windows.Forms.Button
    Friend WithEvents TxtBodega1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LabelMoneda As System.Windows.Forms.Label
    Friend WithEvents TxtTotal1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecio1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdBCabeza1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtComentario1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaClase As System.Windows.Forms.Button
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtNombreClase As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyudaAreaPartida As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePartida1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtPartida1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtIdDet1 As System.Windows.Forms.TextBox
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
