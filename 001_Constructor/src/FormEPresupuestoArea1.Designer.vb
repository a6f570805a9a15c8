<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPresupuestoArea1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEPresupuestoArea1))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TxtNeto = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonVerPartida = New System.Windows.Forms.Button
        Me.ButtonParInsertar = New System.Windows.Forms.Button
        Me.ButtonParBorrar = New System.Windows.Forms.Button
        Me.ButtonParEditar = New System.Windows.Forms.Button
        Me.ButtonParNueva = New System.Windows.Forms.Button
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtSubTotal = New System.Windows.Forms.TextBox
        Me.TxtVUnitario = New System.Windows.Forms.TextBox
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.TxtIdArea = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdPpto = New System.Windows.Forms.TextBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.LblAccion = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.BT_NuevoSubGrupo = New System.Windows.Forms.Button
        Me.ButtonColor = New System.Windows.Forms.Button
        Me.BT_SacarGrupo = New System.Windows.Forms.Button
        Me.BT_NuevoGrupo = New System.Windows.Forms.Button
        Me.BT_pegar = New System.Windows.Forms.Button
        Me.BT_Copiar = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Buttonordenar = New System.Windows.Forms.Button
        Me.ButtonActualizarPpto = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ButtonNuevoMultiple = New System.Windows.Forms.Button
        Me.ButtonDown = New System.Windows.Forms.Button
        Me.ButtonUp = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.ButtonPartidasVersiones = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonEditPu = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DGVPartidas = New Constructor.Grilla
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(846, 12)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(81, 20)
        Me.TxtNeto.TabIndex = 54
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(810, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Neto"
        '
        'ButtonVerPartida
        '
        Me.ButtonVerPartida.Location = New System.Drawing.Point(31, 33)
        Me.ButtonVerPartida.Name = "ButtonVerPartida"
        Me.ButtonVerPartida.Size = New System.Drawing.Size(72, 21)
        Me.ButtonVerPartida.TabIndex = 5
        Me.ButtonVerPartida.Text = "Editar"
        Me.ButtonVerPartida.UseVisualStyleBackColor = True
        '
        'ButtonParInsertar
        '
        Me.ButtonParInsertar.Location = New System.Drawing.Point(32, 54)
        Me.ButtonParInsertar.Name = "ButtonParInsertar"
        Me.ButtonParInsertar.Size = New System.Drawing.Size(72, 20)
        Me.ButtonParInsertar.TabIndex = 4
        Me.ButtonParInsertar.Text = "Insertar"
        Me.ButtonParInsertar.UseVisualStyleBackColor = True
        '
        'ButtonParBorrar
        '
        Me.ButtonParBorrar.Location = New System.Drawing.Point(32, 81)
        Me.ButtonParBorrar.Name = "ButtonParBorrar"
        Me.ButtonParBorrar.Size = New System.Drawing.Size(72, 20)
        Me.ButtonParBorrar.TabIndex = 3
        Me.ButtonParBorrar.Text = "Eliminar"
        Me.ButtonParBorrar.UseVisualStyleBackColor = True
        '
        'ButtonParEditar
        '
        Me.ButtonParEditar.Location = New System.Drawing.Point(32, 107)
        Me.ButtonParEditar.Name = "ButtonParEditar"
        Me.ButtonParEditar.Size = New System.Drawing.Size(72, 20)
        Me.ButtonParEditar.TabIndex = 2
        Me.ButtonParEditar.Text = "Editar"
        Me.ButtonParEditar.UseVisualStyleBackColor = True
        '
        'ButtonParNueva
        '
        Me.ButtonParNueva.Location = New System.Drawing.Point(107, 17)
        Me.ButtonParNueva.Name = "ButtonParNueva"
        Me.ButtonParNueva.Size = New System.Drawing.Size(72, 20)
        Me.ButtonParNueva.TabIndex = 1
        Me.ButtonParNueva.Text = "Nuevo"
        Me.ButtonParNueva.UseVisualStyleBackColor = True
        Me.ButtonParNueva.Visible = False
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(591, 20)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.ReadOnly = True
        Me.TxtCantidad.Size = New System.Drawing.Size(102, 20)
        Me.TxtCantidad.TabIndex = 50
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(536, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Cantidad"
        '
        'TxtSubTotal
        '
        Me.TxtSubTotal.Location = New System.Drawing.Point(922, 18)
        Me.TxtSubTotal.Name = "TxtSubTotal"
        Me.TxtSubTotal.ReadOnly = True
        Me.TxtSubTotal.Size = New System.Drawing.Size(102, 20)
        Me.TxtSubTotal.TabIndex = 45
        Me.TxtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtVUnitario
        '
        Me.TxtVUnitario.Location = New System.Drawing.Point(758, 20)
        Me.TxtVUnitario.Name = "TxtVUnitario"
        Me.TxtVUnitario.ReadOnly = True
        Me.TxtVUnitario.Size = New System.Drawing.Size(102, 20)
        Me.TxtVUnitario.TabIndex = 45
        Me.TxtVUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(91, 20)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(85, 20)
        Me.TxtCodigoArea.TabIndex = 43
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(230, 20)
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombreArea.TabIndex = 42
        '
        'TxtIdArea
        '
        Me.TxtIdArea.Enabled = False
        Me.TxtIdArea.Location = New System.Drawing.Point(23, 24)
        Me.TxtIdArea.Name = "TxtIdArea"
        Me.TxtIdArea.Size = New System.Drawing.Size(40, 20)
        Me.TxtIdArea.TabIndex = 41
        Me.TxtIdArea.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(866, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "SubTotal"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(699, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "V.Unitario"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(180, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Nombre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Codigo"
        '
        'TxtIdPpto
        '
        Me.TxtIdPpto.Enabled = False
        Me.TxtIdPpto.Location = New System.Drawing.Point(6, 19)
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.Size = New System.Drawing.Size(40, 20)
        Me.TxtIdPpto.TabIndex = 51
        Me.TxtIdPpto.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 554)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1148, 28)
        Me.PictureBox4.TabIndex = 79
        Me.PictureBox4.TabStop = False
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
        Me.Label7.Location = New System.Drawing.Point(18, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 13)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "Edición de Partidas"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(27, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 13)
        Me.Label11.TabIndex = 95
        Me.Label11.Text = "Análisis P.Unit"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.BT_NuevoSubGrupo)
        Me.Panel3.Controls.Add(Me.ButtonColor)
        Me.Panel3.Controls.Add(Me.BT_SacarGrupo)
        Me.Panel3.Controls.Add(Me.BT_NuevoGrupo)
        Me.Panel3.Controls.Add(Me.BT_pegar)
        Me.Panel3.Controls.Add(Me.BT_Copiar)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.TxtNeto)
        Me.Panel3.Location = New System.Drawing.Point(3, 510)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1146, 43)
        Me.Panel3.TabIndex = 96
        '
        'BT_NuevoSubGrupo
        '
        Me.BT_NuevoSubGrupo.Location = New System.Drawing.Point(388, 10)
        Me.BT_NuevoSubGrupo.Name = "BT_NuevoSubGrupo"
        Me.BT_NuevoSubGrupo.Size = New System.Drawing.Size(122, 20)
        Me.BT_NuevoSubGrupo.TabIndex = 60
        Me.BT_NuevoSubGrupo.Text = "Nuevo SubGrupo"
        Me.BT_NuevoSubGrupo.UseVisualStyleBackColor = True
        '
        'ButtonColor
        '
        Me.ButtonColor.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonColor.Location = New System.Drawing.Point(579, 10)
        Me.ButtonColor.Name = "ButtonColor"
        Me.ButtonColor.Size = New System.Drawing.Size(122, 20)
        Me.ButtonColor.TabIndex = 59
        Me.ButtonColor.Text = "Agrega Color"
        Me.ButtonColor.UseVisualStyleBackColor = False
        '
        'BT_SacarGrupo
        '
        Me.BT_SacarGrupo.Location = New System.Drawing.Point(172, 10)
        Me.BT_SacarGrupo.Name = "BT_SacarGrupo"
        Me.BT_SacarGrupo.Size = New System.Drawing.Size(81, 20)
        Me.BT_SacarGrupo.TabIndex = 58
        Me.BT_SacarGrupo.Text = "Mover a Raiz"
        Me.BT_SacarGrupo.UseVisualStyleBackColor = True
        '
        'BT_NuevoGrupo
        '
        Me.BT_NuevoGrupo.Location = New System.Drawing.Point(261, 10)
        Me.BT_NuevoGrupo.Name = "BT_NuevoGrupo"
        Me.BT_NuevoGrupo.Size = New System.Drawing.Size(122, 20)
        Me.BT_NuevoGrupo.TabIndex = 57
        Me.BT_NuevoGrupo.Text = "Nuevo Grupo"
        Me.BT_NuevoGrupo.UseVisualStyleBackColor = True
        '
        'BT_pegar
        '
        Me.BT_pegar.Location = New System.Drawing.Point(94, 10)
        Me.BT_pegar.Name = "BT_pegar"
        Me.BT_pegar.Size = New System.Drawing.Size(72, 20)
        Me.BT_pegar.TabIndex = 56
        Me.BT_pegar.Text = "Pegar"
        Me.BT_pegar.UseVisualStyleBackColor = True
        '
        'BT_Copiar
        '
        Me.BT_Copiar.Location = New System.Drawing.Point(16, 10)
        Me.BT_Copiar.Name = "BT_Copiar"
        Me.BT_Copiar.Size = New System.Drawing.Size(72, 20)
        Me.BT_Copiar.TabIndex = 55
        Me.BT_Copiar.Text = "Cortar"
        Me.BT_Copiar.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.TxtCantidad)
        Me.Panel4.Controls.Add(Me.Buttonordenar)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.TxtSubTotal)
        Me.Panel4.Controls.Add(Me.ButtonActualizarPpto)
        Me.Panel4.Controls.Add(Me.TxtVUnitario)
        Me.Panel4.Controls.Add(Me.TxtCodigoArea)
        Me.Panel4.Controls.Add(Me.TxtNombreArea)
        Me.Panel4.Controls.Add(Me.TxtIdArea)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.TxtIdPpto)
        Me.Panel4.Location = New System.Drawing.Point(5, 49)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1133, 54)
        Me.Panel4.TabIndex = 97
        '
        'Buttonordenar
        '
        Me.Buttonordenar.Location = New System.Drawing.Point(7, 19)
        Me.Buttonordenar.Name = "Buttonordenar"
        Me.Buttonordenar.Size = New System.Drawing.Size(72, 20)
        Me.Buttonordenar.TabIndex = 406
        Me.Buttonordenar.Text = "Ordenar"
        Me.Buttonordenar.UseVisualStyleBackColor = True
        '
        'ButtonActualizarPpto
        '
        Me.ButtonActualizarPpto.ForeColor = System.Drawing.Color.Red
        Me.ButtonActualizarPpto.Location = New System.Drawing.Point(1033, 5)
        Me.ButtonActualizarPpto.Name = "ButtonActualizarPpto"
        Me.ButtonActualizarPpto.Size = New System.Drawing.Size(89, 39)
        Me.ButtonActualizarPpto.TabIndex = 99
        Me.ButtonActualizarPpto.Text = "Actualizar Presupuesto"
        Me.ButtonActualizarPpto.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label5.Location = New System.Drawing.Point(3, -2)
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
        Me.Panel5.Location = New System.Drawing.Point(993, 119)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(148, 211)
        Me.Panel5.TabIndex = 98
        '
        'ButtonNuevoMultiple
        '
        Me.ButtonNuevoMultiple.Location = New System.Drawing.Point(32, 26)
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
        Me.ButtonDown.Location = New System.Drawing.Point(31, 174)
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
        Me.ButtonUp.Location = New System.Drawing.Point(31, 146)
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
        Me.Label9.Location = New System.Drawing.Point(18, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 96
        Me.Label9.Text = "Ordenar"
        '
        'ButtonPartidasVersiones
        '
        Me.ButtonPartidasVersiones.Location = New System.Drawing.Point(31, 64)
        Me.ButtonPartidasVersiones.Name = "ButtonPartidasVersiones"
        Me.ButtonPartidasVersiones.Size = New System.Drawing.Size(72, 21)
        Me.ButtonPartidasVersiones.TabIndex = 99
        Me.ButtonPartidasVersiones.Text = "Versiones"
        Me.ButtonPartidasVersiones.UseVisualStyleBackColor = True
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
        'ButtonEditPu
        '
        Me.ButtonEditPu.Location = New System.Drawing.Point(3, 48)
        Me.ButtonEditPu.Name = "ButtonEditPu"
        Me.ButtonEditPu.Size = New System.Drawing.Size(72, 22)
        Me.ButtonEditPu.TabIndex = 407
        Me.ButtonEditPu.Text = "EditarPUSub"
        Me.ButtonEditPu.UseVisualStyleBackColor = True
        Me.ButtonEditPu.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonVerPartida)
        Me.Panel1.Controls.Add(Me.ButtonEditPu)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.ButtonPartidasVersiones)
        Me.Panel1.Location = New System.Drawing.Point(993, 336)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(148, 121)
        Me.Panel1.TabIndex = 408
        '
        'DGVPartidas
        '
        Me.DGVPartidas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.DGVPartidas.DisplayLayout.Appearance = Appearance1
        Me.DGVPartidas.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.DGVPartidas.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DGVPartidas.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.DGVPartidas.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DGVPartidas.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.DGVPartidas.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DGVPartidas.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DGVPartidas.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.DGVPartidas.DisplayLayout.MaxColScrollRegions = 1
        Me.DGVPartidas.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DGVPartidas.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGVPartidas.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.DGVPartidas.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGVPartidas.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.DGVPartidas.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.DGVPartidas.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.DGVPartidas.DisplayLayout.Override.CellAppearance = Appearance8
        Me.DGVPartidas.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.DGVPartidas.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.DGVPartidas.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.DGVPartidas.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.DGVPartidas.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.DGVPartidas.DisplayLayout.Override.RowAppearance = Appearance11
        Me.DGVPartidas.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.DGVPartidas.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DGVPartidas.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.DGVPartidas.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.DGVPartidas.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGVPartidas.Location = New System.Drawing.Point(3, 119)
        Me.DGVPartidas.Name = "DGVPartidas"
        Me.DGVPartidas.Size = New System.Drawing.Size(978, 385)
        Me.DGVPartidas.TabIndex = 405
        Me.DGVPartidas.Text = "Grilla1"
        Me.DGVPartidas.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'FormEPresupuestoArea1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1148, 582)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DGVPartidas)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormEPresupuestoArea1"
        Me.Text = "Area del Presupuesto"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents DGVPartidas As Constructor.Grilla
    Friend WithEvents BT_NuevoGrupo As System.Windows.Forms.Button
    Friend WithEvents BT_pegar As System.Windows.Forms.Button
    Friend WithEvents BT_Copiar As System.Windows.Forms.Button
    Friend WithEvents BT_SacarGrupo As System.Windows.Forms.Button
    Friend WithEvents ButtonColor As System.Windows.Forms.Button
    Friend WithEvents Buttonordenar As System.Windows.Forms.Button
    Friend WithEvents BT_NuevoSubGrupo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditPu As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
