' Partial form class whose only behavior is calling ClearMemory when the form starts closing; its
' Activated handler does nothing.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows
Partial Public Class FormInfBodega
    Inherits System.Windows.Forms.Form

    Private Sub FormInfBodega_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub
    Private Sub FormInfBodega_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Called in FormClosing, so it runs before the close completes, on every close request.
        ClearMemory()
    End Sub
End Class
