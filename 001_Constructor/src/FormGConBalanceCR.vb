' Shows a balance split by results centre for the chosen year, month and type. On load the
' selectors are filled from the shared VELTEVIK_Fecha, then Buscar runs
' TORVEREX_contBalance_VerxCR and binds the result to DGVBuscar, and Buscar2 runs the same
' procedure again for the Infragistics grid Grilla. Each query opens the shared connection with
' Abre_Coneccion and closes it with Cierra_Coneccion. The lookup buttons set VELTEVIK_AccionActual
' to "Seleccionar", show a dialog and read its choice back from VELTEVIK_varstr1 and
' VELTEVIK_varstr2. Option Compare Text makes the string comparisons in this file, such as the
' checks against "", ignore case.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared

''' <summary>
''' Balance by results centre for the chosen year, month and type. The connection Conn and the VELTEVIK_
''' values come from ModuloConstructor and are shared with the other forms.
''' </summary>
Public Class FormGConBalanceCR
    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual on load; within this form it is only written, never read.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Account code to select after a search. Load sets it to "", so Buscar and Buscar2 only try to
    ''' position on it when other code has set it.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Account id from Carga_Cuenta or the correlativo lookup; both set it to 0 when no row
    ''' matches.
    ''' </summary>
    Public widctacont As Int64
    Private Sub FormGContBalance_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormGContBalance_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ModuloConstructor.ClearMemory()
    End Sub

   
    ''' <summary>
    ''' Inicia_campos must run before Buscar, because the query reads TxtAno, ComboMes and
    ''' ComboTipo; this way the grids open already filled for the current month with the "Acumulado"
    ''' type.
    ''' </summary>
    Private Sub FormGContBalance_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonImprimir_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub Buscar()

        ' The Finally block below restores the cursor even if the fill fails.
        Me.Cursor = Cursors.WaitCursor
        Dim StrConsulta As String
        Abre_Coneccion(False)
        ' The parameters are bound by name. Val turns the year and month text into numbers, so "7"
        ' gives 7 and the empty first month item gives 0.
        StrConsulta = "exec TORVEREX_contBalance_VerxCR @Cliente,@Empresa,@Ano,@Mes"
        StrConsulta = StrConsulta & ",@Tipo"
        StrConsulta = StrConsulta & ",@CResultado"
        Dim Adaptador As New SqlDataAdapter(StrConsulta, Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        ' IIf evaluates both branches; either way the box's text is sent, so an empty box reaches
        ' the procedure as an empty string.
        Adaptador.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text <> "", ComboTipo.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text <> "", TxtCResultado.Text, ""))
        Dim FuenteInformacion As New BindingSource()
        Dim Tabla As New DataTable()
        ' There is no Catch here. A failing Fill still closes the connection and resets the
        ' cursor, but the error then leaves Buscar, and Buscar2 is not run.
        Try
            Adaptador.Fill(Tabla)
            FuenteInformacion.DataSource = Tabla
            ' Binds the table itself; the block below rebinds to the BindingSource so that its
            ' Position becomes the grid's current row.
            DGVBuscar.DataSource = FuenteInformacion.DataSource
            Suma_Totales()
        Finally
            Cierra_Coneccion()
            Me.Cursor = Cursors.Default
        End Try
        If KeyBuscar <> "" Then
            ' Find returns -1 when no row has that Cuenta; the grid is only scrolled for a real
            ' index.
            Dim _posicion As Integer = FuenteInformacion.Find("Cuenta", KeyBuscar)
            FuenteInformacion.Position = _posicion
            DGVBuscar.DataSource = FuenteInformacion
            If Not _posicion < 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = _posicion
            End If
        End If
        ' Repeats the same procedure call with the same filters for Grilla, using a connection of
        ' its own.
        Buscar2()
    End Sub

    ''' <summary>
    ''' Runs TORVEREX_contBalance_Ver, not the per-CR procedure, and binds its result to Grilla.
    ''' </summary>
    Private Sub ButtomAcercar_Click(sender As System.Object, e As System.EventArgs) Handles ButtomAcercar.Click
        Abre_Coneccion(False)
        Me.Cursor = Cursors.WaitCursor
        Dim StrConsulta As String
        StrConsulta = "exec TORVEREX_contBalance_Ver @Cliente,@Empresa,@Ano,@Mes"
        StrConsulta = StrConsulta & ",@Tipo"
        StrConsulta = StrConsulta & ",@CResultado"
        Dim Adaptador As New SqlDataAdapter(StrConsulta, Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text <> "", ComboTipo.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text <> "", TxtCResultado.Text, ""))
        Dim FuenteInformacion As New BindingSource()
        Dim Tabla As New DataTable()
        ' CommandTimeout is in seconds, so the procedure may run for up to 5000 s before timing
        ' out.
        Adaptador.SelectCommand.CommandTimeout = 5000
        Try
            Adaptador.Fill(Tabla)
            FuenteInformacion.DataSource = Tabla
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Cierra_Coneccion()
        Grilla.DataSource = FuenteInformacion.DataSource
        ' Positions on the account typed in TxtCuenta, not on KeyBuscar.
        If TxtCuenta.Text <> "" AndAlso FuenteInformacion.DataSource IsNot Nothing Then
            Dim _posicion As Integer = FuenteInformacion.Find("Cuenta", TxtCuenta.Text)
            FuenteInformacion.Position = _posicion
            If Not _posicion < 0 Then
                ' The row index is the BindingSource position found above, and the Cuenta cell of
                ' that row is activated.
                Grilla.Rows(_posicion).Cells("Cuenta").Activate()
            End If
        End If
    End Sub

    Private Sub Buscar2()
        Dim StrConsulta As String
        Abre_Coneccion(False)
        StrConsulta = "exec TORVEREX_contBalance_VerxCR @Cliente,@Empresa,@Ano,@Mes"
        StrConsulta = StrConsulta & ",@Tipo"
        StrConsulta = StrConsulta & ",@CResultado"
        Dim Adaptador As New SqlDataAdapter(StrConsulta, Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text <> "", ComboTipo.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text <> "", TxtCResultado.Text, ""))
        Dim FuenteInformacion As New BindingSource()
        Dim Tabla As New DataTable()
        Adaptador.SelectCommand.CommandTimeout = 5000
        Try
            Adaptador.Fill(Tabla)
            FuenteInformacion.DataSource = Tabla
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Cierra_Coneccion()
        Grilla.DataSource = FuenteInformacion.DataSource
        ' Positions on KeyBuscar, which Load leaves empty.
        If KeyBuscar <> "" Then
            Dim _posicion As Integer = FuenteInformacion.Find("Cuenta", KeyBuscar)
            FuenteInformacion.Position = _posicion
            Grilla.Rows(_posicion).Cells("Cuenta").Activate()
        End If
    End Sub

    Private Sub Suma_Totales()
    End Sub

    Private Sub Imprimir()
        Dim Reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Visor As New FormInformes

        ' The option holding the number of account levels picks the report file. A value of "4"
        ' loads Inf_BalanceGeneral4.rpt, and an empty or non-numeric value gives Val 0 and
        ' Inf_BalanceGeneral0.rpt.
        Dim NCtas As Integer = Val(Lee_Opciones("CtaCantNiveles"))
        Reporte.Load(VELTEVIK_RutaInformes + "\Inf_BalanceGeneral" & NCtas & ".rpt")
        Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim Ctable As CrystalDecisions.CrystalReports.Engine.Table
        Dim cci As New ConnectionInfo
        Dim ci As TableLogOnInfo
        ' Every table in the report is pointed at the same server, database and login as the form,
        ' so the report reads the data the grids show.
        For Each Ctable In Reporte.Database.Tables
            cci.ServerName = VELTEVIK_Conn_ftp
            cci.DatabaseName = VELTEVIK_Conn_bdatos
            cci.UserID = VELTEVIK_Conn_usuario
            cci.Password = VELTEVIK_Conn_clave
            ci = Ctable.LogOnInfo
            ci.ConnectionInfo = cci
            Ctable.ApplyLogOnInfo(ci)
            Ctable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            'Establece la ruta real de la tabla dentro de la BD
            Ctable.Location = VELTEVIK_Conn_bdatos + ".dbo." + Ctable.Name
        Next

        ' The report gets the raw box texts rather than Val results, so an empty month is passed
        ' as "".
        Reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Reporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Reporte.SetParameterValue("@Ano", TxtAno.Text)
        Reporte.SetParameterValue("@Mes", ComboMes.Text)
        Reporte.SetParameterValue("@Tipo", ComboTipo.Text)
        Reporte.SetParameterValue("@CResultado", TxtCResultado.Text)
        Visor.CrystalReportViewer1.ReportSource = Reporte
        ' ShowDialog blocks until the viewer closes. The viewer is disposed before the report is
        ' closed, so the report stays open while it is on screen.
        Visor.ShowDialog()
        Visor.Dispose()
        Reporte.Close()
        Reporte.Dispose()
    End Sub

    Private Sub Inicia_campos()
        ' The year box is read-only and always holds the year of VELTEVIK_Fecha.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ' An empty first item, then the months 1 to 12 as text.
        With ComboMes
            .Items.Clear()
            .Items.Add("")
            .Items.Add("1")
            .Items.Add("2")
            .Items.Add("3")
            .Items.Add("4")
            .Items.Add("5")
            .Items.Add("6")
            .Items.Add("7")
            .Items.Add("8")
            .Items.Add("9")
            .Items.Add("10")
            .Items.Add("11")
            .Items.Add("12")
        End With
        ' Month returns a number that becomes the combo text, so a date in March selects "3".
        ComboMes.Text = Month(VELTEVIK_Fecha)

        ' Two fixed types, with "Acumulado" as the default.
        With ComboTipo
            .Items.Clear()
            .Items.Add("Acumulado")
            .Items.Add("Mes de Proceso")
        End With
        ComboTipo.Text = "Acumulado"
    End Sub

    Private Sub Inicia_Usuario()

    End Sub

    ''' <summary>
    ''' The button and a double-click on DGVBuscar both go to Ver_Vouchers.
    ''' </summary>
    Private Sub ButtonVouchers_Click(sender As System.Object, e As System.EventArgs) Handles ButtonVouchers.Click
        Ver_Vouchers()
    End Sub


    Private Sub DGVBuscar_DoubleClick(sender As Object, e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Ver_Vouchers()
    End Sub

    Private Sub Ver_Vouchers()
        Dim _NuevoReporte As New FormInfContLMayorP
    End Sub

    Private Sub ButtonAnalisis_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAnalisis.Click
    End Sub

    Private Sub DGVBuscar_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

    End Sub

    Private Sub ButtonAyudaCResultado_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim _NuevaEdicion As New FormBGlosas2
        ' Cleared first so that a value left by an earlier lookup is not read back if the dialog
        ' sets nothing. The dialog returns its choice through VELTEVIK_varstr1.
        ModuloConstructor.VELTEVIK_varstr1 = ""
        ModuloConstructor.VELTEVIK_AccionActual = "Seleccionar"
        _NuevaEdicion.ShowDialog()
        TxtCResultado.Text = ModuloConstructor.VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' FileName starts empty, so when the dialog is cancelled it stays "" and nothing is written.
    ''' The export takes Grilla, not DGVBuscar.
    ''' </summary>
    Private Sub ExportarExcel()
        Dim xSoloBusqueda As String = ""
        SaveFile.FileName = xSoloBusqueda
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Exportador.Export(Me.Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub

    Private Sub ButtonExportar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub
   
    ''' <summary>
    ''' Both shared values are cleared first, so a dialog closed without a choice leaves the account
    ''' and name boxes empty. Carga_Cuenta then reloads the name and id from the database; with an
    ''' empty account it does nothing.
    ''' </summary>
    Private Sub ButtonAyudaCuenta_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim _NuevaEdicion As New FormEPlanCuenta
        ModuloConstructor.VELTEVIK_varstr1 = ""
        ModuloConstructor.VELTEVIK_varstr2 = ""
        ModuloConstructor.VELTEVIK_AccionActual = "Seleccionar"
        _NuevaEdicion.ShowDialog()
        TxtCuenta.Text = ModuloConstructor.VELTEVIK_varstr1
        TxtNombreCuenta.Text = ModuloConstructor.VELTEVIK_varstr2
        Carga_Cuenta()
    End Sub
    ''' <summary>
    ''' Uses the year of VELTEVIK_Fecha, not the year box. An empty account does nothing and keeps the
    ''' previous name and widctacont.
    ''' </summary>
    Private Sub Carga_Cuenta()
        If TxtCuenta.Text <> "" Then
            ' Uses the shared Conn, which Cierra_Coneccion closes after the reader is closed.
            ModuloConstructor.Abre_Coneccion(False)
            Dim DR As SqlDataReader
            Dim CM As New SqlCommand
            CM.CommandText = "exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta"
            CM.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            CM.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            CM.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            CM.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
            CM.Connection = Conn
            DR = CM.ExecuteReader()
            ' Only the first row is read; with no row the name is cleared and the id set to 0.
            If DR.Read = True Then
                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(DR("Nombre")), "", DR("Nombre"))
                widctacont = IIf(DBNull.Value.Equals(DR("idctacont")), "", DR("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                widctacont = 0
            End If
            DR.Close()
            Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as ButtonAyudaCuenta_Click, but with a different selection dialog.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim _NuevaEdicion As New FormBCuentasContables
        ModuloConstructor.VELTEVIK_varstr1 = ""
        ModuloConstructor.VELTEVIK_varstr2 = ""
        ModuloConstructor.VELTEVIK_AccionActual = "Seleccionar"
        _NuevaEdicion.ShowDialog()
        TxtCuenta.Text = ModuloConstructor.VELTEVIK_varstr1
        TxtNombreCuenta.Text = ModuloConstructor.VELTEVIK_varstr2
        Carga_Cuenta()
    End Sub

    ''' <summary>
    ''' Leaving the account box reloads its name and id, so a typed code is checked against the plan
    ''' of accounts.
    ''' </summary>
    Private Sub TxtCuenta_LostFocus(sender As Object, e As System.EventArgs) Handles TxtCuenta.LostFocus
        Carga_Cuenta()
    End Sub

    Private Sub TxtCorrelativo_LostFocus(sender As Object, e As System.EventArgs) Handles TxtCorrelativo.LostFocus
        ' Val of empty or non-numeric text is 0, which skips the lookup and leaves the boxes
        ' unchanged. Text such as "12abc" has Val 12, so the lookup runs, but the parameter
        ' receives the raw text.
        If Val(TxtCorrelativo.Text) <> 0 Then
            ModuloConstructor.Abre_Coneccion(False)
            Dim DR As SqlDataReader
            Dim CM As New SqlCommand
            CM.CommandText = "exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente,@Empresa,@Ano,@Correlativo"
            CM.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            CM.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            CM.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            CM.Parameters.AddWithValue("@Correlativo", TxtCorrelativo.Text)
            CM.Connection = Conn
            DR = CM.ExecuteReader()
            ' A match fills the account code as well as its name and id; no match clears all
            ' three.
            If DR.Read = True Then
                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(DR("Nombre")), "", DR("Nombre"))
                TxtCuenta.Text = IIf(DBNull.Value.Equals(DR("Cuenta")), "", DR("Cuenta"))
                widctacont = IIf(DBNull.Value.Equals(DR("idctacont")), "", DR("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                TxtCuenta.Text = ""
                widctacont = 0
            End If
            DR.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Runs when Grilla gets a new data source and sets up the first band afresh each time,
    ''' starting from an empty summary collection.
    ''' </summary>
    Private Sub Grilla_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla.InitializeLayout
        Dim Col As Infragistics.Win.UltraWinGrid.UltraGridColumn
        e.Layout.Bands(0).Summaries.Clear()
        For Each Col In e.Layout.Bands(0).Columns
            ' Int32, Decimal, Double and Int64 columns are right-aligned, and their summary shows
            ' whole numbers with thousands separators.
            If Col.DataType Is GetType(System.Int32) OrElse Col.DataType Is GetType(System.Decimal) OrElse Col.DataType Is GetType(System.Double) OrElse Col.DataType Is GetType(System.Int64) Then
                e.Layout.Bands(0).Summaries(Col.Key).DisplayFormat = "{0:#,##0}"
                e.Layout.Bands(0).Summaries(Col.Key).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                ' Only columns after index 3 get the cell format; "#,##0" shows 1234567.8 as
                ' 1,234,568.
                If Col.Index > 3 Then
                    Col.Format = "#,##0"
                End If
                Col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            If Col.Index > 3 Then
                Col.MinWidth = 140
            End If
            ' Every column is made visible and filterable, whatever its type.
            Col.Hidden = False
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Next
        ' Fixing the header of column 3 keeps that column in view while the wide numeric columns
        ' scroll sideways.
        e.Layout.Bands(0).Columns(3).Header.Fixed = True

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        ' Column widths are fitted to the visible rows, then column 3 is resized on its own after
        ' the last column has been extended to fill the grid.
        e.Layout.PerformAutoResizeColumns(True, Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows)
        e.Layout.Bands(0).Columns(3).PerformAutoResize()
    End Sub

End Class
