' Finds the first row of a BindingSource whose given column matches a value, moves the current
' position there, and returns its index, or -1 when unbound, unmatched or failing.
Imports Constructor.ModPublicas
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormEFichaImporta
    Inherits System.Windows.Forms.Form

    Public Function BuscarIndex(ByVal Columna As String, ByVal texto As String, ByVal oBindingSource As BindingSource) As Integer
        Try

            If oBindingSource.DataSource Is Nothing Then
                Return -1
            End If
            Dim newIndex As Integer = oBindingSource.Find(Columna.Trim(), texto)
            ' Position only changes on a match, so a miss leaves the current row selected.
            If newIndex >= 0 Then
                oBindingSource.Position = newIndex
            End If
            Return newIndex
        Catch ex As Exception
            ' Errors are shown to the user, then execution falls through to return -1.
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try
        Return -1
    End Function

End Class
