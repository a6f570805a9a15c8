''' <summary>
''' Keeps one shared SQL Server connection, set by Inciar from a connection string and used by
''' TraerDataTable, which opens and closes it around each query.
''' </summary>
Module Modulo
    Public Conex As New SqlClient.SqlConnection                               'Conexión a la base de datos.
 

    Public DirectorioActivo As String = My.Computer.FileSystem.CurrentDirectory

    Sub Inciar(ByVal strConex As String)
        Conex = New SqlClient.SqlConnection(strConex)
    End Sub

#Region "Funciones de Datos"

    Public Function TraerDataTable(ByVal StrConsulta As String, Optional ByVal NTabla As String = "", Optional ByVal Timeout As Integer = 60)
        'Trae la consulta en forma de DataTable
        Dim dtDatos As New DataTable
        Dim cmd As New SqlClient.SqlCommand(StrConsulta, Conex)
        ' Timeout is in minutes, so the default of 60 gives 3600 seconds.
        cmd.CommandTimeout = Timeout * 60
        Try
            ' Opens only when Closed (0); the Finally block closes only when Open (1).
            If Conex.State = 0 Then
                Conex.Open()
            End If
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dtDatos)
            dtDatos.TableName = NTabla
        Catch ex As Exception
            ' On failure the message is shown and the table is still returned, possibly empty.
            MsgBox(ex.Message)
        Finally
            If Conex.State = 1 Then
                Conex.Close()
            End If
        End Try
        Return dtDatos
    End Function

#End Region

End Module
