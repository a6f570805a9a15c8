' Runs a report query through the stored procedure Rpt_Informe_contlibromayorP, filtered by year,
' month range, account range and TxtCResultado, and shows the rows in DGVBuscar and Grilla.
' Suma_Informe then totals the Debe and Haber columns. Printing loads a Crystal Reports file
' chosen from ComboTipoInforme and CheckBoxFolio, and passes it the same filters. Filters,
' selection results and record keys pass to and from child forms through shared VELTEVIK_*
' globals. KeyBuscar remembers the last opened row so a later Buscar can scroll back to it. Option
' Compare Text makes every = and <> on strings here case-insensitive, so "chile" also matches
' "Chile".
Option Compare Text

Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Public Class FormInfContLMayorP
    ''' <summary>
    ''' KeyBuscar is a String, so the numeric ids assigned to it in Load, DGVBuscar_DoubleClick,
    ''' ButtonVerDoc_Click and ButtonVoucher_Click are stored as text. Buscar then looks that text
    ''' up in the IDmovtodet column.
    ''' </summary>
    Public MOD_AccionActual As String, MOD_LlaveActual As Object, KeyBuscar As String

    Private Sub FormInfContLMayorP_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormInfContLMayorP_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfContLMayorP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The opener's action is kept here, because the lookup buttons overwrite VELTEVIK_AccionActual
        ' with "Seleccionar".
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0

        ComboMesDesde.Items.Clear()
        ' The leading empty item lets the user leave the start month blank; Buscar then sends an
        ' empty string as @MesDesde.
        ComboMesDesde.Items.Add("")
        ComboMesDesde.Items.Add("1")
        ComboMesDesde.Items.Add("2")
        ComboMesDesde.Items.Add("3")
        ComboMesDesde.Items.Add("4")
        ComboMesDesde.Items.Add("5")
        ComboMesDesde.Items.Add("6")
        ComboMesDesde.Items.Add("7")
        ComboMesDesde.Items.Add("8")
        ComboMesDesde.Items.Add("9")
        ComboMesDesde.Items.Add("10")
        ComboMesDesde.Items.Add("11")
        ComboMesDesde.Items.Add("12")

        ComboMesHasta.Items.Clear()
        ' Same blank option for the end month, sent as an empty @MesHasta.
        ComboMesHasta.Items.Add("")
        ComboMesHasta.Items.Add("1")
        ComboMesHasta.Items.Add("2")
        ComboMesHasta.Items.Add("3")
        ComboMesHasta.Items.Add("4")
        ComboMesHasta.Items.Add("5")
        ComboMesHasta.Items.Add("6")
        ComboMesHasta.Items.Add("7")
        ComboMesHasta.Items.Add("8")
        ComboMesHasta.Items.Add("9")
        ComboMesHasta.Items.Add("10")
        ComboMesHasta.Items.Add("11")
        ComboMesHasta.Items.Add("12")

        ' Only the labels of the landscape layouts differ by country. ButtonImprimir_Click maps
        ' "Apaisado" and "Horizontal" to the same report files.
        If VELTEVIK_Pais.ToString = "Chile" Then
            ComboTipoInforme.Items.Clear()
            ComboTipoInforme.Items.Add("Totalizado por Cuenta")
            ComboTipoInforme.Items.Add("Totalizado por Cuenta Apaisado")
            ComboTipoInforme.Items.Add("Totalizado por Cuenta-Mes")
            ComboTipoInforme.Items.Add("Totalizado por Cuenta-Mes Apaisado")
            ComboTipoInforme.Text = "Totalizado por Cuenta-Mes Apaisado"
        Else
            ComboTipoInforme.Items.Clear()
            ComboTipoInforme.Items.Add("Totalizado por Cuenta")
            ComboTipoInforme.Items.Add("Totalizado por Cuenta Horizontal")
            ComboTipoInforme.Items.Add("Totalizado por Cuenta-Mes")
            ComboTipoInforme.Items.Add("Totalizado por Cuenta-Mes Horizontal")
            ComboTipoInforme.Text = "Totalizado por Cuenta-Mes Horizontal"
        End If
        ' A non-empty VELTEVIK_LlaveActual4 means the opener preset the filters in VELTEVIK_LlaveActual to
        ' VELTEVIK_LlaveActual5. The same account goes in both bounds, so the range is that single
        ' account. The search runs at once.
        If VELTEVIK_LlaveActual4 <> "" Then
            TxtAno.Text = VELTEVIK_LlaveActual
            ComboMesDesde.Text = VELTEVIK_LlaveActual2
            ComboMesHasta.Text = VELTEVIK_LlaveActual3
            TxtCuenta1.Text = VELTEVIK_LlaveActual4
            TxtCuenta2.Text = VELTEVIK_LlaveActual4
            TxtCResultado.Text = VELTEVIK_LlaveActual5
            ' Both lookups run after TxtAno is set, because Carga_Cuenta sends TxtAno.Text as @Ano
            ' when it reads the account name.
            Carga_Cuenta(TxtCuenta1.Text, 1)
            Carga_Cuenta(TxtCuenta2.Text, 2)
            ' Buscar runs only after every filter box is filled, since it reads all of them
            ' directly from the controls.
            Buscar()
        Else
            ' Without a preset, the period defaults to the year and month of VELTEVIK_Fecha.
            TxtAno.Text = Year(VELTEVIK_Fecha)
            ' Month returns 1 to 12 with no leading zero, so the text matches one of the items
            ' added above, such as "7" rather than "07".
            ComboMesDesde.Text = Month(VELTEVIK_Fecha)
            ComboMesHasta.Text = Month(VELTEVIK_Fecha)
        End If

        For Each dgvc As DataGridViewColumn In DGVBuscar.Columns
            If dgvc.DataPropertyName = "Rut" Then
                ' The Rut header is built from VELTEVIK_NombreID, keeping its first letter and
                ' lower-casing the rest; "RUT" becomes "Rut". VELTEVIK_NombreID must be non-empty, or
                ' Substring throws.
                dgvc.HeaderText = VELTEVIK_NombreID.Substring(0, 1) & VELTEVIK_NombreID.Substring(1).ToLower
            End If
        Next

    End Sub

    Private Sub Buscar()
        ' Conn is the shared connection opened here. Cierra_Coneccion closes it once Fill has
        ' finished, before the grids are bound.
        Call Abre_Coneccion(False)
        ' The arguments are positional in the exec text, and each name must match one AddWithValue
        ' call below.
        Dim sql As String = "exec Rpt_Informe_contlibromayorP @Cliente, @Empresa, @Ano, @MesDesde, @MesHasta, @CuentaDesde, @CuentaHasta, @CResultado"

        Dim dat_buscar = New SqlClient.SqlDataAdapter(sql, Conn)
        ' Appending "" turns a Nothing global into an empty string, so AddWithValue always
        ' receives a String.
        dat_buscar.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        dat_buscar.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The year comes from TxtAno.Text here, as in Carga_Cuenta, the correlativo lookups and the
        ' printed report.
        dat_buscar.SelectCommand.Parameters.AddWithValue("@Ano", TxtAno.Text)
        ' A blank filter is sent as an empty string, not as NULL, so the procedure receives "" for
        ' each month, account or CResultado left empty.
        dat_buscar.SelectCommand.Parameters.AddWithValue("@MesDesde", IIf(ComboMesDesde.Text <> "", ComboMesDesde.Text, ""))
        dat_buscar.SelectCommand.Parameters.AddWithValue("@MesHasta", IIf(ComboMesHasta.Text <> "", ComboMesHasta.Text, ""))
        dat_buscar.SelectCommand.Parameters.AddWithValue("@CuentaDesde", IIf(TxtCuenta1.Text <> "", TxtCuenta1.Text, ""))
        dat_buscar.SelectCommand.Parameters.AddWithValue("@CuentaHasta", IIf(TxtCuenta2.Text <> "", TxtCuenta2.Text, ""))
        dat_buscar.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text <> "", TxtCResultado.Text, ""))
        Dim bs_buscar = New BindingSource
        Dim wdatos = New DataTable
        ' If Fill fails, the full exception text is shown and execution continues with whatever
        ' wdatos holds, so the grids are still rebound and the totals recalculated.
        Try
            dat_buscar.Fill(wdatos)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        bs_buscar.DataSource = wdatos
        Call Cierra_Coneccion()
        ' Both grids are bound to the same DataTable. Grilla therefore always holds exactly the
        ' rows shown in DGVBuscar, and ButtonExportar_Click exports from it.
        DGVBuscar.DataSource = bs_buscar.DataSource
        DGVBuscar.Refresh()
        Grilla.DataSource = bs_buscar.DataSource

        ' KeyBuscar holds the IdMovtoDet of the last row opened from this screen. After a fresh
        ' search the grid returns to that row. Load sets it to 0, which as a String is "0", so
        ' this block runs whenever the result has the IDmovtodet column. When nothing matches,
        ' Find returns -1 and the scroll below is skipped.
        If KeyBuscar <> "" AndAlso wdatos.Columns.Contains("IDmovtodet") Then
            Dim row As Integer = bs_buscar.Find("IDmovtodet", KeyBuscar)
            bs_buscar.Position = row      '** tell grid to refresh itself with current row
            ' DGVBuscar is rebound to the BindingSource itself rather than the bare table, so the
            ' Position set above becomes the grid's current row.
            DGVBuscar.DataSource = bs_buscar

            If row >= 0 Then
                ' Scrolling is guarded because FirstDisplayedScrollingRowIndex cannot take the -1
                ' that Find returns when no row matches.
                DGVBuscar.FirstDisplayedScrollingRowIndex = row    'tell grid to scroll to the current row
            End If
        End If

        ' Suma_Informe reads the grid rows, so it must run after the final binding above.
        Suma_Informe()


    End Sub

    ''' <summary>
    ''' The report file depends on the layout chosen in ComboTipoInforme and on CheckBoxFolio: a
    ''' checked box loads the variant whose name ends in "1". If the combo text matches none of the
    ''' four branches, no file is loaded.
    ''' </summary>
    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Dim rpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim frm = New FormInformes


        Try
            If ComboTipoInforme.Text = "Totalizado por Cuenta-Mes" Then
                If CheckBoxFolio.Checked = False Then
                    rpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosContLMayorMes.rpt")
                Else
                    rpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosContLMayorMes1.rpt")
                End If
            ElseIf ComboTipoInforme.Text = "Totalizado por Cuenta-Mes Apaisado" Or ComboTipoInforme.Text = "Totalizado por Cuenta-Mes Horizontal" Then
                If CheckBoxFolio.Checked = False Then
                    rpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosContLMayorMesApaisado.rpt")
                Else
                    rpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosContLMayorMesApaisado1.rpt")
                End If
            ElseIf ComboTipoInforme.Text = "Totalizado por Cuenta" Then
                If CheckBoxFolio.Checked = False Then
                    rpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosContLMayor.rpt")
                Else
                    rpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosContLMayor1.rpt")
                End If
            ElseIf ComboTipoInforme.Text = "Totalizado por Cuenta Apaisado" Or ComboTipoInforme.Text = "Totalizado por Cuenta Horizontal" Then
                If CheckBoxFolio.Checked = False Then
                    rpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosContLMayorApaisado.rpt")
                Else
                    rpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosContLMayorApaisado1.rpt")
                End If
            End If

            ' The logon is set once for the whole report, then again for each table in the loop
            ' below.
            rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            'Informe con tablas o procemientos en el servidor Local


            Dim cnInfo = New ConnectionInfo
            ' Each table is pointed at the configured server and database, and its Location is
            ' rewritten to database.dbo.table. The report then reads from the current company
            ' database whatever server the .rpt was built against. One ConnectionInfo object is
            ' reused for every table with the same values.
            For Each tab As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables
                cnInfo.ServerName = VELTEVIK_Conn_ftp
                cnInfo.DatabaseName = VELTEVIK_Conn_bdatos
                cnInfo.UserID = VELTEVIK_Conn_usuario
                cnInfo.Password = VELTEVIK_Conn_clave
                Dim tlogoninfo As TableLogOnInfo = tab.LogOnInfo

                tlogoninfo.ConnectionInfo = cnInfo
                tab.ApplyLogOnInfo(tlogoninfo)
                tab.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                tab.Location = VELTEVIK_Conn_bdatos & ".dbo." & tab.Name

            Next

            ' These names must match the parameters defined in each .rpt file. The filters mirror
            ' Buscar, including @Ano, which is taken from TxtAno.
            rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            rpt.SetParameterValue("@Ano", TxtAno.Text)
            rpt.SetParameterValue("@MesDesde", ComboMesDesde.Text)
            rpt.SetParameterValue("@MesHasta", ComboMesHasta.Text)
            rpt.SetParameterValue("@CuentaDesde", TxtCuenta1.Text)
            rpt.SetParameterValue("@CuentaHasta", TxtCuenta2.Text)
            rpt.SetParameterValue("@CResultado", TxtCResultado.Text)

            ' ShowDialog blocks until the viewer closes, so the Finally block disposes the report
            ' only after the user is done with it.
            frm.CrystalReportViewer1.ReportSource = rpt
            frm.ShowDialog()

        Catch ex As Exception
            ' Any failure, such as a missing file or a parameter name not defined in the chosen
            ' .rpt, ends up here, and only the trimmed message is shown.
            System.Windows.Forms.MessageBox.Show(ex.Message.Trim, "Libro Mayor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block runs on success and on error, so the viewer form and the report
            ' document are released in both cases.
            frm.Dispose()
            rpt.Close()
            rpt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Selection forms return their choice through VELTEVIK_varstr1 and VELTEVIK_varstr2. They are cleared
    ''' first, so cancelling leaves the account and its name empty.
    ''' </summary>
    Private Sub ButtonAyudaCuenta1_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuenta1.Click
        Dim frm = New FormEPlanCuenta

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        ' The selection form returns both code and name, so no Carga_Cuenta lookup is needed here.
        TxtCuenta1.Text = VELTEVIK_varstr1
        TxtNombreCuenta1.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Same as ButtonAyudaCuenta1_Click but fills the upper bound of the account range.
    ''' </summary>
    Private Sub ButtonAyudaCuenta2_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuenta2.Click
        Dim frm = New FormEPlanCuenta

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtCuenta2.Text = VELTEVIK_varstr1
        TxtNombreCuenta2.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Looks up wcuenta in the chart of accounts for the year in TxtAno and writes its name into
    ''' TxtNombreCuenta1 when n is 1, otherwise into TxtNombreCuenta2. A blank code skips the query
    ''' and leaves the name box unchanged. A code that returns no row clears it.
    ''' </summary>
    Private Sub Carga_Cuenta(wcuenta As String, n As Integer)
        If wcuenta <> "" Then
            Call Abre_Coneccion(False)
            Dim CmdBusca As New SqlCommand
            CmdBusca.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Ano, @Cuenta")
            CmdBusca.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CmdBusca.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CmdBusca.Parameters.AddWithValue("@Ano", TxtAno.Text)
            CmdBusca.Parameters.AddWithValue("@Cuenta", wcuenta)
            CmdBusca.Connection = Conn
            Dim registrou As SqlClient.SqlDataReader
            registrou = CmdBusca.ExecuteReader()
            If registrou.Read() Then
                If n = 1 Then
                    ' A NULL Nombre is shown as an empty string instead of raising a conversion
                    ' error.
                    TxtNombreCuenta1.Text = IIf(System.DBNull.Value.Equals(registrou("Nombre")), "", registrou("Nombre"))
                Else
                    TxtNombreCuenta2.Text = IIf(System.DBNull.Value.Equals(registrou("Nombre")), "", registrou("Nombre"))
                End If
            Else
                If n = 1 Then
                    TxtNombreCuenta1.Text = ""
                Else
                    TxtNombreCuenta2.Text = ""
                End If
            End If
            ' The reader is closed before Cierra_Coneccion, so the shared connection is not left
            ' with an open reader.
            registrou.Close()

            Call Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Val reads only leading digits, so blank, "0" or non-numeric text skips the query. A found
    ''' row fills both the account code and its name for the lower bound, and no row clears both.
    ''' </summary>
    Private Sub TxtCorrelativo1_LostFocus(sender As Object, e As EventArgs) Handles TxtCorrelativo1.LostFocus
        If Val(TxtCorrelativo1.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Dim CmdBusca As New SqlCommand
            CmdBusca.CommandText = String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente, @Empresa, @Ano, @Correlativo")
            CmdBusca.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CmdBusca.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CmdBusca.Parameters.AddWithValue("@Ano", TxtAno.Text)
            CmdBusca.Parameters.AddWithValue("@Correlativo", TxtCorrelativo1.Text)
            CmdBusca.Connection = Conn
            Dim registrou As SqlClient.SqlDataReader
            registrou = CmdBusca.ExecuteReader()
            If registrou.Read() Then
                TxtNombreCuenta1.Text = IIf(System.DBNull.Value.Equals(registrou("Nombre")), "", registrou("Nombre"))
                TxtCuenta1.Text = IIf(System.DBNull.Value.Equals(registrou("Cuenta")), "", registrou("Cuenta"))
            Else
                TxtNombreCuenta1.Text = ""
                TxtCuenta1.Text = ""
            End If
            registrou.Close()

            Call Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TxtCorrelativo1_LostFocus for the upper bound, filling TxtCuenta2 and
    ''' TxtNombreCuenta2.
    ''' </summary>
    Private Sub TxtCorrelativo2_LostFocus(sender As Object, e As EventArgs) Handles TxtCorrelativo2.LostFocus
        If Val(TxtCorrelativo2.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Dim CmdBusca As New SqlCommand
            CmdBusca.CommandText = String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente, @Empresa, @Ano, @Correlativo")
            CmdBusca.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CmdBusca.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CmdBusca.Parameters.AddWithValue("@Ano", TxtAno.Text)
            CmdBusca.Parameters.AddWithValue("@Correlativo", TxtCorrelativo2.Text)
            CmdBusca.Connection = Conn
            Dim registrou As SqlClient.SqlDataReader
            registrou = CmdBusca.ExecuteReader()
            If registrou.Read() Then
                TxtNombreCuenta2.Text = IIf(System.DBNull.Value.Equals(registrou("Nombre")), "", registrou("Nombre"))
                TxtCuenta2.Text = IIf(System.DBNull.Value.Equals(registrou("Cuenta")), "", registrou("Cuenta"))
            Else
                TxtNombreCuenta2.Text = ""
                TxtCuenta2.Text = ""
            End If
            registrou.Close()

            Call Cierra_Coneccion()
        End If
    End Sub

    Private Sub TxtCuenta1_LostFocus(sender As Object, e As EventArgs) Handles TxtCuenta1.LostFocus
        ' Leaving the box refreshes the name for whatever code was typed. A blank code leaves the
        ' old name in place, because Carga_Cuenta skips blank input.
        Carga_Cuenta(TxtCuenta1.Text, 1)
    End Sub

    Private Sub TxtCuenta2_LostFocus(sender As Object, e As EventArgs) Handles TxtCuenta2.LostFocus
        Carga_Cuenta(TxtCuenta2.Text, 2)
    End Sub

    ''' <summary>
    ''' Alternative picker for the lower bound using FormBCuentasContables. It returns the code and
    ''' name through the same two globals.
    ''' </summary>
    Private Sub ButtonAyudaCuenta1A_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuenta1A.Click
        Dim frm = New FormBCuentasContables

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtCuenta1.Text = VELTEVIK_varstr1
        TxtNombreCuenta1.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Alternative picker for the upper bound, same contract as ButtonAyudaCuenta1A_Click.
    ''' </summary>
    Private Sub ButtonAyudaCuenta2A_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuenta2A.Click
        Dim frm = New FormBCuentasContables

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        TxtCuenta2.Text = VELTEVIK_varstr1
        TxtNombreCuenta2.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' This picker returns a single value in VELTEVIK_varstr1, which becomes the CResultado filter.
    ''' Cancelling leaves it empty.
    ''' </summary>
    Private Sub ButtonAyudaCResultado_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCResultado.Click
        Dim frmo = New FormBGlosas2

        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frmo.ShowDialog()
        TxtCResultado.Text = VELTEVIK_varstr1
    End Sub


    ''' <summary>
    ''' Opens the movement of the current row in edit mode and records its IdMovtoDet in KeyBuscar.
    ''' The grid is not searched again here; the next Buscar scrolls back to that row.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        Dim frm = New FormEContMov

        ' Nothing opens unless a cell is current and also selected.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "Editable"
                KeyBuscar = DGVBuscar.Item("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
                frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub DGVBuscar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the movement form for a new entry, with key 0 and the "Nuevo" action. KeyBuscar
    ''' becomes "0", so the next Buscar looks for an IDmovtodet of "0".
    ''' </summary>
    Private Sub ButtonVoucher_Click(sender As Object, e As EventArgs) Handles ButtonVoucher.Click
        Dim frm = New FormEContMov

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Editable"
        KeyBuscar = 0
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The row's TipoDoc is compared with the listed entries of aTipoDoc to pick which auxiliary
    ''' book the document form opens: Compras, Otras compras, Honorarios or Ventas. Indexes not
    ''' listed in any branch fall through to the message.
    ''' </summary>
    Private Sub ButtonVerDoc_Click(sender As Object, e As EventArgs) Handles ButtonVerDoc.Click
        Dim frm = New FormEContDoc2

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                Dim wtipoinf As String = ""
                If DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(0) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(1) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(2) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(3) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(4) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(5) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(6) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(7) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(8) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(9) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(10) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(11) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(39) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(40) Then
                    wtipoinf = "Compras"
                ElseIf DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(41) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(12) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(13) Then
                    wtipoinf = "Otras compras"
                ElseIf DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(14) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(15) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(16) Then
                    wtipoinf = "Honorarios"
                ElseIf DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(19) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(20) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(21) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(22) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(23) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(24) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(25) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(26) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(27) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(32) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(33) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(34) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(35) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(36) Or
                    DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoDoc(37) Then
                    wtipoinf = "Ventas"
                Else
                    ' The routine exits before any global is changed, so an unmatched type leaves
                    ' the shared action and keys as they were.
                    MsgBox("Documento no tiene registro en Libros Auxiliares.")
                    Exit Sub
                End If
                VELTEVIK_AccionActual = "Editar"
                ' VELTEVIK_LlaveActual carries the book header id, and VELTEVIK_LlaveActual2 carries the
                ' book name chosen above.
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdLibroCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar.Item("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = wtipoinf
                frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ButtonExportar_Click(sender As Object, e As EventArgs) Handles ButtonExportar.Click
        ' The file name is cleared first, so a cancelled dialog leaves it empty and the export is
        ' skipped.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            ' The export reads Grilla, which is bound to the same table as DGVBuscar, so it writes
            ' the rows of the last search.
            Exportador.Export(Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub

    ''' <summary>
    ''' Adds up the Debe and Haber cells of every grid row as Double and shows each total with no
    ''' decimals and with the current culture's group separator. For example, 1500.4 and 2000.3 give
    ''' 3500.7, shown as "3,501" under en-US.
    ''' </summary>
    Private Sub Suma_Informe()
        Dim wdebe As Double = 0, whaber As Double = 0
        For Each row As DataGridViewRow In DGVBuscar.Rows
            wdebe = wdebe + CDbl(row.Cells("Debe").Value)
            whaber = whaber + CDbl(row.Cells("Haber").Value)
        Next
        TxtSumaDebe.Text = wdebe.ToString("N0")
        TxtSumaHaber.Text = whaber.ToString("N0")
    End Sub

End Class
