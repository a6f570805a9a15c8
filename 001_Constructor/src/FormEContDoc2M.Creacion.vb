' Part of a Windows Form that keeps a TipoDoc object and two empty DataTables as form state,
' builds its controls on construction, and frees its designer components when disposed.
Partial Public Class FormEContDoc2M
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

#Region "DECLARACION DE VARIABLES"

    Private objTipoDoc As New TipoDoc
    Private DTparDoc As New DataTable
    Private dt As New DataTable

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are freed only on explicit disposal; a finalizer call skips them,
        ' and the base form is disposed either way.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
