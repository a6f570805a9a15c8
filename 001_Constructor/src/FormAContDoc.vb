' Loads the pending auxiliary book documents for the year and month held in globals, and shows
' them in a read-only grid bound through a BindingSource. KeyBuscar holds the id of the last
' edited or approved row, so that each reload by Buscar can select that row again and scroll to
' it. Editar opens an editor chosen by country as a modal dialog and reloads the list once the
' dialog closes. Approval stamps today's date on the first of the four slots whose user matches
' the current user, ignoring case, and saves all four users and dates. Only after that save
' succeeds does it change the document status, email the approvers and reload the list.
Option Compare Text
Imports System.Data.SqlClient

''' <summary>
''' Approval of auxiliary book documents (ContLibroCabeza) of the year and month handed in
''' VELTEVIK_varnum1 and VELTEVIK_varnum2. The list holds the documents waiting for the current user;
''' Aprobar stamps today's date on the user's approver slot, like the other approval screens.
''' </summary>
Public Class FormAContDoc
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the row to select again after a reload. Zero means there is no row to restore.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormAContDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormAContDoc_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        ' Val turns a blank or non-numeric global into 0. For example, Val("2024x") gives 2024.
        TxtAno.Text = Val(VELTEVIK_varnum1 & "")
        TxtMes.Text = Val(VELTEVIK_varnum2 & "")
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' The call passes its arguments by position. The empty strings and the 0 fill the
        ' procedure's other positions, and only the client, company, year, month and user are
        ' bound.
        Dim Da As New SqlDataAdapter("exec TORVEREX_contlibrocabeza_Aprobar @Cliente,@Empresa,'',@Ano,@Mes,'','',0,'','',@Usuario", Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Da.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        Da.SelectCommand.Parameters.AddWithValue("@Mes", Val(TxtMes.Text))
        Da.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
        Dim Bs As New BindingSource()
        Dim Dt As New DataTable
        Try
            Da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The connection is closed even when Fill fails. In that case the grid is bound to a
        ' BindingSource with no data.
        Cierra_Coneccion()
        DGVBuscar.DataSource = Bs
        If KeyBuscar <> 0 Then
            ' Find returns -1 when the id is not in the reloaded list, and then no row is selected
            ' again.
            Dim pos As Integer = Bs.Find("IdLibroCabeza", KeyBuscar)
            If pos >= 0 Then
                Bs.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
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
        Dim fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim Formed As Form
        If VELTEVIK_Pais.ToUpper = "CHILE" Then
            Formed = New FormEContDoc2
        Else
            Formed = New FormEContDoc2M
        End If
        VELTEVIK_AccionActual = "Editar"
        ' The globals are set before ShowDialog. KeyBuscar keeps the same id so that the reload
        ' after the dialog lands on this row.
        VELTEVIK_LlaveActual = DGVBuscar("IdLibroCabeza", fila).Value
        KeyBuscar = DGVBuscar("IdLibroCabeza", fila).Value
        VELTEVIK_LlaveActual2 = DGVBuscar("TipoLibro", fila).Value & ""
        Formed.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonAprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobar.Click
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim hoy As String = FormatDateTime(Now(), DateFormat.ShortDate)
        ' Appending "" turns a DBNull cell into empty text, so the comparison with the user cannot
        ' throw.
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
        Dim lID As Long = DGVBuscar.Item("IdLibroCabeza", fila).Value
        Dim lNumero As String = lID.ToString
        Try
            Abre_Coneccion(False)
            Dim comm As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            comm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            comm.Parameters.AddWithValue("@tipodoc", "Libro Cont.")
            comm.Parameters.AddWithValue("@nrodoc", lID)
            ' This loop reads the dates back from the grid, so the stamp made above must come
            ' first, or the old date would be sent.
            For i As Integer = 1 To 4
                comm.Parameters.AddWithValue("@usuario" & i, DGVBuscar.Item("Usuario" & i, fila).Value & "")
                comm.Parameters.AddWithValue("@fecha" & i, DGVBuscar.Item("Fecha" & i, fila).Value & "")
            Next
            comm.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            ' The connection is closed on both paths. Exit Sub then skips the status change and
            ' email, so these run only after a successful save.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, "Libro Cont.", lID, aEstadoAprobado(2), "Libro Cont.", lNumero)
        Envia_Email_Aprobadores(VELTEVIK_Obra, "Libro Cont.", "Libro Cont.", lNumero, lID)
        ' The reload selects the approved row again if the procedure still lists it.
        KeyBuscar = lID
        Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
