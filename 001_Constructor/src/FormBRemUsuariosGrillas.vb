' Keeps a grid of rows, each with user, Id, name and use, for the current client and company,
' filtered by the user typed in TxtUsuario. Load copies the shared action, sets up the grid and
' calls Buscar. Buscar, Grabar and Eliminar each open the shared Conn, run one
' TORVEREX_Remgrillausuario procedure and close it. Grabar and Eliminar end with Buscar, so the
' grid is rebuilt from the stored rows after every change. Option Compare Text makes the string
' comparisons here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBRemUsuariosGrillas

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the row to show after a reload, compared as text with IdGrillaUsuario; emptied at
    ''' load.
    ''' </summary>
    Public KeyBuscar As String


    Private Sub FormBRemUsuariosGrillas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRemUsuariosGrillas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' The parameter names in this statement must match the AddWithValue names below. Appending
        ' "" turns a Nothing client or company into an empty string.
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_Remgrillausuario_Buscar @Cliente,@Empresa,@Usuario", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Usuario", TxtUsuario.Text)
        Dim SBuscar As New BindingSource
        Dim DTBuscar As New DataTable
        Try
            ' If Fill fails, the message is shown and the table stays without columns or rows, so
            ' the grid is bound to an empty source and the Contains check below skips the search.
            DataAdapter.Fill(DTBuscar)
            SBuscar.DataSource = DTBuscar
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = SBuscar
        LineaEnBlanco(DGVBuscar)
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("IdGrillaUsuario") Then
            ' Find returns -1 when no row has that id, which leaves the position as it was. The
            ' Contains check above keeps Find from being asked for a column the result lacks.
            Dim i As Integer = SBuscar.Find("IdGrillaUsuario", KeyBuscar)
            If i >= 0 Then
                SBuscar.Position = i
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Saves every row of the grid; a row without IdGrillaUsuario is a new one and gets its number on save.
    ''' </summary>
    Private Sub Grabar()
        ' EndEdit commits the cell still being typed in, so the loop reads its new value.
        DGVBuscar.EndEdit()
        Try
            Abre_Coneccion(False)
            ' Each row is sent by its own command on one connection. An error jumps to the Catch:
            ' rows already sent stay saved, later rows are not sent, and the grid is still
            ' reloaded.
            For Each Fila As DataGridViewRow In DGVBuscar.Rows
                If Not FilaEnBlanco(Fila) Then
                    Dim CMD As New SqlCommand("TORVEREX_Remgrillausuario_Grabar", Conn)
                    CMD.CommandType = CommandType.StoredProcedure
                    CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                    CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                    ' Val gives 0 for an empty id, the value sent for a new row. Val also stops at
                    ' the first non-digit, so "12a" becomes 12.
                    CMD.Parameters.AddWithValue("@IdGrillaUsuario", Val(Celda(Fila, "IdGrillaUsuario")))
                    CMD.Parameters.AddWithValue("@Usuario", Celda(Fila, "Usuario"))
                    CMD.Parameters.AddWithValue("@Id", Val(Celda(Fila, "Id")))
                    CMD.Parameters.AddWithValue("@Nombre", Celda(Fila, "Nombre"))
                    CMD.Parameters.AddWithValue("@Uso", Celda(Fila, "Uso"))
                    CMD.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub Eliminar()
        If Not HayFila(DGVBuscar) Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_Remgrillausuario_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' Only the id that Valor reads from the grid identifies the row to delete.
            CMD.Parameters.AddWithValue("@IdGrillaUsuario", Val(Valor(DGVBuscar, "IdGrillaUsuario")))
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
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

End Class
