''' <summary>
''' Describes a stored-procedure call: ModelHead names a client and procedure and carries a list of
''' Param entries, each holding type, name, value and direction.
''' </summary>
Public Class Param
    Public ParamType As String
    Public ParamName As String
    Public ParamValue As Object
    Public ParamDirection As String
    Public Sub New()
    End Sub
    Public Sub New(PType As String, PName As String, Pvalue As Object, Pdirection As String)
        ParamType = PType
        ParamName = PName
        ParamValue = Pvalue
        ParamDirection = Pdirection
    End Sub
End Class
Public Class ModelHead
    Public Cliente As String
    Public nameProcedure As String
    Public parametersList As List(Of Param)
End Class
