''' <summary>
''' Carries client, company, user, password and origin strings identifying a caller.
''' </summary>
Public Class keyHead
    Public cliente As String
    Public empresa As String
    Public usuario As String
    Public password As String
    Public origen As String
End Class
