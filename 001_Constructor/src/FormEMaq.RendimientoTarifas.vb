' Computes a machine's yield from its summed consumption records and the entered readings, loads
' the selected rate line's terms and hour-band prices into the form, and handles small screen
' reactions. Leaving either reading box runs totalconsumobodega and then calcularendimiento. Each
' query uses the shared Conn, opened by Abre_Coneccion and closed by Cierra_Coneccion.
' ObtieneMAximaFechaHasta sets IngMaqMaximaFecha from the ninth column of DGVTarifas.
Option Compare Text

Imports System.Windows.Forms

Partial Public Class FormEMaq
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Yield is (initial + consumo - actual) divided by the machine's summed cantidad; for example
    ''' 100 + 50 - 30 = 120 over 60 gives 2.00.
    ''' </summary>
    Private Sub calcularendimiento()
        Dim LitrosConsumidos As Double = 0
        ' With no machine id the query is skipped, so the total stays 0, 0.00 is shown and the
        ' yield step is skipped.
        If TxtIdMaq.Text <> "" Then
            Abre_Coneccion()
            Dim SQLC As New SqlClient.SqlCommand
            SQLC.CommandText = String.Format("select sum(cantidad) total from maqconsumocab where idmaq =" & "" & Val(TxtIdMaq.Text))
            SQLC.Connection = Conn
            Dim sdr As SqlClient.SqlDataReader = SQLC.ExecuteReader()
            If sdr.Read Then
                ' SUM over no rows returns null, which is mapped to 0.
                LitrosConsumidos = IIf(DBNull.Value.Equals(sdr("total")), 0, sdr("total"))
            End If
            sdr.Close()
            Cierra_Coneccion()
        End If
        txtcantidadunidad.Text = LitrosConsumidos.ToString("N2")


        ' The LitrosConsumidos > 0 check prevents division by zero. When any check fails, the
        ' earlier values in Txtlitrosfecha and TxtRendimiento are left as they were, not cleared.
        If IsNumeric(TxtLitrosInicial.Text) And IsNumeric(TxtConsumo.Text) And IsNumeric(TxtLitroActual.Text) And LitrosConsumidos > 0 Then

            Txtlitrosfecha.Text = (CDbl(TxtLitrosInicial.Text) + CDbl(TxtConsumo.Text) - CDbl(TxtLitroActual.Text)).ToString("N2")
            ' The raw quotient is stored first, and the next line parses it back and rewrites it
            ' with two decimals.
            TxtRendimiento.Text = (CDbl(TxtLitrosInicial.Text) + CDbl(TxtConsumo.Text) - CDbl(TxtLitroActual.Text)) / LitrosConsumidos
            TxtRendimiento.Text = CDbl(TxtRendimiento.Text).ToString("N2")
        End If


    End Sub

    ''' <summary>
    ''' Handles LostFocus rather than Leave; the same pair of calls runs for the current reading
    ''' box.
    ''' </summary>
    Private Sub TxtLitrosInicial_Leave(sender As System.Object, e As System.EventArgs) Handles TxtLitrosInicial.LostFocus
        totalconsumobodega()
        calcularendimiento()
    End Sub

    Private Sub TxtLitroActual_Leave(sender As System.Object, e As System.EventArgs) Handles TxtLitroActual.LostFocus
        totalconsumobodega()
        calcularendimiento()
    End Sub

   
    Private Sub TxtNumGuiaDevol_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtNumGuiaDevol.LostFocus
        
        ' AndAlso keeps CDbl from running on non-numeric text. A nonzero guide number moves the
        ' state combo to index 2, and nothing resets it otherwise.
        If IsNumeric(TxtNumGuiaDevol.Text) AndAlso CDbl(TxtNumGuiaDevol.Text) <> 0 Then
            ComboEstadoMaq.SelectedIndex = 2
        End If
    End Sub

    Private Sub ComboTipoMaq_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboTipoMaq.SelectedIndexChanged
        ' Only the third machine type shows PanelCapa.
        If ComboTipoMaq.SelectedIndex = 2 Then
            PanelCapa.Visible = True
        Else
            PanelCapa.Visible = False
        End If
    End Sub

    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim VariableFAyuda As New FormAAyuda
        ' The shared key is set before the help form is shown.
        VELTEVIK_LlaveActual = "FormEMaq"
        VariableFAyuda.Show()
    End Sub


    Private Sub DGVTarifas_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles DGVTarifas.SelectionChanged
        ' A missing or unselected current cell exits, as does an id that Val reads as 0, including
        ' non-numeric text.
        If IsNothing(DGVTarifas.CurrentCell) Then Exit Sub
        If Not DGVTarifas.CurrentCell.Selected Then Exit Sub
        Dim IdODetalle As String = DGVTarifas.Item("IdODetalle", DGVTarifas.CurrentCell.RowIndex).Value
        If Val(IdODetalle) = 0 Then Exit Sub
        Try
            Dim Dts As New DataSet
            Dim Sqlc As SqlClient.SqlCommand

            Dim sdr As SqlClient.SqlDataReader
            Abre_Coneccion()
            Sqlc = New SqlClient.SqlCommand
            ' The id is passed as a parameter, not concatenated into the SQL.
            Sqlc.CommandText = String.Format("exec TORVEREX_compocdetMaq_editar @IdODetalle")
            Sqlc.Parameters.AddWithValue("@IdODetalle", IdODetalle)
            Sqlc.Connection = Conn
            sdr = Sqlc.ExecuteReader
            If sdr.Read Then
                ' Null columns fall back to the first entry of aTipoMinimo or aPeriodoFac, or to
                ' "No". A null minimum, days, price or overtime value is shown as 0.
                ComboTipoMinimo.Text = IIf(DBNull.Value.Equals(sdr("TipoMinimo")), aTipoMinimo(0), sdr("TipoMinimo"))
                ComboPeriodoFac.Text = IIf(DBNull.Value.Equals(sdr("PeriodoFac")), aPeriodoFac(0), sdr("PeriodoFac"))
                ComboCCombustible.Text = IIf(DBNull.Value.Equals(sdr("CCombustible")), "No", sdr("CCombustible"))
                ComboCMovilizacion.Text = IIf(DBNull.Value.Equals(sdr("CMovilizacion")), "No", sdr("CMovilizacion"))
                ComboCFlete.Text = IIf(DBNull.Value.Equals(sdr("CFlete")), "No", sdr("CFlete"))
                ComboCAlojamiento.Text = IIf(DBNull.Value.Equals(sdr("CAlojamiento")), "No", sdr("CAlojamiento"))
                ComboCColacion.Text = IIf(DBNull.Value.Equals(sdr("CColacion")), "No", sdr("CColacion"))
                ' Numeric fields go through CDbl so they can be shown with two decimals.
                TxtCantMinimo.Text = CDbl(IIf(DBNull.Value.Equals(sdr("CantMinimo")), "0", sdr("CantMinimo"))).ToString("N2")
                TxtCantMin2T.Text = CDbl(IIf(DBNull.Value.Equals(sdr("CantMin2T")), "0", sdr("CantMin2T"))).ToString("N2")
                TxtCantMin3T.Text = CDbl(IIf(DBNull.Value.Equals(sdr("CantMin3T")), "0", sdr("CantMin3T"))).ToString("N2")
                TxtDiasParaMin.Text = CDbl(IIf(DBNull.Value.Equals(sdr("DiasParaMin")), "0", sdr("DiasParaMin"))).ToString("N2")
                TxtPUSinOperador.Text = CDbl(IIf(DBNull.Value.Equals(sdr("PUSinOperador")), "0", sdr("PUSinOperador"))).ToString("N2")
                txthextra.Text = CDbl(IIf(DBNull.Value.Equals(sdr("HoraExtra")), "0", sdr("HoraExtra"))).ToString("N2")
            End If
            sdr.Close()
            Cierra_Coneccion()

            ' Conn is closed here, and DataAdapter.Fill opens a closed connection itself and
            ' closes it again afterwards. The aliases become the grid headers.
            Dim Dta As New SqlClient.SqlDataAdapter("select desde as [Hr. Desde], hasta as [Hr. Hasta], PU  from CompOCDetMaqTarif where idOdetalle=@IdODetalle", Conn)
            Dta.SelectCommand.Parameters.AddWithValue("@IdODetalle", IdODetalle)
            Dim Sqlcb As New SqlClient.SqlCommandBuilder(Dta)
            Dim DtTarifaMaQ As New DataTable
            Dta.Fill(DtTarifaMaQ)
            DataGridView1.DataSource = (DtTarifaMaQ)

            If DtTarifaMaQ.Rows.Count > 0 Then
                With DataGridView1
                    .Refresh()
                    ' Column 2 is PU, so only the price column gets the number format.
                    .Columns(2).DefaultCellStyle.Format = "##,##0.00"
                End With
            End If

        Catch ex As SqlClient.SqlException
            MsgBox(ex.Message.ToString)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The grid is sorted descending so row 0 holds the latest date, then it is sorted back to
    ''' ascending. An empty grid yields the current time minus one day.
    ''' </summary>
    Private Sub ObtieneMAximaFechaHasta()
        If DGVTarifas.Rows.Count > 0 Then
            DGVTarifas.Sort(DGVTarifas.Columns(8), System.ComponentModel.ListSortDirection.Descending)
            IngMaqMaximaFecha = CDate(DGVTarifas.Rows(0).Cells(8).Value)
            DGVTarifas.Sort(DGVTarifas.Columns(8), System.ComponentModel.ListSortDirection.Ascending)
        Else
            IngMaqMaximaFecha = DateAdd(DateInterval.Day, -1, Date.Now)
        End If
    End Sub
End Class
