<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBEnvioInvitacionesPortal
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.lblFiltroReenvio = New System.Windows.Forms.Label
        Me.cboFiltroReenvio = New System.Windows.Forms.ComboBox
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblFiltroInvERP = New System.Windows.Forms.Label
        Me.cboFiltroInvERP = New System.Windows.Forms.ComboBox
        Me.lblFiltroNombre = New System.Windows.Forms.Label
        Me.txtFiltroNombre = New System.Windows.Forms.TextBox
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdLlave = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoInvitacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RazonInvitado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreInvitado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaPrimeraInvitacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaUltimaInvitacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(798, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 93
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(564, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(215, 23)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Envio  Email Busqueda"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(292, 46)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 96
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        Me.ButtonSeleccionar.Visible = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(203, 46)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 99
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Visible = False
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(25, 46)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 98
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(114, 46)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 97
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'lblFiltroReenvio
        '
        Me.lblFiltroReenvio.AutoSize = True
        Me.lblFiltroReenvio.Location = New System.Drawing.Point(219, 90)
        Me.lblFiltroReenvio.Name = "lblFiltroReenvio"
        Me.lblFiltroReenvio.Size = New System.Drawing.Size(113, 13)
        Me.lblFiltroReenvio.TabIndex = 618
        Me.lblFiltroReenvio.Text = "Reenvío de Invitación"
        '
        'cboFiltroReenvio
        '
        Me.cboFiltroReenvio.FormattingEnabled = True
        Me.cboFiltroReenvio.Items.AddRange(New Object() {"SI", "NO"})
        Me.cboFiltroReenvio.Location = New System.Drawing.Point(338, 87)
        Me.cboFiltroReenvio.Name = "cboFiltroReenvio"
        Me.cboFiltroReenvio.Size = New System.Drawing.Size(68, 21)
        Me.cboFiltroReenvio.TabIndex = 617
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(747, 88)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(57, 23)
        Me.ButtonBuscar.TabIndex = 615
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Email, Me.IdLlave, Me.TipoInvitacion, Me.RazonInvitado, Me.NombreInvitado, Me.FechaPrimeraInvitacion, Me.FechaUltimaInvitacion})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVBuscar.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGVBuscar.Location = New System.Drawing.Point(5, 125)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(829, 284)
        Me.DGVBuscar.TabIndex = 619
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 417)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(834, 35)
        Me.PictureBox4.TabIndex = 620
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(0, 75)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(830, 44)
        Me.PictureBox1.TabIndex = 616
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 41)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(834, 31)
        Me.PictureBox3.TabIndex = 100
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(834, 45)
        Me.PictureBox2.TabIndex = 94
        Me.PictureBox2.TabStop = False
        '
        'lblFiltroInvERP
        '
        Me.lblFiltroInvERP.AutoSize = True
        Me.lblFiltroInvERP.Location = New System.Drawing.Point(22, 90)
        Me.lblFiltroInvERP.Name = "lblFiltroInvERP"
        Me.lblFiltroInvERP.Size = New System.Drawing.Size(110, 13)
        Me.lblFiltroInvERP.TabIndex = 621
        Me.lblFiltroInvERP.Text = "Invitación desde ERP"
        '
        'cboFiltroInvERP
        '
        Me.cboFiltroInvERP.FormattingEnabled = True
        Me.cboFiltroInvERP.Items.AddRange(New Object() {"SI", "NO"})
        Me.cboFiltroInvERP.Location = New System.Drawing.Point(138, 87)
        Me.cboFiltroInvERP.Name = "cboFiltroInvERP"
        Me.cboFiltroInvERP.Size = New System.Drawing.Size(59, 21)
        Me.cboFiltroInvERP.TabIndex = 622
        '
        'lblFiltroNombre
        '
        Me.lblFiltroNombre.AutoSize = True
        Me.lblFiltroNombre.Location = New System.Drawing.Point(432, 90)
        Me.lblFiltroNombre.Name = "lblFiltroNombre"
        Me.lblFiltroNombre.Size = New System.Drawing.Size(43, 13)
        Me.lblFiltroNombre.TabIndex = 623
        Me.lblFiltroNombre.Text = "Usuario"
        '
        'txtFiltroNombre
        '
        Me.txtFiltroNombre.Location = New System.Drawing.Point(481, 88)
        Me.txtFiltroNombre.MaxLength = 100
        Me.txtFiltroNombre.Name = "txtFiltroNombre"
        Me.txtFiltroNombre.Size = New System.Drawing.Size(251, 20)
        Me.txtFiltroNombre.TabIndex = 627
        '
        'Email
        '
        Me.Email.DataPropertyName = "Email"
        Me.Email.HeaderText = "Email"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        Me.Email.Width = 200
        '
        'IdLlave
        '
        Me.IdLlave.DataPropertyName = "IdLlave"
        Me.IdLlave.HeaderText = "IdLlave"
        Me.IdLlave.Name = "IdLlave"
        Me.IdLlave.ReadOnly = True
        Me.IdLlave.Visible = False
        '
        'TipoInvitacion
        '
        Me.TipoInvitacion.DataPropertyName = "TipoInvitacion"
        Me.TipoInvitacion.HeaderText = "Tipo Invitación"
        Me.TipoInvitacion.Name = "TipoInvitacion"
        Me.TipoInvitacion.ReadOnly = True
        '
        'RazonInvitado
        '
        Me.RazonInvitado.DataPropertyName = "RazonInvitado"
        Me.RazonInvitado.HeaderText = "Razón Social Invitado"
        Me.RazonInvitado.Name = "RazonInvitado"
        Me.RazonInvitado.ReadOnly = True
        Me.RazonInvitado.Width = 200
        '
        'NombreInvitado
        '
        Me.NombreInvitado.DataPropertyName = "NombreInvitado"
        Me.NombreInvitado.HeaderText = "Nombre Invitado"
        Me.NombreInvitado.Name = "NombreInvitado"
        Me.NombreInvitado.ReadOnly = True
        Me.NombreInvitado.Width = 200
        '
        'FechaPrimeraInvitacion
        '
        Me.FechaPrimeraInvitacion.DataPropertyName = "FechaPrimeraInvitacion"
        Me.FechaPrimeraInvitacion.HeaderText = "Fecha Primera Inv"
        Me.FechaPrimeraInvitacion.Name = "FechaPrimeraInvitacion"
        Me.FechaPrimeraInvitacion.ReadOnly = True
        '
        'FechaUltimaInvitacion
        '
        Me.FechaUltimaInvitacion.DataPropertyName = "FechaUltimaInvitacion"
        Me.FechaUltimaInvitacion.HeaderText = "Fecha Última Inv"
        Me.FechaUltimaInvitacion.Name = "FechaUltimaInvitacion"
        Me.FechaUltimaInvitacion.ReadOnly = True
        '
        'FormBEnvioInvitacionesPortal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 452)
        Me.Controls.Add(Me.txtFiltroNombre)
        Me.Controls.Add(Me.lblFiltroNombre)
        Me.Controls.Add(Me.cboFiltroInvERP)
        Me.Controls.Add(Me.lblFiltroInvERP)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.lblFiltroReenvio)
        Me.Controls.Add(Me.cboFiltroReenvio)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormBEnvioInvitacionesPortal"
        Me.Text = "FormBEnvioInvitacionesPortal"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblFiltroReenvio As System.Windows.Forms.Label
    Friend WithEvents cboFiltroReenvio As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lblFiltroInvERP As System.Windows.Forms.Label
    Friend WithEvents cboFiltroInvERP As System.Windows.Forms.ComboBox
    Friend WithEvents lblFiltroNombre As System.Windows.Forms.Label
    Friend WithEvents txtFiltroNombre As System.Windows.Forms.TextBox
    Friend WithEvents Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLlave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoInvitacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RazonInvitado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreInvitado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaPrimeraInvitacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaUltimaInvitacion As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
