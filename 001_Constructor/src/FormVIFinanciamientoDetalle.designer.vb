<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIFinanciamientoDetalle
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVParametros = New System.Windows.Forms.DataGridView()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtIdFinanciamiento = New System.Windows.Forms.TextBox()
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVcto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdFinanciamiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Abonado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipomov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDetFinanciamiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVParametros
        '
        Me.DGVParametros.AllowUserToAddRows = False
        Me.DGVParametros.AllowUserToDeleteRows = False
        Me.DGVParametros.AllowUserToOrderColumns = True
        Me.DGVParametros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVParametros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParametros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sel, Me.Nombre, Me.FechaVcto, Me.Valor, Me.IdFinanciamiento, Me.Abonado, Me.Saldo, Me.tipomov, Me.IdDetFinanciamiento, Me.nombref})
        Me.DGVParametros.Location = New System.Drawing.Point(-3, 39)
        Me.DGVParametros.Name = "DGVParametros"
        Me.DGVParametros.ReadOnly = True
        Me.DGVParametros.RowHeadersWidth = 10
        Me.DGVParametros.RowTemplate.Height = 15
        Me.DGVParametros.Size = New System.Drawing.Size(908, 240)
        Me.DGVParametros.TabIndex = 643
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-3, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(908, 34)
        Me.PictureBox2.TabIndex = 644
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-3, 285)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(908, 34)
        Me.PictureBox1.TabIndex = 645
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(613, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(249, 23)
        Me.Label1.TabIndex = 646
        Me.Label1.Text = "Financimiento  Seleccionar"
        '
        'TxtIdFinanciamiento
        '
        Me.TxtIdFinanciamiento.Enabled = False
        Me.TxtIdFinanciamiento.Location = New System.Drawing.Point(316, 12)
        Me.TxtIdFinanciamiento.MaxLength = 20
        Me.TxtIdFinanciamiento.Name = "TxtIdFinanciamiento"
        Me.TxtIdFinanciamiento.ReadOnly = True
        Me.TxtIdFinanciamiento.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdFinanciamiento.TabIndex = 664
        Me.TxtIdFinanciamiento.Visible = False
        '
        'Sel
        '
        Me.Sel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Sel.HeaderText = "Sel"
        Me.Sel.Name = "Sel"
        Me.Sel.ReadOnly = True
        Me.Sel.Width = 28
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "NombreFinanciamiento"
        Me.Nombre.HeaderText = "Concepto"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 340
        '
        'FechaVcto
        '
        Me.FechaVcto.DataPropertyName = "fechavcto"
        Me.FechaVcto.HeaderText = "FechaVcto"
        Me.FechaVcto.Name = "FechaVcto"
        Me.FechaVcto.ReadOnly = True
        Me.FechaVcto.Width = 120
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N4"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle1
        Me.Valor.HeaderText = "Total (UF)"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 150
        '
        'IdFinanciamiento
        '
        Me.IdFinanciamiento.DataPropertyName = "IdFinanciamiento"
        Me.IdFinanciamiento.HeaderText = "IdFinanciamiento"
        Me.IdFinanciamiento.Name = "IdFinanciamiento"
        Me.IdFinanciamiento.ReadOnly = True
        Me.IdFinanciamiento.Visible = False
        '
        'Abonado
        '
        Me.Abonado.DataPropertyName = "abonado"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N4"
        Me.Abonado.DefaultCellStyle = DataGridViewCellStyle2
        Me.Abonado.HeaderText = "Abonado(UF)"
        Me.Abonado.Name = "Abonado"
        Me.Abonado.ReadOnly = True
        Me.Abonado.Width = 130
        '
        'Saldo
        '
        Me.Saldo.DataPropertyName = "saldo"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N4"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle3
        Me.Saldo.HeaderText = "Saldo(UF)"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Width = 130
        '
        'tipomov
        '
        Me.tipomov.DataPropertyName = "tipomov"
        Me.tipomov.HeaderText = "tipomov"
        Me.tipomov.Name = "tipomov"
        Me.tipomov.ReadOnly = True
        Me.tipomov.Visible = False
        '
        'IdDetFinanciamiento
        '
        Me.IdDetFinanciamiento.DataPropertyName = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento.HeaderText = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento.Name = "IdDetFinanciamiento"
        Me.IdDetFinanciamiento.ReadOnly = True
        Me.IdDetFinanciamiento.Visible = False
        '
        'nombref
        '
        Me.nombref.DataPropertyName = "NombreFinanciamiento"
        Me.nombref.HeaderText = "nombref"
        Me.nombref.Name = "nombref"
        Me.nombref.ReadOnly = True
        Me.nombref.Visible = False
        '
        'FormVIFinanciamientoDetalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(902, 319)
        Me.Controls.Add(Me.TxtIdFinanciamiento)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.DGVParametros)
        Me.Name = "FormVIFinanciamientoDetalle"
        Me.Text = "FormVIFinanciamientoDetalle"
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGVParametros As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdFinanciamiento As System.Windows.Forms.TextBox
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVcto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdFinanciamiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Abonado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipomov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDetFinanciamiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombref As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
