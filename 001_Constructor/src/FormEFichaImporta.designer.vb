Partial Class FormEFichaImporta
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEFichaImporta))
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonAyudaUbicacion = New System.Windows.Forms.Button()
        Me.ButtonImportar = New System.Windows.Forms.Button()
        Me.TxtUbicacion = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ofdArchivo = New System.Windows.Forms.OpenFileDialog()
        Me.DgImporta = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbltotReg = New System.Windows.Forms.Label()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ano = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Apellido1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Apellido2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombres = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FNacimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nacionalidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estudios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ECivil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sexo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SMilitar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValeVista = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ncuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDeposito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Formapagorem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValeVista1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AFP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcFondoAFP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcAdicAFP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCotVolAFP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonedaCotVolAFP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcCotVolAFP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CINP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcCotINP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodExCaja = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodRegImpo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIsapre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Isapre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcIsapre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PesosIsapre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UFIsapre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CLey18566 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcLey18566 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PesosLey18566 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCajaComp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CajaComp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreObra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Labor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cargo1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Area = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Recurso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodINE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoMO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumTarjeta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FichaPrivada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIVaca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnoOEmp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VacProg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiasVaca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIngreso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FTermContrato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FContratoVig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FInicioContra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CertSueldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CertHono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CerHonSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreAreaAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePartidaAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoTrabajador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodAfp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodAfpPrevired = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodIsapre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodIsaprePrev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CAFP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodCaja = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodCajaPrev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AfiliadoVol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePTP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcenPTP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AfiliadoVoluntario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumFun = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RutPagadorSub = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PagadorSubsidio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoPlazoContrato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cresultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DerechoSegCesantia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CotVolInp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AporSustTasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AporSustNumPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AporSustDesde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AporSustHasta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TramoAsigFam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MayorEdad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContratoAdicional = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentralizaGeneral = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TrabajadorJoven = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IngresoVacaciones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FhastaVacaciones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiasCorridoVaca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiasVacaCorre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiasVacaTomados = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaldoDiasVaca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EsContratoAdicional = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalCargas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InstitucionAPVIndiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodIntsAPVIndiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumContratoAPVIndiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPagoAPVIndiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVIndiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVUFIndiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVPorcIndiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InstitucionAPVColecTraba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodIntsAPVColecTraba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumContratoAPVColecTraba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPagoAPVColecTraba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVColecTraba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVUFColecTraba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVPorcColecTraba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InstitucionAPVColecEmp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodIntsAPVColecEmp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumContratoAPVColecEmp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPagoAPVColecEmp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVColecEmp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVUFColecEmp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVPorcColecEmp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InstitucionAPVDepConv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodIntsAPVDepConv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumContratoAPVDepConv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPagoAPVDepConv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVDepConv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVUFDepConv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVPorcDepConv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InstitucionAPVIndiv2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodIntsAPVIndiv2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumContratoAPVIndiv2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPagoAPVIndiv2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVIndiv2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVUFIndiv2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoAPVPorcIndiv2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cgratificacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estratero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.factor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidad2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.afpsc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codafpsc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgImporta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(884, 5)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 426
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonAyudaUbicacion
        '
        Me.ButtonAyudaUbicacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUbicacion.Location = New System.Drawing.Point(662, 81)
        Me.ButtonAyudaUbicacion.Name = "ButtonAyudaUbicacion"
        Me.ButtonAyudaUbicacion.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUbicacion.TabIndex = 416
        Me.ButtonAyudaUbicacion.Text = "?"
        Me.ButtonAyudaUbicacion.UseVisualStyleBackColor = True
        '
        'ButtonImportar
        '
        Me.ButtonImportar.Image = CType(resources.GetObject("ButtonImportar.Image"), System.Drawing.Image)
        Me.ButtonImportar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonImportar.Location = New System.Drawing.Point(820, 81)
        Me.ButtonImportar.Name = "ButtonImportar"
        Me.ButtonImportar.Size = New System.Drawing.Size(93, 24)
        Me.ButtonImportar.TabIndex = 413
        Me.ButtonImportar.Text = "Importar"
        Me.ButtonImportar.UseVisualStyleBackColor = True
        '
        'TxtUbicacion
        '
        Me.TxtUbicacion.Location = New System.Drawing.Point(73, 82)
        Me.TxtUbicacion.MaxLength = 15
        Me.TxtUbicacion.Name = "TxtUbicacion"
        Me.TxtUbicacion.ReadOnly = True
        Me.TxtUbicacion.Size = New System.Drawing.Size(583, 20)
        Me.TxtUbicacion.TabIndex = 411
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 39)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(934, 29)
        Me.PictureBox3.TabIndex = 410
        Me.PictureBox3.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(700, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(177, 23)
        Me.Label12.TabIndex = 409
        Me.Label12.Text = "Importacion Fichas"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(934, 39)
        Me.PictureBox2.TabIndex = 408
        Me.PictureBox2.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 407
        Me.Label7.Text = "Ubicacion"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 423)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(934, 22)
        Me.PictureBox1.TabIndex = 405
        Me.PictureBox1.TabStop = False
        '
        'DgImporta
        '
        Me.DgImporta.AllowUserToAddRows = False
        Me.DgImporta.AllowUserToDeleteRows = False
        Me.DgImporta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgImporta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgImporta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.Rut, Me.Nombre, Me.Mes, Me.Ano, Me.Apellido1, Me.Apellido2, Me.Nombres, Me.FNacimiento, Me.Nacionalidad, Me.Estudios, Me.ECivil, Me.Sexo, Me.SMilitar, Me.Estado, Me.FPago, Me.ValeVista, Me.Banco, Me.Sucursal, Me.Ncuenta, Me.TipoDeposito, Me.Formapagorem, Me.ValeVista1, Me.AFP, Me.TipoCuenta, Me.PorcFondoAFP, Me.PorcAdicAFP, Me.CCotVolAFP, Me.MonedaCotVolAFP, Me.PorcCotVolAFP, Me.CINP, Me.PorcCotINP, Me.CodExCaja, Me.CodRegImpo, Me.CIsapre, Me.Isapre, Me.PorcIsapre, Me.PesosIsapre, Me.UFIsapre, Me.CLey18566, Me.PorcLey18566, Me.PesosLey18566, Me.CCajaComp, Me.CajaComp, Me.Obra, Me.NombreObra, Me.Labor, Me.Cargo1, Me.Area, Me.Partida, Me.Recurso, Me.CodINE, Me.TipoMO, Me.NumTarjeta, Me.FichaPrivada, Me.FIVaca, Me.AnoOEmp, Me.VacProg, Me.DiasVaca, Me.FIngreso, Me.FTermContrato, Me.FContratoVig, Me.FInicioContra, Me.CertSueldo, Me.CertHono, Me.CerHonSA, Me.NombreAreaAct, Me.NombrePartidaAct, Me.IdRec, Me.TipoTrabajador, Me.CodAfp, Me.CodAfpPrevired, Me.CodIsapre, Me.CodIsaprePrev, Me.CAFP, Me.CodCaja, Me.CodCajaPrev, Me.AfiliadoVol, Me.NombrePTP, Me.PorcenPTP, Me.AfiliadoVoluntario, Me.NumFun, Me.RutPagadorSub, Me.PagadorSubsidio, Me.TipoPlazoContrato, Me.Cresultado, Me.DerechoSegCesantia, Me.CotVolInp, Me.AporSustTasa, Me.AporSustNumPer, Me.AporSustDesde, Me.AporSustHasta, Me.TramoAsigFam, Me.MayorEdad, Me.ContratoAdicional, Me.CentralizaGeneral, Me.TrabajadorJoven, Me.IngresoVacaciones, Me.FhastaVacaciones, Me.DiasCorridoVaca, Me.DiasVacaCorre, Me.DiasVacaTomados, Me.SaldoDiasVaca, Me.EsContratoAdicional, Me.IdSucursal, Me.TotalCargas, Me.InstitucionAPVIndiv, Me.CodIntsAPVIndiv, Me.NumContratoAPVIndiv, Me.FormaPagoAPVIndiv, Me.MontoAPVIndiv, Me.MontoAPVUFIndiv, Me.MontoAPVPorcIndiv, Me.InstitucionAPVColecTraba, Me.CodIntsAPVColecTraba, Me.NumContratoAPVColecTraba, Me.FormaPagoAPVColecTraba, Me.MontoAPVColecTraba, Me.MontoAPVUFColecTraba, Me.MontoAPVPorcColecTraba, Me.InstitucionAPVColecEmp, Me.CodIntsAPVColecEmp, Me.NumContratoAPVColecEmp, Me.FormaPagoAPVColecEmp, Me.MontoAPVColecEmp, Me.MontoAPVUFColecEmp, Me.MontoAPVPorcColecEmp, Me.InstitucionAPVDepConv, Me.CodIntsAPVDepConv, Me.NumContratoAPVDepConv, Me.FormaPagoAPVDepConv, Me.MontoAPVDepConv, Me.MontoAPVUFDepConv, Me.MontoAPVPorcDepConv, Me.InstitucionAPVIndiv2, Me.CodIntsAPVIndiv2, Me.NumContratoAPVIndiv2, Me.FormaPagoAPVIndiv2, Me.MontoAPVIndiv2, Me.MontoAPVUFIndiv2, Me.MontoAPVPorcIndiv2, Me.Cgratificacion, Me.Estratero, Me.unidad, Me.factor, Me.unidad2, Me.afpsc, Me.codafpsc})
        Me.DgImporta.Location = New System.Drawing.Point(12, 131)
        Me.DgImporta.Name = "DgImporta"
        Me.DgImporta.RowHeadersWidth = 11
        Me.DgImporta.Size = New System.Drawing.Size(910, 273)
        Me.DgImporta.TabIndex = 429
        '
        'Button1
        '
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(700, 82)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 21)
        Me.Button1.TabIndex = 431
        Me.Button1.Text = "Cargar Archivo"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 13)
        Me.Label1.TabIndex = 447
        Me.Label1.Text = "Cargando Archivo...."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 407)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 448
        Me.Label2.Text = "Total Registros"
        '
        'lbltotReg
        '
        Me.lbltotReg.AutoSize = True
        Me.lbltotReg.Location = New System.Drawing.Point(89, 407)
        Me.lbltotReg.Name = "lbltotReg"
        Me.lbltotReg.Size = New System.Drawing.Size(13, 13)
        Me.lbltotReg.TabIndex = 449
        Me.lbltotReg.Text = "0"
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.Visible = False
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        '
        'Mes
        '
        Me.Mes.DataPropertyName = "Mes"
        Me.Mes.HeaderText = "Mes"
        Me.Mes.Name = "Mes"
        '
        'Ano
        '
        Me.Ano.DataPropertyName = "Ano"
        Me.Ano.HeaderText = "Ano"
        Me.Ano.Name = "Ano"
        '
        'Apellido1
        '
        Me.Apellido1.DataPropertyName = "Apellido1"
        Me.Apellido1.HeaderText = "Apellido1"
        Me.Apellido1.Name = "Apellido1"
        '
        'Apellido2
        '
        Me.Apellido2.DataPropertyName = "Apellido2"
        Me.Apellido2.HeaderText = "Apellido2"
        Me.Apellido2.Name = "Apellido2"
        '
        'Nombres
        '
        Me.Nombres.DataPropertyName = "Nombres"
        Me.Nombres.HeaderText = "Nombres"
        Me.Nombres.Name = "Nombres"
        '
        'FNacimiento
        '
        Me.FNacimiento.DataPropertyName = "FNacimiento"
        Me.FNacimiento.HeaderText = "FNacimiento"
        Me.FNacimiento.Name = "FNacimiento"
        '
        'Nacionalidad
        '
        Me.Nacionalidad.DataPropertyName = "Nacionalidad"
        Me.Nacionalidad.HeaderText = "Nacionalidad"
        Me.Nacionalidad.Name = "Nacionalidad"
        '
        'Estudios
        '
        Me.Estudios.DataPropertyName = "Estudios"
        Me.Estudios.HeaderText = "Estudios"
        Me.Estudios.Name = "Estudios"
        '
        'ECivil
        '
        Me.ECivil.DataPropertyName = "ECivil"
        Me.ECivil.HeaderText = "ECivil"
        Me.ECivil.Name = "ECivil"
        '
        'Sexo
        '
        Me.Sexo.DataPropertyName = "Sexo"
        Me.Sexo.HeaderText = "Sexo"
        Me.Sexo.Name = "Sexo"
        '
        'SMilitar
        '
        Me.SMilitar.DataPropertyName = "SMilitar"
        Me.SMilitar.HeaderText = "SMilitar"
        Me.SMilitar.Name = "SMilitar"
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        '
        'FPago
        '
        Me.FPago.DataPropertyName = "FPago"
        Me.FPago.HeaderText = "FPago"
        Me.FPago.Name = "FPago"
        '
        'ValeVista
        '
        Me.ValeVista.DataPropertyName = "ValeVista"
        Me.ValeVista.HeaderText = "ValeVista"
        Me.ValeVista.Name = "ValeVista"
        '
        'Banco
        '
        Me.Banco.DataPropertyName = "Banco"
        Me.Banco.HeaderText = "Banco"
        Me.Banco.Name = "Banco"
        '
        'Sucursal
        '
        Me.Sucursal.DataPropertyName = "Sucursal"
        Me.Sucursal.HeaderText = "Sucursal"
        Me.Sucursal.Name = "Sucursal"
        '
        'Ncuenta
        '
        Me.Ncuenta.DataPropertyName = "Ncuenta"
        Me.Ncuenta.HeaderText = "NCuenta"
        Me.Ncuenta.Name = "Ncuenta"
        '
        'TipoDeposito
        '
        Me.TipoDeposito.DataPropertyName = "TipoDeposito"
        Me.TipoDeposito.HeaderText = "TipoDeposito"
        Me.TipoDeposito.Name = "TipoDeposito"
        '
        'Formapagorem
        '
        Me.Formapagorem.DataPropertyName = "Formapagorem"
        Me.Formapagorem.HeaderText = "Formapagorem"
        Me.Formapagorem.Name = "Formapagorem"
        '
        'ValeVista1
        '
        Me.ValeVista1.DataPropertyName = "ValeVista1"
        Me.ValeVista1.HeaderText = "ValeVista1"
        Me.ValeVista1.Name = "ValeVista1"
        '
        'AFP
        '
        Me.AFP.DataPropertyName = "AFP"
        Me.AFP.HeaderText = "AFP"
        Me.AFP.Name = "AFP"
        '
        'TipoCuenta
        '
        Me.TipoCuenta.DataPropertyName = "TipoCuenta"
        Me.TipoCuenta.HeaderText = "TipoCuenta"
        Me.TipoCuenta.Name = "TipoCuenta"
        '
        'PorcFondoAFP
        '
        Me.PorcFondoAFP.DataPropertyName = "PorcFondoAFP"
        Me.PorcFondoAFP.HeaderText = "PorcFondoAFP"
        Me.PorcFondoAFP.Name = "PorcFondoAFP"
        '
        'PorcAdicAFP
        '
        Me.PorcAdicAFP.DataPropertyName = "PorcAdicAFP"
        Me.PorcAdicAFP.HeaderText = "PorcAdicAFP"
        Me.PorcAdicAFP.Name = "PorcAdicAFP"
        '
        'CCotVolAFP
        '
        Me.CCotVolAFP.DataPropertyName = "CCotVolAFP"
        Me.CCotVolAFP.HeaderText = "CCotVolAFP"
        Me.CCotVolAFP.Name = "CCotVolAFP"
        '
        'MonedaCotVolAFP
        '
        Me.MonedaCotVolAFP.DataPropertyName = "MonedaCotVolAFP"
        Me.MonedaCotVolAFP.HeaderText = "MonedaCotVolAFP"
        Me.MonedaCotVolAFP.Name = "MonedaCotVolAFP"
        '
        'PorcCotVolAFP
        '
        Me.PorcCotVolAFP.DataPropertyName = "PorcCotVolAFP"
        Me.PorcCotVolAFP.HeaderText = "PorcCotVolAFP"
        Me.PorcCotVolAFP.Name = "PorcCotVolAFP"
        '
        'CINP
        '
        Me.CINP.DataPropertyName = "CINP"
        Me.CINP.HeaderText = "CINP"
        Me.CINP.Name = "CINP"
        '
        'PorcCotINP
        '
        Me.PorcCotINP.DataPropertyName = "PorcCotINP"
        Me.PorcCotINP.HeaderText = "PorcCotINP"
        Me.PorcCotINP.Name = "PorcCotINP"
        '
        'CodExCaja
        '
        Me.CodExCaja.DataPropertyName = "CodExCaja"
        Me.CodExCaja.HeaderText = "CodExCaja"
        Me.CodExCaja.Name = "CodExCaja"
        '
        'CodRegImpo
        '
        Me.CodRegImpo.DataPropertyName = "CodRegImpo"
        Me.CodRegImpo.HeaderText = "CodRegImpo"
        Me.CodRegImpo.Name = "CodRegImpo"
        '
        'CIsapre
        '
        Me.CIsapre.DataPropertyName = "CIsapre"
        Me.CIsapre.HeaderText = "CIsapre"
        Me.CIsapre.Name = "CIsapre"
        '
        'Isapre
        '
        Me.Isapre.DataPropertyName = "Isapre"
        Me.Isapre.HeaderText = "Isapre"
        Me.Isapre.Name = "Isapre"
        '
        'PorcIsapre
        '
        Me.PorcIsapre.DataPropertyName = "PorcIsapre"
        Me.PorcIsapre.HeaderText = "PorcIsapre"
        Me.PorcIsapre.Name = "PorcIsapre"
        '
        'PesosIsapre
        '
        Me.PesosIsapre.DataPropertyName = "PesosIsapre"
        Me.PesosIsapre.HeaderText = "PesosIsapre"
        Me.PesosIsapre.Name = "PesosIsapre"
        '
        'UFIsapre
        '
        Me.UFIsapre.DataPropertyName = "UFIsapre"
        Me.UFIsapre.HeaderText = "UFIsapre"
        Me.UFIsapre.Name = "UFIsapre"
        '
        'CLey18566
        '
        Me.CLey18566.DataPropertyName = "CLey18566"
        Me.CLey18566.HeaderText = "CLey18566"
        Me.CLey18566.Name = "CLey18566"
        '
        'PorcLey18566
        '
        Me.PorcLey18566.DataPropertyName = "PorcLey18566"
        Me.PorcLey18566.HeaderText = "PorcLey18566"
        Me.PorcLey18566.Name = "PorcLey18566"
        '
        'PesosLey18566
        '
        Me.PesosLey18566.DataPropertyName = "PesosLey18566"
        Me.PesosLey18566.HeaderText = "PesosLey18566"
        Me.PesosLey18566.Name = "PesosLey18566"
        '
        'CCajaComp
        '
        Me.CCajaComp.DataPropertyName = "CCajaComp"
        Me.CCajaComp.HeaderText = "CCajaComp"
        Me.CCajaComp.Name = "CCajaComp"
        '
        'CajaComp
        '
        Me.CajaComp.DataPropertyName = "CajaComp"
        Me.CajaComp.HeaderText = "CajaComp"
        Me.CajaComp.Name = "CajaComp"
        '
        'Obra
        '
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        '
        'NombreObra
        '
        Me.NombreObra.DataPropertyName = "NombreObra"
        Me.NombreObra.HeaderText = "NombreObra"
        Me.NombreObra.Name = "NombreObra"
        '
        'Labor
        '
        Me.Labor.DataPropertyName = "Labor"
        Me.Labor.HeaderText = "Labor"
        Me.Labor.Name = "Labor"
        '
        'Cargo1
        '
        Me.Cargo1.DataPropertyName = "Cargo1"
        Me.Cargo1.HeaderText = "Cargo1"
        Me.Cargo1.Name = "Cargo1"
        '
        'Area
        '
        Me.Area.DataPropertyName = "Area"
        Me.Area.HeaderText = "Area"
        Me.Area.Name = "Area"
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        '
        'Recurso
        '
        Me.Recurso.DataPropertyName = "Recurso"
        Me.Recurso.HeaderText = "Recurso"
        Me.Recurso.Name = "Recurso"
        '
        'CodINE
        '
        Me.CodINE.DataPropertyName = "CodINE"
        Me.CodINE.HeaderText = "CodINE"
        Me.CodINE.Name = "CodINE"
        '
        'TipoMO
        '
        Me.TipoMO.DataPropertyName = "TipoMO"
        Me.TipoMO.HeaderText = "TipoMO"
        Me.TipoMO.Name = "TipoMO"
        '
        'NumTarjeta
        '
        Me.NumTarjeta.DataPropertyName = "NumTarjeta"
        Me.NumTarjeta.HeaderText = "NumTarjeta"
        Me.NumTarjeta.Name = "NumTarjeta"
        '
        'FichaPrivada
        '
        Me.FichaPrivada.DataPropertyName = "FichaPrivada"
        Me.FichaPrivada.HeaderText = "FichaPrivada"
        Me.FichaPrivada.Name = "FichaPrivada"
        '
        'FIVaca
        '
        Me.FIVaca.DataPropertyName = "FIVaca"
        Me.FIVaca.HeaderText = "FIVaca"
        Me.FIVaca.Name = "FIVaca"
        '
        'AnoOEmp
        '
        Me.AnoOEmp.DataPropertyName = "AnoOEmp"
        Me.AnoOEmp.HeaderText = "AnoOEmp"
        Me.AnoOEmp.Name = "AnoOEmp"
        '
        'VacProg
        '
        Me.VacProg.DataPropertyName = "VacProg"
        Me.VacProg.HeaderText = "VacProg"
        Me.VacProg.Name = "VacProg"
        '
        'DiasVaca
        '
        Me.DiasVaca.DataPropertyName = "DiasVaca"
        Me.DiasVaca.HeaderText = "DiasVaca"
        Me.DiasVaca.Name = "DiasVaca"
        '
        'FIngreso
        '
        Me.FIngreso.DataPropertyName = "FIngreso"
        Me.FIngreso.HeaderText = "FIngreso"
        Me.FIngreso.Name = "FIngreso"
        '
        'FTermContrato
        '
        Me.FTermContrato.DataPropertyName = "FTermContrato"
        Me.FTermContrato.HeaderText = "FTermContrato"
        Me.FTermContrato.Name = "FTermContrato"
        '
        'FContratoVig
        '
        Me.FContratoVig.DataPropertyName = "FContratoVig"
        Me.FContratoVig.HeaderText = "FContratoVig"
        Me.FContratoVig.Name = "FContratoVig"
        '
        'FInicioContra
        '
        Me.FInicioContra.DataPropertyName = "FInicioContra"
        Me.FInicioContra.HeaderText = "FInicioContra"
        Me.FInicioContra.Name = "FInicioContra"
        '
        'CertSueldo
        '
        Me.CertSueldo.DataPropertyName = "CertSueldo"
        Me.CertSueldo.HeaderText = "CertSueldo"
        Me.CertSueldo.Name = "CertSueldo"
        '
        'CertHono
        '
        Me.CertHono.DataPropertyName = "CertHono"
        Me.CertHono.HeaderText = "CertHono"
        Me.CertHono.Name = "CertHono"
        '
        'CerHonSA
        '
        Me.CerHonSA.DataPropertyName = "CerHonSA"
        Me.CerHonSA.HeaderText = "CerHonSA"
        Me.CerHonSA.Name = "CerHonSA"
        '
        'NombreAreaAct
        '
        Me.NombreAreaAct.DataPropertyName = "NombreAreaAct"
        Me.NombreAreaAct.HeaderText = "NombreAreaAct"
        Me.NombreAreaAct.Name = "NombreAreaAct"
        '
        'NombrePartidaAct
        '
        Me.NombrePartidaAct.DataPropertyName = "NombrePartidaAct"
        Me.NombrePartidaAct.HeaderText = "NombrePartidaAct"
        Me.NombrePartidaAct.Name = "NombrePartidaAct"
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "IdRec"
        Me.IdRec.Name = "IdRec"
        '
        'TipoTrabajador
        '
        Me.TipoTrabajador.DataPropertyName = "TipoTrabajador"
        Me.TipoTrabajador.HeaderText = "TipoTrabajador"
        Me.TipoTrabajador.Name = "TipoTrabajador"
        '
        'CodAfp
        '
        Me.CodAfp.DataPropertyName = "CodAfp"
        Me.CodAfp.HeaderText = "CodAfp"
        Me.CodAfp.Name = "CodAfp"
        '
        'CodAfpPrevired
        '
        Me.CodAfpPrevired.DataPropertyName = "CodAfpPrevired"
        Me.CodAfpPrevired.HeaderText = "CodAfpPrevired"
        Me.CodAfpPrevired.Name = "CodAfpPrevired"
        '
        'CodIsapre
        '
        Me.CodIsapre.DataPropertyName = "CodIsapre"
        Me.CodIsapre.HeaderText = "CodIsapre"
        Me.CodIsapre.Name = "CodIsapre"
        '
        'CodIsaprePrev
        '
        Me.CodIsaprePrev.DataPropertyName = "CodIsaprePrev"
        Me.CodIsaprePrev.HeaderText = "CodIsaprePrev"
        Me.CodIsaprePrev.Name = "CodIsaprePrev"
        '
        'CAFP
        '
        Me.CAFP.DataPropertyName = "CAFP"
        Me.CAFP.HeaderText = "CAFP"
        Me.CAFP.Name = "CAFP"
        '
        'CodCaja
        '
        Me.CodCaja.DataPropertyName = "CodCaja"
        Me.CodCaja.HeaderText = "CodCaja"
        Me.CodCaja.Name = "CodCaja"
        '
        'CodCajaPrev
        '
        Me.CodCajaPrev.DataPropertyName = "CodCajaPrev"
        Me.CodCajaPrev.HeaderText = "CodCajaPrev"
        Me.CodCajaPrev.Name = "CodCajaPrev"
        '
        'AfiliadoVol
        '
        Me.AfiliadoVol.DataPropertyName = "AfiliadoVol"
        Me.AfiliadoVol.HeaderText = "AfiliadoVol"
        Me.AfiliadoVol.Name = "AfiliadoVol"
        '
        'NombrePTP
        '
        Me.NombrePTP.DataPropertyName = "NombrePTP"
        Me.NombrePTP.HeaderText = "NombrePTP"
        Me.NombrePTP.Name = "NombrePTP"
        '
        'PorcenPTP
        '
        Me.PorcenPTP.DataPropertyName = "PorcenPTP"
        Me.PorcenPTP.HeaderText = "PorcenPTP"
        Me.PorcenPTP.Name = "PorcenPTP"
        '
        'AfiliadoVoluntario
        '
        Me.AfiliadoVoluntario.DataPropertyName = "AfiliadoVoluntario"
        Me.AfiliadoVoluntario.HeaderText = "AfiliadoVoluntario"
        Me.AfiliadoVoluntario.Name = "AfiliadoVoluntario"
        '
        'NumFun
        '
        Me.NumFun.DataPropertyName = "NumFun"
        Me.NumFun.HeaderText = "NumFun"
        Me.NumFun.Name = "NumFun"
        '
        'RutPagadorSub
        '
        Me.RutPagadorSub.DataPropertyName = "RutPagadorSub"
        Me.RutPagadorSub.HeaderText = "RutPagadorSub"
        Me.RutPagadorSub.Name = "RutPagadorSub"
        '
        'PagadorSubsidio
        '
        Me.PagadorSubsidio.DataPropertyName = "PagadorSubsidio"
        Me.PagadorSubsidio.HeaderText = "PagadorSubsidio"
        Me.PagadorSubsidio.Name = "PagadorSubsidio"
        '
        'TipoPlazoContrato
        '
        Me.TipoPlazoContrato.DataPropertyName = "TipoPlazoContrato"
        Me.TipoPlazoContrato.HeaderText = "TipoPlazoContrato"
        Me.TipoPlazoContrato.Name = "TipoPlazoContrato"
        '
        'Cresultado
        '
        Me.Cresultado.DataPropertyName = "Cresultado"
        Me.Cresultado.HeaderText = "Cresultado"
        Me.Cresultado.Name = "Cresultado"
        '
        'DerechoSegCesantia
        '
        Me.DerechoSegCesantia.DataPropertyName = "DerechoSegCesantia"
        Me.DerechoSegCesantia.HeaderText = "DerechoSegCesantia"
        Me.DerechoSegCesantia.Name = "DerechoSegCesantia"
        '
        'CotVolInp
        '
        Me.CotVolInp.DataPropertyName = "CotVolInp"
        Me.CotVolInp.HeaderText = "CotVolInp"
        Me.CotVolInp.Name = "CotVolInp"
        '
        'AporSustTasa
        '
        Me.AporSustTasa.DataPropertyName = "AporSustTasa"
        Me.AporSustTasa.HeaderText = "AporSustTasa"
        Me.AporSustTasa.Name = "AporSustTasa"
        '
        'AporSustNumPer
        '
        Me.AporSustNumPer.DataPropertyName = "AporSustNumPer"
        Me.AporSustNumPer.HeaderText = "AporSustNumPer"
        Me.AporSustNumPer.Name = "AporSustNumPer"
        '
        'AporSustDesde
        '
        Me.AporSustDesde.DataPropertyName = "AporSustDesde"
        Me.AporSustDesde.HeaderText = "AporSustDesde"
        Me.AporSustDesde.Name = "AporSustDesde"
        '
        'AporSustHasta
        '
        Me.AporSustHasta.DataPropertyName = "AporSustHasta"
        Me.AporSustHasta.HeaderText = "AporSustHasta"
        Me.AporSustHasta.Name = "AporSustHasta"
        '
        'TramoAsigFam
        '
        Me.TramoAsigFam.DataPropertyName = "TramoAsigFam"
        Me.TramoAsigFam.HeaderText = "TramoAsigFam"
        Me.TramoAsigFam.Name = "TramoAsigFam"
        '
        'MayorEdad
        '
        Me.MayorEdad.DataPropertyName = "MayorEdad"
        Me.MayorEdad.HeaderText = "MayorEdad"
        Me.MayorEdad.Name = "MayorEdad"
        '
        'ContratoAdicional
        '
        Me.ContratoAdicional.DataPropertyName = "ContratoAdicional"
        Me.ContratoAdicional.HeaderText = "ContratoAdicional"
        Me.ContratoAdicional.Name = "ContratoAdicional"
        '
        'CentralizaGeneral
        '
        Me.CentralizaGeneral.DataPropertyName = "CentralizaGeneral"
        Me.CentralizaGeneral.HeaderText = "CentralizaGeneral"
        Me.CentralizaGeneral.Name = "CentralizaGeneral"
        '
        'TrabajadorJoven
        '
        Me.TrabajadorJoven.DataPropertyName = "TrabajadorJoven"
        Me.TrabajadorJoven.HeaderText = "TrabajadorJoven"
        Me.TrabajadorJoven.Name = "TrabajadorJoven"
        '
        'IngresoVacaciones
        '
        Me.IngresoVacaciones.DataPropertyName = "IngresoVacaciones"
        Me.IngresoVacaciones.HeaderText = "IngresoVacaciones"
        Me.IngresoVacaciones.Name = "IngresoVacaciones"
        '
        'FhastaVacaciones
        '
        Me.FhastaVacaciones.DataPropertyName = "FhastaVacaciones"
        Me.FhastaVacaciones.HeaderText = "FhastaVacaciones"
        Me.FhastaVacaciones.Name = "FhastaVacaciones"
        '
        'DiasCorridoVaca
        '
        Me.DiasCorridoVaca.DataPropertyName = "DiasCorridoVaca"
        Me.DiasCorridoVaca.HeaderText = "DiasCorridoVaca"
        Me.DiasCorridoVaca.Name = "DiasCorridoVaca"
        '
        'DiasVacaCorre
        '
        Me.DiasVacaCorre.DataPropertyName = "DiasVacaCorre"
        Me.DiasVacaCorre.HeaderText = "DiasVacaCorre"
        Me.DiasVacaCorre.Name = "DiasVacaCorre"
        '
        'DiasVacaTomados
        '
        Me.DiasVacaTomados.DataPropertyName = "DiasVacaTomados"
        Me.DiasVacaTomados.HeaderText = "DiasVacaTomados"
        Me.DiasVacaTomados.Name = "DiasVacaTomados"
        '
        'SaldoDiasVaca
        '
        Me.SaldoDiasVaca.DataPropertyName = "SaldoDiasVaca"
        Me.SaldoDiasVaca.HeaderText = "SaldoDiasVaca"
        Me.SaldoDiasVaca.Name = "SaldoDiasVaca"
        '
        'EsContratoAdicional
        '
        Me.EsContratoAdicional.DataPropertyName = "EsContratoAdicional"
        Me.EsContratoAdicional.HeaderText = "EsContratoAdicional"
        Me.EsContratoAdicional.Name = "EsContratoAdicional"
        '
        'IdSucursal
        '
        Me.IdSucursal.DataPropertyName = "IdSucursal"
        Me.IdSucursal.HeaderText = "IdSucursal"
        Me.IdSucursal.Name = "IdSucursal"
        '
        'TotalCargas
        '
        Me.TotalCargas.DataPropertyName = "TotalCargas"
        Me.TotalCargas.HeaderText = "TotalCargas"
        Me.TotalCargas.Name = "TotalCargas"
        '
        'InstitucionAPVIndiv
        '
        Me.InstitucionAPVIndiv.DataPropertyName = "InstitucionAPVIndiv"
        Me.InstitucionAPVIndiv.HeaderText = "InstitucionAPVIndiv"
        Me.InstitucionAPVIndiv.Name = "InstitucionAPVIndiv"
        '
        'CodIntsAPVIndiv
        '
        Me.CodIntsAPVIndiv.DataPropertyName = "CodIntsAPVIndiv"
        Me.CodIntsAPVIndiv.HeaderText = "CodIntsAPVIndiv"
        Me.CodIntsAPVIndiv.Name = "CodIntsAPVIndiv"
        '
        'NumContratoAPVIndiv
        '
        Me.NumContratoAPVIndiv.DataPropertyName = "NumContratoAPVIndiv"
        Me.NumContratoAPVIndiv.HeaderText = "NumContratoAPVIndiv"
        Me.NumContratoAPVIndiv.Name = "NumContratoAPVIndiv"
        '
        'FormaPagoAPVIndiv
        '
        Me.FormaPagoAPVIndiv.DataPropertyName = "FormaPagoAPVIndiv"
        Me.FormaPagoAPVIndiv.HeaderText = "FormaPagoAPVIndiv"
        Me.FormaPagoAPVIndiv.Name = "FormaPagoAPVIndiv"
        '
        'MontoAPVIndiv
        '
        Me.MontoAPVIndiv.DataPropertyName = "MontoAPVIndiv"
        Me.MontoAPVIndiv.HeaderText = "MontoAPVIndiv"
        Me.MontoAPVIndiv.Name = "MontoAPVIndiv"
        '
        'MontoAPVUFIndiv
        '
        Me.MontoAPVUFIndiv.DataPropertyName = "MontoAPVUFIndiv"
        Me.MontoAPVUFIndiv.HeaderText = "MontoAPVUFIndiv"
        Me.MontoAPVUFIndiv.Name = "MontoAPVUFIndiv"
        '
        'MontoAPVPorcIndiv
        '
        Me.MontoAPVPorcIndiv.DataPropertyName = "MontoAPVPorcIndiv"
        Me.MontoAPVPorcIndiv.HeaderText = "MontoAPVPorcIndiv"
        Me.MontoAPVPorcIndiv.Name = "MontoAPVPorcIndiv"
        '
        'InstitucionAPVColecTraba
        '
        Me.InstitucionAPVColecTraba.DataPropertyName = "InstitucionAPVColecTraba"
        Me.InstitucionAPVColecTraba.HeaderText = "InstitucionAPVColecTraba"
        Me.InstitucionAPVColecTraba.Name = "InstitucionAPVColecTraba"
        '
        'CodIntsAPVColecTraba
        '
        Me.CodIntsAPVColecTraba.DataPropertyName = "CodIntsAPVColecTraba"
        Me.CodIntsAPVColecTraba.HeaderText = "CodIntsAPVColecTraba"
        Me.CodIntsAPVColecTraba.Name = "CodIntsAPVColecTraba"
        '
        'NumContratoAPVColecTraba
        '
        Me.NumContratoAPVColecTraba.DataPropertyName = "NumContratoAPVColecTraba"
        Me.NumContratoAPVColecTraba.HeaderText = "NumContratoAPVColecTraba"
        Me.NumContratoAPVColecTraba.Name = "NumContratoAPVColecTraba"
        '
        'FormaPagoAPVColecTraba
        '
        Me.FormaPagoAPVColecTraba.DataPropertyName = "FormaPagoAPVColecTraba"
        Me.FormaPagoAPVColecTraba.HeaderText = "FormaPagoAPVColecTraba"
        Me.FormaPagoAPVColecTraba.Name = "FormaPagoAPVColecTraba"
        '
        'MontoAPVColecTraba
        '
        Me.MontoAPVColecTraba.DataPropertyName = "MontoAPVColecTraba"
        Me.MontoAPVColecTraba.HeaderText = "MontoAPVColecTraba"
        Me.MontoAPVColecTraba.Name = "MontoAPVColecTraba"
        '
        'MontoAPVUFColecTraba
        '
        Me.MontoAPVUFColecTraba.DataPropertyName = "MontoAPVUFColecTraba"
        Me.MontoAPVUFColecTraba.HeaderText = "MontoAPVUFColecTraba"
        Me.MontoAPVUFColecTraba.Name = "MontoAPVUFColecTraba"
        '
        'MontoAPVPorcColecTraba
        '
        Me.MontoAPVPorcColecTraba.DataPropertyName = "MontoAPVPorcColecTraba"
        Me.MontoAPVPorcColecTraba.HeaderText = "MontoAPVPorcColecTraba"
        Me.MontoAPVPorcColecTraba.Name = "MontoAPVPorcColecTraba"
        '
        'InstitucionAPVColecEmp
        '
        Me.InstitucionAPVColecEmp.DataPropertyName = "InstitucionAPVColecEmp"
        Me.InstitucionAPVColecEmp.HeaderText = "InstitucionAPVColecEmp"
        Me.InstitucionAPVColecEmp.Name = "InstitucionAPVColecEmp"
        '
        'CodIntsAPVColecEmp
        '
        Me.CodIntsAPVColecEmp.DataPropertyName = "CodIntsAPVColecEmp"
        Me.CodIntsAPVColecEmp.HeaderText = "CodIntsAPVColecEmp"
        Me.CodIntsAPVColecEmp.Name = "CodIntsAPVColecEmp"
        '
        'NumContratoAPVColecEmp
        '
        Me.NumContratoAPVColecEmp.DataPropertyName = "NumContratoAPVColecEmp"
        Me.NumContratoAPVColecEmp.HeaderText = "NumContratoAPVColecEmp"
        Me.NumContratoAPVColecEmp.Name = "NumContratoAPVColecEmp"
        '
        'FormaPagoAPVColecEmp
        '
        Me.FormaPagoAPVColecEmp.DataPropertyName = "FormaPagoAPVColecEmp"
        Me.FormaPagoAPVColecEmp.HeaderText = "FormaPagoAPVColecEmp"
        Me.FormaPagoAPVColecEmp.Name = "FormaPagoAPVColecEmp"
        '
        'MontoAPVColecEmp
        '
        Me.MontoAPVColecEmp.DataPropertyName = "MontoAPVColecEmp"
        Me.MontoAPVColecEmp.HeaderText = "MontoAPVColecEmp"
        Me.MontoAPVColecEmp.Name = "MontoAPVColecEmp"
        '
        'MontoAPVUFColecEmp
        '
        Me.MontoAPVUFColecEmp.DataPropertyName = "MontoAPVUFColecEmp"
        Me.MontoAPVUFColecEmp.HeaderText = "MontoAPVUFColecEmp"
        Me.MontoAPVUFColecEmp.Name = "MontoAPVUFColecEmp"
        '
        'MontoAPVPorcColecEmp
        '
        Me.MontoAPVPorcColecEmp.DataPropertyName = "MontoAPVPorcColecEmp"
        Me.MontoAPVPorcColecEmp.HeaderText = "MontoAPVPorcColecEmp"
        Me.MontoAPVPorcColecEmp.Name = "MontoAPVPorcColecEmp"
        '
        'InstitucionAPVDepConv
        '
        Me.InstitucionAPVDepConv.DataPropertyName = "InstitucionAPVDepConv"
        Me.InstitucionAPVDepConv.HeaderText = "InstitucionAPVDepConv"
        Me.InstitucionAPVDepConv.Name = "InstitucionAPVDepConv"
        '
        'CodIntsAPVDepConv
        '
        Me.CodIntsAPVDepConv.DataPropertyName = "CodIntsAPVDepConv"
        Me.CodIntsAPVDepConv.HeaderText = "CodIntsAPVDepConv"
        Me.CodIntsAPVDepConv.Name = "CodIntsAPVDepConv"
        '
        'NumContratoAPVDepConv
        '
        Me.NumContratoAPVDepConv.DataPropertyName = "NumContratoAPVDepConv"
        Me.NumContratoAPVDepConv.HeaderText = "NumContratoAPVDepConv"
        Me.NumContratoAPVDepConv.Name = "NumContratoAPVDepConv"
        '
        'FormaPagoAPVDepConv
        '
        Me.FormaPagoAPVDepConv.DataPropertyName = "FormaPagoAPVDepConv"
        Me.FormaPagoAPVDepConv.HeaderText = "FormaPagoAPVDepConv"
        Me.FormaPagoAPVDepConv.Name = "FormaPagoAPVDepConv"
        '
        'MontoAPVDepConv
        '
        Me.MontoAPVDepConv.DataPropertyName = "MontoAPVDepConv"
        Me.MontoAPVDepConv.HeaderText = "MontoAPVDepConv"
        Me.MontoAPVDepConv.Name = "MontoAPVDepConv"
        '
        'MontoAPVUFDepConv
        '
        Me.MontoAPVUFDepConv.DataPropertyName = "MontoAPVUFDepConv"
        Me.MontoAPVUFDepConv.HeaderText = "MontoAPVUFDepConv"
        Me.MontoAPVUFDepConv.Name = "MontoAPVUFDepConv"
        '
        'MontoAPVPorcDepConv
        '
        Me.MontoAPVPorcDepConv.DataPropertyName = "MontoAPVPorcDepConv"
        Me.MontoAPVPorcDepConv.HeaderText = "MontoAPVPorcDepConv"
        Me.MontoAPVPorcDepConv.Name = "MontoAPVPorcDepConv"
        '
        'InstitucionAPVIndiv2
        '
        Me.InstitucionAPVIndiv2.DataPropertyName = "InstitucionAPVIndiv2"
        Me.InstitucionAPVIndiv2.HeaderText = "InstitucionAPVIndiv2"
        Me.InstitucionAPVIndiv2.Name = "InstitucionAPVIndiv2"
        '
        'CodIntsAPVIndiv2
        '
        Me.CodIntsAPVIndiv2.DataPropertyName = "CodIntsAPVIndiv2"
        Me.CodIntsAPVIndiv2.HeaderText = "CodIntsAPVIndiv2"
        Me.CodIntsAPVIndiv2.Name = "CodIntsAPVIndiv2"
        '
        'NumContratoAPVIndiv2
        '
        Me.NumContratoAPVIndiv2.DataPropertyName = "NumContratoAPVIndiv2"
        Me.NumContratoAPVIndiv2.HeaderText = "NumContratoAPVIndiv2"
        Me.NumContratoAPVIndiv2.Name = "NumContratoAPVIndiv2"
        '
        'FormaPagoAPVIndiv2
        '
        Me.FormaPagoAPVIndiv2.DataPropertyName = "FormaPagoAPVIndiv2"
        Me.FormaPagoAPVIndiv2.HeaderText = "FormaPagoAPVIndiv2"
        Me.FormaPagoAPVIndiv2.Name = "FormaPagoAPVIndiv2"
        '
        'MontoAPVIndiv2
        '
        Me.MontoAPVIndiv2.DataPropertyName = "MontoAPVIndiv2"
        Me.MontoAPVIndiv2.HeaderText = "MontoAPVIndiv2"
        Me.MontoAPVIndiv2.Name = "MontoAPVIndiv2"
        '
        'MontoAPVUFIndiv2
        '
        Me.MontoAPVUFIndiv2.DataPropertyName = "MontoAPVUFIndiv2"
        Me.MontoAPVUFIndiv2.HeaderText = "MontoAPVUFIndiv2"
        Me.MontoAPVUFIndiv2.Name = "MontoAPVUFIndiv2"
        '
        'MontoAPVPorcIndiv2
        '
        Me.MontoAPVPorcIndiv2.DataPropertyName = "MontoAPVPorcIndiv2"
        Me.MontoAPVPorcIndiv2.HeaderText = "MontoAPVPorcIndiv2"
        Me.MontoAPVPorcIndiv2.Name = "MontoAPVPorcIndiv2"
        '
        'Cgratificacion
        '
        Me.Cgratificacion.DataPropertyName = "Cgratificacion"
        Me.Cgratificacion.HeaderText = "Cgratificacion"
        Me.Cgratificacion.Name = "Cgratificacion"
        '
        'Estratero
        '
        Me.Estratero.DataPropertyName = "Estratero"
        Me.Estratero.HeaderText = "Estratero"
        Me.Estratero.Name = "Estratero"
        '
        'unidad
        '
        Me.unidad.DataPropertyName = "unidad"
        Me.unidad.HeaderText = "unidad"
        Me.unidad.Name = "unidad"
        '
        'factor
        '
        Me.factor.DataPropertyName = "factor"
        Me.factor.HeaderText = "factor"
        Me.factor.Name = "factor"
        '
        'unidad2
        '
        Me.unidad2.DataPropertyName = "unidad2"
        Me.unidad2.HeaderText = "unidad2"
        Me.unidad2.Name = "unidad2"
        '
        'afpsc
        '
        Me.afpsc.DataPropertyName = "afpsc"
        Me.afpsc.HeaderText = "afpsc"
        Me.afpsc.Name = "afpsc"
        '
        'codafpsc
        '
        Me.codafpsc.DataPropertyName = "codafpsc"
        Me.codafpsc.HeaderText = "codafpsc"
        Me.codafpsc.Name = "codafpsc"
        '
        'FormEFichaImporta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 445)
        Me.Controls.Add(Me.lbltotReg)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DgImporta)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonAyudaUbicacion)
        Me.Controls.Add(Me.ButtonImportar)
        Me.Controls.Add(Me.TxtUbicacion)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "FormEFichaImporta"
        Me.Text = "Importar Guia"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgImporta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
