''' <summary>
''' Start of the updater: its variables, then the sign-in (FormAcceso.Iniciar), which gives back
''' the version the server holds for this client, or "" when it was cancelled.
''' </summary>
Module Inicio

    Public Sub Main()
        Application.EnableVisualStyles()
        Inicia_Variables()
        Dim f As New FormAcceso
        Dim version As String = f.Iniciar()
        If version = "" Then Return
        MsgBox(version)
    End Sub

End Module
