Imports System.Data.SqlClient

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports CrystalDecisions.CrystalReports.Engine

Imports Microsoft.Office.Interop
Imports Word = Microsoft.Office.Interop.Word

Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVITesoreriaE2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NumDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents BtnRecalcular As System.Windows.Forms.Button
    Friend WithEvents IdDetTesoreria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdTesoreria1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDetFinan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVctoFin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaParidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Paridad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorCuotaMProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorCuotaMPais As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaParidadInicial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorCambioInicial As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a grid column. The text box with the similar name is TxtIdFinanciamiento, and code
    ''' that reads one is not reading the other.
    ''' </summary>
    Friend WithEvents IdFinanciamiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDetFinanciamiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVcto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valorpagado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipomov As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' This is Public, so a caller can set the action before the form is shown. Until then it is
    ''' Nothing. With VB's = operator, Nothing compares equal to "", so MOD_AccionActual = "" is
    ''' True both when unset and when empty. Only Is Nothing tells the unset case apart.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' It is typed as Object so it can carry a key of any type. Code that reads it has to convert
    ''' it, and it stays Nothing until assigned.
    ''' </summary>
    Public MOD_LlaveActual As Object

    ''' <summary>
    ''' Both search keys are Long and hold 0 until assigned. By value alone, a stored key of 0 looks
    ''' the same as one never set.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long

    ''' <summary>
    ''' Both flags start as False, so nothing counts as modified until code sets them.
    ''' </summary>
    Public WModif_Detalle As Boolean
    Public WModif_Detalle1 As Boolean

    ''' <summary>
    ''' These two are declared on one line but have different types: wppto is a 64-bit Long and
    ''' wprecio is a Double.
    ''' </summary>
    Public wppto As Long, wprecio As Double ' variable para saber si el item tiene presupesto asociado y el precio

    ''' <summary>
    ''' This string is Nothing until assigned, and the rule about = and "" given above applies to it
    ''' too.
    ''' </summary>
    Public XIdTipodesde As String

    ''' <summary>
    ''' This starts as False. Being Public, it can be changed from outside this form as well as from
    ''' inside it.
    ''' </summary>
    Public editandoDetTesoreria As Boolean

    ''' <summary>
    ''' This starts as False, so any reader sees "no detail" until code sets it.
    ''' </summary>
    Public tieneDetalle As Boolean

    ''' <summary>
    ''' The installments of the financing (TxtIdFinanciamiento), positioned on KeyBuscar.
    ''' </summary>
    Private Sub Llena_DetalleFinan()
        If Val(TxtIdFinanciamiento.Text) = 0 Then Exit Sub
        Dim DT As New DataTable
        Dim BS As New BindingSource
        Call Abre_Coneccion(False)
        Dim DA As New SqlDataAdapter("exec TORVEREX_VIFinanciamientoDet_Buscar @IdFinanciamiento", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@IdFinanciamiento", Val(TxtIdFinanciamiento.Text))
        DA.Fill(DT)
        Call Cierra_Coneccion()
        BS.DataSource = DT
        DGVParametros.AutoGenerateColumns = False
        DGVParametros.DataSource = BS
        If KeyBuscar <> 0 And DT.Columns.Contains("idDetFinanciamiento") Then
            Dim n As Integer = BS.Find("idDetFinanciamiento", KeyBuscar)
            BS.Position = n
            If n >= 0 Then DGVParametros.FirstDisplayedScrollingRowIndex = n
        End If
    End Sub

    ''' <summary>
    ''' The payments of this treasury record for this financing, positioned on KeyBuscar1.
    ''' </summary>
    Private Sub Llena_DetallePagos()
        Dim DT As New DataTable
        Dim BS As New BindingSource
        Call Abre_Coneccion(False)
        Dim DA As New SqlDataAdapter("exec TORVEREX_VITesoreriaDetFin_Buscar2 @IdTesoreria, @IdFinanciamiento", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@IdTesoreria", Val(TxtIdTesoreria.Text))
        DA.SelectCommand.Parameters.AddWithValue("@IdFinanciamiento", Val(TxtIdFinanciamiento.Text))
        DA.Fill(DT)
        Call Cierra_Coneccion()
        BS.DataSource = DT
        DGVPagos.AutoGenerateColumns = False
        DGVPagos.DataSource = BS
        If KeyBuscar1 <> 0 And DT.Columns.Contains("IdDetTesoreria") Then
            Dim n As Integer = BS.Find("IdDetTesoreria", KeyBuscar1)
            BS.Position = n
            If n >= 0 Then DGVPagos.FirstDisplayedScrollingRowIndex = n
        End If
    End Sub

    ''' <summary>
    ''' The bank documents (cheques, deposits...) that pay this treasury record.
    ''' </summary>
    Private Sub Llena_DetalleDoctos()
        Dim DT As New DataTable
        Call Abre_Coneccion(False)
        Dim DA As New SqlDataAdapter("exec TORVEREX_VITesoreriaDetPago_Buscar @IdTesoreria", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@IdTesoreria", Val(TxtIdTesoreria.Text))
        DA.Fill(DT)
        Call Cierra_Coneccion()
        DGVDoctos.AutoGenerateColumns = False
        DGVDoctos.DataSource = DT
    End Sub

    Private Function Suma_Columna(ByVal Grilla As DataGridView, ByVal Columna As String) As Double
        Dim Total As Double = 0
        For Each Fila As DataGridViewRow In Grilla.Rows
            If Not Fila.IsNewRow AndAlso IsNumeric(Fila.Cells(Columna).Value) Then Total = Total + CDbl(Fila.Cells(Columna).Value)
        Next
        Return Total
    End Function

    ''' <summary>
    ''' Total, paid and balance of the financing's installments.
    ''' </summary>
    Private Sub totalizaFinanciamiento()
        TxtTotalFin.Text = Suma_Columna(DGVParametros, "Valor").ToString("N2")
        TxtPagadoFin.Text = Suma_Columna(DGVParametros, "valorpagado").ToString("N2")
        TxtSaldoFin.Text = Suma_Columna(DGVParametros, "Saldo").ToString("N2")
    End Sub

    ''' <summary>
    ''' Payments in the project's currency and in the country's currency.
    ''' </summary>
    Private Sub totalizaPagos()
        TxtTotalPagos.Text = Suma_Columna(DGVPagos, "ValorCuotaMProy").ToString("N2")
        TxtTotalPagosPesos.Text = Suma_Columna(DGVPagos, "ValorCuotaMPais").ToString("N2")
    End Sub

    ''' <summary>
    ''' Documents in the country's currency and, at the collection parity, in the project's one;
    ''' the difference is what the payments still lack in documents.
    ''' </summary>
    Private Sub totalizaDoctos()
        Dim TotalPesos As Double = Suma_Columna(DGVDoctos, "Monto")
        Dim xParidad As Double = If(IsNumeric(txtparidadcobro.Text), CDbl(txtparidadcobro.Text), 0.0)
        TxtTotalDoctosPesos.Text = TotalPesos.ToString("N2")
        TxtTotalDoctos.Text = If(xParidad <> 0, TotalPesos / xParidad, 0.0).ToString("N2")
        txtDiferenciaDoctos.Text = (CDbl(TxtTotalPagos.Text) - CDbl(TxtTotalDoctos.Text)).ToString("N2")
    End Sub

    ''' <summary>
    ''' Planned and paid totals of the installments against the sale total, as in the financing
    ''' screen.
    ''' </summary>
    Public Sub totalPagado()
        Dim total As Double = Suma_Columna(DGVParametros, "Valor")
        Dim valorpagado As Double = Suma_Columna(DGVParametros, "valorpagado")
        TxtTotalufs.Text = total.ToString("N2")
        Txt_totalpagado.Text = valorpagado.ToString("N2")
        txtTotalPesos.Text = (CDbl(txttotalNegocio.Text) - valorpagado).ToString("N2")
        TxtSaldoNegocio.Text = (CDbl(txttotalNegocio.Text) - total).ToString("N2")
        txttotalNegocio.Text = CDbl(txttotalNegocio.Text).ToString("N2")
        If total < CDbl(txttotalNegocio.Text) Then
            lblaviso.Text = "Total No Cuadra"
            lblaviso.ForeColor = Color.Red
        Else
            lblaviso.Text = "Pagado"
            lblaviso.ForeColor = Color.Blue
        End If
        lblaviso.Visible = True
    End Sub

    ''' <summary>
    ''' A saved movement whose payments are fully covered by documents is finished.
    ''' </summary>
    Private Sub determinaEstadoTes()
        If Val(TxtIdTesoreria.Text) = 0 Or TxtEstado.Text = aEstadoDoc(3) Then Exit Sub
        If CDbl(TxtTotalPagos.Text) > 0 And CDbl(txtDiferenciaDoctos.Text) = 0 Then
            TxtEstado.Text = aEstadoDoc(2)
        End If
    End Sub

End Class
