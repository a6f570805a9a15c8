' Part of the stand-ins for the report viewers (Crystal Reports' CrystalReportViewer and the Report
' Viewer's ReportViewer): the panel both show in their window. The lines of what the report was
' given on top, its rows in a grid, and a button that exports it to a PDF file the user picks.
Imports System.Data
Imports System.Windows.Forms

Friend Class PanelInforme
    Inherits UserControl

    Private ReadOnly _texto As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Top, .Height = 120}
    Private ReadOnly _grilla As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
    Private ReadOnly _exportar As New Button With {.Text = "Exportar a PDF...", .Dock = DockStyle.Bottom, .Height = 28, .Enabled = False}
    Private _exportador As Action(Of String)

    Public Sub New()
        Dock = DockStyle.Fill
        Controls.Add(_grilla)
        Controls.Add(_texto)
        Controls.Add(_exportar)
        AddHandler _exportar.Click, AddressOf Exportar_Click
    End Sub

    ''' <summary>
    ''' Shows the lines and the rows (Nothing for none); exportador writes the report to the path it
    ''' gets.
    ''' </summary>
    Public Sub Mostrar(ByVal lineas As IEnumerable(Of String), ByVal filas As DataTable, ByVal exportador As Action(Of String))
        _texto.Lines = lineas.ToArray()
        _grilla.DataSource = filas
        _exportador = exportador
        _exportar.Enabled = exportador IsNot Nothing
    End Sub

    Private Sub Exportar_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using dialogo As New SaveFileDialog With {.Filter = "PDF|*.pdf", .DefaultExt = "pdf"}
            If dialogo.ShowDialog(Me) <> DialogResult.OK Then Return
            Try
                _exportador(dialogo.FileName)
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, "Exportar", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using
    End Sub

End Class
