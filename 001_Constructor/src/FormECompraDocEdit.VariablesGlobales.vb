' Builds the form's controls when it is constructed and releases its designer component container
' when it is disposed.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math

Partial Public Class FormECompraDocEdit
    Inherits System.Windows.Forms.Form

    Private objTipoDoc As New TipoDoc
    Private dtParDoc As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the container only on an explicit Dispose call, not during finalization, and
        ' skips it when no container exists.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
