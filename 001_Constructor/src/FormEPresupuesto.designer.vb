Partial Class FormEPresupuesto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEPresupuesto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonPartidas = New System.Windows.Forms.Button()
        Me.PanelAreas = New System.Windows.Forms.Panel()
        Me.ButtonDown = New System.Windows.Forms.Button()
        Me.ButtonUp = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonAreaNueva = New System.Windows.Forms.Button()
        Me.ButtonAreaEditar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonAreaInsertar = New System.Windows.Forms.Button()
        Me.ButtonAreaBorrar = New System.Windows.Forms.Button()
        Me.ButtonVerPartidas = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.ComboEstado = New System.Windows.Forms.ComboBox()
        Me.ComboCategoria = New System.Windows.Forms.ComboBox()
        Me.ButtonAyudaEstado = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ButtonAyudaCategoria = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ButtonAyudaCarpeta = New System.Windows.Forms.Button()
        Me.TxtCarpeta = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.ButtonAyudaContacto = New System.Windows.Forms.Button()
        Me.ButtonAyudaEjecuta = New System.Windows.Forms.Button()
        Me.ButtonAyudaCliente = New System.Windows.Forms.Button()
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.TxtEstadoPresup = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtNombrePer = New System.Windows.Forms.TextBox()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtNombreContacto = New System.Windows.Forms.TextBox()
        Me.TxtUbicacion = New System.Windows.Forms.TextBox()
        Me.TxtMoneda2 = New System.Windows.Forms.TextBox()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.TxtIdEjecuta = New System.Windows.Forms.TextBox()
        Me.TxtNombrePpto = New System.Windows.Forms.TextBox()
        Me.TxtIdContacto = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.TxtNroPpto = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdPpto = New System.Windows.Forms.TextBox()
        Me.ButtonActualizarPpto = New System.Windows.Forms.Button()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.DGVAreas = New System.Windows.Forms.DataGridView()
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtIva = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtRet65Iva = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.ButtonUbicaciones = New System.Windows.Forms.Button()
        Me.ButtonRecursos = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButtonNoInc = New System.Windows.Forms.RadioButton()
        Me.RadioButtonInc = New System.Windows.Forms.RadioButton()
        Me.PanelTotales = New System.Windows.Forms.Panel()
        Me.PictureDetalle = New System.Windows.Forms.PictureBox()
        Me.TxtValImprevistoPU = New System.Windows.Forms.TextBox()
        Me.TxtValGastoGralPU = New System.Windows.Forms.TextBox()
        Me.TxtValUtilidadPU = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtValImprevisto = New System.Windows.Forms.TextBox()
        Me.TxtValGastoGral = New System.Windows.Forms.TextBox()
        Me.TxtValUtilidad = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TxtPorcCredito = New System.Windows.Forms.TextBox()
        Me.TxtPorcIva = New System.Windows.Forms.TextBox()
        Me.TxtPorcGastoGral = New System.Windows.Forms.TextBox()
        Me.TxtPorcUtilidad = New System.Windows.Forms.TextBox()
        Me.TxtPorcImprevisto = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtSuma = New System.Windows.Forms.TextBox()
        Me.ButtonInformes = New System.Windows.Forms.Button()
        Me.ButtonDuplicar = New System.Windows.Forms.Button()
        Me.ButtonUtilidades = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonImportar = New System.Windows.Forms.Button()
        Me.ButtonVerPartdasG = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnImportaPresupuesto = New System.Windows.Forms.Button()
        Me.BtnFecha = New System.Windows.Forms.Button()
        Me.PanelFecha = New System.Windows.Forms.Panel()
        Me.ButtonSalirNro = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.DTPFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DTPFechaComienzo = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.BotonGrabarFecha = New System.Windows.Forms.Button()
        Me.PanelAreas.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVAreas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelTotales.SuspendLayout()
        CType(Me.PictureDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.PanelFecha.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonPartidas
        '
        Me.ButtonPartidas.Location = New System.Drawing.Point(325, 56)
        Me.ButtonPartidas.Name = "ButtonPartidas"
        Me.ButtonPartidas.Size = New System.Drawing.Size(92, 20)
        Me.ButtonPartidas.TabIndex = 23
        Me.ButtonPartidas.Text = "Ver Partidas"
        Me.ButtonPartidas.UseVisualStyleBackColor = True
        '
        'PanelAreas
        '
        Me.PanelAreas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelAreas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelAreas.Controls.Add(Me.ButtonDown)
        Me.PanelAreas.Controls.Add(Me.ButtonUp)
        Me.PanelAreas.Controls.Add(Me.Label9)
        Me.PanelAreas.Controls.Add(Me.ButtonAreaNueva)
        Me.PanelAreas.Controls.Add(Me.ButtonAreaEditar)
        Me.PanelAreas.Controls.Add(Me.Label6)
        Me.PanelAreas.Controls.Add(Me.ButtonAreaInsertar)
        Me.PanelAreas.Controls.Add(Me.ButtonAreaBorrar)
        Me.PanelAreas.Location = New System.Drawing.Point(833, 291)
        Me.PanelAreas.Name = "PanelAreas"
        Me.PanelAreas.Size = New System.Drawing.Size(132, 208)
        Me.PanelAreas.TabIndex = 86
        '
        'ButtonDown
        '
        Me.ButtonDown.Image = CType(resources.GetObject("ButtonDown.Image"), System.Drawing.Image)
        Me.ButtonDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDown.Location = New System.Drawing.Point(25, 166)
        Me.ButtonDown.Name = "ButtonDown"
        Me.ButtonDown.Size = New System.Drawing.Size(72, 22)
        Me.ButtonDown.TabIndex = 101
        Me.ButtonDown.Text = "Abajo"
        Me.ButtonDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonDown.UseVisualStyleBackColor = True
        '
        'ButtonUp
        '
        Me.ButtonUp.Image = CType(resources.GetObject("ButtonUp.Image"), System.Drawing.Image)
        Me.ButtonUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUp.Location = New System.Drawing.Point(25, 145)
        Me.ButtonUp.Name = "ButtonUp"
        Me.ButtonUp.Size = New System.Drawing.Size(72, 22)
        Me.ButtonUp.TabIndex = 100
        Me.ButtonUp.Text = "Arriba"
        Me.ButtonUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUp.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(31, 122)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "Ordenar"
        '
        'ButtonAreaNueva
        '
        Me.ButtonAreaNueva.Location = New System.Drawing.Point(20, 22)
        Me.ButtonAreaNueva.Name = "ButtonAreaNueva"
        Me.ButtonAreaNueva.Size = New System.Drawing.Size(73, 20)
        Me.ButtonAreaNueva.TabIndex = 17
        Me.ButtonAreaNueva.Text = "Nuevo"
        Me.ButtonAreaNueva.UseVisualStyleBackColor = True
        '
        'ButtonAreaEditar
        '
        Me.ButtonAreaEditar.Location = New System.Drawing.Point(20, 46)
        Me.ButtonAreaEditar.Name = "ButtonAreaEditar"
        Me.ButtonAreaEditar.Size = New System.Drawing.Size(73, 20)
        Me.ButtonAreaEditar.TabIndex = 18
        Me.ButtonAreaEditar.Text = "Editar"
        Me.ButtonAreaEditar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 13)
        Me.Label6.TabIndex = 93
        Me.Label6.Text = "Edición de líneas"
        '
        'ButtonAreaInsertar
        '
        Me.ButtonAreaInsertar.Location = New System.Drawing.Point(19, 93)
        Me.ButtonAreaInsertar.Name = "ButtonAreaInsertar"
        Me.ButtonAreaInsertar.Size = New System.Drawing.Size(73, 20)
        Me.ButtonAreaInsertar.TabIndex = 20
        Me.ButtonAreaInsertar.Text = "Insertar"
        Me.ButtonAreaInsertar.UseVisualStyleBackColor = True
        '
        'ButtonAreaBorrar
        '
        Me.ButtonAreaBorrar.Location = New System.Drawing.Point(20, 68)
        Me.ButtonAreaBorrar.Name = "ButtonAreaBorrar"
        Me.ButtonAreaBorrar.Size = New System.Drawing.Size(73, 20)
        Me.ButtonAreaBorrar.TabIndex = 19
        Me.ButtonAreaBorrar.Text = "Eliminar"
        Me.ButtonAreaBorrar.UseVisualStyleBackColor = True
        '
        'ButtonVerPartidas
        '
        Me.ButtonVerPartidas.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ButtonVerPartidas.Location = New System.Drawing.Point(5, 61)
        Me.ButtonVerPartidas.Name = "ButtonVerPartidas"
        Me.ButtonVerPartidas.Size = New System.Drawing.Size(123, 22)
        Me.ButtonVerPartidas.TabIndex = 21
        Me.ButtonVerPartidas.Text = "Ver Partidas"
        Me.ButtonVerPartidas.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(2, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(123, 13)
        Me.Label7.TabIndex = 95
        Me.Label7.Text = "Edición Presupuesto"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ComboEstado)
        Me.PanelCabeza.Controls.Add(Me.ComboCategoria)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaEstado)
        Me.PanelCabeza.Controls.Add(Me.Label38)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCategoria)
        Me.PanelCabeza.Controls.Add(Me.Label37)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCarpeta)
        Me.PanelCabeza.Controls.Add(Me.TxtCarpeta)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.ComboVigente)
        Me.PanelCabeza.Controls.Add(Me.DTPFecha)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaContacto)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaEjecuta)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCliente)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMoneda)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.TxtCambio)
        Me.PanelCabeza.Controls.Add(Me.TxtEstadoPresup)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtNombrePer)
        Me.PanelCabeza.Controls.Add(Me.TxtUsuario)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreContacto)
        Me.PanelCabeza.Controls.Add(Me.TxtUbicacion)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda2)
        Me.PanelCabeza.Controls.Add(Me.TxtNotas)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtIdEjecuta)
        Me.PanelCabeza.Controls.Add(Me.TxtNombrePpto)
        Me.PanelCabeza.Controls.Add(Me.TxtIdContacto)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.TxtNroPpto)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label28)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPpto)
        Me.PanelCabeza.Location = New System.Drawing.Point(13, 85)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(952, 182)
        Me.PanelCabeza.TabIndex = 85
        '
        'ComboEstado
        '
        Me.ComboEstado.FormattingEnabled = True
        Me.ComboEstado.Location = New System.Drawing.Point(482, 151)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(243, 21)
        Me.ComboEstado.TabIndex = 140
        '
        'ComboCategoria
        '
        Me.ComboCategoria.FormattingEnabled = True
        Me.ComboCategoria.Location = New System.Drawing.Point(91, 151)
        Me.ComboCategoria.Name = "ComboCategoria"
        Me.ComboCategoria.Size = New System.Drawing.Size(243, 21)
        Me.ComboCategoria.TabIndex = 139
        '
        'ButtonAyudaEstado
        '
        Me.ButtonAyudaEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaEstado.Location = New System.Drawing.Point(731, 151)
        Me.ButtonAyudaEstado.Name = "ButtonAyudaEstado"
        Me.ButtonAyudaEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaEstado.TabIndex = 136
        Me.ButtonAyudaEstado.Text = "?"
        Me.ButtonAyudaEstado.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(414, 154)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 13)
        Me.Label38.TabIndex = 134
        Me.Label38.Text = "Estado"
        '
        'ButtonAyudaCategoria
        '
        Me.ButtonAyudaCategoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCategoria.Location = New System.Drawing.Point(340, 151)
        Me.ButtonAyudaCategoria.Name = "ButtonAyudaCategoria"
        Me.ButtonAyudaCategoria.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCategoria.TabIndex = 133
        Me.ButtonAyudaCategoria.Text = "?"
        Me.ButtonAyudaCategoria.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(23, 154)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(54, 13)
        Me.Label37.TabIndex = 131
        Me.Label37.Text = "Categoría"
        '
        'ButtonAyudaCarpeta
        '
        Me.ButtonAyudaCarpeta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCarpeta.Location = New System.Drawing.Point(284, 14)
        Me.ButtonAyudaCarpeta.Name = "ButtonAyudaCarpeta"
        Me.ButtonAyudaCarpeta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCarpeta.TabIndex = 129
        Me.ButtonAyudaCarpeta.Text = "?"
        Me.ButtonAyudaCarpeta.UseVisualStyleBackColor = True
        Me.ButtonAyudaCarpeta.Visible = False
        '
        'TxtCarpeta
        '
        Me.TxtCarpeta.Location = New System.Drawing.Point(224, 12)
        Me.TxtCarpeta.MaxLength = 150
        Me.TxtCarpeta.Name = "TxtCarpeta"
        Me.TxtCarpeta.ReadOnly = True
        Me.TxtCarpeta.Size = New System.Drawing.Size(54, 20)
        Me.TxtCarpeta.TabIndex = 128
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(415, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Pie de Firma"
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(884, 12)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(40, 21)
        Me.ComboVigente.TabIndex = 127
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(92, 12)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(84, 20)
        Me.DTPFecha.TabIndex = 0
        '
        'ButtonAyudaContacto
        '
        Me.ButtonAyudaContacto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaContacto.Location = New System.Drawing.Point(906, 123)
        Me.ButtonAyudaContacto.Name = "ButtonAyudaContacto"
        Me.ButtonAyudaContacto.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaContacto.TabIndex = 8
        Me.ButtonAyudaContacto.Text = "?"
        Me.ButtonAyudaContacto.UseVisualStyleBackColor = True
        '
        'ButtonAyudaEjecuta
        '
        Me.ButtonAyudaEjecuta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaEjecuta.Location = New System.Drawing.Point(906, 66)
        Me.ButtonAyudaEjecuta.Name = "ButtonAyudaEjecuta"
        Me.ButtonAyudaEjecuta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaEjecuta.TabIndex = 5
        Me.ButtonAyudaEjecuta.Text = "?"
        Me.ButtonAyudaEjecuta.UseVisualStyleBackColor = True
        '
        'ButtonAyudaCliente
        '
        Me.ButtonAyudaCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCliente.Location = New System.Drawing.Point(592, 94)
        Me.ButtonAyudaCliente.Name = "ButtonAyudaCliente"
        Me.ButtonAyudaCliente.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCliente.TabIndex = 7
        Me.ButtonAyudaCliente.Text = "?"
        Me.ButtonAyudaCliente.UseVisualStyleBackColor = True
        '
        'ButtonAyudaMoneda
        '
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(578, 12)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMoneda.TabIndex = 9
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(482, 93)
        Me.TxtRut.MaxLength = 30
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(104, 20)
        Me.TxtRut.TabIndex = 6
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(650, 12)
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(61, 20)
        Me.TxtCambio.TabIndex = 10
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtEstadoPresup
        '
        Me.TxtEstadoPresup.Location = New System.Drawing.Point(768, 12)
        Me.TxtEstadoPresup.Name = "TxtEstadoPresup"
        Me.TxtEstadoPresup.ReadOnly = True
        Me.TxtEstadoPresup.Size = New System.Drawing.Size(70, 20)
        Me.TxtEstadoPresup.TabIndex = 50
        Me.TxtEstadoPresup.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(722, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Estado"
        Me.Label14.Visible = False
        '
        'TxtNombrePer
        '
        Me.TxtNombrePer.Location = New System.Drawing.Point(616, 93)
        Me.TxtNombrePer.MaxLength = 50
        Me.TxtNombrePer.Name = "TxtNombrePer"
        Me.TxtNombrePer.ReadOnly = True
        Me.TxtNombrePer.Size = New System.Drawing.Size(283, 20)
        Me.TxtNombrePer.TabIndex = 45
        '
        'TxtUsuario
        '
        Me.TxtUsuario.Location = New System.Drawing.Point(482, 67)
        Me.TxtUsuario.MaxLength = 50
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.ReadOnly = True
        Me.TxtUsuario.Size = New System.Drawing.Size(417, 20)
        Me.TxtUsuario.TabIndex = 45
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(842, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "Vigente"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(605, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 13)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = "Cambio"
        '
        'TxtNombreContacto
        '
        Me.TxtNombreContacto.Location = New System.Drawing.Point(483, 121)
        Me.TxtNombreContacto.MaxLength = 50
        Me.TxtNombreContacto.Name = "TxtNombreContacto"
        Me.TxtNombreContacto.ReadOnly = True
        Me.TxtNombreContacto.Size = New System.Drawing.Size(416, 20)
        Me.TxtNombreContacto.TabIndex = 45
        '
        'TxtUbicacion
        '
        Me.TxtUbicacion.Location = New System.Drawing.Point(92, 67)
        Me.TxtUbicacion.MaxLength = 100
        Me.TxtUbicacion.Name = "TxtUbicacion"
        Me.TxtUbicacion.Size = New System.Drawing.Size(310, 20)
        Me.TxtUbicacion.TabIndex = 2
        '
        'TxtMoneda2
        '
        Me.TxtMoneda2.Location = New System.Drawing.Point(468, 12)
        Me.TxtMoneda2.Name = "TxtMoneda2"
        Me.TxtMoneda2.ReadOnly = True
        Me.TxtMoneda2.Size = New System.Drawing.Size(104, 20)
        Me.TxtMoneda2.TabIndex = 50
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(91, 123)
        Me.TxtNotas.MaxLength = 500
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(311, 20)
        Me.TxtNotas.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(416, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 13)
        Me.Label17.TabIndex = 49
        Me.Label17.Text = "Moneda"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(91, 96)
        Me.TxtDescripcion.MaxLength = 50
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(311, 20)
        Me.TxtDescripcion.TabIndex = 3
        '
        'TxtIdEjecuta
        '
        Me.TxtIdEjecuta.Enabled = False
        Me.TxtIdEjecuta.Location = New System.Drawing.Point(471, 66)
        Me.TxtIdEjecuta.Name = "TxtIdEjecuta"
        Me.TxtIdEjecuta.Size = New System.Drawing.Size(48, 20)
        Me.TxtIdEjecuta.TabIndex = 41
        Me.TxtIdEjecuta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEjecuta.Visible = False
        '
        'TxtNombrePpto
        '
        Me.TxtNombrePpto.Location = New System.Drawing.Point(92, 41)
        Me.TxtNombrePpto.MaxLength = 150
        Me.TxtNombrePpto.Name = "TxtNombrePpto"
        Me.TxtNombrePpto.Size = New System.Drawing.Size(832, 20)
        Me.TxtNombrePpto.TabIndex = 1
        '
        'TxtIdContacto
        '
        Me.TxtIdContacto.Enabled = False
        Me.TxtIdContacto.Location = New System.Drawing.Point(472, 120)
        Me.TxtIdContacto.Name = "TxtIdContacto"
        Me.TxtIdContacto.Size = New System.Drawing.Size(48, 20)
        Me.TxtIdContacto.TabIndex = 41
        Me.TxtIdContacto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdContacto.Visible = False
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Enabled = False
        Me.TxtIdPer.Location = New System.Drawing.Point(472, 93)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(48, 20)
        Me.TxtIdPer.TabIndex = 41
        Me.TxtIdPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPer.Visible = False
        '
        'TxtNroPpto
        '
        Me.TxtNroPpto.Enabled = False
        Me.TxtNroPpto.Location = New System.Drawing.Point(340, 12)
        Me.TxtNroPpto.Name = "TxtNroPpto"
        Me.TxtNroPpto.ReadOnly = True
        Me.TxtNroPpto.Size = New System.Drawing.Size(62, 20)
        Me.TxtNroPpto.TabIndex = 41
        Me.TxtNroPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(416, 123)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "Contacto"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(415, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 13)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Cliente"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(23, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Notas"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 13)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Descripcion"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(184, 17)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(44, 13)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "Carpeta"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Fecha"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Ubicacion"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Nombre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(315, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Nº"
        '
        'TxtIdPpto
        '
        Me.TxtIdPpto.Enabled = False
        Me.TxtIdPpto.Location = New System.Drawing.Point(330, 12)
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.Size = New System.Drawing.Size(72, 20)
        Me.TxtIdPpto.TabIndex = 126
        Me.TxtIdPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPpto.Visible = False
        '
        'ButtonActualizarPpto
        '
        Me.ButtonActualizarPpto.ForeColor = System.Drawing.Color.Red
        Me.ButtonActualizarPpto.Location = New System.Drawing.Point(69, 314)
        Me.ButtonActualizarPpto.Name = "ButtonActualizarPpto"
        Me.ButtonActualizarPpto.Size = New System.Drawing.Size(157, 22)
        Me.ButtonActualizarPpto.TabIndex = 100
        Me.ButtonActualizarPpto.Text = "Actualizar Presupuesto"
        Me.ButtonActualizarPpto.UseVisualStyleBackColor = True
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
        Me.LblAccion.TabIndex = 84
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(85, 56)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 27
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(18, 56)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 25
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(1083, 56)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 26
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 270)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(134, 13)
        Me.Label13.TabIndex = 79
        Me.Label13.Text = "Áreas del Presupuesto"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1156, 56)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 15
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DGVAreas
        '
        Me.DGVAreas.AllowUserToAddRows = False
        Me.DGVAreas.AllowUserToDeleteRows = False
        Me.DGVAreas.AllowUserToOrderColumns = True
        Me.DGVAreas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVAreas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVAreas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVAreas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAreas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdPpto, Me.IdArea, Me.CodigoArea, Me.Item, Me.NombreArea, Me.Unidad, Me.Cantidad, Me.VUnitario, Me.Total, Me.Orden})
        Me.DGVAreas.Location = New System.Drawing.Point(11, 290)
        Me.DGVAreas.Name = "DGVAreas"
        Me.DGVAreas.ReadOnly = True
        Me.DGVAreas.RowHeadersWidth = 10
        Me.DGVAreas.Size = New System.Drawing.Size(820, 308)
        Me.DGVAreas.TabIndex = 16
        '
        'IdPpto
        '
        Me.IdPpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.ReadOnly = True
        Me.IdPpto.Visible = False
        Me.IdPpto.Width = 63
        '
        'IdArea
        '
        Me.IdArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdArea.DataPropertyName = "IdArea"
        Me.IdArea.HeaderText = "IdArea"
        Me.IdArea.Name = "IdArea"
        Me.IdArea.ReadOnly = True
        Me.IdArea.Visible = False
        Me.IdArea.Width = 63
        '
        'CodigoArea
        '
        Me.CodigoArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "Codigo Area"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        Me.CodigoArea.Width = 90
        '
        'Item
        '
        Me.Item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Item.DataPropertyName = "Item"
        Me.Item.HeaderText = "Item"
        Me.Item.Name = "Item"
        Me.Item.ReadOnly = True
        Me.Item.Width = 60
        '
        'NombreArea
        '
        Me.NombreArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreArea.DataPropertyName = "NombreArea"
        Me.NombreArea.HeaderText = "Nombre Area"
        Me.NombreArea.MinimumWidth = 240
        Me.NombreArea.Name = "NombreArea"
        Me.NombreArea.ReadOnly = True
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 66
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
        Me.Cantidad.MinimumWidth = 80
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'VUnitario
        '
        Me.VUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VUnitario.DataPropertyName = "VUnitario"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.NullValue = Nothing
        Me.VUnitario.DefaultCellStyle = DataGridViewCellStyle2
        Me.VUnitario.FillWeight = 120.0!
        Me.VUnitario.HeaderText = "V.Unitario"
        Me.VUnitario.MinimumWidth = 80
        Me.VUnitario.Name = "VUnitario"
        Me.VUnitario.ReadOnly = True
        Me.VUnitario.Width = 120
        '
        'Total
        '
        Me.Total.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Total.DefaultCellStyle = DataGridViewCellStyle3
        Me.Total.FillWeight = 140.0!
        Me.Total.HeaderText = "Total"
        Me.Total.MinimumWidth = 120
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Width = 140
        '
        'Orden
        '
        Me.Orden.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Orden.DataPropertyName = "Orden"
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.ReadOnly = True
        Me.Orden.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(921, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 23)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "Presupuestos Edición"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1243, 29)
        Me.PictureBox3.TabIndex = 78
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1243, 50)
        Me.PictureBox2.TabIndex = 77
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 603)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1243, 22)
        Me.PictureBox1.TabIndex = 90
        Me.PictureBox1.TabStop = False
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(155, 122)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(96, 20)
        Me.TxtNeto.TabIndex = 92
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 129)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(30, 13)
        Me.Label31.TabIndex = 91
        Me.Label31.Text = "Neto"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 153)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(22, 13)
        Me.Label32.TabIndex = 91
        Me.Label32.Text = "Iva"
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(155, 151)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(96, 20)
        Me.TxtIva.TabIndex = 16
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 180)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 13)
        Me.Label33.TabIndex = 91
        Me.Label33.Text = "Crédito"
        '
        'TxtRet65Iva
        '
        Me.TxtRet65Iva.Location = New System.Drawing.Point(155, 177)
        Me.TxtRet65Iva.Name = "TxtRet65Iva"
        Me.TxtRet65Iva.Size = New System.Drawing.Size(96, 20)
        Me.TxtRet65Iva.TabIndex = 18
        Me.TxtRet65Iva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 210)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 13)
        Me.Label34.TabIndex = 91
        Me.Label34.Text = "Total"
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(155, 203)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(96, 20)
        Me.TxtTotal.TabIndex = 92
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonUbicaciones
        '
        Me.ButtonUbicaciones.Location = New System.Drawing.Point(423, 56)
        Me.ButtonUbicaciones.Name = "ButtonUbicaciones"
        Me.ButtonUbicaciones.Size = New System.Drawing.Size(92, 20)
        Me.ButtonUbicaciones.TabIndex = 24
        Me.ButtonUbicaciones.Text = "Ver Grupos Ubic."
        Me.ButtonUbicaciones.UseVisualStyleBackColor = True
        '
        'ButtonRecursos
        '
        Me.ButtonRecursos.Location = New System.Drawing.Point(227, 56)
        Me.ButtonRecursos.Name = "ButtonRecursos"
        Me.ButtonRecursos.Size = New System.Drawing.Size(92, 20)
        Me.ButtonRecursos.TabIndex = 22
        Me.ButtonRecursos.Text = "Ver Recursos"
        Me.ButtonRecursos.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButtonNoInc)
        Me.Panel1.Controls.Add(Me.RadioButtonInc)
        Me.Panel1.Location = New System.Drawing.Point(46, 254)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(192, 45)
        Me.Panel1.TabIndex = 96
        '
        'RadioButtonNoInc
        '
        Me.RadioButtonNoInc.AutoSize = True
        Me.RadioButtonNoInc.Location = New System.Drawing.Point(12, 25)
        Me.RadioButtonNoInc.Name = "RadioButtonNoInc"
        Me.RadioButtonNoInc.Size = New System.Drawing.Size(168, 17)
        Me.RadioButtonNoInc.TabIndex = 99
        Me.RadioButtonNoInc.TabStop = True
        Me.RadioButtonNoInc.Text = "No Incluir % en Precio Unitario"
        Me.RadioButtonNoInc.UseVisualStyleBackColor = True
        '
        'RadioButtonInc
        '
        Me.RadioButtonInc.AutoSize = True
        Me.RadioButtonInc.Location = New System.Drawing.Point(12, 6)
        Me.RadioButtonInc.Name = "RadioButtonInc"
        Me.RadioButtonInc.Size = New System.Drawing.Size(151, 17)
        Me.RadioButtonInc.TabIndex = 98
        Me.RadioButtonInc.TabStop = True
        Me.RadioButtonInc.Text = "Incluir % en Precio Unitario"
        Me.RadioButtonInc.UseVisualStyleBackColor = True
        '
        'PanelTotales
        '
        Me.PanelTotales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelTotales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTotales.Controls.Add(Me.PictureDetalle)
        Me.PanelTotales.Controls.Add(Me.TxtValImprevistoPU)
        Me.PanelTotales.Controls.Add(Me.TxtValGastoGralPU)
        Me.PanelTotales.Controls.Add(Me.TxtValUtilidadPU)
        Me.PanelTotales.Controls.Add(Me.Label22)
        Me.PanelTotales.Controls.Add(Me.Label23)
        Me.PanelTotales.Controls.Add(Me.Label27)
        Me.PanelTotales.Controls.Add(Me.Label21)
        Me.PanelTotales.Controls.Add(Me.Panel1)
        Me.PanelTotales.Controls.Add(Me.ButtonActualizarPpto)
        Me.PanelTotales.Controls.Add(Me.TxtValImprevisto)
        Me.PanelTotales.Controls.Add(Me.TxtValGastoGral)
        Me.PanelTotales.Controls.Add(Me.TxtValUtilidad)
        Me.PanelTotales.Controls.Add(Me.Label42)
        Me.PanelTotales.Controls.Add(Me.Label41)
        Me.PanelTotales.Controls.Add(Me.TxtPorcCredito)
        Me.PanelTotales.Controls.Add(Me.TxtPorcIva)
        Me.PanelTotales.Controls.Add(Me.TxtPorcGastoGral)
        Me.PanelTotales.Controls.Add(Me.TxtPorcUtilidad)
        Me.PanelTotales.Controls.Add(Me.TxtPorcImprevisto)
        Me.PanelTotales.Controls.Add(Me.Label25)
        Me.PanelTotales.Controls.Add(Me.Label26)
        Me.PanelTotales.Controls.Add(Me.Label24)
        Me.PanelTotales.Controls.Add(Me.Label11)
        Me.PanelTotales.Controls.Add(Me.Label35)
        Me.PanelTotales.Controls.Add(Me.Label36)
        Me.PanelTotales.Controls.Add(Me.Label20)
        Me.PanelTotales.Controls.Add(Me.TxtSuma)
        Me.PanelTotales.Controls.Add(Me.Label34)
        Me.PanelTotales.Controls.Add(Me.Label31)
        Me.PanelTotales.Controls.Add(Me.TxtNeto)
        Me.PanelTotales.Controls.Add(Me.TxtTotal)
        Me.PanelTotales.Controls.Add(Me.Label32)
        Me.PanelTotales.Controls.Add(Me.TxtIva)
        Me.PanelTotales.Controls.Add(Me.TxtRet65Iva)
        Me.PanelTotales.Controls.Add(Me.Label33)
        Me.PanelTotales.Location = New System.Drawing.Point(971, 85)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(266, 513)
        Me.PanelTotales.TabIndex = 95
        '
        'PictureDetalle
        '
        Me.PictureDetalle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureDetalle.Location = New System.Drawing.Point(3, 345)
        Me.PictureDetalle.Name = "PictureDetalle"
        Me.PictureDetalle.Size = New System.Drawing.Size(260, 127)
        Me.PictureDetalle.TabIndex = 121
        Me.PictureDetalle.TabStop = False
        '
        'TxtValImprevistoPU
        '
        Me.TxtValImprevistoPU.Location = New System.Drawing.Point(155, 382)
        Me.TxtValImprevistoPU.Name = "TxtValImprevistoPU"
        Me.TxtValImprevistoPU.ReadOnly = True
        Me.TxtValImprevistoPU.Size = New System.Drawing.Size(96, 20)
        Me.TxtValImprevistoPU.TabIndex = 132
        Me.TxtValImprevistoPU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValGastoGralPU
        '
        Me.TxtValGastoGralPU.Location = New System.Drawing.Point(155, 408)
        Me.TxtValGastoGralPU.Name = "TxtValGastoGralPU"
        Me.TxtValGastoGralPU.ReadOnly = True
        Me.TxtValGastoGralPU.Size = New System.Drawing.Size(96, 20)
        Me.TxtValGastoGralPU.TabIndex = 133
        Me.TxtValGastoGralPU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValUtilidadPU
        '
        Me.TxtValUtilidadPU.Location = New System.Drawing.Point(155, 434)
        Me.TxtValUtilidadPU.Name = "TxtValUtilidadPU"
        Me.TxtValUtilidadPU.ReadOnly = True
        Me.TxtValUtilidadPU.Size = New System.Drawing.Size(96, 20)
        Me.TxtValUtilidadPU.TabIndex = 134
        Me.TxtValUtilidadPU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 385)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 13)
        Me.Label22.TabIndex = 131
        Me.Label22.Text = "Imprevistos"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 410)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 13)
        Me.Label23.TabIndex = 130
        Me.Label23.Text = "Gastos Grales."
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 437)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 129
        Me.Label27.Text = "Utilidad"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 362)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 13)
        Me.Label21.TabIndex = 128
        Me.Label21.Text = "Detalle de:"
        '
        'TxtValImprevisto
        '
        Me.TxtValImprevisto.Location = New System.Drawing.Point(155, 45)
        Me.TxtValImprevisto.Name = "TxtValImprevisto"
        Me.TxtValImprevisto.ReadOnly = True
        Me.TxtValImprevisto.Size = New System.Drawing.Size(96, 20)
        Me.TxtValImprevisto.TabIndex = 113
        Me.TxtValImprevisto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValGastoGral
        '
        Me.TxtValGastoGral.Location = New System.Drawing.Point(155, 71)
        Me.TxtValGastoGral.Name = "TxtValGastoGral"
        Me.TxtValGastoGral.Size = New System.Drawing.Size(96, 20)
        Me.TxtValGastoGral.TabIndex = 119
        Me.TxtValGastoGral.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValUtilidad
        '
        Me.TxtValUtilidad.Location = New System.Drawing.Point(155, 97)
        Me.TxtValUtilidad.Name = "TxtValUtilidad"
        Me.TxtValUtilidad.ReadOnly = True
        Me.TxtValUtilidad.Size = New System.Drawing.Size(96, 20)
        Me.TxtValUtilidad.TabIndex = 120
        Me.TxtValUtilidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(140, 153)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(15, 13)
        Me.Label42.TabIndex = 112
        Me.Label42.Text = "%"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(140, 180)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(15, 13)
        Me.Label41.TabIndex = 111
        Me.Label41.Text = "%"
        '
        'TxtPorcCredito
        '
        Me.TxtPorcCredito.Location = New System.Drawing.Point(86, 177)
        Me.TxtPorcCredito.Name = "TxtPorcCredito"
        Me.TxtPorcCredito.Size = New System.Drawing.Size(44, 20)
        Me.TxtPorcCredito.TabIndex = 17
        Me.TxtPorcCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPorcIva
        '
        Me.TxtPorcIva.Location = New System.Drawing.Point(86, 151)
        Me.TxtPorcIva.Name = "TxtPorcIva"
        Me.TxtPorcIva.Size = New System.Drawing.Size(44, 20)
        Me.TxtPorcIva.TabIndex = 15
        Me.TxtPorcIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPorcGastoGral
        '
        Me.TxtPorcGastoGral.Location = New System.Drawing.Point(87, 71)
        Me.TxtPorcGastoGral.Name = "TxtPorcGastoGral"
        Me.TxtPorcGastoGral.Size = New System.Drawing.Size(44, 20)
        Me.TxtPorcGastoGral.TabIndex = 13
        Me.TxtPorcGastoGral.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPorcUtilidad
        '
        Me.TxtPorcUtilidad.Location = New System.Drawing.Point(87, 97)
        Me.TxtPorcUtilidad.Name = "TxtPorcUtilidad"
        Me.TxtPorcUtilidad.Size = New System.Drawing.Size(44, 20)
        Me.TxtPorcUtilidad.TabIndex = 14
        Me.TxtPorcUtilidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPorcImprevisto
        '
        Me.TxtPorcImprevisto.Location = New System.Drawing.Point(87, 45)
        Me.TxtPorcImprevisto.Name = "TxtPorcImprevisto"
        Me.TxtPorcImprevisto.Size = New System.Drawing.Size(44, 20)
        Me.TxtPorcImprevisto.TabIndex = 12
        Me.TxtPorcImprevisto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(135, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 13)
        Me.Label25.TabIndex = 104
        Me.Label25.Text = "%"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(135, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(15, 13)
        Me.Label26.TabIndex = 103
        Me.Label26.Text = "%"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(135, 104)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 13)
        Me.Label24.TabIndex = 102
        Me.Label24.Text = "%"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 98
        Me.Label11.Text = "Imprevistos"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(10, 73)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(76, 13)
        Me.Label35.TabIndex = 97
        Me.Label35.Text = "Gastos Grales."
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 100)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(42, 13)
        Me.Label36.TabIndex = 96
        Me.Label36.Text = "Utilidad"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 13)
        Me.Label20.TabIndex = 95
        Me.Label20.Text = "Suma"
        '
        'TxtSuma
        '
        Me.TxtSuma.Location = New System.Drawing.Point(155, 21)
        Me.TxtSuma.Name = "TxtSuma"
        Me.TxtSuma.ReadOnly = True
        Me.TxtSuma.Size = New System.Drawing.Size(96, 20)
        Me.TxtSuma.TabIndex = 93
        Me.TxtSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonInformes
        '
        Me.ButtonInformes.Location = New System.Drawing.Point(155, 56)
        Me.ButtonInformes.Name = "ButtonInformes"
        Me.ButtonInformes.Size = New System.Drawing.Size(64, 20)
        Me.ButtonInformes.TabIndex = 97
        Me.ButtonInformes.Text = "Informes"
        Me.ButtonInformes.UseVisualStyleBackColor = True
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(1008, 56)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 98
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'ButtonUtilidades
        '
        Me.ButtonUtilidades.Location = New System.Drawing.Point(521, 56)
        Me.ButtonUtilidades.Name = "ButtonUtilidades"
        Me.ButtonUtilidades.Size = New System.Drawing.Size(92, 20)
        Me.ButtonUtilidades.TabIndex = 99
        Me.ButtonUtilidades.Text = "Utilidades"
        Me.ButtonUtilidades.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1148, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonImportar
        '
        Me.ButtonImportar.Location = New System.Drawing.Point(619, 56)
        Me.ButtonImportar.Name = "ButtonImportar"
        Me.ButtonImportar.Size = New System.Drawing.Size(121, 20)
        Me.ButtonImportar.TabIndex = 405
        Me.ButtonImportar.Text = "Importar Itemizado"
        Me.ButtonImportar.UseVisualStyleBackColor = True
        '
        'ButtonVerPartdasG
        '
        Me.ButtonVerPartdasG.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ButtonVerPartdasG.Location = New System.Drawing.Point(5, 20)
        Me.ButtonVerPartdasG.Name = "ButtonVerPartdasG"
        Me.ButtonVerPartdasG.Size = New System.Drawing.Size(121, 35)
        Me.ButtonVerPartdasG.TabIndex = 406
        Me.ButtonVerPartdasG.Text = "Ver Partidas  con Grupos"
        Me.ButtonVerPartdasG.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.ButtonVerPartdasG)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.ButtonVerPartidas)
        Me.Panel2.Location = New System.Drawing.Point(833, 505)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(132, 91)
        Me.Panel2.TabIndex = 135
        '
        'btnImportaPresupuesto
        '
        Me.btnImportaPresupuesto.Location = New System.Drawing.Point(746, 56)
        Me.btnImportaPresupuesto.Name = "btnImportaPresupuesto"
        Me.btnImportaPresupuesto.Size = New System.Drawing.Size(121, 20)
        Me.btnImportaPresupuesto.TabIndex = 406
        Me.btnImportaPresupuesto.Text = "Importar Presupuesto"
        Me.btnImportaPresupuesto.UseVisualStyleBackColor = True
        '
        'BtnFecha
        '
        Me.BtnFecha.Location = New System.Drawing.Point(873, 56)
        Me.BtnFecha.Name = "BtnFecha"
        Me.BtnFecha.Size = New System.Drawing.Size(92, 20)
        Me.BtnFecha.TabIndex = 407
        Me.BtnFecha.Text = "Fechas"
        Me.BtnFecha.UseVisualStyleBackColor = True
        '
        'PanelFecha
        '
        Me.PanelFecha.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFecha.Controls.Add(Me.ButtonSalirNro)
        Me.PanelFecha.Controls.Add(Me.Label30)
        Me.PanelFecha.Controls.Add(Me.DTPFechaFin)
        Me.PanelFecha.Controls.Add(Me.Label29)
        Me.PanelFecha.Controls.Add(Me.DTPFechaComienzo)
        Me.PanelFecha.Controls.Add(Me.PictureBox9)
        Me.PanelFecha.Controls.Add(Me.PictureBox10)
        Me.PanelFecha.Controls.Add(Me.BotonGrabarFecha)
        Me.PanelFecha.Location = New System.Drawing.Point(498, 317)
        Me.PanelFecha.Name = "PanelFecha"
        Me.PanelFecha.Size = New System.Drawing.Size(316, 182)
        Me.PanelFecha.TabIndex = 419
        Me.PanelFecha.Visible = False
        '
        'ButtonSalirNro
        '
        Me.ButtonSalirNro.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirNro.Location = New System.Drawing.Point(278, 3)
        Me.ButtonSalirNro.Name = "ButtonSalirNro"
        Me.ButtonSalirNro.Size = New System.Drawing.Size(31, 20)
        Me.ButtonSalirNro.TabIndex = 187
        Me.ButtonSalirNro.Text = "X"
        Me.ButtonSalirNro.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(27, 71)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(78, 13)
        Me.Label30.TabIndex = 186
        Me.Label30.Text = "Fecha Término"
        '
        'DTPFechaFin
        '
        Me.DTPFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaFin.Location = New System.Drawing.Point(108, 68)
        Me.DTPFechaFin.Name = "DTPFechaFin"
        Me.DTPFechaFin.Size = New System.Drawing.Size(95, 20)
        Me.DTPFechaFin.TabIndex = 185
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(27, 44)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 13)
        Me.Label29.TabIndex = 184
        Me.Label29.Text = "Fecha Inicio"
        '
        'DTPFechaComienzo
        '
        Me.DTPFechaComienzo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaComienzo.Location = New System.Drawing.Point(108, 41)
        Me.DTPFechaComienzo.Name = "DTPFechaComienzo"
        Me.DTPFechaComienzo.Size = New System.Drawing.Size(95, 20)
        Me.DTPFechaComienzo.TabIndex = 183
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox9.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox9.TabIndex = 181
        Me.PictureBox9.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Location = New System.Drawing.Point(-2, 151)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox10.TabIndex = 182
        Me.PictureBox10.TabStop = False
        '
        'BotonGrabarFecha
        '
        Me.BotonGrabarFecha.Location = New System.Drawing.Point(234, 127)
        Me.BotonGrabarFecha.Name = "BotonGrabarFecha"
        Me.BotonGrabarFecha.Size = New System.Drawing.Size(64, 20)
        Me.BotonGrabarFecha.TabIndex = 179
        Me.BotonGrabarFecha.Text = "Aceptar"
        Me.BotonGrabarFecha.UseVisualStyleBackColor = True
        '
        'FormEPresupuesto
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1243, 625)
        Me.Controls.Add(Me.PanelFecha)
        Me.Controls.Add(Me.BtnFecha)
        Me.Controls.Add(Me.btnImportaPresupuesto)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonImportar)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.ButtonUtilidades)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.ButtonInformes)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonRecursos)
        Me.Controls.Add(Me.ButtonUbicaciones)
        Me.Controls.Add(Me.ButtonPartidas)
        Me.Controls.Add(Me.PanelAreas)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.DGVAreas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MinimizeBox = False
        Me.Name = "FormEPresupuesto"
        Me.Text = "Presupuesto"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelAreas.ResumeLayout(False)
        Me.PanelAreas.PerformLayout()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVAreas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        CType(Me.PictureDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelFecha.ResumeLayout(False)
        Me.PanelFecha.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
