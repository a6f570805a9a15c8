<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDTEVentaDocERefM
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
        Me.LblTxtIdDteRef = New System.Windows.Forms.Label
        Me.TxtIdDteRef = New System.Windows.Forms.TextBox
        Me.LblTxtIdDTECabeza = New System.Windows.Forms.Label
        Me.TxtIdDTECabeza = New System.Windows.Forms.TextBox
        Me.LblComboTpoDocRef = New System.Windows.Forms.Label
        Me.ComboTpoDocRef = New System.Windows.Forms.ComboBox
        Me.LblTxtFolioRef = New System.Windows.Forms.Label
        Me.TxtFolioRef = New System.Windows.Forms.TextBox
        Me.LblDtpFchRef = New System.Windows.Forms.Label
        Me.DtpFchRef = New System.Windows.Forms.DateTimePicker
        Me.LblComboCodRef = New System.Windows.Forms.Label
        Me.ComboCodRef = New System.Windows.Forms.ComboBox
        Me.LblTxtRazonRef = New System.Windows.Forms.Label
        Me.TxtRazonRef = New System.Windows.Forms.TextBox
        Me.ChkIndGlobal = New System.Windows.Forms.CheckBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtIdDteRef.AutoSize = True
        Me.LblTxtIdDteRef.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdDteRef.Name = "LblTxtIdDteRef"
        Me.LblTxtIdDteRef.Text = "Id"
        Me.TxtIdDteRef.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdDteRef.Name = "TxtIdDteRef"
        Me.TxtIdDteRef.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtIdDTECabeza.AutoSize = True
        Me.LblTxtIdDTECabeza.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtIdDTECabeza.Name = "LblTxtIdDTECabeza"
        Me.LblTxtIdDTECabeza.Text = "Id Documento"
        Me.TxtIdDTECabeza.Location = New System.Drawing.Point(142, 38)
        Me.TxtIdDTECabeza.Name = "TxtIdDTECabeza"
        Me.TxtIdDTECabeza.Size = New System.Drawing.Size(100, 20)
        Me.LblComboTpoDocRef.AutoSize = True
        Me.LblComboTpoDocRef.Location = New System.Drawing.Point(12, 67)
        Me.LblComboTpoDocRef.Name = "LblComboTpoDocRef"
        Me.LblComboTpoDocRef.Text = "Tipo Doc. Referencia"
        Me.ComboTpoDocRef.Location = New System.Drawing.Point(142, 64)
        Me.ComboTpoDocRef.Name = "ComboTpoDocRef"
        Me.ComboTpoDocRef.Size = New System.Drawing.Size(250, 20)
        Me.ComboTpoDocRef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblTxtFolioRef.AutoSize = True
        Me.LblTxtFolioRef.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtFolioRef.Name = "LblTxtFolioRef"
        Me.LblTxtFolioRef.Text = "Folio Referencia"
        Me.TxtFolioRef.Location = New System.Drawing.Point(142, 90)
        Me.TxtFolioRef.Name = "TxtFolioRef"
        Me.TxtFolioRef.Size = New System.Drawing.Size(150, 20)
        Me.LblDtpFchRef.AutoSize = True
        Me.LblDtpFchRef.Location = New System.Drawing.Point(12, 119)
        Me.LblDtpFchRef.Name = "LblDtpFchRef"
        Me.LblDtpFchRef.Text = "Fecha Referencia"
        Me.DtpFchRef.Location = New System.Drawing.Point(142, 116)
        Me.DtpFchRef.Name = "DtpFchRef"
        Me.DtpFchRef.Size = New System.Drawing.Size(110, 20)
        Me.DtpFchRef.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblComboCodRef.AutoSize = True
        Me.LblComboCodRef.Location = New System.Drawing.Point(12, 145)
        Me.LblComboCodRef.Name = "LblComboCodRef"
        Me.LblComboCodRef.Text = "Codigo Referencia"
        Me.ComboCodRef.Location = New System.Drawing.Point(142, 142)
        Me.ComboCodRef.Name = "ComboCodRef"
        Me.ComboCodRef.Size = New System.Drawing.Size(250, 20)
        Me.ComboCodRef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblTxtRazonRef.AutoSize = True
        Me.LblTxtRazonRef.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtRazonRef.Name = "LblTxtRazonRef"
        Me.LblTxtRazonRef.Text = "Razon"
        Me.TxtRazonRef.Location = New System.Drawing.Point(142, 168)
        Me.TxtRazonRef.Name = "TxtRazonRef"
        Me.TxtRazonRef.Size = New System.Drawing.Size(300, 20)
        Me.ChkIndGlobal.Location = New System.Drawing.Point(142, 194)
        Me.ChkIndGlobal.Name = "ChkIndGlobal"
        Me.ChkIndGlobal.AutoSize = True
        Me.ChkIndGlobal.Text = "Referencia global"
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 226)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 226)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 276)
        Me.Controls.Add(Me.LblTxtIdDteRef)
        Me.Controls.Add(Me.TxtIdDteRef)
        Me.Controls.Add(Me.LblTxtIdDTECabeza)
        Me.Controls.Add(Me.TxtIdDTECabeza)
        Me.Controls.Add(Me.LblComboTpoDocRef)
        Me.Controls.Add(Me.ComboTpoDocRef)
        Me.Controls.Add(Me.LblTxtFolioRef)
        Me.Controls.Add(Me.TxtFolioRef)
        Me.Controls.Add(Me.LblDtpFchRef)
        Me.Controls.Add(Me.DtpFchRef)
        Me.Controls.Add(Me.LblComboCodRef)
        Me.Controls.Add(Me.ComboCodRef)
        Me.Controls.Add(Me.LblTxtRazonRef)
        Me.Controls.Add(Me.TxtRazonRef)
        Me.Controls.Add(Me.ChkIndGlobal)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormDTEVentaDocERefM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Referencia del Documento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdDteRef As System.Windows.Forms.Label
    Friend WithEvents TxtIdDteRef As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIdDTECabeza As System.Windows.Forms.Label
    Friend WithEvents TxtIdDTECabeza As System.Windows.Forms.TextBox
    Friend WithEvents LblComboTpoDocRef As System.Windows.Forms.Label
    Friend WithEvents ComboTpoDocRef As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtFolioRef As System.Windows.Forms.Label
    Friend WithEvents TxtFolioRef As System.Windows.Forms.TextBox
    Friend WithEvents LblDtpFchRef As System.Windows.Forms.Label
    Friend WithEvents DtpFchRef As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblComboCodRef As System.Windows.Forms.Label
    Friend WithEvents ComboCodRef As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtRazonRef As System.Windows.Forms.Label
    Friend WithEvents TxtRazonRef As System.Windows.Forms.TextBox
    Friend WithEvents ChkIndGlobal As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
