' Lists the payment statements of one contract in a read-only grid and, in selection mode, returns
' the picked statement to the caller through shared globals before closing. Load copies the
' caller's mode and keys into the form, fills the approval-state filter, and then runs the first
' search. The search button can run Buscar again. Each search opens the shared connection, fills a
' new table, closes the connection and rebinds the grid.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Payment statements (EPCabeza) of the contract whose IdEPAdmin arrives in VELTEVIK_LlaveActual (its
''' number in VELTEVIK_LlaveActual2). The chosen statement goes back in VELTEVIK_varnum1 (IdEPCabeza) and
''' VELTEVIK_varnum2 (NroEP).
''' </summary>
Public Class FormBEPago
    ''' <summary>
    ''' Copy of the caller's mode, taken at load, so this form keeps its behaviour if the shared
    ''' global changes afterwards.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormBEPago_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBEPago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val turns a missing or non-numeric key into 0, and the box shows the number, e.g. "15"
        ' shows as 15. Both boxes are locked, so the search key cannot be edited here.
        TxtIdEPAdmin.Text = Val(VELTEVIK_LlaveActual & "")
        TxtNroContrato.Text = VELTEVIK_LlaveActual2 & ""
        TxtIdEPAdmin.Enabled = False
        TxtNroContrato.Enabled = False
        ComboEstadoAprobado.Items.Clear()
        ' The blank first entry is selected below, so the first search sends an empty
        ' EstadoAprobado. The three approval states follow it in the order of aEstadoAprobado.
        ComboEstadoAprobado.Items.Add("")
        For i As Integer = 0 To 2
            ComboEstadoAprobado.Items.Add(aEstadoAprobado(i))
        Next
        ComboEstadoAprobado.SelectedIndex = 0
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        ' A zero key only shows a warning. The search still runs, with IdEPAdmin 0.
        If Val(TxtIdEPAdmin.Text) = 0 Then
            MsgBox("Debe seleccionar Contrato.")
        End If
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' The date range and the empty string are fixed in the command text; only the contract id
        ' and the approval filter come from the form. The grid generates its columns from this
        ' result, so the result must contain IdEPCabeza and NroEP for Seleccionar to read.
        Dim Da As New SqlDataAdapter("exec TORVEREX_epCabeza_buscar @IdEPAdmin,'01/01/2000','01/01/2090','',@EstadoAprobado", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@IdEPAdmin", Val(TxtIdEPAdmin.Text))
        Da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        Dim Dt As New DataTable
        Try
            Da.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Dt
        DGVBuscar.Refresh()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then Seleccionar()
    End Sub

    Private Sub Seleccionar()
        ' With no current cell, or one that is not highlighted, nothing is written, so the
        ' caller's globals keep their earlier values.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        ' Val on the cell text maps an empty cell to 0.
        VELTEVIK_varnum1 = Val(DGVBuscar.Item("IdEPCabeza", Fila).Value.ToString)
        VELTEVIK_varnum2 = Val(DGVBuscar.Item("NroEP", Fila).Value.ToString)
        Me.Close()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
