' Partial form whose constructor builds its controls and whose Dispose override frees the
' designer's component container before base cleanup.
Imports System.Drawing.Drawing2D
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormETrato
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim parEmpresa = 1
    Dim parDoc = 1
    Dim CambioAMonedaEmp = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on explicit disposal, and only if the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
