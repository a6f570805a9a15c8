<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIProyectoEDatosEspecificos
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.ComboTipoProyecto = New System.Windows.Forms.ComboBox()
        Me.LstCamposExtras = New System.Windows.Forms.ListBox()
        Me.TxtIdDocumento = New System.Windows.Forms.TextBox()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtNombreProyecto = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtCodProyecto = New System.Windows.Forms.TextBox()
        Me.TxtMoneda2 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TxtCResultado = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtEMail = New System.Windows.Forms.TextBox()
        Me.TxtComuna = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtFonos = New System.Windows.Forms.TextBox()
        Me.TxtCiudad = New System.Windows.Forms.TextBox()
        Me.TxtDireccion = New System.Windows.Forms.TextBox()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.ComboOrden = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CheckSeleccionarTodos = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonReplicar = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DTPFechaEntrega = New System.Windows.Forms.DateTimePicker()
        Me.txtDireccionDetalle = New System.Windows.Forms.TextBox()
        Me.TxtRol = New System.Windows.Forms.TextBox()
        Me.DGVDetalle = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Seleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IdProyDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UniProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Direccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaEntrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreNivel1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreNivel2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreNivel3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreNivel4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CampoTexto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CampoTexto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CampoTexto3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CampoTexto4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelCabeza.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(681, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Proyecto Inmobiliario"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 42
        Me.LblAccion.Text = "Accion"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(909, 16)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtEstado)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoProyecto)
        Me.PanelCabeza.Controls.Add(Me.LstCamposExtras)
        Me.PanelCabeza.Controls.Add(Me.TxtIdDocumento)
        Me.PanelCabeza.Controls.Add(Me.TxtEstadoAprobado)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.txtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.ComboVigente)
        Me.PanelCabeza.Controls.Add(Me.Label48)
        Me.PanelCabeza.Controls.Add(Me.Label38)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreProyecto)
        Me.PanelCabeza.Controls.Add(Me.Label39)
        Me.PanelCabeza.Controls.Add(Me.TxtCodProyecto)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda2)
        Me.PanelCabeza.Controls.Add(Me.Label43)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.Label44)
        Me.PanelCabeza.Controls.Add(Me.Label45)
        Me.PanelCabeza.Controls.Add(Me.Label47)
        Me.PanelCabeza.Controls.Add(Me.TxtCResultado)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Controls.Add(Me.TxtEMail)
        Me.PanelCabeza.Controls.Add(Me.TxtComuna)
        Me.PanelCabeza.Controls.Add(Me.Label37)
        Me.PanelCabeza.Controls.Add(Me.TxtFonos)
        Me.PanelCabeza.Controls.Add(Me.TxtCiudad)
        Me.PanelCabeza.Controls.Add(Me.TxtDireccion)
        Me.PanelCabeza.Location = New System.Drawing.Point(7, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(989, 117)
        Me.PanelCabeza.TabIndex = 407
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(867, 32)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(92, 20)
        Me.TxtEstado.TabIndex = 17
        Me.TxtEstado.Visible = False
        '
        'ComboTipoProyecto
        '
        Me.ComboTipoProyecto.FormattingEnabled = True
        Me.ComboTipoProyecto.Location = New System.Drawing.Point(77, 85)
        Me.ComboTipoProyecto.Name = "ComboTipoProyecto"
        Me.ComboTipoProyecto.Size = New System.Drawing.Size(246, 21)
        Me.ComboTipoProyecto.TabIndex = 5
        '
        'LstCamposExtras
        '
        Me.LstCamposExtras.FormattingEnabled = True
        Me.LstCamposExtras.Location = New System.Drawing.Point(774, 84)
        Me.LstCamposExtras.Name = "LstCamposExtras"
        Me.LstCamposExtras.Size = New System.Drawing.Size(93, 30)
        Me.LstCamposExtras.TabIndex = 631
        Me.LstCamposExtras.Visible = False
        '
        'TxtIdDocumento
        '
        Me.TxtIdDocumento.Enabled = False
        Me.TxtIdDocumento.Location = New System.Drawing.Point(163, 7)
        Me.TxtIdDocumento.MaxLength = 20
        Me.TxtIdDocumento.Name = "TxtIdDocumento"
        Me.TxtIdDocumento.Size = New System.Drawing.Size(64, 20)
        Me.TxtIdDocumento.TabIndex = 2
        Me.TxtIdDocumento.Visible = False
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(867, 7)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(92, 20)
        Me.TxtEstadoAprobado.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 87)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 13)
        Me.Label16.TabIndex = 417
        Me.Label16.Text = "Tipo Proyecto"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(76, 57)
        Me.txtDescripcion.MaxLength = 50
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(247, 20)
        Me.txtDescripcion.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 416
        Me.Label2.Text = "Descripcion"
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(867, 58)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(92, 21)
        Me.ComboVigente.TabIndex = 16
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(2, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(71, 13)
        Me.Label48.TabIndex = 414
        Me.Label48.Text = "Cod.Proyecto"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(818, 64)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 13)
        Me.Label38.TabIndex = 250
        Me.Label38.Text = "Vigente"
        '
        'TxtNombreProyecto
        '
        Me.TxtNombreProyecto.Location = New System.Drawing.Point(77, 31)
        Me.TxtNombreProyecto.MaxLength = 30
        Me.TxtNombreProyecto.Name = "TxtNombreProyecto"
        Me.TxtNombreProyecto.Size = New System.Drawing.Size(246, 20)
        Me.TxtNombreProyecto.TabIndex = 3
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(3, 35)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(44, 13)
        Me.Label39.TabIndex = 413
        Me.Label39.Text = "Nombre"
        '
        'TxtCodProyecto
        '
        Me.TxtCodProyecto.Location = New System.Drawing.Point(77, 7)
        Me.TxtCodProyecto.MaxLength = 10
        Me.TxtCodProyecto.Name = "TxtCodProyecto"
        Me.TxtCodProyecto.Size = New System.Drawing.Size(80, 20)
        Me.TxtCodProyecto.TabIndex = 1
        '
        'TxtMoneda2
        '
        Me.TxtMoneda2.Location = New System.Drawing.Point(663, 58)
        Me.TxtMoneda2.Name = "TxtMoneda2"
        Me.TxtMoneda2.ReadOnly = True
        Me.TxtMoneda2.Size = New System.Drawing.Size(116, 20)
        Me.TxtMoneda2.TabIndex = 14
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(603, 35)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(36, 13)
        Me.Label43.TabIndex = 249
        Me.Label43.Text = "E-Mail"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(603, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 13)
        Me.Label17.TabIndex = 408
        Me.Label17.Text = "Moneda"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(601, 11)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(54, 13)
        Me.Label44.TabIndex = 248
        Me.Label44.Text = "Telefonos"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(329, 35)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 13)
        Me.Label45.TabIndex = 247
        Me.Label45.Text = "Ciudad"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(329, 10)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(52, 13)
        Me.Label47.TabIndex = 245
        Me.Label47.Text = "Dirección"
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(401, 83)
        Me.TxtCResultado.MaxLength = 20
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(163, 20)
        Me.TxtCResultado.TabIndex = 10
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(329, 88)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 13)
        Me.Label29.TabIndex = 242
        Me.Label29.Text = "C.Resultados"
        '
        'TxtEMail
        '
        Me.TxtEMail.Location = New System.Drawing.Point(663, 33)
        Me.TxtEMail.MaxLength = 50
        Me.TxtEMail.Name = "TxtEMail"
        Me.TxtEMail.Size = New System.Drawing.Size(139, 20)
        Me.TxtEMail.TabIndex = 13
        Me.TxtEMail.Tag = "9"
        '
        'TxtComuna
        '
        Me.TxtComuna.Location = New System.Drawing.Point(401, 57)
        Me.TxtComuna.MaxLength = 20
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.ReadOnly = True
        Me.TxtComuna.Size = New System.Drawing.Size(163, 20)
        Me.TxtComuna.TabIndex = 9
        Me.TxtComuna.Tag = "7"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(329, 61)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 240
        Me.Label37.Text = "Comuna"
        '
        'TxtFonos
        '
        Me.TxtFonos.Location = New System.Drawing.Point(663, 7)
        Me.TxtFonos.MaxLength = 30
        Me.TxtFonos.Name = "TxtFonos"
        Me.TxtFonos.Size = New System.Drawing.Size(139, 20)
        Me.TxtFonos.TabIndex = 12
        Me.TxtFonos.Tag = "8"
        '
        'TxtCiudad
        '
        Me.TxtCiudad.Location = New System.Drawing.Point(401, 32)
        Me.TxtCiudad.MaxLength = 20
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.ReadOnly = True
        Me.TxtCiudad.Size = New System.Drawing.Size(163, 20)
        Me.TxtCiudad.TabIndex = 7
        '
        'TxtDireccion
        '
        Me.TxtDireccion.Location = New System.Drawing.Point(401, 8)
        Me.TxtDireccion.MaxLength = 50
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(190, 20)
        Me.TxtDireccion.TabIndex = 6
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(156, 51)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 44
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        Me.ButtonAdjuntos.Visible = False
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(86, 51)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNotas.TabIndex = 43
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        Me.ButtonNotas.Visible = False
        '
        'ComboOrden
        '
        Me.ComboOrden.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ComboOrden.FormattingEnabled = True
        Me.ComboOrden.Location = New System.Drawing.Point(248, 394)
        Me.ComboOrden.Name = "ComboOrden"
        Me.ComboOrden.Size = New System.Drawing.Size(121, 21)
        Me.ComboOrden.TabIndex = 436
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(209, 398)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 13)
        Me.Label15.TabIndex = 437
        Me.Label15.Text = "Orden"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(14, 51)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 42
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 13)
        Me.Label12.TabIndex = 589
        Me.Label12.Text = "Ubicaciones del Proyecto"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.CheckSeleccionarTodos)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.DGVDetalle)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.ComboOrden)
        Me.Panel3.Location = New System.Drawing.Point(7, 209)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(989, 426)
        Me.Panel3.TabIndex = 605
        '
        'CheckSeleccionarTodos
        '
        Me.CheckSeleccionarTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckSeleccionarTodos.AutoSize = True
        Me.CheckSeleccionarTodos.Location = New System.Drawing.Point(16, 396)
        Me.CheckSeleccionarTodos.Name = "CheckSeleccionarTodos"
        Me.CheckSeleccionarTodos.Size = New System.Drawing.Size(115, 17)
        Me.CheckSeleccionarTodos.TabIndex = 637
        Me.CheckSeleccionarTodos.Text = "Seleccionar Todos"
        Me.CheckSeleccionarTodos.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonReplicar)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.DTPFechaEntrega)
        Me.Panel1.Controls.Add(Me.txtDireccionDetalle)
        Me.Panel1.Controls.Add(Me.TxtRol)
        Me.Panel1.Location = New System.Drawing.Point(422, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(553, 22)
        Me.Panel1.TabIndex = 636
        Me.Panel1.Visible = False
        '
        'ButtonReplicar
        '
        Me.ButtonReplicar.Location = New System.Drawing.Point(443, 3)
        Me.ButtonReplicar.Name = "ButtonReplicar"
        Me.ButtonReplicar.Size = New System.Drawing.Size(87, 17)
        Me.ButtonReplicar.TabIndex = 642
        Me.ButtonReplicar.Text = "Replicar a Seleccionados"
        Me.ButtonReplicar.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(314, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 641
        Me.Label5.Text = "Fecha Entrega"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(141, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 640
        Me.Label4.Text = "Direccion"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 639
        Me.Label3.Text = "Rol"
        '
        'DTPFechaEntrega
        '
        Me.DTPFechaEntrega.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaEntrega.Location = New System.Drawing.Point(311, 3)
        Me.DTPFechaEntrega.Name = "DTPFechaEntrega"
        Me.DTPFechaEntrega.Size = New System.Drawing.Size(90, 20)
        Me.DTPFechaEntrega.TabIndex = 638
        '
        'txtDireccionDetalle
        '
        Me.txtDireccionDetalle.Location = New System.Drawing.Point(105, 2)
        Me.txtDireccionDetalle.MaxLength = 200
        Me.txtDireccionDetalle.Name = "txtDireccionDetalle"
        Me.txtDireccionDetalle.Size = New System.Drawing.Size(200, 20)
        Me.txtDireccionDetalle.TabIndex = 637
        '
        'TxtRol
        '
        Me.TxtRol.Location = New System.Drawing.Point(3, 2)
        Me.TxtRol.MaxLength = 100
        Me.TxtRol.Name = "TxtRol"
        Me.TxtRol.Size = New System.Drawing.Size(100, 20)
        Me.TxtRol.TabIndex = 636
        '
        'DGVDetalle
        '
        Me.DGVDetalle.AllowUserToAddRows = False
        Me.DGVDetalle.AllowUserToDeleteRows = False
        Me.DGVDetalle.AllowUserToResizeRows = False
        Me.DGVDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Seleccion, Me.IdProyDet, Me.CodProd, Me.NombreProd, Me.UniProd, Me.Ubicacion, Me.Rol, Me.Direccion, Me.FechaEntrega, Me.NombreNivel1, Me.NombreNivel2, Me.NombreNivel3, Me.NombreNivel4, Me.CampoTexto1, Me.CampoTexto2, Me.CampoTexto3, Me.CampoTexto4})
        Me.DGVDetalle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGVDetalle.Location = New System.Drawing.Point(3, 35)
        Me.DGVDetalle.Name = "DGVDetalle"
        Me.DGVDetalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVDetalle.Size = New System.Drawing.Size(972, 350)
        Me.DGVDetalle.TabIndex = 634
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.TxtCantidad)
        Me.Panel4.Controls.Add(Me.txtTotal)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Location = New System.Drawing.Point(604, 389)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(375, 30)
        Me.Panel4.TabIndex = 590
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 436
        Me.Label11.Text = "Cantidad Ubicaciones"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(132, 4)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.ReadOnly = True
        Me.TxtCantidad.Size = New System.Drawing.Size(78, 20)
        Me.TxtCantidad.TabIndex = 435
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(262, 4)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtTotal.TabIndex = 437
        Me.txtTotal.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(216, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 438
        Me.Label10.Text = "Total"
        Me.Label10.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 635)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1001, 42)
        Me.PictureBox4.TabIndex = 35
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 47)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1001, 34)
        Me.PictureBox3.TabIndex = 34
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1001, 47)
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'Seleccion
        '
        Me.Seleccion.DataPropertyName = "Seleccion"
        Me.Seleccion.HeaderText = "Sel."
        Me.Seleccion.Name = "Seleccion"
        Me.Seleccion.Visible = False
        Me.Seleccion.Width = 30
        '
        'IdProyDet
        '
        Me.IdProyDet.DataPropertyName = "IdProyDet"
        Me.IdProyDet.HeaderText = "IdProyDet"
        Me.IdProyDet.Name = "IdProyDet"
        Me.IdProyDet.ReadOnly = True
        Me.IdProyDet.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IdProyDet.Visible = False
        '
        'CodProd
        '
        Me.CodProd.DataPropertyName = "CodProd"
        Me.CodProd.HeaderText = "Codigo Prod."
        Me.CodProd.Name = "CodProd"
        Me.CodProd.ReadOnly = True
        Me.CodProd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'NombreProd
        '
        Me.NombreProd.DataPropertyName = "NombreProd"
        Me.NombreProd.HeaderText = "Nombre Producto"
        Me.NombreProd.Name = "NombreProd"
        Me.NombreProd.ReadOnly = True
        Me.NombreProd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UniProd
        '
        Me.UniProd.DataPropertyName = "UniProd"
        Me.UniProd.HeaderText = "UniProd"
        Me.UniProd.Name = "UniProd"
        Me.UniProd.ReadOnly = True
        Me.UniProd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.UniProd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UniProd.Width = 55
        '
        'Ubicacion
        '
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.ReadOnly = True
        Me.Ubicacion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Rol
        '
        Me.Rol.DataPropertyName = "Rol"
        Me.Rol.HeaderText = "Rol"
        Me.Rol.Name = "Rol"
        Me.Rol.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Direccion
        '
        Me.Direccion.DataPropertyName = "Direccion"
        Me.Direccion.HeaderText = "Direccion"
        Me.Direccion.Name = "Direccion"
        Me.Direccion.Width = 200
        '
        'FechaEntrega
        '
        Me.FechaEntrega.DataPropertyName = "FechaEntrega"
        Me.FechaEntrega.HeaderText = "Fecha Entrega"
        Me.FechaEntrega.Name = "FechaEntrega"
        Me.FechaEntrega.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'NombreNivel1
        '
        Me.NombreNivel1.DataPropertyName = "NombreNivel1"
        Me.NombreNivel1.HeaderText = "NombreNivel1"
        Me.NombreNivel1.Name = "NombreNivel1"
        '
        'NombreNivel2
        '
        Me.NombreNivel2.DataPropertyName = "NombreNivel2"
        Me.NombreNivel2.HeaderText = "NombreNivel2"
        Me.NombreNivel2.Name = "NombreNivel2"
        '
        'NombreNivel3
        '
        Me.NombreNivel3.DataPropertyName = "NombreNivel3"
        Me.NombreNivel3.HeaderText = "NombreNivel3"
        Me.NombreNivel3.Name = "NombreNivel3"
        '
        'NombreNivel4
        '
        Me.NombreNivel4.DataPropertyName = "NombreNivel4"
        Me.NombreNivel4.HeaderText = "NombreNivel4"
        Me.NombreNivel4.Name = "NombreNivel4"
        '
        'CampoTexto1
        '
        Me.CampoTexto1.DataPropertyName = "CampoTexto1"
        Me.CampoTexto1.HeaderText = "CampoTexto1"
        Me.CampoTexto1.Name = "CampoTexto1"
        '
        'CampoTexto2
        '
        Me.CampoTexto2.DataPropertyName = "CampoTexto2"
        Me.CampoTexto2.HeaderText = "CampoTexto2"
        Me.CampoTexto2.Name = "CampoTexto2"
        '
        'CampoTexto3
        '
        Me.CampoTexto3.DataPropertyName = "CampoTexto3"
        Me.CampoTexto3.HeaderText = "CampoTexto3"
        Me.CampoTexto3.Name = "CampoTexto3"
        '
        'CampoTexto4
        '
        Me.CampoTexto4.DataPropertyName = "CampoTexto4"
        Me.CampoTexto4.HeaderText = "CampoTexto4"
        Me.CampoTexto4.Name = "CampoTexto4"
        '
        'FormVIProyectoEDatosEspecificos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1001, 677)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "FormVIProyectoEDatosEspecificos"
        Me.Text = "Proyecto Venta Inmobiliaria"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtMoneda2 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtEMail As System.Windows.Forms.TextBox
    Friend WithEvents TxtComuna As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtFonos As System.Windows.Forms.TextBox
    Friend WithEvents TxtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents TxtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents ComboOrden As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreProyecto As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TxtCodProyecto As System.Windows.Forms.TextBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtIdDocumento As System.Windows.Forms.TextBox
    Friend WithEvents ComboTipoProyecto As System.Windows.Forms.ComboBox
    Friend WithEvents LstCamposExtras As System.Windows.Forms.ListBox
    Friend WithEvents DGVDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents CheckSeleccionarTodos As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonReplicar As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaEntrega As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDireccionDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtRol As System.Windows.Forms.TextBox
    Friend WithEvents Seleccion As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IdProyDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Direccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaEntrega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CampoTexto1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CampoTexto2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CampoTexto3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CampoTexto4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
