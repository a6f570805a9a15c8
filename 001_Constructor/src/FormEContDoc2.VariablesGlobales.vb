Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class FormEContDoc2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private objTipoDoc As New TipoDoc
    Private dt As New DataTable
    Private dtLim As New DataTable
    Private dtParDoc As New DataTable
    Private dtLi As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar invalidaciones de formularios reemplazando el método Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only explicit disposal releases components; the finalizer path must not touch them, and
        ' the container is Nothing when the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both disposal paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
