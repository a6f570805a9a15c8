' Loads Crystal Reports layouts for the payment statements of one project, points them at the
' configured SQL Server database and shows each in a modal FormInformes viewer, with seven print
' handlers that each read one tab's controls. FormInfEPago_Load fills every tab from session
' globals and reads the project's two budget ids into wpptoO and wpptoW. When session keys are
' set, it also preselects a contract and a statement. The print handlers then pass those fields
' and the tab's text boxes as report parameters. The search buttons trade values with lookup
' dialogs only through shared VELTEVIK_ globals, clearing the result globals before ShowDialog and
' copying them into the tab afterwards. Option Compare Text makes every = test between strings
' below, including each combo-box check, ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

''' <summary>
''' This screen prints payment-statement reports, one tab per report. Every tab starts on the
''' session project VELTEVIK_Obra, and each project search button is disabled in the designer.
''' </summary>
Public Class FormInfEPago

    Public wpptoO, wpptoW, wLCod, wLTot As Long

    Private Sub FormInfEPago_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


    End Sub

    Private Sub FormInfEPago_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close request, before the form goes away; nothing here sets e.Cancel, so
        ' the close always continues.
        ClearMemory()
    End Sub

    Private Sub FormInfEPago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' All seven tabs start on the same session project. The search buttons can later point
        ' individual tabs at another project, and each print handler reads only its own tab's box.
        TxtObra1.Text = VELTEVIK_Obra
        TxtObra2.Text = VELTEVIK_Obra
        TxtObra3.Text = VELTEVIK_Obra
        TxtObra4.Text = VELTEVIK_Obra
        TxtObra5.Text = VELTEVIK_Obra
        TxtObra6.Text = VELTEVIK_Obra
        TXTobra7.Text = VELTEVIK_Obra

        ' Nombre_de_Obra is called once per box with the same argument, so seven identical lookups
        ' run during load.
        TxtNombreObra1.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra2.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra3.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra4.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra5.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra6.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra7.Text = Nombre_de_Obra(VELTEVIK_Obra)

        ' The list is cleared first so it holds exactly these entries. ButtonImprimir1_Click
        ' branches on the combo's Text, not its index, so these strings must stay equal (ignoring
        ' case) to the ones tested there.
        ComboTipoImp1.Items.Clear()
        ComboTipoImp1.Items.Add("Asignado")
        ComboTipoImp1.Items.Add("Asignado-Ppto Original")
        ComboTipoImp1.Items.Add("Asignado-Ppto Trabajo")
        ComboTipoImp1.Text = "Asignado"

        ' As with ComboTipoImp1, ButtonImprimir3_Click compares against these exact texts, so
        ' renaming an entry here without changing that handler sends every print to its "Debe
        ' especificar tipo de informe." message.
        ComboTipoImp3.Items.Clear()
        ComboTipoImp3.Items.Add("Sin Presupuesto")
        ComboTipoImp3.Items.Add("Con Presupuesto")
        ComboTipoImp3.Text = "Sin Presupuesto"

        ' The strings are converted to dates with the current culture. Because day and month are
        ' both 01, the result is 1 January 2000 and 1 January 2020 whichever order the culture
        ' uses.
        DTPDesde5.Value = "01-01-2000"
        DTPHasta5.Value = "01-01-2020"

        DTPDesde7.Value = "01-01-2000"
        DTPHasta7.Value = "01-01-2020"

        ' ButtonImprimir7_Click matches the combo's text against these three strings. The initial
        ' text "Retenciones" equals none of them, so printing before a choice is made shows "Debe
        ' seleccionar informe." and stops.
        ComboTipo7.Items.Clear()
        ComboTipo7.Items.Add("Retenciones - Resumido")
        ComboTipo7.Items.Add("Retenciones - Detallado")
        ComboTipo7.Items.Add("Adelantos")
        ComboTipo7.Text = "Retenciones"

        ' ButtonImprimir7_Click maps ComboEstado by position: index 0 (blank) sends no filter, 1
        ' selects pending retentions and 2 selects paid ones. Reordering these items changes which
        ' filter each label sends.
        ComboEstado.Items.Clear()
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add("Pendiente")
        ComboEstado.Items.Add("Pagados")
        ComboEstado.SelectedIndex = 0

        ' The project row supplies both budget ids. The reader and connection are closed in both
        ' branches before Llena_Asignacion or Llena_EPago open their own below.
        Abre_Coneccion(False)
        Dim cmd1 As New SqlCommand
        Dim Reg1 As SqlDataReader
        cmd1.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra")
        cmd1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd1.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        cmd1.Connection = Conn
        Reg1 = cmd1.ExecuteReader
        If Reg1.Read Then
            ' A null column becomes 0 before CLng. For example, IdPpto null with IdPptoTrabajo 57
            ' leaves wpptoO = 0 and wpptoW = 57.
            wpptoO = CLng(IIf(DBNull.Value.Equals(Reg1.Item("IdPpto")), 0, Reg1.Item("IdPpto")))
            wpptoW = CLng(IIf(DBNull.Value.Equals(Reg1.Item("IdPptoTrabajo")), 0, Reg1.Item("IdPptoTrabajo")))
            Reg1.Close()
            Cierra_Coneccion()
        Else
            wpptoO = 0
            wpptoW = 0
            Reg1.Close()
            Cierra_Coneccion()
        End If

        ' A nonzero VELTEVIK_LlaveActual preselects the contract for both the allocation tab and the
        ' payment-statement tab. The text box must be filled before Llena_Asignacion runs, because
        ' that method reads its key from TxtIdEPAdmin1.
        If VELTEVIK_LlaveActual <> 0 Then
            TxtIdEPAdmin1.Text = VELTEVIK_LlaveActual
            TxtIdEPAdmin3.Text = VELTEVIK_LlaveActual
            ' Llena_Asignacion writes TxtNroContrato1. When that changes the text,
            ' TxtNroContrato1_TextChanged runs and writes its own lookup result, or an empty
            ' string, back into TxtIdEPAdmin1. From then on that box holds the lookup's value
            ' rather than VELTEVIK_LlaveActual.
            Llena_Asignacion()
        End If

        ' This check does not depend on the one above. A statement can therefore be preselected
        ' with no contract, and ButtonImprimir3_Click still refuses to print until TxtNroContrato3
        ' holds a nonzero number.
        If VELTEVIK_LlaveActual2 <> 0 Then
            TxtIdEPCabeza3.Text = VELTEVIK_LlaveActual2
            Llena_EPago()
        End If

        ' The same trimmed session name is shown on the seven labels, whichever project a tab's
        ' search later selects.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelObraAsignacion.Text = VELTEVIK_NombreCR.Trim
        LabelObraEPago.Text = VELTEVIK_NombreCR.Trim
        LabelObraFacturar.Text = VELTEVIK_NombreCR.Trim
        LabelObraPeriodo.Text = VELTEVIK_NombreCR.Trim
        LabelObraResumen.Text = VELTEVIK_NombreCR.Trim
        LabelObraRetencion.Text = VELTEVIK_NombreCR.Trim

        ' ToUpper together with Option Compare Text makes this match "Peru" in any case. TabPages
        ' is zero-based, so indexes 2 to 5 are the third through sixth tabs, and other countries
        ' keep the designer captions.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            Label12.Text = "Informes de Valorización"
            Me.Text = "Informes de Valorización"
            TabControlOpc.TabPages(2).Text = "Valorización"
            TabControlOpc.TabPages(3).Text = "Resumen Valoriz."
            TabControlOpc.TabPages(4).Text = "Valoriz.por Periodo"
            TabControlOpc.TabPages(5).Text = "Valoriz.por Facturar"
        End If
    End Sub

    Private Sub ButtonImprimir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim TalogOnInfo As TableLogOnInfo
        Dim tconnectionInfo As ConnectionInfo
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim REPORTE1 As String
        Dim myReporte As New FormInformes
        ' Any text other than the three listed entries (ignoring case) reaches the final Else,
        ' which shows a message without loading a report.
        If ComboTipoImp1.Text = "Asignado" Then
            ' The report file name gets a site suffix built from VELTEVIK_SiglaInternet with "." turned
            ' into "_". For example ".pe" gives "Inf_EPAsignacion_pe.rpt", while ".CL" (compared
            ' case-insensitively) gets no suffix and yields "Inf_EPAsignacion.rpt". The same
            ' naming rule is repeated in every print handler.
            REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EPAsignacion" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
            ' If the site-specific file is missing, the suffix is stripped to fall back to the
            ' base layout. For example, ".pe" gives "\Inf_EPAsignacion_pe.rpt"; if that file is
            ' absent, "_pe.rpt" is replaced by ".rpt" and "\Inf_EPAsignacion.rpt" is loaded. With
            ' ".CL" no suffix was added, so "_CL.rpt" is not found and the path stays the same.
            If File.Exists(REPORTE1) = False Then REPORTE1 = Replace(REPORTE1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
            Report.Load(REPORTE1)
            ' Credentials are set for the whole report first and then again table by table in the
            ' loop below, using the same four session values.
            Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            tconnectionInfo = New ConnectionInfo
            ' One ConnectionInfo is created before the loop and refilled with the same values on
            ' each pass. Each table's Location is rewritten to "<database>.dbo.<table>", for
            ' example "DB1.dbo.Tabla1", so the report reads from the session database.
            For Each Tabla In Report.Database.Tables
                tconnectionInfo.ServerName = VELTEVIK_Conn_ftp
                tconnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                tconnectionInfo.UserID = VELTEVIK_Conn_usuario
                tconnectionInfo.Password = VELTEVIK_Conn_clave
                TalogOnInfo = Tabla.LogOnInfo
                TalogOnInfo.ConnectionInfo = tconnectionInfo
                Tabla.ApplyLogOnInfo(TalogOnInfo)
                Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
            Next
            ' These names must match the parameters defined in the loaded .rpt; all three variants
            ' of this tab send the same five.
            Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Report.SetParameterValue("@Obra", TxtObra1.Text)
            ' Val turns the box text into a number, so an empty or non-numeric box gives 0 ("15"
            ' gives 15, "abc" gives 0).
            Report.SetParameterValue("@IdEPAdmin", Val(TxtIdEPAdmin1.Text))
            ' The plain "Asignado" report and the working-budget variant both use wpptoW; only the
            ' original-budget variant uses wpptoO.
            Report.SetParameterValue("@IdPpto", wpptoW)
            myReporte.CrystalReportViewer1.ReportSource = Report
            ' ShowDialog is modal, so this handler waits here until the viewer closes and only
            ' then disposes the report.
            myReporte.ShowDialog()
        ElseIf ComboTipoImp1.Text = "Asignado-Ppto Original" Then
            REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EPAsignacionPpto" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
            If File.Exists(REPORTE1) = False Then REPORTE1 = Replace(REPORTE1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
            Report.Load(REPORTE1)
            Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            tconnectionInfo = New ConnectionInfo
            For Each Tabla In Report.Database.Tables
                tconnectionInfo.ServerName = VELTEVIK_Conn_ftp
                tconnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                tconnectionInfo.UserID = VELTEVIK_Conn_usuario
                tconnectionInfo.Password = VELTEVIK_Conn_clave
                TalogOnInfo = Tabla.LogOnInfo
                TalogOnInfo.ConnectionInfo = tconnectionInfo
                Tabla.ApplyLogOnInfo(TalogOnInfo)
                Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
            Next
            Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Report.SetParameterValue("@Obra", TxtObra1.Text)
            Report.SetParameterValue("@IdEPAdmin", Val(TxtIdEPAdmin1.Text))
            Report.SetParameterValue("@IdPpto", wpptoO)
            myReporte.CrystalReportViewer1.ReportSource = Report
            myReporte.ShowDialog()
        ElseIf ComboTipoImp1.Text = "Asignado-Ppto Trabajo" Then
            REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EPAsignacionPptoW" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
            If File.Exists(REPORTE1) = False Then REPORTE1 = Replace(REPORTE1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
            Report.Load(REPORTE1)
            Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            tconnectionInfo = New ConnectionInfo
            For Each Tabla In Report.Database.Tables
                tconnectionInfo.ServerName = VELTEVIK_Conn_ftp
                tconnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                tconnectionInfo.UserID = VELTEVIK_Conn_usuario
                tconnectionInfo.Password = VELTEVIK_Conn_clave
                TalogOnInfo = Tabla.LogOnInfo
                TalogOnInfo.ConnectionInfo = tconnectionInfo
                Tabla.ApplyLogOnInfo(TalogOnInfo)
                Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
            Next
            Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Report.SetParameterValue("@Obra", TxtObra1.Text)
            Report.SetParameterValue("@IdEPAdmin", Val(TxtIdEPAdmin1.Text))
            Report.SetParameterValue("@IdPpto", wpptoW)
            myReporte.CrystalReportViewer1.ReportSource = Report
            myReporte.ShowDialog()
        Else
            MsgBox("Debe especificar tipo de informe.")
        End If
        ' Every branch ends here, including the message branch where nothing was loaded, so both
        ' objects created at the top are always disposed.
        myReporte.Dispose()
        Report.Dispose()
    End Sub

    Private Sub ButtonImprimir2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir2.Click
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim TalogOnInfo As TableLogOnInfo
        Dim tconnectionInfo As ConnectionInfo
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim REPORTE1 As String
        Dim myReporte As New FormInformes
        ' The comparison report takes no contract or budget id. Its area filter is the text of
        ' TxtCodigoArea2 as typed or set by ButtonAyudaArea2_Click, and it is empty if no area was
        ' chosen.
        REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EPAsignacionComparaPpto" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        If File.Exists(REPORTE1) = False Then REPORTE1 = Replace(REPORTE1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        Report.Load(REPORTE1)
        Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        tconnectionInfo = New ConnectionInfo
        For Each Tabla In Report.Database.Tables
            tconnectionInfo.ServerName = VELTEVIK_Conn_ftp
            tconnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            tconnectionInfo.UserID = VELTEVIK_Conn_usuario
            tconnectionInfo.Password = VELTEVIK_Conn_clave
            TalogOnInfo = Tabla.LogOnInfo
            TalogOnInfo.ConnectionInfo = tconnectionInfo
            Tabla.ApplyLogOnInfo(TalogOnInfo)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next
        Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Report.SetParameterValue("@Obra", TxtObra2.Text)
        Report.SetParameterValue("@CodigoArea", TxtCodigoArea2.Text)
        myReporte.CrystalReportViewer1.ReportSource = Report
        myReporte.ShowDialog()
        myReporte.Dispose()
        Report.Dispose()
    End Sub

    Private Sub ButtonImprimir3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir3.Click
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim TalogOnInfo As TableLogOnInfo
        Dim tconnectionInfo As ConnectionInfo
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim REPORTE1 As String
        Dim myReporte As New FormInformes
        ' Contract is checked before statement, and both use Val, so an empty or non-numeric box
        ' counts as 0 and stops the print with a message. The dispose calls at the end still run
        ' on these paths.
        If Val(TxtNroContrato3.Text) = 0 Then
            MsgBox("Debe seleccionar Nº de Contrato.")
        ElseIf Val(TxtNroEP3.Text) = 0 Then
            MsgBox("Debe seleccionar Nº de E.Pago.")
        Else
            If ComboTipoImp3.Text = "Sin Presupuesto" Then
                REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EP_sPpto" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                If File.Exists(REPORTE1) = False Then REPORTE1 = Replace(REPORTE1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                Report.Load(REPORTE1)
                Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                tconnectionInfo = New ConnectionInfo
                For Each Tabla In Report.Database.Tables
                    tconnectionInfo.ServerName = VELTEVIK_Conn_ftp
                    tconnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                    tconnectionInfo.UserID = VELTEVIK_Conn_usuario
                    tconnectionInfo.Password = VELTEVIK_Conn_clave
                    TalogOnInfo = Tabla.LogOnInfo
                    TalogOnInfo.ConnectionInfo = tconnectionInfo
                    Tabla.ApplyLogOnInfo(TalogOnInfo)
                    Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
                Next
                Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                Report.SetParameterValue("@Obra", TxtObra3.Text)
                Report.SetParameterValue("@IdEPAdmin", Val(TxtIdEPAdmin3.Text))
                Report.SetParameterValue("@IdEPCabeza", Val(TxtIdEPCabeza3.Text))
                ' Both variants of this tab pass wpptoO as @IdPpto; the choice between them
                ' changes only which layout file is loaded.
                Report.SetParameterValue("@IdPpto", wpptoO)
                myReporte.CrystalReportViewer1.ReportSource = Report
                myReporte.ShowDialog()
            ElseIf ComboTipoImp3.Text = "Con Presupuesto" Then
                REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EP_cPpto" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                If File.Exists(REPORTE1) = False Then REPORTE1 = Replace(REPORTE1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                Report.Load(REPORTE1)
                Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                tconnectionInfo = New ConnectionInfo
                For Each Tabla In Report.Database.Tables
                    tconnectionInfo.ServerName = VELTEVIK_Conn_ftp
                    tconnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                    tconnectionInfo.UserID = VELTEVIK_Conn_usuario
                    tconnectionInfo.Password = VELTEVIK_Conn_clave
                    TalogOnInfo = Tabla.LogOnInfo
                    TalogOnInfo.ConnectionInfo = tconnectionInfo
                    Tabla.ApplyLogOnInfo(TalogOnInfo)
                    Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
                Next
                Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                Report.SetParameterValue("@Obra", TxtObra3.Text)
                Report.SetParameterValue("@IdEPAdmin", TxtIdEPAdmin3.Text)
                Report.SetParameterValue("@IdEPCabeza", TxtIdEPCabeza3.Text)
                Report.SetParameterValue("@IdPpto", wpptoO)
                myReporte.CrystalReportViewer1.ReportSource = Report
                myReporte.ShowDialog()
            Else
                MsgBox("Debe especificar tipo de informe.")
            End If
        End If
        myReporte.Dispose()
        Report.Dispose()

    End Sub

    Private Sub ButtonImprimir4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir4.Click
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim TalogOnInfo As TableLogOnInfo
        Dim tconnectionInfo As ConnectionInfo
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim REPORTE1 As String
        Dim myReporte As New FormInformes
        ' The summary report is filtered only by client, company, project and the working budget
        ' wpptoW; no contract or statement id is sent.
        REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EP_Resumen" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        If File.Exists(REPORTE1) = False Then REPORTE1 = Replace(REPORTE1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        Report.Load(REPORTE1)
        Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        tconnectionInfo = New ConnectionInfo
        For Each Tabla In Report.Database.Tables
            tconnectionInfo.ServerName = VELTEVIK_Conn_ftp
            tconnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            tconnectionInfo.UserID = VELTEVIK_Conn_usuario
            tconnectionInfo.Password = VELTEVIK_Conn_clave
            TalogOnInfo = Tabla.LogOnInfo
            TalogOnInfo.ConnectionInfo = tconnectionInfo
            Tabla.ApplyLogOnInfo(TalogOnInfo)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next
        Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Report.SetParameterValue("@Obra", TxtObra4.Text)
        Report.SetParameterValue("@IdPpto", wpptoW)
        myReporte.CrystalReportViewer1.ReportSource = Report
        myReporte.ShowDialog()
        myReporte.Dispose()
        Report.Dispose()

    End Sub

    Private Sub ButtonImprimir5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir5.Click
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim TalogOnInfo As TableLogOnInfo
        Dim tconnectionInfo As ConnectionInfo
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim REPORTE1 As String
        Dim myReporte As New FormInformes
        REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EP_Periodo" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        If File.Exists(REPORTE1) = False Then REPORTE1 = Replace(REPORTE1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        Report.Load(REPORTE1)
        Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        tconnectionInfo = New ConnectionInfo
        For Each Tabla In Report.Database.Tables
            tconnectionInfo.ServerName = VELTEVIK_Conn_ftp
            tconnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            tconnectionInfo.UserID = VELTEVIK_Conn_usuario
            tconnectionInfo.Password = VELTEVIK_Conn_clave
            TalogOnInfo = Tabla.LogOnInfo
            TalogOnInfo.ConnectionInfo = tconnectionInfo
            Tabla.ApplyLogOnInfo(TalogOnInfo)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next
        Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Report.SetParameterValue("@Obra", TxtObra5.Text)
        ' The two pickers start at the range set in FormInfEPago_Load, 1 January 2000 to 1 January
        ' 2020, until the user changes them.
        Report.SetParameterValue("@Desde", DTPDesde5.Value)
        Report.SetParameterValue("@Hasta", DTPHasta5.Value)
        myReporte.CrystalReportViewer1.ReportSource = Report
        myReporte.ShowDialog()
        myReporte.Dispose()
        Report.Dispose()

    End Sub

    Private Sub ButtonImprimir6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir6.Click
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim TalogOnInfo As TableLogOnInfo
        Dim tconnectionInfo As ConnectionInfo
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim REPORTE1 As String
        Dim myReporte As New FormInformes
        ' This report receives only client, company and the project in TxtObra6.
        REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EPxFacturar" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        If File.Exists(REPORTE1) = False Then REPORTE1 = Replace(REPORTE1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        Report.Load(REPORTE1)
        Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        tconnectionInfo = New ConnectionInfo
        For Each Tabla In Report.Database.Tables
            tconnectionInfo.ServerName = VELTEVIK_Conn_ftp
            tconnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            tconnectionInfo.UserID = VELTEVIK_Conn_usuario
            tconnectionInfo.Password = VELTEVIK_Conn_clave
            TalogOnInfo = Tabla.LogOnInfo
            TalogOnInfo.ConnectionInfo = tconnectionInfo
            Tabla.ApplyLogOnInfo(TalogOnInfo)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next
        Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Report.SetParameterValue("@Obra", TxtObra6.Text)
        myReporte.CrystalReportViewer1.ReportSource = Report
        myReporte.ShowDialog()
        myReporte.Dispose()
        Report.Dispose()

    End Sub

    Private Sub ButtonImprimir7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir7.Click
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim TalogOnInfo As TableLogOnInfo
        Dim tconnectionInfo As ConnectionInfo
        Dim wFiltroTrx As String
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim REPORTE1 As String
        Dim myReporte As New FormInformes
        ' The file name is chosen first and loading happens once below. The Else branch leaves
        ' with Exit Sub before any layout is loaded.
        If ComboTipo7.Text = "Retenciones - Resumido" Then
            REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EP_RetencionesRes" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        ElseIf ComboTipo7.Text = "Retenciones - Detallado" Then
            REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EP_Retenciones" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        ElseIf ComboTipo7.Text = "Adelantos" Then
            REPORTE1 = VELTEVIK_RutaInformes & "\Inf_EP_Adelantos" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        Else
            MsgBox("Debe seleccionar informe.")
            Exit Sub
        End If
        ' The same missing-file fallback as the other handlers, applied to whichever of the three
        ' names was chosen.
        If File.Exists(REPORTE1) = False Then REPORTE1 = Replace(REPORTE1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        Report.Load(REPORTE1)
        Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        tconnectionInfo = New ConnectionInfo
        For Each Tabla In Report.Database.Tables
            tconnectionInfo.ServerName = VELTEVIK_Conn_ftp
            tconnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            tconnectionInfo.UserID = VELTEVIK_Conn_usuario
            tconnectionInfo.Password = VELTEVIK_Conn_clave
            TalogOnInfo = Tabla.LogOnInfo
            TalogOnInfo.ConnectionInfo = tconnectionInfo
            Tabla.ApplyLogOnInfo(TalogOnInfo)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next
        Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Report.SetParameterValue("@Obra", TXTobra7.Text)
        Report.SetParameterValue("@Desde", DTPDesde7.Value)
        Report.SetParameterValue("@Hasta", DTPHasta7.Value)
        ' The filter depends on the row's retention total minus its invoiced retention, with a
        ' missing invoice total counted as 0. For example, retention 1000 with no invoice gives
        ' 1000 - 0 > 0, so the row is pending (index 1). Retention 1000 with 1000 invoiced gives
        ' 0, so it counts as paid (index 2). Index 0 sends an empty string, which applies no
        ' filter.
        If ComboEstado.SelectedIndex = 0 Then
            wFiltroTrx = ""
        ElseIf ComboEstado.SelectedIndex = 1 Then
            wFiltroTrx = "having Sum(b.Retencion)-isnull(d.TotalFactRetenc,0)>0"
        ElseIf ComboEstado.SelectedIndex = 2 Then
            wFiltroTrx = "having Sum(b.Retencion)-isnull(d.TotalFactRetenc,0)=0"
        End If
        ' Only the summarized retention report receives @FiltroEstado; the detailed and advance
        ' reports get no value for it from here.
        If ComboTipo7.Text = "Retenciones - Resumido" Then Report.SetParameterValue("@FiltroEstado", wFiltroTrx)
        myReporte.CrystalReportViewer1.ReportSource = Report
        myReporte.ShowDialog()
        myReporte.Dispose()
        Report.Dispose()

    End Sub

    Private Sub ButtonAyudaObra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra1.Click
        Dim myForm As New FormBObras
        ' The result globals are reset before the dialog so that a value left by an earlier search
        ' is not copied into this tab. Whatever the dialog leaves in them after it closes is
        ' written to the two boxes.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' Every lookup dialog opened from this class is given "Seleccionar" in
        ' VELTEVIK_AccionActual before ShowDialog.
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra1.Text = VELTEVIK_varstr1
        TxtNombreObra1.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaObra2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra2.Click
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra2.Text = VELTEVIK_varstr1
        TxtNombreObra2.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaObra3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra3.Click
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra3.Text = VELTEVIK_varstr1
        TxtNombreObra3.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaObra4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra4.Click
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra4.Text = VELTEVIK_varstr1
        TxtNombreObra4.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaObra5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra5.Click
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra5.Text = VELTEVIK_varstr1
        TxtNombreObra5.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaObra6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra6.Click
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra6.Text = VELTEVIK_varstr1
        TxtNombreObra5.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaAsignacion1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAsignacion1.Click
        Dim myForm As New FormBEPAdmin
        ' Both numeric results are reset to 0. If the dialog leaves them there, the boxes receive
        ' "0" rather than staying empty.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual3 = ""
        myForm.ShowDialog()
        ' TxtIdEPAdmin1 is written before TxtNroContrato1. When the second write changes the text,
        ' TxtNroContrato1_TextChanged runs and replaces TxtIdEPAdmin1 with the id it finds for the
        ' session project and that contract number, or with "" if none.
        TxtIdEPAdmin1.Text = VELTEVIK_varnum1
        TxtNroContrato1.Text = VELTEVIK_varnum2

    End Sub

    Private Sub ButtonAyudaArea2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaArea2.Click
        Dim myForm As New FormBArea
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' The area search is limited to the working budget, which is passed through the shared
        ' VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = wpptoW
        myForm.ShowDialog()
        ' The chosen area code is what ButtonImprimir2_Click sends as @CodigoArea.
        TxtCodigoArea2.Text = VELTEVIK_varstr1
        TxtNombreArea2.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaEPAdmin3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaEPAdmin3.Click
        Dim myForm As New FormBEPAdmin
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        ' Picking a contract here does not clear TxtIdEPCabeza3 or TxtNroEP3, so a statement
        ' chosen earlier for another contract stays in place until a new statement is picked.
        myForm.ShowDialog()
        TxtIdEPAdmin3.Text = VELTEVIK_varnum1
        TxtNroContrato3.Text = VELTEVIK_varnum2

    End Sub

    Private Sub ButtonAyudaEP3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaEP3.Click
        Dim myForm As New FormBEPago
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        ' The payment-statement search is limited to the contract chosen on this tab, passed
        ' through VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2.
        VELTEVIK_LlaveActual = TxtIdEPAdmin3.Text
        VELTEVIK_LlaveActual2 = TxtNroContrato3.Text
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        myForm.ShowDialog()
        ' ButtonImprimir3_Click requires TxtNroEP3 to be nonzero after Val, so a dialog that
        ' leaves VELTEVIK_varnum2 at 0 blocks printing.
        TxtIdEPCabeza3.Text = VELTEVIK_varnum1
        TxtNroEP3.Text = VELTEVIK_varnum2

    End Sub

    ''' <summary>
    ''' This runs on every change to the contract number, including each keystroke and each value
    ''' set from code. It looks up IdEPAdmin for the session's VELTEVIK_Obra, not for TxtObra1. When no
    ''' row matches, TxtIdEPAdmin1 is cleared.
    ''' </summary>
    Private Sub TxtNroContrato1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNroContrato1.TextChanged
        Dim cmd1 As SqlCommand
        Dim Rs1 As SqlDataReader

        Abre_Coneccion(False)
        cmd1 = New SqlCommand
        cmd1.CommandText = String.Format("exec TORVEREX_epadmincabeza_Editar2 @Cliente, @Empresa, @Obra, @NroContrato")
        cmd1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd1.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        ' The box text is passed as typed. An empty box is sent as an empty string, and a row is
        ' still looked up with it.
        cmd1.Parameters.AddWithValue("@NroContrato", TxtNroContrato1.Text)
        cmd1.Connection = Conn
        Rs1 = cmd1.ExecuteReader
        If Rs1.Read Then
            ' A null IdEPAdmin yields "" just like a missing row, so the printers later read 0
            ' through Val.
            TxtIdEPAdmin1.Text = IIf(DBNull.Value.Equals(Rs1.Item("IdEPAdmin")), "", Rs1.Item("IdEPAdmin"))
        Else
            TxtIdEPAdmin1.Text = ""
        End If
        Rs1.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Called from FormInfEPago_Load after TxtIdEPAdmin1 has been filled. It copies the contract
    ''' number into both contract boxes, on tab 1 and tab 3. When no row matches, both boxes keep
    ''' their previous text.
    ''' </summary>
    Private Sub Llena_Asignacion()
        Dim cmd1 As SqlCommand
        Dim Rs1 As SqlDataReader

        Abre_Coneccion(False)
        cmd1 = New SqlCommand
        cmd1.CommandText = String.Format("exec TORVEREX_epadmincabeza_Editar @IdEPAdmin")
        cmd1.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin1.Text)
        cmd1.Connection = Conn
        Rs1 = cmd1.ExecuteReader
        If Rs1.Read Then
            TxtNroContrato1.Text = IIf(DBNull.Value.Equals(Rs1.Item("NroContrato")), "", Rs1.Item("NroContrato"))
            TxtNroContrato3.Text = IIf(DBNull.Value.Equals(Rs1.Item("NroContrato")), "", Rs1.Item("NroContrato"))
        End If
        Rs1.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Called from FormInfEPago_Load after TxtIdEPCabeza3 has been filled. When no row matches,
    ''' TxtNroEP3 keeps its previous text, so ButtonImprimir3_Click's statement check decides
    ''' whether printing can go ahead.
    ''' </summary>
    Private Sub Llena_EPago()
        Dim cmd1 As SqlCommand
        Dim Rs1 As SqlDataReader

        Abre_Coneccion(False)
        cmd1 = New SqlCommand
        cmd1.CommandText = String.Format("exec TORVEREX_epcabeza_Editar @IdEPCabeza")
        cmd1.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza3.Text)
        cmd1.Connection = Conn
        Rs1 = cmd1.ExecuteReader
        If Rs1.Read Then
            TxtNroEP3.Text = IIf(DBNull.Value.Equals(Rs1.Item("NroEP")), "", Rs1.Item("NroEP"))
        End If
        Rs1.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ComboTipo7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTipo7.SelectedIndexChanged
        LblEstado.Visible = (ComboTipo7.Text = "Retenciones - Resumido")
        ComboEstado.Visible = (ComboTipo7.Text = "Retenciones - Resumido")
        ComboEstado.SelectedIndex = 0
    End Sub
End Class
