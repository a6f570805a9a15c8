' Form-level state for the sales document form (two DataTables, a TipoDoc instance, a counter,
' Object-typed string fields), plus disposal of designer components before the base form.
Imports System.Drawing.Printing
Partial Public Class FormVentaDocE
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim parDoc = ""
    ''' <summary>
    ''' With no As clause, this field is typed Object and starts as an empty string.
    ''' </summary>
    Dim CambioAMonedaEmp = ""
    Dim objTipoDoc As New Global.Constructor.TipoDoc
    Dim dt As New DataTable
    Dim dtParDoc As New DataTable

    Dim contador As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
