' Prints either the list of partidas or the unit-price analysis as a Crystal report in
' FormInformes. The load handler preselects the first report type. The print handler maps the type
' to its .rpt file, binds every table to the configured database and passes company, client, a
' budget id of 0 and the partida code as parameters.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormInfPartida

    Private Sub FormInfPartida_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfPartida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 selects the first entry of the combo's designed list, so a type is chosen unless
        ' the user changes it.
        ComboTipoInforme.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Prints the catalogue items (partidas); an empty code means all.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim wreporte As String = ""
        ' The two mapped types load Lis_Partidas.rpt or Imp_Partida.rpt; any other text stops at
        ' the message below.
        Select Case ComboTipoInforme.Text
            Case "Listado de Partidas"
                wreporte = "Lis_Partidas"
            Case "Análisis de Precio Unitario"
                wreporte = "Imp_Partida"
        End Select
        If wreporte = "" Then
            MsgBox("Debe especificar tipo de informe.")
            Exit Sub
        End If
        Dim Reporte As New ReportDocument
        Dim Formulario As New FormInformes
        Try
            Reporte.Load(VELTEVIK_RutaInformes & "\" & wreporte & ".rpt")
            Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            ' Every report table is pointed at the configured server and database.
            Dim Conexion As New ConnectionInfo
            For Each Tabla As Table In Reporte.Database.Tables
                Conexion.ServerName = VELTEVIK_Conn_ftp
                Conexion.DatabaseName = VELTEVIK_Conn_bdatos
                Conexion.UserID = VELTEVIK_Conn_usuario
                Conexion.Password = VELTEVIK_Conn_clave
                Dim LogOn As TableLogOnInfo = Tabla.LogOnInfo
                LogOn.ConnectionInfo = Conexion
                Tabla.ApplyLogOnInfo(LogOn)
                Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
            Next
            Reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Reporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            ' @IdPpto is always 0 here, so this form never passes a budget id to either report.
            Reporte.SetParameterValue("@IdPpto", 0)
            ' The partida text is passed as typed, so an empty box sends an empty string.
            Reporte.SetParameterValue("@Partida", TxtPartida.Text)
            Formulario.CrystalReportViewer1.ReportSource = Reporte
            Formulario.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
