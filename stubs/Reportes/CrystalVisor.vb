' Stand-in for Crystal Reports' viewer control (CrystalDecisions.Windows.Forms.CrystalReportViewer):
' no page is drawn. It shows what its ReportDocument was given (template, logon without password,
' parameters, formulas) and its data rows in a grid, with a button to export them to PDF.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _panel As New PanelInforme
        Private _reportSource As Object

        Public Sub New()
            Controls.Add(_panel)
        End Sub

        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                Dim informe = TryCast(value, ReportDocument)
                If informe Is Nothing Then
                    _panel.Mostrar({}, Nothing, Nothing)
                Else
                    Dim lineas = New List(Of String) From {informe.Titulo}
                    lineas.AddRange(informe.Resumen())
                    _panel.Mostrar(lineas, informe.Datos, AddressOf informe.ExportarA)
                End If
            End Set
        End Property

        ''' <summary>Kept only: the stand-in draws no groups to drill into.</summary>
        Public Property EnableDrillDown As Boolean = True
    End Class

End Namespace
