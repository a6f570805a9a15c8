' Handlers that print warehouse reports and fill in lookup fields on the report tabs of
' FormInfBodega. Each print handler builds a .rpt path under VELTEVIK_RutaInformes, loads it and
' points every report table at the database named in the VELTEVIK_Conn_* values. It then fills the
' report parameters from that tab's controls and shows the report modally in FormInformes. Each
' lookup handler talks to a modal search form through shared VELTEVIK_ variables: it clears the
' return slots, sets the inputs, calls ShowDialog, then copies the slots into the tab's text
' boxes. Option Compare Text makes every string comparison here case-insensitive, including the
' combo-box checks that pick a report.
Option Compare Text

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Imports Infragistics.Win

Partial Public Class FormInfBodega
    Inherits System.Windows.Forms.Form

    Private Sub ButtonImprimir3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir3.Click

        Dim orp As New ReportDocument
        Dim frm As New FormInformes
        Dim ruta As String

        ' Val reads the leading number of the text, so an empty or non-numeric level gives 0 and
        ' is rejected, as is "6". "3" passes. The check runs before any report is loaded, so a bad
        ' level opens nothing.
        If Val(ComboNivel3.Text) < 1 Or Val(ComboNivel3.Text) > 5 Then
            MsgBox("Nivel No valido.")
            Exit Sub
        End If

        ' Under Option Compare Text, "saldos en stock" also matches. Any other text, including an
        ' empty combo, falls through to the valued-stock reports.
        If ComboTipo3.Text = "Saldos en Stock" Then
            If ComboRango3.Text = "Detallado" Then
                ' Report files may carry a site suffix. When VELTEVIK_SiglaInternet is ".CL" there is
                ' no suffix; otherwise its dots become underscores, so ".PE" with level 3 gives
                ' "Inf_BodStockRecursos3_PE.rpt".
                ruta = VELTEVIK_RutaInformes & "\Inf_BodStockRecursos" & ComboNivel3.Text & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                ' Fallback when no file exists for the site suffix: the suffix plus ".rpt" is
                ' swapped for plain ".rpt". With ".PE" and level 3, a missing
                ' "Inf_BodStockRecursos3_PE.rpt" becomes "Inf_BodStockRecursos3.rpt". With ".CL"
                ' no suffix was added, the search text "_CL.rpt" is not found, and the path stays
                ' the same.
                If Not File.Exists(ruta) Then
                    ruta = Replace(ruta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If
                orp.Load(ruta)
            Else
                ruta = VELTEVIK_RutaInformes & "\Inf_BodStockRecursos" & ComboNivel3.Text & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                If Not File.Exists(ruta) Then
                    ruta = Replace(ruta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If
                orp.Load(ruta)
            End If
        Else
            If ComboRango3.Text = "Detallado" Then
                ruta = VELTEVIK_RutaInformes & "\Inf_BodStockValorizado" & ComboNivel3.Text & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                If Not File.Exists(ruta) Then
                    ruta = Replace(ruta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If
                orp.Load(ruta)
            Else
                ruta = VELTEVIK_RutaInformes & "\Inf_BodStockValorizadoSaldo" & ComboNivel3.Text & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                If Not File.Exists(ruta) Then
                    ruta = Replace(ruta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If
                orp.Load(ruta)
            End If
        End If
        ' Sets the logon once for the whole report. The loop below then applies it again table by
        ' table.
        orp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim crConnectionInfo As New ConnectionInfo
        Dim crTableLogonInfo As TableLogOnInfo

        ' One ConnectionInfo object is reused for every table and refilled each time with the same
        ' server, database, user and password. Location is rewritten to "<database>.dbo.<table
        ' name>": with VELTEVIK_Conn_bdatos "Bod" and table "Stock" it becomes "Bod.dbo.Stock".
        ' Each table then reads from the configured database, whatever location the .rpt file
        ' holds.
        For Each table In orp.Database.Tables
            With crConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            crTableLogonInfo = table.LogOnInfo
            crTableLogonInfo.ConnectionInfo = crConnectionInfo
            table.ApplyLogOnInfo(crTableLogonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        ' These names must match the parameters defined in each .rpt this handler can load. Every
        ' level and both report families get the same six values. @Hasta receives the picker's
        ' DateTime Value.
        orp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        orp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        orp.SetParameterValue("@Obra", TxtObra3.Text)
        orp.SetParameterValue("@Bodega", TxtBodega3.Text)
        orp.SetParameterValue("@Hasta", DTPFHasta3.Value)
        orp.SetParameterValue("@Tipo", ComboRango3.Text)

        ' ShowDialog blocks until the viewer is closed. Only then are the form and report
        ' released, so the report stays open for as long as the viewer shows it.
        frm.CrystalReportViewer1.ReportSource = orp
        frm.ShowDialog()
        frm.Dispose()
        orp.Close()
        orp.Dispose()

    End Sub

    ''' <summary>
    ''' Prints Inf_BodPrestamos for tab 4. It has no level in the name but uses the same site-suffix
    ''' path and the same plain-name fallback as tab 3.
    ''' </summary>
    Private Sub ButtonImprimir4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir4.Click

        Dim orp As New ReportDocument
        Dim frm As New FormInformes

        Dim ruta As String = VELTEVIK_RutaInformes & "\Inf_BodPrestamos" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        If Not File.Exists(ruta) Then
            ruta = Replace(ruta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If
        orp.Load(ruta)
        orp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim crConnectionInfo As New ConnectionInfo
        Dim crTableLogonInfo As TableLogOnInfo

        For Each table In orp.Database.Tables
            With crConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            crTableLogonInfo = table.LogOnInfo
            crTableLogonInfo.ConnectionInfo = crConnectionInfo
            table.ApplyLogOnInfo(crTableLogonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        orp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        orp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        orp.SetParameterValue("@Obra", TxtObra4.Text)
        orp.SetParameterValue("@Desde", DTPFDesde4.Value)
        orp.SetParameterValue("@Hasta", DTPFHasta4.Value)
        ' An empty or non-numeric id box gives 0 here. That is also the value the person lookups
        ' leave when nothing is picked or the tax id is not found.
        orp.SetParameterValue("@IdPer", Val(TxtIdPer4.Text))
        orp.SetParameterValue("@NombrePer", TxtNombrePer4.Text)
        orp.SetParameterValue("@EstadoDoc", ComboEstadoDoc4.Text)

        frm.CrystalReportViewer1.ReportSource = orp
        frm.ShowDialog()
        frm.Dispose()
        orp.Close()
        orp.Dispose()

    End Sub

    ''' <summary>
    ''' Prints transfers for tab 5. Only an empty ComboTipoInforme5 selects Inf_BodTransferencias;
    ''' any text at all selects Inf_BodTransferenciasAp. Both then go through the same suffix
    ''' fallback.
    ''' </summary>
    Private Sub ButtonImprimir5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir5.Click

        Dim orp As New ReportDocument
        Dim frm As New FormInformes
        Dim ruta As String

        If ComboTipoInforme5.Text = "" Then
            ruta = VELTEVIK_RutaInformes & "\Inf_BodTransferencias" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        Else
            ruta = VELTEVIK_RutaInformes & "\Inf_BodTransferenciasAp" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        End If
        If Not File.Exists(ruta) Then
            ruta = Replace(ruta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If
        orp.Load(ruta)
        orp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim crConnectionInfo As New ConnectionInfo
        Dim crTableLogonInfo As TableLogOnInfo

        For Each table In orp.Database.Tables
            With crConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            crTableLogonInfo = table.LogOnInfo
            crTableLogonInfo.ConnectionInfo = crConnectionInfo
            table.ApplyLogOnInfo(crTableLogonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        orp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        orp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        orp.SetParameterValue("@Obra", TxtObra5.Text)
        orp.SetParameterValue("@EstadoDoc", ComboEstadoDoc5.Text)
        orp.SetParameterValue("@Desde", DTPFDesde5.Value)
        orp.SetParameterValue("@Hasta", DTPFHasta5.Value)
        ' @ObraT takes the second project code, the one filled by ButtonAyudaObraT5.
        orp.SetParameterValue("@ObraT", TxtObraT5.Text)

        frm.CrystalReportViewer1.ReportSource = orp
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Prints Inf_BodMovDescuento for tab 6. It uses the same path rules, table redirection and
    ''' parameter set as the tab 4 report.
    ''' </summary>
    Private Sub ButtonImprimir6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir6.Click

        Dim orp As New ReportDocument
        Dim frm As New FormInformes

        Dim ruta As String = VELTEVIK_RutaInformes & "\Inf_BodMovDescuento" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        If Not File.Exists(ruta) Then
            ruta = Replace(ruta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If
        orp.Load(ruta)
        orp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim crConnectionInfo As New ConnectionInfo
        Dim crTableLogonInfo As TableLogOnInfo

        For Each table In orp.Database.Tables
            With crConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            crTableLogonInfo = table.LogOnInfo
            crTableLogonInfo.ConnectionInfo = crConnectionInfo
            table.ApplyLogOnInfo(crTableLogonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        orp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        orp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        orp.SetParameterValue("@Obra", TxtObra6.Text)
        orp.SetParameterValue("@Desde", DTPFDesde6.Value)
        orp.SetParameterValue("@Hasta", DTPFHasta6.Value)
        orp.SetParameterValue("@IdPer", Val(TxtIdPer6.Text))
        orp.SetParameterValue("@NombrePer", TxtNombrePer6.Text)
        orp.SetParameterValue("@EstadoDoc", ComboEstadoDoc6.Text)

        frm.CrystalReportViewer1.ReportSource = orp
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Inf_BodCuadratura is loaded by a fixed name. No site suffix is added and there is no
    ''' fallback.
    ''' </summary>
    Private Sub ButtonImprimir7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir7.Click

        Dim orp As New ReportDocument
        Dim frm As New FormInformes

        orp.Load(VELTEVIK_RutaInformes & "\Inf_BodCuadratura.rpt")
        orp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim crConnectionInfo As New ConnectionInfo
        Dim crTableLogonInfo As TableLogOnInfo

        For Each table In orp.Database.Tables
            With crConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            crTableLogonInfo = table.LogOnInfo
            crTableLogonInfo.ConnectionInfo = crConnectionInfo
            table.ApplyLogOnInfo(crTableLogonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        orp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        orp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        orp.SetParameterValue("@Obra", TxtObra7.Text)
        ' These dates go as the pickers' displayed Text strings, not DateTime Values as in the
        ' other reports. What the report receives therefore follows the pickers' display format.
        orp.SetParameterValue("@Desde", DTPDesde7.Text)
        orp.SetParameterValue("@Hasta", DTPHasta7.Text)

        frm.CrystalReportViewer1.ReportSource = orp
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Project lookup pattern shared by tabs 1 to 6: clear the return slots, set
    ''' VELTEVIK_AccionActual to "Seleccionar", open FormBObras modally, then copy code and name
    ''' into the tab's boxes. If nothing is picked, both boxes end up empty.
    ''' </summary>
    Private Sub ButtonAyudaObra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra1.Click

        Dim frm As New FormBObras
        ' The dialog hands back its pick in VELTEVIK_varstr1 (code) and VELTEVIK_varstr2 (name). Clearing
        ' them first keeps values from an earlier lookup out of these fields.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtObra1.Text = VELTEVIK_varstr1
        TxtNombreObra1.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaObra2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra2.Click

        Dim frm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtObra2.Text = VELTEVIK_varstr1
        TxtNombreObra2.Text = VELTEVIK_varstr2

    End Sub

    ''' <summary>
    ''' Resource lookup. It clears VELTEVIK_varstr1 to varstr3 and VELTEVIK_LlaveActual6, and sets
    ''' VELTEVIK_LlaveActual8 to the first entry of aComboTipoUsoRec before opening FormBRecursos.
    ''' Only the code and name slots are read back.
    ''' </summary>
    Private Sub ButtonAyudaRecurso2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso2.Click

        Dim frm As New FormBRecursos
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtIdRec2.Text = VELTEVIK_varstr1
        TxtNombreRec2.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaBodega2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega2.Click

        ' Warehouse lookup. Only the code slot is cleared and read back; no warehouse name is
        ' shown.
        Dim frm As New FormBObraBodegas
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' Passes the project already entered in TxtObra2 through VELTEVIK_LlaveActual. Choose the
        ' project before the warehouse.
        VELTEVIK_LlaveActual = TxtObra2.Text
        frm.ShowDialog()
        TxtBodega2.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyudaObra3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra3.Click

        Dim frm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtObra3.Text = VELTEVIK_varstr1
        TxtNombreObra3.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaBodega3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega3.Click

        Dim frm As New FormBObraBodegas
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' The project code typed in TxtObra3 goes to the warehouse dialog, as in
        ' ButtonAyudaBodega2_Click.
        VELTEVIK_LlaveActual = TxtObra3.Text
        frm.ShowDialog()
        TxtBodega3.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyudaObra4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra4.Click

        Dim frm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtObra4.Text = VELTEVIK_varstr1
        TxtNombreObra4.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaPersona4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona4.Click

        Dim frm As New FormBPersonas
        ' The person dialog returns id, tax id and name in VELTEVIK_varnum1, VELTEVIK_varstr1 and
        ' VELTEVIK_varstr2. The id is reset to 0 so that no pick leaves 0, not a previous id.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        ' The tax id already typed is passed to the dialog through VELTEVIK_LlaveActual3.
        VELTEVIK_LlaveActual3 = TxtRut4.Text
        frm.ShowDialog()
        ' Assigning the numeric slot to Text turns it into a string, so when nothing is picked the
        ' box shows "0".
        TxtIdPer4.Text = VELTEVIK_varnum1
        TxtRut4.Text = VELTEVIK_varstr1
        TxtNombrePer4.Text = VELTEVIK_varstr2

    End Sub

    ''' <summary>
    ''' When the tax-id box loses focus with text in it, pads the value and looks up that person's
    ''' id and name. It overwrites TxtIdPer4 and TxtNombrePer4 whether or not a row is found.
    ''' </summary>
    Private Sub TxtRut4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRut4.LostFocus

        If TxtRut4.Text <> "" Then
            ' Left-pads with zeros toward ten characters. The pad source holds eight zeros, so at
            ' most eight are added. "12345678" needs 10 - 8 = 2 and becomes "0012345678". Text of
            ' ten or more characters is left as is, because Math.Max keeps the count at 0.
            TxtRut4.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRut4.Text))) & TxtRut4.Text

            ' Abre_Coneccion(False) runs before the command is bound to the shared Conn.
            ' Cierra_Coneccion runs only after the reader is closed, because the open reader keeps
            ' that connection busy.
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand
            ' Runs TORVEREX_mpersonas_editar with client, company, an empty string and the padded
            ' tax id. The three values go in as SQL parameters, not pasted into the text.
            cmd.CommandText = "exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut"
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Rut", TxtRut4.Text)
            cmd.Connection = Conn
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' Only the first row returned is used. A DBNull id or name becomes an empty string
            ' before it is shown.
            If dr.Read Then
                TxtIdPer4.Text = IIf(DBNull.Value.Equals(dr.Item("IdPer")) = True, "", dr.Item("IdPer"))
                TxtNombrePer4.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")) = True, "", dr.Item("Nombre"))
            Else
                ' With no matching row the user is told, the id is set to 0 and the name is
                ' cleared. A print run after this sends @IdPer 0.
                MsgBox("Cliente No existe.")
                TxtIdPer4.Text = 0
                TxtNombrePer4.Text = ""
            End If
            dr.Close()
            Cierra_Coneccion()
        End If

    End Sub

    Private Sub ButtonAyudaObra5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra5.Click

        Dim frm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtObra5.Text = VELTEVIK_varstr1
        TxtNombreObra5.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaObraT5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObraT5.Click

        Dim frm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtObraT5.Text = VELTEVIK_varstr1
        TxtNombreObraT5.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaObra6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra6.Click

        Dim frm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtObra6.Text = VELTEVIK_varstr1
        TxtNombreObra6.Text = VELTEVIK_varstr2

    End Sub

    ''' <summary>
    ''' Person lookup for tab 6. It passes TxtRut6 through VELTEVIK_LlaveActual3 and reads back id,
    ''' tax id and name in the same way as ButtonAyudaPersona4_Click.
    ''' </summary>
    Private Sub ButtonAyudaPersona6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona6.Click

        Dim frm As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual3 = TxtRut6.Text
        frm.ShowDialog()
        TxtIdPer6.Text = VELTEVIK_varnum1
        TxtRut6.Text = VELTEVIK_varstr1
        TxtNombrePer6.Text = VELTEVIK_varstr2

    End Sub

    ''' <summary>
    ''' Same padding and lookup as TxtRut4_LostFocus, writing to tab 6's id and name boxes.
    ''' </summary>
    Private Sub TxtRut6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRut6.LostFocus

        If TxtRut6.Text <> "" Then
            TxtRut6.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRut6.Text))) & TxtRut6.Text

            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandText = "exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut"
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Rut", TxtRut6.Text)
            cmd.Connection = Conn
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                TxtIdPer6.Text = IIf(DBNull.Value.Equals(dr.Item("IdPer")) = True, "", dr.Item("IdPer"))
                TxtNombrePer6.Text = IIf(DBNull.Value.Equals(dr.Item("Nombre")) = True, "", dr.Item("Nombre"))
            Else
                MsgBox("Cliente No existe.")
                TxtIdPer6.Text = 0
                TxtNombrePer6.Text = ""
            End If
            dr.Close()
            Cierra_Coneccion()
        End If

    End Sub

End Class
