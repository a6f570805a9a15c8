<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVISeguimientoE
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.LabelIdSeg = New System.Windows.Forms.Label()
        Me.TxtIdSeg = New System.Windows.Forms.TextBox()
        Me.LabelCodProy = New System.Windows.Forms.Label()
        Me.TxtCodProy = New System.Windows.Forms.TextBox()
        Me.LabelEstado = New System.Windows.Forms.Label()
        Me.ComboEstado = New System.Windows.Forms.ComboBox()
        Me.LabelNombre = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.LabelContacto = New System.Windows.Forms.Label()
        Me.TxtContacto = New System.Windows.Forms.TextBox()
        Me.LabelDireccion = New System.Windows.Forms.Label()
        Me.TxtDireccion = New System.Windows.Forms.TextBox()
        Me.LabelTelefono1 = New System.Windows.Forms.Label()
        Me.TxtTelefono1 = New System.Windows.Forms.TextBox()
        Me.LabelTelefono2 = New System.Windows.Forms.Label()
        Me.TxtTelefono2 = New System.Windows.Forms.TextBox()
        Me.LabelCelular = New System.Windows.Forms.Label()
        Me.TxtCelular = New System.Windows.Forms.TextBox()
        Me.LabelEMail = New System.Windows.Forms.Label()
        Me.TxtEMail = New System.Windows.Forms.TextBox()
        Me.LabelMedioInf = New System.Windows.Forms.Label()
        Me.TxtMedioInf = New System.Windows.Forms.TextBox()
        Me.LabelInterezadoEn = New System.Windows.Forms.Label()
        Me.TxtInterezadoEn = New System.Windows.Forms.TextBox()
        Me.LabelNotas = New System.Windows.Forms.Label()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.LabelActividades = New System.Windows.Forms.Label()
        Me.DGVActividades = New System.Windows.Forms.DataGridView()
        Me.IdSegDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FAgendada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Responsable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Actividad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Compromiso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoLin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelFecha = New System.Windows.Forms.Label()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.TxtHora = New System.Windows.Forms.TextBox()
        Me.LabelFAgendada = New System.Windows.Forms.Label()
        Me.DTPFAgendada = New System.Windows.Forms.DateTimePicker()
        Me.LabelResponsable = New System.Windows.Forms.Label()
        Me.TxtResponsable = New System.Windows.Forms.TextBox()
        Me.LabelEstadoLin = New System.Windows.Forms.Label()
        Me.ComboEstadoLin = New System.Windows.Forms.ComboBox()
        Me.LabelActividad = New System.Windows.Forms.Label()
        Me.TxtActividad = New System.Windows.Forms.TextBox()
        Me.LabelCompromiso = New System.Windows.Forms.Label()
        Me.TxtCompromiso = New System.Windows.Forms.TextBox()
        Me.TxtIdSegDet = New System.Windows.Forms.TextBox()
        Me.ButtonNuevaAct = New System.Windows.Forms.Button()
        Me.ButtonGrabarAct = New System.Windows.Forms.Button()
        Me.ButtonEliminarAct = New System.Windows.Forms.Button()
        CType(Me.DGVActividades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 12)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 0
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(101, 12)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.TabIndex = 1
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'LabelIdSeg
        '
        Me.LabelIdSeg.Location = New System.Drawing.Point(12, 50)
        Me.LabelIdSeg.Name = "LabelIdSeg"
        Me.LabelIdSeg.AutoSize = True
        Me.LabelIdSeg.TabIndex = 2
        Me.LabelIdSeg.Text = "Nº"
        '
        'TxtIdSeg
        '
        Me.TxtIdSeg.Location = New System.Drawing.Point(100, 47)
        Me.TxtIdSeg.Name = "TxtIdSeg"
        Me.TxtIdSeg.Size = New System.Drawing.Size(80, 20)
        Me.TxtIdSeg.TabIndex = 3
        Me.TxtIdSeg.ReadOnly = True
        '
        'LabelCodProy
        '
        Me.LabelCodProy.Location = New System.Drawing.Point(190, 50)
        Me.LabelCodProy.Name = "LabelCodProy"
        Me.LabelCodProy.AutoSize = True
        Me.LabelCodProy.TabIndex = 4
        Me.LabelCodProy.Text = "CodProy"
        '
        'TxtCodProy
        '
        Me.TxtCodProy.Location = New System.Drawing.Point(240, 47)
        Me.TxtCodProy.Name = "TxtCodProy"
        Me.TxtCodProy.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodProy.TabIndex = 5
        Me.TxtCodProy.ReadOnly = True
        '
        'LabelEstado
        '
        Me.LabelEstado.Location = New System.Drawing.Point(12, 76)
        Me.LabelEstado.Name = "LabelEstado"
        Me.LabelEstado.AutoSize = True
        Me.LabelEstado.TabIndex = 6
        Me.LabelEstado.Text = "Estado"
        '
        'ComboEstado
        '
        Me.ComboEstado.Location = New System.Drawing.Point(100, 73)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(120, 21)
        Me.ComboEstado.TabIndex = 7
        Me.ComboEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelNombre
        '
        Me.LabelNombre.Location = New System.Drawing.Point(12, 105)
        Me.LabelNombre.Name = "LabelNombre"
        Me.LabelNombre.AutoSize = True
        Me.LabelNombre.TabIndex = 8
        Me.LabelNombre.Text = "Cliente"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(100, 102)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(240, 20)
        Me.TxtNombre.TabIndex = 9
        '
        'LabelContacto
        '
        Me.LabelContacto.Location = New System.Drawing.Point(12, 131)
        Me.LabelContacto.Name = "LabelContacto"
        Me.LabelContacto.AutoSize = True
        Me.LabelContacto.TabIndex = 10
        Me.LabelContacto.Text = "Contacto"
        '
        'TxtContacto
        '
        Me.TxtContacto.Location = New System.Drawing.Point(100, 128)
        Me.TxtContacto.Name = "TxtContacto"
        Me.TxtContacto.Size = New System.Drawing.Size(240, 20)
        Me.TxtContacto.TabIndex = 11
        '
        'LabelDireccion
        '
        Me.LabelDireccion.Location = New System.Drawing.Point(12, 157)
        Me.LabelDireccion.Name = "LabelDireccion"
        Me.LabelDireccion.AutoSize = True
        Me.LabelDireccion.TabIndex = 12
        Me.LabelDireccion.Text = "Dirección"
        '
        'TxtDireccion
        '
        Me.TxtDireccion.Location = New System.Drawing.Point(100, 154)
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(240, 20)
        Me.TxtDireccion.TabIndex = 13
        '
        'LabelTelefono1
        '
        Me.LabelTelefono1.Location = New System.Drawing.Point(12, 183)
        Me.LabelTelefono1.Name = "LabelTelefono1"
        Me.LabelTelefono1.AutoSize = True
        Me.LabelTelefono1.TabIndex = 14
        Me.LabelTelefono1.Text = "Teléfono 1"
        '
        'TxtTelefono1
        '
        Me.TxtTelefono1.Location = New System.Drawing.Point(100, 180)
        Me.TxtTelefono1.Name = "TxtTelefono1"
        Me.TxtTelefono1.Size = New System.Drawing.Size(240, 20)
        Me.TxtTelefono1.TabIndex = 15
        '
        'LabelTelefono2
        '
        Me.LabelTelefono2.Location = New System.Drawing.Point(12, 209)
        Me.LabelTelefono2.Name = "LabelTelefono2"
        Me.LabelTelefono2.AutoSize = True
        Me.LabelTelefono2.TabIndex = 16
        Me.LabelTelefono2.Text = "Teléfono 2"
        '
        'TxtTelefono2
        '
        Me.TxtTelefono2.Location = New System.Drawing.Point(100, 206)
        Me.TxtTelefono2.Name = "TxtTelefono2"
        Me.TxtTelefono2.Size = New System.Drawing.Size(240, 20)
        Me.TxtTelefono2.TabIndex = 17
        '
        'LabelCelular
        '
        Me.LabelCelular.Location = New System.Drawing.Point(12, 235)
        Me.LabelCelular.Name = "LabelCelular"
        Me.LabelCelular.AutoSize = True
        Me.LabelCelular.TabIndex = 18
        Me.LabelCelular.Text = "Celular"
        '
        'TxtCelular
        '
        Me.TxtCelular.Location = New System.Drawing.Point(100, 232)
        Me.TxtCelular.Name = "TxtCelular"
        Me.TxtCelular.Size = New System.Drawing.Size(240, 20)
        Me.TxtCelular.TabIndex = 19
        '
        'LabelEMail
        '
        Me.LabelEMail.Location = New System.Drawing.Point(12, 261)
        Me.LabelEMail.Name = "LabelEMail"
        Me.LabelEMail.AutoSize = True
        Me.LabelEMail.TabIndex = 20
        Me.LabelEMail.Text = "E-Mail"
        '
        'TxtEMail
        '
        Me.TxtEMail.Location = New System.Drawing.Point(100, 258)
        Me.TxtEMail.Name = "TxtEMail"
        Me.TxtEMail.Size = New System.Drawing.Size(240, 20)
        Me.TxtEMail.TabIndex = 21
        '
        'LabelMedioInf
        '
        Me.LabelMedioInf.Location = New System.Drawing.Point(12, 287)
        Me.LabelMedioInf.Name = "LabelMedioInf"
        Me.LabelMedioInf.AutoSize = True
        Me.LabelMedioInf.TabIndex = 22
        Me.LabelMedioInf.Text = "Medio Inf."
        '
        'TxtMedioInf
        '
        Me.TxtMedioInf.Location = New System.Drawing.Point(100, 284)
        Me.TxtMedioInf.Name = "TxtMedioInf"
        Me.TxtMedioInf.Size = New System.Drawing.Size(240, 20)
        Me.TxtMedioInf.TabIndex = 23
        '
        'LabelInterezadoEn
        '
        Me.LabelInterezadoEn.Location = New System.Drawing.Point(12, 313)
        Me.LabelInterezadoEn.Name = "LabelInterezadoEn"
        Me.LabelInterezadoEn.AutoSize = True
        Me.LabelInterezadoEn.TabIndex = 24
        Me.LabelInterezadoEn.Text = "Interesado en"
        '
        'TxtInterezadoEn
        '
        Me.TxtInterezadoEn.Location = New System.Drawing.Point(100, 310)
        Me.TxtInterezadoEn.Name = "TxtInterezadoEn"
        Me.TxtInterezadoEn.Size = New System.Drawing.Size(240, 20)
        Me.TxtInterezadoEn.TabIndex = 25
        '
        'LabelNotas
        '
        Me.LabelNotas.Location = New System.Drawing.Point(12, 339)
        Me.LabelNotas.Name = "LabelNotas"
        Me.LabelNotas.AutoSize = True
        Me.LabelNotas.TabIndex = 26
        Me.LabelNotas.Text = "Notas"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(100, 336)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(240, 60)
        Me.TxtNotas.TabIndex = 27
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'LabelActividades
        '
        Me.LabelActividades.Location = New System.Drawing.Point(360, 17)
        Me.LabelActividades.Name = "LabelActividades"
        Me.LabelActividades.AutoSize = True
        Me.LabelActividades.TabIndex = 28
        Me.LabelActividades.Text = "Actividades"
        '
        'DGVActividades
        '
        Me.DGVActividades.Location = New System.Drawing.Point(360, 47)
        Me.DGVActividades.Name = "DGVActividades"
        Me.DGVActividades.Size = New System.Drawing.Size(560, 250)
        Me.DGVActividades.TabIndex = 29
        Me.DGVActividades.AllowUserToAddRows = False
        Me.DGVActividades.AllowUserToDeleteRows = False
        Me.DGVActividades.ReadOnly = True
        Me.DGVActividades.BackgroundColor = System.Drawing.Color.White
        Me.DGVActividades.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVActividades.RowTemplate.Height = 15
        Me.DGVActividades.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVActividades.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdSegDet, Me.Fecha, Me.Hora, Me.FAgendada, Me.Responsable, Me.Actividad, Me.Compromiso, Me.EstadoLin})
        '
        'IdSegDet
        '
        Me.IdSegDet.DataPropertyName = "IdSegDet"
        Me.IdSegDet.HeaderText = "Id"
        Me.IdSegDet.Name = "IdSegDet"
        Me.IdSegDet.Visible = False
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Width = 75
        '
        'Hora
        '
        Me.Hora.DataPropertyName = "Hora"
        Me.Hora.HeaderText = "Hora"
        Me.Hora.Name = "Hora"
        Me.Hora.Width = 45
        '
        'FAgendada
        '
        Me.FAgendada.DataPropertyName = "FAgendada"
        Me.FAgendada.HeaderText = "Agendada"
        Me.FAgendada.Name = "FAgendada"
        Me.FAgendada.Width = 75
        '
        'Responsable
        '
        Me.Responsable.DataPropertyName = "Responsable"
        Me.Responsable.HeaderText = "Responsable"
        Me.Responsable.Name = "Responsable"
        Me.Responsable.Width = 80
        '
        'Actividad
        '
        Me.Actividad.DataPropertyName = "Actividad"
        Me.Actividad.HeaderText = "Actividad"
        Me.Actividad.Name = "Actividad"
        Me.Actividad.Width = 130
        '
        'Compromiso
        '
        Me.Compromiso.DataPropertyName = "Compromiso"
        Me.Compromiso.HeaderText = "Compromiso"
        Me.Compromiso.Name = "Compromiso"
        Me.Compromiso.Width = 100
        '
        'EstadoLin
        '
        Me.EstadoLin.DataPropertyName = "EstadoLin"
        Me.EstadoLin.HeaderText = "Estado"
        Me.EstadoLin.Name = "EstadoLin"
        Me.EstadoLin.Width = 70
        '
        'LabelFecha
        '
        Me.LabelFecha.Location = New System.Drawing.Point(360, 308)
        Me.LabelFecha.Name = "LabelFecha"
        Me.LabelFecha.AutoSize = True
        Me.LabelFecha.TabIndex = 30
        Me.LabelFecha.Text = "Fecha"
        '
        'DTPFecha
        '
        Me.DTPFecha.Location = New System.Drawing.Point(430, 305)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(100, 20)
        Me.DTPFecha.TabIndex = 31
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'TxtHora
        '
        Me.TxtHora.Location = New System.Drawing.Point(535, 305)
        Me.TxtHora.Name = "TxtHora"
        Me.TxtHora.Size = New System.Drawing.Size(50, 20)
        Me.TxtHora.TabIndex = 32
        '
        'LabelFAgendada
        '
        Me.LabelFAgendada.Location = New System.Drawing.Point(595, 308)
        Me.LabelFAgendada.Name = "LabelFAgendada"
        Me.LabelFAgendada.AutoSize = True
        Me.LabelFAgendada.TabIndex = 33
        Me.LabelFAgendada.Text = "Agendada"
        '
        'DTPFAgendada
        '
        Me.DTPFAgendada.Location = New System.Drawing.Point(655, 305)
        Me.DTPFAgendada.Name = "DTPFAgendada"
        Me.DTPFAgendada.Size = New System.Drawing.Size(100, 20)
        Me.DTPFAgendada.TabIndex = 34
        Me.DTPFAgendada.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelResponsable
        '
        Me.LabelResponsable.Location = New System.Drawing.Point(360, 334)
        Me.LabelResponsable.Name = "LabelResponsable"
        Me.LabelResponsable.AutoSize = True
        Me.LabelResponsable.TabIndex = 35
        Me.LabelResponsable.Text = "Responsable"
        '
        'TxtResponsable
        '
        Me.TxtResponsable.Location = New System.Drawing.Point(430, 331)
        Me.TxtResponsable.Name = "TxtResponsable"
        Me.TxtResponsable.Size = New System.Drawing.Size(155, 20)
        Me.TxtResponsable.TabIndex = 36
        '
        'LabelEstadoLin
        '
        Me.LabelEstadoLin.Location = New System.Drawing.Point(595, 334)
        Me.LabelEstadoLin.Name = "LabelEstadoLin"
        Me.LabelEstadoLin.AutoSize = True
        Me.LabelEstadoLin.TabIndex = 37
        Me.LabelEstadoLin.Text = "Estado"
        '
        'ComboEstadoLin
        '
        Me.ComboEstadoLin.Location = New System.Drawing.Point(655, 331)
        Me.ComboEstadoLin.Name = "ComboEstadoLin"
        Me.ComboEstadoLin.Size = New System.Drawing.Size(100, 21)
        Me.ComboEstadoLin.TabIndex = 38
        Me.ComboEstadoLin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelActividad
        '
        Me.LabelActividad.Location = New System.Drawing.Point(360, 360)
        Me.LabelActividad.Name = "LabelActividad"
        Me.LabelActividad.AutoSize = True
        Me.LabelActividad.TabIndex = 39
        Me.LabelActividad.Text = "Actividad"
        '
        'TxtActividad
        '
        Me.TxtActividad.Location = New System.Drawing.Point(430, 357)
        Me.TxtActividad.Name = "TxtActividad"
        Me.TxtActividad.Size = New System.Drawing.Size(325, 20)
        Me.TxtActividad.TabIndex = 40
        '
        'LabelCompromiso
        '
        Me.LabelCompromiso.Location = New System.Drawing.Point(360, 386)
        Me.LabelCompromiso.Name = "LabelCompromiso"
        Me.LabelCompromiso.AutoSize = True
        Me.LabelCompromiso.TabIndex = 41
        Me.LabelCompromiso.Text = "Compromiso"
        '
        'TxtCompromiso
        '
        Me.TxtCompromiso.Location = New System.Drawing.Point(430, 383)
        Me.TxtCompromiso.Name = "TxtCompromiso"
        Me.TxtCompromiso.Size = New System.Drawing.Size(325, 20)
        Me.TxtCompromiso.TabIndex = 42
        '
        'TxtIdSegDet
        '
        Me.TxtIdSegDet.Location = New System.Drawing.Point(765, 305)
        Me.TxtIdSegDet.Name = "TxtIdSegDet"
        Me.TxtIdSegDet.Size = New System.Drawing.Size(60, 20)
        Me.TxtIdSegDet.TabIndex = 43
        Me.TxtIdSegDet.ReadOnly = True
        '
        'ButtonNuevaAct
        '
        Me.ButtonNuevaAct.Location = New System.Drawing.Point(765, 331)
        Me.ButtonNuevaAct.Name = "ButtonNuevaAct"
        Me.ButtonNuevaAct.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevaAct.TabIndex = 44
        Me.ButtonNuevaAct.Text = "Nueva"
        Me.ButtonNuevaAct.UseVisualStyleBackColor = True
        '
        'ButtonGrabarAct
        '
        Me.ButtonGrabarAct.Location = New System.Drawing.Point(765, 357)
        Me.ButtonGrabarAct.Name = "ButtonGrabarAct"
        Me.ButtonGrabarAct.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabarAct.TabIndex = 45
        Me.ButtonGrabarAct.Text = "Grabar Act."
        Me.ButtonGrabarAct.UseVisualStyleBackColor = True
        '
        'ButtonEliminarAct
        '
        Me.ButtonEliminarAct.Location = New System.Drawing.Point(765, 383)
        Me.ButtonEliminarAct.Name = "ButtonEliminarAct"
        Me.ButtonEliminarAct.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminarAct.TabIndex = 46
        Me.ButtonEliminarAct.Text = "Eliminar Act."
        Me.ButtonEliminarAct.UseVisualStyleBackColor = True
        '
        'FormVISeguimientoE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 425)
        Me.Controls.Add(Me.ButtonEliminarAct)
        Me.Controls.Add(Me.ButtonGrabarAct)
        Me.Controls.Add(Me.ButtonNuevaAct)
        Me.Controls.Add(Me.TxtIdSegDet)
        Me.Controls.Add(Me.TxtCompromiso)
        Me.Controls.Add(Me.LabelCompromiso)
        Me.Controls.Add(Me.TxtActividad)
        Me.Controls.Add(Me.LabelActividad)
        Me.Controls.Add(Me.ComboEstadoLin)
        Me.Controls.Add(Me.LabelEstadoLin)
        Me.Controls.Add(Me.TxtResponsable)
        Me.Controls.Add(Me.LabelResponsable)
        Me.Controls.Add(Me.DTPFAgendada)
        Me.Controls.Add(Me.LabelFAgendada)
        Me.Controls.Add(Me.TxtHora)
        Me.Controls.Add(Me.DTPFecha)
        Me.Controls.Add(Me.LabelFecha)
        Me.Controls.Add(Me.DGVActividades)
        Me.Controls.Add(Me.LabelActividades)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.LabelNotas)
        Me.Controls.Add(Me.TxtInterezadoEn)
        Me.Controls.Add(Me.LabelInterezadoEn)
        Me.Controls.Add(Me.TxtMedioInf)
        Me.Controls.Add(Me.LabelMedioInf)
        Me.Controls.Add(Me.TxtEMail)
        Me.Controls.Add(Me.LabelEMail)
        Me.Controls.Add(Me.TxtCelular)
        Me.Controls.Add(Me.LabelCelular)
        Me.Controls.Add(Me.TxtTelefono2)
        Me.Controls.Add(Me.LabelTelefono2)
        Me.Controls.Add(Me.TxtTelefono1)
        Me.Controls.Add(Me.LabelTelefono1)
        Me.Controls.Add(Me.TxtDireccion)
        Me.Controls.Add(Me.LabelDireccion)
        Me.Controls.Add(Me.TxtContacto)
        Me.Controls.Add(Me.LabelContacto)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LabelNombre)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.LabelEstado)
        Me.Controls.Add(Me.TxtCodProy)
        Me.Controls.Add(Me.LabelCodProy)
        Me.Controls.Add(Me.TxtIdSeg)
        Me.Controls.Add(Me.LabelIdSeg)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Name = "FormVISeguimientoE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seguimiento de Clientes"
        CType(Me.DGVActividades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents LabelIdSeg As System.Windows.Forms.Label
    Friend WithEvents TxtIdSeg As System.Windows.Forms.TextBox
    Friend WithEvents LabelCodProy As System.Windows.Forms.Label
    Friend WithEvents TxtCodProy As System.Windows.Forms.TextBox
    Friend WithEvents LabelEstado As System.Windows.Forms.Label
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents LabelNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LabelContacto As System.Windows.Forms.Label
    Friend WithEvents TxtContacto As System.Windows.Forms.TextBox
    Friend WithEvents LabelDireccion As System.Windows.Forms.Label
    Friend WithEvents TxtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents LabelTelefono1 As System.Windows.Forms.Label
    Friend WithEvents TxtTelefono1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTelefono2 As System.Windows.Forms.Label
    Friend WithEvents TxtTelefono2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCelular As System.Windows.Forms.Label
    Friend WithEvents TxtCelular As System.Windows.Forms.TextBox
    Friend WithEvents LabelEMail As System.Windows.Forms.Label
    Friend WithEvents TxtEMail As System.Windows.Forms.TextBox
    Friend WithEvents LabelMedioInf As System.Windows.Forms.Label
    Friend WithEvents TxtMedioInf As System.Windows.Forms.TextBox
    Friend WithEvents LabelInterezadoEn As System.Windows.Forms.Label
    Friend WithEvents TxtInterezadoEn As System.Windows.Forms.TextBox
    Friend WithEvents LabelNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents LabelActividades As System.Windows.Forms.Label
    Friend WithEvents DGVActividades As System.Windows.Forms.DataGridView
    Friend WithEvents IdSegDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FAgendada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Responsable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Actividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Compromiso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoLin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelFecha As System.Windows.Forms.Label
    Friend WithEvents DTPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtHora As System.Windows.Forms.TextBox
    Friend WithEvents LabelFAgendada As System.Windows.Forms.Label
    Friend WithEvents DTPFAgendada As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelResponsable As System.Windows.Forms.Label
    Friend WithEvents TxtResponsable As System.Windows.Forms.TextBox
    Friend WithEvents LabelEstadoLin As System.Windows.Forms.Label
    Friend WithEvents ComboEstadoLin As System.Windows.Forms.ComboBox
    Friend WithEvents LabelActividad As System.Windows.Forms.Label
    Friend WithEvents TxtActividad As System.Windows.Forms.TextBox
    Friend WithEvents LabelCompromiso As System.Windows.Forms.Label
    Friend WithEvents TxtCompromiso As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdSegDet As System.Windows.Forms.TextBox
    Friend WithEvents ButtonNuevaAct As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabarAct As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminarAct As System.Windows.Forms.Button
End Class
