' Builds the form from its designer components, releases them on disposal, and declares its
' private state.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinEditors
Imports Constructor.FuncionesGlobales
Imports Constructor.FuncionesBasesDatos
Imports Newtonsoft.Json
Partial Public Class FormECompraDoc
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on explicit disposal, not from a finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region "Variables Globales"

    ''' <summary>
    ''' These Object fields start as empty strings rather than Nothing.
    ''' </summary>
    Private parEmpresa As Object = ""
    Private parDoc As Object = ""
    Private CambioAMonedaEmp As Object = ""
    ''' <summary>
    ''' The tables are created with the form, so they start empty, not Nothing.
    ''' </summary>
    Private dt As New DataTable
    Private dtLim As New DataTable
    Private dtParDoc As New DataTable

#End Region

End Class
