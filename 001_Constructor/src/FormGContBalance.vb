' Shows a balance for the current client and company by running a stored procedure with the year,
' month, balance type and result account typed on screen. The same result fills two grids:
' DGVBuscar, which feeds the totals boxes and the drill-down buttons, and the Infragistics Grilla,
' which ExportarExcel writes to a file. Load fills the fields from VELTEVIK_Fecha and then
' searches. Buscar fills DGVBuscar, sums it, and then calls Buscar2 to refill Grilla. The
' drill-down buttons hand the selected account and period to other forms through shared
' VELTEVIK_LlaveActual values, and they store the account in KeyBuscar so the next search lands on
' it again. Option Compare Text makes every string = and <> in this file case-insensitive.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient

Public Class FormGContBalance

    '-------------------------------------------------------------------------------
    ' Al entrar a esta ventana
    '-------------------------------------------------------------------------------
    Private Sub FormGContBalance_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    '-------------------------------------------------------------------------------
    ' Al salir
    '-------------------------------------------------------------------------------
    Private Sub FormGContBalance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    '-------------------------------------------------------------------------------
    ' Al cargar
    '-------------------------------------------------------------------------------
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Account code that a search positions on after it fills. Ver_Vouchers and ButtonAnalisis set
    ''' it, and Load clears it so the first search does not position.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Account id found by Carga_Cuenta or the correlative lookup. It is 0 when the lookup finds no
    ''' row.
    ''' </summary>
    Public widctacont As Long

    ''' <summary>
    ''' Inicia_campos must run before Buscar, because the query parameters are read from TxtAno,
    ''' ComboMes and ComboTipo.
    ''' </summary>
    Private Sub FormGContBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Recupera Acción
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""

        ' Inicializa Campos
        Inicia_campos()

        ' Inicia Usuario
        Inicia_Usuario()

        ' Buscar
        Buscar()

    End Sub

    '-------------------------------------------------------------------------------
    ' Al presionar Buscar
    '-------------------------------------------------------------------------------
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    '-------------------------------------------------------------------------------
    ' Presiona el Boton Imprimir
    '-------------------------------------------------------------------------------
    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    '-------------------------------------------------------------------------------
    ' Buscar
    '-------------------------------------------------------------------------------
    Private Sub Buscar()
        ' Init Cursor
        Me.Cursor = Cursors.WaitCursor

        ' Open Conn
        Abre_Coneccion(False)

        Dim cadena As String

        ' Chile uses the Ver procedure and every other country VerM, as Buscar2 (the grid Exportar
        ' writes) and ButtomAcercar choose.
        cadena = "exec " & IIf(VELTEVIK_Pais.ToString = "Chile", "TORVEREX_contBalance_Ver", "TORVEREX_contBalance_VerM") & " @Cliente,@Empresa,@Ano,@Mes"

        ' Tipo de Saldo
        cadena = cadena + ",@Tipo"

        ' Cuenta Resultado
        cadena = cadena + ",@CResultado"

        Dim tabla As DataTable
        Dim adaptador As SqlDataAdapter
        Dim fuente As BindingSource

        ' The adapter uses the shared Conn that Abre_Coneccion opened. The exec text passes the
        ' parameters by position, in the order Cliente, Empresa, Ano, Mes, Tipo, CResultado.
        adaptador = New SqlDataAdapter(cadena, Conn)
        adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' Val gives 0 for empty or non-numeric text. For example, the blank month item sends @Mes
        ' = 0.
        adaptador.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        adaptador.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        ' @Tipo gets the combo text, or an empty string when it is blank, so it is never DBNull.
        ' The same holds for @CResultado below.
        adaptador.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text <> "", ComboTipo.Text, ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text <> "", TxtCResultado.Text, ""))
        fuente = New BindingSource
        tabla = New DataTable
        ' There is no Catch, so a failed Fill still closes the connection and restores the cursor,
        ' but the exception goes on to the caller and Buscar2 is not reached.
        Try
            adaptador.Fill(tabla)
            fuente.DataSource = tabla
            ' The grid is bound to the DataTable itself. It is bound to the BindingSource only
            ' further down, and only when there is a key to find.
            DGVBuscar.DataSource = fuente.DataSource

            ' Suma Totales
            Suma_Totales()
        Finally
            ' Close Conn
            Cierra_Coneccion()

            ' End Cursor
            Me.Cursor = Cursors.Default
        End Try

        ' Buscar Item
        If KeyBuscar <> "" Then
            Dim pos As Integer
            ' Find returns -1 when no row has this Cuenta, and then the scroll below is skipped.
            pos = fuente.Find("Cuenta", KeyBuscar)
            fuente.Position = pos
            ' Binding the grid to fuente makes its current row follow fuente.Position, so the
            ' found account becomes the selected row.
            DGVBuscar.DataSource = fuente
            If pos >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If

        '----------------------------------------
        Buscar2()
    End Sub


    ''' <summary>
    ''' Runs the same query again, but positions on the account typed in TxtCuenta instead of
    ''' KeyBuscar. It does not recompute the totals boxes or refresh Grilla, so both keep the values
    ''' from the last Buscar.
    ''' </summary>
    Private Sub ButtomAcercar_Click(sender As Object, e As EventArgs) Handles ButtomAcercar.Click
        ' Open Conn
        Abre_Coneccion(False)

        ' Init Cursor
        Me.Cursor = Cursors.WaitCursor

        ' Buscar Base
        Dim cadena As String
        cadena = If(VELTEVIK_Pais.ToString = "Chile", "exec TORVEREX_contBalance_Ver", "exec TORVEREX_contBalance_VerM") & " @Cliente,@Empresa,@Ano,@Mes"

        ' Tipo
        cadena = cadena + ",@Tipo"

        ' Cuenta Resultado
        cadena = cadena + ",@CResultado"

        Dim tabla As DataTable
        Dim adaptador As SqlDataAdapter
        Dim fuente As BindingSource

        adaptador = New SqlDataAdapter(cadena, Conn)
        adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        adaptador.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        adaptador.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        adaptador.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text <> "", ComboTipo.Text, ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text <> "", TxtCResultado.Text, ""))
        fuente = New BindingSource
        tabla = New DataTable
        Try
            adaptador.Fill(tabla)
            fuente.DataSource = tabla
            DGVBuscar.DataSource = fuente.DataSource
        Finally
            ' Close Conn
            Cierra_Coneccion()

            ' End Cursor
            Me.Cursor = Cursors.Default
        End Try

        ' Buscar Item
        If TxtCuenta.Text <> "" Then
            Dim pos As Integer
            ' Needs an exact Cuenta value. If the typed account is not a row of the result, pos is
            ' -1 and the grid stays at its top.
            pos = fuente.Find("Cuenta", TxtCuenta.Text)
            fuente.Position = pos
            DGVBuscar.DataSource = fuente
            If pos >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills Grilla with the same query as Buscar. Unlike Buscar it catches errors and shows them
    ''' in a message box, so a failure does not propagate, and it does not change the cursor.
    ''' </summary>
    Private Sub Buscar2()
        ' ABRE CONEXION
        Abre_Coneccion(False)

        Dim cadena As String
        cadena = If(VELTEVIK_Pais.ToString = "Chile", "exec TORVEREX_contBalance_Ver", "exec TORVEREX_contBalance_VerM") & " @Cliente,@Empresa,@Ano,@Mes"

        ' Tipo
        cadena = cadena + ",@Tipo"

        ' Cuenta Resultado
        cadena = cadena + ",@CResultado"

        Dim tabla As DataTable
        Dim adaptador As SqlDataAdapter
        Dim fuente As BindingSource

        adaptador = New SqlDataAdapter(cadena, Conn)
        adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        adaptador.SelectCommand.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
        adaptador.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        adaptador.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(ComboTipo.Text <> "", ComboTipo.Text, ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@CResultado", IIf(TxtCResultado.Text <> "", TxtCResultado.Text, ""))
        fuente = New BindingSource
        tabla = New DataTable
        ' This long timeout, in seconds, applies only to this query. Buscar and ButtomAcercar use
        ' the adapter's default.
        adaptador.SelectCommand.CommandTimeout = 5000
        Try
            adaptador.Fill(tabla)
            fuente.DataSource = tabla
            ' Setting DataSource raises Grilla_InitializeLayout, which builds the sum footers for
            ' the numeric columns.
            Grilla.DataSource = fuente.DataSource
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try

        ' Buscar Item
        If KeyBuscar <> "" Then
            Dim pos As Integer
            ' If Fill failed, tabla is empty, Find returns -1 and no cell is activated.
            pos = fuente.Find("Cuenta", KeyBuscar)
            fuente.Position = pos
            If pos >= 0 Then
                ' The index from fuente is used as a Grilla row index. Both come from the same
                ' freshly filled tabla.
                Grilla.Rows(pos).Cells("Cuenta").Activate()
            End If
        End If

    End Sub

    '-------------------------------------------------------------------------------
    ' Sumar Totales
    '-------------------------------------------------------------------------------
    Private Sub Suma_Totales()
        ' One accumulator for each amount column, in the order DEBE, HABER, DEUDOR, ACREEDOR,
        ' ACTIVO, PASIVO, PERDIDA, GANANCIA.
        Dim c1 As Double = 0
        Dim c2 As Double = 0
        Dim c3 As Double = 0
        Dim c4 As Double = 0
        Dim c5 As Double = 0
        Dim c6 As Double = 0
        Dim c7 As Double = 0
        Dim c8 As Double = 0

        Dim ObjetoRowGrilla As DataGridViewRow
        For Each ObjetoRowGrilla In DGVBuscar.Rows
            ' Cell text that is not numeric, such as the empty text of a DBNull, counts as 0. For
            ' example, DEBE cells "100", "" and "50" give c1 = 150.
            c1 = c1 + IIf(IsNumeric(ObjetoRowGrilla.Cells("DEBE").Value.ToString()), ObjetoRowGrilla.Cells("DEBE").Value.ToString, 0)
            c2 = c2 + IIf(IsNumeric(ObjetoRowGrilla.Cells("HABER").Value.ToString()), ObjetoRowGrilla.Cells("HABER").Value.ToString, 0)
            c3 = c3 + IIf(IsNumeric(ObjetoRowGrilla.Cells("DEUDOR").Value.ToString()), ObjetoRowGrilla.Cells("DEUDOR").Value.ToString, 0)
            c4 = c4 + IIf(IsNumeric(ObjetoRowGrilla.Cells("ACREEDOR").Value.ToString()), ObjetoRowGrilla.Cells("ACREEDOR").Value.ToString, 0)
            c5 = c5 + IIf(IsNumeric(ObjetoRowGrilla.Cells("ACTIVO").Value.ToString()), ObjetoRowGrilla.Cells("ACTIVO").Value.ToString, 0)
            c6 = c6 + IIf(IsNumeric(ObjetoRowGrilla.Cells("PASIVO").Value.ToString()), ObjetoRowGrilla.Cells("PASIVO").Value.ToString, 0)
            c7 = c7 + IIf(IsNumeric(ObjetoRowGrilla.Cells("PERDIDA").Value.ToString()), ObjetoRowGrilla.Cells("PERDIDA").Value.ToString, 0)
            c8 = c8 + IIf(IsNumeric(ObjetoRowGrilla.Cells("GANANCIA").Value.ToString()), ObjetoRowGrilla.Cells("GANANCIA").Value.ToString, 0)
        Next

        ' The raw Double sums are written here and turned into formatted text further down.
        TextC1.Text = c1
        TextC2.Text = c2
        TextC3.Text = c3
        TextC4.Text = c4
        TextC5.Text = c5
        TextC6.Text = c6
        TextC7.Text = c7
        TextC8.Text = c8

        ' Both boxes start at 0, so only the side chosen below shows a non-zero result.
        TextP.Text = 0
        TextG.Text = 0

        ' The net result goes to loss or gain. For example, PERDIDA 500 and GANANCIA 800 give
        ' TextP 0 and TextG 300. Equal totals leave both at 0.
        If c7 > c8 Then
            TextP.Text = c7 - c8
        Else
            TextG.Text = c8 - c7
        End If

        ' Each box is read back as a Double and shown with group separators and two decimals in
        ' the current culture. For example, 1234.5 becomes "1,234.50".
        TextC1.Text = CDbl(TextC1.Text).ToString("N2")
        TextC2.Text = CDbl(TextC2.Text).ToString("N2")
        TextC3.Text = CDbl(TextC3.Text).ToString("N2")
        TextC4.Text = CDbl(TextC4.Text).ToString("N2")
        TextC5.Text = CDbl(TextC5.Text).ToString("N2")
        TextC6.Text = CDbl(TextC6.Text).ToString("N2")
        TextC7.Text = CDbl(TextC7.Text).ToString("N2")
        TextC8.Text = CDbl(TextC8.Text).ToString("N2")

        TextP.Text = CDbl(TextP.Text).ToString("N2")
        TextG.Text = CDbl(TextG.Text).ToString("N2")
    End Sub

    '-------------------------------------------------------------------------------
    ' Imprimir
    '-------------------------------------------------------------------------------
    Private Sub Imprimir()
        ' Loads a report file from VELTEVIK_RutaInformes, points all of its tables at the current
        ' server, fills its parameters, and shows it in FormInformes.
        Dim RepOrig As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim elTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim LogInfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim FormVisualizacion As New FormInformes
        Dim Nro_Niveles As Integer

        ' The level count from the options picks the report file. For example, a value of 4 loads
        ' Inf_BalanceGeneral4.rpt, and a non-numeric option gives 0 and loads
        ' Inf_BalanceGeneral0.rpt.
        Nro_Niveles = CInt(Val(Lee_Opciones("CtaCantNiveles")))

        ' For Peru the level-5 Peru file is always used, whatever the option says.
        If VELTEVIK_Pais = "Peru" Then
            RepOrig.Load(VELTEVIK_RutaInformes & "\Inf_BalanceGeneral5_PE.rpt")
        Else
            RepOrig.Load(VELTEVIK_RutaInformes & "\Inf_BalanceGeneral" & Nro_Niveles & ".rpt")
        End If

        Dim MiConexion As New CrystalDecisions.Shared.ConnectionInfo
        ' The credentials are set for the whole document and again for each table in the loop
        ' below.
        RepOrig.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ' Each report table gets the current server and credentials. Its Location is qualified as
        ' <database>.dbo.<table>, so the report reads the database in VELTEVIK_Conn_bdatos.
        For Each elTable In RepOrig.Database.Tables
            ' One ConnectionInfo object is filled on each pass and given to every table.
            With MiConexion
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            LogInfo = elTable.LogOnInfo
            LogInfo.ConnectionInfo = MiConexion
            elTable.ApplyLogOnInfo(LogInfo)
            elTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            elTable.Location = VELTEVIK_Conn_bdatos & ".dbo." + elTable.Name
        Next

        ' The report parameters get the raw screen text, unlike Buscar, which sends the year and
        ' month through Val. For example, a blank month reaches the report as "".
        RepOrig.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        RepOrig.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        RepOrig.SetParameterValue("@Ano", TxtAno.Text)
        RepOrig.SetParameterValue("@Mes", ComboMes.Text)
        RepOrig.SetParameterValue("@Tipo", ComboTipo.Text)
        RepOrig.SetParameterValue("@CResultado", TxtCResultado.Text)

        FormVisualizacion.CrystalReportViewer1.ReportSource = RepOrig
        ' ShowDialog blocks until the viewer closes, so Close and Dispose run only after the user
        ' is done with the report.
        FormVisualizacion.ShowDialog()
        RepOrig.Close()
        RepOrig.Dispose()
    End Sub

    '----------------------------------------------------------------------------------
    ' Inicia Campos
    '----------------------------------------------------------------------------------
    Private Sub Inicia_campos()


        ' Ejercicio
        TxtAno.Text = Year(VELTEVIK_Fecha)

        ' Mes
        ComboMes.Items.Clear()
        ' The blank first item lets the month be left empty, and the query then gets 0 for it
        ' through Val.
        ComboMes.Items.Add("")
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
        ' The month defaults from VELTEVIK_Fecha, the same date that sets TxtAno.
        ComboMes.Text = Month(VELTEVIK_Fecha)

        ' Tipo
        ComboTipo.Items.Clear()
        ' Ver_Vouchers compares against the exact text "Acumulado", so changing these items
        ' changes how the voucher range is built.
        ComboTipo.Items.Add("Acumulado")
        ComboTipo.Items.Add("Mes de Proceso")
        ComboTipo.Text = "Acumulado"


        ' DGV
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect     ' Selección fila completa
        ' With a single full-row selection, a selected CurrentCell means one whole row is chosen.
        ' Ver_Vouchers and ButtonAnalisis rely on this check.
        DGVBuscar.MultiSelect = False                                               ' Impedir multiselección
    End Sub

    '----------------------------------------------------------------------------------
    ' Inicia Usuario
    '----------------------------------------------------------------------------------
    Private Sub Inicia_Usuario()
    End Sub

    '-------------------------------------------------------------------------------
    ' Seleccionar  Vouchers
    '-------------------------------------------------------------------------------
    Private Sub ButtonVouchers_Click(sender As Object, e As EventArgs) Handles ButtonVouchers.Click
        ' The button and a double-click on the grid both open the vouchers for the selected row.
        Ver_Vouchers()
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        Ver_Vouchers()
    End Sub

    '-------------------------------------------------------------------------------
    ' Ver_Vouchers
    '-------------------------------------------------------------------------------
    Private Sub Ver_Vouchers()

        ' The form is created before the selection check, but it is shown only when a row is
        ' selected.
        Dim FormSD As New FormInfContLMayorP

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                ' Deja Accion
                VELTEVIK_AccionActual = "Editar"

                ' Muestra datos --------------------------------------
                VELTEVIK_LlaveActual = TxtAno.Text

                ' With Acumulado the second key is 1, so the range starts at month 1. Otherwise it
                ' starts at the selected month. VELTEVIK_LlaveActual3 always carries the selected month
                ' as the end.
                If ComboTipo.Text = "Acumulado" Then
                    VELTEVIK_LlaveActual2 = 1
                Else
                    ' For example, with month 7 Acumulado passes 1 to 7, while Mes de Proceso
                    ' passes 7 to 7, a single month.
                    VELTEVIK_LlaveActual2 = ComboMes.Text
                End If
                VELTEVIK_LlaveActual3 = ComboMes.Text
                ' The account is read from the Cuenta column of the current row.
                VELTEVIK_LlaveActual4 = DGVBuscar("Cuenta", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual5 = TxtCResultado.Text

                ' Storing the account makes the next Buscar reposition on it. The voucher form is
                ' opened non-modally, so this form does not refresh by itself when it closes.
                KeyBuscar = DGVBuscar("Cuenta", DGVBuscar.CurrentCell.RowIndex).Value
                FormSD.Show()
            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If

    End Sub

    '-------------------------------------------------------------------------------
    ' Seleccionar Análisis de Cuenta
    '-------------------------------------------------------------------------------
    Private Sub ButtonAnalisis_Click(sender As Object, e As EventArgs) Handles ButtonAnalisis.Click
        ' Works like Ver_Vouchers, but opens FormInfContCtasCorrP with the whole year, the account
        ' and its name.
        Dim FormExpMision As New FormInfContCtasCorrP

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                ' Deja Accion
                VELTEVIK_AccionActual = "Buscar"

                ' Muestra datos
                VELTEVIK_LlaveActual = TxtAno.Text
                ' Analysis is opened for the whole year: month 0 and an empty VELTEVIK_LlaveActual3.
                VELTEVIK_LlaveActual2 = 0
                VELTEVIK_LlaveActual3 = ""
                VELTEVIK_LlaveActual4 = DGVBuscar("Cuenta", DGVBuscar.CurrentCell.RowIndex).Value
                ' The fixed text "lleno" goes into the fifth key here, where Ver_Vouchers passes
                ' TxtCResultado.
                VELTEVIK_LlaveActual5 = "lleno"
                ' The account name comes from the Nombre column of the same row.
                VELTEVIK_LlaveActual6 = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("Cuenta", DGVBuscar.CurrentCell.RowIndex).Value
                FormExpMision.Show()
            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If

        ' VELTEVIK_AccionActual is reset on every path, including when no row was selected.
        VELTEVIK_AccionActual = "Buscar"
    End Sub

    Private Sub DGVBuscar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

    End Sub

    '-------------------------------------------------------------------------------
    ' Seleccionar Ayuda Cuenta Resultado
    '-------------------------------------------------------------------------------
    Private Sub ButtonAyudaCResultado_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCResultado.Click
        ' varstr1 is cleared before the picker opens, so if the picker returns without setting it,
        ' TxtCResultado is cleared too.
        Dim FormHGlosas As New FormBGlosas2
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormHGlosas.ShowDialog()
        TxtCResultado.Text = VELTEVIK_varstr1
    End Sub

    '-------------------------------------------------------------------------------
    ' Boton Exportar a Excel
    '-------------------------------------------------------------------------------
    Private Sub ExportarExcel()
        ' The file name is reset first, so cancelling the dialog leaves it empty and nothing is
        ' exported.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            ' Exports Grilla, not DGVBuscar, so the file reflects the last Buscar2 result together
            ' with its sum footers.
            Me.Exportador.Export(Me.Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If
    End Sub
    Private Sub ButtonExportar_Click(sender As Object, e As EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub

    '-------------------------------------------------------------------------------
    ' Buscar Ayuda de una Cuenta
    '-------------------------------------------------------------------------------
    Private Sub ButtonAyudaCuenta_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuenta.Click
        ' The picker hands back its choice in varstr1 and varstr2. Carga_Cuenta then reloads the
        ' name from the database, which replaces varstr2 when the account is found.
        Dim FormAyudaCuenta As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormAyudaCuenta.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2
        Carga_Cuenta()
    End Sub

    ''' <summary>
    ''' Does nothing when TxtCuenta is empty. Otherwise it reads the first row of the account lookup
    ''' for the year in TxtAno. With no row it clears the name and sets widctacont to 0.
    ''' </summary>
    Private Sub Carga_Cuenta()
        If TxtCuenta.Text <> "" Then

            ' Abre Conn to buscar
            Abre_Coneccion(False)

            ' Create the Query
            Dim comm As New SqlCommand
            comm.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta")
            comm.Connection = Conn
            comm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            comm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' The year comes from TxtAno, the year being viewed.
            comm.Parameters.AddWithValue("@Ano", Val(TxtAno.Text))
            comm.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)

            ' Runs the Query
            Dim registro As SqlDataReader
            registro = comm.ExecuteReader
            If registro.Read Then
                TxtNombreCuenta.Text = IIf(IsDBNull(registro("Nombre")), "", registro("Nombre"))
                widctacont = IIf(IsDBNull(registro("idctacont")), "", registro("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                widctacont = 0
            End If
            registro.Close()

            ' Close Coonection
            Cierra_Coneccion()
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' Buscar Ayuda de una Cuenta
    '-------------------------------------------------------------------------------
    Private Sub ButtonAyudaCuentaA_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuentaA.Click
        ' Abre Form Ayuda
        Dim FormAyudaCuenta As New FormBCuentasContables
        ' Same flow as ButtonAyudaCuenta_Click, but uses FormBCuentasContables as the picker.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormAyudaCuenta.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2
        Carga_Cuenta()
    End Sub

    '-------------------------------------------------------------------------------
    ' Sale de Codigo de Cuenta
    '-------------------------------------------------------------------------------
    Private Sub TxtCuenta_LostFocus(sender As Object, e As EventArgs) Handles TxtCuenta.LostFocus
        ' The typed code is checked again each time focus leaves the box, which refreshes the name
        ' and widctacont.
        Carga_Cuenta()

    End Sub

    ''' <summary>
    ''' A zero or non-numeric correlative does nothing. Otherwise the lookup fills both the account
    ''' code and its name, and it clears both when nothing matches.
    ''' </summary>
    Private Sub TxtCorrelativo_LostFocus(sender As Object, e As EventArgs) Handles TxtCorrelativo.LostFocus
        If Val(TxtCorrelativo.Text) <> 0 Then
            ' Abre Conn to buscar
            Abre_Coneccion(False)

            ' Create the Query
            Dim comm As New SqlCommand
            comm.CommandText = String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente,@Empresa,@Ano,@Correlativo")
            comm.Connection = Conn
            comm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            comm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' The year comes from VELTEVIK_Fecha here, not from TxtAno as in Carga_Cuenta, so the
            ' two lookups can search different years.
            comm.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            comm.Parameters.AddWithValue("@Correlativo", Val(TxtCorrelativo.Text))

            ' Runs the Query
            Dim registro As SqlDataReader
            registro = comm.ExecuteReader
            If registro.Read Then
                TxtNombreCuenta.Text = IIf(IsDBNull(registro("Nombre")), "", registro("Nombre"))
                TxtCuenta.Text = IIf(IsDBNull(registro("Cuenta")), "", registro("Cuenta"))
                widctacont = IIf(IsDBNull(registro("idctacont")), "", registro("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                TxtCuenta.Text = ""
                widctacont = 0
            End If
            registro.Close()

            ' Close Coonection
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Clears the summaries first, so each rebinding starts without the footers of the previous
    ''' binding. Only Integer, Double, Decimal and Long columns get a Sum footer. For example, a
    ''' String column gets none.
    ''' </summary>
    Private Sub Grilla_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles Grilla.InitializeLayout
        e.Layout.Bands(0).Summaries.Clear()
        For Each col As UltraGridColumn In e.Layout.Bands(0).Columns
            If col.DataType Is GetType(Integer) OrElse col.DataType Is GetType(Double) OrElse col.DataType Is GetType(Decimal) OrElse col.DataType Is GetType(Long) Then
                e.Layout.Bands(0).Summaries.Add(col.Key, SummaryType.Sum, col)
                e.Layout.Bands(0).SummaryFooterCaption = "Totales"
                ' This format shows no decimals. For example, a sum of 1234.56 is shown as
                ' "1,235".
                e.Layout.Bands(0).Summaries.Item(col.Key).DisplayFormat = "{0:#,##0}"
                e.Layout.Bands(0).Summaries.Item(col.Key).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            ' Filtro la columna sin que tenga que seleccionarla en el menu (va hasta el final la linea)
            col.Hidden = False
            ' Every column is made visible and given a filter row, whatever its type.
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Next col
    End Sub

    Private Sub DGVBuscar_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVBuscar.CellFormatting
        Dim ColumnName As String = DGVBuscar.Columns(e.ColumnIndex).Name
        Try
            ' Under Option Compare Text these comparisons ignore case, so "Debe" also matches a
            ' column named "DEBE".
            If ColumnName = "Debe" Or ColumnName = "Haber" Or ColumnName = "Deudor" Or ColumnName = "Acreedor" Or ColumnName = "Activo" Or ColumnName = "Pasivo" Or ColumnName = "Perdida" Or ColumnName = "Ganancia" Or ColumnName = "NATDEBE" Or ColumnName = "NATHABER" Or ColumnName = "FUNDEBE" Or ColumnName = "FUNHABER" Or ColumnName = "AJUDEBE" Or ColumnName = "AJUHABER" Then
                If Not IsDBNull(e.Value) Or e.Value.ToString() <> "" Then
                    ' The decimal count comes from VELTEVIK_DecimalesMoneda and replaces the designer's
                    ' N2. For example, with 0 decimals 1234.5 is shown as "1,235".
                    e.Value = CDbl(e.Value).ToString("N" & VELTEVIK_DecimalesMoneda)
                    ' Marks the value as already formatted, so the grid does not apply its own
                    ' format on top of it. If the conversion throws, the empty Catch leaves the
                    ' default formatting in place.
                    e.FormattingApplied = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
