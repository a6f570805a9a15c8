<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEObrasLlssEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEObrasLlssEdit))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.TxtPorcentaje = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.TxtNombreRec = New System.Windows.Forms.TextBox
        Me.TxtIdObraLlss = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtNombrePartida = New System.Windows.Forms.TextBox
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.TxtIdAnalisis = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.TxtObra)
        Me.Panel2.Controls.Add(Me.TxtIdRec)
        Me.Panel2.Controls.Add(Me.TxtPorcentaje)
        Me.Panel2.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.TxtUnidad)
        Me.Panel2.Controls.Add(Me.TxtNombreRec)
        Me.Panel2.Controls.Add(Me.TxtIdObraLlss)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.TxtNombrePartida)
        Me.Panel2.Controls.Add(Me.TxtPartida)
        Me.Panel2.Controls.Add(Me.TxtNombreArea)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.TxtCodigoArea)
        Me.Panel2.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.Panel2.Controls.Add(Me.TxtIdDet)
        Me.Panel2.Controls.Add(Me.TxtIdAnalisis)
        Me.Panel2.Location = New System.Drawing.Point(5, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(571, 195)
        Me.Panel2.TabIndex = 277
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(479, 131)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(53, 20)
        Me.TxtObra.TabIndex = 421
        Me.TxtObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtObra.Visible = False
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(101, 64)
        Me.TxtIdRec.MaxLength = 10
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(87, 20)
        Me.TxtIdRec.TabIndex = 418
        '
        'TxtPorcentaje
        '
        Me.TxtPorcentaje.Location = New System.Drawing.Point(101, 150)
        Me.TxtPorcentaje.MaxLength = 15
        Me.TxtPorcentaje.Name = "TxtPorcentaje"
        Me.TxtPorcentaje.Size = New System.Drawing.Size(87, 20)
        Me.TxtPorcentaje.TabIndex = 257
        Me.TxtPorcentaje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPorcentaje.Visible = False
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(194, 64)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRecurso.TabIndex = 409
        Me.ButtonAyudaRecurso.Text = "?"
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(98, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 240
        Me.Label4.Text = "Porcentaje %"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 240
        Me.Label5.Text = "Unidad"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(17, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 13)
        Me.Label20.TabIndex = 417
        Me.Label20.Text = "Recurso"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(101, 93)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(87, 20)
        Me.TxtUnidad.TabIndex = 239
        '
        'TxtNombreRec
        '
        Me.TxtNombreRec.Location = New System.Drawing.Point(235, 64)
        Me.TxtNombreRec.MaxLength = 10
        Me.TxtNombreRec.Name = "TxtNombreRec"
        Me.TxtNombreRec.ReadOnly = True
        Me.TxtNombreRec.Size = New System.Drawing.Size(313, 20)
        Me.TxtNombreRec.TabIndex = 416
        '
        'TxtIdObraLlss
        '
        Me.TxtIdObraLlss.Location = New System.Drawing.Point(479, 105)
        Me.TxtIdObraLlss.Name = "TxtIdObraLlss"
        Me.TxtIdObraLlss.ReadOnly = True
        Me.TxtIdObraLlss.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdObraLlss.TabIndex = 236
        Me.TxtIdObraLlss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdObraLlss.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(18, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 13)
        Me.Label21.TabIndex = 415
        Me.Label21.Text = "Partida"
        '
        'TxtNombrePartida
        '
        Me.TxtNombrePartida.Location = New System.Drawing.Point(235, 39)
        Me.TxtNombrePartida.MaxLength = 10
        Me.TxtNombrePartida.Name = "TxtNombrePartida"
        Me.TxtNombrePartida.ReadOnly = True
        Me.TxtNombrePartida.Size = New System.Drawing.Size(313, 20)
        Me.TxtNombrePartida.TabIndex = 414
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(98, 39)
        Me.TxtPartida.MaxLength = 10
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(90, 20)
        Me.TxtPartida.TabIndex = 413
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(236, 15)
        Me.TxtNombreArea.MaxLength = 10
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.ReadOnly = True
        Me.TxtNombreArea.Size = New System.Drawing.Size(312, 20)
        Me.TxtNombreArea.TabIndex = 412
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(18, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 13)
        Me.Label22.TabIndex = 411
        Me.Label22.Text = "Area"
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(96, 15)
        Me.TxtCodigoArea.MaxLength = 10
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(92, 20)
        Me.TxtCodigoArea.TabIndex = 410
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(194, 15)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 408
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(85, 39)
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.ReadOnly = True
        Me.TxtIdDet.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdDet.TabIndex = 419
        Me.TxtIdDet.Visible = False
        '
        'TxtIdAnalisis
        '
        Me.TxtIdAnalisis.Location = New System.Drawing.Point(86, 65)
        Me.TxtIdAnalisis.Name = "TxtIdAnalisis"
        Me.TxtIdAnalisis.ReadOnly = True
        Me.TxtIdAnalisis.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAnalisis.TabIndex = 420
        Me.TxtIdAnalisis.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(180, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(347, 23)
        Me.Label12.TabIndex = 275
        Me.Label12.Text = "Descarga de Remuneraciones Edición"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(457, 47)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 272
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(599, 29)
        Me.PictureBox3.TabIndex = 276
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(599, 45)
        Me.PictureBox2.TabIndex = 274
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 281)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(619, 34)
        Me.PictureBox1.TabIndex = 273
        Me.PictureBox1.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(552, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 403
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormEObrasLlssEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 310)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEObrasLlssEdit"
        Me.Text = "Parametrizacion de Leyes Sociales de Obra"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents TxtPorcentaje As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecurso As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreRec As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdObraLlss As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtNombrePartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaAreaPartida As System.Windows.Forms.Button
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdAnalisis As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
End Class
