<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemuneraEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormERemuneraEdit))
        Me.TxtCantProy = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TxtSubTotalAnterior = New System.Windows.Forms.TextBox
        Me.TxtPrecioAnterior = New System.Windows.Forms.TextBox
        Me.TxtCantAnterior = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtSubTotalPpto = New System.Windows.Forms.TextBox
        Me.TxtPrecioPpto = New System.Windows.Forms.TextBox
        Me.TxtCantPpto = New System.Windows.Forms.TextBox
        Me.TxtSubTotalProy = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtIdRemun = New System.Windows.Forms.TextBox
        Me.TxtPrecioProy = New System.Windows.Forms.TextBox
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.TxtSubTotalReal = New System.Windows.Forms.TextBox
        Me.TxtPrecioReal = New System.Windows.Forms.TextBox
        Me.TxtCantReal = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.TxtNombreRec = New System.Windows.Forms.TextBox
        Me.TxtIdRemunDet = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.TxtIdAnalisis = New System.Windows.Forms.TextBox
        Me.TxtLabor = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtAreaTrabajo = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtNroFichaObra = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.TxtNombrePer = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.lblRut = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.TxtIdEmpleado = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtCantProy
        '
        Me.TxtCantProy.Location = New System.Drawing.Point(107, 255)
        Me.TxtCantProy.MaxLength = 15
        Me.TxtCantProy.Name = "TxtCantProy"
        Me.TxtCantProy.Size = New System.Drawing.Size(87, 20)
        Me.TxtCantProy.TabIndex = 257
        Me.TxtCantProy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCantProy.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.TxtSubTotalAnterior)
        Me.Panel2.Controls.Add(Me.TxtPrecioAnterior)
        Me.Panel2.Controls.Add(Me.TxtCantAnterior)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.TxtSubTotalPpto)
        Me.Panel2.Controls.Add(Me.TxtPrecioPpto)
        Me.Panel2.Controls.Add(Me.TxtCantPpto)
        Me.Panel2.Controls.Add(Me.TxtSubTotalProy)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.TxtCantProy)
        Me.Panel2.Controls.Add(Me.TxtIdRemun)
        Me.Panel2.Controls.Add(Me.TxtPrecioProy)
        Me.Panel2.Controls.Add(Me.TxtIdRec)
        Me.Panel2.Controls.Add(Me.TxtSubTotalReal)
        Me.Panel2.Controls.Add(Me.TxtPrecioReal)
        Me.Panel2.Controls.Add(Me.TxtCantReal)
        Me.Panel2.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.TxtUnidad)
        Me.Panel2.Controls.Add(Me.TxtNombreRec)
        Me.Panel2.Controls.Add(Me.TxtIdRemunDet)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.TxtNombrePartida)
        Me.Panel2.Controls.Add(Me.TxtPartida)
        Me.Panel2.Controls.Add(Me.TxtNombreArea)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.TxtCodigoArea)
        Me.Panel2.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.Panel2.Controls.Add(Me.TxtIdDet)
        Me.Panel2.Controls.Add(Me.TxtIdAnalisis)
        Me.Panel2.Controls.Add(Me.TxtLabor)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.TxtAreaTrabajo)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.TxtNroFichaObra)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.ButtonAyudaPersona)
        Me.Panel2.Controls.Add(Me.TxtNombrePer)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TxtRut)
        Me.Panel2.Controls.Add(Me.lblRut)
        Me.Panel2.Controls.Add(Me.TxtIdPer)
        Me.Panel2.Controls.Add(Me.TxtIdEmpleado)
        Me.Panel2.Location = New System.Drawing.Point(4, 79)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(571, 313)
        Me.Panel2.TabIndex = 265
        '
        'TxtSubTotalAnterior
        '
        Me.TxtSubTotalAnterior.Location = New System.Drawing.Point(467, 226)
        Me.TxtSubTotalAnterior.MaxLength = 15
        Me.TxtSubTotalAnterior.Name = "TxtSubTotalAnterior"
        Me.TxtSubTotalAnterior.ReadOnly = True
        Me.TxtSubTotalAnterior.Size = New System.Drawing.Size(87, 20)
        Me.TxtSubTotalAnterior.TabIndex = 428
        Me.TxtSubTotalAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSubTotalAnterior.Visible = False
        '
        'TxtPrecioAnterior
        '
        Me.TxtPrecioAnterior.Location = New System.Drawing.Point(450, 226)
        Me.TxtPrecioAnterior.MaxLength = 15
        Me.TxtPrecioAnterior.Name = "TxtPrecioAnterior"
        Me.TxtPrecioAnterior.ReadOnly = True
        Me.TxtPrecioAnterior.Size = New System.Drawing.Size(87, 20)
        Me.TxtPrecioAnterior.TabIndex = 430
        Me.TxtPrecioAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPrecioAnterior.Visible = False
        '
        'TxtCantAnterior
        '
        Me.TxtCantAnterior.Location = New System.Drawing.Point(440, 226)
        Me.TxtCantAnterior.MaxLength = 15
        Me.TxtCantAnterior.Name = "TxtCantAnterior"
        Me.TxtCantAnterior.ReadOnly = True
        Me.TxtCantAnterior.Size = New System.Drawing.Size(87, 20)
        Me.TxtCantAnterior.TabIndex = 429
        Me.TxtCantAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCantAnterior.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(437, 210)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 427
        Me.Label10.Text = "Anterior"
        Me.Label10.Visible = False
        '
        'TxtSubTotalPpto
        '
        Me.TxtSubTotalPpto.Location = New System.Drawing.Point(305, 204)
        Me.TxtSubTotalPpto.MaxLength = 15
        Me.TxtSubTotalPpto.Name = "TxtSubTotalPpto"
        Me.TxtSubTotalPpto.ReadOnly = True
        Me.TxtSubTotalPpto.Size = New System.Drawing.Size(87, 20)
        Me.TxtSubTotalPpto.TabIndex = 424
        Me.TxtSubTotalPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecioPpto
        '
        Me.TxtPrecioPpto.Location = New System.Drawing.Point(212, 204)
        Me.TxtPrecioPpto.MaxLength = 15
        Me.TxtPrecioPpto.Name = "TxtPrecioPpto"
        Me.TxtPrecioPpto.ReadOnly = True
        Me.TxtPrecioPpto.Size = New System.Drawing.Size(87, 20)
        Me.TxtPrecioPpto.TabIndex = 426
        Me.TxtPrecioPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantPpto
        '
        Me.TxtCantPpto.Location = New System.Drawing.Point(107, 204)
        Me.TxtCantPpto.MaxLength = 15
        Me.TxtCantPpto.Name = "TxtCantPpto"
        Me.TxtCantPpto.ReadOnly = True
        Me.TxtCantPpto.Size = New System.Drawing.Size(87, 20)
        Me.TxtCantPpto.TabIndex = 425
        Me.TxtCantPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSubTotalProy
        '
        Me.TxtSubTotalProy.Location = New System.Drawing.Point(305, 255)
        Me.TxtSubTotalProy.MaxLength = 15
        Me.TxtSubTotalProy.Name = "TxtSubTotalProy"
        Me.TxtSubTotalProy.ReadOnly = True
        Me.TxtSubTotalProy.Size = New System.Drawing.Size(87, 20)
        Me.TxtSubTotalProy.TabIndex = 257
        Me.TxtSubTotalProy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSubTotalProy.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 207)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 423
        Me.Label8.Text = "Presupuestado"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 258)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 240
        Me.Label1.Text = "Proyectado"
        Me.Label1.Visible = False
        '
        'TxtIdRemun
        '
        Me.TxtIdRemun.Location = New System.Drawing.Point(485, 181)
        Me.TxtIdRemun.Name = "TxtIdRemun"
        Me.TxtIdRemun.ReadOnly = True
        Me.TxtIdRemun.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdRemun.TabIndex = 422
        Me.TxtIdRemun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdRemun.Visible = False
        '
        'TxtPrecioProy
        '
        Me.TxtPrecioProy.Location = New System.Drawing.Point(212, 255)
        Me.TxtPrecioProy.MaxLength = 15
        Me.TxtPrecioProy.Name = "TxtPrecioProy"
        Me.TxtPrecioProy.Size = New System.Drawing.Size(87, 20)
        Me.TxtPrecioProy.TabIndex = 257
        Me.TxtPrecioProy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPrecioProy.Visible = False
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(107, 118)
        Me.TxtIdRec.MaxLength = 10
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(87, 20)
        Me.TxtIdRec.TabIndex = 418
        '
        'TxtSubTotalReal
        '
        Me.TxtSubTotalReal.Location = New System.Drawing.Point(305, 229)
        Me.TxtSubTotalReal.MaxLength = 15
        Me.TxtSubTotalReal.Name = "TxtSubTotalReal"
        Me.TxtSubTotalReal.ReadOnly = True
        Me.TxtSubTotalReal.Size = New System.Drawing.Size(87, 20)
        Me.TxtSubTotalReal.TabIndex = 257
        Me.TxtSubTotalReal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPrecioReal
        '
        Me.TxtPrecioReal.Location = New System.Drawing.Point(212, 229)
        Me.TxtPrecioReal.MaxLength = 15
        Me.TxtPrecioReal.Name = "TxtPrecioReal"
        Me.TxtPrecioReal.Size = New System.Drawing.Size(87, 20)
        Me.TxtPrecioReal.TabIndex = 257
        Me.TxtPrecioReal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantReal
        '
        Me.TxtCantReal.Location = New System.Drawing.Point(107, 229)
        Me.TxtCantReal.MaxLength = 15
        Me.TxtCantReal.Name = "TxtCantReal"
        Me.TxtCantReal.Size = New System.Drawing.Size(87, 20)
        Me.TxtCantReal.TabIndex = 257
        Me.TxtCantReal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(200, 118)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecurso.TabIndex = 409
        Me.ButtonAyudaRecurso.Text = "?"
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(302, 188)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 240
        Me.Label7.Text = "Total"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(209, 188)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 240
        Me.Label6.Text = "Precio"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(104, 188)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 240
        Me.Label4.Text = "Cantidad"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 232)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 240
        Me.Label3.Text = "Real"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 240
        Me.Label5.Text = "Unidad"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(23, 121)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 13)
        Me.Label20.TabIndex = 417
        Me.Label20.Text = "Recurso"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(107, 147)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(87, 20)
        Me.TxtUnidad.TabIndex = 239
        '
        'TxtNombreRec
        '
        Me.TxtNombreRec.Location = New System.Drawing.Point(240, 118)
        Me.TxtNombreRec.MaxLength = 10
        Me.TxtNombreRec.Name = "TxtNombreRec"
        Me.TxtNombreRec.ReadOnly = True
        Me.TxtNombreRec.Size = New System.Drawing.Size(314, 20)
        Me.TxtNombreRec.TabIndex = 416
        '
        'TxtIdRemunDet
        '
        Me.TxtIdRemunDet.Location = New System.Drawing.Point(485, 159)
        Me.TxtIdRemunDet.Name = "TxtIdRemunDet"
        Me.TxtIdRemunDet.ReadOnly = True
        Me.TxtIdRemunDet.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdRemunDet.TabIndex = 236
        Me.TxtIdRemunDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdRemunDet.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(24, 96)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 13)
        Me.Label21.TabIndex = 415
        Me.Label21.Text = "Partida"
        '
        'TxtNombrePartida
        '
        Me.TxtNombrePartida.Location = New System.Drawing.Point(240, 93)
        Me.TxtNombrePartida.MaxLength = 10
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.ReadOnly = True
        Me.TxtNombrePartida.Size = New System.Drawing.Size(314, 20)
        Me.TxtNombrePartida.TabIndex = 414
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(104, 93)
        Me.TxtPartida.MaxLength = 10
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(90, 20)
        Me.TxtPartida.TabIndex = 413
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(241, 69)
        Me.TxtNombreArea.MaxLength = 10
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(313, 20)
        Me.TxtNombreArea.TabIndex = 412
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(24, 72)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 13)
        Me.Label22.TabIndex = 411
        Me.Label22.Text = "Area"
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(102, 69)
        Me.TxtCodigoArea.MaxLength = 10
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(92, 20)
        Me.TxtCodigoArea.TabIndex = 410
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(200, 69)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 408
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(91, 93)
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.ReadOnly = True
        Me.TxtIdDet.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdDet.TabIndex = 419
        Me.TxtIdDet.Visible = False
        '
        'TxtIdAnalisis
        '
        Me.TxtIdAnalisis.Location = New System.Drawing.Point(92, 119)
        Me.TxtIdAnalisis.Name = "TxtIdAnalisis"
        Me.TxtIdAnalisis.ReadOnly = True
        Me.TxtIdAnalisis.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAnalisis.TabIndex = 420
        Me.TxtIdAnalisis.Visible = False
        '
        'TxtLabor
        '
        Me.TxtLabor.Location = New System.Drawing.Point(431, 38)
        Me.TxtLabor.MaxLength = 30
        Me.TxtLabor.Name = "TxtLabor"
        Me.TxtLabor.ReadOnly = True
        Me.TxtLabor.Size = New System.Drawing.Size(123, 20)
        Me.TxtLabor.TabIndex = 406
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(349, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 13)
        Me.Label18.TabIndex = 407
        Me.Label18.Text = "Labor"
        '
        'TxtAreaTrabajo
        '
        Me.TxtAreaTrabajo.Location = New System.Drawing.Point(431, 13)
        Me.TxtAreaTrabajo.MaxLength = 30
        Me.TxtAreaTrabajo.Name = "TxtAreaTrabajo"
        Me.TxtAreaTrabajo.ReadOnly = True
        Me.TxtAreaTrabajo.Size = New System.Drawing.Size(123, 20)
        Me.TxtAreaTrabajo.TabIndex = 404
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(349, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 13)
        Me.Label17.TabIndex = 405
        Me.Label17.Text = "Area Trabajo"
        '
        'TxtNroFichaObra
        '
        Me.TxtNroFichaObra.Location = New System.Drawing.Point(280, 13)
        Me.TxtNroFichaObra.MaxLength = 30
        Me.TxtNroFichaObra.Name = "TxtNroFichaObra"
        Me.TxtNroFichaObra.ReadOnly = True
        Me.TxtNroFichaObra.Size = New System.Drawing.Size(57, 20)
        Me.TxtNroFichaObra.TabIndex = 402
        Me.TxtNroFichaObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(229, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 403
        Me.Label13.Text = "NºFicha"
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(200, 12)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 401
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtNombrePer
        '
        Me.TxtNombrePer.Location = New System.Drawing.Point(103, 38)
        Me.TxtNombrePer.MaxLength = 30
        Me.TxtNombrePer.Name = "TxtNombrePer"
        Me.TxtNombrePer.ReadOnly = True
        Me.TxtNombrePer.Size = New System.Drawing.Size(234, 20)
        Me.TxtNombrePer.TabIndex = 397
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 399
        Me.Label2.Text = "Nombre"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(103, 12)
        Me.TxtRut.MaxLength = 20
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(95, 20)
        Me.TxtRut.TabIndex = 396
        '
        'lblRut
        '
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(23, 15)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(34, 13)
        Me.lblRut.TabIndex = 398
        Me.lblRut.Text = "lblRut"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(92, 12)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdPer.TabIndex = 400
        Me.TxtIdPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPer.Visible = False
        '
        'TxtIdEmpleado
        '
        Me.TxtIdEmpleado.Location = New System.Drawing.Point(91, 38)
        Me.TxtIdEmpleado.Name = "TxtIdEmpleado"
        Me.TxtIdEmpleado.ReadOnly = True
        Me.TxtIdEmpleado.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdEmpleado.TabIndex = 421
        Me.TxtIdEmpleado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEmpleado.Visible = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(456, 46)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 259
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(599, 29)
        Me.PictureBox3.TabIndex = 263
        Me.PictureBox3.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(168, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(347, 23)
        Me.Label12.TabIndex = 262
        Me.Label12.Text = "Descarga de Remuneraciones Edición"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(599, 45)
        Me.PictureBox2.TabIndex = 261
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 398)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(619, 34)
        Me.PictureBox1.TabIndex = 260
        Me.PictureBox1.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(554, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 423
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormERemuneraEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(586, 430)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormERemuneraEdit"
        Me.Text = "Descarga de Remuneraciones"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtCantProy As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtIdRemunDet As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtLabor As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtAreaTrabajo As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtNroFichaObra As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaPersona As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents lblRut As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecurso As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreRec As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaAreaPartida As System.Windows.Forms.Button
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdAnalisis As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantReal As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents TxtSubTotalReal As System.Windows.Forms.TextBox
    Friend WithEvents TxtSubTotalProy As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioReal As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioProy As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRemun As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtSubTotalAnterior As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioAnterior As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantAnterior As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotalPpto As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrecioPpto As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantPpto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
