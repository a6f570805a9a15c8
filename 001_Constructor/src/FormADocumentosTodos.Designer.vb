<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormADocumentosTodos
    Inherits System.Windows.Forms.Form

    Public MOD_AccionActual As String
    Public KeyBuscar As Long
    Public IdPPto As Long
    Public xdesde As String
    Public xhasta As String
    Dim dtParDoc As New DataTable
    Dim objTipoDoc As New TipoDoc

    Public Sub New()
        InitializeComponent()
    End Sub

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
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.ButtonAprobar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.Usuario1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Usuario2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Usuario3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Usuario4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListBTipo = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.ComboObra = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonAprobMaestro = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.txtCodProy = New System.Windows.Forms.TextBox()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1056, 6)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 171
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(801, 43)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 169
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'TxtUsuario
        '
        Me.TxtUsuario.Location = New System.Drawing.Point(64, 44)
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.ReadOnly = True
        Me.TxtUsuario.Size = New System.Drawing.Size(130, 20)
        Me.TxtUsuario.TabIndex = 177
        Me.TxtUsuario.TabStop = False
        '
        'ButtonAprobar
        '
        Me.ButtonAprobar.Location = New System.Drawing.Point(1023, 42)
        Me.ButtonAprobar.Name = "ButtonAprobar"
        Me.ButtonAprobar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonAprobar.TabIndex = 170
        Me.ButtonAprobar.Text = "Aprobar"
        Me.ButtonAprobar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(724, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 23)
        Me.Label1.TabIndex = 174
        Me.Label1.Text = "Aprobaciones"
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(707, 43)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 167
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        Me.ButtonBuscar.Visible = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Usuario1, Me.Usuario2, Me.Usuario3, Me.Usuario4, Me.Fecha1, Me.Fecha2, Me.Fecha3, Me.Fecha4})
        Me.DGVBuscar.Location = New System.Drawing.Point(138, 76)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(980, 315)
        Me.DGVBuscar.TabIndex = 168
        '
        'Usuario1
        '
        Me.Usuario1.DataPropertyName = "Usuario1"
        Me.Usuario1.HeaderText = "Usuario1"
        Me.Usuario1.Name = "Usuario1"
        Me.Usuario1.ReadOnly = True
        Me.Usuario1.Visible = False
        '
        'Usuario2
        '
        Me.Usuario2.DataPropertyName = "Usuario2"
        Me.Usuario2.HeaderText = "Usuario2"
        Me.Usuario2.Name = "Usuario2"
        Me.Usuario2.ReadOnly = True
        Me.Usuario2.Visible = False
        '
        'Usuario3
        '
        Me.Usuario3.DataPropertyName = "Usuario3"
        Me.Usuario3.HeaderText = "Usuario3"
        Me.Usuario3.Name = "Usuario3"
        Me.Usuario3.ReadOnly = True
        Me.Usuario3.Visible = False
        '
        'Usuario4
        '
        Me.Usuario4.DataPropertyName = "Usuario4"
        Me.Usuario4.HeaderText = "Usuario4"
        Me.Usuario4.Name = "Usuario4"
        Me.Usuario4.ReadOnly = True
        Me.Usuario4.Visible = False
        '
        'Fecha1
        '
        Me.Fecha1.DataPropertyName = "Fecha1"
        Me.Fecha1.HeaderText = "Fecha1"
        Me.Fecha1.Name = "Fecha1"
        Me.Fecha1.ReadOnly = True
        Me.Fecha1.Visible = False
        '
        'Fecha2
        '
        Me.Fecha2.DataPropertyName = "Fecha2"
        Me.Fecha2.HeaderText = "Fecha2"
        Me.Fecha2.Name = "Fecha2"
        Me.Fecha2.ReadOnly = True
        Me.Fecha2.Visible = False
        '
        'Fecha3
        '
        Me.Fecha3.DataPropertyName = "Fecha3"
        Me.Fecha3.HeaderText = "Fecha3"
        Me.Fecha3.Name = "Fecha3"
        Me.Fecha3.ReadOnly = True
        Me.Fecha3.Visible = False
        '
        'Fecha4
        '
        Me.Fecha4.DataPropertyName = "Fecha4"
        Me.Fecha4.HeaderText = "Fecha4"
        Me.Fecha4.Name = "Fecha4"
        Me.Fecha4.ReadOnly = True
        Me.Fecha4.Visible = False
        '
        'ListBTipo
        '
        Me.ListBTipo.FormattingEnabled = True
        Me.ListBTipo.Items.AddRange(New Object() {"S.Recursos", "O.Compra", "S.Cotizacion", "Doc. Tributarios", "Asignacion EP", "Estados de Pago", "Salida de Bodega", "Doc.Contablidad", "Inic.Partida", "Liquidacion Maq", "Retenciones", "Adelantos Est Pago", "D_Remuneraciones", "Anticipo Prov.", "Notas de Venta", "AdminVI", "Reserva", "Financiamiento", "Promesa", "Escritura", "Cotizacion", "Proyecto"})
        Me.ListBTipo.Location = New System.Drawing.Point(12, 76)
        Me.ListBTipo.Name = "ListBTipo"
        Me.ListBTipo.Size = New System.Drawing.Size(120, 290)
        Me.ListBTipo.TabIndex = 178
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(19, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "Usuario"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.BackColor = System.Drawing.Color.Silver
        Me.LabelObra.Location = New System.Drawing.Point(200, 48)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 181
        Me.LabelObra.Text = "Obra"
        '
        'ComboObra
        '
        Me.ComboObra.FormattingEnabled = True
        Me.ComboObra.Location = New System.Drawing.Point(270, 44)
        Me.ComboObra.Name = "ComboObra"
        Me.ComboObra.Size = New System.Drawing.Size(194, 21)
        Me.ComboObra.TabIndex = 182
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(498, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 183
        Me.Label4.Text = "Proyecto"
        Me.Label4.Visible = False
        '
        'ButtonAprobMaestro
        '
        Me.ButtonAprobMaestro.Location = New System.Drawing.Point(923, 42)
        Me.ButtonAprobMaestro.Name = "ButtonAprobMaestro"
        Me.ButtonAprobMaestro.Size = New System.Drawing.Size(92, 23)
        Me.ButtonAprobMaestro.TabIndex = 184
        Me.ButtonAprobMaestro.Text = "Aprob.Maestro"
        Me.ButtonAprobMaestro.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-4, 389)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1203, 32)
        Me.PictureBox4.TabIndex = 176
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-4, -5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1141, 45)
        Me.PictureBox2.TabIndex = 173
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-4, 39)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1141, 31)
        Me.PictureBox3.TabIndex = 175
        Me.PictureBox3.TabStop = False
        '
        'txtCodProy
        '
        Me.txtCodProy.Enabled = False
        Me.txtCodProy.Location = New System.Drawing.Point(556, 44)
        Me.txtCodProy.MaxLength = 20
        Me.txtCodProy.Name = "txtCodProy"
        Me.txtCodProy.ReadOnly = True
        Me.txtCodProy.Size = New System.Drawing.Size(39, 20)
        Me.txtCodProy.TabIndex = 692
        '
        'FormADocumentosTodos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1127, 417)
        Me.Controls.Add(Me.txtCodProy)
        Me.Controls.Add(Me.ButtonAprobMaestro)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboObra)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBTipo)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.TxtUsuario)
        Me.Controls.Add(Me.ButtonAprobar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormADocumentosTodos"
        Me.Text = "Aprobaciones"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAprobar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBTipo As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents ComboObra As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Usuario1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAprobMaestro As System.Windows.Forms.Button
    Friend WithEvents txtCodProy As System.Windows.Forms.TextBox


End Class
