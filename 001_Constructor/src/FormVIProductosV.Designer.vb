<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIProductosV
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
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.ComboTipoProducto = New System.Windows.Forms.ComboBox()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.TxtIdDocumento = New System.Windows.Forms.TextBox()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboConStock = New System.Windows.Forms.ComboBox()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.TxtNombreClase = New System.Windows.Forms.TextBox()
        Me.TxtClase = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DGVParametros = New System.Windows.Forms.DataGridView()
        Me.IdContdet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDesde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdTipoDesde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Largo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obligatorio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Uso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DGVAdjuntos = New System.Windows.Forms.DataGridView()
        Me.IdAdjunto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Archivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelAdjuntos = New System.Windows.Forms.Panel()
        Me.ButtonEspEditar = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanelImagen = New System.Windows.Forms.Panel()
        Me.PictureFirmaDigital = New System.Windows.Forms.PictureBox()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVAdjuntos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAdjuntos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelImagen.SuspendLayout()
        CType(Me.PictureFirmaDigital, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ComboTipoProducto)
        Me.PanelCabeza.Controls.Add(Me.TxtCodigo)
        Me.PanelCabeza.Controls.Add(Me.TxtIdDocumento)
        Me.PanelCabeza.Controls.Add(Me.TxtUnidad)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.ComboConStock)
        Me.PanelCabeza.Controls.Add(Me.ComboVigente)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreClase)
        Me.PanelCabeza.Controls.Add(Me.TxtClase)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Location = New System.Drawing.Point(12, 78)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(584, 125)
        Me.PanelCabeza.TabIndex = 68
        '
        'ComboTipoProducto
        '
        Me.ComboTipoProducto.FormattingEnabled = True
        Me.ComboTipoProducto.Location = New System.Drawing.Point(226, 88)
        Me.ComboTipoProducto.Name = "ComboTipoProducto"
        Me.ComboTipoProducto.Size = New System.Drawing.Size(331, 21)
        Me.ComboTipoProducto.TabIndex = 12
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Enabled = False
        Me.TxtCodigo.Location = New System.Drawing.Point(74, 13)
        Me.TxtCodigo.MaxLength = 20
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(64, 20)
        Me.TxtCodigo.TabIndex = 5
        '
        'TxtIdDocumento
        '
        Me.TxtIdDocumento.Enabled = False
        Me.TxtIdDocumento.Location = New System.Drawing.Point(87, 13)
        Me.TxtIdDocumento.MaxLength = 20
        Me.TxtIdDocumento.Name = "TxtIdDocumento"
        Me.TxtIdDocumento.Size = New System.Drawing.Size(64, 20)
        Me.TxtIdDocumento.TabIndex = 6
        Me.TxtIdDocumento.Visible = False
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Enabled = False
        Me.TxtUnidad.Location = New System.Drawing.Point(503, 62)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(54, 20)
        Me.TxtUnidad.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(456, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Unidad"
        '
        'ComboConStock
        '
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(74, 87)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(64, 21)
        Me.ComboConStock.TabIndex = 10
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(503, 8)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(54, 21)
        Me.ComboVigente.TabIndex = 13
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Enabled = False
        Me.TxtNombreClase.Location = New System.Drawing.Point(144, 62)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.ReadOnly = True
        Me.TxtNombreClase.Size = New System.Drawing.Size(306, 20)
        Me.TxtNombreClase.TabIndex = 11
        '
        'TxtClase
        '
        Me.TxtClase.Enabled = False
        Me.TxtClase.Location = New System.Drawing.Point(74, 61)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.ReadOnly = True
        Me.TxtClase.Size = New System.Drawing.Size(64, 20)
        Me.TxtClase.TabIndex = 8
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(74, 38)
        Me.TxtNombre.MaxLength = 120
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(483, 20)
        Me.TxtNombre.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 91)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Con Stock"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(141, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Tipo Producto"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(454, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Vigente"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Clase"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Nombre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Codigo"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(24, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 67
        Me.LblAccion.Text = "Accion"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(548, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 23)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Productos Edición"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(0, 571)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1276, 28)
        Me.PictureBox4.TabIndex = 60
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1259, 29)
        Me.PictureBox3.TabIndex = 59
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1259, 76)
        Me.PictureBox2.TabIndex = 58
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(733, 6)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 26
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(12, 209)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(753, 356)
        Me.PictureBox1.TabIndex = 568
        Me.PictureBox1.TabStop = False
        '
        'DGVParametros
        '
        Me.DGVParametros.AllowUserToAddRows = False
        Me.DGVParametros.AllowUserToDeleteRows = False
        Me.DGVParametros.AllowUserToOrderColumns = True
        Me.DGVParametros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVParametros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParametros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdContdet, Me.IdDesde, Me.IdTipoDesde, Me.Id, Me.Nombre, Me.Valor, Me.TipoDato, Me.Largo, Me.Obligatorio, Me.Estado, Me.Uso, Me.Cliente, Me.Empresa, Me.Titulo})
        Me.DGVParametros.Location = New System.Drawing.Point(19, 235)
        Me.DGVParametros.Name = "DGVParametros"
        Me.DGVParametros.ReadOnly = True
        Me.DGVParametros.RowHeadersWidth = 10
        Me.DGVParametros.RowTemplate.Height = 15
        Me.DGVParametros.Size = New System.Drawing.Size(736, 206)
        Me.DGVParametros.TabIndex = 19
        '
        'IdContdet
        '
        Me.IdContdet.DataPropertyName = "IdContdet"
        Me.IdContdet.HeaderText = "IdContdet"
        Me.IdContdet.Name = "IdContdet"
        Me.IdContdet.ReadOnly = True
        Me.IdContdet.Visible = False
        '
        'IdDesde
        '
        Me.IdDesde.DataPropertyName = "IdDesde"
        Me.IdDesde.HeaderText = "IdDesde"
        Me.IdDesde.Name = "IdDesde"
        Me.IdDesde.ReadOnly = True
        Me.IdDesde.Visible = False
        '
        'IdTipoDesde
        '
        Me.IdTipoDesde.DataPropertyName = "IdTipoDesde"
        Me.IdTipoDesde.HeaderText = "IdTipoDesde"
        Me.IdTipoDesde.Name = "IdTipoDesde"
        Me.IdTipoDesde.ReadOnly = True
        Me.IdTipoDesde.Visible = False
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 250
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 350
        '
        'TipoDato
        '
        Me.TipoDato.DataPropertyName = "TipoDato"
        Me.TipoDato.HeaderText = "TipoDato"
        Me.TipoDato.Name = "TipoDato"
        Me.TipoDato.ReadOnly = True
        Me.TipoDato.Visible = False
        Me.TipoDato.Width = 90
        '
        'Largo
        '
        Me.Largo.DataPropertyName = "Largo"
        Me.Largo.HeaderText = "Largo"
        Me.Largo.Name = "Largo"
        Me.Largo.ReadOnly = True
        Me.Largo.Visible = False
        Me.Largo.Width = 70
        '
        'Obligatorio
        '
        Me.Obligatorio.DataPropertyName = "Obligatorio"
        Me.Obligatorio.HeaderText = "Obligatorio"
        Me.Obligatorio.Name = "Obligatorio"
        Me.Obligatorio.ReadOnly = True
        Me.Obligatorio.Visible = False
        Me.Obligatorio.Width = 80
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Visible = False
        '
        'Uso
        '
        Me.Uso.DataPropertyName = "Uso"
        Me.Uso.HeaderText = "Uso"
        Me.Uso.Name = "Uso"
        Me.Uso.ReadOnly = True
        Me.Uso.Visible = False
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        Me.Empresa.Visible = False
        '
        'Titulo
        '
        Me.Titulo.DataPropertyName = "Titulo"
        Me.Titulo.HeaderText = "Titulo"
        Me.Titulo.Name = "Titulo"
        Me.Titulo.ReadOnly = True
        Me.Titulo.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(21, 218)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 13)
        Me.Label13.TabIndex = 571
        Me.Label13.Text = "Características"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 444)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 575
        Me.Label6.Text = "Adjuntos"
        '
        'DGVAdjuntos
        '
        Me.DGVAdjuntos.AllowUserToAddRows = False
        Me.DGVAdjuntos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAdjuntos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAdjunto, Me.Archivo})
        Me.DGVAdjuntos.Location = New System.Drawing.Point(20, 463)
        Me.DGVAdjuntos.Name = "DGVAdjuntos"
        Me.DGVAdjuntos.ReadOnly = True
        Me.DGVAdjuntos.RowHeadersWidth = 10
        Me.DGVAdjuntos.Size = New System.Drawing.Size(662, 98)
        Me.DGVAdjuntos.TabIndex = 21
        '
        'IdAdjunto
        '
        Me.IdAdjunto.DataPropertyName = "IdAdjunto"
        Me.IdAdjunto.HeaderText = "IdAdjunto"
        Me.IdAdjunto.Name = "IdAdjunto"
        Me.IdAdjunto.ReadOnly = True
        Me.IdAdjunto.Visible = False
        '
        'Archivo
        '
        Me.Archivo.DataPropertyName = "Archivo"
        Me.Archivo.HeaderText = "Archivo"
        Me.Archivo.Name = "Archivo"
        Me.Archivo.ReadOnly = True
        Me.Archivo.Width = 600
        '
        'PanelAdjuntos
        '
        Me.PanelAdjuntos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelAdjuntos.Controls.Add(Me.ButtonEspEditar)
        Me.PanelAdjuntos.Location = New System.Drawing.Point(684, 463)
        Me.PanelAdjuntos.Name = "PanelAdjuntos"
        Me.PanelAdjuntos.Size = New System.Drawing.Size(79, 98)
        Me.PanelAdjuntos.TabIndex = 573
        '
        'ButtonEspEditar
        '
        Me.ButtonEspEditar.Location = New System.Drawing.Point(5, 4)
        Me.ButtonEspEditar.Name = "ButtonEspEditar"
        Me.ButtonEspEditar.Size = New System.Drawing.Size(62, 20)
        Me.ButtonEspEditar.TabIndex = 24
        Me.ButtonEspEditar.Text = "Ver"
        Me.ButtonEspEditar.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(12, 51)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 4
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel2.Controls.Add(Me.TxtEstado)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(608, 77)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(157, 126)
        Me.Panel2.TabIndex = 53
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(2, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 586
        Me.Label7.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Enabled = False
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(60, 14)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 16
        '
        'TxtEstado
        '
        Me.TxtEstado.Enabled = False
        Me.TxtEstado.Location = New System.Drawing.Point(60, 44)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstado.TabIndex = 99
        Me.TxtEstado.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(2, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 584
        Me.Label9.Text = "Estado"
        Me.Label9.Visible = False
        '
        'PanelImagen
        '
        Me.PanelImagen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelImagen.Controls.Add(Me.PictureFirmaDigital)
        Me.PanelImagen.Location = New System.Drawing.Point(780, 92)
        Me.PanelImagen.Name = "PanelImagen"
        Me.PanelImagen.Size = New System.Drawing.Size(384, 341)
        Me.PanelImagen.TabIndex = 581
        '
        'PictureFirmaDigital
        '
        Me.PictureFirmaDigital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureFirmaDigital.Location = New System.Drawing.Point(4, 1)
        Me.PictureFirmaDigital.Name = "PictureFirmaDigital"
        Me.PictureFirmaDigital.Size = New System.Drawing.Size(369, 328)
        Me.PictureFirmaDigital.TabIndex = 577
        Me.PictureFirmaDigital.TabStop = False
        '
        'FormVIProductosV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1182, 596)
        Me.Controls.Add(Me.PanelImagen)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DGVAdjuntos)
        Me.Controls.Add(Me.PanelAdjuntos)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DGVParametros)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormVIProductosV"
        Me.Text = "Productos"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVAdjuntos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAdjuntos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelImagen.ResumeLayout(False)
        CType(Me.PictureFirmaDigital, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboConStock As System.Windows.Forms.ComboBox
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNombreClase As System.Windows.Forms.TextBox
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVParametros As System.Windows.Forms.DataGridView
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DGVAdjuntos As System.Windows.Forms.DataGridView
    Friend WithEvents IdAdjunto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Archivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelAdjuntos As System.Windows.Forms.Panel
    Friend WithEvents ButtonEspEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtIdDocumento As System.Windows.Forms.TextBox
    Friend WithEvents IdContdet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDesde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdTipoDesde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Largo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obligatorio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Uso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboTipoProducto As System.Windows.Forms.ComboBox
    Friend WithEvents PanelImagen As System.Windows.Forms.Panel
    Friend WithEvents PictureFirmaDigital As System.Windows.Forms.PictureBox
End Class
