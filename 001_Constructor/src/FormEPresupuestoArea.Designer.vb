<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPresupuestoArea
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEPresupuestoArea))
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonVerPartida = New System.Windows.Forms.Button()
        Me.ButtonParInsertar = New System.Windows.Forms.Button()
        Me.ButtonParBorrar = New System.Windows.Forms.Button()
        Me.ButtonParEditar = New System.Windows.Forms.Button()
        Me.ButtonParNueva = New System.Windows.Forms.Button()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtSubTotal = New System.Windows.Forms.TextBox()
        Me.TxtVUnitario = New System.Windows.Forms.TextBox()
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox()
        Me.TxtNombreArea = New System.Windows.Forms.TextBox()
        Me.TxtIdArea = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdPpto = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.DGVPartidas = New System.Windows.Forms.DataGridView()
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoPU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comentario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdObraPresupDetRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.color = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonEditPu = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Buttonordenar = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ButtonNuevoMultiple = New System.Windows.Forms.Button()
        Me.ButtonDown = New System.Windows.Forms.Button()
        Me.ButtonUp = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonPartidasVersiones = New System.Windows.Forms.Button()
        Me.ButtonActualizarPpto = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnEditarmes = New System.Windows.Forms.Button()
        Me.ButtonAyudaPpto = New System.Windows.Forms.Button()
        Me.txtpptodestino = New System.Windows.Forms.TextBox()
        Me.txtnomarea = New System.Windows.Forms.TextBox()
        Me.BtnayudaArea = New System.Windows.Forms.Button()
        Me.PanleSelpptodest = New System.Windows.Forms.Panel()
        Me.txtcodarea = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtpptodesnom = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Btnaceptar = New System.Windows.Forms.Button()
        Me.lbl = New System.Windows.Forms.Label()
        Me.ButtonSelecCot = New System.Windows.Forms.Button()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanleSelpptodest.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(846, 6)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(165, 20)
        Me.TxtNeto.TabIndex = 54
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(810, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Neto"
        '
        'ButtonVerPartida
        '
        Me.ButtonVerPartida.Location = New System.Drawing.Point(27, 27)
        Me.ButtonVerPartida.Name = "ButtonVerPartida"
        Me.ButtonVerPartida.Size = New System.Drawing.Size(72, 22)
        Me.ButtonVerPartida.TabIndex = 5
        Me.ButtonVerPartida.Text = "Editar"
        Me.ButtonVerPartida.UseVisualStyleBackColor = True
        '
        'ButtonParInsertar
        '
        Me.ButtonParInsertar.Location = New System.Drawing.Point(29, 82)
        Me.ButtonParInsertar.Name = "ButtonParInsertar"
        Me.ButtonParInsertar.Size = New System.Drawing.Size(72, 20)
        Me.ButtonParInsertar.TabIndex = 4
        Me.ButtonParInsertar.Text = "Insertar"
        Me.ButtonParInsertar.UseVisualStyleBackColor = True
        '
        'ButtonParBorrar
        '
        Me.ButtonParBorrar.Location = New System.Drawing.Point(29, 108)
        Me.ButtonParBorrar.Name = "ButtonParBorrar"
        Me.ButtonParBorrar.Size = New System.Drawing.Size(72, 20)
        Me.ButtonParBorrar.TabIndex = 3
        Me.ButtonParBorrar.Text = "Eliminar"
        Me.ButtonParBorrar.UseVisualStyleBackColor = True
        '
        'ButtonParEditar
        '
        Me.ButtonParEditar.Location = New System.Drawing.Point(29, 134)
        Me.ButtonParEditar.Name = "ButtonParEditar"
        Me.ButtonParEditar.Size = New System.Drawing.Size(72, 20)
        Me.ButtonParEditar.TabIndex = 2
        Me.ButtonParEditar.Text = "Editar"
        Me.ButtonParEditar.UseVisualStyleBackColor = True
        '
        'ButtonParNueva
        '
        Me.ButtonParNueva.Location = New System.Drawing.Point(-14, 28)
        Me.ButtonParNueva.Name = "ButtonParNueva"
        Me.ButtonParNueva.Size = New System.Drawing.Size(72, 20)
        Me.ButtonParNueva.TabIndex = 1
        Me.ButtonParNueva.Text = "Nuevo"
        Me.ButtonParNueva.UseVisualStyleBackColor = True
        Me.ButtonParNueva.Visible = False
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(634, 13)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.ReadOnly = True
        Me.TxtCantidad.Size = New System.Drawing.Size(102, 20)
        Me.TxtCantidad.TabIndex = 50
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(579, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Cantidad"
        '
        'TxtSubTotal
        '
        Me.TxtSubTotal.Location = New System.Drawing.Point(965, 13)
        Me.TxtSubTotal.Name = "TxtSubTotal"
        Me.TxtSubTotal.ReadOnly = True
        Me.TxtSubTotal.Size = New System.Drawing.Size(102, 20)
        Me.TxtSubTotal.TabIndex = 45
        Me.TxtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtVUnitario
        '
        Me.TxtVUnitario.Location = New System.Drawing.Point(801, 13)
        Me.TxtVUnitario.Name = "TxtVUnitario"
        Me.TxtVUnitario.ReadOnly = True
        Me.TxtVUnitario.Size = New System.Drawing.Size(102, 20)
        Me.TxtVUnitario.TabIndex = 45
        Me.TxtVUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(134, 13)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(85, 20)
        Me.TxtCodigoArea.TabIndex = 43
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(273, 13)
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombreArea.TabIndex = 42
        '
        'TxtIdArea
        '
        Me.TxtIdArea.Enabled = False
        Me.TxtIdArea.Location = New System.Drawing.Point(53, 18)
        Me.TxtIdArea.Name = "TxtIdArea"
        Me.TxtIdArea.Size = New System.Drawing.Size(10, 20)
        Me.TxtIdArea.TabIndex = 41
        Me.TxtIdArea.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(909, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "SubTotal"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(742, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "V.Unitario"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(223, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Nombre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(88, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Codigo"
        '
        'TxtIdPpto
        '
        Me.TxtIdPpto.Enabled = False
        Me.TxtIdPpto.Location = New System.Drawing.Point(36, 19)
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.Size = New System.Drawing.Size(10, 20)
        Me.TxtIdPpto.TabIndex = 51
        Me.TxtIdPpto.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 567)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1148, 25)
        Me.PictureBox4.TabIndex = 79
        Me.PictureBox4.TabStop = False
        '
        'DGVPartidas
        '
        Me.DGVPartidas.AllowUserToAddRows = False
        Me.DGVPartidas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPartidas.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVPartidas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPartidas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sel, Me.IdDet, Me.Orden, Me.TipoLinea, Me.Partida, Me.CodigoPU, Me.Descripcion, Me.Unidad, Me.Cantidad, Me.PUnitario, Me.SubTotal, Me.Comentario, Me.CodigoArea, Me.IdPpto, Me.GrupoUbic, Me.IdObraPresupDetRef, Me.color})
        Me.DGVPartidas.Location = New System.Drawing.Point(3, 127)
        Me.DGVPartidas.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.DGVPartidas.Name = "DGVPartidas"
        Me.DGVPartidas.RowHeadersWidth = 10
        Me.DGVPartidas.Size = New System.Drawing.Size(1013, 393)
        Me.DGVPartidas.TabIndex = 0
        '
        'Sel
        '
        Me.Sel.HeaderText = "Sel"
        Me.Sel.Name = "Sel"
        Me.Sel.Width = 35
        '
        'IdDet
        '
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.Visible = False
        '
        'Orden
        '
        Me.Orden.DataPropertyName = "Orden"
        DataGridViewCellStyle5.Format = "N0"
        Me.Orden.DefaultCellStyle = DataGridViewCellStyle5
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.Width = 50
        '
        'TipoLinea
        '
        Me.TipoLinea.DataPropertyName = "TipoLinea"
        Me.TipoLinea.HeaderText = "Tipo"
        Me.TipoLinea.Name = "TipoLinea"
        Me.TipoLinea.ReadOnly = True
        Me.TipoLinea.Width = 65
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Width = 65
        '
        'CodigoPU
        '
        Me.CodigoPU.DataPropertyName = "CodigoPU"
        Me.CodigoPU.HeaderText = "Item"
        Me.CodigoPU.Name = "CodigoPU"
        Me.CodigoPU.Width = 65
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Width = 370
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.Width = 80
        '
        'PUnitario
        '
        Me.PUnitario.DataPropertyName = "PUnitario"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle7
        Me.PUnitario.FillWeight = 120.0!
        Me.PUnitario.HeaderText = "P.Unitario"
        Me.PUnitario.MinimumWidth = 80
        Me.PUnitario.Name = "PUnitario"
        Me.PUnitario.ReadOnly = True
        '
        'SubTotal
        '
        Me.SubTotal.DataPropertyName = "SubTotal"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SubTotal.DefaultCellStyle = DataGridViewCellStyle8
        Me.SubTotal.FillWeight = 120.0!
        Me.SubTotal.HeaderText = "SubTotal"
        Me.SubTotal.MinimumWidth = 80
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.ReadOnly = True
        '
        'Comentario
        '
        Me.Comentario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Comentario.DataPropertyName = "Comentario"
        Me.Comentario.HeaderText = "Comentario"
        Me.Comentario.MinimumWidth = 130
        Me.Comentario.Name = "Comentario"
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "CodigoArea"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.Visible = False
        '
        'IdPpto
        '
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.Visible = False
        '
        'GrupoUbic
        '
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "GrupoUbic"
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.GrupoUbic.Visible = False
        '
        'IdObraPresupDetRef
        '
        Me.IdObraPresupDetRef.DataPropertyName = "IdObraPresupDetRef"
        Me.IdObraPresupDetRef.HeaderText = "IdObraPresupDetRef"
        Me.IdObraPresupDetRef.Name = "IdObraPresupDetRef"
        Me.IdObraPresupDetRef.Visible = False
        '
        'color
        '
        Me.color.DataPropertyName = "color"
        Me.color.HeaderText = "color"
        Me.color.Name = "color"
        Me.color.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(749, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 23)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "Presupuesto Detallado"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1148, 43)
        Me.PictureBox2.TabIndex = 77
        Me.PictureBox2.TabStop = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(43, 14)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 91
        Me.LblAccion.Text = "Accion"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "Edición de líneas"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(21, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 13)
        Me.Label11.TabIndex = 95
        Me.Label11.Text = "Análisis P.Unit"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.ButtonSelecCot)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.TxtNeto)
        Me.Panel3.Location = New System.Drawing.Point(3, 527)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1146, 34)
        Me.Panel3.TabIndex = 96
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(241, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(104, 22)
        Me.Button4.TabIndex = 103
        Me.Button4.Text = "Abrir Otro Ppto"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(163, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 22)
        Me.Button3.TabIndex = 102
        Me.Button3.Text = "Eliminar"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(85, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 22)
        Me.Button2.TabIndex = 101
        Me.Button2.Text = "Pegar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(7, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 22)
        Me.Button1.TabIndex = 100
        Me.Button1.Text = "Copiar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonEditPu
        '
        Me.ButtonEditPu.Location = New System.Drawing.Point(24, 90)
        Me.ButtonEditPu.Name = "ButtonEditPu"
        Me.ButtonEditPu.Size = New System.Drawing.Size(72, 22)
        Me.ButtonEditPu.TabIndex = 406
        Me.ButtonEditPu.Text = "EditarPUSub"
        Me.ButtonEditPu.UseVisualStyleBackColor = True
        Me.ButtonEditPu.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.TxtCantidad)
        Me.Panel4.Controls.Add(Me.Buttonordenar)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.TxtSubTotal)
        Me.Panel4.Controls.Add(Me.TxtVUnitario)
        Me.Panel4.Controls.Add(Me.TxtCodigoArea)
        Me.Panel4.Controls.Add(Me.TxtNombreArea)
        Me.Panel4.Controls.Add(Me.TxtIdArea)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.TxtIdPpto)
        Me.Panel4.Location = New System.Drawing.Point(3, 71)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1141, 50)
        Me.Panel4.TabIndex = 97
        '
        'Buttonordenar
        '
        Me.Buttonordenar.Location = New System.Drawing.Point(7, 12)
        Me.Buttonordenar.Name = "Buttonordenar"
        Me.Buttonordenar.Size = New System.Drawing.Size(72, 20)
        Me.Buttonordenar.TabIndex = 405
        Me.Buttonordenar.Text = "Ordenar"
        Me.Buttonordenar.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label5.Location = New System.Drawing.Point(7, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 16)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Area"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.ButtonNuevoMultiple)
        Me.Panel5.Controls.Add(Me.ButtonDown)
        Me.Panel5.Controls.Add(Me.ButtonUp)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.ButtonParNueva)
        Me.Panel5.Controls.Add(Me.ButtonParInsertar)
        Me.Panel5.Controls.Add(Me.ButtonParBorrar)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.ButtonParEditar)
        Me.Panel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel5.Location = New System.Drawing.Point(1022, 127)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(122, 264)
        Me.Panel5.TabIndex = 98
        '
        'ButtonNuevoMultiple
        '
        Me.ButtonNuevoMultiple.Location = New System.Drawing.Point(29, 54)
        Me.ButtonNuevoMultiple.Name = "ButtonNuevoMultiple"
        Me.ButtonNuevoMultiple.Size = New System.Drawing.Size(72, 22)
        Me.ButtonNuevoMultiple.TabIndex = 99
        Me.ButtonNuevoMultiple.Text = "Nuevo"
        Me.ButtonNuevoMultiple.UseVisualStyleBackColor = True
        '
        'ButtonDown
        '
        Me.ButtonDown.Image = CType(resources.GetObject("ButtonDown.Image"), System.Drawing.Image)
        Me.ButtonDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDown.Location = New System.Drawing.Point(29, 225)
        Me.ButtonDown.Name = "ButtonDown"
        Me.ButtonDown.Size = New System.Drawing.Size(72, 22)
        Me.ButtonDown.TabIndex = 98
        Me.ButtonDown.Text = "Abajo"
        Me.ButtonDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonDown.UseVisualStyleBackColor = True
        '
        'ButtonUp
        '
        Me.ButtonUp.Image = CType(resources.GetObject("ButtonUp.Image"), System.Drawing.Image)
        Me.ButtonUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUp.Location = New System.Drawing.Point(29, 198)
        Me.ButtonUp.Name = "ButtonUp"
        Me.ButtonUp.Size = New System.Drawing.Size(72, 22)
        Me.ButtonUp.TabIndex = 97
        Me.ButtonUp.Text = "Arriba"
        Me.ButtonUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUp.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(39, 179)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 96
        Me.Label9.Text = "Ordenar"
        '
        'ButtonPartidasVersiones
        '
        Me.ButtonPartidasVersiones.Location = New System.Drawing.Point(26, 80)
        Me.ButtonPartidasVersiones.Name = "ButtonPartidasVersiones"
        Me.ButtonPartidasVersiones.Size = New System.Drawing.Size(72, 22)
        Me.ButtonPartidasVersiones.TabIndex = 99
        Me.ButtonPartidasVersiones.Text = "Versiones"
        Me.ButtonPartidasVersiones.UseVisualStyleBackColor = True
        '
        'ButtonActualizarPpto
        '
        Me.ButtonActualizarPpto.ForeColor = System.Drawing.Color.Red
        Me.ButtonActualizarPpto.Location = New System.Drawing.Point(907, 46)
        Me.ButtonActualizarPpto.Name = "ButtonActualizarPpto"
        Me.ButtonActualizarPpto.Size = New System.Drawing.Size(157, 22)
        Me.ButtonActualizarPpto.TabIndex = 99
        Me.ButtonActualizarPpto.Text = "Actualizar Presupuesto"
        Me.ButtonActualizarPpto.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1021, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.BtnEditarmes)
        Me.Panel1.Controls.Add(Me.ButtonPartidasVersiones)
        Me.Panel1.Controls.Add(Me.ButtonEditPu)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.ButtonVerPartida)
        Me.Panel1.Location = New System.Drawing.Point(1024, 394)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 126)
        Me.Panel1.TabIndex = 407
        '
        'BtnEditarmes
        '
        Me.BtnEditarmes.Location = New System.Drawing.Point(27, 53)
        Me.BtnEditarmes.Name = "BtnEditarmes"
        Me.BtnEditarmes.Size = New System.Drawing.Size(72, 22)
        Me.BtnEditarmes.TabIndex = 407
        Me.BtnEditarmes.Text = "EditarMes"
        Me.BtnEditarmes.UseVisualStyleBackColor = True
        '
        'ButtonAyudaPpto
        '
        Me.ButtonAyudaPpto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPpto.Location = New System.Drawing.Point(117, 34)
        Me.ButtonAyudaPpto.Name = "ButtonAyudaPpto"
        Me.ButtonAyudaPpto.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPpto.TabIndex = 437
        Me.ButtonAyudaPpto.Text = "?"
        Me.ButtonAyudaPpto.UseVisualStyleBackColor = True
        '
        'txtpptodestino
        '
        Me.txtpptodestino.Location = New System.Drawing.Point(67, 33)
        Me.txtpptodestino.MaxLength = 10
        Me.txtpptodestino.Name = "txtpptodestino"
        Me.txtpptodestino.ReadOnly = True
        Me.txtpptodestino.Size = New System.Drawing.Size(44, 20)
        Me.txtpptodestino.TabIndex = 438
        '
        'txtnomarea
        '
        Me.txtnomarea.Location = New System.Drawing.Point(141, 58)
        Me.txtnomarea.MaxLength = 10
        Me.txtnomarea.Name = "txtnomarea"
        Me.txtnomarea.ReadOnly = True
        Me.txtnomarea.Size = New System.Drawing.Size(193, 20)
        Me.txtnomarea.TabIndex = 439
        '
        'BtnayudaArea
        '
        Me.BtnayudaArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnayudaArea.Location = New System.Drawing.Point(117, 59)
        Me.BtnayudaArea.Name = "BtnayudaArea"
        Me.BtnayudaArea.Size = New System.Drawing.Size(18, 19)
        Me.BtnayudaArea.TabIndex = 440
        Me.BtnayudaArea.Text = "?"
        Me.BtnayudaArea.UseVisualStyleBackColor = True
        '
        'PanleSelpptodest
        '
        Me.PanleSelpptodest.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanleSelpptodest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanleSelpptodest.Controls.Add(Me.txtnomarea)
        Me.PanleSelpptodest.Controls.Add(Me.txtcodarea)
        Me.PanleSelpptodest.Controls.Add(Me.BtnayudaArea)
        Me.PanleSelpptodest.Controls.Add(Me.Label10)
        Me.PanleSelpptodest.Controls.Add(Me.txtpptodestino)
        Me.PanleSelpptodest.Controls.Add(Me.ButtonAyudaPpto)
        Me.PanleSelpptodest.Controls.Add(Me.Label19)
        Me.PanleSelpptodest.Controls.Add(Me.txtpptodesnom)
        Me.PanleSelpptodest.Controls.Add(Me.Button5)
        Me.PanleSelpptodest.Controls.Add(Me.PictureBox7)
        Me.PanleSelpptodest.Controls.Add(Me.PictureBox8)
        Me.PanleSelpptodest.Controls.Add(Me.Btnaceptar)
        Me.PanleSelpptodest.Controls.Add(Me.lbl)
        Me.PanleSelpptodest.Location = New System.Drawing.Point(251, 390)
        Me.PanleSelpptodest.Name = "PanleSelpptodest"
        Me.PanleSelpptodest.Size = New System.Drawing.Size(343, 134)
        Me.PanleSelpptodest.TabIndex = 409
        Me.PanleSelpptodest.Visible = False
        '
        'txtcodarea
        '
        Me.txtcodarea.Location = New System.Drawing.Point(67, 59)
        Me.txtcodarea.MaxLength = 10
        Me.txtcodarea.Name = "txtcodarea"
        Me.txtcodarea.ReadOnly = True
        Me.txtcodarea.Size = New System.Drawing.Size(44, 20)
        Me.txtcodarea.TabIndex = 441
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 414
        Me.Label10.Text = "Area"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label19.Location = New System.Drawing.Point(3, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(137, 13)
        Me.Label19.TabIndex = 174
        Me.Label19.Text = "Seleccion Presupuesto"
        '
        'txtpptodesnom
        '
        Me.txtpptodesnom.Location = New System.Drawing.Point(141, 33)
        Me.txtpptodesnom.Name = "txtpptodesnom"
        Me.txtpptodesnom.ReadOnly = True
        Me.txtpptodesnom.Size = New System.Drawing.Size(193, 20)
        Me.txtpptodesnom.TabIndex = 410
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Red
        Me.Button5.Location = New System.Drawing.Point(303, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(31, 20)
        Me.Button5.TabIndex = 180
        Me.Button5.Text = "X"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox7.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(344, 29)
        Me.PictureBox7.TabIndex = 181
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox8.Location = New System.Drawing.Point(-1, 109)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(343, 23)
        Me.PictureBox8.TabIndex = 182
        Me.PictureBox8.TabStop = False
        '
        'Btnaceptar
        '
        Me.Btnaceptar.Location = New System.Drawing.Point(239, 83)
        Me.Btnaceptar.Name = "Btnaceptar"
        Me.Btnaceptar.Size = New System.Drawing.Size(95, 25)
        Me.Btnaceptar.TabIndex = 179
        Me.Btnaceptar.Text = "Aceptar"
        Me.Btnaceptar.UseVisualStyleBackColor = True
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(4, 37)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(66, 13)
        Me.lbl.TabIndex = 176
        Me.lbl.Text = "Presupuesto"
        '
        'ButtonSelecCot
        '
        Me.ButtonSelecCot.Location = New System.Drawing.Point(402, 6)
        Me.ButtonSelecCot.Name = "ButtonSelecCot"
        Me.ButtonSelecCot.Size = New System.Drawing.Size(179, 22)
        Me.ButtonSelecCot.TabIndex = 105
        Me.ButtonSelecCot.Text = "Seleccionar para Cotización"
        Me.ButtonSelecCot.UseVisualStyleBackColor = True
        Me.ButtonSelecCot.Visible = False
        '
        'FormEPresupuestoArea
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1148, 592)
        Me.Controls.Add(Me.PanleSelpptodest)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonActualizarPpto)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.DGVPartidas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label5)
        Me.MinimizeBox = False
        Me.Name = "FormEPresupuestoArea"
        Me.Text = "Area del Presupuesto"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanleSelpptodest.ResumeLayout(False)
        Me.PanleSelpptodest.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtNeto As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonParBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonParEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonParNueva As System.Windows.Forms.Button
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtVUnitario As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdArea As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVPartidas As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtSubTotal As System.Windows.Forms.TextBox
    Friend WithEvents ButtonVerPartida As System.Windows.Forms.Button
    Friend WithEvents ButtonParInsertar As System.Windows.Forms.Button
    Friend WithEvents TxtIdPpto As System.Windows.Forms.TextBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ButtonDown As System.Windows.Forms.Button
    Friend WithEvents ButtonUp As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButtonActualizarPpto As System.Windows.Forms.Button
    Friend WithEvents ButtonPartidasVersiones As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevoMultiple As System.Windows.Forms.Button
    Friend WithEvents Buttonordenar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditPu As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents BtnayudaArea As System.Windows.Forms.Button
    Friend WithEvents txtnomarea As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPpto As System.Windows.Forms.Button
    Friend WithEvents txtpptodestino As System.Windows.Forms.TextBox
    Friend WithEvents PanleSelpptodest As System.Windows.Forms.Panel
    Friend WithEvents txtcodarea As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtpptodesnom As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Btnaceptar As System.Windows.Forms.Button
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents BtnEditarmes As System.Windows.Forms.Button
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoPU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comentario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrupoUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdObraPresupDetRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents color As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonSelecCot As System.Windows.Forms.Button
End Class
