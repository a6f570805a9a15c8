' Loads the document types of the country in TxtPais into a grid, saves only the rows the user
' added or changed, and deletes the selected type after a confirmation. Once a save or delete has
' reached the database, Buscar builds a new table from the server, which discards any pending
' change flags. Each database step opens its connection through Abre_Coneccion and closes it
' through Cierra_Coneccion.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Edits the document types (Admin_TipoDoc) of one country in a grid: new and changed rows are
''' saved one by one with TORVEREX_Admin_TipoDoc_Grabar, the chosen row is removed with
''' TORVEREX_Admin_TipoDoc_Eliminar.
''' </summary>
Public Class FormEAdminTipodoc
    Dim dtTipoDoc As DataTable

    Private Sub FormEAdminTipodoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEAdminTipodoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtPais.Text = VELTEVIK_Pais
        DGVTipoDoc.AllowUserToAddRows = True
        DGVTipoDoc.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        ' A fresh table on every search means GetChanges later reports only the edits made since
        ' this load.
        dtTipoDoc = New DataTable
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("TORVEREX_Admin_TipoDoc_BuscarPais", Conn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@Pais", TxtPais.Text.Trim)
        Dim da As New SqlDataAdapter(cmd)
        Try
            da.Fill(dtTipoDoc)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVTipoDoc.DataSource = dtTipoDoc
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If dtTipoDoc Is Nothing Then Exit Sub
        ' Commits the cell still being edited into dtTipoDoc, so the last typed value is not left
        ' out of GetChanges.
        DGVTipoDoc.EndEdit()
        ' Returns Nothing when no row was added or modified. Deleted rows are excluded because
        ' deletion has its own button.
        Dim cambios As DataTable = dtTipoDoc.GetChanges(DataRowState.Added Or DataRowState.Modified)
        If cambios Is Nothing Then Exit Sub
        Try
            Abre_Coneccion(False)
            For Each fila As DataRow In cambios.Rows
                ' Concatenating "" turns DBNull into an empty string, so a row with no TipoDoc is
                ' skipped instead of sent.
                If fila("TipoDoc") & "" = "" Then Continue For
                ' One parameter per column of the grid, named as the column.
                Dim cmd As New SqlCommand("TORVEREX_Admin_TipoDoc_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                For Each col As DataColumn In cambios.Columns
                    ' The procedure's parameters must match the column names returned by the
                    ' search.
                    cmd.Parameters.AddWithValue("@" & col.ColumnName, fila(col))
                Next
                ' Adds @Pais only when the grid lacks a Pais column, which avoids passing the same
                ' parameter twice.
                If Not cambios.Columns.Contains("Pais") Then cmd.Parameters.AddWithValue("@Pais", TxtPais.Text.Trim)
                cmd.ExecuteNonQuery()
            Next
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' The new-row placeholder holds no saved data, so there is nothing to delete.
        If IsNothing(DGVTipoDoc.CurrentRow) OrElse DGVTipoDoc.CurrentRow.IsNewRow Then Exit Sub
        Dim wtipodoc As String = DGVTipoDoc.CurrentRow.Cells("TipoDoc").Value & ""
        If wtipodoc = "" Then Exit Sub
        If MsgBox("¿Eliminar " & wtipodoc & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_Admin_TipoDoc_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@TipoDoc", wtipodoc)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
