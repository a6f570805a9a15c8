' Lists the Gantt chart headers of a site in a read-only, single-row grid and opens the header or
' chart dialogs from it. Load copies the shared site and action into the form and fills the grid
' through Buscar. Each button sets the shared action and key globals, shows a modal dialog, then
' calls Buscar again. KeyBuscar keeps the last opened IdGan so the refreshed grid reselects and
' scrolls back to that row.
Option Compare Text
''' <summary>
''' Lists the Gantt charts of the current site. Editar opens the header (FormGanECabeza), Carta the
''' chart itself (FormGanEditar); both take the IdGan in VELTEVIK_LlaveActual.
''' </summary>
Public Class FormGanBuscar
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdGan of the row last opened; 0 means no row is reselected after a refresh.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormGanBuscar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormGanBuscar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        TxtObra.Text = VELTEVIK_Obra
        TxtDescripcion.Text = ""
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion()
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_Gan_Cabeza_Buscar @Cliente,@Empresa,@Obra,@Descripcion", Conn)
        ' Appending "" turns a Nothing value into an empty string, so all four parameters always
        ' carry a value.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", TxtObra.Text & "")
        da.SelectCommand.Parameters.AddWithValue("@Descripcion", TxtDescripcion.Text & "")
        Dim bs As New BindingSource
        Dim dt As New DataTable
        ' If the fill fails, the error is shown, the grid is bound to a source with no data and
        ' the connection is still closed.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        If KeyBuscar <> 0 Then
            ' Find returns -1 when that IdGan is no longer among the results, and the grid then
            ' stays on its first row.
            Dim pos As Integer = bs.Find("IdGan", KeyBuscar)
            If pos >= 0 Then
                bs.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A new header needs a current site.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar " & VELTEVIK_NombreCR.Trim)
            Exit Sub
        End If
        Dim f As New FormGanECabeza
        VELTEVIK_AccionActual = "Nuevo"
        ' Key 0 marks a new header. KeyBuscar is left as it was, so the refresh reselects the
        ' previous row.
        VELTEVIK_LlaveActual = 0
        f.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If IsNothing(DGVBuscar.CurrentRow) Then Exit Sub
        Dim f As New FormGanECabeza
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar.CurrentRow.Cells("IdGan").Value
        KeyBuscar = DGVBuscar.CurrentRow.Cells("IdGan").Value
        f.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonCarta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCarta.Click
        Carta()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Carta()
    End Sub

    ''' <summary>
    ''' Shared by the button and the grid double-click.
    ''' </summary>
    Private Sub Carta()
        If IsNothing(DGVBuscar.CurrentRow) Then Exit Sub
        Dim f As New FormGanEditar
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar.CurrentRow.Cells("IdGan").Value
        KeyBuscar = DGVBuscar.CurrentRow.Cells("IdGan").Value
        f.ShowDialog()
        Buscar()
    End Sub
End Class
