' Prints one of four yearly documents, honorarium or salary certificates and sworn statements, for
' a year and a RUT. Load proposes the year of VELTEVIK_Fecha. The person help button fills the RUT
' and name from FormBPersonas through the VELTEVIK_ globals. The print handler maps the combo text
' to a .rpt file, points its tables at the configured database and passes client, company, year
' and RUT.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormInfContCertificados

    Private Sub FormInfContCertificados_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfContCertificados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ComboTipoInforme.SelectedIndex = 0
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim F As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' VELTEVIK_LlaveActual is cleared here, whereas the quotation-request form passes
        ' "Proveedor". The RUT already typed goes in VELTEVIK_LlaveActual3.
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual3 = TxtRut.Text
        F.ShowDialog()
        ' A non-empty VELTEVIK_varstr1 marks a selection; otherwise the RUT and name are left as
        ' they were.
        If VELTEVIK_varstr1 <> "" Then
            TxtRut.Text = VELTEVIK_varstr1
            TxtNombre.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' Prints the yearly certificates and sworn statements; an empty RUT means everyone.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        ' Only the year is validated. The RUT is passed as typed, including when it is empty.
        If Not IsNumeric(TxtAno.Text) Then
            MsgBox("Debe indicar el año.")
            Exit Sub
        End If
        Dim wreporte As String = ""
        ' Option Compare Text makes these four labels match whatever the letter case. Any other
        ' text leaves wreporte empty.
        Select Case ComboTipoInforme.Text
            Case "Certificado de Honorarios"
                wreporte = "Inf_ContCertHonorarios"
            Case "Certificado de Remuneraciones"
                wreporte = "Inf_ContCertRemuneraciones"
            Case "Declaración Jurada Honorarios"
                wreporte = "Inf_ContDJHonorarios"
            Case "Declaración Jurada Remuneraciones"
                wreporte = "Inf_ContDJRemuneraciones"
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
            ' CInt runs inside the Try, so a year that passes IsNumeric but does not fit an
            ' Integer ends in the Catch message.
            Reporte.SetParameterValue("@Ano", CInt(TxtAno.Text))
            Reporte.SetParameterValue("@Rut", TxtRut.Text)
            Formulario.CrystalReportViewer1.ReportSource = Reporte
            Formulario.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
