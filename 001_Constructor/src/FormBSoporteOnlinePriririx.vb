' Lists support requests from the support database for the support desk, filtered by client,
' company and state typed or chosen on screen. Load clears the filters, fills the state list and
' runs Buscar. Editar opens FormESoporte as a modal dialog on the current row. Afterwards it
' restores the shared action and calls Buscar again, and KeyBuscar brings the edited request back
' into view.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Support desk view of the support requests of every client (support database, table Soporte), with
''' optional client, company and state filters. Editar opens FormESoporte on the chosen request.
''' </summary>
Public Class FormBSoporteOnlinePriririx
    Public MOD_AccionActual As String
    Public KeyBuscar As String

    Private Sub FormBSoporteOnlinePriririx_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBSoporteOnlinePriririx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        TxtCliente.Text = ""
        TxtEmpresa.Text = ""
        ComboEstado.Items.Clear()
        ' The empty first entry lets an empty state be sent. Index 1 starts the list on "Abierto".
        ComboEstado.Items.AddRange(New Object() {"", "Abierto", "Cerrado"})
        ComboEstado.SelectedIndex = 1
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Abre_Coneccion_Soporte()
        Dim da As New SqlDataAdapter("exec TORVEREX_Soporte_Buscar @Cliente,@Empresa,@Usuario,@Estado", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", TxtCliente.Text)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", TxtEmpresa.Text)
        ' An empty user is always sent, so the list is never narrowed to one user here.
        da.SelectCommand.Parameters.AddWithValue("@Usuario", "")
        da.SelectCommand.Parameters.AddWithValue("@Estado", ComboEstado.Text)
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' Both sides of And are evaluated, which is harmless because Contains never fails.
        If KeyBuscar <> "" And dt.Columns.Contains("IdSoporte") Then
            Dim Pos As Integer = bs.Find("IdSoporte", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
        ' An empty or failed search leaves Editar disabled.
        ButtonEditar.Enabled = (dt.Rows.Count > 0)
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    Private Sub Editar()
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim F As New FormESoporte
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar.Item("IdSoporte", DGVBuscar.CurrentCell.RowIndex).Value
        KeyBuscar = DGVBuscar.Item("IdSoporte", DGVBuscar.CurrentCell.RowIndex).Value & ""
        F.ShowDialog()
        ' ShowDialog has returned by now, so the shared action is put back before the reload shows
        ' the changes.
        VELTEVIK_AccionActual = MOD_AccionActual
        Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
