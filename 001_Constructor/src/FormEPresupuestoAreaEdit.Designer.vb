<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPresupuestoAreaEdit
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEPresupuestoAreaEdit))
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TxtIdArea = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtVUnitario = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtNombreArea = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TxtOrden = New System.Windows.Forms.TextBox
        Me.ComboTipoUbicacion = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonUbicaciones = New System.Windows.Forms.Button
        Me.TxtItem = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtGrupoUbic = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonAyudaUnidad = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LblImp3 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.LblImp2 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.TxtTotalImp = New System.Windows.Forms.TextBox
        Me.TxtVUnitarioImp = New System.Windows.Forms.TextBox
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(358, 45)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 5
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(474, 29)
        Me.PictureBox3.TabIndex = 165
        Me.PictureBox3.TabStop = False
        '
        'TxtIdArea
        '
        Me.TxtIdArea.Location = New System.Drawing.Point(249, 89)
        Me.TxtIdArea.Name = "TxtIdArea"
        Me.TxtIdArea.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdArea.TabIndex = 164
        Me.TxtIdArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdArea.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(282, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(132, 23)
        Me.Label12.TabIndex = 163
        Me.Label12.Text = "Áreas Edición"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(474, 45)
        Me.PictureBox2.TabIndex = 162
        Me.PictureBox2.TabStop = False
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(124, 246)
        Me.TxtTotal.MaxLength = 15
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotal.TabIndex = 146
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(22, 250)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 159
        Me.Label9.Text = "Total"
        '
        'TxtVUnitario
        '
        Me.TxtVUnitario.Location = New System.Drawing.Point(124, 220)
        Me.TxtVUnitario.MaxLength = 15
        Me.TxtVUnitario.Name = "TxtVUnitario"
        Me.TxtVUnitario.ReadOnly = True
        Me.TxtVUnitario.Size = New System.Drawing.Size(106, 20)
        Me.TxtVUnitario.TabIndex = 4
        Me.TxtVUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 158
        Me.Label8.Text = "V.Unitario"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(124, 194)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.TxtCantidad.TabIndex = 3
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 157
        Me.Label7.Text = "Cantidad"
        '
        'TxtNombreArea
        '
        Me.TxtNombreArea.Location = New System.Drawing.Point(124, 139)
        Me.TxtNombreArea.MaxLength = 50
        Me.TxtNombreArea.Name = "TxtNombreArea"
        Me.TxtNombreArea.Size = New System.Drawing.Size(322, 20)
        Me.TxtNombreArea.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "Nombre"
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(124, 89)
        Me.TxtCodigoArea.MaxLength = 10
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.Size = New System.Drawing.Size(106, 20)
        Me.TxtCodigoArea.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "Codigo"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 340)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(474, 45)
        Me.PictureBox1.TabIndex = 151
        Me.PictureBox1.TabStop = False
        '
        'TxtOrden
        '
        Me.TxtOrden.Location = New System.Drawing.Point(318, 90)
        Me.TxtOrden.Name = "TxtOrden"
        Me.TxtOrden.Size = New System.Drawing.Size(53, 20)
        Me.TxtOrden.TabIndex = 166
        Me.TxtOrden.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtOrden.Visible = False
        '
        'ComboTipoUbicacion
        '
        Me.ComboTipoUbicacion.FormattingEnabled = True
        Me.ComboTipoUbicacion.Location = New System.Drawing.Point(124, 272)
        Me.ComboTipoUbicacion.Name = "ComboTipoUbicacion"
        Me.ComboTipoUbicacion.Size = New System.Drawing.Size(109, 21)
        Me.ComboTipoUbicacion.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 275)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "Ubicaciones en"
        '
        'ButtonUbicaciones
        '
        Me.ButtonUbicaciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUbicaciones.Location = New System.Drawing.Point(258, 299)
        Me.ButtonUbicaciones.Name = "ButtonUbicaciones"
        Me.ButtonUbicaciones.Size = New System.Drawing.Size(88, 26)
        Me.ButtonUbicaciones.TabIndex = 7
        Me.ButtonUbicaciones.Text = "Ver Ubicac."
        Me.ButtonUbicaciones.UseVisualStyleBackColor = True
        '
        'TxtItem
        '
        Me.TxtItem.Location = New System.Drawing.Point(124, 113)
        Me.TxtItem.MaxLength = 10
        Me.TxtItem.Name = "TxtItem"
        Me.TxtItem.Size = New System.Drawing.Size(106, 20)
        Me.TxtItem.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 191
        Me.Label4.Text = "Item"
        '
        'TxtGrupoUbic
        '
        Me.TxtGrupoUbic.Location = New System.Drawing.Point(124, 299)
        Me.TxtGrupoUbic.MaxLength = 10
        Me.TxtGrupoUbic.Name = "TxtGrupoUbic"
        Me.TxtGrupoUbic.ReadOnly = True
        Me.TxtGrupoUbic.Size = New System.Drawing.Size(106, 20)
        Me.TxtGrupoUbic.TabIndex = 192
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 303)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 193
        Me.Label5.Text = "Grupo Ubicaciones"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(124, 165)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(105, 20)
        Me.TxtUnidad.TabIndex = 243
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 244
        Me.Label6.Text = "Unidad"
        '
        'ButtonAyudaUnidad
        '
        Me.ButtonAyudaUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaUnidad.Location = New System.Drawing.Point(235, 166)
        Me.ButtonAyudaUnidad.Name = "ButtonAyudaUnidad"
        Me.ButtonAyudaUnidad.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaUnidad.TabIndex = 242
        Me.ButtonAyudaUnidad.Text = "?"
        Me.ButtonAyudaUnidad.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(426, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'LblImp3
        '
        Me.LblImp3.AutoSize = True
        Me.LblImp3.Location = New System.Drawing.Point(350, 250)
        Me.LblImp3.Name = "LblImp3"
        Me.LblImp3.Size = New System.Drawing.Size(27, 13)
        Me.LblImp3.TabIndex = 634
        Me.LblImp3.Text = " IVA"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(322, 250)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(31, 13)
        Me.Label49.TabIndex = 633
        Me.Label49.Text = "Total"
        '
        'LblImp2
        '
        Me.LblImp2.AutoSize = True
        Me.LblImp2.Location = New System.Drawing.Point(343, 223)
        Me.LblImp2.Name = "LblImp2"
        Me.LblImp2.Size = New System.Drawing.Size(27, 13)
        Me.LblImp2.TabIndex = 632
        Me.LblImp2.Text = " IVA"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(322, 223)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(26, 13)
        Me.Label50.TabIndex = 631
        Me.Label50.Text = "Con"
        '
        'TxtTotalImp
        '
        Me.TxtTotalImp.Location = New System.Drawing.Point(235, 247)
        Me.TxtTotalImp.MaxLength = 15
        Me.TxtTotalImp.Name = "TxtTotalImp"
        Me.TxtTotalImp.ReadOnly = True
        Me.TxtTotalImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtTotalImp.TabIndex = 630
        Me.TxtTotalImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtVUnitarioImp
        '
        Me.TxtVUnitarioImp.Location = New System.Drawing.Point(235, 220)
        Me.TxtVUnitarioImp.MaxLength = 15
        Me.TxtVUnitarioImp.Name = "TxtVUnitarioImp"
        Me.TxtVUnitarioImp.Size = New System.Drawing.Size(81, 20)
        Me.TxtVUnitarioImp.TabIndex = 629
        Me.TxtVUnitarioImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FormEPresupuestoAreaEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 385)
        Me.Controls.Add(Me.LblImp3)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.LblImp2)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.TxtTotalImp)
        Me.Controls.Add(Me.TxtVUnitarioImp)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonAyudaUnidad)
        Me.Controls.Add(Me.TxtGrupoUbic)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtItem)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonUbicaciones)
        Me.Controls.Add(Me.ComboTipoUbicacion)
        Me.Controls.Add(Me.TxtOrden)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TxtIdArea)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtVUnitario)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtNombreArea)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEPresupuestoAreaEdit"
        Me.Text = "Area del Presupuesto"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdArea As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtVUnitario As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtOrden As System.Windows.Forms.TextBox
    Friend WithEvents ComboTipoUbicacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonUbicaciones As System.Windows.Forms.Button
    Friend WithEvents TxtItem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtGrupoUbic As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaUnidad As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblImp3 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LblImp2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalImp As System.Windows.Forms.TextBox
    Friend WithEvents TxtVUnitarioImp As System.Windows.Forms.TextBox
End Class
