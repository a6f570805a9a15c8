' Maintains the approvers for each document type within one approval group and, for site-level
' groups, one site. Load takes the group number and site from the shared keys, fills the
' document-type dropdown from aTipoDocAprobadores and calls Buscar. Buscar, Grabar and Eliminar
' all pass the same client, company, site and group, so each works on that one group's rows.
' Grabar and Eliminar reload the grid through Buscar when they finish.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBAprobadores

    ' Group of approvals (1 obra documents, 2 convenios, 3 tax documents, 4 sales notes), from VELTEVIK_LlaveActual.
    Public MOD_Grupo As Integer
    ' Obra the approvers belong to (VELTEVIK_LlaveActual2); empty for the company-wide groups.
    Public MOD_Obra As String

    Private Sub FormBAprobadores_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBAprobadores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Val reads the leading number of the key. "2" gives group 2, and an empty or non-numeric
        ' key gives 0.
        MOD_Grupo = Val(VELTEVIK_LlaveActual & "")
        MOD_Obra = VELTEVIK_LlaveActual2 & ""
        TxtObra.Text = MOD_Obra
        ' Only the grid's own predefined columns are shown. Grabar reads the cells by those column
        ' names.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.MultiSelect = False
        ' Document types offered are those of the approvals list.
        For Each wtipo As String In aTipoDocAprobadores
            ' Empty entries and repeats are skipped, so each type is added once.
            If wtipo <> "" AndAlso Not TipoDoc.Items.Contains(wtipo) Then TipoDoc.Items.Add(wtipo)
        Next
        Buscar()
    End Sub

    Private Sub DGVBuscar_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellEndEdit
        LineaEnBlanco(DGVBuscar)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

    Private Sub Buscar()
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Abre_Coneccion(False)
        da = New SqlDataAdapter("exec TORVEREX_maprobaciones_buscar @Cliente,@Empresa,@Obra,@Llave", Conn)
        ' If(x, "") substitutes an empty string when the shared value is Nothing.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", MOD_Obra)
        da.SelectCommand.Parameters.AddWithValue("@Llave", MOD_Grupo)
        Try
            ' A failed Fill leaves dt empty, so the grid is bound with no rows.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' A type saved earlier that is no longer in the list is still shown.
        If dt.Columns.Contains("TipoDoc") Then
            For Each Fila As DataRow In dt.Rows
                If Not TipoDoc.Items.Contains(Fila("TipoDoc") & "") Then TipoDoc.Items.Add(Fila("TipoDoc") & "")
            Next
        End If
        DGVBuscar.DataSource = dt
        LineaEnBlanco(DGVBuscar)
    End Sub

    ''' <summary>
    ''' Saves every row of the grid: one row per document type, with up to four approvers and
    ''' the amount range each one approves.
    ''' </summary>
    Private Sub Grabar()
        DGVBuscar.EndEdit()
        Dim Cmd As SqlCommand
        Try
            Abre_Coneccion(False)
            For Each Fila As DataGridViewRow In DGVBuscar.Rows
                ' The grid's new-entry row and rows without a document type are not sent.
                If Fila.IsNewRow Then Continue For
                If Trim(Fila.Cells("TipoDoc").Value & "") = "" Then Continue For
                Cmd = New SqlCommand
                Cmd.CommandText = "exec TORVEREX_maprobaciones_grabar @Cliente,@Empresa,@Obra,@Llave,@TipoDoc," & _
                    "@Usuario1,@Desde1,@Hasta1,@Usuario2,@Desde2,@Hasta2,@Usuario3,@Desde3,@Hasta3,@Usuario4,@Desde4,@Hasta4"
                Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                Cmd.Parameters.AddWithValue("@Obra", MOD_Obra)
                Cmd.Parameters.AddWithValue("@Llave", MOD_Grupo)
                Cmd.Parameters.AddWithValue("@TipoDoc", Trim(Fila.Cells("TipoDoc").Value & ""))
                ' Each row carries four approver slots. Slot i sends Usuario i with its Desde i to
                ' Hasta i range. Val turns blank or non-numeric bounds into 0, so "500" gives 500
                ' and "" gives 0.
                For i As Integer = 1 To 4
                    Cmd.Parameters.AddWithValue("@Usuario" & i, Trim(Fila.Cells("Usuario" & i).Value & ""))
                    Cmd.Parameters.AddWithValue("@Desde" & i, Val(Fila.Cells("Desde" & i).Value & ""))
                    Cmd.Parameters.AddWithValue("@Hasta" & i, Val(Fila.Cells("Hasta" & i).Value & ""))
                Next
                Cmd.Connection = Conn
                Cmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            ' Only the message is shown. The loop stops at the failing row, and later rows are not
            ' sent.
            MsgBox(ex.Message)
        End Try
        ' Closing and reloading also run after an error, so the grid reflects what was actually
        ' stored.
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub Eliminar()
        ' Nothing is deleted when there is no current row, when the current row is the new-entry
        ' row, or when its type is blank.
        If IsNothing(DGVBuscar.CurrentRow) OrElse DGVBuscar.CurrentRow.IsNewRow Then Exit Sub
        Dim wtipodoc As String = Trim(DGVBuscar.CurrentRow.Cells("TipoDoc").Value & "")
        If wtipodoc = "" Then Exit Sub
        If MsgBox("¿Elimina los aprobadores de " & wtipodoc & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_maprobaciones_eliminar @Cliente,@Empresa,@Obra,@Llave,@TipoDoc"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@Obra", MOD_Obra)
            Cmd.Parameters.AddWithValue("@Llave", MOD_Grupo)
            ' The procedure receives only client, company, site, group and document type to
            ' identify what to remove.
            Cmd.Parameters.AddWithValue("@TipoDoc", wtipodoc)
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub
End Class
