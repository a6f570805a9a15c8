<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEDocAnticipo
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PanelTotales = New System.Windows.Forms.Panel
        Me.TxtNotas = New System.Windows.Forms.RichTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtMontoPagado = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtMontoAnticipo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtMontoPendiente = New System.Windows.Forms.TextBox
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.PanelRecursos = New System.Windows.Forms.Panel
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonRecEditar = New System.Windows.Forms.Button
        Me.ButtonRecNueva = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ButtonAyudaNumero = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.ComboTipo = New System.Windows.Forms.ComboBox
        Me.TxtNumero = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtResponsable = New System.Windows.Forms.TextBox
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.ButtonAyudaResponsable = New System.Windows.Forms.Button
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtRutResponsable = New System.Windows.Forms.TextBox
        Me.DTPFechaPago = New System.Windows.Forms.DateTimePicker
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.TxtNroAnticipo = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdAnticipo = New System.Windows.Forms.TextBox
        Me.TxtIdResponsable = New System.Windows.Forms.TextBox
        Me.TxtIdNumero = New System.Windows.Forms.TextBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.DGVAplicar = New System.Windows.Forms.DataGridView
        Me.IdAnticipoDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdAnticipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RutProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Monto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonImprimir1 = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.PanelTotales.SuspendLayout()
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVAplicar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.TxtEstado)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(866, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(192, 149)
        Me.Panel1.TabIndex = 143
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(167, 16)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 134
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(167, 45)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 133
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(77, 45)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 132
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(77, 16)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstado.TabIndex = 130
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        '
        'PanelTotales
        '
        Me.PanelTotales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTotales.Controls.Add(Me.TxtNotas)
        Me.PanelTotales.Controls.Add(Me.Label13)
        Me.PanelTotales.Controls.Add(Me.Label11)
        Me.PanelTotales.Controls.Add(Me.TxtMontoPagado)
        Me.PanelTotales.Location = New System.Drawing.Point(6, 439)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(1053, 55)
        Me.PanelTotales.TabIndex = 142
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(46, 8)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(813, 44)
        Me.TxtNotas.TabIndex = 151
        Me.TxtNotas.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 150
        Me.Label13.Text = "Notas"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(883, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Monto Pagado"
        '
        'TxtMontoPagado
        '
        Me.TxtMontoPagado.Location = New System.Drawing.Point(886, 28)
        Me.TxtMontoPagado.MaxLength = 15
        Me.TxtMontoPagado.Name = "TxtMontoPagado"
        Me.TxtMontoPagado.ReadOnly = True
        Me.TxtMontoPagado.Size = New System.Drawing.Size(85, 20)
        Me.TxtMontoPagado.TabIndex = 33
        Me.TxtMontoPagado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(660, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(78, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Monto Anticipo"
        '
        'TxtMontoAnticipo
        '
        Me.TxtMontoAnticipo.Location = New System.Drawing.Point(754, 69)
        Me.TxtMontoAnticipo.MaxLength = 15
        Me.TxtMontoAnticipo.Name = "TxtMontoAnticipo"
        Me.TxtMontoAnticipo.Size = New System.Drawing.Size(85, 20)
        Me.TxtMontoAnticipo.TabIndex = 34
        Me.TxtMontoAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(660, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Monto Pendiente"
        '
        'TxtMontoPendiente
        '
        Me.TxtMontoPendiente.Location = New System.Drawing.Point(754, 40)
        Me.TxtMontoPendiente.MaxLength = 15
        Me.TxtMontoPendiente.Name = "TxtMontoPendiente"
        Me.TxtMontoPendiente.ReadOnly = True
        Me.TxtMontoPendiente.Size = New System.Drawing.Size(85, 20)
        Me.TxtMontoPendiente.TabIndex = 1
        Me.TxtMontoPendiente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(894, 56)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 128
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(581, 56)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 134
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(507, 56)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 133
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelRecursos
        '
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(982, 237)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(77, 196)
        Me.PanelRecursos.TabIndex = 141
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(5, 68)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 10
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(5, 42)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 9
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(4, 16)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 8
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaNumero)
        Me.PanelCabeza.Controls.Add(Me.Label24)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtMontoAnticipo)
        Me.PanelCabeza.Controls.Add(Me.ComboTipo)
        Me.PanelCabeza.Controls.Add(Me.TxtNumero)
        Me.PanelCabeza.Controls.Add(Me.Label23)
        Me.PanelCabeza.Controls.Add(Me.TxtResponsable)
        Me.PanelCabeza.Controls.Add(Me.TxtMontoPendiente)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaResponsable)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.TxtRutResponsable)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaPago)
        Me.PanelCabeza.Controls.Add(Me.DTPFecha)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtNroAnticipo)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdAnticipo)
        Me.PanelCabeza.Controls.Add(Me.TxtIdResponsable)
        Me.PanelCabeza.Controls.Add(Me.TxtIdNumero)
        Me.PanelCabeza.Location = New System.Drawing.Point(4, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(856, 150)
        Me.PanelCabeza.TabIndex = 140
        '
        'ButtonAyudaNumero
        '
        Me.ButtonAyudaNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaNumero.Location = New System.Drawing.Point(621, 69)
        Me.ButtonAyudaNumero.Name = "ButtonAyudaNumero"
        Me.ButtonAyudaNumero.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaNumero.TabIndex = 152
        Me.ButtonAyudaNumero.Text = "?"
        Me.ButtonAyudaNumero.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(458, 43)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(28, 13)
        Me.Label24.TabIndex = 151
        Me.Label24.Text = "Tipo"
        '
        'ComboTipo
        '
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(525, 39)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(114, 21)
        Me.ComboTipo.TabIndex = 7
        '
        'TxtNumero
        '
        Me.TxtNumero.Location = New System.Drawing.Point(525, 69)
        Me.TxtNumero.MaxLength = 15
        Me.TxtNumero.Name = "TxtNumero"
        Me.TxtNumero.ReadOnly = True
        Me.TxtNumero.Size = New System.Drawing.Size(91, 20)
        Me.TxtNumero.TabIndex = 11
        Me.TxtNumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(458, 71)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 13)
        Me.Label23.TabIndex = 149
        Me.Label23.Text = "Numero"
        '
        'TxtResponsable
        '
        Me.TxtResponsable.Location = New System.Drawing.Point(209, 41)
        Me.TxtResponsable.MaxLength = 100
        Me.TxtResponsable.Name = "TxtResponsable"
        Me.TxtResponsable.ReadOnly = True
        Me.TxtResponsable.Size = New System.Drawing.Size(228, 20)
        Me.TxtResponsable.TabIndex = 139
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(185, 68)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 5
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'ButtonAyudaResponsable
        '
        Me.ButtonAyudaResponsable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaResponsable.Location = New System.Drawing.Point(185, 39)
        Me.ButtonAyudaResponsable.Name = "ButtonAyudaResponsable"
        Me.ButtonAyudaResponsable.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaResponsable.TabIndex = 6
        Me.ButtonAyudaResponsable.Text = "?"
        Me.ButtonAyudaResponsable.UseVisualStyleBackColor = True
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(209, 69)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(228, 20)
        Me.TxtNombre.TabIndex = 132
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(83, 69)
        Me.TxtRut.MaxLength = 15
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(96, 20)
        Me.TxtRut.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Prov.Rut"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(74, 69)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer.TabIndex = 131
        Me.TxtIdPer.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Responsable"
        '
        'TxtRutResponsable
        '
        Me.TxtRutResponsable.Location = New System.Drawing.Point(85, 40)
        Me.TxtRutResponsable.Name = "TxtRutResponsable"
        Me.TxtRutResponsable.Size = New System.Drawing.Size(94, 20)
        Me.TxtRutResponsable.TabIndex = 3
        '
        'DTPFechaPago
        '
        Me.DTPFechaPago.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaPago.Location = New System.Drawing.Point(525, 14)
        Me.DTPFechaPago.Name = "DTPFechaPago"
        Me.DTPFechaPago.Size = New System.Drawing.Size(114, 20)
        Me.DTPFechaPago.TabIndex = 2
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(323, 13)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(114, 20)
        Me.DTPFecha.TabIndex = 1
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(754, 13)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtObra.TabIndex = 50
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(683, 17)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 49
        Me.LabelObra.Text = "Obra"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(83, 101)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(556, 20)
        Me.TxtDescripcion.TabIndex = 8
        '
        'TxtNroAnticipo
        '
        Me.TxtNroAnticipo.Enabled = False
        Me.TxtNroAnticipo.Location = New System.Drawing.Point(85, 14)
        Me.TxtNroAnticipo.MaxLength = 15
        Me.TxtNroAnticipo.Name = "TxtNroAnticipo"
        Me.TxtNroAnticipo.ReadOnly = True
        Me.TxtNroAnticipo.Size = New System.Drawing.Size(94, 20)
        Me.TxtNroAnticipo.TabIndex = 0
        Me.TxtNroAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 104)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Descripcion"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(247, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "F.Emision"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(458, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "F.Pago"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero"
        '
        'TxtIdAnticipo
        '
        Me.TxtIdAnticipo.Location = New System.Drawing.Point(76, 14)
        Me.TxtIdAnticipo.Name = "TxtIdAnticipo"
        Me.TxtIdAnticipo.ReadOnly = True
        Me.TxtIdAnticipo.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAnticipo.TabIndex = 125
        Me.TxtIdAnticipo.Visible = False
        '
        'TxtIdResponsable
        '
        Me.TxtIdResponsable.Location = New System.Drawing.Point(73, 40)
        Me.TxtIdResponsable.Name = "TxtIdResponsable"
        Me.TxtIdResponsable.ReadOnly = True
        Me.TxtIdResponsable.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdResponsable.TabIndex = 141
        Me.TxtIdResponsable.Visible = False
        '
        'TxtIdNumero
        '
        Me.TxtIdNumero.Location = New System.Drawing.Point(517, 69)
        Me.TxtIdNumero.MaxLength = 15
        Me.TxtIdNumero.Name = "TxtIdNumero"
        Me.TxtIdNumero.ReadOnly = True
        Me.TxtIdNumero.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdNumero.TabIndex = 153
        Me.TxtIdNumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdNumero.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(25, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 139
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(104, 56)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 131
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(174, 56)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(112, 20)
        Me.ButtonImprimir.TabIndex = 132
        Me.ButtonImprimir.Text = "Imprimir Solicitud"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(29, 56)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 130
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(768, 56)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 129
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(964, 56)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 127
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DGVAplicar
        '
        Me.DGVAplicar.AllowUserToAddRows = False
        Me.DGVAplicar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVAplicar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAplicar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAnticipoDet, Me.IdAnticipo, Me.IdCabeza, Me.IdPer, Me.RutProveedor, Me.Proveedor, Me.TipoDoc, Me.NroDoc, Me.TotalDoc, Me.Monto})
        Me.DGVAplicar.Location = New System.Drawing.Point(6, 237)
        Me.DGVAplicar.Name = "DGVAplicar"
        Me.DGVAplicar.ReadOnly = True
        Me.DGVAplicar.Size = New System.Drawing.Size(971, 196)
        Me.DGVAplicar.TabIndex = 126
        '
        'IdAnticipoDet
        '
        Me.IdAnticipoDet.DataPropertyName = "IdAnticipoDet"
        Me.IdAnticipoDet.HeaderText = "IdAnticipoDet"
        Me.IdAnticipoDet.Name = "IdAnticipoDet"
        Me.IdAnticipoDet.ReadOnly = True
        Me.IdAnticipoDet.Visible = False
        '
        'IdAnticipo
        '
        Me.IdAnticipo.DataPropertyName = "IdAnticipo"
        Me.IdAnticipo.HeaderText = "IdAnticipo"
        Me.IdAnticipo.Name = "IdAnticipo"
        Me.IdAnticipo.ReadOnly = True
        Me.IdAnticipo.Visible = False
        '
        'IdCabeza
        '
        Me.IdCabeza.DataPropertyName = "IdCabeza"
        Me.IdCabeza.HeaderText = "IdCabeza"
        Me.IdCabeza.Name = "IdCabeza"
        Me.IdCabeza.ReadOnly = True
        Me.IdCabeza.Visible = False
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'RutProveedor
        '
        Me.RutProveedor.DataPropertyName = "RutProveedor"
        Me.RutProveedor.HeaderText = "Rut Proveedor"
        Me.RutProveedor.Name = "RutProveedor"
        Me.RutProveedor.ReadOnly = True
        '
        'Proveedor
        '
        Me.Proveedor.DataPropertyName = "NombreProveedor"
        Me.Proveedor.HeaderText = "Proveedor"
        Me.Proveedor.Name = "Proveedor"
        Me.Proveedor.ReadOnly = True
        Me.Proveedor.Width = 380
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo Doc."
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        Me.TipoDoc.Width = 120
        '
        'NroDoc
        '
        Me.NroDoc.DataPropertyName = "NroDoc"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NroDoc.DefaultCellStyle = DataGridViewCellStyle1
        Me.NroDoc.HeaderText = "NºDoc."
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        '
        'TotalDoc
        '
        Me.TotalDoc.DataPropertyName = "TotalDoc"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.TotalDoc.DefaultCellStyle = DataGridViewCellStyle3
        Me.TotalDoc.HeaderText = "Total Doc."
        Me.TotalDoc.Name = "TotalDoc"
        Me.TotalDoc.ReadOnly = True
        '
        'Monto
        '
        Me.Monto.DataPropertyName = "Monto"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N0"
        Me.Monto.DefaultCellStyle = DataGridViewCellStyle2
        Me.Monto.HeaderText = "Monto"
        Me.Monto.Name = "Monto"
        Me.Monto.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(747, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(247, 23)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "Anticipo Proveedor Edición"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(0, 500)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1071, 29)
        Me.PictureBox4.TabIndex = 138
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1071, 29)
        Me.PictureBox3.TabIndex = 137
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1071, 76)
        Me.PictureBox2.TabIndex = 136
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir1
        '
        Me.ButtonImprimir1.Location = New System.Drawing.Point(292, 56)
        Me.ButtonImprimir1.Name = "ButtonImprimir1"
        Me.ButtonImprimir1.Size = New System.Drawing.Size(112, 20)
        Me.ButtonImprimir1.TabIndex = 144
        Me.ButtonImprimir1.Text = "Imprimir Aplicacion"
        Me.ButtonImprimir1.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1007, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormEDocAnticipo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1068, 527)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonImprimir1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.DGVAplicar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEDocAnticipo"
        Me.Text = "Anticipo Proveedor"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVAplicar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonEstado As System.Windows.Forms.Button
    Friend WithEvents ButtonAprobado As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelTotales As System.Windows.Forms.Panel
    Friend WithEvents TxtNotas As System.Windows.Forms.RichTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtMontoAnticipo As System.Windows.Forms.TextBox
    Friend WithEvents TxtMontoPagado As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtMontoPendiente As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEnviar As System.Windows.Forms.Button
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents PanelRecursos As System.Windows.Forms.Panel
    Friend WithEvents ButtonRecBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonRecEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonRecNueva As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtResponsable As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPersona As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaResponsable As System.Windows.Forms.Button
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtRutResponsable As System.Windows.Forms.TextBox
    Friend WithEvents DTPFechaPago As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroAnticipo As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtIdAnticipo As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdResponsable As System.Windows.Forms.TextBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents DGVAplicar As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyudaNumero As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir1 As System.Windows.Forms.Button
    Friend WithEvents TxtIdNumero As System.Windows.Forms.TextBox
    Friend WithEvents IdAnticipoDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnticipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RutProveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Monto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
End Class
