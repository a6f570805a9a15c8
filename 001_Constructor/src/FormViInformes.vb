' Picks one of the real estate sales or treasury reports and shows it for a project, client and
' date range. Load copies the mode out of VELTEVIK_LlaveActual into MOD_Tipo, fills the report
' list to match it, and seeds the project and the range from the first day of VELTEVIK_Fecha's
' year to that date. The two help buttons open selection forms and read the choice back through
' shared VELTEVIK_ fields. Printing maps the report name to an .rpt file, points the report at the
' configured database, sets the filters as parameters and shows the report in FormInformes.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormViInformes
    ' The reports of real estate sales: "Ventas" (sales and their documents) or "Tesoreria"
    ' (payments), as the caller gives in VELTEVIK_LlaveActual.
    Public MOD_Tipo As String

    Private Sub FormViInformes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormViInformes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The & "" turns Nothing into "". Any value other than "Tesoreria", compared without
        ' regard to case, gives the sales list.
        MOD_Tipo = VELTEVIK_LlaveActual & ""
        If MOD_Tipo = "Tesoreria" Then
            Me.Text = "Informes de Tesorería"
            ComboTipoInforme.Items.AddRange(New Object() {"Pagos Recibidos", "Cuotas por Vencer", "Cuotas Vencidas"})
        Else
            Me.Text = "Informes de Ventas"
            ComboTipoInforme.Items.AddRange(New Object() {"Ventas", "Reservas", "Promesas", "Escrituras", "Desistimientos"})
        End If
        ComboTipoInforme.SelectedIndex = 0
        TxtCodProy.Text = VELTEVIK_Proyecto & ""
        DTPDesde.Value = DateSerial(Year(VELTEVIK_Fecha), 1, 1)
        DTPHasta.Value = VELTEVIK_Fecha
    End Sub

    Private Sub ButtonAyudaProy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaProy.Click
        Dim F As New FormVIProyectoB
        ' This is cleared first so that a form closed without a choice leaves "" and TxtCodProy
        ' keeps its text.
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' This overwrites the shared key that Load read the mode from, which is why the mode was
        ' copied into MOD_Tipo at load.
        VELTEVIK_LlaveActual = 0
        F.ShowDialog()
        If VELTEVIK_varstr2 <> "" Then TxtCodProy.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim F As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        ' The current Rut goes to the help form through VELTEVIK_LlaveActual3.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        F.ShowDialog()
        ' The name is taken only when a Rut came back.
        If VELTEVIK_varstr1 <> "" Then
            TxtRut.Text = VELTEVIK_varstr1
            TxtNombre.Text = VELTEVIK_varstr2
        End If
    End Sub

    ''' <summary>
    ''' Prints the chosen report between the dates given; an empty project or client means all.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        ' Only the dates are compared, so a range that starts and ends on the same day is
        ' accepted.
        If DTPDesde.Value.Date > DTPHasta.Value.Date Then
            MsgBox("La fecha desde no puede ser mayor que la fecha hasta.")
            Exit Sub
        End If
        Dim wreporte As String = ""
        ' The text is matched without regard to case. Text that matches no case leaves wreporte
        ' "", and the check below then stops.
        Select Case ComboTipoInforme.Text
            Case "Ventas"
                wreporte = "Inf_VIVentas"
            Case "Reservas"
                wreporte = "Inf_VIReservas"
            Case "Promesas"
                wreporte = "Inf_VIPromesas"
            Case "Escrituras"
                wreporte = "Inf_VIEscrituras"
            Case "Desistimientos"
                wreporte = "Inf_VIDesistimientos"
            Case "Pagos Recibidos"
                wreporte = "Inf_VITesoreriaPagos"
            Case "Cuotas por Vencer"
                wreporte = "Inf_VITesoreriaPorVencer"
            Case "Cuotas Vencidas"
                wreporte = "Inf_VITesoreriaVencidas"
        End Select
        If wreporte = "" Then
            MsgBox("Debe especificar tipo de informe.")
            Exit Sub
        End If
        Dim Reporte As New ReportDocument
        Dim Formulario As New FormInformes
        Try
            ' For example, "Cuotas Vencidas" loads Inf_VITesoreriaVencidas.rpt from
            ' VELTEVIK_RutaInformes.
            Reporte.Load(VELTEVIK_RutaInformes & "\" & wreporte & ".rpt")
            Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            ' Every report table is pointed at the configured server and database.
            Dim Conexion As New ConnectionInfo
            ' One ConnectionInfo object is reused for every table and its fields are set again on
            ' each pass. Setting Location to database.dbo.table makes each table read from the
            ' configured database.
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
            ' Each .rpt must declare these parameters under these names. The project and Rut are
            ' passed exactly as typed.
            Reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Reporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Reporte.SetParameterValue("@CodProy", TxtCodProy.Text)
            Reporte.SetParameterValue("@Desde", DTPDesde.Value.Date)
            Reporte.SetParameterValue("@Hasta", DTPHasta.Value.Date)
            Reporte.SetParameterValue("@Rut", TxtRut.Text)
            Formulario.Desplegar(Reporte)
        Catch ex As Exception
            ' A failure to load, log on or set a parameter only shows a message, and no report
            ' opens.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
