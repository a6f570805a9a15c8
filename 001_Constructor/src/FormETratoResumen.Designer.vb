<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormETratoResumen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormETratoResumen))
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker()
        Me.TxtIdRTratos = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtDescripcion5 = New System.Windows.Forms.TextBox()
        Me.TxtFactor = New System.Windows.Forms.TextBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtValor5 = New System.Windows.Forms.TextBox()
        Me.TxtDescripcion4 = New System.Windows.Forms.TextBox()
        Me.TxtValor4 = New System.Windows.Forms.TextBox()
        Me.TxtDescripcion3 = New System.Windows.Forms.TextBox()
        Me.TxtValor3 = New System.Windows.Forms.TextBox()
        Me.TxtDescripcion2 = New System.Windows.Forms.TextBox()
        Me.TxtValor2 = New System.Windows.Forms.TextBox()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.TxtDescripcion1 = New System.Windows.Forms.TextBox()
        Me.TxtValor1 = New System.Windows.Forms.TextBox()
        Me.TxtMontoTratos = New System.Windows.Forms.TextBox()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(29, 8)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 242
        Me.LblAccion.Text = "Accion"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.Button1)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.DTPHasta)
        Me.PanelCabeza.Controls.Add(Me.DTPDesde)
        Me.PanelCabeza.Controls.Add(Me.TxtIdRTratos)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Controls.Add(Me.Label13)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion5)
        Me.PanelCabeza.Controls.Add(Me.TxtFactor)
        Me.PanelCabeza.Controls.Add(Me.TxtTotal)
        Me.PanelCabeza.Controls.Add(Me.TxtValor5)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion4)
        Me.PanelCabeza.Controls.Add(Me.TxtValor4)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion3)
        Me.PanelCabeza.Controls.Add(Me.TxtValor3)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion2)
        Me.PanelCabeza.Controls.Add(Me.TxtValor2)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion1)
        Me.PanelCabeza.Controls.Add(Me.TxtValor1)
        Me.PanelCabeza.Controls.Add(Me.TxtMontoTratos)
        Me.PanelCabeza.Location = New System.Drawing.Point(3, 76)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(464, 360)
        Me.PanelCabeza.TabIndex = 241
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(116, 137)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(107, 20)
        Me.Button1.TabIndex = 406
        Me.Button1.Text = "Importar Diferencia"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(220, 313)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(99, 13)
        Me.Label15.TabIndex = 207
        Me.Label15.Text = "Aprox.segun Factor"
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(117, 73)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(97, 20)
        Me.DTPHasta.TabIndex = 206
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(117, 47)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(97, 20)
        Me.DTPDesde.TabIndex = 206
        '
        'TxtIdRTratos
        '
        Me.TxtIdRTratos.Location = New System.Drawing.Point(291, 50)
        Me.TxtIdRTratos.MaxLength = 10
        Me.TxtIdRTratos.Multiline = True
        Me.TxtIdRTratos.Name = "TxtIdRTratos"
        Me.TxtIdRTratos.ReadOnly = True
        Me.TxtIdRTratos.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRTratos.TabIndex = 205
        Me.TxtIdRTratos.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(29, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 191
        Me.Label7.Text = "Hasta"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(29, 15)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 191
        Me.LabelObra.Text = "Obra"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "Desde"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(216, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 191
        Me.Label2.Text = "Descripcion"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(114, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 191
        Me.Label1.Text = "Monto"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(29, 335)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 191
        Me.Label13.Text = "Factor"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(29, 309)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 13)
        Me.Label11.TabIndex = 191
        Me.Label11.Text = "Total Periodo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(28, 270)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 13)
        Me.Label10.TabIndex = 191
        Me.Label10.Text = "Item 5"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(28, 244)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 191
        Me.Label9.Text = "Item 4"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(28, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 191
        Me.Label8.Text = "Item 3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 191
        Me.Label4.Text = "Item 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 166)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 191
        Me.Label3.Text = "Item 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 191
        Me.Label5.Text = "Total Tratos"
        '
        'TxtDescripcion5
        '
        Me.TxtDescripcion5.Location = New System.Drawing.Point(219, 267)
        Me.TxtDescripcion5.MaxLength = 30
        Me.TxtDescripcion5.Name = "TxtDescripcion5"
        Me.TxtDescripcion5.Size = New System.Drawing.Size(222, 20)
        Me.TxtDescripcion5.TabIndex = 0
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(117, 332)
        Me.TxtFactor.MaxLength = 10
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.ReadOnly = True
        Me.TxtFactor.Size = New System.Drawing.Size(97, 20)
        Me.TxtFactor.TabIndex = 0
        Me.TxtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(117, 306)
        Me.TxtTotal.MaxLength = 10
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(97, 20)
        Me.TxtTotal.TabIndex = 0
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor5
        '
        Me.TxtValor5.Location = New System.Drawing.Point(116, 267)
        Me.TxtValor5.MaxLength = 10
        Me.TxtValor5.Name = "TxtValor5"
        Me.TxtValor5.Size = New System.Drawing.Size(97, 20)
        Me.TxtValor5.TabIndex = 0
        Me.TxtValor5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDescripcion4
        '
        Me.TxtDescripcion4.Location = New System.Drawing.Point(219, 241)
        Me.TxtDescripcion4.MaxLength = 30
        Me.TxtDescripcion4.Name = "TxtDescripcion4"
        Me.TxtDescripcion4.Size = New System.Drawing.Size(222, 20)
        Me.TxtDescripcion4.TabIndex = 0
        '
        'TxtValor4
        '
        Me.TxtValor4.Location = New System.Drawing.Point(116, 241)
        Me.TxtValor4.MaxLength = 10
        Me.TxtValor4.Name = "TxtValor4"
        Me.TxtValor4.Size = New System.Drawing.Size(97, 20)
        Me.TxtValor4.TabIndex = 0
        Me.TxtValor4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDescripcion3
        '
        Me.TxtDescripcion3.Location = New System.Drawing.Point(219, 215)
        Me.TxtDescripcion3.MaxLength = 30
        Me.TxtDescripcion3.Name = "TxtDescripcion3"
        Me.TxtDescripcion3.Size = New System.Drawing.Size(222, 20)
        Me.TxtDescripcion3.TabIndex = 0
        '
        'TxtValor3
        '
        Me.TxtValor3.Location = New System.Drawing.Point(116, 215)
        Me.TxtValor3.MaxLength = 10
        Me.TxtValor3.Name = "TxtValor3"
        Me.TxtValor3.Size = New System.Drawing.Size(97, 20)
        Me.TxtValor3.TabIndex = 0
        Me.TxtValor3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDescripcion2
        '
        Me.TxtDescripcion2.Location = New System.Drawing.Point(219, 189)
        Me.TxtDescripcion2.MaxLength = 30
        Me.TxtDescripcion2.Name = "TxtDescripcion2"
        Me.TxtDescripcion2.Size = New System.Drawing.Size(222, 20)
        Me.TxtDescripcion2.TabIndex = 0
        '
        'TxtValor2
        '
        Me.TxtValor2.Location = New System.Drawing.Point(116, 189)
        Me.TxtValor2.MaxLength = 10
        Me.TxtValor2.Name = "TxtValor2"
        Me.TxtValor2.Size = New System.Drawing.Size(97, 20)
        Me.TxtValor2.TabIndex = 0
        Me.TxtValor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(117, 12)
        Me.TxtObra.MaxLength = 30
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(97, 20)
        Me.TxtObra.TabIndex = 0
        '
        'TxtDescripcion1
        '
        Me.TxtDescripcion1.Location = New System.Drawing.Point(219, 163)
        Me.TxtDescripcion1.MaxLength = 30
        Me.TxtDescripcion1.Name = "TxtDescripcion1"
        Me.TxtDescripcion1.Size = New System.Drawing.Size(222, 20)
        Me.TxtDescripcion1.TabIndex = 0
        '
        'TxtValor1
        '
        Me.TxtValor1.Location = New System.Drawing.Point(116, 163)
        Me.TxtValor1.MaxLength = 10
        Me.TxtValor1.Name = "TxtValor1"
        Me.TxtValor1.Size = New System.Drawing.Size(97, 20)
        Me.TxtValor1.TabIndex = 0
        Me.TxtValor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMontoTratos
        '
        Me.TxtMontoTratos.Location = New System.Drawing.Point(116, 114)
        Me.TxtMontoTratos.MaxLength = 10
        Me.TxtMontoTratos.Name = "TxtMontoTratos"
        Me.TxtMontoTratos.ReadOnly = True
        Me.TxtMontoTratos.Size = New System.Drawing.Size(97, 20)
        Me.TxtMontoTratos.TabIndex = 0
        Me.TxtMontoTratos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(73, 50)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 236
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(3, 50)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 234
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(311, 50)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 235
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(166, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(264, 23)
        Me.Label12.TabIndex = 238
        Me.Label12.Text = "Resumen de Costo de Tratos"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(387, 47)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(80, 26)
        Me.ButtonGrabar.TabIndex = 233
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(474, 29)
        Me.PictureBox3.TabIndex = 240
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 442)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(474, 45)
        Me.PictureBox1.TabIndex = 239
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(474, 45)
        Me.PictureBox2.TabIndex = 237
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(447, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(143, 50)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 405
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'FormETratoResumen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 486)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormETratoResumen"
        Me.Text = "Resumen de Costo de Tratos"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtIdRTratos As System.Windows.Forms.TextBox
    Friend WithEvents TxtMontoTratos As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescripcion4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescripcion3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescripcion2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
