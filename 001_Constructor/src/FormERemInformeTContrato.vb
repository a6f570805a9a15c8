' Fills the filters of a contract-ending report, then runs a Crystal report with them and shows it
' in a modal viewer. On load, the year, month, status and contract-term combos are filled from
' fixed lists and shared arrays, and the cost-centre combo is filled from a stored procedure. The
' print button rebinds every report table to the shared connection settings and passes the client,
' company and combo texts as report parameters. Option Compare Text makes every "=" string test in
' the class case-insensitive, which the country and contract-term checks rely on.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Report screen for contracts ending in a chosen year and month.
''' </summary>
Public Class FormERemInformeTContrato

    Public MOD_AccionActual As String
    Public MOD_LlaveActual

    Private Sub FormEPeriodos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub
    ''' <summary>
    ''' Inicia_campos runs first so the combos are filled before any selection is made.
    ''' </summary>
    Private Sub FormEPeriodos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copies the shared action into the form field before any other setup, so it is set even
        ' if a later step fails.
        MOD_AccionActual = VELTEVIK_AccionActual
        Call Inicia_campos()
        Call Llena_Campos()
        Llena_Centroresultado()
        ' Only the value 1 enables year and month; any other value leaves the controls as they
        ' are.
        Call Activa_Campos(1)
    End Sub

    Private Sub Inicia_campos()

        Me.TxtCliente.Text = VELTEVIK_Cliente
        Me.TxtEmpresa.Text = VELTEVIK_Empresa
        Me.ComboAno.Text = ""
        Me.ComboMes.Text = ""
        Me.ComboEstadoPeriodo.Text = ""

        ' Items are cleared first so that calling this again does not add duplicate entries.
        Me.ComboAno.Items.Clear()
        Me.ComboAno.Items.Add("2010")
        Me.ComboAno.Items.Add("2011")
        Me.ComboAno.Items.Add("2012")
        Me.ComboAno.Items.Add("2013")
        Me.ComboAno.Items.Add("2014")
        Me.ComboAno.Items.Add("2015")
        Me.ComboAno.Items.Add("2016")
        Me.ComboAno.Items.Add("2017")
        Me.ComboAno.Items.Add("2018")
        Me.ComboAno.Items.Add("2019")
        Me.ComboAno.Items.Add("2020")
        ' Text is assigned directly rather than by index, so the year of VELTEVIK_Fecha shows even
        ' though the combo only lists 2010 to 2020.
        Me.ComboAno.Text = Year(VELTEVIK_Fecha)

        Me.ComboMes.Items.Clear()
        Me.ComboMes.Items.Add("01")
        Me.ComboMes.Items.Add("02")
        Me.ComboMes.Items.Add("03")
        Me.ComboMes.Items.Add("04")
        Me.ComboMes.Items.Add("05")
        Me.ComboMes.Items.Add("06")
        Me.ComboMes.Items.Add("07")
        Me.ComboMes.Items.Add("08")
        Me.ComboMes.Items.Add("09")
        Me.ComboMes.Items.Add("10")
        Me.ComboMes.Items.Add("11")
        Me.ComboMes.Items.Add("12")
        ' Month returns an Integer, so March shows as "3", not the listed "03". @mes receives
        ' whichever form the text holds.
        Me.ComboMes.Text = Month(VELTEVIK_Fecha)

        Me.ComboEstadoPeriodo.Items.Clear()
        ComboEstadoPeriodo.Items.Add("")
        ComboEstadoPeriodo.Items.Add(aEstadoPeriodo(0))
        ComboEstadoPeriodo.Items.Add(aEstadoPeriodo(1))
        ' Index 0 is the blank entry, so index 1 selects aEstadoPeriodo(0).
        ComboEstadoPeriodo.SelectedIndex = 1

        Me.ComboTipoPlazoContrato.Items.Clear()
        Me.ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(0))
        Me.ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(1))
        Me.ComboTipoPlazoContrato.Items.Add("Todos")

        Me.ComboTipoPlazoFijo.Items.Clear()
        Me.ComboTipoPlazoFijo.Items.Add(aComboTipoPlazoFijo(0))
        Me.ComboTipoPlazoFijo.Items.Add(aComboTipoPlazoFijo(1))
        Me.ComboTipoPlazoFijo.Items.Add("Todos")


        ' Under Option Compare Text, the upper-cased country still equals "Peru", so any casing of
        ' the stored value matches.
        If VELTEVIK_Pais.ToUpper = "Peru" Then
            Me.ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(3))
            Me.ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(4))
        End If

        If VELTEVIK_Pais.ToUpper = "Mexico" Then
            Me.ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(5))
            Me.ComboTipoPlazoContrato.Items.Add(aComboTipoPlazoContrato(6))
        End If
        ' Setting the index raises SelectedIndexChanged, which sets the starting visibility of
        ' ComboTipoPlazoFijo.
        ComboTipoPlazoContrato.SelectedIndex = 0

    End Sub

    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            Me.ComboAno.Enabled = True
            Me.ComboMes.Enabled = True
        End If
    End Sub

    Private Sub Llena_Campos()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Call imprimir()
    End Sub

    Private Sub imprimir()

        If ComboCResultado.Text = "Todos" Then
            ComboCResultado.Text = ""
        End If

        Dim rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim frm As New FormInformes
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The report file must sit directly in the VELTEVIK_RutaInformes folder, with a
            ' backslash joining folder and file name.
            rptdoc.Load(VELTEVIK_RutaInformes + "\Inf_TerminoContrato.rpt")
            rptdoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables
            Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
            ' A single ConnectionInfo is filled again and applied to every table in the loop, so
            ' all tables point at the same server and database.
            Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo

            myTables = rptdoc.Database.Tables
            For Each myTable In myTables
                myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                myConnectionInfo.UserID = VELTEVIK_Conn_usuario
                myConnectionInfo.Password = VELTEVIK_Conn_clave
                myTableLogonInfo = myTable.LogOnInfo
                myTableLogonInfo.ConnectionInfo = myConnectionInfo
                myTable.ApplyLogOnInfo(myTableLogonInfo)
                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Qualifies each table with database and schema, e.g. table T in database B
                ' becomes "B.dbo.T".
                myTable.Location = VELTEVIK_Conn_bdatos + ".dbo." + myTable.Name
            Next
            ' Parameters are taken from the combo texts as they stand, so the year and month
            ' arrive as strings such as "2015" and "3".
            rptdoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rptdoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            rptdoc.SetParameterValue("@ano", Me.ComboAno.Text)
            rptdoc.SetParameterValue("@mes", Me.ComboMes.Text)
            rptdoc.SetParameterValue("@Cresultado", Me.ComboCResultado.Text)
            rptdoc.SetParameterValue("@TipoPlazoContrato", Me.ComboTipoPlazoContrato.Text)
            ' Passed even when ComboTipoPlazoFijo is hidden, so its last text still reaches the
            ' report.
            rptdoc.SetParameterValue("@TipoPlazoFijo", Me.ComboTipoPlazoFijo.Text)

            frm.CrystalReportViewer1.ReportSource = rptdoc
            ' ShowDialog blocks until the viewer closes, so the cursor is reset only afterwards.
            frm.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Me.Cursor = Cursors.Default
            ' Runs after success or error; the viewer form is disposed before the report document
            ' is closed and released.
            frm.Dispose()
            rptdoc.Close()
            rptdoc.Dispose()
        End Try
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click

    End Sub


    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        ' Show is modeless, so the help window stays open while this form remains usable.
        Dim frm = New FormAAyuda
        VELTEVIK_LlaveActual = Me.Name 'Pasa el nombre del formulario activo al de Ayuda
        frm.Show()
    End Sub

    Private Sub Llena_Centroresultado()
        Dim SQL As String
        Dim TablaPeriodos As New DataTable

        ' Opens the shared Conn that the adapter below uses; Cierra_Coneccion in Finally closes it
        ' even when the query fails.
        Call Abre_Coneccion(False)
        Try
        SQL = "exec TORVEREX_mcresultados_buscarAtrib @Cliente, @Empresa, @Obra, @Usuario"
        Dim adapter As New SqlDataAdapter(SQL, Conn)
        ' Concatenating with "" turns Nothing into an empty string, so every parameter gets a
        ' value.
        adapter.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        adapter.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        adapter.SelectCommand.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)
        adapter.SelectCommand.Parameters.AddWithValue("@Usuario", "" & VELTEVIK_Usuario)
        ' The stored procedure's rows, read through the cresultado column, become both the text
        ' and the value of each combo entry.
        adapter.Fill(TablaPeriodos)
        ComboCResultado.DataSource = TablaPeriodos
        ComboCResultado.DisplayMember = "cresultado"
        ComboCResultado.ValueMember = "cresultado"

        ' Single quotes are doubled for the DataTable filter, so a value with an apostrophe still
        ' matches. The stored centre is preselected only if it is in the list; otherwise the first
        ' row stays selected.
        If TablaPeriodos.Select("cresultado = '" + Replace("" & VELTEVIK_CResultado, "'", "''") + "'").Length <> 0 Then
            ComboCResultado.SelectedValue = VELTEVIK_CResultado
        End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Call Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ComboTipoPlazoContrato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTipoPlazoContrato.SelectedIndexChanged

        ' The comparison ignores case, so "plazo fijo" also shows ComboTipoPlazoFijo; any other
        ' choice, such as one of the country-specific terms, hides it.
        If ComboTipoPlazoContrato.Text = "Plazo Fijo" Or ComboTipoPlazoContrato.Text = "Todos" Then
            ComboTipoPlazoFijo.Visible = True
        Else
            ComboTipoPlazoFijo.Visible = False
        End If

    End Sub
End Class
