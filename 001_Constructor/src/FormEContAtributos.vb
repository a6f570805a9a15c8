Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Per user of the client, the voucher movement types (aTipoMovto) the user may not use (table
''' ContTipoMovtoAtrib). A checked type is left out of the voucher screens' type list, as their
''' BuscarAtrib reads it.
''' </summary>
Public Class FormEContAtributos
    Private Tabla As DataTable

    Private Sub FormEContAtributos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEContAtributos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DGVUsuarios.AllowUserToAddRows = False
        DGVUsuarios.AllowUserToDeleteRows = False
        If Not Valida_Usuario("H1", 3) Then
            ButtonGrabar.Enabled = False
            DGVUsuarios.ReadOnly = True
        End If
        Buscar()
    End Sub

    Private Sub Buscar()
        Tabla = New DataTable
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_ContTipoMovtoAtrib_Buscar @Cliente", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Try
            da.Fill(Tabla)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Missing flags count as "allowed", so the check boxes never hold DBNull.
        For Each Fila As DataRow In Tabla.Rows
            For i As Integer = 0 To 3
                If Tabla.Columns.Contains(aTipoMovto(i)) AndAlso DBNull.Value.Equals(Fila(aTipoMovto(i))) Then Fila(aTipoMovto(i)) = False
            Next
        Next
        DGVUsuarios.DataSource = Tabla
        If DGVUsuarios.Columns.Contains("Usuario") Then DGVUsuarios.Columns("Usuario").ReadOnly = True
        DGVUsuarios.Refresh()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        DGVUsuarios.EndEdit()
        Try
            Abre_Coneccion(False)
            For Each Fila As DataRow In Tabla.Rows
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
