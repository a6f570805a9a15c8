' Stand-in for Crystal Reports' report engine (CrystalDecisions.CrystalReports.Engine). No .rpt template
' is read or laid out (the templates are not part of the project, and a missing one is no error): a
' ReportDocument keeps what the code gives it (template path, data rows, database logon, parameter
' values, formula texts) and Export writes all of it, rows included, to the file named in
' ExportOptions as a plain PDF. The logon password is kept but never written out.
Imports System.Data
Imports System.IO
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Private _plantilla As String = ""
        Private _datos As DataTable
        Private _logon As ConnectionInfo
        Private ReadOnly _parametros As New List(Of KeyValuePair(Of String, Object))
        Private ReadOnly _database As New ReportDatabase
        Private ReadOnly _subreports As New Subreports
        Private ReadOnly _definicion As New ReportDataDefinition
        Private ReadOnly _exportOptions As New ExportOptions

        ''' <summary>
        ''' Keeps the template path. The .rpt format is not read, so a template that exists and one
        ''' that is missing are treated alike.
        ''' </summary>
        Public Sub Load(ByVal filename As String)
            _plantilla = filename
        End Sub

        ''' <summary>
        ''' True once Load has been given a template.
        ''' </summary>
        Public ReadOnly Property IsLoaded As Boolean
            Get
                Return _plantilla <> ""
            End Get
        End Property

        ''' <summary>
        ''' Keeps a copy of the rows, so later changes to the caller's table do not reach the report.
        ''' The table also becomes the report's one database table.
        ''' </summary>
        Public Sub SetDataSource(ByVal dataTable As DataTable)
            _datos = dataTable.Copy()
            _database.Tables.Poner(New Table(If(dataTable.TableName = "", "Tabla", dataTable.TableName)))
        End Sub

        ''' <summary>
        ''' Setting a name again replaces its value; names keep the order they were first set in.
        ''' </summary>
        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            Dim i = _parametros.FindIndex(Function(p) String.Equals(p.Key, name, StringComparison.OrdinalIgnoreCase))
            Dim par = New KeyValuePair(Of String, Object)(name, val)
            If i >= 0 Then _parametros(i) = par Else _parametros.Add(par)
        End Sub

        ''' <summary>
        ''' Keeps the logon for the report and gives it to every table it has.
        ''' </summary>
        Public Sub SetDatabaseLogon(ByVal user As String, ByVal password As String, ByVal server As String, ByVal database As String)
            _logon = New ConnectionInfo With {.UserID = user, .Password = password, .ServerName = server, .DatabaseName = database}
            For Each t As Table In _database.Tables
                t.LogOnInfo.ConnectionInfo = _logon
            Next
        End Sub

        Public ReadOnly Property Database As ReportDatabase
            Get
                Return _database
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                Return _subreports
            End Get
        End Property

        Public ReadOnly Property DataDefinition As ReportDataDefinition
            Get
                Return _definicion
            End Get
        End Property

        Public ReadOnly Property ExportOptions As ExportOptions
            Get
                Return _exportOptions
            End Get
        End Property

        ''' <summary>
        ''' The stand-in reads no database, so there is nothing to read again: the rows are the ones
        ''' given through SetDataSource.
        ''' </summary>
        Public Sub Refresh()
        End Sub

        ''' <summary>
        ''' Writes the report as PDF to ExportOptions.DestinationOptions.DiskFileName.
        ''' </summary>
        Public Sub Export()
            Dim destino = TryCast(_exportOptions.DestinationOptions, DiskFileDestinationOptions)
            If destino Is Nothing OrElse destino.DiskFileName = "" Then
                Throw New InvalidOperationException("No se indicó el archivo de destino de la exportación.")
            End If
            ExportarA(destino.DiskFileName)
        End Sub

        ''' <summary>
        ''' Drops what the report was given.
        ''' </summary>
        Public Sub Close()
            _datos = Nothing
            _logon = Nothing
            _parametros.Clear()
        End Sub

        ''' <summary>
        ''' Drops what the report was given, as Close does; nothing else is held.
        ''' </summary>
        Public Sub Dispose()
            Close()
        End Sub

        Friend Sub ExportarA(ByVal archivo As String)
            File.WriteAllBytes(archivo, PdfTexto.Documento(Titulo, Contenido()))
        End Sub

        ''' <summary>
        ''' The template's file name without folder and extension, e.g. "Inf_BodResumido".
        ''' </summary>
        Friend ReadOnly Property Titulo As String
            Get
                Dim nombre = _plantilla.Substring(_plantilla.LastIndexOfAny({"\"c, "/"c}) + 1)
                If nombre.EndsWith(".rpt", StringComparison.OrdinalIgnoreCase) Then nombre = nombre.Substring(0, nombre.Length - 4)
                Return If(nombre = "", "Informe", nombre)
            End Get
        End Property

        Friend ReadOnly Property Datos As DataTable
            Get
                Return _datos
            End Get
        End Property

        ''' <summary>
        ''' Template, logon (without password), parameters, formulas and subreports, one per line.
        ''' </summary>
        Friend Function Resumen() As List(Of String)
            Dim lineas As New List(Of String)
            lineas.Add("Plantilla: " & _plantilla & If(_plantilla <> "" AndAlso Not File.Exists(_plantilla), " (no encontrada)", ""))
            If _logon IsNot Nothing Then lineas.Add("Conexión: " & Conexion(_logon))
            If _parametros.Count > 0 Then
                lineas.Add("Parámetros:")
                For Each p In _parametros
                    lineas.Add("  " & p.Key & " = " & Convert.ToString(p.Value))
                Next
            End If
            If _definicion.FormulaFields.Campos.Count > 0 Then
                lineas.Add("Fórmulas:")
                For Each f In _definicion.FormulaFields.Campos
                    lineas.Add("  " & f.Name & " = " & f.Text)
                Next
            End If
            For i = 0 To _subreports.Count - 1
                lineas.Add("Subinforme " & i & ":")
                lineas.AddRange(_subreports(i).Resumen().Skip(1).Select(Function(l) "  " & l))
            Next
            Return lineas
        End Function

        Private Function Contenido() As List(Of String)
            Dim lineas = Resumen()
            lineas.Add("")
            If _datos Is Nothing Then
                lineas.Add("Sin datos entregados al informe.")
            Else
                lineas.Add("Datos: " & _datos.Rows.Count & " filas")
                lineas.AddRange(PdfTexto.LineasTabla(_datos))
            End If
            Return lineas
        End Function

        Friend Shared Function Conexion(ByVal c As ConnectionInfo) As String
            Return "servidor " & c.ServerName & ", base " & c.DatabaseName & ", usuario " & c.UserID
        End Function
    End Class

    Public Class ReportDatabase
        Private ReadOnly _tables As New Tables

        Public ReadOnly Property Tables As Tables
            Get
                Return _tables
            End Get
        End Property
    End Class

    ''' <summary>Base of the report's collections: For Each goes through its items.</summary>
    Public MustInherit Class SCRCollection
        Implements IEnumerable

        Friend ReadOnly Elementos As New List(Of Object)

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Elementos.GetEnumerator()
        End Function
    End Class

    Public Class Tables
        Inherits SCRCollection

        ''' <summary>A table of the same name is replaced.</summary>
        Friend Sub Poner(ByVal t As Table)
            Elementos.RemoveAll(Function(x) CType(x, Table).Name = t.Name)
            Elementos.Add(t)
        End Sub
    End Class

    Public Class Table
        Private _logOnInfo As New TableLogOnInfo

        Friend Sub New(ByVal nombre As String)
            Name = nombre
            Location = nombre
        End Sub

        Public ReadOnly Property Name As String
        Public Property Location As String

        Public ReadOnly Property LogOnInfo As TableLogOnInfo
            Get
                Return _logOnInfo
            End Get
        End Property

        Public Sub ApplyLogOnInfo(ByVal logonInfo As TableLogOnInfo)
            _logOnInfo = logonInfo
        End Sub
    End Class

    ''' <summary>
    ''' A template would name its subreports; with none read, a subreport asked for by number is
    ''' made the first time it is asked for (with any lower numbers) and then keeps what it is given.
    ''' </summary>
    Public Class Subreports
        Private ReadOnly _lista As New List(Of ReportDocument)

        Public ReadOnly Property Count As Integer
            Get
                Return _lista.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportDocument
            Get
                Do While _lista.Count <= index
                    _lista.Add(New ReportDocument)
                Loop
                Return _lista(index)
            End Get
        End Property
    End Class

    Public Class ReportDataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldList
    End Class

    ''' <summary>
    ''' Formula fields by name; a name is made the first time it is asked for.
    ''' </summary>
    Public Class FormulaFieldList
        Friend ReadOnly Campos As New List(Of FormulaField)

        Default Public ReadOnly Property Item(ByVal name As String) As FormulaField
            Get
                Dim campo = Campos.Find(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
                If campo Is Nothing Then
                    campo = New FormulaField(name)
                    Campos.Add(campo)
                End If
                Return campo
            End Get
        End Property
    End Class

    Public Class FormulaField
        Friend Sub New(ByVal nombre As String)
            Name = nombre
        End Sub

        Friend ReadOnly Property Name As String
        Public Property Text As String = ""
    End Class

End Namespace
