' Lists the budget-item starts awaiting approval for the chosen site and lets the user open one in
' an edit dialog or approve it. Load fills the site combo with the sites the user may see, sets
' the shared site, then calls Buscar. Buscar first resolves the site's working budget id through
' Busca_Ppto and then fills the grid with it. KeyBuscar carries the IdPar of the last edited or
' approved row across a reload, so Buscar can bring that row back into view. Option Compare Text
' makes the approver-name tests ignore case.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Approval of budget-item starts (Inic.Partida) of one site, the same flow as the Inic.Partida
''' rows of FormADocumentosTodos.
''' </summary>
Public Class FormAInicioPartida
    Public MOD_AccionActual As String
    Public KeyBuscar As Long
    ''' <summary>
    ''' Working budget id of the site in ComboObra, or 0 when no site is chosen or the site has
    ''' none; Buscar passes it to the list query.
    ''' </summary>
    Dim IdPPto As Long

    Private Sub FormAInicioPartida_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormAInicioPartida_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Starting at 0 means the first Buscar does not try to reposition the grid.
        KeyBuscar = 0
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Llena_Obras()
        ' The site text is set only after Llena_Obras has bound the combo to the loaded sites.
        ComboObra.Text = VELTEVIK_Obra
        Buscar()
    End Sub

    Private Sub Llena_Obras()
        Dim ds As New DataSet
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_admin_usuariosempobras_Llena @Cliente,@Usuario,@Empresa", Conn)
        ' Appending "" turns a Nothing shared value into an empty string, so the parameter is not
        ' left without a value.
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
        ' Exiting here leaves IdPPto at 0, which Buscar still sends to the list query.
        If ComboObra.Text = "" Then Exit Sub
        Abre_Coneccion(False)
        Dim Cm As New SqlCommand("exec TORVEREX_mobras_editar @Cliente,@Empresa,@Obra", Conn)
        Cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cm.Parameters.AddWithValue("@Obra", ComboObra.Text)
        Dim Dr As SqlDataReader = Cm.ExecuteReader
        If Dr.Read Then
            ' Only the first row returned is read, and a null IdPptoTrabajo becomes 0.
            IdPPto = IIf(DBNull.Value.Equals(Dr("IdPptoTrabajo")), 0, Dr("IdPptoTrabajo"))
        End If
        Dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Buscar()
        Busca_Ppto()
        Abre_Coneccion(False)
        ' The three empty literals fill positional parameters of the procedure between @IdPpto and
        ' @Usuario.
        Dim Da As New SqlDataAdapter("exec TORVEREX_InicioPartida_Aprobar @Cliente,@Empresa,@IdPpto,'','','',@Usuario", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Da.SelectCommand.Parameters.AddWithValue("@IdPpto", IdPPto)
        Da.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        Dim Bs As New BindingSource()
        Dim Dt As New DataTable
        Try
            Da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Bs
        ' Bs.Find searches the IdPar column for the remembered key; when the row is no longer
        ' listed it returns -1 and the position is left as it is.
        If KeyBuscar <> 0 Then
            Dim pos As Integer = Bs.Find("IdPar", KeyBuscar)
            If pos >= 0 Then
                Bs.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ComboObra_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboObra.SelectionChangeCommitted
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
        Dim fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim Form As New FormEInicioPartida
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar("IdPpto", fila).Value
        ' KeyBuscar is set before the modal dialog, so the Buscar after it returns to the same
        ' row.
        KeyBuscar = DGVBuscar("IdPar", fila).Value
        VELTEVIK_LlaveActual2 = DGVBuscar("Partida", fila).Value
        VELTEVIK_LlaveActual3 = DGVBuscar("CodigoArea", fila).Value
        VELTEVIK_LlaveActual4 = DGVBuscar("IdDet", fila).Value
        Form.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonAprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobar.Click
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim fila As Integer = DGVBuscar.CurrentCell.RowIndex
        ' The signed-in user must be one of the four approvers of the row; the date goes in his slot.
        Dim hoy As String = FormatDateTime(Now(), DateFormat.ShortDate)
        ' Appending "" turns a DBNull user cell into an empty string for the comparison; only the
        ' first matching slot gets today's date.
        If DGVBuscar.Item("Usuario1", fila).Value & "" = VELTEVIK_Usuario Then
            DGVBuscar.Item("Fecha1", fila).Value = hoy
        ElseIf DGVBuscar.Item("Usuario2", fila).Value & "" = VELTEVIK_Usuario Then
            DGVBuscar.Item("Fecha2", fila).Value = hoy
        ElseIf DGVBuscar.Item("Usuario3", fila).Value & "" = VELTEVIK_Usuario Then
            DGVBuscar.Item("Fecha3", fila).Value = hoy
        ElseIf DGVBuscar.Item("Usuario4", fila).Value & "" = VELTEVIK_Usuario Then
            DGVBuscar.Item("Fecha4", fila).Value = hoy
        Else
            MsgBox("Atención. Debe usar opción Aprobador maestro. No se puede continuar ")
            Exit Sub
        End If
        ' The key and item are read before any reload, so they come from the row that was just
        ' stamped.
        Dim VIdPar As Long = DGVBuscar.Item("IdPar", fila).Value
        Dim VPartida As String = DGVBuscar.Item("Partida", fila).Value.ToString
        Try
            Abre_Coneccion(False)
            Dim comm As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            comm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            comm.Parameters.AddWithValue("@tipodoc", "Inic.Partida")
            comm.Parameters.AddWithValue("@nrodoc", VIdPar)
            ' Every slot is sent, so the other approvers keep their earlier dates; each value goes
            ' as a string through AddWithValue.
            For i As Integer = 1 To 4
                comm.Parameters.AddWithValue("@usuario" & i, DGVBuscar.Item("Usuario" & i, fila).Value & "")
                comm.Parameters.AddWithValue("@fecha" & i, DGVBuscar.Item("Fecha" & i, fila).Value & "")
            Next
            comm.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        ' The status change and the e-mail run only after the save succeeded, because the Catch
        ' exits the method.
        Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, ComboObra.Text, "Inic.Partida", VIdPar, aEstadoAprobado(2), "Inic.Partida", VPartida)
        Envia_Email_Aprobadores(ComboObra.Text, "Inic.Partida", "Inic.Partida", VPartida, VIdPar)
        ' Remembering the approved key makes the reload bring the same row back into view.
        KeyBuscar = VIdPar
        Buscar()
    End Sub
End Class
