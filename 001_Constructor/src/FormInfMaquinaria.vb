' Sets up and prints three Crystal Reports panels, whose controls end in 1, 2 and 3; each panel
' picks an obra, a date range and a report type, and panels 1 and 2 also pick a machine. Load
' fills all three panels from the globals VELTEVIK_Obra and VELTEVIK_Fecha. The lookup buttons
' open FormBObras or FormBMaq and read the choice back through the globals VELTEVIK_varstr1/2 and
' VELTEVIK_varnum1/2. Each print handler loads an .rpt from VELTEVIK_RutaInformes, logs on, points
' every table at the configured database, sets parameters, shows FormInformes modally, then closes
' and disposes the report and viewer.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormInfMaquinaria

    Public wppto As Long
    Public wLCod As Long
    Public wLTot As Long

    Private Sub FormInfMaquinaria_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormInfMaquinaria_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close of this form, since nothing here cancels the FormClosing event.
        ClearMemory()
    End Sub

    Private Sub FormInfMaquinaria_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' All three panels start on the obra in VELTEVIK_Obra, and Nombre_de_Obra is called once
        ' per panel; the lookup buttons can later replace both boxes.
        TxtObra1.Text = VELTEVIK_Obra
        TxtObra2.Text = VELTEVIK_Obra
        TxtObra3.Text = VELTEVIK_Obra
        TxtNombreObra1.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra2.Text = Nombre_de_Obra(VELTEVIK_Obra)
        TxtNombreObra3.Text = Nombre_de_Obra(VELTEVIK_Obra)


        ' Selecting index 0 means a print button works before the user picks a type. The print
        ' handlers compare against these same strings, so the item text here and there must match
        ' exactly.
        ComboTipoImp1.Items.Clear()
        ComboTipoImp1.Items.Add("Informe Resumido")
        ComboTipoImp1.Items.Add("Informe Detallado")
        ComboTipoImp1.SelectedIndex = 0

        ComboTipoMaquina1.Items.Clear()
        ' The empty first item is the default and is passed as @tipomaquina, so an unchosen
        ' machine type reaches the report as an empty string.
        ComboTipoMaquina1.Items.Add("")
        ComboTipoMaquina1.Items.Add("Otras")
        ComboTipoMaquina1.Items.Add("Con Horómetro")
        ComboTipoMaquina1.Items.Add("Por M3/km")
        ComboTipoMaquina1.SelectedIndex = 0

        ' Day and month are both "01", so the string means 1 January whatever the date order of
        ' the culture. The default range runs from the start of VELTEVIK_Fecha's year to VELTEVIK_Fecha.
        DTPDesde1.Value = CDate("01-01-" & Year(VELTEVIK_Fecha))
        DTPHasta1.Value = VELTEVIK_Fecha


        ComboTipoImp2.Items.Clear()
        ComboTipoImp2.Items.Add("Informe Resumido")
        ComboTipoImp2.Items.Add("Informe Detallado")
        ComboTipoImp2.SelectedIndex = 0

        ComboTipoMaquina2.Items.Clear()
        ComboTipoMaquina2.Items.Add("")
        ComboTipoMaquina2.Items.Add("Otras")
        ComboTipoMaquina2.Items.Add("Con Horómetro")
        ComboTipoMaquina2.Items.Add("Por M3/km")
        ComboTipoMaquina2.SelectedIndex = 0

        DTPDesde2.Value = CDate("01-01-" & Year(VELTEVIK_Fecha))
        DTPHasta2.Value = VELTEVIK_Fecha

        ComboTipoImp3.Items.Clear()
        ComboTipoImp3.Items.Add("Informe Resumido")
        ComboTipoImp3.Items.Add("Informe Detallado")
        ' Only panel 3 offers "Por Facturar", which ButtonImprimir3_Click handles in a third
        ' branch; panel 3 has no machine type combo.
        ComboTipoImp3.Items.Add("Por Facturar")
        ComboTipoImp3.SelectedIndex = 0

        DTPDesde3.Value = CDate("01-01-" & Year(VELTEVIK_Fecha))
        DTPHasta3.Value = VELTEVIK_Fecha


        ' This replaces the designer text "Obra" with VELTEVIK_NombreCR.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelObraCombustible.Text = VELTEVIK_NombreCR.Trim
        LabelObraLiquidaciones.Text = VELTEVIK_NombreCR.Trim
    End Sub

    ''' <summary>
    ''' Rp must be loaded before the table loop and the SetParameterValue calls, because those act
    ''' on the loaded file's tables and parameters.
    ''' </summary>
    Private Sub ButtonImprimir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click

        Dim Rp As New ReportDocument
        Dim wform As New FormInformes

        Dim X As String = ""

        ' Under Option Compare Text this test ignores case.
        If ComboTipoImp1.Text = "Informe Resumido" Then


            ' The file name gets a suffix built from VELTEVIK_SiglaInternet with "." turned into "_",
            ' except when it is ".CL". For example, ".PE" gives Inf_MaqConsumosRes_PE.rpt.
            X = VELTEVIK_RutaInformes & "\Inf_MaqConsumosRes" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

            ' If the suffixed file is missing, the suffix and extension are swapped for the bare
            ' extension, so for ".PE" Inf_MaqConsumosRes_PE.rpt falls back to
            ' Inf_MaqConsumosRes.rpt. With ".CL" no suffix was added, the search text "_CL.rpt" is
            ' absent, and X stays unchanged.
            If Not System.IO.File.Exists(X) Then
                X = Replace(X, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
            End If
            Rp.Load(X)

            ' This sets credentials for the report as a whole; the loop below applies the same
            ' values again, table by table.
            Rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ElseIf ComboTipoImp1.Text = "Informe Detallado" Then


            X = VELTEVIK_RutaInformes & "\Inf_MaqConsumosDet" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

            If Not System.IO.File.Exists(X) Then
                X = Replace(X, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
            End If

            Rp.Load(X)

            Rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Else
            ' Reached only when the combo text matches neither type. Rp and wform were already
            ' created, so they are closed and disposed here before leaving.
            MsgBox("Debe especificar tipo de informe.")
            Rp.Close()
            Rp.Dispose()
            wform.Dispose()
            Exit Sub
        End If

        Dim tables1 As Tables = Rp.Database.Tables()
        Dim tbl1 As Table
        ' One ConnectionInfo object is refilled with the same values on each pass and attached to
        ' every table, so all tables share one server, database, user and password.
        Dim ConnectionInfo1 As ConnectionInfo = New ConnectionInfo()

        For Each tbl1 In tables1
            ConnectionInfo1.ServerName = VELTEVIK_Conn_ftp
            ConnectionInfo1.DatabaseName = VELTEVIK_Conn_bdatos
            ConnectionInfo1.UserID = VELTEVIK_Conn_usuario
            ConnectionInfo1.Password = VELTEVIK_Conn_clave

            ' The table's own LogOnInfo is fetched, its ConnectionInfo is replaced, and
            ' ApplyLogOnInfo makes the table use it.
            Dim tableLogonInfo1 As TableLogOnInfo = tbl1.LogOnInfo
            tableLogonInfo1.ConnectionInfo = ConnectionInfo1
            tbl1.ApplyLogOnInfo(tableLogonInfo1)

            'Subreports
            tbl1.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Points each table at the configured database, so the report reads VELTEVIK_Conn_bdatos
            ' and not the database it was designed against.
            tbl1.Location = VELTEVIK_Conn_bdatos & ".dbo." + tbl1.Name
        Next

        ' These names must match the parameters defined in the loaded .rpt. Both the summary and
        ' the detailed file receive the same set.
        Rp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Rp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Rp.SetParameterValue("@Obra", TxtObra1.Text)
        ' Val reads only leading digits and returns 0 for an empty box, so "12a" sends 12 and a
        ' blank box sends 0.
        Rp.SetParameterValue("@NroMaq", Val(TxtNroMaq1.Text))

        ' Dates go as eight-digit yyyyMMdd strings whatever the culture's date format, and the
        ' format drops the time part that the picker's Value carries.
        Rp.SetParameterValue("@Desde", DTPDesde1.Value.ToString("yyyyMMdd"))
        Rp.SetParameterValue("@Hasta", DTPHasta1.Value.ToString("yyyyMMdd"))
        Rp.SetParameterValue("@tipomaquina", ComboTipoMaquina1.Text)

        ' ShowDialog blocks until the viewer closes, so Close and Dispose below run only after the
        ' user is done with the report.
        wform.CrystalReportViewer1.ReportSource = Rp
        wform.ShowDialog()
        Rp.Close()
        Rp.Dispose()
        wform.Dispose()

    End Sub

    ''' <summary>
    ''' Follows the same steps as ButtonImprimir1_Click for panel 2, but the work from the table
    ''' setup on sits in Try/Finally. An exception there is shown in a message box, and Rp and wform
    ''' are still closed and disposed; loading the file stays outside the Try.
    ''' </summary>
    Private Sub ButtonImprimir2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir2.Click

        Dim Rp As New ReportDocument
        Dim wform As New FormInformes
        Dim X As String = ""

        If ComboTipoImp2.Text = "Informe Resumido" Then

            X = VELTEVIK_RutaInformes & "\Inf_MaqConsumosCombRes" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

            If Not System.IO.File.Exists(X) Then
                X = Replace(X, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
            End If
            Rp.Load(X)

            Rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ElseIf ComboTipoImp2.Text = "Informe Detallado" Then

            X = VELTEVIK_RutaInformes & "\Inf_MaqConsumosCombDet" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

            If Not System.IO.File.Exists(X) Then
                X = Replace(X, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
            End If

            Rp.Load(X)
            Rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Else
            MsgBox("Debe especificar tipo de informe.")
            Rp.Close()
            Rp.Dispose()
            wform.Dispose()
            Exit Sub
        End If

        Try
            Dim tables1 As Tables = Rp.Database.Tables()
            Dim tbl1 As Table
            Dim ConnectionInfo1 As ConnectionInfo = New ConnectionInfo()

            For Each tbl1 In tables1
                ConnectionInfo1.ServerName = VELTEVIK_Conn_ftp
                ConnectionInfo1.DatabaseName = VELTEVIK_Conn_bdatos
                ConnectionInfo1.UserID = VELTEVIK_Conn_usuario
                ConnectionInfo1.Password = VELTEVIK_Conn_clave

                Dim tableLogonInfo1 As TableLogOnInfo = tbl1.LogOnInfo
                tableLogonInfo1.ConnectionInfo = ConnectionInfo1
                tbl1.ApplyLogOnInfo(tableLogonInfo1)

                'Subreports
                tbl1.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                tbl1.Location = VELTEVIK_Conn_bdatos & ".dbo." + tbl1.Name
            Next

            Rp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rp.SetParameterValue("@Obra", TxtObra2.Text)
            Rp.SetParameterValue("@NroMaq", Val(TxtNroMaq2.Text))

            Rp.SetParameterValue("@Desde", DTPDesde2.Value.ToString("yyyyMMdd"))
            Rp.SetParameterValue("@Hasta", DTPHasta2.Value.ToString("yyyyMMdd"))
            Rp.SetParameterValue("@tipomaquina", ComboTipoMaquina2.Text)

            wform.CrystalReportViewer1.ReportSource = Rp
            wform.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Rp.Close()
            Rp.Dispose()
            wform.Dispose()
        End Try
    End Sub

    Private Sub ButtonImprimir3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir3.Click

        Dim Rp As New ReportDocument
        Dim wform As New FormInformes

        Dim X As String = ""

        Try
            If ComboTipoImp3.Text = "Informe Resumido" Then

                X = VELTEVIK_RutaInformes & "\Inf_MaqLiqRes" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

                If Not System.IO.File.Exists(X) Then
                    X = Replace(X, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If

                Rp.Load(X)
                Rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            ElseIf ComboTipoImp3.Text = "Informe Detallado" Then

                X = VELTEVIK_RutaInformes & "\Inf_MaqLiqDet" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

                If Not System.IO.File.Exists(X) Then
                    X = Replace(X, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If

                Rp.Load(X)
                Rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)


            ElseIf ComboTipoImp3.Text = "Por Facturar" Then
                X = VELTEVIK_RutaInformes & "\Inf_MaqLiqPorFacturar" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

                If Not System.IO.File.Exists(X) Then
                    X = Replace(X, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If

                Rp.Load(X)
                Rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Else
                ' Exit Sub inside the Try still runs the Finally block, which closes and disposes
                ' Rp and wform, so no cleanup is needed here.
                MsgBox("Debe especificar tipo de informe.")
                Exit Sub
            End If

            Dim tables1 As Tables = Rp.Database.Tables()
            Dim tbl1 As Table
            Dim ConnectionInfo1 As ConnectionInfo = New ConnectionInfo()

            For Each tbl1 In tables1
                ConnectionInfo1.ServerName = VELTEVIK_Conn_ftp
                ConnectionInfo1.DatabaseName = VELTEVIK_Conn_bdatos
                ConnectionInfo1.UserID = VELTEVIK_Conn_usuario
                ConnectionInfo1.Password = VELTEVIK_Conn_clave

                Dim tableLogonInfo1 As TableLogOnInfo = tbl1.LogOnInfo
                tableLogonInfo1.ConnectionInfo = ConnectionInfo1
                tbl1.ApplyLogOnInfo(tableLogonInfo1)

                'Subreports
                tbl1.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                tbl1.Location = VELTEVIK_Conn_bdatos & ".dbo." + tbl1.Name
            Next

            Rp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rp.SetParameterValue("@Obra", TxtObra3.Text)
            Rp.SetParameterValue("@Desde", DTPDesde3.Value.ToString("yyyyMMdd"))
            Rp.SetParameterValue("@Hasta", DTPHasta3.Value.ToString("yyyyMMdd"))

            wform.CrystalReportViewer1.ReportSource = Rp
            wform.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Rp.Close()
            Rp.Dispose()
            wform.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Clearing both globals first stops a value from an earlier lookup being read back.
    ''' AccionActual is set after FormBObras is built but before it is shown. Once the modal dialog
    ''' returns, whatever it left in the globals is copied into the boxes, which blanks them if it
    ''' set nothing.
    ''' </summary>
    Private Sub ButtonAyudaObra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra1.Click
        Dim FormB As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormB.ShowDialog()
        TxtObra1.Text = VELTEVIK_varstr1
        TxtNombreObra1.Text = VELTEVIK_varstr2

    End Sub

    ''' <summary>
    ''' Same lookup as ButtonAyudaObra1_Click, filling panel 2's obra boxes.
    ''' </summary>
    Private Sub ButtonAyudaObra2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra2.Click
        Dim FormB As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormB.ShowDialog()
        TxtObra2.Text = VELTEVIK_varstr1
        TxtNombreObra2.Text = VELTEVIK_varstr2

    End Sub
    ''' <summary>
    ''' Same lookup again, filling panel 3's obra boxes.
    ''' </summary>
    Private Sub ButtonAyudaObra3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra3.Click
        Dim FormB As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormB.ShowDialog()
        TxtObra3.Text = VELTEVIK_varstr1
        TxtNombreObra3.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaIdMaq1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaIdMaq1.Click
        Dim FormB As New FormBMaq
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        FormB.ShowDialog()
        ' VELTEVIK_varnum1 goes to the hidden id box. Only the visible number box feeds @NroMaq.
        TxtIdMaq1.Text = Val(VELTEVIK_varnum1)
        TxtNroMaq1.Text = VELTEVIK_varnum2
    End Sub

    ''' <summary>
    ''' Panel 2's machine lookup; panel 3 has none.
    ''' </summary>
    Private Sub ButtonAyudaIdMaq2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaIdMaq2.Click
        Dim FormB As New FormBMaq
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        FormB.ShowDialog()
        TxtIdMaq2.Text = VELTEVIK_varnum1
        TxtNroMaq2.Text = VELTEVIK_varnum2
    End Sub

End Class
