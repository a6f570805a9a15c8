<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEncuestasMensaje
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEncuestasMensaje))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSiguiente = New System.Windows.Forms.Button()
        Me.btnAplazar = New System.Windows.Forms.Button()
        Me.btnAnterior = New System.Windows.Forms.Button()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.DgvValoracion = New System.Windows.Forms.DataGridView()
        Me.Estrella1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Estrella2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Estrella3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Estrella4 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Estrella5 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.txtTexto = New System.Windows.Forms.TextBox()
        Me.TxtIdEncuesta = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.btnNoCalifica = New System.Windows.Forms.Button()
        Me.btnSoporte = New System.Windows.Forms.Button()
        CType(Me.DgvValoracion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(306, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(211, 23)
        Me.Label2.TabIndex = 423
        Me.Label2.Text = "Evaluación de Servicio"
        '
        'btnSiguiente
        '
        Me.btnSiguiente.Location = New System.Drawing.Point(89, 293)
        Me.btnSiguiente.Name = "btnSiguiente"
        Me.btnSiguiente.Size = New System.Drawing.Size(73, 23)
        Me.btnSiguiente.TabIndex = 2
        Me.btnSiguiente.Text = "SIGUIENTE"
        Me.btnSiguiente.UseVisualStyleBackColor = True
        Me.btnSiguiente.Visible = False
        '
        'btnAplazar
        '
        Me.btnAplazar.Location = New System.Drawing.Point(288, 322)
        Me.btnAplazar.Name = "btnAplazar"
        Me.btnAplazar.Size = New System.Drawing.Size(112, 23)
        Me.btnAplazar.TabIndex = 0
        Me.btnAplazar.Text = "Calificar Mas Tarde"
        Me.btnAplazar.UseVisualStyleBackColor = True
        '
        'btnAnterior
        '
        Me.btnAnterior.Location = New System.Drawing.Point(12, 293)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(71, 23)
        Me.btnAnterior.TabIndex = 1
        Me.btnAnterior.Text = "ANTERIOR"
        Me.btnAnterior.UseVisualStyleBackColor = True
        Me.btnAnterior.Visible = False
        '
        'lblTipo
        '
        Me.lblTipo.AutoSize = True
        Me.lblTipo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.Location = New System.Drawing.Point(12, 15)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(57, 14)
        Me.lblTipo.TabIndex = 441
        Me.lblTipo.Text = "Soporte"
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha.Location = New System.Drawing.Point(75, 38)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(81, 14)
        Me.lblFecha.TabIndex = 442
        Me.lblFecha.Text = "09-10-2018"
        '
        'btnGrabar
        '
        Me.btnGrabar.Location = New System.Drawing.Point(406, 322)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(112, 23)
        Me.btnGrabar.TabIndex = 648
        Me.btnGrabar.Text = "Calificar"
        Me.btnGrabar.UseVisualStyleBackColor = True
        '
        'DgvValoracion
        '
        Me.DgvValoracion.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvValoracion.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvValoracion.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgvValoracion.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DgvValoracion.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DgvValoracion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvValoracion.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvValoracion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvValoracion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvValoracion.ColumnHeadersVisible = False
        Me.DgvValoracion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Estrella1, Me.Estrella2, Me.Estrella3, Me.Estrella4, Me.Estrella5})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvValoracion.DefaultCellStyle = DataGridViewCellStyle3
        Me.DgvValoracion.Location = New System.Drawing.Point(12, 168)
        Me.DgvValoracion.Name = "DgvValoracion"
        Me.DgvValoracion.RowHeadersVisible = False
        Me.DgvValoracion.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvValoracion.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvValoracion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvValoracion.Size = New System.Drawing.Size(500, 50)
        Me.DgvValoracion.TabIndex = 649
        '
        'Estrella1
        '
        Me.Estrella1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Estrella1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Estrella1.Frozen = True
        Me.Estrella1.HeaderText = "Column1"
        Me.Estrella1.Image = CType(resources.GetObject("Estrella1.Image"), System.Drawing.Image)
        Me.Estrella1.Name = "Estrella1"
        Me.Estrella1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Estrella2
        '
        Me.Estrella2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Estrella2.DefaultCellStyle = DataGridViewCellStyle6
        Me.Estrella2.Frozen = True
        Me.Estrella2.HeaderText = "Column2"
        Me.Estrella2.Image = CType(resources.GetObject("Estrella2.Image"), System.Drawing.Image)
        Me.Estrella2.Name = "Estrella2"
        Me.Estrella2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Estrella3
        '
        Me.Estrella3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Estrella3.DefaultCellStyle = DataGridViewCellStyle7
        Me.Estrella3.Frozen = True
        Me.Estrella3.HeaderText = "Column3"
        Me.Estrella3.Image = CType(resources.GetObject("Estrella3.Image"), System.Drawing.Image)
        Me.Estrella3.Name = "Estrella3"
        Me.Estrella3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Estrella4
        '
        Me.Estrella4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Estrella4.DefaultCellStyle = DataGridViewCellStyle8
        Me.Estrella4.Frozen = True
        Me.Estrella4.HeaderText = "Column4"
        Me.Estrella4.Image = CType(resources.GetObject("Estrella4.Image"), System.Drawing.Image)
        Me.Estrella4.Name = "Estrella4"
        Me.Estrella4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Estrella5
        '
        Me.Estrella5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Estrella5.Frozen = True
        Me.Estrella5.HeaderText = "Column5"
        Me.Estrella5.Image = CType(resources.GetObject("Estrella5.Image"), System.Drawing.Image)
        Me.Estrella5.Name = "Estrella5"
        Me.Estrella5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 14)
        Me.Label5.TabIndex = 650
        Me.Label5.Text = "Evaluación"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 230)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 14)
        Me.Label1.TabIndex = 651
        Me.Label1.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(12, 247)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(505, 69)
        Me.txtObservaciones.TabIndex = 652
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 14)
        Me.Label4.TabIndex = 653
        Me.Label4.Text = "Fecha"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(75, 15)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(59, 14)
        Me.lblID.TabIndex = 442
        Me.lblID.Text = "N° 1234"
        '
        'txtTexto
        '
        Me.txtTexto.BackColor = System.Drawing.SystemColors.Window
        Me.txtTexto.Location = New System.Drawing.Point(12, 72)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.ReadOnly = True
        Me.txtTexto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTexto.Size = New System.Drawing.Size(505, 76)
        Me.txtTexto.TabIndex = 654
        '
        'TxtIdEncuesta
        '
        Me.TxtIdEncuesta.Location = New System.Drawing.Point(458, 36)
        Me.TxtIdEncuesta.Multiline = True
        Me.TxtIdEncuesta.Name = "TxtIdEncuesta"
        Me.TxtIdEncuesta.ReadOnly = True
        Me.TxtIdEncuesta.Size = New System.Drawing.Size(60, 16)
        Me.TxtIdEncuesta.TabIndex = 656
        Me.TxtIdEncuesta.Visible = False
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(402, 35)
        Me.txtID.Multiline = True
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(50, 17)
        Me.txtID.TabIndex = 657
        Me.txtID.Visible = False
        '
        'btnNoCalifica
        '
        Me.btnNoCalifica.Location = New System.Drawing.Point(26, 322)
        Me.btnNoCalifica.Name = "btnNoCalifica"
        Me.btnNoCalifica.Size = New System.Drawing.Size(77, 23)
        Me.btnNoCalifica.TabIndex = 658
        Me.btnNoCalifica.Text = "No Calificar"
        Me.btnNoCalifica.UseVisualStyleBackColor = True
        '
        'btnSoporte
        '
        Me.btnSoporte.Location = New System.Drawing.Point(118, 322)
        Me.btnSoporte.Name = "btnSoporte"
        Me.btnSoporte.Size = New System.Drawing.Size(77, 23)
        Me.btnSoporte.TabIndex = 659
        Me.btnSoporte.Text = "Ver Soporte"
        Me.btnSoporte.UseVisualStyleBackColor = True
        '
        'FormEncuestasMensaje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(530, 357)
        Me.Controls.Add(Me.btnSoporte)
        Me.Controls.Add(Me.btnNoCalifica)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.txtTexto)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DgvValoracion)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.btnSiguiente)
        Me.Controls.Add(Me.lblTipo)
        Me.Controls.Add(Me.btnAnterior)
        Me.Controls.Add(Me.btnAplazar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtIdEncuesta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.Name = "FormEncuestasMensaje"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Encuesta"
        CType(Me.DgvValoracion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSiguiente As System.Windows.Forms.Button
    Friend WithEvents btnAplazar As System.Windows.Forms.Button
    Friend WithEvents btnAnterior As System.Windows.Forms.Button
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblTipo As System.Windows.Forms.Label
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents DgvValoracion As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents txtTexto As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdEncuesta As System.Windows.Forms.TextBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents btnNoCalifica As System.Windows.Forms.Button
    Friend WithEvents Estrella1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Estrella2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Estrella3 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Estrella4 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Estrella5 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents btnSoporte As System.Windows.Forms.Button
End Class
