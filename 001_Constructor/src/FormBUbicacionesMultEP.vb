' Records how much of one budget location a payment statement line advances. Load copies the
' shared keys into fields and locked boxes, then Limpia disables saving and Buscar fills the grid.
' A double-click on a row loads that location's group, name, earlier quantity and balance,
' proposes the whole balance, and enables saving. The save handler validates the quantity,
' computes accumulated and period amounts from wCantAnterior, the price and the factor, posts
' them, and then resets and reloads so the balances reflect the new progress.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Payment statement version of FormBUbicacionesMult: lists the budget locations of the area, item and
''' resource of a payment statement line with what earlier statements already paid, and records the
''' progress of the chosen location as a location of the line (TORVEREX_epdetalleubic_Grabar).
''' Keys: VELTEVIK_LlaveActual area, VELTEVIK_LlaveActual2 item, VELTEVIK_LlaveActual3 IdRec,
''' VELTEVIK_LlaveActual4 IdDet, VELTEVIK_varnum1 IdEPCabeza, VELTEVIK_varnum2 IdEPDetalle,
''' VELTEVIK_varnum3 IdAnalisis, VELTEVIK_varnum4 factor, VELTEVIK_varnum5 price.
''' </summary>
Public Class FormBUbicacionesMultEP
    Public MOD_AccionActual As String
    Public wIdDet As Long
    Public wIdEPCabeza As Long
    Public wIdEPDetalle As Long
    Public wIdAnalisis As Long
    ''' <summary>
    ''' Never 0 after load, because a factor of 0 is replaced by 1 so the totals are not zeroed.
    ''' </summary>
    Public wfactor As Double
    Public wprecio As Double
    ''' <summary>
    ''' Set by the double-click, read by the save handler, and emptied by Limpia. A save therefore
    ''' always refers to the last location picked.
    ''' </summary>
    Private wGrupoUbic As String
    ''' <summary>
    ''' Quantity already paid on the chosen location by earlier statements. It is the base that this
    ''' payment's quantity is added to.
    ''' </summary>
    Private wCantAnterior As Double

    Private Sub FormBUbicacionesMultEP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBUbicacionesMultEP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtCodigoArea.Text = VELTEVIK_LlaveActual & ""
        TxtPartida.Text = VELTEVIK_LlaveActual2 & ""
        TxtIdRec.Text = VELTEVIK_LlaveActual3 & ""
        ' Val gives 0 when the key text is empty or not numeric.
        wIdDet = Val(VELTEVIK_LlaveActual4 & "")
        wIdEPCabeza = Val(VELTEVIK_varnum1 & "")
        wIdEPDetalle = Val(VELTEVIK_varnum2 & "")
        wIdAnalisis = Val(VELTEVIK_varnum3 & "")
        ' Example: with varnum4 = 0 and varnum5 = 1000, a progress of 2 totals 2 × 1000 × 1 =
        ' 2000.
        wfactor = IIf(VELTEVIK_varnum4 = 0, 1, VELTEVIK_varnum4)
        wprecio = VELTEVIK_varnum5
        ' Among these boxes only the progress quantity stays editable, so the location and its
        ' balance can come only from the grid.
        For Each Caja As TextBox In New TextBox() {TxtCodigoArea, TxtPartida, TxtIdRec, TxtUbicacion, TxtCantSaldo, TxtTotAvance}
            Caja.Enabled = False
        Next
        ' Runs before Buscar, so saving is disabled until a row has been double-clicked.
        Limpia()
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Limpia()
        wGrupoUbic = ""
        wCantAnterior = 0
        TxtUbicacion.Text = ""
        TxtCantSaldo.Text = 0
        TxtCantAvance.Text = 0
        TxtTotAvance.Text = 0
        ButtonGrabar.Enabled = False
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' The double-click reads the columns GrupoUbic, Ubicacion, CantAnterior and CantSaldo from
        ' each returned row.
        Dim da As New SqlDataAdapter("exec TORVEREX_obrapresupubic_LlenarEP @Cliente,@Empresa,@Obra,@CodigoArea,@Partida,@IdDet,@IdRec,@IdAnalisis,@Precio,@Factor,@IdEPDetalle", Conn)
        With da.SelectCommand.Parameters
            .AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            .AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            .AddWithValue("@Obra", VELTEVIK_Obra & "")
            .AddWithValue("@CodigoArea", TxtCodigoArea.Text)
            .AddWithValue("@Partida", TxtPartida.Text)
            .AddWithValue("@IdDet", wIdDet)
            .AddWithValue("@IdRec", TxtIdRec.Text)
            .AddWithValue("@IdAnalisis", wIdAnalisis)
            .AddWithValue("@Precio", wprecio)
            .AddWithValue("@Factor", wfactor)
            .AddWithValue("@IdEPDetalle", wIdEPDetalle)
        End With
        Dim dt As New DataTable
        Try
            ' On failure dt stays empty and the grid is cleared.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
        DGVBuscar.Refresh()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Ignores a double-click when there is no current cell or it is not selected, for example
        ' after the grid was reloaded.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        wGrupoUbic = DGVBuscar.Item("GrupoUbic", Fila).Value & ""
        TxtUbicacion.Text = DGVBuscar.Item("Ubicacion", Fila).Value & ""
        ' A null or non-numeric cell counts as 0, because IsNumeric is False for DBNull.
        wCantAnterior = CDbl(IIf(IsNumeric(DGVBuscar.Item("CantAnterior", Fila).Value), DGVBuscar.Item("CantAnterior", Fila).Value, 0))
        TxtCantSaldo.Text = CDbl(IIf(IsNumeric(DGVBuscar.Item("CantSaldo", Fila).Value), DGVBuscar.Item("CantSaldo", Fila).Value, 0))
        ' The proposed progress defaults to the whole remaining balance of the location.
        TxtCantAvance.Text = TxtCantSaldo.Text
        Calcula_Total()
        ButtonGrabar.Enabled = True
    End Sub

    Private Sub Calcula_Total()
        ' Rounded to 2 decimals. Example: 3.5 × 1200 × 1 = 4200. A non-numeric quantity gives 0.
        TxtTotAvance.Text = Math.Round(CDbl(IIf(IsNumeric(TxtCantAvance.Text), TxtCantAvance.Text, 0)) * wprecio * wfactor, 2)
    End Sub

    Private Sub TxtCantAvance_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantAvance.Leave
        Calcula_Total()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Zero or non-numeric quantities are refused outright.
        If CDbl(IIf(IsNumeric(TxtCantAvance.Text), TxtCantAvance.Text, 0)) = 0 Then
            MsgBox("Debe especificar cantidad.")
            Exit Sub
        End If
        ' Going over the balance is allowed, but only after the user answers Yes.
        If CDbl(IIf(IsNumeric(TxtCantAvance.Text), TxtCantAvance.Text, 0)) > CDbl(IIf(IsNumeric(TxtCantSaldo.Text), TxtCantSaldo.Text, 0)) Then
            If MsgBox("Cantidad excede el saldo de la ubicacion. ¿ Continua ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If
        ' Recomputed so that @TotAcum below matches the quantity even if Leave has not run since
        ' the last edit.
        Calcula_Total()
        Dim CantAvance As Double = CDbl(IIf(IsNumeric(TxtCantAvance.Text), TxtCantAvance.Text, 0))
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_epdetalleubic_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' An id of 0 creates a new location row for the line.
            cmd.Parameters.Add("@IdEPDetalleUbic", SqlDbType.BigInt).Value = 0
            cmd.Parameters.Add("@IdEPDetalle", SqlDbType.BigInt).Value = wIdEPDetalle
            cmd.Parameters.Add("@GrupoUbic", SqlDbType.VarChar, 10).Value = wGrupoUbic
            cmd.Parameters.Add("@Ubicacion", SqlDbType.VarChar, 20).Value = TxtUbicacion.Text
            cmd.Parameters.Add("@precio", SqlDbType.Money).Value = wprecio
            cmd.Parameters.Add("@Factor", SqlDbType.Money).Value = wfactor
            ' As the EP's line (FormEEPagoEdit): CantAvance/TotAvance accumulated (Anterior + this payment's), CantAcum/TotAcum to pay.
            cmd.Parameters.Add("@CantAvance", SqlDbType.Money).Value = wCantAnterior + CantAvance
            cmd.Parameters.Add("@CantAnterior", SqlDbType.Money).Value = wCantAnterior
            cmd.Parameters.Add("@CantAcum", SqlDbType.Money).Value = CantAvance
            ' Example: earlier 4, this payment 3, price 1000, factor 1 gives CantAvance 7,
            ' TotAvance 7000, TotAnterior 4000 and TotAcum 3000.
            cmd.Parameters.Add("@TotAvance", SqlDbType.Money).Value = Math.Round((wCantAnterior + CantAvance) * wprecio * wfactor, 2)
            cmd.Parameters.Add("@TotAnterior", SqlDbType.Money).Value = Math.Round(wCantAnterior * wprecio * wfactor, 2)
            cmd.Parameters.Add("@TotAcum", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtTotAvance.Text), TxtTotAvance.Text, 0))
            cmd.Parameters.Add("@IdEPDetalleUbicAct", SqlDbType.BigInt).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            ' The connection is closed on the error path too, before the message, since the catch
            ' swallows the exception.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Resets the edit state and reloads after both success and failure, so a new row must be
        ' picked before saving again.
        Limpia()
        Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
