Partial Public Class FormEPersonasM
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Public tablaPais As New DataTable
    Public retorno As String = ""
    Public PasoPais As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only on explicit disposal, and components is Nothing unless the designer created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case so the base form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
