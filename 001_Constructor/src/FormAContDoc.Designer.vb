<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAContDoc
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
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdLibroCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoLibro = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Usuario4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fecha4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonAprobar = New System.Windows.Forms.Button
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
        Me.IdLibroCabeza.DataPropertyName = "IdLibroCabeza"
        Me.IdLibroCabeza.HeaderText = ""
        Me.IdLibroCabeza.Name = "IdLibroCabeza"
        Me.IdLibroCabeza.Visible = False
        Me.TipoLibro.DataPropertyName = "TipoLibro"
        Me.TipoLibro.HeaderText = "Libro"
        Me.TipoLibro.Name = "TipoLibro"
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
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Total.DataPropertyName = "Total"
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Usuario1.DataPropertyName = "Usuario1"
        Me.Usuario1.HeaderText = "Aprobador 1"
        Me.Usuario1.Name = "Usuario1"
        Me.Fecha1.DataPropertyName = "Fecha1"
        Me.Fecha1.HeaderText = "Fecha 1"
        Me.Fecha1.Name = "Fecha1"
        Me.Usuario2.DataPropertyName = "Usuario2"
        Me.Usuario2.HeaderText = "Aprobador 2"
        Me.Usuario2.Name = "Usuario2"
        Me.Fecha2.DataPropertyName = "Fecha2"
        Me.Fecha2.HeaderText = "Fecha 2"
        Me.Fecha2.Name = "Fecha2"
        Me.Usuario3.DataPropertyName = "Usuario3"
        Me.Usuario3.HeaderText = "Aprobador 3"
        Me.Usuario3.Name = "Usuario3"
        Me.Fecha3.DataPropertyName = "Fecha3"
        Me.Fecha3.HeaderText = "Fecha 3"
        Me.Fecha3.Name = "Fecha3"
        Me.Usuario4.DataPropertyName = "Usuario4"
        Me.Usuario4.HeaderText = "Aprobador 4"
        Me.Usuario4.Name = "Usuario4"
        Me.Fecha4.DataPropertyName = "Fecha4"
        Me.Fecha4.HeaderText = "Fecha 4"
        Me.Fecha4.Name = "Fecha4"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdLibroCabeza, Me.TipoLibro, Me.TipoDoc, Me.NroDoc, Me.FechaDoc, Me.Rut, Me.Nombre, Me.Total, Me.Usuario1, Me.Fecha1, Me.Usuario2, Me.Fecha2, Me.Usuario3, Me.Fecha3, Me.Usuario4, Me.Fecha4})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 70)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 300)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 378)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        Me.ButtonBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditar.Location = New System.Drawing.Point(108, 378)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEditar.Text = "Ver"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAprobar.Location = New System.Drawing.Point(204, 378)
        Me.ButtonAprobar.Name = "ButtonAprobar"
        Me.ButtonAprobar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonAprobar.Text = "Aprobar"
        Me.ButtonAprobar.UseVisualStyleBackColor = True
        Me.ButtonAprobar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(300, 378)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 428)
        Me.Controls.Add(Me.LblTxtAno)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.LblTxtMes)
        Me.Controls.Add(Me.TxtMes)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonAprobar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormAContDoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aprobacion de Libros Auxiliares"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtAno As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtMes As System.Windows.Forms.Label
    Friend WithEvents TxtMes As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoLibro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonAprobar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
