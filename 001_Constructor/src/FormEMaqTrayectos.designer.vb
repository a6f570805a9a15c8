<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEMaqTrayectos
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.TxtDesde = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdMaqTray = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdMaq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdMaqDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hasta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Distancia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtHasta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDistancia = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtIdMaqTray = New System.Windows.Forms.TextBox()
        Me.TxtIdMaqDet = New System.Windows.Forms.TextBox()
        Me.TxtIdMaq = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 111
        Me.Label1.Text = "Codigo"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(62, 93)
        Me.TxtCodigo.MaxLength = 30
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(58, 20)
        Me.TxtCodigo.TabIndex = 2
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(541, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 104
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(485, 47)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 16
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'LblTitulo
        '
        Me.LblTitulo.AutoSize = True
        Me.LblTitulo.BackColor = System.Drawing.Color.PowderBlue
        Me.LblTitulo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblTitulo.Location = New System.Drawing.Point(411, 9)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(95, 23)
        Me.LblTitulo.TabIndex = 107
        Me.LblTitulo.Text = "Trayectos"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(178, 47)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 10
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(89, 47)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 18
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtDesde
        '
        Me.TxtDesde.Location = New System.Drawing.Point(62, 118)
        Me.TxtDesde.MaxLength = 30
        Me.TxtDesde.Name = "TxtDesde"
        Me.TxtDesde.Size = New System.Drawing.Size(247, 20)
        Me.TxtDesde.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "Desde"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(0, 47)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.TabIndex = 20
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdMaqTray, Me.IdMaq, Me.IdMaqDet, Me.Codigo, Me.Desde, Me.Hasta, Me.Distancia})
        Me.DGVBuscar.Location = New System.Drawing.Point(0, 194)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 12
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(576, 283)
        Me.DGVBuscar.TabIndex = 14
        '
        'IdMaqTray
        '
        Me.IdMaqTray.DataPropertyName = "IdMaqTray"
        Me.IdMaqTray.HeaderText = "IdMaqTray"
        Me.IdMaqTray.Name = "IdMaqTray"
        Me.IdMaqTray.ReadOnly = True
        Me.IdMaqTray.Visible = False
        '
        'IdMaq
        '
        Me.IdMaq.DataPropertyName = "IdMaq"
        Me.IdMaq.HeaderText = "IdMaq"
        Me.IdMaq.Name = "IdMaq"
        Me.IdMaq.ReadOnly = True
        Me.IdMaq.Visible = False
        '
        'IdMaqDet
        '
        Me.IdMaqDet.DataPropertyName = "IdMaqDet"
        Me.IdMaqDet.HeaderText = "IdMaqDet"
        Me.IdMaqDet.Name = "IdMaqDet"
        Me.IdMaqDet.ReadOnly = True
        Me.IdMaqDet.Visible = False
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "Codigo"
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 65
        '
        'Desde
        '
        Me.Desde.DataPropertyName = "Desde"
        Me.Desde.HeaderText = "Desde"
        Me.Desde.Name = "Desde"
        Me.Desde.ReadOnly = True
        Me.Desde.Width = 200
        '
        'Hasta
        '
        Me.Hasta.DataPropertyName = "Hasta"
        Me.Hasta.HeaderText = "Hasta"
        Me.Hasta.Name = "Hasta"
        Me.Hasta.ReadOnly = True
        Me.Hasta.Width = 200
        '
        'Distancia
        '
        Me.Distancia.DataPropertyName = "Distancia"
        Me.Distancia.HeaderText = "Distancia"
        Me.Distancia.Name = "Distancia"
        Me.Distancia.ReadOnly = True
        Me.Distancia.Width = 65
        '
        'TxtHasta
        '
        Me.TxtHasta.Location = New System.Drawing.Point(62, 143)
        Me.TxtHasta.MaxLength = 30
        Me.TxtHasta.Name = "TxtHasta"
        Me.TxtHasta.Size = New System.Drawing.Size(247, 20)
        Me.TxtHasta.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 146)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "Hasta"
        '
        'TxtDistancia
        '
        Me.TxtDistancia.Location = New System.Drawing.Point(62, 168)
        Me.TxtDistancia.MaxLength = 30
        Me.TxtDistancia.Name = "TxtDistancia"
        Me.TxtDistancia.Size = New System.Drawing.Size(58, 20)
        Me.TxtDistancia.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 170)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "Distancia"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(123, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = "Km."
        '
        'TxtIdMaqTray
        '
        Me.TxtIdMaqTray.Location = New System.Drawing.Point(433, 79)
        Me.TxtIdMaqTray.MaxLength = 30
        Me.TxtIdMaqTray.Name = "TxtIdMaqTray"
        Me.TxtIdMaqTray.Size = New System.Drawing.Size(58, 20)
        Me.TxtIdMaqTray.TabIndex = 117
        Me.TxtIdMaqTray.Visible = False
        '
        'TxtIdMaqDet
        '
        Me.TxtIdMaqDet.Location = New System.Drawing.Point(433, 105)
        Me.TxtIdMaqDet.MaxLength = 30
        Me.TxtIdMaqDet.Name = "TxtIdMaqDet"
        Me.TxtIdMaqDet.Size = New System.Drawing.Size(58, 20)
        Me.TxtIdMaqDet.TabIndex = 118
        Me.TxtIdMaqDet.Visible = False
        '
        'TxtIdMaq
        '
        Me.TxtIdMaq.Location = New System.Drawing.Point(433, 131)
        Me.TxtIdMaq.MaxLength = 30
        Me.TxtIdMaq.Name = "TxtIdMaq"
        Me.TxtIdMaq.Size = New System.Drawing.Size(58, 20)
        Me.TxtIdMaq.TabIndex = 119
        Me.TxtIdMaq.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-6, 483)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(639, 32)
        Me.PictureBox4.TabIndex = 109
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-6, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(608, 45)
        Me.PictureBox2.TabIndex = 106
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-6, 42)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(608, 31)
        Me.PictureBox3.TabIndex = 108
        Me.PictureBox3.TabStop = False
        '
        'FormEMaqTrayectos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 510)
        Me.Controls.Add(Me.TxtIdMaq)
        Me.Controls.Add(Me.TxtIdMaqDet)
        Me.Controls.Add(Me.TxtIdMaqTray)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtDistancia)
        Me.Controls.Add(Me.TxtHasta)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.TxtDesde)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormEMaqTrayectos"
        Me.Text = "Trayectos"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitulo As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtDesde As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtHasta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtDistancia As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtIdMaqTray As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdMaqDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdMaq As System.Windows.Forms.TextBox
    Friend WithEvents IdMaqTray As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMaq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMaqDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Distancia As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
