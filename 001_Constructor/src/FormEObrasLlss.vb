' Shows the grid of assignments for the site and drives the edit form through the shared VELTEVIK_
' globals. Nuevo and Editar set the action, site and row key before opening FormEObrasLlssEdit,
' and each path ends by calling Buscar again. KeyBuscar carries the key of the last edited row
' across that refresh, so the same row stays selected.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Lists the labour-charge (leyes sociales) assignments of a site (VELTEVIK_LlaveActual = Obra);
''' each one is edited in FormEObrasLlssEdit and removed with TORVEREX_mobrasllss_Eliminar.
''' </summary>
Public Class FormEObrasLlss
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Zero means there is no row to reselect; Editar sets it and Eliminar clears it.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormEObrasLlss_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEObrasLlss_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtObra.Text = VELTEVIK_LlaveActual & ""
        TxtObra.ReadOnly = True
        KeyBuscar = 0
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        Me.Text = "Parametrizacion de Leyes Sociales de " & VELTEVIK_NombreCR.Trim
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_mobrasllss_buscar @Cliente,@Empresa,@Obra", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", TxtObra.Text)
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
        ' bs.Find returns -1 when the key is no longer in the results, e.g. after the row was
        ' removed elsewhere, and in that case the grid keeps its first row.
        If KeyBuscar <> 0 Then
            Dim pos As Integer = bs.Find("IdObraLlss", KeyBuscar)
            If pos >= 0 Then
                bs.Position = pos
                ' Scrolling as well as positioning keeps the reselected row in view in a long
                ' list.
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Dim f As New FormEObrasLlssEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = TxtObra.Text
        ' A key of 0 tells the edit form this is a new assignment. KeyBuscar is left unchanged, so
        ' the last edited row is reselected after the refresh.
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub

    Private Sub Editar()
        If IsNothing(DGVBuscar.CurrentRow) Then Exit Sub
        Dim f As New FormEObrasLlssEdit
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtObra.Text
        VELTEVIK_LlaveActual2 = DGVBuscar.CurrentRow.Cells("IdObraLlss").Value
        ' Saved before the dialog so that the Buscar which follows can find this row again by
        ' IdObraLlss.
        KeyBuscar = DGVBuscar.CurrentRow.Cells("IdObraLlss").Value
        f.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If IsNothing(DGVBuscar.CurrentRow) Then Exit Sub
        If MsgBox("¿ Esta seguro de eliminar el registro ?", vbYesNo) = vbNo Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_mobrasllss_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdObraLlss", SqlDbType.BigInt).Value = DGVBuscar.CurrentRow.Cells("IdObraLlss").Value
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Cleared because the deleted key can no longer be found.
        KeyBuscar = 0
        Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
