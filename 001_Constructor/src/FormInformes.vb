Imports CrystalDecisions.CrystalReports.Engine

Public Class FormInformes

    ''' <summary>
    ''' Shows a report already loaded by the caller.
    ''' </summary>
    Public Sub Desplegar(ByVal Reporte As ReportDocument)
        CrystalReportViewer1.ReportSource = Reporte
        Me.ShowDialog()
    End Sub

    Private Sub FormInformes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
End Class
