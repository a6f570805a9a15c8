''' <summary>
''' Start of the updater: its variables, then the sign-in (FormAcceso.Iniciar), which gives back
''' the version the server holds for this client, or "" when it was cancelled; then the files the
''' update server holds for that version (TraerArchivos).
''' </summary>
Module Inicio

    Public Sub Main()
        Application.EnableVisualStyles()
        Inicia_Variables()
        Dim f As New FormAcceso
        Dim version As String = f.Iniciar()
        If version = "" Then Return
        Dim archivos As String
        ' Under Mono the WCF client ends its request through the synchronization context of the
        ' thread that made it; this one's (the windows') is blocked while the call waits, and the
        ' call would then wait until it times out. So the call is made with none.
        Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        Try
            ' The update server's address is the ServiceSoap endpoint of App.config.
            archivos = New WS_Actualizador.ServiceSoapClient().TraerArchivos(New WS_Actualizador.TraerArchivosRequest(version)).TraerArchivosResult
        Catch ex As Exception
            MsgBox("No se pudo consultar el servidor de actualizaciones: " & ex.Message)
            Return
        End Try
        MsgBox("Archivos de la versión " & version & ":" & vbCrLf & archivos)
    End Sub

End Module
