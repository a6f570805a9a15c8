Option Compare Text
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Excel
Partial Public Class FormDETVentaDocEDesdeNV
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtBodega As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboConStock As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtiva As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtidguia As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroNV As System.Windows.Forms.TextBox
    Friend WithEvents TxtFlete As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PnFleteUnitario As System.Windows.Forms.Panel
    Friend WithEvents TxtFleteUnitario As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents PnFleteTotal As System.Windows.Forms.Panel
    Friend WithEvents TxtFleteTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents pnBuscar As System.Windows.Forms.Panel
    Friend WithEvents IdODetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroOCObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Habitacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniEmbalaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldociva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FleteUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalFlete As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Moneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModoOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoNV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblImp3 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LblImp2 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalImp As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetoImp As System.Windows.Forms.TextBox

    Private Sub FormECompraDocEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ClearMemory()
    End Sub

    Private Sub FormECompraDocEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        TxtIdDetalle.Text = VELTEVIK_LlaveActual3
        ' CDbl uses the current culture and throws if the key is not numeric. The rate is then
        ' shown in that culture's number format.
        TxtCambio.Text = CDbl(VELTEVIK_LlaveActual4)
        zmoneda = VELTEVIK_LlaveActual5
        zTipo = VELTEVIK_LlaveActual6

        Wdesde = VELTEVIK_LlaveActual9
        ' Val never throws: it reads leading digits in invariant form, so "12abc" gives 12 and
        ' non-numeric text gives 0.
        TxtIdPer.Text = Val(VELTEVIK_LlaveActual7)
        TxtNroNV.Text = VELTEVIK_LlaveActual8
        ' Option Compare Text makes this match regardless of case, so "GUATEMALA" also takes five
        ' decimals.
        If VELTEVIK_Pais = "Guatemala" Then
            ' This overrides VELTEVIK_DecimalesMoneda for this country only.
            wDecimalesMoneda = "5"
        Else
            wDecimalesMoneda = VELTEVIK_DecimalesMoneda

        End If

        ' The VELTEVIK_ keys are all copied before any loader runs.
        Llena_Cabeza()

        Inicia_campos()

        Inicia_Usuario()

        Llena_Campos()
        Buscar()
        ' The per-company settings are applied last, so they win over any visibility or enabled
        ' state the loaders set.
        Dim zControl As DataSet = Opciones_Control(VELTEVIK_Cliente, VELTEVIK_Empresa, Me.Name)
        VControl_Form(zControl)

    End Sub
    ''' <summary>
    ''' A Nothing dataset leaves every control unchanged. Otherwise Tables(0) must exist and have
    ''' Tipocontrol, Control, Obligatorio, Visible and Enabled columns.
    ''' </summary>
    Public Sub VControl_Form(ByVal dtsFormulario As DataSet)
        If dtsFormulario Is Nothing Then Exit Sub
        Dim Control As String
        Dim Obligatorio As Boolean
        Dim Visible As Boolean
        Dim Enabled As Boolean
        Dim TipoControl As String
        For Inx As Integer = 0 To dtsFormulario.Tables(0).Rows.Count - 1
            TipoControl = dtsFormulario.Tables(0).Rows(Inx)("Tipocontrol").ToString.Trim
            Control = dtsFormulario.Tables(0).Rows(Inx)("Control").ToString.Trim
            ' These casts sit outside the Try, so a DBNull or non-boolean value stops the loop for
            ' all remaining rows.
            Obligatorio = dtsFormulario.Tables(0).Rows(Inx)("Obligatorio")
            Visible = dtsFormulario.Tables(0).Rows(Inx)("Visible")
            Enabled = dtsFormulario.Tables(0).Rows(Inx)("Enabled")
            ' A failure on one row is swallowed, so the remaining rows are still applied.
            Try
                Dim Ctrl() As System.Windows.Forms.Control
                ' The search goes through nested containers such as panels. When several controls
                ' share the name, only the first one found is changed.
                Ctrl = Me.Controls.Find(Control, True)
                ' Rows whose type is not "Control" (compared case-insensitively) and names with no
                ' matching control are ignored.
                If Ctrl.Length > 0 And TipoControl = "Control" Then
                    Call VisualisarControl(Ctrl(0), Obligatorio, "Obligatorio")
                    Call VisualisarControl(Ctrl(0), Visible, "Visible")
                    Call VisualisarControl(Ctrl(0), Enabled, "Enabled")
                End If
            Catch ex As Exception

            End Try
        Next

    End Sub
End Class
