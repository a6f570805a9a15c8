Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Purchase documents of a month that carry a detraction (ContLibroCabeza), where the deposit voucher
''' (constancia) number and date are recorded for the chosen document.
''' </summary>
Public Class FormBContDetrae
    ''' <summary>
    ''' Holds the IdLibroCabeza of the last saved document. Buscar uses it to reposition the grid
    ''' after a reload, and 0 means no row is reselected.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormBContDetrae_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBContDetrae_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyBuscar = 0
        ' The filter starts at the year and month of VELTEVIK_Fecha, so a date in March sets Mes
        ' to 3.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtMes.Text = Month(VELTEVIK_Fecha)
        ComboVer.Items.Clear()
        ComboVer.Items.Add("Pendientes")
        ComboVer.Items.Add("Todos")
        ComboVer.SelectedIndex = 0
        TxtNroConstancia.Text = ""
        DtpFechaConstancia.Value = VELTEVIK_Fecha
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        If Not Valida_Usuario("H44", 3) Then
            ButtonGrabar.Enabled = False
        End If
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_contlibrocabeza_BuscarDetrae @Cliente,@Empresa,@Ano,@Mes,@Ver", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        da.SelectCommand.Parameters.AddWithValue("@Mes", Val(TxtMes.Text))
        da.SelectCommand.Parameters.AddWithValue("@Ver", ComboVer.Text)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        If KeyBuscar <> 0 Then
            ' Find returns -1 when the saved id is not among the reloaded rows, and then no row is
            ' forced.
            Dim pos As Integer = bs.Find("IdLibroCabeza", KeyBuscar)
            If pos >= 0 Then
                bs.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
        DGVBuscar.Refresh()
    End Sub

    Private Sub DGVBuscar_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.SelectionChanged
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        ' A DBNull cell gives "" through ToString, so a document without a voucher clears the
        ' number box.
        TxtNroConstancia.Text = DGVBuscar.Item("NroConstancia", Fila).Value.ToString
        ' The picker changes only when the cell holds a date, so a blank voucher date leaves the
        ' previous row's date in place, ready to be saved with this row.
        If IsDate(DGVBuscar.Item("FechaConstancia", Fila).Value) Then
            DtpFechaConstancia.Value = CDate(DGVBuscar.Item("FechaConstancia", Fila).Value)
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Both checks are needed, because CurrentCell can exist while no row is selected.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        If TxtNroConstancia.Text.Trim = "" Then
            MsgBox("Debe ingresar Nº de Constancia.")
            Return
        End If
        ' The id is stored before saving so that the Buscar called after the update can scroll
        ' back to this row.
        KeyBuscar = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_contlibrocabeza_GrabarDetrae", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdLibroCabeza", SqlDbType.BigInt).Value = KeyBuscar
            cmd.Parameters.Add("@NroConstancia", SqlDbType.VarChar, 30).Value = TxtNroConstancia.Text.Trim
            ' Only the date part is sent, so the picker's time of day is dropped.
            cmd.Parameters.Add("@FechaConstancia", SqlDbType.DateTime).Value = DtpFechaConstancia.Value.Date
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            Buscar()
        Catch ex As Exception
            ' Cierra_Coneccion is repeated here because an exception skips the call inside the
            ' Try.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
