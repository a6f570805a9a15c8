' Lets the user pick, for one sales document, which sales-note lines to bill, listing them in a
' grid and showing the net and taxed amount of a line already taken. On load it copies the
' caller's VELTEVIK_ values into its own fields and text boxes, then runs Llena_Cabeza,
' Inicia_campos, Inicia_Usuario, Llena_Campos and Buscar in that order, and finally applies
' per-control settings read through Opciones_Control. The order matters: Llena_Cabeza fills the
' client, currency and rate that Buscar sends as query parameters, and Inicia_campos zeroes the
' amount boxes that Llena_Campos then fills. Option Compare Text makes every string comparison
' here case-insensitive, such as the country test and the "Control" type test.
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

    ''' <summary>
    ''' Runs ClearMemory on every close, whatever the close reason in e.
    ''' </summary>
    Private Sub FormECompraDocEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraDocEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        TxtIdDetalle.Text = VELTEVIK_LlaveActual3
        ' The rate goes through CDbl and back to text, and Llena_Cabeza replaces it only when it
        ' reads as 0.
        TxtCambio.Text = CDbl(VELTEVIK_LlaveActual4)
        zmoneda = VELTEVIK_LlaveActual5
        zTipo = VELTEVIK_LlaveActual6

        Wdesde = VELTEVIK_LlaveActual9
        ' Val turns the key into a number, so "12abc" gives 12 and an empty key gives 0; a 0 here
        ' makes Llena_Cabeza take the client from the document header.
        TxtIdPer.Text = Val(VELTEVIK_LlaveActual7)
        TxtNroNV.Text = VELTEVIK_LlaveActual8
        ' Because of Option Compare Text, "GUATEMALA" or "guatemala" also match.
        If VELTEVIK_Pais = "Guatemala" Then
            ' This overrides VELTEVIK_DecimalesMoneda for this country only.
            wDecimalesMoneda = "5"
        Else
            wDecimalesMoneda = VELTEVIK_DecimalesMoneda

        End If

        ' The VELTEVIK_ keys are all copied before any loader runs.
        Llena_Cabeza()

        ' Must run after Llena_Cabeza and before Llena_Campos: it zeroes TxtNetoImp, TxtTotalImp
        ' and txtidguia, and Llena_Campos only overwrites them when a detail line exists.
        Inicia_campos()

        Inicia_Usuario()

        Llena_Campos()
        ' Runs after the header is read, so a client or currency missing from the caller's keys is
        ' already filled in from the header.
        Buscar()
        ' The settings are looked up by this form's name, so renaming the form changes which rows
        ' apply.
        Dim zControl As DataSet = Opciones_Control(VELTEVIK_Cliente, VELTEVIK_Empresa, Me.Name)
        VControl_Form(zControl)

    End Sub
    ''' <summary>
    ''' Each row of the first table names a control, and Controls.Find with True also searches
    ''' inside the panels; only the first match gets the Obligatorio, Visible and Enabled flags, and
    ''' only for rows whose Tipocontrol is "Control". An error raised inside the Try skips that row
    ''' and the loop goes on.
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
            Obligatorio = dtsFormulario.Tables(0).Rows(Inx)("Obligatorio")
            Visible = dtsFormulario.Tables(0).Rows(Inx)("Visible")
            Enabled = dtsFormulario.Tables(0).Rows(Inx)("Enabled")
            Try
                Dim Ctrl() As System.Windows.Forms.Control
                Ctrl = Me.Controls.Find(Control, True)
                If Ctrl.Length > 0 And TipoControl = "Control" Then
                    Call VisualisarControl(Ctrl(0), Obligatorio, "Obligatorio")
                    Call VisualisarControl(Ctrl(0), Visible, "Visible")
                    Call VisualisarControl(Ctrl(0), Enabled, "Enabled")
                End If
            Catch ex As Exception

            End Try
        Next

    End Sub

    ''' <summary>
    ''' Caller's action and keys; MOD_LlaveActual2 holds the header id that Llena_Cabeza reads.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    ' Currency of the document, which notes to list ("Pendientes" or "Todos"), where the screen was
    ' called from, and the decimals amounts are shown with.
    Public zmoneda, zTipo, Wdesde, wDecimalesMoneda As String
    Friend WithEvents TxtIdDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Takes from the document's header (MOD_LlaveActual2) the client and rate when the caller
    ''' gave none, and the VAT rate the lines are taxed at.
    ''' </summary>
    Private Sub Llena_Cabeza()
        ' The VAT rate is read before the early exit, so it is set even when there is no header.
        txtiva.Text = Lee_Opciones("IVA")
        ' Appending "" turns a Nothing key into text, so Val gives 0 and the header read is
        ' skipped.
        If Val(MOD_LlaveActual2 & "") = 0 Then Exit Sub
        Abre_Coneccion(False)
        ' The connection opened just before is reused by the command and closed after the reader.
        Dim Cmd As New SqlClient.SqlCommand("exec TORVEREX_FEVentadoccabeza_Editar @Cliente, @Empresa, @IdDTECabeza", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@IdDTECabeza", Val(MOD_LlaveActual2 & ""))
        Dim DR As SqlClient.SqlDataReader = Cmd.ExecuteReader
        If DR.Read Then
            ' Each value is replaced only when the caller left it empty or zero; a null client
            ' code gives "0".
            If Val(TxtIdPer.Text) = 0 Then TxtIdPer.Text = IIf(DBNull.Value.Equals(DR.Item("CdgIntRecep")), "0", DR.Item("CdgIntRecep"))
            If zmoneda = "" Then zmoneda = IIf(DBNull.Value.Equals(DR.Item("TpoMoneda2")), "", DR.Item("TpoMoneda2"))
            ' A null rate defaults to "1", so amounts stay at face value.
            If Val(TxtCambio.Text) = 0 Then TxtCambio.Text = IIf(DBNull.Value.Equals(DR.Item("TpoCambio")), "1", DR.Item("TpoCambio"))
        End If
        DR.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Inicia_campos()
        TxtFactor.Text = "1"
        TxtBodega.Text = ""
        TxtFlete.Text = 0
        TxtFleteUnitario.Text = 0
        TxtFleteTotal.Text = 0
        TxtNetoImp.Text = 0
        TxtTotalImp.Text = 0
        txtidguia.Text = 0
        ComboConStock.Items.Clear()
        ComboConStock.Items.AddRange(New Object() {"Si", "No"})
        ComboConStock.SelectedIndex = 1
    End Sub

    Private Sub Inicia_Usuario()
        ' Without the sales permission no line can be taken.
        If Valida_Usuario("N2", 2) = False Then
            pnBuscar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' For a line already taken (TxtIdDetalle), shows its net amount and its sales note.
    ''' </summary>
    Private Sub Llena_Campos()
        ' With no detail id the amount boxes keep the zeros Inicia_campos set.
        If Val(TxtIdDetalle.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        ' The detail id goes with the sales-document class held at index 1 of aClaseDocVta.
        Dim Cmd As New SqlClient.SqlCommand("exec TORVEREX_FEVentadocdetalle_editar @IdDetalle, @ClaseDoc", Conn)
        Cmd.Parameters.AddWithValue("@IdDetalle", TxtIdDetalle.Text)
        Cmd.Parameters.AddWithValue("@ClaseDoc", aClaseDocVta(1))
        Dim DR As SqlClient.SqlDataReader = Cmd.ExecuteReader
        If DR.Read Then
            ' A null subtotal or guide id shows as 0, so the total below never works from an empty
            ' value.
            TxtNetoImp.Text = IIf(DBNull.Value.Equals(DR.Item("SubTot")), 0, DR.Item("SubTot"))
            txtidguia.Text = IIf(DBNull.Value.Equals(DR.Item("IdGuia")), 0, DR.Item("IdGuia"))
        End If
        DR.Close()
        Cierra_Coneccion()
        ' Computed after the connection is closed; unlike the LostFocus handler, the result is not
        ' formatted with wDecimalesMoneda.
        TxtTotalImp.Text = MontoConIGV(TxtNetoImp.Text, 0, 1, 0)
    End Sub

    ''' <summary>
    ''' Lists the client's sales-note lines (pending ones, or all for credit and debit notes) in the
    ''' grid that holds the IdODetalle column.
    ''' </summary>
    Private Sub Buscar()
        ' The adapter is built on Conn before it is opened, so the connection is set on the select
        ' command again once Abre_Coneccion has run.
        Dim Da As New SqlClient.SqlDataAdapter("exec TORVEREX_Ventaocdetalle_BuscarPorFacturar @Cliente,@Empresa,@Obra,@IdPer,@NroOCObra,@Moneda,@Tipo", Conn)
        ' If(x, "") sends an empty string when a global is Nothing, so no parameter value is ever
        ' Nothing.
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        ' Val keeps the client parameter numeric; a blank box sends 0.
        Da.SelectCommand.Parameters.AddWithValue("@IdPer", Val(TxtIdPer.Text))
        Da.SelectCommand.Parameters.AddWithValue("@NroOCObra", TxtNroNV.Text)
        Da.SelectCommand.Parameters.AddWithValue("@Moneda", If(zmoneda, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Tipo", If(zTipo, ""))
        Dim Dt As New DataTable
        Abre_Coneccion(False)
        Da.SelectCommand.Connection = Conn
        Try
            ' A failed fill shows the full exception text, and whatever rows Dt holds, possibly
            ' none, are still bound below.
            Da.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The grid is reached through the IdODetalle column, so the data is bound only while that
        ' column belongs to a grid.
        If Not IsNothing(IdODetalle) AndAlso Not IsNothing(IdODetalle.DataGridView) Then
            IdODetalle.DataGridView.DataSource = Dt
        End If
    End Sub

    ' The amount with tax follows the net amount typed.
    Private Sub TxtNetoImp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetoImp.LostFocus
        ' Non-numeric text is reset to 0 first, so the tax calculation always gets a number.
        If IsNumeric(TxtNetoImp.Text) = False Then TxtNetoImp.Text = 0
        ' "N" plus the decimals gives the format; with "2", a total of 1234.5 shows as 1,234.50
        ' under a culture that groups thousands with commas, and the Guatemala setting of "5"
        ' shows five decimals.
        TxtTotalImp.Text = CDbl(MontoConIGV(TxtNetoImp.Text, 0, 1, 0)).ToString("N" & wDecimalesMoneda)
    End Sub

End Class
