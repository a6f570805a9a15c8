<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIProductosE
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
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ComboTipoProducto = New System.Windows.Forms.ComboBox
        Me.TxtCodigo = New System.Windows.Forms.TextBox
        Me.TxtIdDocumento = New System.Windows.Forms.TextBox
        Me.ButtonAyudaUnidad = New System.Windows.Forms.Button
        Me.ButtonAyudaClase = New System.Windows.Forms.Button
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboConStock = New System.Windows.Forms.ComboBox
        Me.ComboVigente = New System.Windows.Forms.ComboBox
        Me.TxtNombreClase = New System.Windows.Forms.TextBox
        Me.TxtClase = New System.Windows.Forms.TextBox
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonDuplicar = New System.Windows.Forms.Button
        Me.ofdArchivo = New System.Windows.Forms.OpenFileDialog
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DGVParametros = New System.Windows.Forms.DataGridView
        Me.IdContdet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDesde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdTipoDesde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDato = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Largo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obligatorio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Uso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelParametros = New System.Windows.Forms.Panel
        Me.ButtonActualizar = New System.Windows.Forms.Button
        Me.ButtonElim = New System.Windows.Forms.Button
        Me.ButtonEdit = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.DGVAdjuntos = New System.Windows.Forms.DataGridView
        Me.IdAdjunto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Archivo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelAdjuntos = New System.Windows.Forms.Panel
        Me.ButtonEspEditar = New System.Windows.Forms.Button
        Me.ButtonEspBorrar = New System.Windows.Forms.Button
        Me.ButtonEspNueva = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PanelImagen = New System.Windows.Forms.Panel
        Me.ButtonCapturar = New System.Windows.Forms.Button
        Me.ButtonBorrar = New System.Windows.Forms.Button
        Me.PictureFirmaDigital = New System.Windows.Forms.PictureBox
        Me.ButtonImportaOtraEmp = New System.Windows.Forms.Button
        Me.PanelEmpresaOrigen = New System.Windows.Forms.Panel
        Me.Label127 = New System.Windows.Forms.Label
        Me.TxtEmpresaOrigen = New System.Windows.Forms.TextBox
        Me.btnOtraEmpresa = New System.Windows.Forms.Button
        Me.ButtonSalirImporta = New System.Windows.Forms.Button
        Me.btnImportaDesde = New System.Windows.Forms.Button
        Me.Label128 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelParametros.SuspendLayout()
        CType(Me.DGVAdjuntos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAdjuntos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelImagen.SuspendLayout()
        CType(Me.PictureFirmaDigital, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEmpresaOrigen.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ComboTipoProducto)
        Me.PanelCabeza.Controls.Add(Me.TxtCodigo)
        Me.PanelCabeza.Controls.Add(Me.TxtIdDocumento)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaUnidad)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaClase)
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
        Me.PanelCabeza.Size = New System.Drawing.Size(934, 125)
        Me.PanelCabeza.TabIndex = 68
        '
        'ComboTipoProducto
        '
        Me.ComboTipoProducto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoProducto.FormattingEnabled = True
        Me.ComboTipoProducto.Location = New System.Drawing.Point(226, 88)
        Me.ComboTipoProducto.Name = "ComboTipoProducto"
        Me.ComboTipoProducto.Size = New System.Drawing.Size(414, 21)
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
        'ButtonAyudaUnidad
        '
        Me.ButtonAyudaUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidad.Location = New System.Drawing.Point(843, 41)
        Me.ButtonAyudaUnidad.Name = "ButtonAyudaUnidad"
        Me.ButtonAyudaUnidad.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidad.TabIndex = 15
        Me.ButtonAyudaUnidad.Text = "?"
        Me.ButtonAyudaUnidad.UseVisualStyleBackColor = True
        '
        'ButtonAyudaClase
        '
        Me.ButtonAyudaClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(144, 62)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 9
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Enabled = False
        Me.TxtUnidad.Location = New System.Drawing.Point(783, 40)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(54, 20)
        Me.TxtUnidad.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(736, 43)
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
        Me.ComboVigente.Location = New System.Drawing.Point(783, 12)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(54, 21)
        Me.ComboVigente.TabIndex = 13
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Enabled = False
        Me.TxtNombreClase.Location = New System.Drawing.Point(226, 64)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.ReadOnly = True
        Me.TxtNombreClase.Size = New System.Drawing.Size(414, 20)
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
        Me.TxtNombre.Size = New System.Drawing.Size(566, 20)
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
        Me.Label5.Location = New System.Drawing.Point(734, 16)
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
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1068, 50)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 18
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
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
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(88, 51)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 2
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(18, 51)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 1
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(931, 50)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 22
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(927, 9)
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
        Me.PictureBox4.Size = New System.Drawing.Size(1153, 28)
        Me.PictureBox4.TabIndex = 60
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1181, 29)
        Me.PictureBox3.TabIndex = 59
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1181, 76)
        Me.PictureBox2.TabIndex = 58
        Me.PictureBox2.TabStop = False
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(158, 51)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 3
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        Me.ButtonDuplicar.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1110, 9)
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
        Me.PictureBox1.Size = New System.Drawing.Size(1125, 356)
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
        Me.DGVParametros.Size = New System.Drawing.Size(658, 206)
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
        'PanelParametros
        '
        Me.PanelParametros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelParametros.Controls.Add(Me.ButtonActualizar)
        Me.PanelParametros.Controls.Add(Me.ButtonElim)
        Me.PanelParametros.Controls.Add(Me.ButtonEdit)
        Me.PanelParametros.Location = New System.Drawing.Point(682, 239)
        Me.PanelParametros.Name = "PanelParametros"
        Me.PanelParametros.Size = New System.Drawing.Size(80, 202)
        Me.PanelParametros.TabIndex = 570
        '
        'ButtonActualizar
        '
        Me.ButtonActualizar.Location = New System.Drawing.Point(5, 71)
        Me.ButtonActualizar.Name = "ButtonActualizar"
        Me.ButtonActualizar.Size = New System.Drawing.Size(66, 23)
        Me.ButtonActualizar.TabIndex = 22
        Me.ButtonActualizar.Text = "Actualizar"
        Me.ButtonActualizar.UseVisualStyleBackColor = True
        '
        'ButtonElim
        '
        Me.ButtonElim.Location = New System.Drawing.Point(5, 42)
        Me.ButtonElim.Name = "ButtonElim"
        Me.ButtonElim.Size = New System.Drawing.Size(66, 23)
        Me.ButtonElim.TabIndex = 21
        Me.ButtonElim.Text = "Limpiar"
        Me.ButtonElim.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(5, 13)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(66, 23)
        Me.ButtonEdit.TabIndex = 20
        Me.ButtonEdit.Text = "Editar"
        Me.ButtonEdit.UseVisualStyleBackColor = True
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
        Me.DGVAdjuntos.Location = New System.Drawing.Point(15, 467)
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
        Me.PanelAdjuntos.Controls.Add(Me.ButtonEspBorrar)
        Me.PanelAdjuntos.Controls.Add(Me.ButtonEspNueva)
        Me.PanelAdjuntos.Location = New System.Drawing.Point(686, 461)
        Me.PanelAdjuntos.Name = "PanelAdjuntos"
        Me.PanelAdjuntos.Size = New System.Drawing.Size(79, 98)
        Me.PanelAdjuntos.TabIndex = 573
        '
        'ButtonEspEditar
        '
        Me.ButtonEspEditar.Location = New System.Drawing.Point(8, 34)
        Me.ButtonEspEditar.Name = "ButtonEspEditar"
        Me.ButtonEspEditar.Size = New System.Drawing.Size(62, 20)
        Me.ButtonEspEditar.TabIndex = 24
        Me.ButtonEspEditar.Text = "Ver"
        Me.ButtonEspEditar.UseVisualStyleBackColor = True
        '
        'ButtonEspBorrar
        '
        Me.ButtonEspBorrar.Location = New System.Drawing.Point(8, 60)
        Me.ButtonEspBorrar.Name = "ButtonEspBorrar"
        Me.ButtonEspBorrar.Size = New System.Drawing.Size(62, 22)
        Me.ButtonEspBorrar.TabIndex = 25
        Me.ButtonEspBorrar.Text = "Eliminar"
        Me.ButtonEspBorrar.UseVisualStyleBackColor = True
        '
        'ButtonEspNueva
        '
        Me.ButtonEspNueva.Location = New System.Drawing.Point(8, 8)
        Me.ButtonEspNueva.Name = "ButtonEspNueva"
        Me.ButtonEspNueva.Size = New System.Drawing.Size(62, 20)
        Me.ButtonEspNueva.TabIndex = 23
        Me.ButtonEspNueva.Text = "Nuevo"
        Me.ButtonEspNueva.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(228, 51)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNotas.TabIndex = 4
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(1001, 50)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 21
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ButtonEstado)
        Me.Panel2.Controls.Add(Me.ButtonAprobado)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel2.Controls.Add(Me.TxtEstado)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(952, 78)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(180, 126)
        Me.Panel2.TabIndex = 53
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Enabled = False
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(150, 44)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 100
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        Me.ButtonEstado.Visible = False
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(150, 14)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 17
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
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
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(864, 257)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(163, 20)
        Me.Label11.TabIndex = 579
        Me.Label11.Text = "Captura de Imagen"
        '
        'PanelImagen
        '
        Me.PanelImagen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelImagen.Controls.Add(Me.ButtonCapturar)
        Me.PanelImagen.Controls.Add(Me.ButtonBorrar)
        Me.PanelImagen.Controls.Add(Me.PictureFirmaDigital)
        Me.PanelImagen.Location = New System.Drawing.Point(771, 285)
        Me.PanelImagen.Name = "PanelImagen"
        Me.PanelImagen.Size = New System.Drawing.Size(359, 264)
        Me.PanelImagen.TabIndex = 580
        '
        'ButtonCapturar
        '
        Me.ButtonCapturar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCapturar.Location = New System.Drawing.Point(242, 236)
        Me.ButtonCapturar.Name = "ButtonCapturar"
        Me.ButtonCapturar.Size = New System.Drawing.Size(107, 22)
        Me.ButtonCapturar.TabIndex = 580
        Me.ButtonCapturar.Text = "Grabar Imagen"
        Me.ButtonCapturar.UseVisualStyleBackColor = True
        '
        'ButtonBorrar
        '
        Me.ButtonBorrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBorrar.Location = New System.Drawing.Point(137, 236)
        Me.ButtonBorrar.Name = "ButtonBorrar"
        Me.ButtonBorrar.Size = New System.Drawing.Size(99, 22)
        Me.ButtonBorrar.TabIndex = 579
        Me.ButtonBorrar.Text = "Borrar Imagen"
        Me.ButtonBorrar.UseVisualStyleBackColor = True
        '
        'PictureFirmaDigital
        '
        Me.PictureFirmaDigital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureFirmaDigital.Location = New System.Drawing.Point(4, 1)
        Me.PictureFirmaDigital.Name = "PictureFirmaDigital"
        Me.PictureFirmaDigital.Size = New System.Drawing.Size(345, 229)
        Me.PictureFirmaDigital.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureFirmaDigital.TabIndex = 577
        Me.PictureFirmaDigital.TabStop = False
        '
        'ButtonImportaOtraEmp
        '
        Me.ButtonImportaOtraEmp.Location = New System.Drawing.Point(312, 51)
        Me.ButtonImportaOtraEmp.Name = "ButtonImportaOtraEmp"
        Me.ButtonImportaOtraEmp.Size = New System.Drawing.Size(142, 20)
        Me.ButtonImportaOtraEmp.TabIndex = 581
        Me.ButtonImportaOtraEmp.Text = "Importar de Otra Empresa"
        Me.ButtonImportaOtraEmp.UseVisualStyleBackColor = True
        '
        'PanelEmpresaOrigen
        '
        Me.PanelEmpresaOrigen.Controls.Add(Me.Label127)
        Me.PanelEmpresaOrigen.Controls.Add(Me.TxtEmpresaOrigen)
        Me.PanelEmpresaOrigen.Controls.Add(Me.btnOtraEmpresa)
        Me.PanelEmpresaOrigen.Controls.Add(Me.ButtonSalirImporta)
        Me.PanelEmpresaOrigen.Controls.Add(Me.btnImportaDesde)
        Me.PanelEmpresaOrigen.Controls.Add(Me.Label128)
        Me.PanelEmpresaOrigen.Controls.Add(Me.PictureBox7)
        Me.PanelEmpresaOrigen.Controls.Add(Me.PictureBox8)
        Me.PanelEmpresaOrigen.Location = New System.Drawing.Point(331, 235)
        Me.PanelEmpresaOrigen.Name = "PanelEmpresaOrigen"
        Me.PanelEmpresaOrigen.Size = New System.Drawing.Size(482, 127)
        Me.PanelEmpresaOrigen.TabIndex = 730
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(3, 48)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(97, 13)
        Me.Label127.TabIndex = 732
        Me.Label127.Text = "Empresa de Origen"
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
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label128.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label128.Location = New System.Drawing.Point(6, 5)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(263, 23)
        Me.Label128.TabIndex = 492
        Me.Label128.Text = "Importar desde otra Empresa"
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox7.Location = New System.Drawing.Point(0, 102)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(482, 25)
        Me.PictureBox7.TabIndex = 491
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(482, 28)
        Me.PictureBox8.TabIndex = 487
        Me.PictureBox8.TabStop = False
        '
        'FormVIProductosE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 596)
        Me.Controls.Add(Me.PanelEmpresaOrigen)
        Me.Controls.Add(Me.ButtonImportaOtraEmp)
        Me.Controls.Add(Me.PanelImagen)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DGVAdjuntos)
        Me.Controls.Add(Me.PanelAdjuntos)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DGVParametros)
        Me.Controls.Add(Me.PanelParametros)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormVIProductosE"
        Me.Text = "Productos"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelParametros.ResumeLayout(False)
        CType(Me.DGVAdjuntos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAdjuntos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelImagen.ResumeLayout(False)
        CType(Me.PictureFirmaDigital, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEmpresaOrigen.ResumeLayout(False)
        Me.PanelEmpresaOrigen.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyudaUnidad As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaClase As System.Windows.Forms.Button
    Friend WithEvents ButtonDuplicar As System.Windows.Forms.Button
    Friend WithEvents ofdArchivo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVParametros As System.Windows.Forms.DataGridView
    Friend WithEvents PanelParametros As System.Windows.Forms.Panel
    Friend WithEvents ButtonActualizar As System.Windows.Forms.Button
    Friend WithEvents ButtonElim As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DGVAdjuntos As System.Windows.Forms.DataGridView
    Friend WithEvents IdAdjunto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Archivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelAdjuntos As System.Windows.Forms.Panel
    Friend WithEvents ButtonEspEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonEspBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonEspNueva As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents ButtonEnviar As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonEstado As System.Windows.Forms.Button
    Friend WithEvents ButtonAprobado As System.Windows.Forms.Button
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
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PanelImagen As System.Windows.Forms.Panel
    Friend WithEvents ButtonCapturar As System.Windows.Forms.Button
    Friend WithEvents ButtonBorrar As System.Windows.Forms.Button
    Friend WithEvents PictureFirmaDigital As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImportaOtraEmp As System.Windows.Forms.Button
    Friend WithEvents PanelEmpresaOrigen As System.Windows.Forms.Panel
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents TxtEmpresaOrigen As System.Windows.Forms.TextBox
    Friend WithEvents btnOtraEmpresa As System.Windows.Forms.Button
    Friend WithEvents ButtonSalirImporta As System.Windows.Forms.Button
    Friend WithEvents btnImportaDesde As System.Windows.Forms.Button
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
End Class
