' Shows in a grid the rows returned by a SQL query that a shared variable passes in when the form
' loads, and calls ClearMemory when the form closes.
Imports System.Data
Imports System.Data.SqlClient
Public Class FormERemObligadPrevVer
    Dim qFiltro As String

    Private Sub FormERemObligadPrevVer_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormERemObligadPrevVer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemObligadPrevVer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Read once at load, so the caller must set VELTEVIK_varstr1 before showing this form; later
        ' changes are ignored.
        Me.qFiltro = VELTEVIK_varstr1
        Llena_Grilla()
    End Sub

    Private Sub Llena_Grilla()
        Abre_Coneccion(False)
        ' The query text is run exactly as given, so the grid's columns are whatever that query
        ' selects.
        Dim Adp As New SqlDataAdapter(Me.qFiltro, Conn)
        Dim Bs As New BindingSource
        Dim Dt As New DataTable
        Adp.Fill(Dt)
        Bs.DataSource = Dt
        DGVBuscar2.DataSource = Bs.DataSource
        Cierra_Coneccion()
    End Sub

End Class
