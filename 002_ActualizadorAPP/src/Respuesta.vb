''' <summary>
''' JSON reply shapes; Control_Acceso deserializes a single Respuesta and reads only its
''' Observacion.
''' </summary>
Public Class Respuestas
    Public resp As List(Of Respuesta)
End Class
Public Class Respuesta
    Public Codigo As Integer
    Public Dato As String
    Public Observacion As String
End Class
