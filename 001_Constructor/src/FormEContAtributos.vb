' Builds a grid with one row per user of the client and one checkbox column per movement type in
' aTipoMovto(0) to aTipoMovto(3), filled from the stored limits, and saves the rows the user
' edits. Buscar marks the loaded table as unchanged, so ButtonGrabar_Click can tell edited rows by
' their row state and send only those. Both steps open and close the shared connection themselves.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Per user of the client (admin_usuarios), the voucher movement types (aTipoMovto) the user may
''' not use (table ContTipoMovtoAtrib). A checked type is left out of the voucher screens' type list,
''' as their BuscarAtrib reads it.
''' </summary>
Public Class FormEContAtributos
    ''' <summary>
    ''' Bound to the grid; the row states it keeps decide which users are saved.
    ''' </summary>
    Private Tabla As DataTable

    Private Sub FormEContAtributos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEContAtributos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DGVUsuarios.AllowUserToAddRows = False
        DGVUsuarios.AllowUserToDeleteRows = False
        ' Without this permission the flags are shown read-only and cannot be saved.
        If Not Valida_Usuario("H1", 3) Then
            ButtonGrabar.Enabled = False
            DGVUsuarios.ReadOnly = True
        End If
        Buscar()
    End Sub

    Private Sub Buscar()
        ' One row per user of the client, with the four flags off until a stored row says otherwise.
        Tabla = New DataTable
        Tabla.Columns.Add("Usuario", GetType(String))
        For i As Integer = 0 To 3
            Tabla.Columns.Add(aTipoMovto(i), GetType(Boolean))
        Next
        Dim Usuarios As New DataTable
        Dim Limites As New DataTable
        Abre_Coneccion(False)
        Dim daU As New SqlDataAdapter("select Usuario from admin_usuarios where CodigoCliente = @Cliente", Conn)
        daU.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Dim daL As New SqlDataAdapter("exec TORVEREX_ContTipoMovtoAtrib_Buscar @Cliente", Conn)
        daL.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Try
            daU.Fill(Usuarios)
            daL.Fill(Limites)
        Catch ex As Exception
            ' If either query fails, the message is shown and the grid is built from whatever was
            ' read, possibly with no users.
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        For Each U As DataRow In Usuarios.Rows
            Dim Fila As DataRow = Tabla.NewRow
            Fila("Usuario") = U("Usuario").ToString
            For i As Integer = 0 To 3
                Fila(aTipoMovto(i)) = False
            Next
            ' Every stored row is scanned for each user; a matching Usuario copies each flag
            ' present as a column and not null, so a type the procedure does not return stays
            ' False.
            For Each L As DataRow In Limites.Rows
                If L("Usuario").ToString = Fila("Usuario").ToString Then
                    For i As Integer = 0 To 3
                        If Limites.Columns.Contains(aTipoMovto(i)) AndAlso Not DBNull.Value.Equals(L(aTipoMovto(i))) Then Fila(aTipoMovto(i)) = CBool(L(aTipoMovto(i)))
                    Next
                End If
            Next
            Tabla.Rows.Add(Fila)
        Next
        ' Accepting here makes every row Unchanged, so only rows the user edits are sent on save.
        Tabla.AcceptChanges()
        DGVUsuarios.DataSource = Tabla
        DGVUsuarios.Columns("Usuario").ReadOnly = True
        DGVUsuarios.Refresh()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        DGVUsuarios.EndEdit()
        ' The cell's value is committed to its row's edit; the row's edit is ended too, so the row is marked changed.
        BindingContext(Tabla).EndCurrentEdit()
        Try
            Abre_Coneccion(False)
            For Each Fila As DataRow In Tabla.Rows
                ' Rows never edited are skipped; an edited row sends all four flags, not just the
                ' changed one.
                If Fila.RowState = DataRowState.Unchanged Then Continue For
                Dim cmd As New SqlCommand("TORVEREX_ContTipoMovtoAtrib_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                cmd.Parameters.Add("@Usuario", SqlDbType.VarChar, 20).Value = Fila("Usuario").ToString
                For i As Integer = 0 To 3
                    cmd.Parameters.Add("@" & aTipoMovto(i), SqlDbType.Bit).Value = CBool(Fila(aTipoMovto(i)))
                Next
                cmd.ExecuteNonQuery()
            Next
            Cierra_Coneccion()
            ' Accepted only after every call succeeds; if one fails, rows saved before it stay
            ' marked changed and are sent again on the next save.
            Tabla.AcceptChanges()
            MsgBox("Datos grabados.")
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
