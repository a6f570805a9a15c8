' Shows the Inf_Vacaciones report for a year, month, result code and calculation date taken from
' the screen. Load fills the month list and sets every field from VELTEVIK_Fecha and
' VELTEVIK_CResultado. The print button runs Imprimir, which asks Informe for a loaded report, and
' Informe calls Datos to fetch its rows. The same six criteria go to the stored procedure and to
' the report's parameters, so the printed criteria match the rows.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Public Class FormERemVacaciones

    Public MOD_AccionActual As String

    Private Sub FormERemVacaciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemVacaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        Inicia_campos()
    End Sub

    Private Sub Inicia_campos()
        ' Clearing first means the list holds exactly the twelve entries 1 to 12 each time it is
        ' filled.
        ComboMes.Items.Clear()
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ' Month returns a number that becomes its text, so a date in the third month shows "3",
        ' which matches a list entry.
        ComboMes.Text = Month(VELTEVIK_Fecha)
        TxtCResultado.Text = VELTEVIK_CResultado & ""
        DTPFechaCalculo.Value = VELTEVIK_Fecha
    End Sub

    ''' <summary>
    ''' The report's rows for the criteria on screen.
    ''' </summary>
    Private Function Datos() As DataTable
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemVacaciones_Buscar @Cliente,@Empresa,@Ano,@Mes,@CResultado,@FechaCalculo", Conn)
        DataAdapter.SelectCommand.CommandTimeout = 15000
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Val turns empty or non-numeric text into 0 and returns a Double, so AddWithValue sends a
        ' float parameter.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@CResultado", TxtCResultado.Text)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@FechaCalculo", DTPFechaCalculo.Value.Date)
        Dim DTDatos As New DataTable("RemVacaciones")
        Try
            ' A failed Fill shows the error and returns the empty table, which the report then
            ' prints without rows.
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
        crdoc.Load(VELTEVIK_RutaInformes & "\Inf_Vacaciones.rpt")
        crdoc.SetDataSource(Datos())
        crdoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        crdoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        crdoc.SetParameterValue("@Ano", Val(TxtAno.Text))
        crdoc.SetParameterValue("@Mes", Val(ComboMes.Text))
        crdoc.SetParameterValue("@CResultado", TxtCResultado.Text)
        ' The date reaches the report as a yyyy-MM-dd string, but it reached the query as a date
        ' value with no time.
        crdoc.SetParameterValue("@FechaCalculo", DTPFechaCalculo.Value.ToString("yyyy-MM-dd"))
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
