' Stand-in for SQL Server: a plain server for the program's databases, listening on 127.0.0.1.
' Command line: ServidorSql.exe [--puerto 1433] [--semilla semilla.txt] [--esquema esquema.txt]
' (files default to the ones beside this program's project folder or executable).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Programa

    Function Main(ByVal args() As String) As Integer
        Dim puerto As Integer = 1433
        Dim semilla As String = BuscaArchivo("semilla.txt")
        Dim esquema As String = BuscaArchivo("esquema.txt")
        For i As Integer = 0 To args.Length - 2
            Select Case args(i).ToLowerInvariant()
                Case "--puerto" : puerto = CInt(args(i + 1))
                Case "--semilla" : semilla = args(i + 1)
                Case "--esquema" : esquema = args(i + 1)
            End Select
        Next

        Dim almacen As New Almacen
        If esquema IsNot Nothing AndAlso File.Exists(esquema) Then almacen.CargaEsquema(esquema)
        If semilla IsNot Nothing AndAlso File.Exists(semilla) Then almacen.CargaSemilla(semilla, puerto)

        Dim escucha As New TcpListener(IPAddress.Loopback, puerto)
        escucha.Start()
        Console.WriteLine("ServidorSql escuchando en 127.0.0.1," & puerto)
        Do
            Dim cliente As TcpClient = escucha.AcceptTcpClient()
            cliente.NoDelay = True
            Dim sesion As New SesionTds(cliente, almacen)
            Dim hilo As New Thread(AddressOf sesion.Atiende)
            hilo.IsBackground = True
            hilo.Start()
        Loop
    End Function

    ' The seed and schema files sit in the project folder: the current folder, or one the
    ' executable is built a few folders below.
    Private Function BuscaArchivo(ByVal nombre As String) As String
        If File.Exists(nombre) Then Return Path.GetFullPath(nombre)
        Dim dir As DirectoryInfo = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        For nivel As Integer = 0 To 6
            If dir Is Nothing Then Exit For
            Dim ruta As String = Path.Combine(dir.FullName, nombre)
            If File.Exists(ruta) Then Return ruta
            dir = dir.Parent
        Next
        Return Nothing
    End Function

End Module
