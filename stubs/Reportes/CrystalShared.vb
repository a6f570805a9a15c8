' Stand-in for Crystal Reports' shared types (CrystalDecisions.Shared): the logon and export settings
' that the project hands to a ReportDocument. They only hold what they are given; see
' CrystalEngine.vb for what the report does with them.

Namespace CrystalDecisions.Shared

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

    ''' <summary>The project exports to PDF only.</summary>
    Public Enum ExportFormatType
        PortableDocFormat
    End Enum

    ''' <summary>The project exports to a file only.</summary>
    Public Enum ExportDestinationType
        DiskFile
    End Enum

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String = ""
    End Class

    Public Class ExportOptions
        Public Property DestinationOptions As Object
        Public Property ExportFormatType As ExportFormatType
        Public Property ExportDestinationType As ExportDestinationType
    End Class

End Namespace
