''' <summary>
''' The support screen's server object (FormESoporte.WinSockServer). The form declares it and
''' uses none of its members, so it holds none.
''' </summary>
Public Class ClassServidor
End Class
