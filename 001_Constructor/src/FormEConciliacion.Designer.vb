<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEConciliacion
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblTxtCuenta = New System.Windows.Forms.Label
        Me.TxtCuenta = New System.Windows.Forms.TextBox
        Me.LblNombre = New System.Windows.Forms.Label
        Me.LblTxtAno = New System.Windows.Forms.Label
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.LblTxtMes = New System.Windows.Forms.Label
        Me.TxtMes = New System.Windows.Forms.TextBox
        Me.LblTxtSaldoBanco = New System.Windows.Forms.Label
        Me.TxtSaldoBanco = New System.Windows.Forms.TextBox
        Me.LblComboVer = New System.Windows.Forms.Label
        Me.ComboVer = New System.Windows.Forms.ComboBox
        Me.LblLblDiferencia = New System.Windows.Forms.Label
        Me.LblDiferencia = New System.Windows.Forms.Label
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdMovtoDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroMovto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Glosa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Debe = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Haber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Conciliado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonConciliar = New System.Windows.Forms.Button
        Me.ButtonDesconciliar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtCuenta.AutoSize = True
        Me.LblTxtCuenta.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtCuenta.Name = "LblTxtCuenta"
        Me.LblTxtCuenta.Text = "Cuenta"
        Me.TxtCuenta.Location = New System.Drawing.Point(142, 12)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(150, 20)
        Me.LblNombre.Location = New System.Drawing.Point(298, 12)
        Me.LblNombre.Location = New System.Drawing.Point(298, 15)
        Me.LblNombre.AutoSize = True
        Me.LblNombre.Text = ""
        Me.LblTxtAno.AutoSize = True
        Me.LblTxtAno.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtAno.Name = "LblTxtAno"
        Me.LblTxtAno.Text = "Año"
        Me.TxtAno.Location = New System.Drawing.Point(142, 38)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtMes.AutoSize = True
        Me.LblTxtMes.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtMes.Name = "LblTxtMes"
        Me.LblTxtMes.Text = "Mes"
        Me.TxtMes.Location = New System.Drawing.Point(142, 64)
        Me.TxtMes.Name = "TxtMes"
        Me.TxtMes.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtSaldoBanco.AutoSize = True
        Me.LblTxtSaldoBanco.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtSaldoBanco.Name = "LblTxtSaldoBanco"
        Me.LblTxtSaldoBanco.Text = "Saldo Cartola"
        Me.TxtSaldoBanco.Location = New System.Drawing.Point(142, 90)
        Me.TxtSaldoBanco.Name = "TxtSaldoBanco"
        Me.TxtSaldoBanco.Size = New System.Drawing.Size(150, 20)
        Me.LblComboVer.AutoSize = True
        Me.LblComboVer.Location = New System.Drawing.Point(12, 119)
        Me.LblComboVer.Name = "LblComboVer"
        Me.LblComboVer.Text = "Ver"
        Me.ComboVer.Location = New System.Drawing.Point(142, 116)
        Me.ComboVer.Name = "ComboVer"
        Me.ComboVer.Size = New System.Drawing.Size(150, 20)
        Me.ComboVer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblLblDiferencia.AutoSize = True
        Me.LblLblDiferencia.Location = New System.Drawing.Point(12, 145)
        Me.LblLblDiferencia.Name = "LblLblDiferencia"
        Me.LblLblDiferencia.Text = "Diferencia"
        Me.LblDiferencia.Location = New System.Drawing.Point(142, 142)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.AutoSize = True
        Me.LblDiferencia.Text = ""
        Me.IdMovtoDet.DataPropertyName = "IdMovtoDet"
        Me.IdMovtoDet.HeaderText = ""
        Me.IdMovtoDet.Name = "IdMovtoDet"
        Me.IdMovtoDet.Visible = False
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.NroMovto.DataPropertyName = "NroMovto"
        Me.NroMovto.HeaderText = "Nº Movto"
        Me.NroMovto.Name = "NroMovto"
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo Doc"
        Me.TipoDoc.Name = "TipoDoc"
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "Nº Doc"
        Me.NroDoc.Name = "NroDoc"
        Me.Glosa.DataPropertyName = "Glosa"
        Me.Glosa.HeaderText = "Glosa"
        Me.Glosa.Name = "Glosa"
        Me.Debe.DataPropertyName = "Debe"
        Me.Debe.HeaderText = "Debe"
        Me.Debe.Name = "Debe"
        Me.Haber.DataPropertyName = "Haber"
        Me.Haber.HeaderText = "Haber"
        Me.Haber.Name = "Haber"
        Me.Conciliado.DataPropertyName = "Conciliado"
        Me.Conciliado.HeaderText = "Conciliado"
        Me.Conciliado.Name = "Conciliado"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdMovtoDet, Me.Fecha, Me.NroMovto, Me.TipoDoc, Me.NroDoc, Me.Glosa, Me.Debe, Me.Haber, Me.Conciliado})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 174)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 300)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 482)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        Me.ButtonBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonGrabar.Location = New System.Drawing.Point(108, 482)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar Saldo"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonConciliar.Location = New System.Drawing.Point(204, 482)
        Me.ButtonConciliar.Name = "ButtonConciliar"
        Me.ButtonConciliar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonConciliar.Text = "Conciliar"
        Me.ButtonConciliar.UseVisualStyleBackColor = True
        Me.ButtonConciliar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonDesconciliar.Location = New System.Drawing.Point(300, 482)
        Me.ButtonDesconciliar.Name = "ButtonDesconciliar"
        Me.ButtonDesconciliar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonDesconciliar.Text = "Desconciliar"
        Me.ButtonDesconciliar.UseVisualStyleBackColor = True
        Me.ButtonDesconciliar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(396, 482)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 532)
        Me.Controls.Add(Me.LblTxtCuenta)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.LblNombre)
        Me.Controls.Add(Me.LblTxtAno)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.LblTxtMes)
        Me.Controls.Add(Me.TxtMes)
        Me.Controls.Add(Me.LblTxtSaldoBanco)
        Me.Controls.Add(Me.TxtSaldoBanco)
        Me.Controls.Add(Me.LblComboVer)
        Me.Controls.Add(Me.ComboVer)
        Me.Controls.Add(Me.LblLblDiferencia)
        Me.Controls.Add(Me.LblDiferencia)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonConciliar)
        Me.Controls.Add(Me.ButtonDesconciliar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEConciliacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conciliacion Bancaria"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtCuenta As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents LblNombre As System.Windows.Forms.Label
    Friend WithEvents LblTxtAno As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtMes As System.Windows.Forms.Label
    Friend WithEvents TxtMes As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtSaldoBanco As System.Windows.Forms.Label
    Friend WithEvents TxtSaldoBanco As System.Windows.Forms.TextBox
    Friend WithEvents LblComboVer As System.Windows.Forms.Label
    Friend WithEvents ComboVer As System.Windows.Forms.ComboBox
    Friend WithEvents LblLblDiferencia As System.Windows.Forms.Label
    Friend WithEvents LblDiferencia As System.Windows.Forms.Label
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdMovtoDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Conciliado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonConciliar As System.Windows.Forms.Button
    Friend WithEvents ButtonDesconciliar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
