' Shows the budget-item starts of one site's working budget, filtered by approval state, and opens
' any of them for editing. The site is chosen from the sites listed for the user. Buscar first
' calls Busca_Ppto to turn the chosen site into the working budget id kept in IdPPto. It then
' fills the grid with that id and the state filter. Editar passes the row's four keys through the
' shared values and reloads after the edit screen closes.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Lists the budget-item starts of a site's working budget with their approval state.
''' </summary>
Public Class FormBInicioPartidaVerEstado
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Working budget of the site in ComboObra; 0 when there is none.
    ''' </summary>
    Dim IdPPto As Long

    Private Sub FormBInicioPartidaVerEstado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBInicioPartidaVerEstado_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ComboEstadoAprobado.Items.Clear()
        ' The blank first entry, selected at load, sends an empty state to the search; the four
        ' entries of aEstadoAprobado follow it.
        ComboEstadoAprobado.Items.Add("")
        For i As Integer = 0 To 3
            ComboEstadoAprobado.Items.Add(aEstadoAprobado(i))
        Next
        ComboEstadoAprobado.SelectedIndex = 0
        ' The site list is bound before the shared site is written to Text, so the combo can match
        ' it to an entry.
        Llena_Obras()
        ComboObra.Text = VELTEVIK_Obra
        Buscar()
    End Sub

    Private Sub Llena_Obras()
        Dim ds As New DataSet
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_admin_usuariosempobras_Llena @Cliente,@Usuario,@Empresa", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(ds, "obras")
        ComboObra.DataSource = ds.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        Cierra_Coneccion()
    End Sub

    Private Sub Busca_Ppto()
        IdPPto = 0
        ' IdPPto is cleared first, so an empty site, a site not found or a null IdPptoTrabajo all
        ' leave 0 for Buscar to send.
        If ComboObra.Text = "" Then Exit Sub
        Abre_Coneccion(False)
        Dim Cm As New SqlCommand("exec TORVEREX_mobras_editar @Cliente,@Empresa,@Obra", Conn)
        Cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cm.Parameters.AddWithValue("@Obra", ComboObra.Text)
        Dim Dr As SqlDataReader = Cm.ExecuteReader
        If Dr.Read Then
            IdPPto = IIf(DBNull.Value.Equals(Dr("IdPptoTrabajo")), 0, Dr("IdPptoTrabajo"))
        End If
        Dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Buscar()
        Busca_Ppto()
        Abre_Coneccion(False)
        ' Busca_Ppto has already closed its own connection, so this search opens a fresh one.
        Dim Da As New SqlDataAdapter("exec TORVEREX_InicioPartida_VerEstado @Cliente,@Empresa,@IdPpto,@EstadoAprobado", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Da.SelectCommand.Parameters.AddWithValue("@IdPpto", IdPPto)
        Da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        Dim Dt As New DataTable
        Try
            Da.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' After a failed Fill the grid is bound to an empty table.
        DGVBuscar.DataSource = Dt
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
        ' Without a current cell, as on an empty grid, nothing opens; the keys then come from the
        ' IdPpto, Partida, CodigoArea and IdDet cells of the current row.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim Form As New FormEInicioPartida
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar("IdPpto", fila).Value
        VELTEVIK_LlaveActual2 = DGVBuscar("Partida", fila).Value
        VELTEVIK_LlaveActual3 = DGVBuscar("CodigoArea", fila).Value
        VELTEVIK_LlaveActual4 = DGVBuscar("IdDet", fila).Value
        Form.ShowDialog()
        ' Reloads after the dialog closes, so the list shows whatever the edit screen saved,
        ' including a changed state.
        Buscar()
    End Sub
End Class
