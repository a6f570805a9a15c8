' Windows form that shows or exports a report held on a report server, using a ReportViewer in
' remote mode. A caller creates it with a client code, which becomes the first entry in
' parametros, and may add more parameters through the CargaParametros overloads. The caller then
' points the viewer at a report, either directly with InicializarServidor or through BuscaReporte,
' which looks the report name up with a stored procedure. The collected parameters are sent to the
' server when the form loads or when ExportarPdf renders the report to a PDF file.
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.text
Imports Newtonsoft.Json



Public Class Reporting
    ''' <summary>
    ''' Holds every parameter sent to the server report; the constructor puts "Cliente" first and
    ''' the CargaParametros overloads only append to it.
    ''' </summary>
    Public parametros As New ReportParameterCollection
    Public mcliente As String

    Public empresa As String
    Public Sub New(ByVal Cliente As String)
        InitializeComponent()
        mcliente = Cliente
        ' The third argument, False, adds Cliente as a hidden parameter.
        parametros.Add(New Microsoft.Reporting.WinForms.ReportParameter("Cliente", Cliente, False))
    End Sub
    ''' <summary>
    ''' Each element must be a List(Of String) with at least three items: the name, the value, and a
    ''' text that converts to Boolean for the visibility flag, such as "False". Any other element
    ''' type fails at the cast.
    ''' </summary>
    Public Sub CargaParametros(ByVal params As System.Collections.ArrayList)
        For i As Integer = 0 To params.Count - 1
            Dim lstParams As List(Of String) = params(i)
            parametros.Add(New Microsoft.Reporting.WinForms.ReportParameter(lstParams.Item(0).ToString, lstParams.Item(1).ToString, lstParams.Item(2).ToString))
        Next
    End Sub
    Public Sub CargaParametros(ByVal rpParameters As ReportParameterCollection)
        For Each myReportPar As ReportParameter In rpParameters
            parametros.Add(myReportPar)
        Next
    End Sub
    Public Sub CargaParametros(ByVal params As List(Of String))
        parametros.Add(New Microsoft.Reporting.WinForms.ReportParameter(params.Item(0).ToString, params.Item(1).ToString, params.Item(2).ToString))

    End Sub
    ''' <summary>
    ''' Must run before the form loads or an export starts. Example path:
    ''' "/ReportesConstructor/&lt;VELTEVIK_Pais&gt;/&lt;Reporte&gt;".
    ''' </summary>
    Public Sub InicializarServidor(ByVal Reporte As String)
        ReportViewer1.ProcessingMode = ProcessingMode.Remote
        Dim serv As ReportServerCredentials = ReportViewer1.ServerReport.ReportServerCredentials

        serv.NetworkCredentials = New System.Net.NetworkCredential(VELTEVIK_RSSU, VELTEVIK_RSSC)
        ReportViewer1.ServerReport.ReportServerUrl = New System.Uri(urlRSS)
        ReportViewer1.ServerReport.ReportPath = "/ReportesConstructor/" & VELTEVIK_Pais & "/" & Reporte
    End Sub
    ''' <summary>
    ''' Sends every collected parameter to the server report, then shows it as full pages in print
    ''' layout.
    ''' </summary>
    Private Sub Reporting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReportViewer1.ServerReport.SetParameters(parametros)
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.ZoomMode = ZoomMode.FullPage
        ReportViewer1.RefreshReport()

    End Sub
    ''' <summary>
    ''' Looks up report data for a client, company and report name. Returns the rows only when at
    ''' least one is found; an empty result or any error gives Nothing, and an error also calls
    ''' Cierra_Coneccion.
    ''' </summary>
    Public Function BuscaTipoReporte(ByVal Cliente As String, ByVal Empresa As String, ByVal Reporte As String) As DataTable
        Dim Datos As New DataTable
        Dim ObjCmd As New SqlCommand
        Try
            Abre_Coneccion_ADM()

            ObjCmd = New SqlCommand
            ObjCmd.CommandType = CommandType.StoredProcedure
            ObjCmd.CommandText = "TORVEREX_Admin_Reportes_Buscar"
            ObjCmd.Connection = Conn

            ObjCmd.Parameters.AddWithValue("@Cliente", Cliente).SqlDbType = SqlDbType.VarChar
            ObjCmd.Parameters.AddWithValue("@Empresa", Empresa).SqlDbType = SqlDbType.VarChar
            ObjCmd.Parameters.AddWithValue("@Reporte", Reporte).SqlDbType = SqlDbType.VarChar
            'instanciamos el IDataAdapter
            Dim AdaptadorTabla As SqlDataAdapter
            AdaptadorTabla = New SqlDataAdapter(ObjCmd)
            AdaptadorTabla.Fill(Datos)

            If Datos.Rows.Count > 0 Then
                Return Datos
            End If


        Catch ex As Exception
            Cierra_Coneccion()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs the same lookup as BuscaTipoReporte but with the constructor's client, and uses the
    ''' first column of the first row as the report name for InicializarServidor. With no rows,
    ''' Rows(0) throws and the error is caught here, leaving the viewer without a report path.
    ''' </summary>
    Public Sub BuscaReporte(ByVal Empresa As String, ByVal Reporte As String)
        Dim Datos As New DataTable
        Dim ObjCmd As New SqlCommand
        Try
            Abre_Coneccion_ADM()

            ObjCmd = New SqlCommand
            ObjCmd.CommandType = CommandType.StoredProcedure
            ObjCmd.CommandText = "TORVEREX_Admin_Reportes_Buscar"
            ObjCmd.Connection = Conn

            ObjCmd.Parameters.AddWithValue("@Cliente", mcliente).SqlDbType = SqlDbType.VarChar
            ObjCmd.Parameters.AddWithValue("@Empresa", Empresa).SqlDbType = SqlDbType.VarChar
            ObjCmd.Parameters.AddWithValue("@Reporte", Reporte).SqlDbType = SqlDbType.VarChar
            'instanciamos el IDataAdapter
            Dim AdaptadorTabla As SqlDataAdapter
            AdaptadorTabla = New SqlDataAdapter(ObjCmd)
            AdaptadorTabla.Fill(Datos)
            InicializarServidor(Datos.Rows(0)(0))

        Catch ex As Exception
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Renders the configured server report as PDF bytes and writes them to v_filename, creating or
    ''' overwriting that file; v_filename itself is not changed despite ByRef. Any error, including
    ''' a render failure, is shown in a message box, and no exception reaches the caller.
    ''' </summary>
    Public Sub ExportarPdf(ByRef v_filename As String)

        Try
            Dim mimeType As String = ""
            Dim Encoding As String = ""
            Dim extension As String = ""
            ReportViewer1.ServerReport.SetParameters(parametros)
            ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            ReportViewer1.ZoomMode = ZoomMode.FullPage
            ReportViewer1.RefreshReport()

            Dim warnings() As Warning
            Dim streamIDs() As String
            Dim bytes As Byte() = ReportViewer1.ServerReport.Render("PDF", Nothing, mimeType, Encoding, extension, streamIDs, warnings)
            Dim fs As FileStream = New FileStream(v_filename, FileMode.Create)
            fs.Write(bytes, 0, bytes.Length)
            fs.Close()
            fs = Nothing
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub


End Class
