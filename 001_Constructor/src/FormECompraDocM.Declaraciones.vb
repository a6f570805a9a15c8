Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

#Region " 1. Declaraciones de variables "

    Private parEmpresa As Object = ""
    Private parDoc As Object = ""


    Private CambioAMonedaEmp As Object = ""
    ''' <summary>
    ''' Created at declaration, so it is never Nothing when first used.
    ''' </summary>
    Private DTparDoc As New DataTable 'variables


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal; during finalization they may already
        ' be collected.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms

End Class
