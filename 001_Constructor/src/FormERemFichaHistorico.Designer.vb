<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERemFichaHistorico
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
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgvHistoricoFichas = New System.Windows.Forms.DataGridView
        Me.Editar = New System.Windows.Forms.DataGridViewButtonColumn
        Me.VerFicha = New System.Windows.Forms.DataGridViewButtonColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgvCausalesFiniquito = New System.Windows.Forms.DataGridView
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnSeleccionarFichaHistorica = New System.Windows.Forms.Button
        Me.btnSeleccionarFichaCausales = New System.Windows.Forms.Button
        Me.btnVer = New System.Windows.Forms.DataGridViewButtonColumn
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvHistoricoFichas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvCausalesFiniquito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1450, 48)
        Me.PictureBox2.TabIndex = 487
        Me.PictureBox2.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(0, 512)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(1450, 36)
        Me.PictureBox6.TabIndex = 491
        Me.PictureBox6.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dgvHistoricoFichas)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 79)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(746, 210)
        Me.GroupBox1.TabIndex = 493
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Historico Fichas"
        '
        'dgvHistoricoFichas
        '
        Me.dgvHistoricoFichas.AllowUserToAddRows = False
        Me.dgvHistoricoFichas.AllowUserToDeleteRows = False
        Me.dgvHistoricoFichas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvHistoricoFichas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvHistoricoFichas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Editar, Me.VerFicha})
        Me.dgvHistoricoFichas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvHistoricoFichas.Location = New System.Drawing.Point(3, 16)
        Me.dgvHistoricoFichas.MultiSelect = False
        Me.dgvHistoricoFichas.Name = "dgvHistoricoFichas"
        Me.dgvHistoricoFichas.ReadOnly = True
        Me.dgvHistoricoFichas.Size = New System.Drawing.Size(740, 191)
        Me.dgvHistoricoFichas.TabIndex = 0
        '
        'Editar
        '
        Me.Editar.HeaderText = ""
        Me.Editar.Name = "Editar"
        Me.Editar.ReadOnly = True
        Me.Editar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Editar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Editar.Text = "Importar"
        Me.Editar.UseColumnTextForButtonValue = True
        Me.Editar.Visible = False
        '
        'VerFicha
        '
        Me.VerFicha.HeaderText = ""
        Me.VerFicha.Name = "VerFicha"
        Me.VerFicha.ReadOnly = True
        Me.VerFicha.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VerFicha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.VerFicha.Text = "Ver ficha"
        Me.VerFicha.UseColumnTextForButtonValue = True
        Me.VerFicha.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dgvCausalesFiniquito)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 332)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(743, 171)
        Me.GroupBox2.TabIndex = 494
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Historico Causales"
        '
        'dgvCausalesFiniquito
        '
        Me.dgvCausalesFiniquito.AllowUserToAddRows = False
        Me.dgvCausalesFiniquito.AllowUserToDeleteRows = False
        Me.dgvCausalesFiniquito.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvCausalesFiniquito.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCausalesFiniquito.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnVer})
        Me.dgvCausalesFiniquito.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCausalesFiniquito.Location = New System.Drawing.Point(3, 16)
        Me.dgvCausalesFiniquito.MultiSelect = False
        Me.dgvCausalesFiniquito.Name = "dgvCausalesFiniquito"
        Me.dgvCausalesFiniquito.ReadOnly = True
        Me.dgvCausalesFiniquito.Size = New System.Drawing.Size(737, 152)
        Me.dgvCausalesFiniquito.TabIndex = 2
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 42)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(772, 31)
        Me.PictureBox3.TabIndex = 495
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Silver
        Me.PictureBox1.Location = New System.Drawing.Point(0, 295)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(772, 31)
        Me.PictureBox1.TabIndex = 496
        Me.PictureBox1.TabStop = False
        '
        'btnSeleccionarFichaHistorica
        '
        Me.btnSeleccionarFichaHistorica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSeleccionarFichaHistorica.Location = New System.Drawing.Point(559, 44)
        Me.btnSeleccionarFichaHistorica.Name = "btnSeleccionarFichaHistorica"
        Me.btnSeleccionarFichaHistorica.Size = New System.Drawing.Size(202, 23)
        Me.btnSeleccionarFichaHistorica.TabIndex = 497
        Me.btnSeleccionarFichaHistorica.Text = "Ver  ficha seleccionada desde historico"
        Me.btnSeleccionarFichaHistorica.UseVisualStyleBackColor = True
        '
        'btnSeleccionarFichaCausales
        '
        Me.btnSeleccionarFichaCausales.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSeleccionarFichaCausales.Location = New System.Drawing.Point(559, 299)
        Me.btnSeleccionarFichaCausales.Name = "btnSeleccionarFichaCausales"
        Me.btnSeleccionarFichaCausales.Size = New System.Drawing.Size(202, 23)
        Me.btnSeleccionarFichaCausales.TabIndex = 498
        Me.btnSeleccionarFichaCausales.Text = "Ver  ficha seleccionada desde finiquito "
        Me.btnSeleccionarFichaCausales.UseVisualStyleBackColor = True
        '
        'btnVer
        '
        Me.btnVer.HeaderText = ""
        Me.btnVer.Name = "btnVer"
        Me.btnVer.ReadOnly = True
        Me.btnVer.Text = "Ver Ficha"
        Me.btnVer.UseColumnTextForButtonValue = True
        Me.btnVer.Visible = False
        '
        'FormERemFichaHistorico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 548)
        Me.Controls.Add(Me.btnSeleccionarFichaCausales)
        Me.Controls.Add(Me.btnSeleccionarFichaHistorica)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximumSize = New System.Drawing.Size(2000, 587)
        Me.Name = "FormERemFichaHistorico"
        Me.Text = "Historico Fichas y Causales de Finiquito"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvHistoricoFichas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvCausalesFiniquito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvHistoricoFichas As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvCausalesFiniquito As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSeleccionarFichaHistorica As System.Windows.Forms.Button
    Friend WithEvents btnSeleccionarFichaCausales As System.Windows.Forms.Button
    Friend WithEvents Editar As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents VerFicha As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents btnVer As System.Windows.Forms.DataGridViewButtonColumn
End Class
