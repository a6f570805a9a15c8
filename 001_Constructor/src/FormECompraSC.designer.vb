Partial Class FormECompraSC
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.PanelRecursos = New System.Windows.Forms.Panel
        Me.ButtonLlenarSRMult = New System.Windows.Forms.Button
        Me.ButtonLlenarPptoMult = New System.Windows.Forms.Button
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonRecEditar = New System.Windows.Forms.Button
        Me.ButtonRecNueva = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.cboSolicita = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtCambio = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button
        Me.TxtMoneda = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtEMail = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtFono = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtSolicita = New System.Windows.Forms.TextBox
        Me.DTPFechaVence = New System.Windows.Forms.DateTimePicker
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdSCotCabeza = New System.Windows.Forms.TextBox
        Me.TxtNroCotObra = New System.Windows.Forms.TextBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.DGVRecursos = New System.Windows.Forms.DataGridView
        Me.IdSCotDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.DGVProveedores = New System.Windows.Forms.DataGridView
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelProveedores = New System.Windows.Forms.Panel
        Me.ButtonProvBorrar = New System.Windows.Forms.Button
        Me.ButtonProvEditar = New System.Windows.Forms.Button
        Me.ButtonProvNueva = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstadoSC = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonProvPrecios = New System.Windows.Forms.Button
        Me.ButtonCuadroComparativo = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonCambiaEstado = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btn_enviarporrtalpp = New System.Windows.Forms.Button
        Me.btnBuscarProveedorPriririx = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.IdSCotCabezaProv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombrePer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FPlazo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FormaPago = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Iva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Atiende = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fono_Atiende = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cel_Atiende = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Email_Atiende = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdContacto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FPPlazo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Retiro = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVProveedores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProveedores.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(796, 56)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 122
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(497, 56)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 121
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(427, 56)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 120
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelRecursos
        '
        Me.PanelRecursos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonLlenarSRMult)
        Me.PanelRecursos.Controls.Add(Me.ButtonLlenarPptoMult)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1038, 238)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(77, 193)
        Me.PanelRecursos.TabIndex = 119
        '
        'ButtonLlenarSRMult
        '
        Me.ButtonLlenarSRMult.Location = New System.Drawing.Point(5, 149)
        Me.ButtonLlenarSRMult.Name = "ButtonLlenarSRMult"
        Me.ButtonLlenarSRMult.Size = New System.Drawing.Size(64, 37)
        Me.ButtonLlenarSRMult.TabIndex = 13
        Me.ButtonLlenarSRMult.Text = "Seleccion Mult.SR."
        Me.ButtonLlenarSRMult.UseVisualStyleBackColor = True
        '
        'ButtonLlenarPptoMult
        '
        Me.ButtonLlenarPptoMult.Location = New System.Drawing.Point(5, 106)
        Me.ButtonLlenarPptoMult.Name = "ButtonLlenarPptoMult"
        Me.ButtonLlenarPptoMult.Size = New System.Drawing.Size(64, 37)
        Me.ButtonLlenarPptoMult.TabIndex = 12
        Me.ButtonLlenarPptoMult.Text = "Seleccion Mult.Ppto."
        Me.ButtonLlenarPptoMult.UseVisualStyleBackColor = True
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(5, 66)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 10
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(5, 40)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 9
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(5, 14)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 8
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.cboSolicita)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.TxtCambio)
        Me.PanelCabeza.Controls.Add(Me.Label23)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMoneda)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.TxtEMail)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtFono)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.TxtSolicita)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaVence)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdSCotCabeza)
        Me.PanelCabeza.Controls.Add(Me.TxtNroCotObra)
        Me.PanelCabeza.Location = New System.Drawing.Point(2, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(741, 137)
        Me.PanelCabeza.TabIndex = 118
        '
        'cboSolicita
        '
        Me.cboSolicita.FormattingEnabled = True
        Me.cboSolicita.Location = New System.Drawing.Point(85, 36)
        Me.cboSolicita.Name = "cboSolicita"
        Me.cboSolicita.Size = New System.Drawing.Size(215, 21)
        Me.cboSolicita.TabIndex = 420
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(411, 85)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 419
        Me.Label22.Text = "Moneda"
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(459, 105)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(85, 20)
        Me.TxtCambio.TabIndex = 416
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(411, 108)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 418
        Me.Label23.Text = "Cambio"
        '
        'ButtonAyudaMoneda
        '
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(652, 82)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMoneda.TabIndex = 415
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(458, 82)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(188, 20)
        Me.TxtMoneda.TabIndex = 417
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "EMail Solicita"
        '
        'TxtEMail
        '
        Me.TxtEMail.Location = New System.Drawing.Point(85, 82)
        Me.TxtEMail.Name = "TxtEMail"
        Me.TxtEMail.Size = New System.Drawing.Size(320, 20)
        Me.TxtEMail.TabIndex = 128
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 127
        Me.Label7.Text = "Fono Solicita"
        '
        'TxtFono
        '
        Me.TxtFono.Location = New System.Drawing.Point(85, 59)
        Me.TxtFono.Name = "TxtFono"
        Me.TxtFono.Size = New System.Drawing.Size(320, 20)
        Me.TxtFono.TabIndex = 126
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Solicita"
        '
        'TxtSolicita
        '
        Me.TxtSolicita.Location = New System.Drawing.Point(306, 37)
        Me.TxtSolicita.Name = "TxtSolicita"
        Me.TxtSolicita.Size = New System.Drawing.Size(99, 20)
        Me.TxtSolicita.TabIndex = 3
        Me.TxtSolicita.Visible = False
        '
        'DTPFechaVence
        '
        Me.DTPFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVence.Location = New System.Drawing.Point(306, 13)
        Me.DTPFechaVence.Name = "DTPFechaVence"
        Me.DTPFechaVence.Size = New System.Drawing.Size(99, 20)
        Me.DTPFechaVence.TabIndex = 2
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(85, 13)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(106, 20)
        Me.DTPFEmision.TabIndex = 1
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(605, 37)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(113, 20)
        Me.TxtObra.TabIndex = 50
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(537, 40)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 49
        Me.LabelObra.Text = "Obra"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(85, 106)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(320, 20)
        Me.TxtDescripcion.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Descripcion"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "F.Emision"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(230, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "F.Vence"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(537, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero"
        '
        'TxtIdSCotCabeza
        '
        Me.TxtIdSCotCabeza.Location = New System.Drawing.Point(605, 13)
        Me.TxtIdSCotCabeza.Name = "TxtIdSCotCabeza"
        Me.TxtIdSCotCabeza.ReadOnly = True
        Me.TxtIdSCotCabeza.Size = New System.Drawing.Size(113, 20)
        Me.TxtIdSCotCabeza.TabIndex = 125
        Me.TxtIdSCotCabeza.Visible = False
        '
        'TxtNroCotObra
        '
        Me.TxtNroCotObra.Enabled = False
        Me.TxtNroCotObra.Location = New System.Drawing.Point(605, 12)
        Me.TxtNroCotObra.MaxLength = 15
        Me.TxtNroCotObra.Name = "TxtNroCotObra"
        Me.TxtNroCotObra.Size = New System.Drawing.Size(113, 20)
        Me.TxtNroCotObra.TabIndex = 0
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(23, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 117
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(83, 56)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 110
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(153, 56)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 111
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(12, 56)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 109
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(705, 56)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 107
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(31, 222)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 116
        Me.Label13.Text = "Recursos"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(866, 56)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 106
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdSCotDetalle, Me.IdRec, Me.Nombre, Me.Unidad, Me.UniEmbalaje, Me.Cantidad, Me.Notas})
        Me.DGVRecursos.Location = New System.Drawing.Point(2, 238)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.Size = New System.Drawing.Size(1026, 223)
        Me.DGVRecursos.TabIndex = 108
        '
        'IdSCotDetalle
        '
        Me.IdSCotDetalle.DataPropertyName = "IdSCotDetalle"
        Me.IdSCotDetalle.HeaderText = "IdSCotDetalle"
        Me.IdSCotDetalle.Name = "IdSCotDetalle"
        Me.IdSCotDetalle.ReadOnly = True
        Me.IdSCotDetalle.Visible = False
        Me.IdSCotDetalle.Width = 97
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.MinimumWidth = 80
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 80
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.FillWeight = 470.0!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 370
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.MinimumWidth = 50
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Visible = False
        Me.Unidad.Width = 50
        '
        'UniEmbalaje
        '
        Me.UniEmbalaje.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UniEmbalaje.DataPropertyName = "UniEmbalaje"
        Me.UniEmbalaje.HeaderText = "U.Emb."
        Me.UniEmbalaje.Name = "UniEmbalaje"
        Me.UniEmbalaje.ReadOnly = True
        Me.UniEmbalaje.Width = 50
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.MinimumWidth = 70
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 70
        '
        'Notas
        '
        Me.Notas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.MinimumWidth = 150
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(701, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(282, 23)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Solicitud de Cotizacion Edición"
        '
        'DGVProveedores
        '
        Me.DGVProveedores.AllowUserToAddRows = False
        Me.DGVProveedores.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVProveedores.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVProveedores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVProveedores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdSCotCabezaProv, Me.Rut, Me.NombrePer, Me.FPlazo, Me.FormaPago, Me.Neto, Me.Iva, Me.Total, Me.Atiende, Me.Email, Me.Fono_Atiende, Me.Cel_Atiende, Me.IdPer, Me.Email_Atiende, Me.Sucursal, Me.IdContacto, Me.FPPlazo, Me.Retiro, Me.Notas1})
        Me.DGVProveedores.Location = New System.Drawing.Point(2, 517)
        Me.DGVProveedores.Name = "DGVProveedores"
        Me.DGVProveedores.ReadOnly = True
        Me.DGVProveedores.Size = New System.Drawing.Size(1030, 147)
        Me.DGVProveedores.TabIndex = 123
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(31, 501)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "Proveedores"
        '
        'PanelProveedores
        '
        Me.PanelProveedores.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelProveedores.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelProveedores.Controls.Add(Me.ButtonProvBorrar)
        Me.PanelProveedores.Controls.Add(Me.ButtonProvEditar)
        Me.PanelProveedores.Controls.Add(Me.ButtonProvNueva)
        Me.PanelProveedores.Location = New System.Drawing.Point(1038, 517)
        Me.PanelProveedores.Name = "PanelProveedores"
        Me.PanelProveedores.Size = New System.Drawing.Size(77, 101)
        Me.PanelProveedores.TabIndex = 120
        '
        'ButtonProvBorrar
        '
        Me.ButtonProvBorrar.Location = New System.Drawing.Point(5, 66)
        Me.ButtonProvBorrar.Name = "ButtonProvBorrar"
        Me.ButtonProvBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonProvBorrar.TabIndex = 10
        Me.ButtonProvBorrar.Text = "Eliminar"
        Me.ButtonProvBorrar.UseVisualStyleBackColor = True
        '
        'ButtonProvEditar
        '
        Me.ButtonProvEditar.Location = New System.Drawing.Point(5, 40)
        Me.ButtonProvEditar.Name = "ButtonProvEditar"
        Me.ButtonProvEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonProvEditar.TabIndex = 9
        Me.ButtonProvEditar.Text = "Editar"
        Me.ButtonProvEditar.UseVisualStyleBackColor = True
        '
        'ButtonProvNueva
        '
        Me.ButtonProvNueva.Location = New System.Drawing.Point(5, 14)
        Me.ButtonProvNueva.Name = "ButtonProvNueva"
        Me.ButtonProvNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonProvNueva.TabIndex = 8
        Me.ButtonProvNueva.Text = "Nuevo"
        Me.ButtonProvNueva.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.TxtEstadoSC)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(749, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(203, 137)
        Me.Panel1.TabIndex = 125
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(168, 10)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 134
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(168, 41)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 133
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(77, 41)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 132
        '
        'TxtEstadoSC
        '
        Me.TxtEstadoSC.Location = New System.Drawing.Point(77, 11)
        Me.TxtEstadoSC.Name = "TxtEstadoSC"
        Me.TxtEstadoSC.ReadOnly = True
        Me.TxtEstadoSC.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoSC.TabIndex = 130
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        '
        'ButtonProvPrecios
        '
        Me.ButtonProvPrecios.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonProvPrecios.Location = New System.Drawing.Point(1045, 620)
        Me.ButtonProvPrecios.Name = "ButtonProvPrecios"
        Me.ButtonProvPrecios.Size = New System.Drawing.Size(64, 20)
        Me.ButtonProvPrecios.TabIndex = 126
        Me.ButtonProvPrecios.Text = "Precios"
        Me.ButtonProvPrecios.UseVisualStyleBackColor = True
        '
        'ButtonCuadroComparativo
        '
        Me.ButtonCuadroComparativo.Location = New System.Drawing.Point(577, 56)
        Me.ButtonCuadroComparativo.Name = "ButtonCuadroComparativo"
        Me.ButtonCuadroComparativo.Size = New System.Drawing.Size(114, 20)
        Me.ButtonCuadroComparativo.TabIndex = 128
        Me.ButtonCuadroComparativo.Text = "Cuadro Comparativo"
        Me.ButtonCuadroComparativo.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1012, 10)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonCambiaEstado
        '
        Me.ButtonCambiaEstado.Location = New System.Drawing.Point(225, 56)
        Me.ButtonCambiaEstado.Name = "ButtonCambiaEstado"
        Me.ButtonCambiaEstado.Size = New System.Drawing.Size(86, 19)
        Me.ButtonCambiaEstado.TabIndex = 405
        Me.ButtonCambiaEstado.Text = "Terminar"
        Me.ButtonCambiaEstado.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(319, 55)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 20)
        Me.Button1.TabIndex = 409
        Me.Button1.Text = "Enviar Proveedor"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_enviarporrtalpp
        '
        Me.btn_enviarporrtalpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_enviarporrtalpp.Location = New System.Drawing.Point(958, 672)
        Me.btn_enviarporrtalpp.Name = "btn_enviarporrtalpp"
        Me.btn_enviarporrtalpp.Size = New System.Drawing.Size(156, 25)
        Me.btn_enviarporrtalpp.TabIndex = 410
        Me.btn_enviarporrtalpp.Text = "Enviar a Proveedores"
        Me.btn_enviarporrtalpp.UseVisualStyleBackColor = True
        Me.btn_enviarporrtalpp.Visible = False
        '
        'btnBuscarProveedorPriririx
        '
        Me.btnBuscarProveedorPriririx.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuscarProveedorPriririx.Location = New System.Drawing.Point(887, 467)
        Me.btnBuscarProveedorPriririx.Name = "btnBuscarProveedorPriririx"
        Me.btnBuscarProveedorPriririx.Size = New System.Drawing.Size(141, 35)
        Me.btnBuscarProveedorPriririx.TabIndex = 411
        Me.btnBuscarProveedorPriririx.Text = "Buscar Proveedor en Portal Priririx"
        Me.btnBuscarProveedorPriririx.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 668)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1121, 31)
        Me.PictureBox4.TabIndex = 115
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1121, 29)
        Me.PictureBox3.TabIndex = 114
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1121, 50)
        Me.PictureBox2.TabIndex = 113
        Me.PictureBox2.TabStop = False
        '
        'IdSCotCabezaProv
        '
        Me.IdSCotCabezaProv.DataPropertyName = "IdSCotCabezaProv"
        Me.IdSCotCabezaProv.HeaderText = "IdSCotCabezaProv"
        Me.IdSCotCabezaProv.Name = "IdSCotCabezaProv"
        Me.IdSCotCabezaProv.ReadOnly = True
        Me.IdSCotCabezaProv.Visible = False
        '
        'Rut
        '
        Me.Rut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.MinimumWidth = 100
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        '
        'NombrePer
        '
        Me.NombrePer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombrePer.DataPropertyName = "NombrePer"
        Me.NombrePer.HeaderText = "Proveedor"
        Me.NombrePer.MinimumWidth = 280
        Me.NombrePer.Name = "NombrePer"
        Me.NombrePer.ReadOnly = True
        '
        'FPlazo
        '
        Me.FPlazo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FPlazo.DataPropertyName = "FPlazo"
        Me.FPlazo.HeaderText = "Plazo"
        Me.FPlazo.MinimumWidth = 80
        Me.FPlazo.Name = "FPlazo"
        Me.FPlazo.ReadOnly = True
        Me.FPlazo.Visible = False
        Me.FPlazo.Width = 80
        '
        'FormaPago
        '
        Me.FormaPago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FormaPago.DataPropertyName = "FormaPago"
        Me.FormaPago.FillWeight = 180.0!
        Me.FormaPago.HeaderText = "Forma Pago"
        Me.FormaPago.MinimumWidth = 140
        Me.FormaPago.Name = "FormaPago"
        Me.FormaPago.ReadOnly = True
        '
        'Neto
        '
        Me.Neto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Neto.DataPropertyName = "Neto"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Neto.DefaultCellStyle = DataGridViewCellStyle2
        Me.Neto.HeaderText = "Neto"
        Me.Neto.MinimumWidth = 90
        Me.Neto.Name = "Neto"
        Me.Neto.ReadOnly = True
        Me.Neto.Width = 90
        '
        'Iva
        '
        Me.Iva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Iva.DataPropertyName = "Iva"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Iva.DefaultCellStyle = DataGridViewCellStyle3
        Me.Iva.HeaderText = "Iva"
        Me.Iva.MinimumWidth = 90
        Me.Iva.Name = "Iva"
        Me.Iva.ReadOnly = True
        Me.Iva.Width = 90
        '
        'Total
        '
        Me.Total.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Total.DefaultCellStyle = DataGridViewCellStyle4
        Me.Total.HeaderText = "Total"
        Me.Total.MinimumWidth = 90
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Width = 90
        '
        'Atiende
        '
        Me.Atiende.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Atiende.DataPropertyName = "Atiende"
        Me.Atiende.HeaderText = "Atiende"
        Me.Atiende.MinimumWidth = 200
        Me.Atiende.Name = "Atiende"
        Me.Atiende.ReadOnly = True
        '
        'Email
        '
        Me.Email.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Email.DataPropertyName = "Email"
        Me.Email.HeaderText = "Mail"
        Me.Email.MinimumWidth = 100
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        Me.Email.Visible = False
        '
        'Fono_Atiende
        '
        Me.Fono_Atiende.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Fono_Atiende.DataPropertyName = "Fono_Atiende"
        Me.Fono_Atiende.HeaderText = "Fono Atiende"
        Me.Fono_Atiende.MinimumWidth = 50
        Me.Fono_Atiende.Name = "Fono_Atiende"
        Me.Fono_Atiende.ReadOnly = True
        '
        'Cel_Atiende
        '
        Me.Cel_Atiende.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cel_Atiende.DataPropertyName = "Cel_Atiende"
        Me.Cel_Atiende.HeaderText = "Cel Atiende"
        Me.Cel_Atiende.MinimumWidth = 50
        Me.Cel_Atiende.Name = "Cel_Atiende"
        Me.Cel_Atiende.ReadOnly = True
        '
        'IdPer
        '
        Me.IdPer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'Email_Atiende
        '
        Me.Email_Atiende.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Email_Atiende.DataPropertyName = "Email_Atiende"
        Me.Email_Atiende.HeaderText = "Email Atiende"
        Me.Email_Atiende.MinimumWidth = 150
        Me.Email_Atiende.Name = "Email_Atiende"
        Me.Email_Atiende.ReadOnly = True
        '
        'Sucursal
        '
        Me.Sucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Sucursal.DataPropertyName = "Sucursal"
        Me.Sucursal.HeaderText = "Sucursal"
        Me.Sucursal.MinimumWidth = 100
        Me.Sucursal.Name = "Sucursal"
        Me.Sucursal.ReadOnly = True
        Me.Sucursal.Visible = False
        '
        'IdContacto
        '
        Me.IdContacto.DataPropertyName = "IdContacto"
        Me.IdContacto.HeaderText = "IdContacto"
        Me.IdContacto.Name = "IdContacto"
        Me.IdContacto.ReadOnly = True
        Me.IdContacto.Visible = False
        '
        'FPPlazo
        '
        Me.FPPlazo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FPPlazo.DataPropertyName = "FPPlazo"
        Me.FPPlazo.HeaderText = "FPPlazo"
        Me.FPPlazo.MinimumWidth = 100
        Me.FPPlazo.Name = "FPPlazo"
        Me.FPPlazo.ReadOnly = True
        Me.FPPlazo.Visible = False
        '
        'Retiro
        '
        Me.Retiro.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Retiro.DataPropertyName = "Retiro"
        Me.Retiro.HeaderText = "Retiro"
        Me.Retiro.MinimumWidth = 100
        Me.Retiro.Name = "Retiro"
        Me.Retiro.ReadOnly = True
        Me.Retiro.Visible = False
        '
        'Notas1
        '
        Me.Notas1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Notas1.DataPropertyName = "Notas"
        Me.Notas1.FillWeight = 200.0!
        Me.Notas1.HeaderText = "Notas1"
        Me.Notas1.MinimumWidth = 150
        Me.Notas1.Name = "Notas1"
        Me.Notas1.ReadOnly = True
        Me.Notas1.Visible = False
        Me.Notas1.Width = 150
        '
        'FormECompraSC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1121, 699)
        Me.Controls.Add(Me.btnBuscarProveedorPriririx)
        Me.Controls.Add(Me.btn_enviarporrtalpp)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonCambiaEstado)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonCuadroComparativo)
        Me.Controls.Add(Me.ButtonProvPrecios)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelProveedores)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DGVProveedores)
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
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Name = "FormECompraSC"
        Me.Text = "Solicitud de Cotizacion"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVProveedores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProveedores.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
