' Runs designer setup when the form is constructed, and on disposal releases the component
' container before the base form disposes.
Partial Public Class FormEPresupuesto
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim parDoc As Object = ""
    Dim CambioAMonedaEmp As Object = ""
    Dim dsN As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, never from the finalizer, and only
        ' when the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
