' Collects an obra, a date range, an estado and one of two resource-request layouts, then shows
' the chosen Crystal Reports file in a FormInformes viewer. Load fills the fields from the
' VELTEVIK_ globals. The obra help button returns its choice through VELTEVIK_varstr1 and
' VELTEVIK_varstr2. The print button validates the input, loads the .rpt file, redirects its
' tables to the configured database and sets its parameters.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormInfComprasSR

    Private Sub FormInfComprasSR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfComprasSR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtObra.Text = VELTEVIK_Obra
        If TxtObra.Text <> "" Then TxtNombreObra.Text = Nombre_de_Obra(TxtObra.Text)
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        ' The range starts on day 1 of the month of VELTEVIK_Fecha and ends on VELTEVIK_Fecha, so
        ' a system date on the 20th covers the first 20 days of that month.
        DTPDesde.Value = DateSerial(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha), 1)
        DTPHasta.Value = VELTEVIK_Fecha
        ' Both combos start on their first entry, so the report can be printed without changing
        ' them.
        ComboEstado.SelectedIndex = 0
        ComboTipoInforme.SelectedIndex = 0
    End Sub

    Private Sub ButtonAyudaObra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra.Click
        Dim F As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtObra.Text = VELTEVIK_varstr1
            TxtNombreObra.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' Prints the resource requests made between the dates given.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        If DTPDesde.Value.Date > DTPHasta.Value.Date Then
            MsgBox("La fecha desde no puede ser mayor que la fecha hasta.")
            Exit Sub
        End If
        Dim wreporte As String = ""
        ' Option Compare Text makes these case labels match whatever the letter case. Any other
        ' text leaves wreporte empty, and the check below stops the print.
        Select Case ComboTipoInforme.Text
            Case "Solicitudes de Recurso Detallado"
                wreporte = "Inf_CompSRDetallado"
            Case "Solicitudes de Recurso Pendientes"
                wreporte = "Inf_CompSRPendientes"
        End Select
        If wreporte = "" Then
            MsgBox("Debe especificar tipo de informe.")
            Exit Sub
        End If
        Dim Reporte As New ReportDocument
        Dim Formulario As New FormInformes
        Try
            ' The path is VELTEVIK_RutaInformes, a backslash, the chosen name and .rpt. Any
            ' failure from here on is caught, and only its message is shown.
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
            Reporte.SetParameterValue("@Obra", TxtObra.Text)
            Reporte.SetParameterValue("@Desde", DTPDesde.Value.Date)
            Reporte.SetParameterValue("@Hasta", DTPHasta.Value.Date)
            ' The estado is sent as the visible text of the combo, not its index.
            Reporte.SetParameterValue("@Estado", ComboEstado.Text)
            Formulario.CrystalReportViewer1.ReportSource = Reporte
            Formulario.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
