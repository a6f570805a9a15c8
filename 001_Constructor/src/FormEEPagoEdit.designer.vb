<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEPagoEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEEPagoEdit))
        Me.TxtTotAvance = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtCantAvance = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtPrecio = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox()
        Me.TxtPartida = New System.Windows.Forms.TextBox()
        Me.TxtNombreArea = New System.Windows.Forms.TextBox()
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtIdEPCabeza = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtIdEPDetalle = New System.Windows.Forms.TextBox()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTotAnterior = New System.Windows.Forms.TextBox()
        Me.TxtCantAnterior = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtTotAcum = New System.Windows.Forms.TextBox()
        Me.TxtCantAcum = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtIdEPAdmin = New System.Windows.Forms.TextBox()
        Me.TxtIdDet = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelUbicac = New System.Windows.Forms.Panel()
        Me.ButtonSelecMultiple = New System.Windows.Forms.Button()
        Me.ButtonUbicBorrar = New System.Windows.Forms.Button()
        Me.ButtonUbicEditar = New System.Windows.Forms.Button()
        Me.ButtonUbicNueva = New System.Windows.Forms.Button()
        Me.DGVUbicac = New System.Windows.Forms.DataGridView()
        Me.IdEPDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdEPDetalleUbic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreUnidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantAvance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Factor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotAvance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtIdAnalisis = New System.Windows.Forms.TextBox()
        Me.TxtFactor = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonImpInforme = New System.Windows.Forms.Button()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtTipoUbicacion = New System.Windows.Forms.TextBox()
        Me.TxtIdEPAdminDet = New System.Windows.Forms.TextBox()
        Me.TxtCantRec = New System.Windows.Forms.TextBox()
        Me.TxtCantPar = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtTotAsig = New System.Windows.Forms.TextBox()
        Me.TxtCantAsig = New System.Windows.Forms.TextBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btncalc = New System.Windows.Forms.Button()
        Me.TxtCambioAMonedaEmp = New System.Windows.Forms.TextBox()
        Me.PanelUbicac.SuspendLayout()
        CType(Me.DGVUbicac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtTotAvance
        '
        Me.TxtTotAvance.Location = New System.Drawing.Point(300, 277)
        Me.TxtTotAvance.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTotAvance.MaxLength = 15
        Me.TxtTotAvance.Name = "TxtTotAvance"
        Me.TxtTotAvance.ReadOnly = True
        Me.TxtTotAvance.Size = New System.Drawing.Size(157, 26)
        Me.TxtTotAvance.TabIndex = 330
        Me.TxtTotAvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(296, 212)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 20)
        Me.Label10.TabIndex = 331
        Me.Label10.Text = "Total"
        '
        'TxtCantAvance
        '
        Me.TxtCantAvance.Location = New System.Drawing.Point(132, 277)
        Me.TxtCantAvance.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCantAvance.MaxLength = 15
        Me.TxtCantAvance.Name = "TxtCantAvance"
        Me.TxtCantAvance.ReadOnly = True
        Me.TxtCantAvance.Size = New System.Drawing.Size(157, 26)
        Me.TxtCantAvance.TabIndex = 326
        Me.TxtCantAvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(128, 212)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 20)
        Me.Label6.TabIndex = 327
        Me.Label6.Text = "Cantidad"
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(1236, 163)
        Me.TxtPrecio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtPrecio.MaxLength = 15
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.ReadOnly = True
        Me.TxtPrecio.Size = New System.Drawing.Size(130, 26)
        Me.TxtPrecio.TabIndex = 323
        Me.TxtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(18, 282)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 20)
        Me.Label13.TabIndex = 324
        Me.Label13.Text = "Acumulado"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1166, 168)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 20)
        Me.Label3.TabIndex = 325
        Me.Label3.Text = "Precio"
        '
        'TxtNombrePartida
        '
        Me.TxtNombrePartida.Location = New System.Drawing.Point(764, 123)
        Me.TxtNombrePartida.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtNombrePartida.MaxLength = 30
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.ReadOnly = True
        Me.TxtNombrePartida.Size = New System.Drawing.Size(391, 26)
        Me.TxtNombrePartida.TabIndex = 322
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(669, 123)
        Me.TxtPartida.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtPartida.MaxLength = 20
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(84, 26)
        Me.TxtPartida.TabIndex = 321
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(212, 123)
        Me.TxtNombreArea.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtNombreArea.MaxLength = 30
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(352, 26)
        Me.TxtNombreArea.TabIndex = 320
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(132, 123)
        Me.TxtCodigoArea.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCodigoArea.MaxLength = 20
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(68, 26)
        Me.TxtCodigoArea.TabIndex = 316
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(590, 128)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 20)
        Me.Label9.TabIndex = 319
        Me.Label9.Text = "Partida"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(52, 128)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 20)
        Me.Label4.TabIndex = 318
        Me.Label4.Text = "Area"
        '
        'TxtIdEPCabeza
        '
        Me.TxtIdEPCabeza.Location = New System.Drawing.Point(1316, 300)
        Me.TxtIdEPCabeza.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdEPCabeza.Name = "TxtIdEPCabeza"
        Me.TxtIdEPCabeza.ReadOnly = True
        Me.TxtIdEPCabeza.Size = New System.Drawing.Size(78, 26)
        Me.TxtIdEPCabeza.TabIndex = 310
        Me.TxtIdEPCabeza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEPCabeza.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(848, 14)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(460, 34)
        Me.Label12.TabIndex = 309
        Me.Label12.Text = "Estados de Pago - Edición Avance"
        '
        'TxtIdEPDetalle
        '
        Me.TxtIdEPDetalle.Location = New System.Drawing.Point(1280, 302)
        Me.TxtIdEPDetalle.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdEPDetalle.MaxLength = 15
        Me.TxtIdEPDetalle.Name = "TxtIdEPDetalle"
        Me.TxtIdEPDetalle.ReadOnly = True
        Me.TxtIdEPDetalle.Size = New System.Drawing.Size(67, 26)
        Me.TxtIdEPDetalle.TabIndex = 302
        Me.TxtIdEPDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEPDetalle.Visible = False
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(669, 165)
        Me.TxtNotas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtNotas.MaxLength = 15
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.ReadOnly = True
        Me.TxtNotas.Size = New System.Drawing.Size(486, 26)
        Me.TxtNotas.TabIndex = 301
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(590, 169)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 20)
        Me.Label7.TabIndex = 307
        Me.Label7.Text = "Notas"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(212, 165)
        Me.TxtNombre.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(352, 26)
        Me.TxtNombre.TabIndex = 304
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(132, 165)
        Me.TxtIdRec.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdRec.MaxLength = 20
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(68, 26)
        Me.TxtIdRec.TabIndex = 298
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(52, 165)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 20)
        Me.Label1.TabIndex = 306
        Me.Label1.Text = "Recurso"
        '
        'TxtTotAnterior
        '
        Me.TxtTotAnterior.Location = New System.Drawing.Point(300, 317)
        Me.TxtTotAnterior.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTotAnterior.MaxLength = 15
        Me.TxtTotAnterior.Name = "TxtTotAnterior"
        Me.TxtTotAnterior.ReadOnly = True
        Me.TxtTotAnterior.Size = New System.Drawing.Size(157, 26)
        Me.TxtTotAnterior.TabIndex = 335
        Me.TxtTotAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantAnterior
        '
        Me.TxtCantAnterior.Location = New System.Drawing.Point(130, 317)
        Me.TxtCantAnterior.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCantAnterior.MaxLength = 15
        Me.TxtCantAnterior.Name = "TxtCantAnterior"
        Me.TxtCantAnterior.ReadOnly = True
        Me.TxtCantAnterior.Size = New System.Drawing.Size(157, 26)
        Me.TxtCantAnterior.TabIndex = 333
        Me.TxtCantAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(18, 322)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 20)
        Me.Label14.TabIndex = 332
        Me.Label14.Text = "Anterior"
        '
        'TxtTotAcum
        '
        Me.TxtTotAcum.Location = New System.Drawing.Point(300, 357)
        Me.TxtTotAcum.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTotAcum.MaxLength = 15
        Me.TxtTotAcum.Name = "TxtTotAcum"
        Me.TxtTotAcum.ReadOnly = True
        Me.TxtTotAcum.Size = New System.Drawing.Size(157, 26)
        Me.TxtTotAcum.TabIndex = 340
        Me.TxtTotAcum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantAcum
        '
        Me.TxtCantAcum.Location = New System.Drawing.Point(130, 357)
        Me.TxtCantAcum.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCantAcum.MaxLength = 15
        Me.TxtCantAcum.Name = "TxtCantAcum"
        Me.TxtCantAcum.ReadOnly = True
        Me.TxtCantAcum.Size = New System.Drawing.Size(157, 26)
        Me.TxtCantAcum.TabIndex = 338
        Me.TxtCantAcum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(18, 362)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 20)
        Me.Label17.TabIndex = 337
        Me.Label17.Text = "A Pagar"
        '
        'TxtIdEPAdmin
        '
        Me.TxtIdEPAdmin.Location = New System.Drawing.Point(1280, 340)
        Me.TxtIdEPAdmin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdEPAdmin.Name = "TxtIdEPAdmin"
        Me.TxtIdEPAdmin.ReadOnly = True
        Me.TxtIdEPAdmin.Size = New System.Drawing.Size(78, 26)
        Me.TxtIdEPAdmin.TabIndex = 344
        Me.TxtIdEPAdmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEPAdmin.Visible = False
        '
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(706, 123)
        Me.TxtIdDet.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.ReadOnly = True
        Me.TxtIdDet.Size = New System.Drawing.Size(78, 26)
        Me.TxtIdDet.TabIndex = 345
        Me.TxtIdDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdDet.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1239, 377)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 20)
        Me.Label2.TabIndex = 348
        Me.Label2.Text = "Edición Ubicac."
        '
        'PanelUbicac
        '
        Me.PanelUbicac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelUbicac.Controls.Add(Me.ButtonSelecMultiple)
        Me.PanelUbicac.Controls.Add(Me.ButtonUbicBorrar)
        Me.PanelUbicac.Controls.Add(Me.ButtonUbicEditar)
        Me.PanelUbicac.Controls.Add(Me.ButtonUbicNueva)
        Me.PanelUbicac.Location = New System.Drawing.Point(1244, 402)
        Me.PanelUbicac.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelUbicac.Name = "PanelUbicac"
        Me.PanelUbicac.Size = New System.Drawing.Size(121, 272)
        Me.PanelUbicac.TabIndex = 347
        '
        'ButtonSelecMultiple
        '
        Me.ButtonSelecMultiple.Location = New System.Drawing.Point(9, 125)
        Me.ButtonSelecMultiple.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonSelecMultiple.Name = "ButtonSelecMultiple"
        Me.ButtonSelecMultiple.Size = New System.Drawing.Size(96, 60)
        Me.ButtonSelecMultiple.TabIndex = 6
        Me.ButtonSelecMultiple.Text = "Detalle de Pago"
        Me.ButtonSelecMultiple.UseVisualStyleBackColor = True
        '
        'ButtonUbicBorrar
        '
        Me.ButtonUbicBorrar.Location = New System.Drawing.Point(9, 85)
        Me.ButtonUbicBorrar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonUbicBorrar.Name = "ButtonUbicBorrar"
        Me.ButtonUbicBorrar.Size = New System.Drawing.Size(96, 31)
        Me.ButtonUbicBorrar.TabIndex = 16
        Me.ButtonUbicBorrar.Text = "Eliminar"
        Me.ButtonUbicBorrar.UseVisualStyleBackColor = True
        '
        'ButtonUbicEditar
        '
        Me.ButtonUbicEditar.Location = New System.Drawing.Point(9, 45)
        Me.ButtonUbicEditar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonUbicEditar.Name = "ButtonUbicEditar"
        Me.ButtonUbicEditar.Size = New System.Drawing.Size(96, 31)
        Me.ButtonUbicEditar.TabIndex = 15
        Me.ButtonUbicEditar.Text = "Editar"
        Me.ButtonUbicEditar.UseVisualStyleBackColor = True
        '
        'ButtonUbicNueva
        '
        Me.ButtonUbicNueva.Location = New System.Drawing.Point(9, 5)
        Me.ButtonUbicNueva.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonUbicNueva.Name = "ButtonUbicNueva"
        Me.ButtonUbicNueva.Size = New System.Drawing.Size(96, 31)
        Me.ButtonUbicNueva.TabIndex = 8
        Me.ButtonUbicNueva.Text = "Nuevo"
        Me.ButtonUbicNueva.UseVisualStyleBackColor = True
        Me.ButtonUbicNueva.Visible = False
        '
        'DGVUbicac
        '
        Me.DGVUbicac.AllowUserToAddRows = False
        Me.DGVUbicac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVUbicac.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVUbicac.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdEPDetalle, Me.IdEPDetalleUbic, Me.GrupoUbic, Me.Ubicacion, Me.NombreUnidad, Me.CantAvance, Me.CantAnterior, Me.CantAcum, Me.Precio, Me.Factor, Me.TotAvance, Me.TotAnterior, Me.TotAcum})
        Me.DGVUbicac.Location = New System.Drawing.Point(24, 397)
        Me.DGVUbicac.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DGVUbicac.Name = "DGVUbicac"
        Me.DGVUbicac.ReadOnly = True
        Me.DGVUbicac.Size = New System.Drawing.Size(1194, 278)
        Me.DGVUbicac.TabIndex = 346
        '
        'IdEPDetalle
        '
        Me.IdEPDetalle.DataPropertyName = "IdEPDetalle"
        Me.IdEPDetalle.HeaderText = "IdEPDetalle"
        Me.IdEPDetalle.Name = "IdEPDetalle"
        Me.IdEPDetalle.ReadOnly = True
        Me.IdEPDetalle.Visible = False
        '
        'IdEPDetalleUbic
        '
        Me.IdEPDetalleUbic.DataPropertyName = "IdEPDetalleUbic"
        Me.IdEPDetalleUbic.HeaderText = "IdEPDetalleUbic"
        Me.IdEPDetalleUbic.Name = "IdEPDetalleUbic"
        Me.IdEPDetalleUbic.ReadOnly = True
        Me.IdEPDetalleUbic.Visible = False
        '
        'GrupoUbic
        '
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "Grupo Ubic."
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.GrupoUbic.ReadOnly = True
        '
        'Ubicacion
        '
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.ReadOnly = True
        Me.Ubicacion.Width = 80
        '
        'NombreUnidad
        '
        Me.NombreUnidad.DataPropertyName = "NombreUnidad"
        Me.NombreUnidad.HeaderText = "Unidad"
        Me.NombreUnidad.Name = "NombreUnidad"
        Me.NombreUnidad.ReadOnly = True
        Me.NombreUnidad.Width = 50
        '
        'CantAvance
        '
        Me.CantAvance.DataPropertyName = "CantAvance"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N4"
        Me.CantAvance.DefaultCellStyle = DataGridViewCellStyle1
        Me.CantAvance.HeaderText = "Cant.Acum"
        Me.CantAvance.Name = "CantAvance"
        Me.CantAvance.ReadOnly = True
        '
        'CantAnterior
        '
        Me.CantAnterior.DataPropertyName = "CantAnterior"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N4"
        Me.CantAnterior.DefaultCellStyle = DataGridViewCellStyle2
        Me.CantAnterior.HeaderText = "Cant.Anterior"
        Me.CantAnterior.Name = "CantAnterior"
        Me.CantAnterior.ReadOnly = True
        '
        'CantAcum
        '
        Me.CantAcum.DataPropertyName = "CantAcum"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle3.Format = "N4"
        Me.CantAcum.DefaultCellStyle = DataGridViewCellStyle3
        Me.CantAcum.HeaderText = "Cant.a Pagar"
        Me.CantAcum.Name = "CantAcum"
        Me.CantAcum.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle4
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Factor
        '
        Me.Factor.DataPropertyName = "Factor"
        Me.Factor.HeaderText = "Factor"
        Me.Factor.Name = "Factor"
        Me.Factor.ReadOnly = True
        Me.Factor.Visible = False
        '
        'TotAvance
        '
        Me.TotAvance.DataPropertyName = "TotAvance"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.TotAvance.DefaultCellStyle = DataGridViewCellStyle5
        Me.TotAvance.HeaderText = "TotAvance"
        Me.TotAvance.Name = "TotAvance"
        Me.TotAvance.ReadOnly = True
        Me.TotAvance.Visible = False
        '
        'TotAnterior
        '
        Me.TotAnterior.DataPropertyName = "TotAnterior"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.TotAnterior.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotAnterior.HeaderText = "TotAnterior"
        Me.TotAnterior.Name = "TotAnterior"
        Me.TotAnterior.ReadOnly = True
        Me.TotAnterior.Visible = False
        '
        'TotAcum
        '
        Me.TotAcum.DataPropertyName = "TotAcum"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle7.Format = "N2"
        Me.TotAcum.DefaultCellStyle = DataGridViewCellStyle7
        Me.TotAcum.HeaderText = "Total a Pagar"
        Me.TotAcum.Name = "TotAcum"
        Me.TotAcum.ReadOnly = True
        '
        'TxtIdAnalisis
        '
        Me.TxtIdAnalisis.Location = New System.Drawing.Point(134, 163)
        Me.TxtIdAnalisis.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdAnalisis.Name = "TxtIdAnalisis"
        Me.TxtIdAnalisis.ReadOnly = True
        Me.TxtIdAnalisis.Size = New System.Drawing.Size(78, 26)
        Me.TxtIdAnalisis.TabIndex = 349
        Me.TxtIdAnalisis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdAnalisis.Visible = False
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(1316, 342)
        Me.TxtFactor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.ReadOnly = True
        Me.TxtFactor.Size = New System.Drawing.Size(78, 26)
        Me.TxtFactor.TabIndex = 350
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtFactor.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1336, 14)
        Me.ButtonAyuda.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(30, 35)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonImpInforme
        '
        Me.ButtonImpInforme.Location = New System.Drawing.Point(57, 77)
        Me.ButtonImpInforme.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonImpInforme.Name = "ButtonImpInforme"
        Me.ButtonImpInforme.Size = New System.Drawing.Size(183, 31)
        Me.ButtonImpInforme.TabIndex = 405
        Me.ButtonImpInforme.Text = "Consumos x Ubic."
        Me.ButtonImpInforme.UseVisualStyleBackColor = True
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(1236, 123)
        Me.TxtUnidad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtUnidad.MaxLength = 15
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(130, 26)
        Me.TxtUnidad.TabIndex = 406
        Me.TxtUnidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1166, 128)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 20)
        Me.Label5.TabIndex = 407
        Me.Label5.Text = "Unidad"
        '
        'TxtTipoUbicacion
        '
        Me.TxtTipoUbicacion.Location = New System.Drawing.Point(1160, 260)
        Me.TxtTipoUbicacion.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTipoUbicacion.Name = "TxtTipoUbicacion"
        Me.TxtTipoUbicacion.ReadOnly = True
        Me.TxtTipoUbicacion.Size = New System.Drawing.Size(78, 26)
        Me.TxtTipoUbicacion.TabIndex = 408
        Me.TxtTipoUbicacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTipoUbicacion.Visible = False
        '
        'TxtIdEPAdminDet
        '
        Me.TxtIdEPAdminDet.Location = New System.Drawing.Point(1124, 260)
        Me.TxtIdEPAdminDet.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtIdEPAdminDet.Name = "TxtIdEPAdminDet"
        Me.TxtIdEPAdminDet.ReadOnly = True
        Me.TxtIdEPAdminDet.Size = New System.Drawing.Size(78, 26)
        Me.TxtIdEPAdminDet.TabIndex = 409
        Me.TxtIdEPAdminDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEPAdminDet.Visible = False
        '
        'TxtCantRec
        '
        Me.TxtCantRec.Location = New System.Drawing.Point(1294, 260)
        Me.TxtCantRec.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCantRec.Name = "TxtCantRec"
        Me.TxtCantRec.ReadOnly = True
        Me.TxtCantRec.Size = New System.Drawing.Size(78, 26)
        Me.TxtCantRec.TabIndex = 410
        Me.TxtCantRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCantRec.Visible = False
        '
        'TxtCantPar
        '
        Me.TxtCantPar.Location = New System.Drawing.Point(1316, 260)
        Me.TxtCantPar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCantPar.Name = "TxtCantPar"
        Me.TxtCantPar.ReadOnly = True
        Me.TxtCantPar.Size = New System.Drawing.Size(78, 26)
        Me.TxtCantPar.TabIndex = 411
        Me.TxtCantPar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCantPar.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(18, 242)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 20)
        Me.Label18.TabIndex = 324
        Me.Label18.Text = "Asignado"
        '
        'TxtTotAsig
        '
        Me.TxtTotAsig.Location = New System.Drawing.Point(300, 237)
        Me.TxtTotAsig.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTotAsig.MaxLength = 15
        Me.TxtTotAsig.Name = "TxtTotAsig"
        Me.TxtTotAsig.ReadOnly = True
        Me.TxtTotAsig.Size = New System.Drawing.Size(157, 26)
        Me.TxtTotAsig.TabIndex = 413
        Me.TxtTotAsig.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantAsig
        '
        Me.TxtCantAsig.Location = New System.Drawing.Point(132, 237)
        Me.TxtCantAsig.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCantAsig.MaxLength = 15
        Me.TxtCantAsig.Name = "TxtCantAsig"
        Me.TxtCantAsig.ReadOnly = True
        Me.TxtCantAsig.Size = New System.Drawing.Size(157, 26)
        Me.TxtCantAsig.TabIndex = 412
        Me.TxtCantAsig.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(1236, 72)
        Me.ButtonGrabar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(132, 40)
        Me.ButtonGrabar.TabIndex = 303
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 69)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1428, 45)
        Me.PictureBox3.TabIndex = 311
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-2, 0)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1428, 69)
        Me.PictureBox2.TabIndex = 308
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-2, 685)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1428, 69)
        Me.PictureBox1.TabIndex = 305
        Me.PictureBox1.TabStop = False
        '
        'btncalc
        '
        Me.btncalc.Location = New System.Drawing.Point(468, 298)
        Me.btncalc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btncalc.Name = "btncalc"
        Me.btncalc.Size = New System.Drawing.Size(156, 31)
        Me.btncalc.TabIndex = 432
        Me.btncalc.Text = "Calculadora"
        Me.btncalc.UseVisualStyleBackColor = True
        '
        'TxtCambioAMonedaEmp
        '
        Me.TxtCambioAMonedaEmp.Location = New System.Drawing.Point(572, 82)
        Me.TxtCambioAMonedaEmp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCambioAMonedaEmp.Name = "TxtCambioAMonedaEmp"
        Me.TxtCambioAMonedaEmp.ReadOnly = True
        Me.TxtCambioAMonedaEmp.Size = New System.Drawing.Size(276, 26)
        Me.TxtCambioAMonedaEmp.TabIndex = 650
        Me.TxtCambioAMonedaEmp.Visible = False
        '
        'FormEEPagoEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1384, 752)
        Me.Controls.Add(Me.TxtCambioAMonedaEmp)
        Me.Controls.Add(Me.btncalc)
        Me.Controls.Add(Me.TxtTotAsig)
        Me.Controls.Add(Me.TxtCantAsig)
        Me.Controls.Add(Me.TxtCantPar)
        Me.Controls.Add(Me.TxtCantRec)
        Me.Controls.Add(Me.TxtIdEPAdminDet)
        Me.Controls.Add(Me.TxtTipoUbicacion)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonImpInforme)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtFactor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PanelUbicac)
        Me.Controls.Add(Me.DGVUbicac)
        Me.Controls.Add(Me.TxtIdEPAdmin)
        Me.Controls.Add(Me.TxtTotAcum)
        Me.Controls.Add(Me.TxtCantAcum)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TxtTotAnterior)
        Me.Controls.Add(Me.TxtCantAnterior)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.TxtTotAvance)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtCantAvance)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombrePartida)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.TxtNombreArea)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtIdEPCabeza)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TxtIdEPDetalle)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TxtIdDet)
        Me.Controls.Add(Me.TxtIdAnalisis)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEEPagoEdit"
        Me.Text = "Estado de Pago"
        Me.PanelUbicac.ResumeLayout(False)
        CType(Me.DGVUbicac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtTotAvance As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtCantAvance As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdEPCabeza As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdEPDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtTotAnterior As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantAnterior As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtTotAcum As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantAcum As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtIdEPAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelUbicac As System.Windows.Forms.Panel
    Friend WithEvents ButtonSelecMultiple As System.Windows.Forms.Button
    Friend WithEvents ButtonUbicBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonUbicEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonUbicNueva As System.Windows.Forms.Button
    Friend WithEvents DGVUbicac As System.Windows.Forms.DataGridView
    Friend WithEvents TxtIdAnalisis As System.Windows.Forms.TextBox
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonImpInforme As System.Windows.Forms.Button
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtTipoUbicacion As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdEPAdminDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantRec As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantPar As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtTotAsig As System.Windows.Forms.TextBox
    Friend WithEvents TxtCantAsig As System.Windows.Forms.TextBox
    Friend WithEvents IdEPDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdEPDetalleUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrupoUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreUnidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAvance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotAvance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotAcum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btncalc As System.Windows.Forms.Button
    Friend WithEvents TxtCambioAMonedaEmp As System.Windows.Forms.TextBox
End Class
