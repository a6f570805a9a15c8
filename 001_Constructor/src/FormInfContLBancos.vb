' Lets the user choose a year, a month range and one account, then prints the bank cash book for
' them as a Crystal report in FormInformes. The load handler presets the filters from
' VELTEVIK_Fecha. The account help button fills the account from the shared VELTEVIK_varstr1 and
' VELTEVIK_varstr2 values that the chart-of-accounts picker leaves behind. The print handler
' checks the filters, binds every report table to the configured database and passes the filters
' as parameters.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormInfContLBancos

    Private Sub FormInfContLBancos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfContLBancos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The defaults run from January to the month of VELTEVIK_Fecha, in its year; a date in May
        ' gives months 1 to 5.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        For i As Integer = 1 To 12
            ComboMesDesde.Items.Add(i.ToString)
            ComboMesHasta.Items.Add(i.ToString)
        Next
        ComboMesDesde.Text = "1"
        ComboMesHasta.Text = Month(VELTEVIK_Fecha).ToString
        ComboTipoInforme.SelectedIndex = 0
    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim F As New FormEPlanCuenta
        ' The shared values are cleared before the picker opens, so a dialog closed without a pick
        ' leaves varstr1 empty and the account boxes unchanged.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtCuenta.Text = VELTEVIK_varstr1
            TxtNombreCuenta.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' Prints the cash book of one bank account for the months given.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        If Not IsNumeric(TxtAno.Text) Then
            MsgBox("Debe indicar el año.")
            Exit Sub
        End If
        ' Val compares the months as numbers, so a range from 10 to 9 is refused and 9 to 10
        ' passes, where a text comparison would order "10" before "9".
        If Val(ComboMesDesde.Text) > Val(ComboMesHasta.Text) Then
            MsgBox("El mes desde no puede ser mayor que el mes hasta.")
            Exit Sub
        End If
        If TxtCuenta.Text = "" Then
            MsgBox("Debe indicar la cuenta.")
            Exit Sub
        End If
        Dim wreporte As String = ""
        ' Only "Libro Caja Bancos" is mapped; any other or empty type leaves wreporte empty and
        ' stops at the message below.
        Select Case ComboTipoInforme.Text
            Case "Libro Caja Bancos"
                wreporte = "Inf_ContLibroCajaBancos"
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
            ' CInt runs inside the Try, so a year or month text it cannot convert raises an error
            ' that the Catch shows as a message.
            Reporte.SetParameterValue("@Ano", CInt(TxtAno.Text))
            Reporte.SetParameterValue("@MesDesde", CInt(ComboMesDesde.Text))
            Reporte.SetParameterValue("@MesHasta", CInt(ComboMesHasta.Text))
            Reporte.SetParameterValue("@Cuenta", TxtCuenta.Text)
            Formulario.CrystalReportViewer1.ReportSource = Reporte
            Formulario.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
