' Declares this form's data fields, builds its controls through InitializeComponent, and frees the
' designer's components before the base Form disposes itself.
Imports CrystalDecisions.Shared

Partial Public Class FormECompraDocEdit1
    Inherits System.Windows.Forms.Form

    Dim objTipoDoc As New TipoDoc
    Dim dtParDoc As New DataTable
    Dim dt As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Form cleanup run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
