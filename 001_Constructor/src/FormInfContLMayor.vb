' Prints the general ledger for a year, a month range, an account range and a result centre as a
' Crystal report in FormInformes. The load handler presets the year and months from
' VELTEVIK_Fecha. Two account help buttons and a result-centre help button open pickers and read
' the choice back through the shared VELTEVIK_varstr1 and VELTEVIK_varstr2 values. The print
' handler checks year and months, picks one of four report files, or its folio variant, binds
' every table to the configured database, passes the filters, and releases the viewer and the
' report in its Finally.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormInfContLMayor

    Private Sub FormInfContLMayor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfContLMayor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtAno.Text = Year(VELTEVIK_Fecha)
        For i As Integer = 1 To 12
            ComboMesDesde.Items.Add(i.ToString)
            ComboMesHasta.Items.Add(i.ToString)
        Next
        ComboMesDesde.Text = "1"
        ComboMesHasta.Text = Month(VELTEVIK_Fecha).ToString
        ComboTipoInforme.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The first help button fills the lower account of the range and the second the upper one;
    ''' both clear the shared values first, so a dialog closed without a pick leaves the boxes as
    ''' they were.
    ''' </summary>
    Private Sub ButtonAyudaCuenta1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta1.Click
        Dim F As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtCuenta1.Text = VELTEVIK_varstr1
            TxtNombreCuenta1.Text = VELTEVIK_varstr2
        End If
    End Sub

    Private Sub ButtonAyudaCuenta2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta2.Click
        Dim F As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtCuenta2.Text = VELTEVIK_varstr1
            TxtNombreCuenta2.Text = VELTEVIK_varstr2
        End If
    End Sub

    Private Sub ButtonAyudaCResultado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim F As New FormBGlosas2
        ' Only varstr1 is cleared, and it is copied with no test, so closing the picker without a
        ' pick empties TxtCResultado, which the report then takes as all result centres.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        TxtCResultado.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Prints the general ledger for the months and accounts given; an empty account or result
    ''' centre means all of them.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        If Not IsNumeric(TxtAno.Text) Then
            MsgBox("Debe indicar el año.")
            Exit Sub
        End If
        ' Val compares the months as numbers, so a range from 12 to 1 is rejected while 4 to 4
        ' passes.
        If Val(ComboMesDesde.Text) > Val(ComboMesHasta.Text) Then
            MsgBox("El mes desde no puede ser mayor que el mes hasta.")
            Exit Sub
        End If
        Dim wreporte As String = ""
        ' Four types are mapped, each to its own file; any other text leaves wreporte empty and
        ' stops at the message below.
        Select Case ComboTipoInforme.Text
            Case "Totalizado por Cuenta"
                wreporte = "Inf_LibrosContLMayor"
            Case "Totalizado por Cuenta Apaisado"
                wreporte = "Inf_LibrosContLMayorApaisado"
            Case "Totalizado por Cuenta-Mes"
                wreporte = "Inf_LibrosContLMayorMes"
            Case "Totalizado por Cuenta-Mes Apaisado"
                wreporte = "Inf_LibrosContLMayorMesApaisado"
        End Select
        If wreporte = "" Then
            MsgBox("Debe especificar tipo de informe.")
            Exit Sub
        End If
        ' The folio variant of each report has the same name ending in 1.
        If CheckBoxFolio.Checked Then wreporte = wreporte & "1"
        Dim Reporte As New ReportDocument
        Dim Formulario As New FormInformes
        Try
            ' With "Totalizado por Cuenta-Mes" and folio checked, this loads
            ' Inf_LibrosContLMayorMes1.rpt.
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
            Reporte.SetParameterValue("@Ano", CInt(TxtAno.Text))
            Reporte.SetParameterValue("@MesDesde", CInt(ComboMesDesde.Text))
            Reporte.SetParameterValue("@MesHasta", CInt(ComboMesHasta.Text))
            ' The account range and the result centre are passed as the raw text box strings, so
            ' how an empty or reversed range is read is up to the report.
            Reporte.SetParameterValue("@CuentaDesde", TxtCuenta1.Text)
            Reporte.SetParameterValue("@CuentaHasta", TxtCuenta2.Text)
            Reporte.SetParameterValue("@CResultado", TxtCResultado.Text)
            Formulario.CrystalReportViewer1.ReportSource = Reporte
            Formulario.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The Finally runs after ShowDialog returns or after an error message, so on both
            ' paths the viewer is disposed and the report is closed before its own disposal.
            Formulario.Dispose()
            Reporte.Close()
            Reporte.Dispose()
        End Try
    End Sub
End Class
