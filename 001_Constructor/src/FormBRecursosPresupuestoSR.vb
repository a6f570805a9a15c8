' A modal lookup form lists the resources of one budget and lets the user pick one, handing the
' choice back through shared VELTEVIK_ variables. On Load it copies the budget key and pick type
' from the globals, refreshes the budget's resources, fills the filter controls and runs the first
' search. Buscar fills the grid from a stored procedure; Imprimir sends the same filters to a
' Crystal report. Seleccionar writes the picked row into the globals and closes. Text comparison
' makes checks such as wTipo = "SR" ignore case, so "sr" also matches.
Option Compare Text

Public Class FormBRecursosPresupuestoSR
    ''' <summary>
    ''' Copied from VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2 on Load, so later changes to
    ''' those globals do not affect this form.
    ''' </summary>
    Public wIdPpto As String
    Public wTipo As String
    Public wtipocalc As Integer

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Set to "" on Load; because it is public, a non-empty value set before a search makes Buscar
    ''' move to and scroll to the row whose IdRec matches.
    ''' </summary>
    Public KeyBuscar As String

    ''' <summary>
    ''' Runs the search every time the form regains focus, for example after the class lookup dialog
    ''' closes, so the grid reflects a newly chosen class filter.
    ''' </summary>
    Private Sub FormBRecursosPresupuestoSR_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBRecursosPresupuestoSR_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormBRecursosPresupuestoSR_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim wfecha As String

        'Identificar las variables necesarias
        MOD_AccionActual = VELTEVIK_AccionActual

        wIdPpto = VELTEVIK_LlaveActual
        wTipo = VELTEVIK_LlaveActual2
        KeyBuscar = ""
        wtipocalc = 0  '0 Según Calcula del Ppto - 1 Calculo lo mas bajo posible

        ' CLng throws if the key is not numeric, so the form cannot open for a non-numeric budget
        ' key.
        Actualiza_Recursos_Presupuesto(CLng(wIdPpto))

        Inicia_campos()
        ' Must follow Inicia_campos, which sets a fixed date; this line replaces it with the date
        ' the helper returns.
        wfecha = Fechas_Retornar_Hasta()
        DTPFechaAct.Text = wfecha.ToString()
        Buscar()
    End Sub
    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        Seleccionar()
    End Sub
    Private Sub Buscar()
        Dim mySqlCmd As String

        'Establecer conexion a la DB
        Abre_Coneccion(False)

        'Define la fuente de datos
        mySqlCmd = "exec TORVEREX_obrapresupanalisis_VerRecursos @Cliente,@Empresa,@IdPpto,@TipoCalc,@IdRec,@Nombre,@Clase,@NombreClase,@ConStock,@TipoCosto,@FechaAct,@SaldoB"
        Dim SqlCmd As New SqlClient.SqlCommand(mySqlCmd, Conn)
        ' Each IIf returns the control text either way, so an empty filter is sent as an empty
        ' string, not DBNull.
        SqlCmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        SqlCmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        SqlCmd.Parameters.AddWithValue("@IdPpto", "" & wIdPpto)
        SqlCmd.Parameters.AddWithValue("@TipoCalc", wtipocalc)
        SqlCmd.Parameters.AddWithValue("@IdRec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))
        SqlCmd.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        SqlCmd.Parameters.AddWithValue("@Clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        SqlCmd.Parameters.AddWithValue("@NombreClase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))
        SqlCmd.Parameters.AddWithValue("@ConStock", IIf(ComboConStock.Text <> "", ComboConStock.Text, ""))
        SqlCmd.Parameters.AddWithValue("@TipoCosto", IIf(ComboTipoCosto.Text <> "", ComboTipoCosto.Text, ""))
        ' CStr turns the date into text using the current culture's format, so the procedure
        ' receives a string rather than a date.
        SqlCmd.Parameters.AddWithValue("@FechaAct", IIf(CStr(DTPFechaAct.Value) <> "", CStr(DTPFechaAct.Value), ""))
        SqlCmd.Parameters.AddWithValue("@SaldoB", IIf(ComboSaldoB.Text <> "", ComboSaldoB.Text, ""))

        Dim SDA As New SqlClient.SqlDataAdapter(SqlCmd)
        Dim bSource As New BindingSource
        Dim dbDataSet As New DataTable

        SDA.Fill(dbDataSet)
        bSource.DataSource = dbDataSet
        DGVBuscar.DataSource = bSource.DataSource

        ' The DataTable is already filled and works without a connection, so it is closed before
        ' the key row is located.
        Cierra_Coneccion()
        '-------------------------------------
        If KeyBuscar <> "" Then
            Dim f As Integer

            f = bSource.Find("IdRec", KeyBuscar)
            bSource.Position = f
            ' Rebinding to the BindingSource itself lets its Position drive the grid's current
            ' row; Find returns -1 when no row matches, so scrolling is skipped in that case.
            Me.DGVBuscar.DataSource = bSource
            If f >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = f
            End If
        End If
    End Sub
    Private Sub Imprimir()
        Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Visor_reportes As New FormInformes
        reporte.Load(VELTEVIK_RutaInformes & "\Lis_RecursosPresupuesto.rpt")
        reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim conInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim logOnInfo As CrystalDecisions.Shared.TableLogOnInfo
        ' Every table in the report gets the current server, database and login, and its Location
        ' is set to database.dbo.table so the report reads from the active database.
        For Each tabla In reporte.Database.Tables
            conInfo.ServerName = VELTEVIK_Conn_ftp
            conInfo.DatabaseName = VELTEVIK_Conn_bdatos
            conInfo.UserID = VELTEVIK_Conn_usuario
            conInfo.Password = VELTEVIK_Conn_clave
            logOnInfo = tabla.LogOnInfo
            logOnInfo.ConnectionInfo = conInfo
            tabla.ApplyLogOnInfo(logOnInfo)
            tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
        Next

        ' These parameters follow the grid filters, but @Vigente is always empty and @FechaAct is
        ' passed as a Date value rather than as text.
        reporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        reporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
        reporte.SetParameterValue("@IdPpto", wIdPpto)

        reporte.SetParameterValue("@idrec", TxtIdRec.Text)
        reporte.SetParameterValue("@nombre", TxtNombre.Text)
        reporte.SetParameterValue("@clase", TxtClase.Text)
        reporte.SetParameterValue("@Nombreclase", TxtNombreClase.Text)
        reporte.SetParameterValue("@constock", ComboConStock.Text)
        reporte.SetParameterValue("@Vigente", "")
        reporte.SetParameterValue("@tipocosto", ComboTipoCosto.Text)
        reporte.SetParameterValue("@FechaAct", DTPFechaAct.Value)
        reporte.SetParameterValue("@SaldoPedido", ComboSaldoB.Text)

        Visor_reportes.CrystalReportViewer1.ReportSource = reporte
        Visor_reportes.ShowDialog()

    End Sub
    Private Sub Inicia_campos()

        '-- BUSCADOR -------
        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""

        DTPFechaAct.Value = "01-01-2020"

        ' Each combo starts with an empty item at index 0 meaning no filter; items are added on
        ' every call, so this method should run only once per form.
        ComboConStock.Items.Add("")
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0

        ComboTipoCosto.Items.Add("")
        ' aTipoCosto needs at least six entries, or an index from 0 to 5 throws.
        ComboTipoCosto.Items.Add(aTipoCosto(0))
        ComboTipoCosto.Items.Add(aTipoCosto(1))
        ComboTipoCosto.Items.Add(aTipoCosto(2))
        ComboTipoCosto.Items.Add(aTipoCosto(3))
        ComboTipoCosto.Items.Add(aTipoCosto(4))
        ComboTipoCosto.Items.Add(aTipoCosto(5))
        ComboTipoCosto.SelectedIndex = 0

        ComboSaldoB.Items.Add("")
        ComboSaldoB.Items.Add("Positivo")
        ComboSaldoB.Items.Add("Negativo")
        ' Index 1 selects "Positivo", so the first search is already filtered by that balance
        ' option.
        ComboSaldoB.SelectedIndex = 1

        ' Full-row, single selection keeps CurrentCell on the clicked row, which Seleccionar
        ' relies on.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = True

    End Sub
    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub Seleccionar()

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                ' The result set must contain the IdRec, Nombre and Unidad columns, or Item
                ' throws.
                VELTEVIK_varstr1 = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr3 = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                ' The pick type chooses the quantity column: "SR" reads CantSaldoPedido and "SC"
                ' reads CantPedido; any other value leaves VELTEVIK_varnum1 as it was.
                If wTipo = "SR" Then
                    VELTEVIK_varnum1 = DGVBuscar.Item("CantSaldoPedido", DGVBuscar.CurrentCell.RowIndex).Value
                ElseIf wTipo = "SC" Then
                    VELTEVIK_varnum1 = DGVBuscar.Item("CantPedido", DGVBuscar.CurrentCell.RowIndex).Value
                ElseIf wTipo = "SB" Then
                End If
                Me.Close()
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub

    Private Sub ButtonAyudaClase_Click(sender As Object, e As EventArgs) Handles ButtonAyudaClase.Click
        Dim dg As New FormERecursosClase

        ' Clearing the globals first keeps an earlier selection from reaching the class fields
        ' when the dialog returns without setting them.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar1"
        dg.ShowDialog()
        TxtClase.Text = VELTEVIK_varstr1
        TxtNombreClase.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim Visor_ayuda As New FormAAyuda

        ' This overwrites the shared key read during Load; the budget key was already copied into
        ' wIdPpto, so this form is not affected.
        VELTEVIK_LlaveActual = "FormBRecursosPresupuestoSR"
        Visor_ayuda.Show()
    End Sub

End Class
