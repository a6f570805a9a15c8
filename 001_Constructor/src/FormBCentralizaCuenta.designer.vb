<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBCentralizaCuenta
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
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ComboTipo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.CombocuentaNombre = New System.Windows.Forms.ComboBox()
        Me.ComboConceptos = New System.Windows.Forms.ComboBox()
        Me.ComboDebeHaber = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.anio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nroCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomCuentaContable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DebeHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnEliminiar = New System.Windows.Forms.Button()
        Me.LbTipoDoc = New System.Windows.Forms.ListBox()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(860, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(21, 23)
        Me.ButtonAyuda.TabIndex = 573
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.Location = New System.Drawing.Point(660, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 23)
        Me.Label4.TabIndex = 574
        Me.Label4.Text = "Parametros Cuentas "
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(-209, -3)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(1318, 49)
        Me.PictureBox5.TabIndex = 575
        Me.PictureBox5.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-241, 479)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1318, 36)
        Me.PictureBox2.TabIndex = 576
        Me.PictureBox2.TabStop = False
        '
        'ComboTipo
        '
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(98, 52)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(121, 21)
        Me.ComboTipo.TabIndex = 578
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 579
        Me.Label1.Text = "Tipo de Libro"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 580
        Me.Label2.Text = "Cuenta  - Nombre"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(354, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 581
        Me.Label3.Text = "Campo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(527, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 582
        Me.Label5.Text = "Debe/Haber"
        '
        'btnAgregar
        '
        Me.btnAgregar.Location = New System.Drawing.Point(669, 9)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(75, 23)
        Me.btnAgregar.TabIndex = 583
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'CombocuentaNombre
        '
        Me.CombocuentaNombre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CombocuentaNombre.FormattingEnabled = True
        Me.CombocuentaNombre.Location = New System.Drawing.Point(99, 11)
        Me.CombocuentaNombre.Name = "CombocuentaNombre"
        Me.CombocuentaNombre.Size = New System.Drawing.Size(249, 21)
        Me.CombocuentaNombre.TabIndex = 584
        '
        'ComboConceptos
        '
        Me.ComboConceptos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboConceptos.FormattingEnabled = True
        Me.ComboConceptos.Location = New System.Drawing.Point(400, 11)
        Me.ComboConceptos.Name = "ComboConceptos"
        Me.ComboConceptos.Size = New System.Drawing.Size(121, 21)
        Me.ComboConceptos.TabIndex = 585
        '
        'ComboDebeHaber
        '
        Me.ComboDebeHaber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDebeHaber.FormattingEnabled = True
        Me.ComboDebeHaber.Location = New System.Drawing.Point(600, 11)
        Me.ComboDebeHaber.Name = "ComboDebeHaber"
        Me.ComboDebeHaber.Size = New System.Drawing.Size(63, 21)
        Me.ComboDebeHaber.TabIndex = 586
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboDebeHaber)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ComboConceptos)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.CombocuentaNombre)
        Me.Panel1.Controls.Add(Me.btnAgregar)
        Me.Panel1.Location = New System.Drawing.Point(225, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 42)
        Me.Panel1.TabIndex = 587
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.anio, Me.TipoDoc, Me.nroCuenta, Me.NomCuentaContable, Me.Concepto, Me.DebeHaber})
        Me.DGVBuscar.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVBuscar.Location = New System.Drawing.Point(225, 127)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(759, 317)
        Me.DGVBuscar.TabIndex = 588
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.Visible = False
        '
        'anio
        '
        Me.anio.DataPropertyName = "anio"
        Me.anio.HeaderText = "Año"
        Me.anio.Name = "anio"
        Me.anio.ReadOnly = True
        Me.anio.Width = 70
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo Doc."
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        Me.TipoDoc.Width = 120
        '
        'nroCuenta
        '
        Me.nroCuenta.DataPropertyName = "nroCuenta"
        Me.nroCuenta.HeaderText = "Cuenta Cont."
        Me.nroCuenta.Name = "nroCuenta"
        '
        'NomCuentaContable
        '
        Me.NomCuentaContable.DataPropertyName = "NomCuentaContable"
        Me.NomCuentaContable.HeaderText = "Nombre Cuenta Cont."
        Me.NomCuentaContable.Name = "NomCuentaContable"
        Me.NomCuentaContable.ReadOnly = True
        Me.NomCuentaContable.Width = 200
        '
        'Concepto
        '
        Me.Concepto.DataPropertyName = "Concepto"
        Me.Concepto.HeaderText = "Concepto"
        Me.Concepto.Name = "Concepto"
        Me.Concepto.ReadOnly = True
        Me.Concepto.Width = 120
        '
        'DebeHaber
        '
        Me.DebeHaber.DataPropertyName = "DebeHaber"
        Me.DebeHaber.HeaderText = "Debe / Haber"
        Me.DebeHaber.Name = "DebeHaber"
        Me.DebeHaber.ReadOnly = True
        '
        'btnEliminiar
        '
        Me.btnEliminiar.Location = New System.Drawing.Point(225, 450)
        Me.btnEliminiar.Name = "btnEliminiar"
        Me.btnEliminiar.Size = New System.Drawing.Size(75, 23)
        Me.btnEliminiar.TabIndex = 589
        Me.btnEliminiar.Text = "Eliminar"
        Me.btnEliminiar.UseVisualStyleBackColor = True
        '
        'LbTipoDoc
        '
        Me.LbTipoDoc.FormattingEnabled = True
        Me.LbTipoDoc.Location = New System.Drawing.Point(12, 79)
        Me.LbTipoDoc.Name = "LbTipoDoc"
        Me.LbTipoDoc.Size = New System.Drawing.Size(207, 394)
        Me.LbTipoDoc.TabIndex = 590
        '
        'FormBCentralizaCuenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 512)
        Me.Controls.Add(Me.LbTipoDoc)
        Me.Controls.Add(Me.btnEliminiar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboTipo)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox5)
        Me.MaximumSize = New System.Drawing.Size(1008, 551)
        Me.Name = "FormBCentralizaCuenta"
        Me.Text = "Configurar Parametros Centralización"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents CombocuentaNombre As System.Windows.Forms.ComboBox
    Friend WithEvents ComboConceptos As System.Windows.Forms.ComboBox
    Friend WithEvents ComboDebeHaber As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents btnEliminiar As System.Windows.Forms.Button
    Friend WithEvents LbTipoDoc As System.Windows.Forms.ListBox
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents anio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nroCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomCuentaContable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Concepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebeHaber As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
