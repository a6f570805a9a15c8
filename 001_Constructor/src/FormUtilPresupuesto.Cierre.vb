' Hooks the closing of this partial form so that ClearMemory, defined elsewhere in the class, runs
' before the form goes away.
Imports System.Data.SqlClient
Imports System.Windows.Forms.Form
Imports System.Drawing.Color
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared
Imports System.Math
Imports Infragistics.Win.UltraWinEditors
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms
Imports Infragistics.Win

Partial Public Class FormUtilPresupuesto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every close reason; e.Cancel is never set here, so the close always goes ahead
    ''' after ClearMemory returns.
    ''' </summary>
    Private Sub FormUtilPresupuesto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
End Class
