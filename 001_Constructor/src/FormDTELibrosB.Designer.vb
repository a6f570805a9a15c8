<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDTELibrosB
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ComboLibro = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ComboEstadoDoc = New System.Windows.Forms.ComboBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.LblAno = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelLibroNew = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtautoriza = New System.Windows.Forms.TextBox
        Me.txtnewano = New System.Windows.Forms.TextBox
        Me.combonewmes = New System.Windows.Forms.ComboBox
        Me.combonewoperacion = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.ButtonAgregarLbr = New System.Windows.Forms.Button
        Me.lbl = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.IdLBRCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.perano = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.permes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Libro = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoEnvio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fingreso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoSII = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fenvio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.usuario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodAutRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.trackid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.combotipolibro = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLibroNew.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboLibro
        '
        Me.ComboLibro.FormattingEnabled = True
        Me.ComboLibro.Location = New System.Drawing.Point(70, 144)
        Me.ComboLibro.Name = "ComboLibro"
        Me.ComboLibro.Size = New System.Drawing.Size(103, 21)
        Me.ComboLibro.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 147)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 195
        Me.Label11.Text = "Operacion"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(890, 10)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 178
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ComboEstadoDoc
        '
        Me.ComboEstadoDoc.FormattingEnabled = True
        Me.ComboEstadoDoc.Location = New System.Drawing.Point(70, 171)
        Me.ComboEstadoDoc.Name = "ComboEstadoDoc"
        Me.ComboEstadoDoc.Size = New System.Drawing.Size(103, 21)
        Me.ComboEstadoDoc.TabIndex = 9
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 398)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(922, 26)
        Me.PictureBox4.TabIndex = 191
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(608, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(276, 23)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = "Libros Electronicos  Búsqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(922, 45)
        Me.PictureBox2.TabIndex = 187
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(108, 48)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 177
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(19, 48)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 0
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(45, 213)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 12
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 182
        Me.Label4.Text = "Estado"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(4, 77)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(175, 315)
        Me.PictureBox1.TabIndex = 179
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(832, 48)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 1
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdLBRCabeza, Me.Cliente, Me.Empresa, Me.perano, Me.permes, Me.Libro, Me.Tipo, Me.TipoEnvio, Me.Fingreso, Me.EstadoSII, Me.Fenvio, Me.usuario, Me.CodAutRec, Me.trackid})
        Me.DGVBuscar.Location = New System.Drawing.Point(185, 77)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 10
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(730, 315)
        Me.DGVBuscar.TabIndex = 13
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(1, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1810, 31)
        Me.PictureBox3.TabIndex = 190
        Me.PictureBox3.TabStop = False
        '
        'ComboMes
        '
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(70, 117)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(52, 21)
        Me.ComboMes.TabIndex = 196
        '
        'LblAno
        '
        Me.LblAno.AutoSize = True
        Me.LblAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAno.Location = New System.Drawing.Point(68, 96)
        Me.LblAno.Name = "LblAno"
        Me.LblAno.Size = New System.Drawing.Size(46, 13)
        Me.LblAno.TabIndex = 199
        Me.LblAno.Text = "Estado"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 198
        Me.Label3.Text = "Año"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 197
        Me.Label6.Text = "Mes"
        '
        'PanelLibroNew
        '
        Me.PanelLibroNew.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelLibroNew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLibroNew.Controls.Add(Me.Label5)
        Me.PanelLibroNew.Controls.Add(Me.combotipolibro)
        Me.PanelLibroNew.Controls.Add(Me.Label19)
        Me.PanelLibroNew.Controls.Add(Me.Label2)
        Me.PanelLibroNew.Controls.Add(Me.txtautoriza)
        Me.PanelLibroNew.Controls.Add(Me.txtnewano)
        Me.PanelLibroNew.Controls.Add(Me.combonewmes)
        Me.PanelLibroNew.Controls.Add(Me.combonewoperacion)
        Me.PanelLibroNew.Controls.Add(Me.Button2)
        Me.PanelLibroNew.Controls.Add(Me.PictureBox7)
        Me.PanelLibroNew.Controls.Add(Me.Label20)
        Me.PanelLibroNew.Controls.Add(Me.PictureBox8)
        Me.PanelLibroNew.Controls.Add(Me.ButtonAgregarLbr)
        Me.PanelLibroNew.Controls.Add(Me.lbl)
        Me.PanelLibroNew.Location = New System.Drawing.Point(234, 117)
        Me.PanelLibroNew.Name = "PanelLibroNew"
        Me.PanelLibroNew.Size = New System.Drawing.Size(316, 201)
        Me.PanelLibroNew.TabIndex = 408
        Me.PanelLibroNew.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 412
        Me.Label2.Text = "Cod. Autoriza."
        '
        'txtautoriza
        '
        Me.txtautoriza.Location = New System.Drawing.Point(121, 114)
        Me.txtautoriza.Name = "txtautoriza"
        Me.txtautoriza.Size = New System.Drawing.Size(119, 20)
        Me.txtautoriza.TabIndex = 411
        '
        'txtnewano
        '
        Me.txtnewano.Location = New System.Drawing.Point(179, 87)
        Me.txtnewano.Name = "txtnewano"
        Me.txtnewano.ReadOnly = True
        Me.txtnewano.Size = New System.Drawing.Size(61, 20)
        Me.txtnewano.TabIndex = 410
        '
        'combonewmes
        '
        Me.combonewmes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combonewmes.FormattingEnabled = True
        Me.combonewmes.Location = New System.Drawing.Point(121, 87)
        Me.combonewmes.Name = "combonewmes"
        Me.combonewmes.Size = New System.Drawing.Size(52, 21)
        Me.combonewmes.TabIndex = 409
        '
        'combonewoperacion
        '
        Me.combonewoperacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combonewoperacion.FormattingEnabled = True
        Me.combonewoperacion.Location = New System.Drawing.Point(121, 33)
        Me.combonewoperacion.Name = "combonewoperacion"
        Me.combonewoperacion.Size = New System.Drawing.Size(119, 21)
        Me.combonewoperacion.TabIndex = 185
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(276, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(31, 20)
        Me.Button2.TabIndex = 180
        Me.Button2.Text = "X"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox7.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(317, 29)
        Me.PictureBox7.TabIndex = 181
        Me.PictureBox7.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(21, 90)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 13)
        Me.Label20.TabIndex = 184
        Me.Label20.Text = "Periodo Tributario"
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox8.Location = New System.Drawing.Point(-1, 171)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(317, 29)
        Me.PictureBox8.TabIndex = 182
        Me.PictureBox8.TabStop = False
        '
        'ButtonAgregarLbr
        '
        Me.ButtonAgregarLbr.Location = New System.Drawing.Point(204, 140)
        Me.ButtonAgregarLbr.Name = "ButtonAgregarLbr"
        Me.ButtonAgregarLbr.Size = New System.Drawing.Size(103, 25)
        Me.ButtonAgregarLbr.TabIndex = 179
        Me.ButtonAgregarLbr.Text = "Crear Libro"
        Me.ButtonAgregarLbr.UseVisualStyleBackColor = True
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(21, 36)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(56, 13)
        Me.lbl.TabIndex = 176
        Me.lbl.Text = "Operación"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label19.Location = New System.Drawing.Point(3, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(134, 13)
        Me.Label19.TabIndex = 174
        Me.Label19.Text = "Nuevo Libro Tributario"
        '
        'IdLBRCabeza
        '
        Me.IdLBRCabeza.DataPropertyName = "IdLBRCabeza"
        Me.IdLBRCabeza.HeaderText = "IdLBRCabeza"
        Me.IdLBRCabeza.Name = "IdLBRCabeza"
        Me.IdLBRCabeza.ReadOnly = True
        Me.IdLBRCabeza.Visible = False
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        Me.Empresa.Visible = False
        '
        'perano
        '
        Me.perano.DataPropertyName = "Ano"
        Me.perano.HeaderText = "Año"
        Me.perano.Name = "perano"
        Me.perano.ReadOnly = True
        Me.perano.Width = 60
        '
        'permes
        '
        Me.permes.DataPropertyName = "mes"
        Me.permes.HeaderText = "Mes"
        Me.permes.Name = "permes"
        Me.permes.ReadOnly = True
        Me.permes.Width = 50
        '
        'Libro
        '
        Me.Libro.DataPropertyName = "Libro"
        Me.Libro.HeaderText = "Operacion"
        Me.Libro.Name = "Libro"
        Me.Libro.ReadOnly = True
        Me.Libro.Width = 90
        '
        'Tipo
        '
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.ReadOnly = True
        '
        'TipoEnvio
        '
        Me.TipoEnvio.DataPropertyName = "TipoEnvio"
        Me.TipoEnvio.HeaderText = "Envio"
        Me.TipoEnvio.Name = "TipoEnvio"
        Me.TipoEnvio.ReadOnly = True
        Me.TipoEnvio.Visible = False
        Me.TipoEnvio.Width = 80
        '
        'Fingreso
        '
        Me.Fingreso.DataPropertyName = "Fingreso"
        Me.Fingreso.HeaderText = "F.Ingreso"
        Me.Fingreso.Name = "Fingreso"
        Me.Fingreso.ReadOnly = True
        Me.Fingreso.Width = 90
        '
        'EstadoSII
        '
        Me.EstadoSII.DataPropertyName = "EstadoSII"
        Me.EstadoSII.HeaderText = "Estado"
        Me.EstadoSII.Name = "EstadoSII"
        Me.EstadoSII.ReadOnly = True
        Me.EstadoSII.Width = 120
        '
        'Fenvio
        '
        Me.Fenvio.DataPropertyName = "Fenvio"
        Me.Fenvio.HeaderText = "F.Envio"
        Me.Fenvio.Name = "Fenvio"
        Me.Fenvio.ReadOnly = True
        Me.Fenvio.Width = 90
        '
        'usuario
        '
        Me.usuario.DataPropertyName = "usuario"
        Me.usuario.HeaderText = "usuario"
        Me.usuario.Name = "usuario"
        Me.usuario.ReadOnly = True
        Me.usuario.Visible = False
        '
        'CodAutRec
        '
        Me.CodAutRec.DataPropertyName = "CodAutRec"
        Me.CodAutRec.HeaderText = "Cod. Autoriza"
        Me.CodAutRec.Name = "CodAutRec"
        Me.CodAutRec.ReadOnly = True
        '
        'trackid
        '
        Me.trackid.DataPropertyName = "trackid"
        Me.trackid.HeaderText = "trackid"
        Me.trackid.Name = "trackid"
        Me.trackid.ReadOnly = True
        Me.trackid.Visible = False
        '
        'combotipolibro
        '
        Me.combotipolibro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combotipolibro.FormattingEnabled = True
        Me.combotipolibro.Location = New System.Drawing.Point(121, 60)
        Me.combotipolibro.Name = "combotipolibro"
        Me.combotipolibro.Size = New System.Drawing.Size(119, 21)
        Me.combotipolibro.TabIndex = 413
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 414
        Me.Label5.Text = "Tipo Libro"
        '
        'FormDTELibrosB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 424)
        Me.Controls.Add(Me.PanelLibroNew)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.LblAno)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboLibro)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ComboEstadoDoc)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormDTELibrosB"
        Me.Text = "Libros Electronicos"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLibroNew.ResumeLayout(False)
        Me.PanelLibroNew.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboLibro As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ComboEstadoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents LblAno As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelLibroNew As System.Windows.Forms.Panel
    Friend WithEvents combonewmes As System.Windows.Forms.ComboBox
    Friend WithEvents combonewoperacion As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAgregarLbr As System.Windows.Forms.Button
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtnewano As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtautoriza As System.Windows.Forms.TextBox
    Friend WithEvents IdLBRCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents perano As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents permes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Libro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoEnvio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fingreso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoSII As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fenvio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents usuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodAutRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents trackid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents combotipolibro As System.Windows.Forms.ComboBox
End Class
