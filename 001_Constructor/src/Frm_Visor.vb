''' <summary>
''' Shows a DataTable in a grid as a modal dialog and lets the user export that grid to an Excel
''' file chosen through a save dialog.
''' </summary>
Public Class Frm_Visor

    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub Desplegar(ByVal Cadena As String)

    End Sub
    Public Sub Desplegar(ByVal Datatable As DataTable)
        ' The table is bound before ShowDialog so the grid is already filled when the form
        ' appears.
        Me.Grilla.DataSource = Datatable
        Me.ShowDialog()
    End Sub

    Private Sub BT_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Excel.Click
        Try
            Me.Guardador.Filter = "Archivos Excel 97-2003|*.xls|Archivos Excel 2007|*.xlsx"
            ' Cancelling the dialog leaves without exporting, and any failure shows the full
            ' exception text.
            If Me.Guardador.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            If Me.Guardador.FileName <> "" Then
                Me.Exportador.Export(Me.Grilla, Me.Guardador.FileName)
                MsgBox("Exportacion Completa")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
