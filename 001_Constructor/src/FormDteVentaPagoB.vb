' Lists the payments of one electronic sales document, shows their sum and drives the payment
' editor. Each button sets the VELTEVIK_ globals that FormDTEVentaPagoE reads at load, opens the
' editor modally and then reloads the grid. KeyBuscar remembers the edited payment id so
' Llena_Pagos can put the grid back on that row after reloading, and it is reset to 0 after a
' delete. The document total is read from the header only when a new payment is started.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Payments of an electronic sales document whose IdDTECabeza arrives in VELTEVIK_LlaveActual (table
''' FEVentaPago, kind "Dt"). Nuevo and Editar open FormDTEVentaPagoE.
''' </summary>
Public Class FormDteVentaPagoB
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the payment to reselect after a reload; 0 means no reselection.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormDteVentaPagoB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormDteVentaPagoB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdDTECabeza.Text = Val(VELTEVIK_LlaveActual & "")
        TxtIdDTECabeza.Enabled = False
        TxtTotal.Enabled = False
        KeyBuscar = 0
        DGVPago.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVPago.MultiSelect = False
        Llena_Pagos()
    End Sub

    Private Sub Llena_Pagos()
        Abre_Coneccion(False)
        ' The kind is fixed as 'Dt' in the call, matching the LlaveActual2 value the buttons hand
        ' to the editor.
        Dim SDA As New SqlDataAdapter("exec TORVEREX_FEVentaPago_buscar @Cliente,@Empresa,@IdCabeza,'Dt'", Conn)
        SDA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        SDA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        SDA.SelectCommand.Parameters.AddWithValue("@IdCabeza", Val(TxtIdDTECabeza.Text))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            SDA.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The grid is bound even when the fill failed, in which case it shows an empty table.
        Cierra_Coneccion()
        DGVPago.DataSource = bs
        Dim Total As Double = 0
        For Each Fila As DataRow In dt.Rows
            ' Sums MontoCredito only when the result has that column. For example, 1000 and 2500.4
            ' sum to 3500.4, which N0 shows as 3,500 with the current culture's separator.
            If dt.Columns.Contains("MontoCredito") Then Total += Val(Fila("MontoCredito").ToString)
        Next
        TxtTotal.Text = Total.ToString("N0")
        If KeyBuscar <> 0 Then
            ' Find searches the IdDetalle1 column of the bound table; if the row is gone, pos is
            ' -1 and the grid stays at its default position.
            Dim pos As Integer = bs.Find("IdDetalle1", KeyBuscar)
            If pos >= 0 Then bs.Position = pos
        End If
    End Sub

    ''' <summary>
    ''' The document total, offered as the amount of a new payment.
    ''' </summary>
    Private Function Total_Documento() As Double
        Dim Total As Double = 0
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_FEVentadoccabeza_Editar @Cliente, @Empresa, @IdDTECabeza", Conn)
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@IdDTECabeza", Val(TxtIdDTECabeza.Text))
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
            ' A null MntTotal gives 0, and a missing header row leaves the total at 0 as well.
            Total = Val(IIf(DBNull.Value.Equals(dr.Item("MntTotal")), 0, dr.Item("MntTotal")).ToString)
        End If
        dr.Close()
        Cierra_Coneccion()
        Return Total
    End Function

    Private Sub ButtonNuevoPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoPago.Click
        Dim f As New FormDTEVentaPagoE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Dt"
        ' The editor reads these at load: id 0 marks a new payment, varnum1 is the header and
        ' varnum2 the proposed amount.
        VELTEVIK_varnum1 = Val(TxtIdDTECabeza.Text)
        VELTEVIK_varnum2 = Total_Documento()
        f.ShowDialog()
        Llena_Pagos()
    End Sub

    Private Sub ButtonEditarPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarPago.Click
        ' A selected current cell is required; with full-row selection this means a row is
        ' selected.
        If IsNothing(DGVPago.CurrentCell) OrElse Not DGVPago.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        Dim f As New FormDTEVentaPagoE
        ' Remembered so the reload after the editor closes reselects the same row.
        KeyBuscar = DGVPago.Item("IdDetalle1", DGVPago.CurrentCell.RowIndex).Value
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = KeyBuscar
        VELTEVIK_LlaveActual2 = "Dt"
        f.ShowDialog()
        Llena_Pagos()
    End Sub

    Private Sub ButtonEliminarPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarPago.Click
        If IsNothing(DGVPago.CurrentCell) OrElse Not DGVPago.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_FEVentaPago_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdDTEDetalle", SqlDbType.BigInt).Value = DGVPago.Item("IdDetalle1", DGVPago.CurrentCell.RowIndex).Value
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The deleted row no longer exists, so no reselection is attempted; this runs whether or
        ' not the delete succeeded.
        KeyBuscar = 0
        Llena_Pagos()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
