<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDTEHistorialSII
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
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.codEvento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descEvento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rutResponsable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dvResponsable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechaEvento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(10, 11)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 229
        Me.LblAccion.Text = "Accion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 39)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(631, 30)
        Me.PictureBox3.TabIndex = 227
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 226)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(630, 28)
        Me.PictureBox1.TabIndex = 226
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(411, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(186, 23)
        Me.Label12.TabIndex = 223
        Me.Label12.Text = "Historial Eventos SII"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(630, 39)
        Me.PictureBox2.TabIndex = 222
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(601, 8)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 405
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(525, 41)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(99, 27)
        Me.ButtonEditar.TabIndex = 9
        Me.ButtonEditar.Text = "Actualizar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codEvento, Me.descEvento, Me.rutResponsable, Me.dvResponsable, Me.fechaEvento})
        Me.DGVBuscar.Location = New System.Drawing.Point(5, 88)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(618, 132)
        Me.DGVBuscar.TabIndex = 406
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 644
        Me.Label3.Text = "AÑO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(7, 233)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 645
        Me.Label1.Text = "AÑO"
        '
        'codEvento
        '
        Me.codEvento.DataPropertyName = "codEvento"
        Me.codEvento.HeaderText = "Evento"
        Me.codEvento.Name = "codEvento"
        Me.codEvento.ReadOnly = True
        Me.codEvento.Width = 60
        '
        'descEvento
        '
        Me.descEvento.DataPropertyName = "descEvento"
        Me.descEvento.FillWeight = 27.91878!
        Me.descEvento.HeaderText = "Descripcion Evento"
        Me.descEvento.Name = "descEvento"
        Me.descEvento.ReadOnly = True
        Me.descEvento.Width = 280
        '
        'rutResponsable
        '
        Me.rutResponsable.DataPropertyName = "rutResponsable"
        Me.rutResponsable.FillWeight = 27.91878!
        Me.rutResponsable.HeaderText = "Rut Responsable"
        Me.rutResponsable.Name = "rutResponsable"
        Me.rutResponsable.ReadOnly = True
        '
        'dvResponsable
        '
        Me.dvResponsable.DataPropertyName = "dvResponsable"
        Me.dvResponsable.HeaderText = "Dv"
        Me.dvResponsable.Name = "dvResponsable"
        Me.dvResponsable.ReadOnly = True
        Me.dvResponsable.Width = 30
        '
        'fechaEvento
        '
        Me.fechaEvento.DataPropertyName = "fechaEvento"
        Me.fechaEvento.HeaderText = "Fecha Evento"
        Me.fechaEvento.Name = "fechaEvento"
        Me.fechaEvento.ReadOnly = True
        Me.fechaEvento.Width = 120
        '
        'FormDTEHistorialSII
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 254)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDTEHistorialSII"
        Me.Text = "Historial de Eventos DTE - SII"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents codEvento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descEvento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rutResponsable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dvResponsable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechaEvento As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
