' Lists support requests from the support database by state, for every user or for the current
' user only. New and edited requests are opened in FormESoporte as a modal dialog. The list is not
' reloaded inside Nuevo or Editar. Instead Buscar runs each time the form is activated, which
' happens on first display and again when a dialog closes. KeyBuscar keeps the last edited request
' in view across these reloads.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBSoporte

    Public MOD_AccionActual As String
    ' "Usuario": only the requests of the current user are listed.
    Public MOD_LlaveActual2 As Object
    Public KeyBuscar As String

    ''' <summary>
    ''' Runs again after the FormESoporte dialog closes, so new or edited requests appear.
    ''' </summary>
    Private Sub FormBSoporte_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Load has already run when the first Activated arrives, so ComboEstado has its first
        ' state selected before Buscar reads it.
        Buscar()
    End Sub

    Private Sub FormBSoporte_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBSoporte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        KeyBuscar = ""
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' Selecting the first state here gives the first Buscar, run from Activated, its state
        ' filter.
        ComboEstado.SelectedIndex = 0
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Dim F As New FormESoporte
        VELTEVIK_AccionActual = "Nuevo"
        ' A key of 0 tells FormESoporte there is no existing request. The reload after the dialog
        ' comes from Activated.
        VELTEVIK_LlaveActual = 0
        F.ShowDialog()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    Private Sub Editar()
        Dim F As New FormESoporte
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdSoporte", DGVBuscar.CurrentCell.RowIndex).Value
            ' Stored as text so that the Buscar run on reactivation can find and show this
            ' request.
            KeyBuscar = DGVBuscar.Item("IdSoporte", DGVBuscar.CurrentCell.RowIndex).Value & ""
            F.ShowDialog()
        End If
    End Sub

    Private Sub Buscar()
        Dim da As SqlDataAdapter
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Dim Pos As Integer
        ' Support requests live in the support database.
        Abre_Coneccion_Soporte()
        da = New SqlDataAdapter("exec TORVEREX_Soporte_Buscar @Cliente,@Empresa,@Usuario,@Estado", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' The check is case-insensitive under Option Compare Text, and a Nothing MOD_LlaveActual2
        ' becomes "" and fails it. In that case an empty user is sent.
        da.SelectCommand.Parameters.AddWithValue("@Usuario", If(MOD_LlaveActual2 & "" = "Usuario", If(VELTEVIK_Usuario, ""), ""))
        da.SelectCommand.Parameters.AddWithValue("@Estado", ComboEstado.Text)
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        If KeyBuscar <> "" And dt.Columns.Contains("IdSoporte") Then
            Pos = bs.Find("IdSoporte", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
        ' Editing is offered only when rows were found, so a failed or empty search disables it.
        ButtonEditar.Enabled = (dt.Rows.Count > 0)
    End Sub
End Class
