<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBDecimales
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
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.Modulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Formulario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Campo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreVisible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-5, 511)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1080, 27)
        Me.PictureBox2.TabIndex = 573
        Me.PictureBox2.TabStop = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Modulo, Me.Formulario, Me.Campo, Me.NombreVisible, Me.Cantidad})
        Me.DGVBuscar.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVBuscar.Location = New System.Drawing.Point(1, 56)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVBuscar.Size = New System.Drawing.Size(1002, 449)
        Me.DGVBuscar.TabIndex = 565
        '
        'Modulo
        '
        Me.Modulo.DataPropertyName = "Modulo"
        Me.Modulo.FillWeight = 200.0!
        Me.Modulo.HeaderText = "Modulo"
        Me.Modulo.Name = "Modulo"
        '
        'Formulario
        '
        Me.Formulario.DataPropertyName = "Formulario"
        Me.Formulario.FillWeight = 150.0!
        Me.Formulario.HeaderText = "Formulario"
        Me.Formulario.Name = "Formulario"
        Me.Formulario.Width = 200
        '
        'Campo
        '
        Me.Campo.DataPropertyName = "Campo"
        Me.Campo.HeaderText = "Campo"
        Me.Campo.Name = "Campo"
        Me.Campo.Visible = False
        '
        'NombreVisible
        '
        Me.NombreVisible.DataPropertyName = "NombreVisible"
        Me.NombreVisible.HeaderText = "NombreCampo"
        Me.NombreVisible.Name = "NombreVisible"
        Me.NombreVisible.Width = 400
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.MinimumWidth = 100
        Me.Cantidad.Name = "Cantidad"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-5, 1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(1081, 49)
        Me.PictureBox5.TabIndex = 572
        Me.PictureBox5.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(591, 15)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(21, 23)
        Me.ButtonAyuda.TabIndex = 566
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.Location = New System.Drawing.Point(481, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 23)
        Me.Label4.TabIndex = 567
        Me.Label4.Text = "Decimales"
        '
        'FormBDecimales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1015, 539)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox5)
        Me.Name = "FormBDecimales"
        Me.Text = "Decimales"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Modulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Formulario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Campo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreVisible As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
