Imports ActualizadorAPP

' The updater reads its database settings from App.config through decrypt, the inverse of encript.
Public Class EncriptacionTests

    <Fact>
    Public Sub Decrypt_DevuelveLoQueEncriptGuardo()
        Dim valor As String = "127.0.0.1,1433"
        Assert.Equal(valor, decrypt(encript(valor)))
    End Sub

End Class
