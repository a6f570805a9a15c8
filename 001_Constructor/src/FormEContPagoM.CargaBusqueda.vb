' Lets the user filter, list and print an account analysis. Load fills the filter controls with
' defaults, resets the shared fields (widctacont, xidmovto, KeyBuscar) and calls the form's setup
' helpers. Buscar sends the filter values to a stored procedure over the shared Conn, binds the
' rows to DGVBuscar and scrolls to the row whose IDmovtodet matches KeyBuscar.
' ButtonImprimir_Click sends the same filters to a Crystal report picked by country and folio
' option. ButtonAyudaCuenta_Click opens the chart-of-accounts picker, and Carga_Cuenta then looks
' up the chosen account's name and id.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FormEContPagoM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ClearMemory runs on every close, whatever the reason for closing.
    ''' </summary>
    Private Sub FormEContPagoM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEContPagoM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The label and the grid column header both take VELTEVIK_NombreID, so they follow that
        ' setting.
        lblRut.Text = VELTEVIK_NombreID
        'Columna en grilla
        DGVBuscar.Columns.Item("Rut1").HeaderText = VELTEVIK_NombreID

        'Año
        TxtAno.Text = Year(VELTEVIK_Fecha)
        'widctacont
        widctacont = 0
        'xidmovto
        xidmovto = VELTEVIK_LlaveActual
        'KeyBuscar
        KeyBuscar = 0
        'ComboTipo
        ComboTipo.Items.Clear()
        ' The selected text, not its index, is sent as @Tipo to both the search and the report.
        ComboTipo.Items.Add("Todos")
        ComboTipo.Items.Add("Solo pendientes")
        ' Index 1 makes "Solo pendientes" the default filter.
        ComboTipo.SelectedIndex = 1

        'Estado IFRS
        Dim IFRS As New Dictionary(Of String, String)
        ' A Dictionary bound through a BindingSource exposes KeyValuePair items, which is why
        ' DisplayMember is "Value" (the shown name) and ValueMember is "Key" (the two-letter
        ' code).
        IFRS.Add("AM", "Ambos")
        IFRS.Add("IF", "IFRS")
        IFRS.Add("CO", "Contabilidad")


        Me.cboIFRS.DataSource = New BindingSource(IFRS, Nothing)
        Me.cboIFRS.DisplayMember = "Value"
        Me.cboIFRS.ValueMember = "Key"

        'ComboOrden
        ComboOrden.Items.Clear()
        ' The selected text is sent as @Orden, and these items include VELTEVIK_NombreID, so the value
        ' varies with that setting.
        ComboOrden.Items.Add("Fecha Emision")
        ComboOrden.Items.Add(VELTEVIK_NombreID & "/Nº Documento")
        ComboOrden.Items.Add(VELTEVIK_NombreID & "/Fecha Vence")
        ComboOrden.Items.Add("Clasificador/Fecha")
        ' Index 1 is the VELTEVIK_NombreID/Nº Documento ordering.
        ComboOrden.SelectedIndex = 1
        ' These helpers run after the combos and shared fields are set, so they see the defaults
        ' above.
        BuscarAtribMovUsuario()
        WModif_Detalle = True
        Xidmovtodet = 0
        Inicia_campos()
        Llena_Campos()
        Suma()
        Activa_Campos(3)

        ' TextBox2 gets the month and TextBox1 the year of VELTEVIK_Fecha.
        TextBox2.Text = VELTEVIK_Fecha.Month.ToString
        TextBox1.Text = VELTEVIK_Fecha.Year.ToString
        ' The wide 2000–2030 range keeps the date filter from narrowing results until the user
        ' changes it. The string is converted using the current culture, and "01/01/…" reads the
        ' same in day/month or month/day order.
        DTPFechaInicio.Value = "01/01/2000"
        DTPFechaFin.Value = "01/01/2030"

        ' Llena_Campos runs a second time here so fields are filled for the entry given by
        ' VELTEVIK_LlaveActual.
        If xidmovto <> 0 Then
            TxtIdMovto.Text = xidmovto
            Llena_Campos()
        End If

        ' Stores the PeriodoLVoucher result for the month and year left in TxtMes and TxtAno by
        ' the calls above.
        If PeriodoLVoucher(TxtMes.Text, TxtAno.Text) = True Then
            booPeriodoLVoucher = True
        Else
            booPeriodoLVoucher = False
        End If

    End Sub
    Private Sub Buscar()

        '-------------------------------
        Call Abre_Coneccion(False)
        Dim wConsulta As String
        ' The placeholders are passed by position to the procedure, so their order must match its
        ' parameter order. The AddWithValue names only bind values to these placeholders.
        wConsulta = "exec TORVEREX_contAnalisisCuenta_Ver @Cliente,@Empresa,@Ano"
        wConsulta = wConsulta & ",@Cuenta"
        wConsulta = wConsulta & ",@Clasificador"
        wConsulta = wConsulta & ",@Rut"
        wConsulta = wConsulta & ",@Tipo"
        wConsulta = wConsulta & ",@Mes"
        wConsulta = wConsulta & ",@Orden"
        wConsulta = wConsulta & ",@Cuenta1"

        wConsulta = wConsulta & ",@FechaInicio"
        wConsulta = wConsulta & ",@FechaFin"
        wConsulta = wConsulta & ",@CResultado"

        Dim tadapL As New SqlDataAdapter(wConsulta, Conn)
        tadapL.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        tadapL.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        ' @Ano comes from VELTEVIK_Fecha, not from TxtAno, and every value is sent as a string.
        tadapL.SelectCommand.Parameters.AddWithValue("@Ano", CStr(Year(VELTEVIK_Fecha)))
        ' Both IIf branches give the trimmed text (blank gives ""), so each filter is sent
        ' trimmed.
        tadapL.SelectCommand.Parameters.AddWithValue("@Cuenta", CStr(IIf(TxtCuenta.Text.Trim <> "", TxtCuenta.Text.Trim, "")))
        tadapL.SelectCommand.Parameters.AddWithValue("@Clasificador", CStr(IIf(TxtClasificador.Text.Trim <> "", TxtClasificador.Text.Trim, "")))
        tadapL.SelectCommand.Parameters.AddWithValue("@Rut", CStr(IIf(TxtRut.Text.Trim <> "", TxtRut.Text.Trim, "")))
        tadapL.SelectCommand.Parameters.AddWithValue("@Tipo", CStr(IIf(ComboTipo.Text.Trim <> "", ComboTipo.Text.Trim, "")))
        tadapL.SelectCommand.Parameters.AddWithValue("@Mes", CStr(IIf(TxtMes.Text.Trim <> "", TxtMes.Text.Trim, "")))
        tadapL.SelectCommand.Parameters.AddWithValue("@Orden", CStr(IIf(ComboOrden.Text.Trim <> "", ComboOrden.Text.Trim, "")))
        tadapL.SelectCommand.Parameters.AddWithValue("@Cuenta1", CStr(IIf(TxtCuenta1.Text.Trim <> "", TxtCuenta1.Text.Trim, "")))
        ' DateTime.ToString follows the machine's regional settings, so the procedure receives
        ' date text in that format.
        tadapL.SelectCommand.Parameters.AddWithValue("@FechaInicio", CStr(IIf(DTPFechaInicio.Value.ToString.Trim <> "", DTPFechaInicio.Value.ToString.Trim, "")))
        tadapL.SelectCommand.Parameters.AddWithValue("@FechaFin", CStr(IIf(DTPFechaFin.Value.ToString.Trim <> "", DTPFechaFin.Value.ToString.Trim, "")))
        tadapL.SelectCommand.Parameters.AddWithValue("@CResultado", CStr(IIf(TxtCResultado.Text.Trim <> "", TxtCResultado.Text.Trim, "")))
        Dim dataL As New BindingSource
        Dim TablaL As New DataTable
        ' Allows up to 500 seconds for long analyses.
        tadapL.SelectCommand.CommandTimeout() = 500
        Try
            ' If Fill throws, the full exception is shown and dataL keeps no DataSource, so the
            ' grid is bound to nothing.
            tadapL.Fill(TablaL)
            dataL.DataSource = TablaL
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        DGVBuscar.DataSource = dataL.DataSource
        DGVBuscar.Refresh()
        ' Find returns -1 when no row has that IDmovtodet. Rebinding the grid to the BindingSource
        ' lets Position mark the current row, and scrolling happens only for a match.
        If KeyBuscar <> "" Then
            Dim i As Integer
            i = dataL.Find("IDmovtodet", KeyBuscar)
            dataL.Position = i
            DGVBuscar.DataSource = dataL
            If i >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = i 'donde i es la fila a seleccionar
            End If
        End If
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim objrep As New ReportDocument
        Dim nomrpt As String
        Dim form As New FormInformes
        ' Option Compare Text makes these matches case-insensitive. For example, "PERU" with the
        ' folio box checked loads Inf_AnalisisCuenta1_PE.rpt. Any country other than
        ' Peru/Perú/Mexico uses the base file names.
        Select Case (VELTEVIK_Pais)
            Case ("Peru"), ("Perú")
                If CheckBoxFolio.Checked = False Then
                    ' The leading backslash is needed because VELTEVIK_RutaInformes is concatenated
                    ' directly in front of it.
                    nomrpt = "\Inf_AnalisisCuenta_PE.rpt"
                Else
                    nomrpt = "\Inf_AnalisisCuenta1_PE.rpt"
                End If

            Case "Mexico"
                If CheckBoxFolio.Checked = False Then
                    nomrpt = "\Inf_AnalisisCuenta_MX.rpt"
                Else
                    nomrpt = "\Inf_AnalisisCuenta1_MX.rpt"
                End If

            Case Else
                If CheckBoxFolio.Checked = False Then
                    nomrpt = "\Inf_AnalisisCuenta.rpt"
                Else
                    nomrpt = "\Inf_AnalisisCuenta1.rpt"
                End If

        End Select

        objrep.Load(VELTEVIK_RutaInformes & nomrpt)

        ' Logon is set for the whole report, then each table gets the configured server and
        ' credentials. Each table's Location is rewritten to database.dbo.table, so the report
        ' reads the configured database whatever the .rpt file was saved against.
        objrep.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim connetionInfo As New ConnectionInfo()
        Dim TableLogOnInfo As TableLogOnInfo
        Dim crTable As Table
        For Each crTable In objrep.Database.Tables
            connetionInfo.ServerName = VELTEVIK_Conn_ftp
            connetionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            connetionInfo.UserID = VELTEVIK_Conn_usuario
            connetionInfo.Password = VELTEVIK_Conn_clave
            TableLogOnInfo = crTable.LogOnInfo
            TableLogOnInfo.ConnectionInfo = connetionInfo
            crTable.ApplyLogOnInfo(TableLogOnInfo)
            crTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            crTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & crTable.Name
        Next
        ' These are the same filters as Buscar, but typed: @Ano is an integer, @Mes goes through
        ' Val (blank gives 0), and the dates are DateTime values. @NroDoc is fixed at 0.
        objrep.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        objrep.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        objrep.SetParameterValue("@Ano", Year(VELTEVIK_Fecha))
        objrep.SetParameterValue("@Cuenta", TxtCuenta.Text.Trim)
        objrep.SetParameterValue("@Tipo", ComboTipo.Text.Trim)
        objrep.SetParameterValue("@Clasificador", TxtClasificador.Text.Trim)
        objrep.SetParameterValue("@Rut", TxtRut.Text.Trim)
        objrep.SetParameterValue("@Orden", ComboOrden.Text.Trim)
        objrep.SetParameterValue("@Mes", Val(TxtMes.Text.Trim))
        objrep.SetParameterValue("@Cuenta1", TxtCuenta1.Text.Trim)
        objrep.SetParameterValue("@FechaInicio", DTPFechaInicio.Value)
        objrep.SetParameterValue("@FechaFin", DTPFechaFin.Value)
        objrep.SetParameterValue("@CResultado", TxtCResultado.Text.Trim)
        objrep.SetParameterValue("@NroDoc", 0)

        ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
        ' afterwards.
        form.CrystalReportViewer1.ReportSource = objrep
        form.ShowDialog()
        objrep.Close()
        objrep.Dispose()
    End Sub
    '-----------------------------------------------------------

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim frm As New FormEPlanCuenta
        ' The chart-of-accounts form returns its choice through VELTEVIK_varstr1 and VELTEVIK_varstr2.
        ' Clearing them first leaves both boxes empty if nothing is selected.
        VELTEVIK_varstr1 = "" 'cuenta
        VELTEVIK_varstr2 = "" 'nombre
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()
        ' If the picker closes without a choice, both boxes are left empty.
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2
        'widctacont
        Carga_Cuenta()
    End Sub
    ''' <summary>
    ''' Fetches the account for TxtCuenta in the year of VELTEVIK_Fecha. If found, it fills the name
    ''' and widctacont; otherwise it clears the name and sets widctacont to 0. A blank TxtCuenta
    ''' skips the lookup and leaves both untouched.
    ''' </summary>
    Private Sub Carga_Cuenta()
        If TxtCuenta.Text <> "" Then
            Call Abre_Coneccion(False)
            Dim Comando As New SqlCommand
            Dim resp As SqlDataReader
            Comando.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta")
            Comando.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            Comando.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
            ' The reader uses the shared Conn and is closed before the connection is.
            Comando.Connection = Conn 'defini la coneccion en el procedimiento buscar'
            resp = Comando.ExecuteReader
            If resp.Read Then
                TxtNombreCuenta.Text = IIf(IsDBNull(resp.Item("Nombre")), "", resp.Item("Nombre"))
                widctacont = IIf(IsDBNull(resp.Item("idctacont")), "", resp.Item("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                widctacont = 0
            End If
            resp.Close()
            Call Cierra_Coneccion()
        End If
    End Sub
End Class
