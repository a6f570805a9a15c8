' Part of a Windows Forms form: the constructor builds the designer-made controls, and Dispose
' frees their component container before the base form cleans up.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports System.Math

Partial Public Class FormECompraOC
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Property bs As New BindingSource
    Dim parEmpresa = 1
    Dim parDoc = 1
    Dim CambioAMonedaEmp = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on an explicit dispose, and only when the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every call, whatever disposing holds.
        MyBase.Dispose(disposing)
    End Sub

End Class
