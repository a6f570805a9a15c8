' Stand-in for the Report Viewer control and its server report (Microsoft.Reporting.WinForms). No
' report server is reached: the server report keeps the server address, report path and parameter
' values it is given, the viewer shows them in its window, and Render("PDF") writes them as a plain
' PDF. The credentials are kept but never written out.
Imports System.Net
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Enum ProcessingMode
        Remote
    End Enum

    Public Enum DisplayMode
        PrintLayout
    End Enum

    Public Enum ZoomMode
        FullPage
    End Enum

    ''' <summary>A note from rendering; the stand-in's rendering makes none.</summary>
    Public Class Warning
    End Class

    Public Class ReportParameter
        Friend ReadOnly Nombre As String
        Friend ReadOnly Valor As String
        Friend ReadOnly Visible As Boolean

        Public Sub New(ByVal name As String, ByVal value As String, ByVal visible As Boolean)
            Nombre = name
            Valor = value
            Me.Visible = visible
        End Sub
    End Class

    Public Class ReportParameterCollection
        Implements IEnumerable(Of ReportParameter)

        Private ReadOnly _lista As New List(Of ReportParameter)

        Public Sub Add(ByVal item As ReportParameter)
            _lista.Add(item)
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ReportParameter) Implements IEnumerable(Of ReportParameter).GetEnumerator
            Return _lista.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _lista.GetEnumerator()
        End Function
    End Class

    Public Class ReportServerCredentials
        Public Property NetworkCredentials As ICredentials
    End Class

    Public Class ServerReport
        Private ReadOnly _parametros As New List(Of ReportParameter)

        Public ReadOnly Property ReportServerCredentials As New ReportServerCredentials
        Public Property ReportServerUrl As Uri
        Public Property ReportPath As String = ""

        ''' <summary>
        ''' A parameter set again by name replaces the earlier value.
        ''' </summary>
        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            For Each p In parameters
                _parametros.RemoveAll(Function(x) String.Equals(x.Nombre, p.Nombre, StringComparison.OrdinalIgnoreCase))
                _parametros.Add(p)
            Next
        End Sub

        ''' <summary>
        ''' Only "PDF" is asked for by the project. The bytes are a PDF listing the report and its
        ''' parameters; streams and warnings come back empty.
        ''' </summary>
        Public Function Render(ByVal format As String, ByVal deviceInfo As String, ByRef mimeType As String, ByRef encoding As String,
                               ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            If Not String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Formato no disponible: " & format)
            End If
            mimeType = "application/pdf"
            encoding = ""
            fileNameExtension = "pdf"
            streams = New String() {}
            warnings = New Warning() {}
            Return PdfTexto.Documento(Titulo, Resumen())
        End Function

        Friend ReadOnly Property Titulo As String
            Get
                Dim nombre = ReportPath.Substring(ReportPath.LastIndexOf("/"c) + 1)
                Return If(nombre = "", "Informe", nombre)
            End Get
        End Property

        Friend Function Resumen() As List(Of String)
            Dim lineas As New List(Of String)
            lineas.Add("Informe: " & ReportPath)
            lineas.Add("Servidor de informes: " & If(ReportServerUrl Is Nothing, "", ReportServerUrl.ToString()) & " (no consultado)")
            lineas.Add("Parámetros:")
            For Each p In _parametros
                lineas.Add("  " & p.Nombre & " = " & p.Valor & If(p.Visible, "", " (oculto)"))
            Next
            Return lineas
        End Function
    End Class

    ''' <summary>
    ''' Shows its server report's path, server and parameters when RefreshReport is called, with a
    ''' button to export them to PDF.
    ''' </summary>
    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _panel As New PanelInforme

        Public Sub New()
            Controls.Add(_panel)
        End Sub

        Public Property ProcessingMode As ProcessingMode
        Public ReadOnly Property ServerReport As New ServerReport

        ''' <summary>Kept only: the stand-in lays out no pages.</summary>
        Public Property ZoomMode As ZoomMode = ZoomMode.FullPage

        Private _displayMode As DisplayMode

        ''' <summary>Kept only: the stand-in lays out no pages.</summary>
        Public Sub SetDisplayMode(ByVal mode As DisplayMode)
            _displayMode = mode
        End Sub

        Public Sub RefreshReport()
            Dim informe = ServerReport
            Dim lineas = New List(Of String) From {informe.Titulo}
            lineas.AddRange(informe.Resumen())
            _panel.Mostrar(lineas, Nothing,
                           Sub(archivo) IO.File.WriteAllBytes(archivo, informe.Render("PDF", Nothing, "", "", "", Nothing, Nothing)))
        End Sub
    End Class

End Namespace
