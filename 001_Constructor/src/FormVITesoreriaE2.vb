' A Windows form for one treasury movement linked to a financing. It saves the movement's header
' through a stored procedure and fills three grids: the financing's installments, this movement's
' payments against those installments, and the bank documents that cover the payments. The totals
' come from summing grid columns into N2-formatted text boxes, and later steps parse those boxes
' back with CDbl, so the totalling order matters: payments before documents, documents before the
' state check. After a payment is saved or deleted, the grids are reloaded and the header is saved
' again so its stored totals follow. Context for the dialogs goes through the shared VELTEVIK_
' values, and KeyBuscar and KeyBuscar1 carry the row to select again after a reload.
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

    ''' <summary>
    ''' Cells are read by column name below, for example "Valor", "Saldo", "ValorCuotaMProy",
    ''' "IdDetFinan" and "Notas1". A column renamed in a grid must also be renamed in those strings,
    ''' or Cells(name) throws.
    ''' </summary>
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
    ''' Set to "Nuevo" by ButtonNuevo and to "Editar" by Editar or after a successful save.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    ''' <summary>
    ''' Id of the installment that Llena_DetalleFinan selects again after reloading; 0 skips the
    ''' repositioning.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Id of the payment that Llena_DetallePagos selects again. It is taken from the saved
    ''' payment's output id or from the row taken with Editar, and set back to 0 after a delete.
    ''' </summary>
    Public KeyBuscar1 As Long

    Public WModif_Detalle As Boolean
    Public WModif_Detalle1 As Boolean

    Public wppto As Long, wprecio As Double ' variable para saber si el item tiene presupesto asociado y el precio

    Public XIdTipodesde As String

    ''' <summary>
    ''' True from a payment Editar until the next payment save.
    ''' </summary>
    Public editandoDetTesoreria As Boolean

    Public tieneDetalle As Boolean

    ''' <summary>
    ''' The installments of the financing (TxtIdFinanciamiento), positioned on KeyBuscar.
    ''' </summary>
    Private Sub Llena_DetalleFinan()
        ' With no financing number nothing is read, and the grid keeps whatever it was bound to
        ' before.
        If Val(TxtIdFinanciamiento.Text) = 0 Then Exit Sub
        Dim DT As New DataTable
        Dim BS As New BindingSource
        Call Abre_Coneccion(False)
        Dim DA As New SqlDataAdapter("exec TORVEREX_VIFinanciamientoDet_Buscar @IdFinanciamiento", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@IdFinanciamiento", Val(TxtIdFinanciamiento.Text))
        DA.Fill(DT)
        Call Cierra_Coneccion()
        BS.DataSource = DT
        ' Only the columns defined on the grid are shown. Their DataPropertyName values must match
        ' the procedure's result columns.
        DGVParametros.AutoGenerateColumns = False
        DGVParametros.DataSource = BS
        ' The Contains check guards Find, which throws when the list has no property with that
        ' name.
        If KeyBuscar <> 0 And DT.Columns.Contains("idDetFinanciamiento") Then
            Dim n As Integer = BS.Find("idDetFinanciamiento", KeyBuscar)
            BS.Position = n
            ' Find gives -1 when the id is not in the list, and FirstDisplayedScrollingRowIndex
            ' rejects a negative index, so the grid is scrolled only for a row that was found.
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
        ' There is no guard here as in Llena_DetalleFinan, so the query also runs for an unsaved
        ' movement, with 0 passed for either empty id.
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
        ' Bound straight to the table without a BindingSource, because no row is selected again
        ' afterwards.
        DGVDoctos.DataSource = DT
    End Sub

    ''' <summary>
    ''' Adds one named column over every data row, skipping the new-row placeholder and any cell
    ''' that is not numeric, such as DBNull or empty, so blanks count as 0. Rows of 10, empty and
    ''' 2.5 give 12.5, and an empty grid gives 0. An unknown column name throws from Cells.
    ''' </summary>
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
        ' The boxes hold N2 text with group separators (1234.567 becomes 1,234.57 in an en-US
        ' culture), and CDbl later reads back that rounded value.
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
        ' A non-numeric or zero parity leaves the project-currency total at 0 instead of dividing
        ' by zero.
        Dim xParidad As Double = If(IsNumeric(txtparidadcobro.Text), CDbl(txtparidadcobro.Text), 0.0)
        TxtTotalDoctosPesos.Text = TotalPesos.ToString("N2")
        ' For example, documents summing 350000 at parity 35000 give 10.00 in the project's
        ' currency. If TxtTotalPagos shows 12.00, the difference becomes 2.00.
        TxtTotalDoctos.Text = If(xParidad <> 0, TotalPesos / xParidad, 0.0).ToString("N2")
        ' Reads TxtTotalPagos, so totalizaPagos must already have filled it. Both sides are
        ' rounded N2 text, so the difference is between rounded values, and determinaEstadoTes
        ' compares it with exactly 0.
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
        ' With a sale total of 1000, installments of 1000 and 400 paid, txtTotalPesos shows 600.00
        ' and TxtSaldoNegocio shows 0.00.
        txtTotalPesos.Text = (CDbl(txttotalNegocio.Text) - valorpagado).ToString("N2")
        TxtSaldoNegocio.Text = (CDbl(txttotalNegocio.Text) - total).ToString("N2")
        ' The sale total is reformatted only after the two subtractions above have read it.
        txttotalNegocio.Text = CDbl(txttotalNegocio.Text).ToString("N2")
        ' The label compares the planned installments, not the paid amount, with the sale total.
        ' Any planned total at or above the sale total shows "Pagado".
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
        ' Unsaved movements and movements already in aEstadoDoc(3) are left as they are.
        If Val(TxtIdTesoreria.Text) = 0 Or TxtEstado.Text = aEstadoDoc(3) Then Exit Sub
        ' The state moves to aEstadoDoc(2) only when there are payments and the rounded difference
        ' is exactly 0. This method never moves it back when the difference later becomes nonzero.
        If CDbl(TxtTotalPagos.Text) > 0 And CDbl(txtDiferenciaDoctos.Text) = 0 Then
            TxtEstado.Text = aEstadoDoc(2)
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        MOD_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        Inicia_campos()
        ' An id of 0 marks the form as unsaved, which the other handlers test with Val before
        ' touching detail rows.
        TxtIdTesoreria.Text = 0
        DGVPagos.DataSource = Nothing
        DGVDoctos.DataSource = Nothing
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If Val(TxtIdTesoreria.Text) = 0 Then Exit Sub
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe ingresar " & VELTEVIK_NombreIdPersona & ".")
            Exit Sub
        End If
        ' Taken before Grabar, because Grabar overwrites TxtIdTesoreria with the id the procedure
        ' returns.
        Dim Nuevo As Boolean = (Val(TxtIdTesoreria.Text) = 0)
        Grabar()
        ' If the save of a new movement failed, its id is still 0 and no state or note is
        ' recorded.
        If Val(TxtIdTesoreria.Text) = 0 Then Exit Sub
        If Nuevo Then
            ' The first state is recorded only when the movement is created.
            Graba_Estados("Tesoreria", Val(TxtIdTesoreria.Text), "Estado", TxtEstado.Text)
            Graba_Notas("Tesoreria", Val(TxtIdTesoreria.Text), "Crea", "Crea Movimiento de Tesoreria Nº" & TxtIdTesoreria.Text)
        Else
            Graba_Notas("Tesoreria", Val(TxtIdTesoreria.Text), "Modifica", "Modifica Movimiento de Tesoreria Nº" & TxtIdTesoreria.Text)
        End If
        MOD_AccionActual = "Editar"
        Llena_DetalleFinan()
        totalizaFinanciamiento()
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Saves the header; a new movement gets its number back in TxtIdTesoreria.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VITesoreriaCab_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim Id As SqlParameter = cmd.Parameters.Add("@IdTesoreria", SqlDbType.BigInt)
            Id.Value = Val(TxtIdTesoreria.Text)
            ' 0 is sent for a new header, and the procedure returns the assigned id through this
            ' same parameter.
            Id.Direction = ParameterDirection.InputOutput
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdFinanciamiento", SqlDbType.BigInt).Value = Val(TxtIdFinanciamiento.Text)
            cmd.Parameters.Add("@IdAdmin", SqlDbType.BigInt).Value = Val(TxtIdAdmin.Text)
            cmd.Parameters.Add("@IdPer", SqlDbType.BigInt).Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add("@Fecha", SqlDbType.DateTime).Value = DTPFecha.Value
            cmd.Parameters.Add("@Glosa", SqlDbType.VarChar, 200).Value = txtGlosa.Text
            cmd.Parameters.Add("@NroMovto", SqlDbType.VarChar, 20).Value = TxtNroMovto.Text
            cmd.Parameters.Add("@TipoMov", SqlDbType.VarChar, 20).Value = CbTipoMov.Text
            cmd.Parameters.Add("@Estado", SqlDbType.VarChar, 20).Value = TxtEstado.Text
            cmd.Parameters.Add("@EstadoAprobado", SqlDbType.VarChar, 20).Value = TxtEstadoAprobado.Text
            ' The payments' sums as stored (Recálculo keeps four decimals and moves this total by each change), not the boxes' N2.
            cmd.Parameters.Add("@TotalTesoreriaDetFinMP", SqlDbType.Money).Value = Suma_Columna(DGVPagos, "ValorCuotaMProy")
            cmd.Parameters.Add("@TotalTesoreriaDetFinMPais", SqlDbType.Money).Value = Suma_Columna(DGVPagos, "ValorCuotaMPais")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' Reached only after ExecuteNonQuery succeeds. On an exception, TxtIdTesoreria keeps
            ' its earlier value.
            TxtIdTesoreria.Text = Id.Value
            VELTEVIK_LlaveActual = TxtIdTesoreria.Text
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If Val(TxtIdTesoreria.Text) = 0 Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VITesoreriaCab_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdTesoreria", SqlDbType.BigInt).Value = Val(TxtIdTesoreria.Text)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The form closes only after the delete succeeds and stays open on an error.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        envioPDF()
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim formulario As New FormEAuditoria
        ' The audit dialog is opened after these shared values are set: the table name "Tesoreria"
        ' and the movement id.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Tesoreria"
        VELTEVIK_LlaveActual2 = Val(TxtIdTesoreria.Text)
        formulario.ShowDialog()
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim MiForm As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Tesoreria"
        VELTEVIK_LlaveActual2 = Val(TxtIdTesoreria.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdTesoreria.Text)
        ' Passes "No" when the movement is in aEstadoDoc(2) and "Si" otherwise.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = aEstadoDoc(2), "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        ' Cleared before the dialog, so a non-empty value afterwards is the dialog's answer. The
        ' header is saved and a note recorded only when that answer differs from the current
        ' approval state.
        VELTEVIK_varstr1 = ""
        MiForm.ShowDialog()
        If VELTEVIK_varstr1 <> "" And TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
            TxtEstadoAprobado.Text = VELTEVIK_varstr1
            Grabar()
            Graba_Notas("Tesoreria", Val(TxtIdTesoreria.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". Tesoreria Nº" & TxtIdTesoreria.Text)
        End If
    End Sub

    ''' <summary>
    ''' After a payment or a document changes, the installments, payments and documents and their
    ''' totals are read again.
    ''' </summary>
    Private Sub Refresca_Detalles()
        ' The order is required. totalizaDoctos reads the box that totalizaPagos fills, and each
        ' totalling step needs its grid reloaded first.
        Llena_DetalleFinan()
        totalizaFinanciamiento()
        Llena_DetallePagos()
        totalizaPagos()
        Llena_DetalleDoctos()
        totalizaDoctos()
        totalPagado()
    End Sub

    ''' <summary>
    ''' Saves the payment of the installment chosen (a new one, or the one taken with Editar).
    ''' </summary>
    Private Sub ButtonPagoNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPagoNuevo.Click
        If Val(TxtIdTesoreria.Text) = 0 Then
            MsgBox("Debe grabar el movimiento primero.")
            Exit Sub
        End If
        If Val(txtIdDetFinanciamiento.Text) = 0 Then
            MsgBox("Debe seleccionar una cuota.")
            Exit Sub
        End If
        ' The amount to pay, in the project's currency, must be a positive number.
        If Not IsNumeric(txtSaldoPagar.Text) OrElse CDbl(txtSaldoPagar.Text) <= 0 Then
            MsgBox("Monto a pagar no valido.")
            Exit Sub
        End If
        ' Runs before any value is read, so the country-currency amount sent is whatever it leaves
        ' in TxtTotalPesosCobro.
        calculaTotalPesosCobro()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VITesoreriaDetFin_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim Id As SqlParameter = cmd.Parameters.Add("@IdDetTesoreria", SqlDbType.BigInt)
            ' 0 inserts a new payment, and an id taken with Editar updates that payment.
            Id.Value = Val(TxtIdDetTesoreria.Text)
            Id.Direction = ParameterDirection.InputOutput
            cmd.Parameters.Add("@IdTesoreria", SqlDbType.BigInt).Value = Val(TxtIdTesoreria.Text)
            cmd.Parameters.Add("@IdDetFinan", SqlDbType.BigInt).Value = Val(txtIdDetFinanciamiento.Text)
            cmd.Parameters.Add("@FechaVctoFin", SqlDbType.DateTime).Value = DTPFVctoPago.Value
            cmd.Parameters.Add("@FechaParidad", SqlDbType.DateTime).Value = DTPFechaCobro.Value
            ' CDbl throws on a non-numeric parity. The Catch below shows the error, and nothing is
            ' saved.
            cmd.Parameters.Add("@Paridad", SqlDbType.Float).Value = CDbl(txtparidadcobro.Text)
            cmd.Parameters.Add("@ValorCuotaMProy", SqlDbType.Float).Value = CDbl(txtSaldoPagar.Text)
            cmd.Parameters.Add("@ValorCuotaMPais", SqlDbType.Float).Value = CDbl(TxtTotalPesosCobro.Text)
            cmd.Parameters.Add("@Notas", SqlDbType.VarChar, 200).Value = TxtNotas.Text
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The returned id is kept so the reloaded grid selects the payment just saved.
            KeyBuscar1 = Id.Value
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' These resets run whether or not the save succeeded. Setting the id back to 0 makes the
        ' next save an insert.
        TxtIdDetTesoreria.Text = 0
        editandoDetTesoreria = False
        desCuotas()
        Refresca_Detalles()
        ' The header is saved last, so its totals are summed from the payments grid that was just
        ' reloaded.
        Grabar()
    End Sub

    ''' <summary>
    ''' Takes the chosen payment into the payment fields to be changed and saved again.
    ''' </summary>
    Private Sub ButtonPagoEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPagoEditar.Click
        If IsNothing(DGVPagos.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim F As DataGridViewRow = DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex)
        ' This id is what makes the next ButtonPagoNuevo save an update instead of an insert.
        TxtIdDetTesoreria.Text = F.Cells("IdDetTesoreria").Value
        txtIdDetFinanciamiento.Text = F.Cells("IdDetFinan").Value
        ' A date picker is set only when the cell holds a date, so an empty date keeps the
        ' picker's current value.
        If IsDate(F.Cells("FechaVctoFin").Value) Then DTPFVctoPago.Value = F.Cells("FechaVctoFin").Value
        If IsDate(F.Cells("FechaParidad").Value) Then DTPFechaCobro.Value = F.Cells("FechaParidad").Value
        ' Concatenating with "" turns a DBNull cell into an empty string.
        txtparidadcobro.Text = F.Cells("Paridad").Value & ""
        txtSaldoPagar.Text = F.Cells("ValorCuotaMProy").Value & ""
        TxtTotalPesosCobro.Text = F.Cells("ValorCuotaMPais").Value & ""
        TxtNotas.Text = F.Cells("Notas1").Value & ""
        KeyBuscar1 = Val(TxtIdDetTesoreria.Text)
        editandoDetTesoreria = True
        habCuotas()
        ' Enables the save button so the payment taken here can be saved again.
        ButtonPagoNuevo.Enabled = True
    End Sub

    Private Sub ButtonPagosBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPagosBorrar.Click
        If IsNothing(DGVPagos.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VITesoreriaDetFin_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Val of the cell text plus "" turns an empty cell into 0 instead of throwing.
            cmd.Parameters.Add("@IdDetTesoreria", SqlDbType.BigInt).Value = Val(DGVPagos.Item("IdDetTesoreria", DGVPagos.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The deleted payment no longer exists, so no row is selected again.
        KeyBuscar1 = 0
        Refresca_Detalles()
        ' The header is saved again so its stored payment totals drop by the deleted payment.
        Grabar()
    End Sub

    ''' <summary>
    ''' Saves the bank document of the fields (a new one, or the one taken with Editar).
    ''' </summary>
    Private Sub ButtonDoctoNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDoctoNuevo.Click
        If Val(TxtIdTesoreria.Text) = 0 Then
            MsgBox("Debe grabar el movimiento primero.")
            Exit Sub
        End If
        If Not IsNumeric(TxtMontodoc.Text) OrElse CDbl(TxtMontodoc.Text) <= 0 Then
            MsgBox("Monto Doc. no valido.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VITesoreriaDetPago_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim Id As SqlParameter = cmd.Parameters.Add("@IdDetPago", SqlDbType.BigInt)
            ' 0 inserts a new document, and an id taken with ButtonDoctoEditar updates that
            ' document.
            Id.Value = Val(TxtIdDetPago.Text)
            Id.Direction = ParameterDirection.InputOutput
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdTesoreria", SqlDbType.BigInt).Value = Val(TxtIdTesoreria.Text)
            cmd.Parameters.Add("@FVcto", SqlDbType.DateTime).Value = DTPFVcto.Value
            cmd.Parameters.Add("@TipoDoc", SqlDbType.VarChar, 50).Value = txttipodoc.Text
            cmd.Parameters.Add("@BancoDoc", SqlDbType.VarChar, 50).Value = txtbancodoc.Text
            cmd.Parameters.Add("@Monto", SqlDbType.Float).Value = CDbl(TxtMontodoc.Text)
            cmd.Parameters.Add("@NumDoc", SqlDbType.VarChar, 30).Value = TxtNumDoc.Text
            cmd.Parameters.Add("@Notas", SqlDbType.VarChar, 200).Value = TxtNotasDocto.Text
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Only the id, amount, number and notes are cleared. Type, bank and due date stay for the
        ' next document.
        TxtIdDetPago.Text = 0
        TxtMontodoc.Text = ""
        TxtNumDoc.Text = ""
        TxtNotasDocto.Text = ""
        Llena_DetalleDoctos()
        totalizaDoctos()
        ' Runs after the documents are reloaded and totalled, so it compares against the new
        ' difference.
        determinaEstadoTes()
    End Sub

    Private Sub ButtonDoctoEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDoctoEditar.Click
        If IsNothing(DGVDoctos.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim F As DataGridViewRow = DGVDoctos.Rows(DGVDoctos.CurrentCell.RowIndex)
        ' Only fills the fields. The update happens when ButtonDoctoNuevo saves with this
        ' TxtIdDetPago.
        TxtIdDetPago.Text = F.Cells("IdDetPago").Value
        If IsDate(F.Cells("FVcto").Value) Then DTPFVcto.Value = F.Cells("FVcto").Value
        txttipodoc.Text = F.Cells("TipoDoc").Value & ""
        txtbancodoc.Text = F.Cells("BancoDoc").Value & ""
        TxtMontodoc.Text = F.Cells("Monto").Value & ""
        TxtNumDoc.Text = F.Cells("NumDoc").Value & ""
        TxtNotasDocto.Text = F.Cells("Notas").Value & ""
    End Sub

    Private Sub ButtonDoctoBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDoctoBorrar.Click
        If IsNothing(DGVDoctos.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VITesoreriaDetPago_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdDetPago", SqlDbType.BigInt).Value = Val(DGVDoctos.Item("IdDetPago", DGVDoctos.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        Llena_DetalleDoctos()
        ' Unlike a save, a delete does not call determinaEstadoTes, so the state is not evaluated
        ' again here.
        totalizaDoctos()
    End Sub

End Class
