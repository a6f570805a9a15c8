''' <summary>
''' Pairs a payload string with a key string for one request.
''' </summary>
Public Class PayloadRequest
    Public payload As String
    Public key As String
End Class
