<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBContDetrae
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
        Me.LblTxtAno = New System.Windows.Forms.Label
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.LblTxtMes = New System.Windows.Forms.Label
        Me.TxtMes = New System.Windows.Forms.TextBox
        Me.LblComboVer = New System.Windows.Forms.Label
        Me.ComboVer = New System.Windows.Forms.ComboBox
        Me.LblTxtNroConstancia = New System.Windows.Forms.Label
        Me.TxtNroConstancia = New System.Windows.Forms.TextBox
        Me.LblDtpFechaConstancia = New System.Windows.Forms.Label
        Me.DtpFechaConstancia = New System.Windows.Forms.DateTimePicker
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdLibroCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.porcDetraccion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Detraccion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroConstancia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaConstancia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtAno.AutoSize = True
        Me.LblTxtAno.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtAno.Name = "LblTxtAno"
        Me.LblTxtAno.Text = "Año"
        Me.TxtAno.Location = New System.Drawing.Point(142, 12)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtMes.AutoSize = True
        Me.LblTxtMes.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtMes.Name = "LblTxtMes"
        Me.LblTxtMes.Text = "Mes"
        Me.TxtMes.Location = New System.Drawing.Point(142, 38)
        Me.TxtMes.Name = "TxtMes"
        Me.TxtMes.Size = New System.Drawing.Size(80, 20)
        Me.LblComboVer.AutoSize = True
        Me.LblComboVer.Location = New System.Drawing.Point(12, 67)
        Me.LblComboVer.Name = "LblComboVer"
        Me.LblComboVer.Text = "Ver"
        Me.ComboVer.Location = New System.Drawing.Point(142, 64)
        Me.ComboVer.Name = "ComboVer"
        Me.ComboVer.Size = New System.Drawing.Size(120, 20)
        Me.ComboVer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblTxtNroConstancia.AutoSize = True
        Me.LblTxtNroConstancia.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtNroConstancia.Name = "LblTxtNroConstancia"
        Me.LblTxtNroConstancia.Text = "Nº Constancia"
        Me.TxtNroConstancia.Location = New System.Drawing.Point(142, 90)
        Me.TxtNroConstancia.Name = "TxtNroConstancia"
        Me.TxtNroConstancia.Size = New System.Drawing.Size(150, 20)
        Me.LblDtpFechaConstancia.AutoSize = True
        Me.LblDtpFechaConstancia.Location = New System.Drawing.Point(12, 119)
        Me.LblDtpFechaConstancia.Name = "LblDtpFechaConstancia"
        Me.LblDtpFechaConstancia.Text = "Fecha Constancia"
        Me.DtpFechaConstancia.Location = New System.Drawing.Point(142, 116)
        Me.DtpFechaConstancia.Name = "DtpFechaConstancia"
        Me.DtpFechaConstancia.Size = New System.Drawing.Size(110, 20)
        Me.DtpFechaConstancia.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.IdLibroCabeza.DataPropertyName = "IdLibroCabeza"
        Me.IdLibroCabeza.HeaderText = ""
        Me.IdLibroCabeza.Name = "IdLibroCabeza"
        Me.IdLibroCabeza.Visible = False
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo Doc"
        Me.TipoDoc.Name = "TipoDoc"
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "Nº Doc"
        Me.NroDoc.Name = "NroDoc"
        Me.FechaDoc.DataPropertyName = "FechaDoc"
        Me.FechaDoc.HeaderText = "Fecha"
        Me.FechaDoc.Name = "FechaDoc"
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "RUC"
        Me.Rut.Name = "Rut"
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Razon Social"
        Me.Nombre.Name = "Nombre"
        Me.Total.DataPropertyName = "Total"
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.porcDetraccion.DataPropertyName = "porcDetraccion"
        Me.porcDetraccion.HeaderText = "% Detraccion"
        Me.porcDetraccion.Name = "porcDetraccion"
        Me.Detraccion.DataPropertyName = "Detraccion"
        Me.Detraccion.HeaderText = "Detraccion"
        Me.Detraccion.Name = "Detraccion"
        Me.NroConstancia.DataPropertyName = "NroConstancia"
        Me.NroConstancia.HeaderText = "Nº Constancia"
        Me.NroConstancia.Name = "NroConstancia"
        Me.FechaConstancia.DataPropertyName = "FechaConstancia"
        Me.FechaConstancia.HeaderText = "Fecha Constancia"
        Me.FechaConstancia.Name = "FechaConstancia"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdLibroCabeza, Me.TipoDoc, Me.NroDoc, Me.FechaDoc, Me.Rut, Me.Nombre, Me.Total, Me.porcDetraccion, Me.Detraccion, Me.NroConstancia, Me.FechaConstancia})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 148)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 300)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 456)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        Me.ButtonBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonGrabar.Location = New System.Drawing.Point(108, 456)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(204, 456)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 506)
        Me.Controls.Add(Me.LblTxtAno)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.LblTxtMes)
        Me.Controls.Add(Me.TxtMes)
        Me.Controls.Add(Me.LblComboVer)
        Me.Controls.Add(Me.ComboVer)
        Me.Controls.Add(Me.LblTxtNroConstancia)
        Me.Controls.Add(Me.TxtNroConstancia)
        Me.Controls.Add(Me.LblDtpFechaConstancia)
        Me.Controls.Add(Me.DtpFechaConstancia)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormBContDetrae"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comprobante de Detracciones"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtAno As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtMes As System.Windows.Forms.Label
    Friend WithEvents TxtMes As System.Windows.Forms.TextBox
    Friend WithEvents LblComboVer As System.Windows.Forms.Label
    Friend WithEvents ComboVer As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtNroConstancia As System.Windows.Forms.Label
    Friend WithEvents TxtNroConstancia As System.Windows.Forms.TextBox
    Friend WithEvents LblDtpFechaConstancia As System.Windows.Forms.Label
    Friend WithEvents DtpFechaConstancia As System.Windows.Forms.DateTimePicker
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents porcDetraccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Detraccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroConstancia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaConstancia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
