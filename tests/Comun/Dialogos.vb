Imports System.Reflection

''' <summary>
''' Test helper: while a test runs, closes each modal window (message boxes included) that the
''' program opens on the test's thread, and keeps its type and message so the test can read them.
''' </summary>
Public NotInheritable Class Dialogos
    Implements IDisposable

    Private ReadOnly reloj As New Timer With {.Interval = 100}
    Private ReadOnly previos As New HashSet(Of Form)
    Private ReadOnly aceptados As New HashSet(Of FileDialog)
    ' The windows whose AlVer is running: a tick while it runs (in a window it opens) leaves them to it.
    Private ReadOnly enCurso As New HashSet(Of Form)
    Public ReadOnly Vistos As New List(Of String)
    ''' <summary>Called with each window just before it is closed, so a test can read its fields.</summary>
    Public AlVer As Action(Of Form)
    ''' <summary>When set, a file dialog is accepted with this file name instead of being closed.</summary>
    Public Archivo As String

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
        If f Is Nothing OrElse enCurso.Contains(f) Then Return
        Vistos.Add(f.GetType().Name & ": " & Texto(f))
        enCurso.Add(f)
        If AlVer IsNot Nothing Then AlVer(f)
        enCurso.Remove(f)
        If Archivo IsNot Nothing AndAlso Aceptar(f) Then Return
        f.Close()
    End Sub

    ' Mono shows a file dialog as a form that keeps its dialog in "owner"; the dialog keeps the
    ' file name box and the Save/Open button in private fields.
    Private Function Aceptar(ByVal f As Form) As Boolean
        Dim campos As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim duenio As FieldInfo = f.GetType().GetField("owner", campos)
        Dim dialogo As FileDialog = If(duenio Is Nothing, Nothing, TryCast(duenio.GetValue(f), FileDialog))
        If dialogo Is Nothing Then Return False
        ' Once a dialog: a dialog that stays open after its button (a message it showed) is closed.
        If Not aceptados.Add(dialogo) Then Return False
        CType(GetType(FileDialog).GetField("fileNameComboBox", campos).GetValue(dialogo), ComboBox).Text = Archivo
        ' Clicked after this tick, so that a message the dialog shows is closed by a later tick.
        Dim boton As Button = CType(GetType(FileDialog).GetField("openSaveButton", campos).GetValue(dialogo), Button)
        f.BeginInvoke(New MethodInvoker(AddressOf boton.PerformClick))
        Return True
    End Function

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
