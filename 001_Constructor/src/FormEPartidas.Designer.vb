<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPartidas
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TxtPUnitario = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtUtilidad = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtGastosGenerales = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtImprevistos = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtSumaPorc = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtSumaVU = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelRecursos = New System.Windows.Forms.Panel
        Me.ButtonDetalleRec = New System.Windows.Forms.Button
        Me.ButtonVerRecurso = New System.Windows.Forms.Button
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonRecEditar = New System.Windows.Forms.Button
        Me.ButtonRecNueva = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ComboVigente = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtCodigoETec = New System.Windows.Forms.TextBox
        Me.TxtNroPpto = New System.Windows.Forms.TextBox
        Me.ButtonAyudaUnidad = New System.Windows.Forms.Button
        Me.ButtonAyudaGrupo = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtFechaActualizacion = New System.Windows.Forms.TextBox
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtNombreGrupo = New System.Windows.Forms.TextBox
        Me.TxtGrupo = New System.Windows.Forms.TextBox
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdPpto = New System.Windows.Forms.TextBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.DGVRecursos = New System.Windows.Forms.DataGridView
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PorcTipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Porcent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PorcValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comentario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonDuplicar = New System.Windows.Forms.Button
        Me.ButtonETVer = New System.Windows.Forms.Button
        Me.ButtonETSelec = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonInsertarP = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btncalc = New System.Windows.Forms.Button
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtPUnitario
        '
        Me.TxtPUnitario.Location = New System.Drawing.Point(873, 12)
        Me.TxtPUnitario.Name = "TxtPUnitario"
        Me.TxtPUnitario.ReadOnly = True
        Me.TxtPUnitario.Size = New System.Drawing.Size(81, 20)
        Me.TxtPUnitario.TabIndex = 56
        Me.TxtPUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(791, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Precio Unitario"
        '
        'TxtUtilidad
        '
        Me.TxtUtilidad.Location = New System.Drawing.Point(704, 12)
        Me.TxtUtilidad.Name = "TxtUtilidad"
        Me.TxtUtilidad.ReadOnly = True
        Me.TxtUtilidad.Size = New System.Drawing.Size(81, 20)
        Me.TxtUtilidad.TabIndex = 56
        Me.TxtUtilidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(656, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Utilidad"
        '
        'TxtGastosGenerales
        '
        Me.TxtGastosGenerales.Location = New System.Drawing.Point(569, 11)
        Me.TxtGastosGenerales.Name = "TxtGastosGenerales"
        Me.TxtGastosGenerales.ReadOnly = True
        Me.TxtGastosGenerales.Size = New System.Drawing.Size(81, 20)
        Me.TxtGastosGenerales.TabIndex = 56
        Me.TxtGastosGenerales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(472, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 13)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Gastos Generales"
        '
        'TxtImprevistos
        '
        Me.TxtImprevistos.Location = New System.Drawing.Point(385, 12)
        Me.TxtImprevistos.Name = "TxtImprevistos"
        Me.TxtImprevistos.ReadOnly = True
        Me.TxtImprevistos.Size = New System.Drawing.Size(81, 20)
        Me.TxtImprevistos.TabIndex = 56
        Me.TxtImprevistos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(319, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Imprevistos"
        '
        'TxtSumaPorc
        '
        Me.TxtSumaPorc.Location = New System.Drawing.Point(232, 12)
        Me.TxtSumaPorc.Name = "TxtSumaPorc"
        Me.TxtSumaPorc.ReadOnly = True
        Me.TxtSumaPorc.Size = New System.Drawing.Size(81, 20)
        Me.TxtSumaPorc.TabIndex = 56
        Me.TxtSumaPorc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(181, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "Suma %"
        '
        'TxtSumaVU
        '
        Me.TxtSumaVU.Location = New System.Drawing.Point(94, 11)
        Me.TxtSumaVU.Name = "TxtSumaVU"
        Me.TxtSumaVU.ReadOnly = True
        Me.TxtSumaVU.Size = New System.Drawing.Size(81, 20)
        Me.TxtSumaVU.TabIndex = 54
        Me.TxtSumaVU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Suma V.Unitario"
        '
        'PanelRecursos
        '
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonDetalleRec)
        Me.PanelRecursos.Controls.Add(Me.ButtonVerRecurso)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1121, 188)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(91, 242)
        Me.PanelRecursos.TabIndex = 87
        '
        'ButtonDetalleRec
        '
        Me.ButtonDetalleRec.Location = New System.Drawing.Point(5, 117)
        Me.ButtonDetalleRec.Name = "ButtonDetalleRec"
        Me.ButtonDetalleRec.Size = New System.Drawing.Size(79, 20)
        Me.ButtonDetalleRec.TabIndex = 10
        Me.ButtonDetalleRec.Text = "Ver Detalle"
        Me.ButtonDetalleRec.UseVisualStyleBackColor = True
        '
        'ButtonVerRecurso
        '
        Me.ButtonVerRecurso.Location = New System.Drawing.Point(4, 181)
        Me.ButtonVerRecurso.Name = "ButtonVerRecurso"
        Me.ButtonVerRecurso.Size = New System.Drawing.Size(79, 20)
        Me.ButtonVerRecurso.TabIndex = 9
        Me.ButtonVerRecurso.Text = "Ver Recurso"
        Me.ButtonVerRecurso.UseVisualStyleBackColor = True
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(8, 77)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 8
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(8, 51)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 7
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(8, 25)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 6
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ComboVigente)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.TxtCodigoETec)
        Me.PanelCabeza.Controls.Add(Me.TxtNroPpto)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaUnidad)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaGrupo)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.TxtFechaActualizacion)
        Me.PanelCabeza.Controls.Add(Me.TxtUnidad)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreGrupo)
        Me.PanelCabeza.Controls.Add(Me.TxtGrupo)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtPartida)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPpto)
        Me.PanelCabeza.Location = New System.Drawing.Point(12, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1200, 87)
        Me.PanelCabeza.TabIndex = 86
        '
        'ComboVigente
        '
        Me.ComboVigente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(974, 37)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(48, 21)
        Me.ComboVigente.TabIndex = 128
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(979, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 129
        Me.Label16.Text = "Vigente"
        '
        'TxtCodigoETec
        '
        Me.TxtCodigoETec.Enabled = False
        Me.TxtCodigoETec.Location = New System.Drawing.Point(1096, 7)
        Me.TxtCodigoETec.MaxLength = 15
        Me.TxtCodigoETec.Name = "TxtCodigoETec"
        Me.TxtCodigoETec.ReadOnly = True
        Me.TxtCodigoETec.Size = New System.Drawing.Size(85, 20)
        Me.TxtCodigoETec.TabIndex = 127
        Me.TxtCodigoETec.Visible = False
        '
        'TxtNroPpto
        '
        Me.TxtNroPpto.Location = New System.Drawing.Point(760, 37)
        Me.TxtNroPpto.Name = "TxtNroPpto"
        Me.TxtNroPpto.ReadOnly = True
        Me.TxtNroPpto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroPpto.TabIndex = 126
        '
        'ButtonAyudaUnidad
        '
        Me.ButtonAyudaUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidad.Location = New System.Drawing.Point(591, 12)
        Me.ButtonAyudaUnidad.Name = "ButtonAyudaUnidad"
        Me.ButtonAyudaUnidad.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidad.TabIndex = 2
        Me.ButtonAyudaUnidad.Text = "?"
        Me.ButtonAyudaUnidad.UseVisualStyleBackColor = True
        '
        'ButtonAyudaGrupo
        '
        Me.ButtonAyudaGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaGrupo.Location = New System.Drawing.Point(154, 46)
        Me.ButtonAyudaGrupo.Name = "ButtonAyudaGrupo"
        Me.ButtonAyudaGrupo.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaGrupo.TabIndex = 3
        Me.ButtonAyudaGrupo.Text = "?"
        Me.ButtonAyudaGrupo.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(858, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Fecha Actualizacion"
        '
        'TxtFechaActualizacion
        '
        Me.TxtFechaActualizacion.Location = New System.Drawing.Point(861, 37)
        Me.TxtFechaActualizacion.Name = "TxtFechaActualizacion"
        Me.TxtFechaActualizacion.ReadOnly = True
        Me.TxtFechaActualizacion.Size = New System.Drawing.Size(84, 20)
        Me.TxtFechaActualizacion.TabIndex = 50
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(522, 15)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(63, 20)
        Me.TxtUnidad.TabIndex = 50
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(757, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Nº Presupuesto"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(475, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Unidad"
        '
        'TxtNombreGrupo
        '
        Me.TxtNombreGrupo.Location = New System.Drawing.Point(240, 45)
        Me.TxtNombreGrupo.Name = "TxtNombreGrupo"
        Me.TxtNombreGrupo.ReadOnly = True
        Me.TxtNombreGrupo.Size = New System.Drawing.Size(345, 20)
        Me.TxtNombreGrupo.TabIndex = 45
        '
        'TxtGrupo
        '
        Me.TxtGrupo.Location = New System.Drawing.Point(63, 44)
        Me.TxtGrupo.Name = "TxtGrupo"
        Me.TxtGrupo.ReadOnly = True
        Me.TxtGrupo.Size = New System.Drawing.Size(85, 20)
        Me.TxtGrupo.TabIndex = 43
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(63, 15)
        Me.TxtNombre.MaxLength = 50
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(406, 20)
        Me.TxtNombre.TabIndex = 1
        '
        'TxtPartida
        '
        Me.TxtPartida.Enabled = False
        Me.TxtPartida.Location = New System.Drawing.Point(655, 37)
        Me.TxtPartida.MaxLength = 15
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(85, 20)
        Me.TxtPartida.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Grupo"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Nombre"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(178, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Nombre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(652, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Cod.Partida"
        '
        'TxtIdPpto
        '
        Me.TxtIdPpto.Location = New System.Drawing.Point(528, 15)
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.ReadOnly = True
        Me.TxtIdPpto.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPpto.TabIndex = 125
        Me.TxtIdPpto.Visible = False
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
        Me.LblAccion.TabIndex = 85
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(103, 56)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 11
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(173, 56)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 12
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(28, 56)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 9
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(971, 56)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 10
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 172)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(136, 13)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Recursos de la Partida"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 501)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1226, 37)
        Me.PictureBox4.TabIndex = 79
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1051, 56)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 4
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoCosto, Me.IdRec, Me.Nombre, Me.Unidad, Me.Cantidad, Me.PUnitario, Me.VUnitario, Me.PorcTipo, Me.Porcent, Me.PorcValor, Me.ValorTotal, Me.Comentario, Me.IdAnalisis, Me.IdPpto, Me.Partida, Me.EstadoAprobado})
        Me.DGVRecursos.Location = New System.Drawing.Point(13, 188)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.RowHeadersWidth = 14
        Me.DGVRecursos.Size = New System.Drawing.Size(1102, 242)
        Me.DGVRecursos.TabIndex = 5
        '
        'TipoCosto
        '
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo Costo"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        Me.TipoCosto.Width = 60
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 60
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 240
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N5"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'PUnitario
        '
        Me.PUnitario.DataPropertyName = "PUnitario"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.PUnitario.DefaultCellStyle = DataGridViewCellStyle5
        Me.PUnitario.HeaderText = "P.Unitario"
        Me.PUnitario.Name = "PUnitario"
        Me.PUnitario.ReadOnly = True
        Me.PUnitario.Width = 70
        '
        'VUnitario
        '
        Me.VUnitario.DataPropertyName = "VUnitario"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.VUnitario.DefaultCellStyle = DataGridViewCellStyle6
        Me.VUnitario.HeaderText = "Valor Unitario"
        Me.VUnitario.Name = "VUnitario"
        Me.VUnitario.ReadOnly = True
        Me.VUnitario.Width = 80
        '
        'PorcTipo
        '
        Me.PorcTipo.DataPropertyName = "PorcTipo"
        Me.PorcTipo.HeaderText = "Tipo %"
        Me.PorcTipo.Name = "PorcTipo"
        Me.PorcTipo.ReadOnly = True
        Me.PorcTipo.Width = 60
        '
        'Porcent
        '
        Me.Porcent.DataPropertyName = "Porcent"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.Porcent.DefaultCellStyle = DataGridViewCellStyle7
        Me.Porcent.HeaderText = "%"
        Me.Porcent.Name = "Porcent"
        Me.Porcent.ReadOnly = True
        Me.Porcent.Width = 50
        '
        'PorcValor
        '
        Me.PorcValor.DataPropertyName = "PorcValor"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        Me.PorcValor.DefaultCellStyle = DataGridViewCellStyle8
        Me.PorcValor.HeaderText = "Valor %"
        Me.PorcValor.Name = "PorcValor"
        Me.PorcValor.ReadOnly = True
        Me.PorcValor.Width = 70
        '
        'ValorTotal
        '
        Me.ValorTotal.DataPropertyName = "ValorTotal"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.ValorTotal.DefaultCellStyle = DataGridViewCellStyle9
        Me.ValorTotal.HeaderText = "Valor Total"
        Me.ValorTotal.Name = "ValorTotal"
        Me.ValorTotal.ReadOnly = True
        Me.ValorTotal.Width = 80
        '
        'Comentario
        '
        Me.Comentario.DataPropertyName = "Comentario"
        Me.Comentario.HeaderText = "Comentario"
        Me.Comentario.Name = "Comentario"
        Me.Comentario.ReadOnly = True
        Me.Comentario.Width = 250
        '
        'IdAnalisis
        '
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.ReadOnly = True
        Me.IdAnalisis.Visible = False
        '
        'IdPpto
        '
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.ReadOnly = True
        Me.IdPpto.Visible = False
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Visible = False
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "EstadoAprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(953, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 23)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "Partidas Edición"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1226, 29)
        Me.PictureBox3.TabIndex = 78
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1226, 76)
        Me.PictureBox2.TabIndex = 77
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtPUnitario)
        Me.Panel1.Controls.Add(Me.TxtSumaVU)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TxtSumaPorc)
        Me.Panel1.Controls.Add(Me.TxtUtilidad)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtImprevistos)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TxtGastosGenerales)
        Me.Panel1.Location = New System.Drawing.Point(13, 443)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1199, 47)
        Me.Panel1.TabIndex = 88
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(818, 56)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 89
        Me.ButtonDuplicar.Text = "Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'ButtonETVer
        '
        Me.ButtonETVer.Location = New System.Drawing.Point(457, 56)
        Me.ButtonETVer.Name = "ButtonETVer"
        Me.ButtonETVer.Size = New System.Drawing.Size(85, 20)
        Me.ButtonETVer.TabIndex = 90
        Me.ButtonETVer.Text = "E.Tec.Ver"
        Me.ButtonETVer.UseVisualStyleBackColor = True
        '
        'ButtonETSelec
        '
        Me.ButtonETSelec.Location = New System.Drawing.Point(368, 56)
        Me.ButtonETSelec.Name = "ButtonETSelec"
        Me.ButtonETSelec.Size = New System.Drawing.Size(85, 20)
        Me.ButtonETSelec.TabIndex = 91
        Me.ButtonETSelec.Text = "Asociar E.Tec."
        Me.ButtonETSelec.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1163, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonInsertarP
        '
        Me.ButtonInsertarP.Location = New System.Drawing.Point(674, 56)
        Me.ButtonInsertarP.Name = "ButtonInsertarP"
        Me.ButtonInsertarP.Size = New System.Drawing.Size(104, 20)
        Me.ButtonInsertarP.TabIndex = 405
        Me.ButtonInsertarP.Text = "Insertar Partida"
        Me.ButtonInsertarP.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(243, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(107, 20)
        Me.Button1.TabIndex = 406
        Me.Button1.Text = "Imprimir SubAnalisis"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btncalc
        '
        Me.btncalc.Location = New System.Drawing.Point(548, 56)
        Me.btncalc.Name = "btncalc"
        Me.btncalc.Size = New System.Drawing.Size(104, 20)
        Me.btncalc.TabIndex = 430
        Me.btncalc.Text = "Calculadora"
        Me.btncalc.UseVisualStyleBackColor = True
        '
        'FormEPartidas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1217, 535)
        Me.Controls.Add(Me.btncalc)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonInsertarP)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonETSelec)
        Me.Controls.Add(Me.ButtonETVer)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.Panel1)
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
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEPartidas"
        Me.Text = "Partidas"
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtSumaPorc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaVU As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelRecursos As System.Windows.Forms.Panel
    Friend WithEvents ButtonRecBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonRecEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonRecNueva As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents ButtonAyudaUnidad As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaGrupo As System.Windows.Forms.Button
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreGrupo As System.Windows.Forms.TextBox
    Friend WithEvents TxtGrupo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents DGVRecursos As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPUnitario As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtUtilidad As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtGastosGenerales As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtImprevistos As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtFechaActualizacion As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroPpto As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPpto As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonDuplicar As System.Windows.Forms.Button
    Friend WithEvents ButtonVerRecurso As System.Windows.Forms.Button
    Friend WithEvents ButtonETVer As System.Windows.Forms.Button
    Friend WithEvents ButtonETSelec As System.Windows.Forms.Button
    Friend WithEvents TxtCodigoETec As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonInsertarP As System.Windows.Forms.Button
    Friend WithEvents ButtonDetalleRec As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Porcent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comentario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btncalc As System.Windows.Forms.Button
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
