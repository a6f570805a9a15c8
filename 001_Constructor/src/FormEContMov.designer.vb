Partial Class FormEContMov
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.PanelTotales = New System.Windows.Forms.Panel
        Me.LblAvisoTotal = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtTotalDiferencia = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtTotalDebe = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtTotalHaber = New System.Windows.Forms.TextBox
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.PanelCuentas = New System.Windows.Forms.Panel
        Me.ButtonRecDuplicar = New System.Windows.Forms.Button
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonRecEditar = New System.Windows.Forms.Button
        Me.ButtonRecNueva = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker
        Me.Label21 = New System.Windows.Forms.Label
        Me.ComboTipoMovto = New System.Windows.Forms.ComboBox
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.TxtMes = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtTipoDigitacion = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.LblTipoDoc = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.TxtEstadoCont = New System.Windows.Forms.TextBox
        Me.TxtGlosa = New System.Windows.Forms.TextBox
        Me.TxtNroMovto = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdMovto = New System.Windows.Forms.TextBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.DGVCuentas = New System.Windows.Forms.DataGridView
        Me.IdMovtoDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clasificador = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaVence = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdLibroCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Debe = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Haber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Glosa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdCCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroRef = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoRef = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ArchivoImp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdLibroRef = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cconciliacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonDuplicar = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.PanelEditarNro = New System.Windows.Forms.Panel
        Me.chkCruzado = New System.Windows.Forms.CheckBox
        Me.Cb_formacheque = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtpagador = New System.Windows.Forms.TextBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.ButtonSalirNro = New System.Windows.Forms.Button
        Me.ButtonGrabarNro = New System.Windows.Forms.Button
        Me.LblConvMoneda = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.btncalc = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DTPFechaFin = New System.Windows.Forms.DateTimePicker
        Me.DTPFechaInicio = New System.Windows.Forms.DateTimePicker
        Me.ButtonVerDoctos = New System.Windows.Forms.Button
        Me.ButtonInfProveedor = New System.Windows.Forms.Button
        Me.ButtonInfAnalisis = New System.Windows.Forms.Button
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.ButtonExportar = New System.Windows.Forms.Button
        Me.Grilla = New Constructor.Grilla
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboIFRS = New System.Windows.Forms.ComboBox
        Me.PanelTotales.SuspendLayout()
        Me.PanelCuentas.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCuentas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEditarNro.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTotales
        '
        Me.PanelTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelTotales.Controls.Add(Me.LblAvisoTotal)
        Me.PanelTotales.Controls.Add(Me.Label3)
        Me.PanelTotales.Controls.Add(Me.TxtTotalDiferencia)
        Me.PanelTotales.Controls.Add(Me.Label26)
        Me.PanelTotales.Controls.Add(Me.TxtTotalDebe)
        Me.PanelTotales.Controls.Add(Me.Label20)
        Me.PanelTotales.Controls.Add(Me.TxtTotalHaber)
        Me.PanelTotales.Location = New System.Drawing.Point(12, 477)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(944, 46)
        Me.PanelTotales.TabIndex = 177
        '
        'LblAvisoTotal
        '
        Me.LblAvisoTotal.AutoSize = True
        Me.LblAvisoTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvisoTotal.ForeColor = System.Drawing.Color.Red
        Me.LblAvisoTotal.Location = New System.Drawing.Point(12, 10)
        Me.LblAvisoTotal.Name = "LblAvisoTotal"
        Me.LblAvisoTotal.Size = New System.Drawing.Size(210, 17)
        Me.LblAvisoTotal.TabIndex = 179
        Me.LblAvisoTotal.Text = "Aviso estado de total de iva"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(835, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Diferencia"
        '
        'TxtTotalDiferencia
        '
        Me.TxtTotalDiferencia.Location = New System.Drawing.Point(838, 20)
        Me.TxtTotalDiferencia.MaxLength = 15
        Me.TxtTotalDiferencia.Name = "TxtTotalDiferencia"
        Me.TxtTotalDiferencia.ReadOnly = True
        Me.TxtTotalDiferencia.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalDiferencia.TabIndex = 47
        Me.TxtTotalDiferencia.TabStop = False
        Me.TxtTotalDiferencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(626, 5)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 13)
        Me.Label26.TabIndex = 46
        Me.Label26.Text = "Total Debe"
        '
        'TxtTotalDebe
        '
        Me.TxtTotalDebe.Enabled = False
        Me.TxtTotalDebe.Location = New System.Drawing.Point(629, 20)
        Me.TxtTotalDebe.MaxLength = 15
        Me.TxtTotalDebe.Name = "TxtTotalDebe"
        Me.TxtTotalDebe.ReadOnly = True
        Me.TxtTotalDebe.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalDebe.TabIndex = 45
        Me.TxtTotalDebe.TabStop = False
        Me.TxtTotalDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(728, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 13)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Total Haber"
        '
        'TxtTotalHaber
        '
        Me.TxtTotalHaber.Location = New System.Drawing.Point(731, 20)
        Me.TxtTotalHaber.MaxLength = 15
        Me.TxtTotalHaber.Name = "TxtTotalHaber"
        Me.TxtTotalHaber.ReadOnly = True
        Me.TxtTotalHaber.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalHaber.TabIndex = 36
        Me.TxtTotalHaber.TabStop = False
        Me.TxtTotalHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(457, 57)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 5
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(387, 57)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 4
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelCuentas
        '
        Me.PanelCuentas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCuentas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCuentas.Controls.Add(Me.ButtonRecDuplicar)
        Me.PanelCuentas.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelCuentas.Controls.Add(Me.ButtonRecEditar)
        Me.PanelCuentas.Controls.Add(Me.ButtonRecNueva)
        Me.PanelCuentas.Location = New System.Drawing.Point(962, 173)
        Me.PanelCuentas.Name = "PanelCuentas"
        Me.PanelCuentas.Size = New System.Drawing.Size(77, 126)
        Me.PanelCuentas.TabIndex = 174
        '
        'ButtonRecDuplicar
        '
        Me.ButtonRecDuplicar.Location = New System.Drawing.Point(5, 92)
        Me.ButtonRecDuplicar.Name = "ButtonRecDuplicar"
        Me.ButtonRecDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecDuplicar.TabIndex = 17
        Me.ButtonRecDuplicar.Text = "Duplicar"
        Me.ButtonRecDuplicar.UseVisualStyleBackColor = True
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(5, 66)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 16
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(5, 40)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 15
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(5, 14)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 14
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.cboIFRS)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.DTPFecha)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoMovto)
        Me.PanelCabeza.Controls.Add(Me.TxtAno)
        Me.PanelCabeza.Controls.Add(Me.TxtMes)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TxtTipoDigitacion)
        Me.PanelCabeza.Controls.Add(Me.Label28)
        Me.PanelCabeza.Controls.Add(Me.LblTipoDoc)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.ButtonEstado)
        Me.PanelCabeza.Controls.Add(Me.TxtEstadoCont)
        Me.PanelCabeza.Controls.Add(Me.TxtGlosa)
        Me.PanelCabeza.Controls.Add(Me.TxtNroMovto)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdMovto)
        Me.PanelCabeza.Location = New System.Drawing.Point(12, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1027, 73)
        Me.PanelCabeza.TabIndex = 173
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(329, 9)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(85, 20)
        Me.DTPFecha.TabIndex = 10
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(281, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 13)
        Me.Label21.TabIndex = 166
        Me.Label21.Text = "Fecha"
        '
        'ComboTipoMovto
        '
        Me.ComboTipoMovto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoMovto.FormattingEnabled = True
        Me.ComboTipoMovto.Location = New System.Drawing.Point(82, 10)
        Me.ComboTipoMovto.Name = "ComboTipoMovto"
        Me.ComboTipoMovto.Size = New System.Drawing.Size(141, 21)
        Me.ComboTipoMovto.TabIndex = 9
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(671, 37)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(48, 20)
        Me.TxtAno.TabIndex = 21
        Me.TxtAno.TabStop = False
        '
        'TxtMes
        '
        Me.TxtMes.Location = New System.Drawing.Point(671, 9)
        Me.TxtMes.Name = "TxtMes"
        Me.TxtMes.ReadOnly = True
        Me.TxtMes.Size = New System.Drawing.Size(48, 20)
        Me.TxtMes.TabIndex = 20
        Me.TxtMes.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(639, 41)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 161
        Me.Label19.Text = "Año"
        '
        'TxtTipoDigitacion
        '
        Me.TxtTipoDigitacion.Location = New System.Drawing.Point(909, 38)
        Me.TxtTipoDigitacion.Name = "TxtTipoDigitacion"
        Me.TxtTipoDigitacion.ReadOnly = True
        Me.TxtTipoDigitacion.Size = New System.Drawing.Size(85, 20)
        Me.TxtTipoDigitacion.TabIndex = 23
        Me.TxtTipoDigitacion.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(849, 41)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 13)
        Me.Label28.TabIndex = 157
        Me.Label28.Text = "Digitacion"
        '
        'LblTipoDoc
        '
        Me.LblTipoDoc.AutoSize = True
        Me.LblTipoDoc.Location = New System.Drawing.Point(8, 13)
        Me.LblTipoDoc.Name = "LblTipoDoc"
        Me.LblTipoDoc.Size = New System.Drawing.Size(55, 13)
        Me.LblTipoDoc.TabIndex = 152
        Me.LblTipoDoc.Text = "TipoMovt."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Glosa"
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(999, 12)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 12
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        Me.ButtonEstado.Visible = False
        '
        'TxtEstadoCont
        '
        Me.TxtEstadoCont.Location = New System.Drawing.Point(909, 12)
        Me.TxtEstadoCont.Name = "TxtEstadoCont"
        Me.TxtEstadoCont.ReadOnly = True
        Me.TxtEstadoCont.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoCont.TabIndex = 22
        Me.TxtEstadoCont.TabStop = False
        Me.TxtEstadoCont.Visible = False
        '
        'TxtGlosa
        '
        Me.TxtGlosa.Location = New System.Drawing.Point(82, 38)
        Me.TxtGlosa.MaxLength = 100
        Me.TxtGlosa.Name = "TxtGlosa"
        Me.TxtGlosa.Size = New System.Drawing.Size(528, 20)
        Me.TxtGlosa.TabIndex = 11
        '
        'TxtNroMovto
        '
        Me.TxtNroMovto.Location = New System.Drawing.Point(525, 10)
        Me.TxtNroMovto.MaxLength = 15
        Me.TxtNroMovto.Name = "TxtNroMovto"
        Me.TxtNroMovto.ReadOnly = True
        Me.TxtNroMovto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroMovto.TabIndex = 19
        Me.TxtNroMovto.TabStop = False
        Me.TxtNroMovto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(847, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Estado"
        Me.Label4.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(638, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Mes"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(470, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "NºMovt."
        '
        'TxtIdMovto
        '
        Me.TxtIdMovto.Location = New System.Drawing.Point(515, 10)
        Me.TxtIdMovto.Name = "TxtIdMovto"
        Me.TxtIdMovto.ReadOnly = True
        Me.TxtIdMovto.Size = New System.Drawing.Size(62, 20)
        Me.TxtIdMovto.TabIndex = 125
        Me.TxtIdMovto.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(24, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 172
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(82, 56)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 22
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(152, 56)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 3
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(12, 56)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 2
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(905, 56)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 1
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(31, 157)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 171
        Me.Label13.Text = "Cuentas"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 523)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1051, 32)
        Me.PictureBox4.TabIndex = 170
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(975, 56)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 2
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DGVCuentas
        '
        Me.DGVCuentas.AllowUserToAddRows = False
        Me.DGVCuentas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCuentas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVCuentas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCuentas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdMovtoDet, Me.Cuenta, Me.NombreCuenta, Me.Clasificador, Me.TipoDoc, Me.NroDoc, Me.FechaDoc, Me.FechaVence, Me.IdLibroCabeza, Me.Nombre, Me.IdPer, Me.Rut, Me.Debe, Me.Haber, Me.Glosa, Me.IdCCabeza, Me.CResultado, Me.NroRef, Me.TipoRef, Me.ArchivoImp, Me.IdLibroRef, Me.cconciliacion})
        Me.DGVCuentas.Location = New System.Drawing.Point(12, 173)
        Me.DGVCuentas.Name = "DGVCuentas"
        Me.DGVCuentas.ReadOnly = True
        Me.DGVCuentas.RowHeadersWidth = 10
        Me.DGVCuentas.Size = New System.Drawing.Size(944, 296)
        Me.DGVCuentas.TabIndex = 13
        '
        'IdMovtoDet
        '
        Me.IdMovtoDet.DataPropertyName = "IdMovtoDet"
        Me.IdMovtoDet.HeaderText = "IdMovtoDet"
        Me.IdMovtoDet.Name = "IdMovtoDet"
        Me.IdMovtoDet.ReadOnly = True
        '
        'Cuenta
        '
        Me.Cuenta.DataPropertyName = "Cuenta"
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.Name = "Cuenta"
        Me.Cuenta.ReadOnly = True
        Me.Cuenta.Width = 80
        '
        'NombreCuenta
        '
        Me.NombreCuenta.DataPropertyName = "NombreCuenta"
        Me.NombreCuenta.HeaderText = "Descripcion"
        Me.NombreCuenta.Name = "NombreCuenta"
        Me.NombreCuenta.ReadOnly = True
        Me.NombreCuenta.Width = 140
        '
        'Clasificador
        '
        Me.Clasificador.DataPropertyName = "Clasificador"
        Me.Clasificador.HeaderText = "Clasificador"
        Me.Clasificador.Name = "Clasificador"
        Me.Clasificador.ReadOnly = True
        Me.Clasificador.Width = 60
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "TipoDoc"
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        Me.TipoDoc.Width = 80
        '
        'NroDoc
        '
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "NroDoc"
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        Me.NroDoc.Width = 80
        '
        'FechaDoc
        '
        Me.FechaDoc.DataPropertyName = "FechaDoc"
        Me.FechaDoc.HeaderText = "FechaDoc"
        Me.FechaDoc.Name = "FechaDoc"
        Me.FechaDoc.ReadOnly = True
        Me.FechaDoc.Visible = False
        '
        'FechaVence
        '
        Me.FechaVence.DataPropertyName = "FechaVence"
        Me.FechaVence.HeaderText = "FechaVence"
        Me.FechaVence.Name = "FechaVence"
        Me.FechaVence.ReadOnly = True
        Me.FechaVence.Visible = False
        '
        'IdLibroCabeza
        '
        Me.IdLibroCabeza.DataPropertyName = "IdLibroCabeza"
        Me.IdLibroCabeza.HeaderText = "IdLibroCabeza"
        Me.IdLibroCabeza.Name = "IdLibroCabeza"
        Me.IdLibroCabeza.ReadOnly = True
        Me.IdLibroCabeza.Visible = False
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 180
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        Me.Rut.Visible = False
        '
        'Debe
        '
        Me.Debe.DataPropertyName = "Debe"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Debe.DefaultCellStyle = DataGridViewCellStyle1
        Me.Debe.HeaderText = "Debe"
        Me.Debe.Name = "Debe"
        Me.Debe.ReadOnly = True
        '
        'Haber
        '
        Me.Haber.DataPropertyName = "Haber"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Haber.DefaultCellStyle = DataGridViewCellStyle2
        Me.Haber.HeaderText = "Haber"
        Me.Haber.Name = "Haber"
        Me.Haber.ReadOnly = True
        '
        'Glosa
        '
        Me.Glosa.DataPropertyName = "Glosa"
        Me.Glosa.HeaderText = "Glosa"
        Me.Glosa.Name = "Glosa"
        Me.Glosa.ReadOnly = True
        Me.Glosa.Width = 180
        '
        'IdCCabeza
        '
        Me.IdCCabeza.DataPropertyName = "IdCCabeza"
        Me.IdCCabeza.HeaderText = "IdCCabeza"
        Me.IdCCabeza.Name = "IdCCabeza"
        Me.IdCCabeza.ReadOnly = True
        Me.IdCCabeza.Visible = False
        '
        'CResultado
        '
        Me.CResultado.DataPropertyName = "CResultado"
        Me.CResultado.HeaderText = "CResultado"
        Me.CResultado.Name = "CResultado"
        Me.CResultado.ReadOnly = True
        '
        'NroRef
        '
        Me.NroRef.DataPropertyName = "NroRef"
        Me.NroRef.HeaderText = "NroRef"
        Me.NroRef.Name = "NroRef"
        Me.NroRef.ReadOnly = True
        '
        'TipoRef
        '
        Me.TipoRef.DataPropertyName = "TipoRef"
        Me.TipoRef.HeaderText = "TipoRef"
        Me.TipoRef.Name = "TipoRef"
        Me.TipoRef.ReadOnly = True
        '
        'ArchivoImp
        '
        Me.ArchivoImp.DataPropertyName = "ArchivoImp"
        Me.ArchivoImp.HeaderText = "ArchivoImp"
        Me.ArchivoImp.Name = "ArchivoImp"
        Me.ArchivoImp.ReadOnly = True
        Me.ArchivoImp.Visible = False
        '
        'IdLibroRef
        '
        Me.IdLibroRef.DataPropertyName = "IdLibroRef"
        Me.IdLibroRef.HeaderText = "IdLibroRef"
        Me.IdLibroRef.Name = "IdLibroRef"
        Me.IdLibroRef.ReadOnly = True
        Me.IdLibroRef.Visible = False
        '
        'cconciliacion
        '
        Me.cconciliacion.DataPropertyName = "cconciliacion"
        Me.cconciliacion.HeaderText = "cconcilia"
        Me.cconciliacion.Name = "cconciliacion"
        Me.cconciliacion.ReadOnly = True
        Me.cconciliacion.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(710, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(287, 23)
        Me.Label1.TabIndex = 167
        Me.Label1.Text = "Movimientos Contables Edicion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 51)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1051, 29)
        Me.PictureBox3.TabIndex = 169
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1051, 51)
        Me.PictureBox2.TabIndex = 168
        Me.PictureBox2.TabStop = False
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(835, 56)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 6
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1011, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(220, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 20)
        Me.Button1.TabIndex = 451
        Me.Button1.Text = "Imprimir Cheque"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PanelEditarNro
        '
        Me.PanelEditarNro.BackColor = System.Drawing.SystemColors.Control
        Me.PanelEditarNro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelEditarNro.Controls.Add(Me.chkCruzado)
        Me.PanelEditarNro.Controls.Add(Me.Cb_formacheque)
        Me.PanelEditarNro.Controls.Add(Me.Label5)
        Me.PanelEditarNro.Controls.Add(Me.txtpagador)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox5)
        Me.PanelEditarNro.Controls.Add(Me.ButtonSalirNro)
        Me.PanelEditarNro.Controls.Add(Me.ButtonGrabarNro)
        Me.PanelEditarNro.Controls.Add(Me.LblConvMoneda)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox6)
        Me.PanelEditarNro.Location = New System.Drawing.Point(298, 197)
        Me.PanelEditarNro.Name = "PanelEditarNro"
        Me.PanelEditarNro.Size = New System.Drawing.Size(416, 185)
        Me.PanelEditarNro.TabIndex = 452
        Me.PanelEditarNro.Visible = False
        '
        'chkCruzado
        '
        Me.chkCruzado.AutoSize = True
        Me.chkCruzado.Location = New System.Drawing.Point(18, 116)
        Me.chkCruzado.Name = "chkCruzado"
        Me.chkCruzado.Size = New System.Drawing.Size(105, 17)
        Me.chkCruzado.TabIndex = 186
        Me.chkCruzado.Text = "Cheque Cruzado"
        Me.chkCruzado.UseVisualStyleBackColor = True
        '
        'Cb_formacheque
        '
        Me.Cb_formacheque.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb_formacheque.FormattingEnabled = True
        Me.Cb_formacheque.Location = New System.Drawing.Point(18, 88)
        Me.Cb_formacheque.Name = "Cb_formacheque"
        Me.Cb_formacheque.Size = New System.Drawing.Size(174, 21)
        Me.Cb_formacheque.TabIndex = 185
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 184
        Me.Label5.Text = "Cheque"
        '
        'txtpagador
        '
        Me.txtpagador.Location = New System.Drawing.Point(18, 49)
        Me.txtpagador.MaxLength = 100
        Me.txtpagador.Name = "txtpagador"
        Me.txtpagador.Size = New System.Drawing.Size(382, 20)
        Me.txtpagador.TabIndex = 183
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-1, 154)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox5.TabIndex = 182
        Me.PictureBox5.TabStop = False
        '
        'ButtonSalirNro
        '
        Me.ButtonSalirNro.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirNro.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonSalirNro.FlatAppearance.BorderSize = 0
        Me.ButtonSalirNro.Location = New System.Drawing.Point(373, 3)
        Me.ButtonSalirNro.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonSalirNro.Name = "ButtonSalirNro"
        Me.ButtonSalirNro.Size = New System.Drawing.Size(33, 20)
        Me.ButtonSalirNro.TabIndex = 180
        Me.ButtonSalirNro.Text = "X"
        Me.ButtonSalirNro.UseVisualStyleBackColor = False
        '
        'ButtonGrabarNro
        '
        Me.ButtonGrabarNro.Location = New System.Drawing.Point(251, 102)
        Me.ButtonGrabarNro.Name = "ButtonGrabarNro"
        Me.ButtonGrabarNro.Size = New System.Drawing.Size(129, 29)
        Me.ButtonGrabarNro.TabIndex = 179
        Me.ButtonGrabarNro.Text = "Aceptar"
        Me.ButtonGrabarNro.UseVisualStyleBackColor = True
        '
        'LblConvMoneda
        '
        Me.LblConvMoneda.AutoSize = True
        Me.LblConvMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConvMoneda.Location = New System.Drawing.Point(15, 33)
        Me.LblConvMoneda.Name = "LblConvMoneda"
        Me.LblConvMoneda.Size = New System.Drawing.Size(101, 13)
        Me.LblConvMoneda.TabIndex = 174
        Me.LblConvMoneda.Text = "Nombre Pagador"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox6.TabIndex = 181
        Me.PictureBox6.TabStop = False
        '
        'btncalc
        '
        Me.btncalc.Location = New System.Drawing.Point(685, 56)
        Me.btncalc.Name = "btncalc"
        Me.btncalc.Size = New System.Drawing.Size(104, 20)
        Me.btncalc.TabIndex = 453
        Me.btncalc.Text = "Calculadora"
        Me.btncalc.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.DTPFechaFin)
        Me.Panel1.Controls.Add(Me.DTPFechaInicio)
        Me.Panel1.Controls.Add(Me.ButtonVerDoctos)
        Me.Panel1.Controls.Add(Me.ButtonInfProveedor)
        Me.Panel1.Controls.Add(Me.ButtonInfAnalisis)
        Me.Panel1.Location = New System.Drawing.Point(962, 305)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(77, 178)
        Me.Panel1.TabIndex = 18
        '
        'DTPFechaFin
        '
        Me.DTPFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaFin.Location = New System.Drawing.Point(3, 28)
        Me.DTPFechaFin.Name = "DTPFechaFin"
        Me.DTPFechaFin.Size = New System.Drawing.Size(77, 20)
        Me.DTPFechaFin.TabIndex = 455
        '
        'DTPFechaInicio
        '
        Me.DTPFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaInicio.Location = New System.Drawing.Point(3, 4)
        Me.DTPFechaInicio.Name = "DTPFechaInicio"
        Me.DTPFechaInicio.Size = New System.Drawing.Size(77, 20)
        Me.DTPFechaInicio.TabIndex = 454
        '
        'ButtonVerDoctos
        '
        Me.ButtonVerDoctos.Location = New System.Drawing.Point(10, 54)
        Me.ButtonVerDoctos.Name = "ButtonVerDoctos"
        Me.ButtonVerDoctos.Size = New System.Drawing.Size(64, 34)
        Me.ButtonVerDoctos.TabIndex = 451
        Me.ButtonVerDoctos.Text = "Ver Docto."
        Me.ButtonVerDoctos.UseVisualStyleBackColor = True
        '
        'ButtonInfProveedor
        '
        Me.ButtonInfProveedor.Location = New System.Drawing.Point(10, 135)
        Me.ButtonInfProveedor.Name = "ButtonInfProveedor"
        Me.ButtonInfProveedor.Size = New System.Drawing.Size(64, 35)
        Me.ButtonInfProveedor.TabIndex = 453
        Me.ButtonInfProveedor.Text = "Datos Proveedor"
        Me.ButtonInfProveedor.UseVisualStyleBackColor = True
        '
        'ButtonInfAnalisis
        '
        Me.ButtonInfAnalisis.Location = New System.Drawing.Point(9, 94)
        Me.ButtonInfAnalisis.Name = "ButtonInfAnalisis"
        Me.ButtonInfAnalisis.Size = New System.Drawing.Size(64, 35)
        Me.ButtonInfAnalisis.TabIndex = 452
        Me.ButtonInfAnalisis.Text = "Analisis Cuenta"
        Me.ButtonInfAnalisis.UseVisualStyleBackColor = True
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Location = New System.Drawing.Point(566, 55)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(104, 23)
        Me.ButtonExportar.TabIndex = 613
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'Grilla
        '
        Me.Grilla.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.SystemColors.Window
        Appearance22.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla.DisplayLayout.Appearance = Appearance22
        Me.Grilla.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance23.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance23.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance23
        Appearance24.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance24
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance25.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance25.BackColor2 = System.Drawing.SystemColors.Control
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance25.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance25
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Appearance26.BackColor = System.Drawing.SystemColors.Window
        Appearance26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance26
        Appearance27.BackColor = System.Drawing.SystemColors.Highlight
        Appearance27.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance27
        Me.Grilla.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance28.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance28
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Appearance29.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance29
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Appearance30.BackColor = System.Drawing.SystemColors.Control
        Appearance30.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance30.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance30
        Appearance31.TextHAlignAsString = "Left"
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance31
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance32.BackColor = System.Drawing.SystemColors.Window
        Appearance32.BorderColor = System.Drawing.Color.Silver
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance32
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance33
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla.Location = New System.Drawing.Point(12, 380)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(92, 54)
        Me.Grilla.TabIndex = 614
        Me.Grilla.Text = "Grilla1"
        Me.Grilla.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(736, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 167
        Me.Label6.Text = "IFRS?"
        '
        'cboIFRS
        '
        Me.cboIFRS.FormattingEnabled = True
        Me.cboIFRS.Location = New System.Drawing.Point(779, 8)
        Me.cboIFRS.Name = "cboIFRS"
        Me.cboIFRS.Size = New System.Drawing.Size(48, 21)
        Me.cboIFRS.TabIndex = 168
        '
        'FormEContMov
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1051, 555)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btncalc)
        Me.Controls.Add(Me.PanelEditarNro)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelCuentas)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.DGVCuentas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Grilla)
        Me.Name = "FormEContMov"
        Me.Text = "Movimientos Contables"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelCuentas.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCuentas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEditarNro.ResumeLayout(False)
        Me.PanelEditarNro.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
