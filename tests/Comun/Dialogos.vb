Imports System.Reflection

''' <summary>
''' Test helper: while a test runs, closes each modal window (message boxes included) that the
''' program opens on the test's thread, and keeps its type and message so the test can read them.
''' </summary>
Public NotInheritable Class Dialogos
    Implements IDisposable

    Private ReadOnly reloj As New Timer With {.Interval = 100}
    Private ReadOnly previos As New HashSet(Of Form)
    Public ReadOnly Vistos As New List(Of String)

    Public Sub New()
        For Each f As Form In Application.OpenForms
            previos.Add(f)
        Next
        AddHandler reloj.Tick, AddressOf Cerrar
        reloj.Start()
    End Sub

    ' One window a tick, the last one opened, once it is showing: a window still loading may be the
    ' owner of the message box in front of it.
    Private Sub Cerrar(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not previos.Contains(x))
        If f Is Nothing Then Return
        Vistos.Add(f.GetType().Name & ": " & Texto(f))
        f.Close()
    End Sub

    ' A message box keeps its message in a private field; other windows show their caption.
    Private Shared Function Texto(ByVal f As Form) As String
        For Each c As FieldInfo In f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
            If c.FieldType Is GetType(String) AndAlso c.Name.ToLower().Contains("text") Then
                Return CStr(c.GetValue(f))
            End If
        Next
        Return f.Text
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Stop()
        reloj.Dispose()
    End Sub
End Class
