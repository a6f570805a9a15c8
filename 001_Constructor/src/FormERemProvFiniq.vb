' Shows the Inf_ProvisionFiniquito report for a calculation date and result code taken from the
' screen. Load fills both fields from the shared VELTEVIK_ values. The print button runs Imprimir,
' which asks Informe for a loaded report, and Informe calls Datos to fetch its rows. Client,
' company, date and result code go both to the stored procedure and to the report's parameters, so
' the printed criteria match the rows.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Public Class FormERemProvFiniq

    Public MOD_AccionActual As String

    Private Sub FormERemProvFiniq_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemProvFiniq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        Inicia_campos()
    End Sub

    Private Sub Inicia_campos()
        DTPFechaCalculo.Value = VELTEVIK_Fecha
        ' Appending "" turns a Nothing result code into an empty string before it reaches the text
        ' box.
        TxtCResultado.Text = VELTEVIK_CResultado & ""
    End Sub

    ''' <summary>
    ''' The report's rows for the criteria on screen.
    ''' </summary>
    Private Function Datos() As DataTable
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemProvFiniquito_Buscar @Cliente,@Empresa,@FechaCalculo,@CResultado", Conn)
        ' The timeout is in seconds, so 15000 lets a slow search run for over four hours before
        ' Fill gives up.
        DataAdapter.SelectCommand.CommandTimeout = 15000
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' .Date drops the time of day, so the procedure receives midnight of the chosen day.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@FechaCalculo", DTPFechaCalculo.Value.Date)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@CResultado", TxtCResultado.Text)
        Dim DTDatos As New DataTable("RemProvFiniquito")
        ' If Fill fails, the error is shown and the empty table is still returned, so the report
        ' prints with no rows.
        Try
            DataAdapter.Fill(DTDatos)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Return DTDatos
    End Function

    ''' <summary>
    ''' Loads the report with the rows and criteria and shows it.
    ''' </summary>
    Private Function Informe() As ReportDocument
        Dim crdoc As New ReportDocument
        crdoc.Load(VELTEVIK_RutaInformes & "\Inf_ProvisionFiniquito.rpt")
        crdoc.SetDataSource(Datos())
        crdoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        crdoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        crdoc.SetParameterValue("@FechaCalculo", DTPFechaCalculo.Value.ToString("yyyy-MM-dd"))
        crdoc.SetParameterValue("@CResultado", TxtCResultado.Text)
        Return crdoc
    End Function

    Private Sub Imprimir()
        Dim lista As New FormInformes
        Try
            lista.CrystalReportViewer1.ReportSource = Informe()
            lista.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

End Class
