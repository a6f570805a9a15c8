' Prepares a report screen for the current work (VELTEVIK_Obra) and, on each print button, opens a
' Crystal Reports file, points every table at the configured SQL Server database and shows the
' report modally in a FormInformes viewer. The Load handler fills each numbered group of controls
' with the work code and name, default date ranges and state combos, and reads wppto through the
' TORVEREX_mobras_Editar procedure on the shared Conn. Each ButtonImprimirN_Click reads only the
' controls whose names end in N, so changing one group's fields affects only that group's report.
' Every print handler follows the same order: load the .rpt, apply logon to all tables, set
' parameters, show, then dispose the viewer and close and dispose the report after it returns.
' Option Compare Text makes the string comparisons here, such as the report-type checks, ignore
' case.
Option Compare Text

Imports Newtonsoft.Json
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports System.IO.Path
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Drawing.Imaging

Partial Public Class FormInfTrato
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form loads; the Handles MyBase.Load clause, not the method name, is what wires
    ''' it to this form's Load event.
    ''' </summary>
    Private Sub FormInfBodega_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' All eight work fields get the same VELTEVIK_Obra, but each print handler reads only its
        ' own copy (TxtObra1 for button 1, TxtObra2 for button 2 and so on), so the user can
        ' change the work for one report without touching the others.
        TxtObra1.Text = VELTEVIK_Obra
        TxtObra2.Text = VELTEVIK_Obra
        TxtObra3.Text = VELTEVIK_Obra
        TxtObra4.Text = VELTEVIK_Obra
        TxtObra5.Text = VELTEVIK_Obra
        TxtObra6.Text = VELTEVIK_Obra
        TxtObra7.Text = VELTEVIK_Obra
        TxtObra8.Text = VELTEVIK_Obra

        ' Nombre_de_Obra is called once per field with the same argument, eight calls in all.
        TxtNombreObra1.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra2.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra3.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra4.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra5.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra6.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra7.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra8.Text = Nombre_de_Obra(VELTEVIK_Obra)

        ' Clearing first leaves exactly these three entries; ButtonImprimir1_Click compares
        ' ComboTipoImp1.Text against the same literals, so renaming an entry here needs the same
        ' change there.
        ComboTipoImp1.Items.Clear()
        ComboTipoImp1.Items.Add("Vale en Blanco")
        ComboTipoImp1.Items.Add("Vale Informe")
        ComboTipoImp1.Items.Add("Vale en blanco por Area")
        ComboTipoImp1.SelectedItem = 0

        ' The string is converted to a Date on assignment; since day and month are both 01, it
        ' gives 1 January 2000 whether the culture reads day-month or month-day.
        DTPFDesde2.Value = "01-01-2000"
        DTPFHasta2.Value = "01-01-2090"
        ' An empty entry comes first so the state can be left blank; ButtonImprimir2_Click then
        ' passes ComboEstado2.Text to the report as an empty string.
        ComboEstado2.Items.Clear()
        ComboEstado2.Items.Add("")
        ComboEstado2.Items.Add(aEstadoDoc(0))
        ComboEstado2.Items.Add(aEstadoDoc(1))
        ComboEstado2.Items.Add(aEstadoDoc(2))
        ComboEstado2.SelectedItem = 0

        ComboEstadoAprobado2.Items.Clear()
        ComboEstadoAprobado2.Items.Add("")
        ComboEstadoAprobado2.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado2.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado2.Items.Add(aEstadoAprobado(2))
        ' Unlike ComboEstado2, this combo opens with a value shown: aEstadoAprobado(2), the last
        ' of the three states added above, becomes the default approval filter.
        ComboEstadoAprobado2.Text = aEstadoAprobado(2)

        ' Group 3 gets the same date range and the same two state lists as group 2.
        DTPFDesde3.Value = "01-01-2000"
        DTPFHasta3.Value = "01-01-2090"
        ComboEstado3.Items.Clear()
        ComboEstado3.Items.Add("")
        ComboEstado3.Items.Add(aEstadoDoc(0))
        ComboEstado3.Items.Add(aEstadoDoc(1))
        ComboEstado3.Items.Add(aEstadoDoc(2))
        ComboEstado3.SelectedItem = 0

        ComboEstadoAprobado3.Items.Clear()
        ComboEstadoAprobado3.Items.Add("")
        ComboEstadoAprobado3.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado3.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado3.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado3.Text = aEstadoAprobado(2)

        ' Group 4's range starts in 2010, whereas the other groups start in 2000.
        DTPFDesde4.Value = "01-01-2010"
        DTPFHasta4.Value = "01-01-2090"
        ComboEstado4.Items.Clear()
        ComboEstado4.Items.Add("")
        ComboEstado4.Items.Add(aEstadoDoc(0))
        ComboEstado4.Items.Add(aEstadoDoc(1))
        ComboEstado4.Items.Add(aEstadoDoc(2))
        ComboEstado4.SelectedItem = 0

        ComboEstadoAprobado4.Items.Clear()
        ComboEstadoAprobado4.Items.Add("")
        ComboEstadoAprobado4.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado4.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado4.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado4.Text = aEstadoAprobado(2)

        ' Group 5 repeats group 2's range and lists.
        DTPFDesde5.Value = "01-01-2000"
        DTPFHasta5.Value = "01-01-2090"
        ComboEstado5.Items.Clear()
        ComboEstado5.Items.Add("")
        ComboEstado5.Items.Add(aEstadoDoc(0))
        ComboEstado5.Items.Add(aEstadoDoc(1))
        ComboEstado5.Items.Add(aEstadoDoc(2))
        ComboEstado5.SelectedItem = 0

        ComboEstadoAprobado5.Items.Clear()
        ComboEstadoAprobado5.Items.Add("")
        ComboEstadoAprobado5.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado5.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado5.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado5.Text = aEstadoAprobado(2)

        ' Group 6 gets only a date range, because its report takes no state filters.
        DTPFDesde6.Value = "01-01-2000"
        DTPFHasta6.Value = "01-01-2090"

        ' The connection is opened before the command is bound to the shared Conn, and each branch
        ' below closes it once the reader is finished.
        Abre_Coneccion(False)
        Dim cm As New SqlClient.SqlCommand
        ' The three values are bound as named parameters, so they reach the procedure as
        ' parameters rather than as text spliced into the SQL.
        cm.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        cm.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = cm.ExecuteReader
        ' Only the first row is read; any further rows are ignored.
        If dr.Read Then
            ' A DBNull IdPptoTrabajo maps to 0, so wppto ends up 0 both when the column is null
            ' and when no row comes back.
            wppto = IIf(DBNull.Value.Equals(dr!IdPptoTrabajo), 0, dr!IdPptoTrabajo)
            ' The reader is closed before Cierra_Coneccion, as an open reader keeps the connection
            ' busy.
            dr.Close()
            Cierra_Coneccion()
        Else
            wppto = 0
            dr.Close()
            Cierra_Coneccion()
        End If

        ' Group 8 gets a 2000 to 2090 range, and TxtCuadrilla8 receives 0, which the Text property
        ' turns into the string "0".
        DTPDesde8.Value = "01-01-2000"
        DTPHasta8.Value = "01-01-2090"
        TxtCuadrilla8.Text = 0

        ' Trim removes leading and trailing spaces from VELTEVIK_NombreCR before the same text is
        ' shown in all eight labels.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelObraArea.Text = VELTEVIK_NombreCR.Trim
        LabelObraClasificados.Text = VELTEVIK_NombreCR.Trim
        LabelObraDetalle.Text = VELTEVIK_NombreCR.Trim
        LabelObraListado.Text = VELTEVIK_NombreCR.Trim
        LabelObraPersona.Text = VELTEVIK_NombreCR.Trim
        LabelObraResumen.Text = VELTEVIK_NombreCR.Trim
        LabelObraResumido.Text = VELTEVIK_NombreCR.Trim

    End Sub

    ''' <summary>
    ''' Chooses one of three .rpt files from ComboTipoImp1.Text; the first two need area, partida
    ''' and resource and pass the same eight parameters, while the area batch needs only the area.
    ''' Any other text, including an empty combo, shows a message and loads nothing.
    ''' </summary>
    Private Sub ButtonImprimir1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonImprimir1.Click
        ' Rpt and fi are created before the branch so the single cleanup after the If serves every
        ' path that reaches it.
        Dim Rpt As New ReportDocument
        Dim fi As New FormInformes

        ' Under Option Compare Text this equality ignores case, so "vale en blanco" would also
        ' pick this report; it is a full match, so it does not also catch "Vale en blanco por
        ' Area".
        If ComboTipoImp1.Text = "Vale en Blanco" Then
            ' Or evaluates all three checks; any empty field stops the handler before a report is
            ' loaded.
            If TxtCodigoArea1.Text = "" Or TxtPartida1.Text = "" Or TxtIdRec1.Text = "" Then
                MsgBox("Debe especificar Area/Partida/Recurso.")
                Exit Sub
            End If
            ' The file name is joined to VELTEVIK_RutaInformes with a backslash, e.g. a folder
            ' C:\Rep gives C:\Rep\Imp_TratoVale.rpt.
            Rpt.Load(VELTEVIK_RutaInformes & "\Imp_TratoVale.rpt")
            ' SetDatabaseLogon sets credentials for the whole report; the loop below still gives
            ' each table its own full connection info.
            Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim crConexionInfo As New ConnectionInfo
            Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
            Dim todasTablas As Tables
            todasTablas = Rpt.Database.Tables
            ' crConexionInfo is a single object refilled with the same four values on every pass,
            ' and each table takes it in through its own LogOnInfo and ApplyLogOnInfo; after
            ' applying, the password is written once more straight onto the table's LogOnInfo.
            For Each Tabla In todasTablas
                crConexionInfo.ServerName = VELTEVIK_Conn_ftp
                crConexionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                crConexionInfo.UserID = VELTEVIK_Conn_usuario
                crConexionInfo.Password = VELTEVIK_Conn_clave
                Dim crInfoTablaLogOn As TableLogOnInfo = Tabla.LogOnInfo
                crInfoTablaLogOn.ConnectionInfo = crConexionInfo
                Tabla.ApplyLogOnInfo(crInfoTablaLogOn)
                Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Qualifying each table as database.dbo.table makes it read from VELTEVIK_Conn_bdatos
                ' instead of the database saved in the .rpt file.
                Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
            Next Tabla
            ' Each name passed to SetParameterValue has to match a parameter defined in the loaded
            ' .rpt file.
            Rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rpt.SetParameterValue("@Obra", TxtObra1.Text)
            Rpt.SetParameterValue("@CodigoArea", TxtCodigoArea1.Text)
            Rpt.SetParameterValue("@Partida", TxtPartida1.Text)
            ' Val returns the leading number of the text and 0 when there is none, so "12abc"
            ' passes 12 and an empty TxtIdDet1 passes 0; TxtIdRec1, by contrast, is passed as
            ' text.
            Rpt.SetParameterValue("@IdDet", Val(TxtIdDet1.Text))
            Rpt.SetParameterValue("@IdRec", TxtIdRec1.Text)
            Rpt.SetParameterValue("@IdAnalisis", Val(TxtIdAnalisis1.Text))
            ' ShowDialog blocks until the viewer is closed, so the report stays loaded while it is
            ' displayed and is released only by the cleanup after the If.
            fi.CrystalReportViewer1.ReportSource = Rpt
            fi.ShowDialog()

        ElseIf ComboTipoImp1.Text = "Vale Informe" Then

            ' Same checks and same parameter list as the branch above; only the .rpt file differs.
            If TxtCodigoArea1.Text = "" Or TxtPartida1.Text = "" Or TxtIdRec1.Text = "" Then
                MsgBox("Debe especificar Area/Partida/Recurso.")
                Exit Sub
            End If
            Rpt.Load(VELTEVIK_RutaInformes & "\Imp_TratoValeInforme.rpt")
            Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim crConexionInfo As New ConnectionInfo
            Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
            Dim todasTablas As Tables
            todasTablas = Rpt.Database.Tables
            For Each Tabla In todasTablas
                crConexionInfo.ServerName = VELTEVIK_Conn_ftp
                crConexionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                crConexionInfo.UserID = VELTEVIK_Conn_usuario
                crConexionInfo.Password = VELTEVIK_Conn_clave
                Dim crInfoTablaLogOn As TableLogOnInfo = Tabla.LogOnInfo
                crInfoTablaLogOn.ConnectionInfo = crConexionInfo
                Tabla.ApplyLogOnInfo(crInfoTablaLogOn)
                Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
            Next Tabla
            Rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rpt.SetParameterValue("@Obra", TxtObra1.Text)
            Rpt.SetParameterValue("@CodigoArea", TxtCodigoArea1.Text)
            Rpt.SetParameterValue("@Partida", TxtPartida1.Text)
            Rpt.SetParameterValue("@IdDet", Val(TxtIdDet1.Text))
            Rpt.SetParameterValue("@IdRec", TxtIdRec1.Text)
            Rpt.SetParameterValue("@IdAnalisis", Val(TxtIdAnalisis1.Text))
            fi.CrystalReportViewer1.ReportSource = Rpt
            fi.ShowDialog()

        ElseIf ComboTipoImp1.Text = "Vale en blanco por Area" Then
            ' The batch report needs only the area; partida, resource and the two numeric ids are
            ' not passed.
            If TxtCodigoArea1.Text = "" Then
                MsgBox("Debe especificar Area.")
                Exit Sub
            End If
            Rpt.Load(VELTEVIK_RutaInformes & "\Imp_TratoValeLote.rpt")
            Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim crConexionInfo As New ConnectionInfo
            Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
            Dim todasTablas As Tables
            todasTablas = Rpt.Database.Tables
            For Each Tabla In todasTablas
                crConexionInfo.ServerName = VELTEVIK_Conn_ftp
                crConexionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                crConexionInfo.UserID = VELTEVIK_Conn_usuario
                crConexionInfo.Password = VELTEVIK_Conn_clave
                Dim crInfoTablaLogOn As TableLogOnInfo = Tabla.LogOnInfo
                crInfoTablaLogOn.ConnectionInfo = crConexionInfo
                Tabla.ApplyLogOnInfo(crInfoTablaLogOn)
                Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
            Next Tabla
            Rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rpt.SetParameterValue("@Obra", TxtObra1.Text)
            Rpt.SetParameterValue("@CodigoArea", TxtCodigoArea1.Text)
            fi.CrystalReportViewer1.ReportSource = Rpt
            fi.ShowDialog()

        Else
            ' No report is loaded on this path, so the cleanup below runs on an empty
            ' ReportDocument.
            MsgBox("Debe especificar tipo de informe.")

        End If
        ' The viewer form is disposed first, then the report it displayed is closed and disposed.
        fi.Dispose()
        Rpt.Close()
        Rpt.Dispose()

    End Sub
    ''' <summary>
    ''' Group 2 report, filtered by TxtObra2, the two date pickers, both state combos and the person
    ''' id.
    ''' </summary>
    Private Sub ButtonImprimir2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonImprimir2.Click
        Dim Rpt As New ReportDocument
        Dim fi As New FormInformes

        Rpt.Load(VELTEVIK_RutaInformes & "\InfTratosResumido.rpt")
        Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim crConexionInfo As New ConnectionInfo
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim todasTablas As Tables
        todasTablas = Rpt.Database.Tables
        For Each Tabla In todasTablas
            crConexionInfo.ServerName = VELTEVIK_Conn_ftp
            crConexionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConexionInfo.UserID = VELTEVIK_Conn_usuario
            crConexionInfo.Password = VELTEVIK_Conn_clave
            Dim crInfoTablaLogOn As TableLogOnInfo = Tabla.LogOnInfo
            crInfoTablaLogOn.ConnectionInfo = crConexionInfo
            Tabla.ApplyLogOnInfo(crInfoTablaLogOn)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next Tabla
        Rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Rpt.SetParameterValue("@Obra", TxtObra2.Text)
        ' The date pickers' Text, the formatted string shown on screen, is passed here, whereas
        ' groups 4 to 6 pass Value, the Date itself.
        Rpt.SetParameterValue("@Desde", DTPFDesde2.Text)
        Rpt.SetParameterValue("@Hasta", DTPFHasta2.Text)
        Rpt.SetParameterValue("@Estado", ComboEstado2.Text)
        Rpt.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado2.Text)
        ' An empty or non-numeric person field reaches the report as 0 through Val.
        Rpt.SetParameterValue("@IdPer", Val(TxtIdPer2.Text))
        fi.CrystalReportViewer1.ReportSource = Rpt
        fi.ShowDialog()
        fi.Dispose()
        Rpt.Close()
        Rpt.Dispose()

    End Sub
    ''' <summary>
    ''' Group 3 report, with the same filters as group 2 except the person id.
    ''' </summary>
    Private Sub ButtonImprimir3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonImprimir3.Click
        Dim Rpt As New ReportDocument
        Dim fi As New FormInformes

        Rpt.Load(VELTEVIK_RutaInformes & "\InfTratosResumenPeriodo.rpt")
        Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim crConexionInfo As New ConnectionInfo
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim todasTablas As Tables
        todasTablas = Rpt.Database.Tables
        For Each Tabla In todasTablas
            crConexionInfo.ServerName = VELTEVIK_Conn_ftp
            crConexionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConexionInfo.UserID = VELTEVIK_Conn_usuario
            crConexionInfo.Password = VELTEVIK_Conn_clave
            Dim crInfoTablaLogOn As TableLogOnInfo = Tabla.LogOnInfo
            crInfoTablaLogOn.ConnectionInfo = crConexionInfo
            Tabla.ApplyLogOnInfo(crInfoTablaLogOn)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next Tabla
        Rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Rpt.SetParameterValue("@Obra", TxtObra3.Text)
        ' As in group 2, the dates go to the report as the pickers' displayed text.
        Rpt.SetParameterValue("@Desde", DTPFDesde3.Text)
        Rpt.SetParameterValue("@Hasta", DTPFHasta3.Text)
        Rpt.SetParameterValue("@Estado", ComboEstado3.Text)
        Rpt.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado3.Text)
        fi.CrystalReportViewer1.ReportSource = Rpt
        fi.ShowDialog()
        fi.Dispose()
        Rpt.Close()
        Rpt.Dispose()

    End Sub
    ''' <summary>
    ''' Group 4 report, passing its dates as Date values, both state filters and the person id
    ''' through Val.
    ''' </summary>
    Private Sub ButtonImprimir4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonImprimir4.Click
        Dim Rpt As New ReportDocument
        Dim fi As New FormInformes

        Rpt.Load(VELTEVIK_RutaInformes & "\InfTratosPersonasDet.rpt")
        Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim crConexionInfo As New ConnectionInfo
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim todasTablas As Tables
        todasTablas = Rpt.Database.Tables
        For Each Tabla In todasTablas
            crConexionInfo.ServerName = VELTEVIK_Conn_ftp
            crConexionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConexionInfo.UserID = VELTEVIK_Conn_usuario
            crConexionInfo.Password = VELTEVIK_Conn_clave
            Dim crInfoTablaLogOn As TableLogOnInfo = Tabla.LogOnInfo
            crInfoTablaLogOn.ConnectionInfo = crConexionInfo
            Tabla.ApplyLogOnInfo(crInfoTablaLogOn)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next Tabla
        Rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Rpt.SetParameterValue("@Obra", TxtObra4.Text)
        Rpt.SetParameterValue("@Desde", DTPFDesde4.Value)
        Rpt.SetParameterValue("@Hasta", DTPFHasta4.Value)
        Rpt.SetParameterValue("@Estado", ComboEstado4.Text)
        Rpt.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado4.Text)
        Rpt.SetParameterValue("@IdPer", Val(TxtIdPer4.Text))
        fi.CrystalReportViewer1.ReportSource = Rpt
        fi.ShowDialog()
        fi.Dispose()
        Rpt.Close()
        Rpt.Dispose()

    End Sub
    ''' <summary>
    ''' Group 5 report; TxtCodigoArea5 is passed as text and is not checked, so an empty area
    ''' reaches the report as an empty string.
    ''' </summary>
    Private Sub ButtonImprimir5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonImprimir5.Click
        Dim Rpt As New ReportDocument
        Dim fi As New FormInformes

        Rpt.Load(VELTEVIK_RutaInformes & "\InfTratosArea.rpt")
        Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim crConexionInfo As New ConnectionInfo
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim todasTablas As Tables
        todasTablas = Rpt.Database.Tables
        For Each Tabla In todasTablas
            crConexionInfo.ServerName = VELTEVIK_Conn_ftp
            crConexionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConexionInfo.UserID = VELTEVIK_Conn_usuario
            crConexionInfo.Password = VELTEVIK_Conn_clave
            Dim crInfoTablaLogOn As TableLogOnInfo = Tabla.LogOnInfo
            crInfoTablaLogOn.ConnectionInfo = crConexionInfo
            Tabla.ApplyLogOnInfo(crInfoTablaLogOn)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next Tabla
        Rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Rpt.SetParameterValue("@Obra", TxtObra5.Text)
        Rpt.SetParameterValue("@Desde", DTPFDesde5.Value)
        Rpt.SetParameterValue("@Hasta", DTPFHasta5.Value)
        Rpt.SetParameterValue("@Estado", ComboEstado5.Text)
        Rpt.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado5.Text)
        Rpt.SetParameterValue("@CodigoArea", TxtCodigoArea5.Text)
        fi.CrystalReportViewer1.ReportSource = Rpt
        fi.ShowDialog()
        fi.Dispose()
        Rpt.Close()
        Rpt.Dispose()

    End Sub
    ''' <summary>
    ''' Group 6 report, passing only the work, the date range and the values in wLCod and wLTot.
    ''' </summary>
    Private Sub ButtonImprimir6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonImprimir6.Click
        Dim Rpt As New ReportDocument
        Dim fi As New FormInformes

        ' Calcula_Codigo_Cuenta runs before the report is built, so any state it changes is in
        ' place by the time wLCod and wLTot are passed below.
        Calcula_Codigo_Cuenta()

        Rpt.Load(VELTEVIK_RutaInformes & "\InfTratosClasificado.rpt")
        Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim crConexionInfo As New ConnectionInfo
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim todasTablas As Tables
        todasTablas = Rpt.Database.Tables
        For Each Tabla In todasTablas
            crConexionInfo.ServerName = VELTEVIK_Conn_ftp
            crConexionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConexionInfo.UserID = VELTEVIK_Conn_usuario
            crConexionInfo.Password = VELTEVIK_Conn_clave
            Dim crInfoTablaLogOn As TableLogOnInfo = Tabla.LogOnInfo
            crInfoTablaLogOn.ConnectionInfo = crConexionInfo
            Tabla.ApplyLogOnInfo(crInfoTablaLogOn)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next Tabla
        Rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Rpt.SetParameterValue("@Obra", TxtObra6.Text)
        Rpt.SetParameterValue("@Desde", DTPFDesde6.Value)
        Rpt.SetParameterValue("@Hasta", DTPFHasta6.Value)
        Rpt.SetParameterValue("@LCod", wLCod)
        Rpt.SetParameterValue("@Ltot", wLTot)
        fi.CrystalReportViewer1.ReportSource = Rpt
        fi.ShowDialog()
        fi.Dispose()
        Rpt.Close()
        Rpt.Dispose()

    End Sub
End Class
