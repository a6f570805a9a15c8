' Lists the subcontracts of one site, filtered by the site code in TxtObra and a name in
' TxtNombre. A row can be opened for editing in FormEEPRetencion. Load takes the site, its label
' and an optional IdEPAdmin to show from the shared values, then calls Buscar. Editar sets the
' shared values for the edit screen and waits for it to close. It then restores the shared action
' and reloads, keeping the edited row in view through KeyBuscar.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Subcontracts of a site (EPAdminCabeza) with their retentions. Editar opens FormEEPRetencion with the
''' IdEPAdmin in VELTEVIK_LlaveActual and the contract currency in VELTEVIK_LlaveActual2.
''' </summary>
Public Class FormBRetenciones
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdEPAdmin to reposition on after each Buscar; 0 means no row is sought.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormBRetenciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRetenciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' An empty or non-numeric VELTEVIK_LlaveActual gives Val = 0, so no row is sought.
        KeyBuscar = Val(VELTEVIK_LlaveActual & "")
        ' The site label is replaced only when a caption is given in VELTEVIK_NombreCR.
        If VELTEVIK_NombreCR & "" <> "" Then LblTxtObra.Text = VELTEVIK_NombreCR
        TxtObra.Text = VELTEVIK_Obra & ""
        TxtNombre.Text = ""
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim adaptador As New SqlDataAdapter("exec TORVEREX_epadmincabeza_buscar @cliente,@empresa,@obra,@desde,@hasta,@nombre,@especialidad,@estado,@estadoAprobado", Conn)
        ' If(x, "") sends "" when the shared value is Nothing.
        adaptador.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@obra", TxtObra.Text)
        ' The date range is fixed wide, and specialty and both states are left empty. Only site
        ' and name narrow the search from this screen.
        adaptador.SelectCommand.Parameters.AddWithValue("@desde", "01/01/2000")
        adaptador.SelectCommand.Parameters.AddWithValue("@hasta", "01/01/2090")
        adaptador.SelectCommand.Parameters.AddWithValue("@nombre", TxtNombre.Text)
        adaptador.SelectCommand.Parameters.AddWithValue("@especialidad", "")
        adaptador.SelectCommand.Parameters.AddWithValue("@estado", "")
        adaptador.SelectCommand.Parameters.AddWithValue("@estadoAprobado", "")
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            adaptador.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        If KeyBuscar <> 0 Then
            ' Find returns -1 when the id is not in the list, and the current row is then left as
            ' it was.
            Dim pos As Integer = bs.Find("IdEPAdmin", KeyBuscar)
            If pos >= 0 Then
                bs.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
        DGVBuscar.Refresh()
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
        ' With full-row selection, a selected current cell means its whole row is selected. A
        ' current cell left unselected is refused like no cell at all.
        If IsNothing(DGVBuscar.CurrentCell) OrElse Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim f As New FormEEPRetencion
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar.Item("IdEPAdmin", Fila).Value
        VELTEVIK_LlaveActual2 = DGVBuscar.Item("Moneda", Fila).Value & ""
        ' Kept so that the Buscar after the dialog returns to this row.
        KeyBuscar = DGVBuscar.Item("IdEPAdmin", Fila).Value
        ' ShowDialog blocks until the edit screen closes. Only then is the shared action restored
        ' and the list reloaded.
        f.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
        Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
